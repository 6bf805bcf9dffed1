Imports System.Reflection
Imports ZennoNo
Imports ZennoNo.My

''' <summary>
''' An image placed on Finish Patterns: scaled through the Scale docker, and on the yardage layout
''' picked by a click inside it and erased with the Delete key.
''' </summary>
Public Class StandInUseImageTests

    Private Sub PressKey(cad As CADEngine.NET.CADControl, k As Keys)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(cad, {New KeyEventArgs(k)})
        Pump()
    End Sub

    Private Function Extents(cad As CADEngine.NET.CADControl, lHandle As Long) As Double()
        Dim x0, y0, x1, y1 As Double
        cad.GetEntityExtents(lHandle, x0, y0, x1, y1)
        Return {x0, y0, x1, y1}.Select(Function(v) Math.Round(v, 6)).ToArray
    End Function

    Private Function ImagePath() As String
        Dim sPng = Path.Combine(Path.GetTempPath(), "StandInUseImageTests.png")
        Using bmp As New Bitmap(96, 96)
            bmp.Save(sPng, Imaging.ImageFormat.Png)
        End Using
        Return sPng
    End Function

    <Fact>
    Public Sub ScaleDockerGrowsAndShrinksTheSelectedImageAboutItsCentre()
        Dim fp = FinishPatterns(1, "Sweater")
        Dim dk As frmDocker = Nothing
        Try
            ' What Open Image places: a 2 x 2 image, here away from the pieces; a click inside picks it.
            Assert.True(fp.CADAll.AddImage(ImagePath(), 100, 100, 2, 2))
            Dim lImage As Long
            Assert.True(fp.CADAll.Last(lImage))
            ClickDrawing(fp.CADAll, 101, 101)
            Assert.Equal(1, fp.CADAll.GetSelectionCount)

            ClickBar(fp, "SZ")
            dk = MyProject.Forms.frmDocker
            Assert.True(dk.Visible AndAlso dk.fraSZ.Visible)
            Assert.Equal("Scale", dk.Text)

            ' Grow, proportional: the vertical percentage follows the horizontal one.
            ClickControl(dk.optScale2)
            Assert.False(dk.optScale1.Checked)
            ClickControl(dk.chkSZ)
            dk.txtSZ0.Text = "50"
            Assert.Equal("50", dk.txtSZ1.Text)
            dk.cmdSZApply.PerformClick()
            Assert.Equal({99.5, 99.5, 102.5, 102.5}, Extents(fp.CADAll, lImage))

            ' Shrink by 50 from the up and down buttons: 49 + 1.
            ClickControl(dk.optScale1)
            dk.cmdSZDown0.PerformClick()
            dk.cmdSZUp0.PerformClick()
            Assert.Equal("50", dk.txtSZ1.Text)
            dk.cmdSZApply.PerformClick()
            Assert.Equal({100.25, 100.25, 101.75, 101.75}, Extents(fp.CADAll, lImage))

            ' An emptied box counts up from 0.
            dk.txtSZ0.Text = ""
            dk.cmdSZUp0.PerformClick()
            Assert.Equal("1", dk.txtSZ0.Text)
        Finally
            If dk IsNot Nothing AndAlso Not dk.IsDisposed Then dk.Close()
            fp.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ImageOnTheLayoutIsPickedInsideAndErasedWithTheDeleteKey()
        Dim fp = FinishPatterns(1, "Sweater")
        Dim udtGlobalBefore = udtGlobal, udtStyleBefore = udtStyle
        udtLayout = New modStructures.NewLayoutSettings
        gbLayoutSet = False
        giUndoLevel = 0
        Try
            ' The image goes to the layout as a piece of its own (a block, as Layout groups them).
            fp.CADAll.SetLayer(-1, 150)
            Assert.True(fp.CADAll.AddImage(ImagePath(), 100, 100, 2, 2))
            ClickBar(fp, "Yardage")
            Dim yc = MyProject.Forms.frmYardage
            Assert.True(yc.Visible)
            Dim lBlock As Long = -1, h As Long
            Dim bFound = yc.CAD1.First(h)
            Do While bFound
                Dim e = Extents(yc.CAD1, h)
                If yc.CAD1.GetKind(h) = modConstants.objSymbols AndAlso Math.Abs(e(2) - e(0) - 2) < 0.001 AndAlso Math.Abs(e(3) - e(1) - 2) < 0.001 Then lBlock = h
                bFound = yc.CAD1.Next(h)
            Loop
            Assert.NotEqual(-1L, lBlock)

            Dim c = Extents(yc.CAD1, lBlock)
            ClickDrawing(yc.CAD1, (c(0) + c(2)) / 2, (c(1) + c(3)) / 2)
            Dim lSelected As Long
            Assert.True(yc.CAD1.FirstSelected(lSelected))
            Assert.Equal(lBlock, lSelected)

            ' Delete erases it after keeping an undo step; Escape leaves no tool.
            PressKey(yc.CAD1, Keys.Delete)
            Assert.False(yc.CAD1.IsValid(lBlock))
            Assert.Equal(1, giUndoLevel)
            PressKey(yc.CAD1, Keys.Escape)
            Assert.Equal(0, glCurrUserTool)
            Assert.False(yc.CAD1.IsAnythingSelected)
        Finally
            For Each f In Application.OpenForms.OfType(Of frmYardage).ToList
                f.Dispose()
            Next
            If Not fp.IsDisposed Then fp.Dispose()
            gbLayoutSet = False
            giUndoLevel = 0
            udtGlobal = udtGlobalBefore
            udtStyle = udtStyleBefore
        End Try
    End Sub

End Class
