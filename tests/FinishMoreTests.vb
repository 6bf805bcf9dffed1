Imports ZennoNo
Imports ZennoNo.My

''' <summary>
''' Finish Patterns' Save and embroidery images, and Home › Reprint, reached as the user reaches them.
''' </summary>
Public Class FinishMoreTests

    ''' <summary>Runs body with a chart of the user's own (Rex) loaded, saved through the chart code.</summary>
    Private Sub WithUsersChart(body As Action)
        Dim udtSavedMeas = udtMeas
        Try
            LoadMeasurementChartControlArrays()
            udtMeas.PetName = "Rex"
            SaveMeasurementChart()
            body()
        Finally
            udtMeas.PetName = "Rex"
            DeleteMeasurementRecord()
            udtMeas = udtSavedMeas
            For Each f In Application.OpenForms.OfType(Of frmPrint).ToList
                f.Dispose()
            Next
        End Try
    End Sub

    ''' <summary>The text of a .docx: its word/document.xml without the tags.</summary>
    Private Function DocxText(sFile As String) As String
        Dim asm = Reflection.Assembly.Load("System.IO.Compression, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089")
        Using fs = File.OpenRead(sFile)
            Dim oZip As Object = Activator.CreateInstance(asm.GetType("System.IO.Compression.ZipArchive"), fs)
            Using sr As New StreamReader(CType(oZip.GetEntry("word/document.xml").Open(), Stream))
                Return Text.RegularExpressions.Regex.Replace(sr.ReadToEnd, "<[^>]+>", "")
            End Using
        End Using
    End Function

    <Fact>
    Public Sub SaveOnUsersChartWritesPatternsAndSummaryFiles()
        Dim sLas = Path.Combine(gsSystemPath, "Patterns", "Sweater_Rex.las")
        Dim sDocx = Path.Combine(gsSystemPath, "Summaries", "Sweater_Rex.docx")
        Dim sPdf = Path.ChangeExtension(sDocx, ".pdf")
        WithUsersChart(
            Sub()
                For Each s In {sLas, sDocx, sPdf}
                    If File.Exists(s) Then File.Delete(s)
                Next
                Dim fp = FinishPatterns(1, "Sweater")
                Messages.Clear()
                ClickBar(fp, "Save")

                Assert.Equal({"Patterns and summary have been saved."}, Messages)
                ' The patterns: every piece of the drawing, as a block.
                Dim cad As New CADEngine.NET.CADControl
                Assert.True(cad.LoadLAS(sLas))
                Assert.Equal(Entities(fp.CADAll).Count, Entities(cad).Count)
                Assert.False(CheckForAllBlocks(cad))
                ' The summary: the style's and the chart's lines in both documents.
                Dim sWord = DocxText(sDocx)
                Dim sPdfText = File.ReadAllText(sPdf)
                Assert.StartsWith("%PDF", sPdfText)
                For Each s In {"Style Summary: Sweater", "Pet Name:", "Rex", "Body Length:"}
                    Assert.Contains(s, sWord)
                    Assert.Contains("(" & s & ")", sPdfText)
                Next
                For Each s In {sLas, sDocx, sPdf}
                    File.Delete(s)
                Next
            End Sub)
    End Sub

    ''' <summary>frmOpen's Open pressed with the file the user picked (the form is not shown, as its
    ''' file dialog would wait for the user).</summary>
    Private Sub OpenImage(sFile As String)
        Using frm As New frmOpen
            frm.txtFileName.Text = sFile
            ClickControl(frm.btnOpen)
        End Using
        Pump()
    End Sub

    Private Function Entities(cad As CADEngine.NET.CADControl) As List(Of Long)
        Dim lst As New List(Of Long)
        Dim lHandle As Long
        Dim bFound = cad.First(lHandle)
        Do While bFound
            lst.Add(lHandle)
            bFound = cad.Next(lHandle)
        Loop
        Return lst
    End Function

    Private Function Images(cad As CADEngine.NET.CADControl) As List(Of Long)
        Return Entities(cad).Where(Function(h) cad.GetKind(h) = 125).ToList
    End Function

    ''' <summary>The image's upward side (corner 2 less corner 0).</summary>
    Private Function UpSide(cad As CADEngine.NET.CADControl, lHandle As Long) As PointF
        Dim x0, y0, x2, y2 As Double
        cad.GetPoint(lHandle, 0, x0, y0)
        cad.GetPoint(lHandle, 2, x2, y2)
        Return New PointF(CSng(Math.Round(x2 - x0, 4)), CSng(Math.Round(y2 - y0, 4)))
    End Function

    Private Function Width(cad As CADEngine.NET.CADControl, lHandle As Long) As Double
        Dim x0, y0, x1, y1 As Double
        cad.GetEntityExtents(lHandle, x0, y0, x1, y1)
        Return x1 - x0
    End Function

    <Fact>
    Public Sub ImagesOpenedAreCopiedRotatedFlippedScaledAndGrouped()
        Dim sPng = Path.Combine(Path.GetTempPath(), "FinishMoreTests.png")
        Dim sGif = Path.ChangeExtension(sPng, ".gif")
        Using bmp As New Bitmap(96, 48)
            bmp.SetResolution(96, 96)
            bmp.Save(sPng, Imaging.ImageFormat.Png)
            bmp.Save(sGif, Imaging.ImageFormat.Gif)
        End Using
        Dim fp = FinishPatterns(1, "Sweater")
        Try
            Dim cad = fp.CADAll
            ' Open: only .png, .bmp and .jpg images are placed, at their size in inches.
            Messages.Clear()
            OpenImage(sGif)
            Assert.Equal({"Please select an image to open."}, Messages)
            OpenImage(sPng)
            OpenImage(sPng)
            Dim lImages = Images(cad)
            Assert.Equal(2, lImages.Count)
            Assert.Equal(1.0, Width(cad, lImages(0)), 6)

            ' Rotate turns both selected images once, by 45 degrees.
            For Each h In lImages
                cad.SetSelected(h, True)
            Next
            ClickBar(fp, "RO")
            For Each h In lImages
                Assert.Equal(1.5 / Math.Sqrt(2), Width(cad, h), 6)
            Next
            ' Copy adds copies of both, 5 inches to the right.
            Dim x0, y0, x1, y1 As Double
            cad.ComputeCenter(lImages(0), x0, y0)
            ClickBar(fp, "CO")
            Dim lCopies = Images(cad).Except(lImages).ToList
            Assert.Equal(2, lCopies.Count)
            cad.ComputeCenter(lCopies(0), x1, y1)
            Assert.Equal(x0 + 5, x1, 6)
            Assert.Equal(y0, y1, 6)
            ' Flip horizontal mirrors top to bottom, flip vertical left to right.
            Dim ptUp = UpSide(cad, lImages(0))
            ClickBar(fp, "FH")
            Assert.Equal(New PointF(ptUp.X, -ptUp.Y), UpSide(cad, lImages(0)))
            ClickBar(fp, "FV")
            Assert.Equal(New PointF(-ptUp.X, -ptUp.Y), UpSide(cad, lImages(1)))
            ' Scale opens the docker; shrinking by 50 % halves them.
            ClickBar(fp, "SZ")
            Dim dock = MyProject.Forms.frmDocker
            Assert.True(dock.Visible)
            Assert.Equal("Scale", dock.Text)
            dock.txtSZ0.Text = "50"
            dock.txtSZ1.Text = "50"
            dock.cmdSZApply.PerformClick()
            Assert.Equal(0.75 / Math.Sqrt(2), Width(cad, lImages(1)), 6)
            dock.Close()

            ' Group makes the selected images one block; Ungroup gives them back.
            ClickBar(fp, "GP")
            Assert.Equal(lCopies, Images(cad))
            Dim lGroup As Long
            cad.Last(lGroup)
            Assert.Equal(CLng(modConstants.objSymbols), cad.GetKind(lGroup))
            ' A block is no image: the image tools refuse it.
            Messages.Clear()
            ClickBar(fp, "RO")
            Assert.Equal({"Pattern pieces cannot be edited scaled, copied, or rotated.  Please select an image."}, Messages)
            cad.SetSelected(lGroup, True)
            ClickBar(fp, "GX")
            Assert.Equal(4, Images(cad).Count)
            Assert.False(cad.IsValid(lGroup))
            ' With nothing selected, both only ask for a selection.
            cad.DeSelectAll()
            Messages.Clear()
            ClickBar(fp, "GP")
            ClickBar(fp, "GX")
            Assert.Equal({"Please select the objects to group.", "Please select the objects to ungroup."}, Messages)
        Finally
            fp.Dispose()
            File.Delete(sPng)
            File.Delete(sGif)
        End Try
    End Sub

    <Fact>
    Public Sub ReprintFromHomeReprintsTheChosenCopy()
        Dim sReprint = Path.Combine(gsSystemPath, "Contents", "Reprint")
        Dim sPrinted = Path.Combine(gsSystemPath, "Contents", "Printed")
        Dim sCopies = {"Rex_Tank.las", "Rex_Vest.las", "Rex_Layout.las"}
        StartProgram()
        AnswerMessages(0)
        Try
            ' Reprint copies as printing keeps them; a layout's copy is reprinted from Yardage.
            Directory.CreateDirectory(sReprint)
            For Each s In sCopies
                Dim cad As New CADEngine.NET.CADControl
                cad.AddLine(0, 0, 2, 1)
                cad.SaveLAS(Path.Combine(sReprint, s))
            Next
            If Directory.Exists(sPrinted) Then Directory.Delete(sPrinted, True)
            GarmentToolbars("tbHome")
            Pump()
            MyProject.Forms.frmWelcome.btnReprint.PerformClick()
            Pump()
            Dim frm = MyProject.Forms.frmReprint
            Assert.True(frm.Visible)
            Dim lstListed = frm.lstReprintFiles.Items.Cast(Of String).ToList
            Assert.Contains("Rex_Tank.las", lstListed)
            Assert.Contains("Rex_Vest.las", lstListed)
            Assert.DoesNotContain("Rex_Layout.las", lstListed)
            Assert.False(frm.btnPrint.Enabled)

            ' In evaluation mode the reprint is refused.
            frm.lstReprintFiles.SelectedItem = "Rex_Vest.las"
            Messages.Clear()
            frm.btnPrint.PerformClick()
            Pump()
            Assert.Equal({"This program is running in evaluation mode.  Printing patterns has been disabled."}, Messages)
            Assert.False(Directory.Exists(sPrinted))

            ' Retail: the chosen copy is printed, and only it.
            gbRetailMode = True
            frm.btnPrint.PerformClick()
            Pump()
            Assert.NotEmpty(Directory.GetFiles(sPrinted, "Rex_Vest_page*.png"))
            Assert.Empty(Directory.GetFiles(sPrinted, "Rex_Tank_page*.png"))

            frm.btnClose.PerformClick()
            Pump()
            Assert.True(MyProject.Forms.frmWelcome.Visible)
        Finally
            gbRetailMode = False
            For Each s In sCopies
                File.Delete(Path.Combine(sReprint, s))
            Next
            For Each f In Application.OpenForms.OfType(Of frmReprint).ToList
                f.Dispose()
            Next
            ' RePrintStyle printed through a Finish Patterns form of its own.
            MyProject.Forms.frmPrint.Dispose()
        End Try
    End Sub

End Class
