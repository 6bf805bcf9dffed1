Imports System.Reflection
Imports ZennoNo
Imports ZennoNo.My

''' <summary>
''' Full Screen, the guide sheet and Finish Patterns (print, summary, save, blocks), reached from
''' the designer as the user reaches them.
''' </summary>
Public Class FinishTests
    Implements IDisposable

    Private tmrPreview As Timer

    Public Sub Dispose() Implements IDisposable.Dispose
        If tmrPreview IsNot Nothing Then tmrPreview.Stop()
    End Sub

    ''' <summary>
    ''' Home › the style type's button opens the designer; picking a style in the gallery sets its
    ''' name and drafts it (what Gallery_ItemClick does).
    ''' </summary>
    Private Function DraftStyle(iType As Integer, sStyle As String) As frmDesigner
        StartProgram()
        AnswerMessages(0)
        GarmentToolbars("tbHome")
        Pump()
        Dim home = MyProject.Forms.frmWelcome
        Dim btn = {home.btnClothing, home.btnBags, home.btnHats, home.btnApplique}.First(Function(b) CInt(b.Tag) = iType)
        btn.PerformClick()
        Pump()
        udtStyle.StyleName = sStyle
        EnableControls()
        Pump()
        Return MyProject.Forms.frmDesigner
    End Function

    ''' <summary>Clicks the toolbar or menu item showing sCaption on the form, as the user does.</summary>
    Private Sub ClickBar(frm As Form, sCaption As String)
        Dim oItem = AllItems(frm).FirstOrDefault(Function(i) i.Text = sCaption)
        Assert.True(oItem IsNot Nothing, sCaption & " " & String.Join("|", Messages))
        oItem.PerformClick()
        Pump()
    End Sub

    Private Function AllItems(c As Control) As List(Of ToolStripItem)
        Dim lst As New List(Of ToolStripItem)
        Dim ts = TryCast(c, ToolStrip)
        If ts IsNot Nothing Then
            Dim stack As New Stack(Of ToolStripItem)(ts.Items.Cast(Of ToolStripItem))
            Do While stack.Count > 0
                Dim i = stack.Pop()
                lst.Add(i)
                Dim dd = TryCast(i, ToolStripDropDownItem)
                If dd IsNot Nothing Then
                    For Each s As ToolStripItem In dd.DropDownItems : stack.Push(s) : Next
                End If
            Loop
        End If
        For Each child As Control In c.Controls
            lst.AddRange(AllItems(child))
        Next
        Return lst
    End Function

    ''' <summary>A left click on the drawing at the drawing point (x, y).</summary>
    Private Sub ClickDrawing(cad As CADEngine.NET.CADControl, x As Double, y As Double)
        Dim oMap = cad.GetType().GetMethod("ViewMap", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(cad, Nothing)
        Dim f = Function(n As String) CDbl(oMap.GetType().GetField(n).GetValue(oMap))
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, CInt(x * f("A") + f("E")), CInt(y * f("D") + f("F")), 0)
        For Each sName In {"OnMouseDown", "OnMouseUp"}
            GetType(Control).GetMethod(sName, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(cad, {e})
        Next
    End Sub

    ''' <summary>Closes the print preview when it opens and keeps its title.</summary>
    Private Function ClosePreviewWhenShown() As List(Of String)
        Dim lstShown As New List(Of String)
        tmrPreview = New Timer With {.Interval = 100}
        Dim tmr = tmrPreview
        AddHandler tmr.Tick, Sub()
                                 For Each f In Application.OpenForms.OfType(Of DevExpress.XtraPrinting.Preview.PrintPreviewFormEx).ToList
                                     If f.Visible Then lstShown.Add(f.Text) : f.Close()
                                 Next
                             End Sub
        tmr.Start()
        Return lstShown
    End Function

    <Fact>
    Public Sub FullScreenShowsLengthOfSelectedPiece()
        Dim d = DraftStyle(1, "Sweater")
        ClickBar(d, "Full Screen")
        Dim fs = MyProject.Forms.frmFullScreen
        Assert.True(fs.Visible)
        Assert.False(d.Visible)
        Assert.False(fs.CADAll.IsDrawingEmpty)

        ' Pick a straight edge of the drafted pieces at its middle.
        Dim bPicked As Boolean = False
        Dim lHandle As Long
        Dim bFound = fs.CADAll.First(lHandle)
        Do While bFound And Not bPicked
            If fs.CADAll.GetKind(lHandle) = 1 Then
                Dim x0, y0, x1, y1 As Double
                fs.CADAll.GetEntityExtents(lHandle, x0, y0, x1, y1)
                Dim dLength = Math.Sqrt((x1 - x0) ^ 2 + (y1 - y0) ^ 2)
                ClickDrawing(fs.CADAll, (x0 + x1) / 2, (y0 + y1) / 2)
                Dim lSelected As Long
                If dLength > 1 AndAlso fs.CADAll.GetSelectionCount = 1 AndAlso fs.CADAll.FirstSelected(lSelected) AndAlso lSelected = lHandle Then
                    bPicked = True
                    Assert.Equal("Length of selected objects: " & Math.Round(dLength * udtGlobal.dUnits, 3), fs.lblCmd.Text)
                End If
            End If
            bFound = fs.CADAll.Next(lHandle)
        Loop
        Assert.True(bPicked)

        ClickBar(fs, "Done")
        Assert.True(d.Visible)
        Assert.False(File.Exists(Path.Combine(gsSystemPath, "Contents", "Temp.las")))
        d.Dispose()
    End Sub

    <Fact>
    Public Sub GuideSheetOfStyleWithPocketHoldsStyleAndPocketInstructions()
        Dim d = DraftStyle(2, "Backpack")
        ' Picking a pocket in the pocket gallery, then ticking Flap.
        udtStyle.PocketName = "Bellows"
        gActiveCAD = d.CAD3
        EnablePocketControls()
        gActiveCAD = d.CAD1
        d.chkFlap.Checked = True
        Pump()

        ClickBar(d, "Guide Sheet")
        Dim gs = MyProject.Forms.frmGuideSheet
        Assert.True(gs.Visible, String.Join("|", Messages))
        Assert.False(d.Visible)
        Dim sPage = File.ReadAllText(Path.Combine(gsSystemPath, "Contents", "HTML", "GuideSheet.htm"))
        Dim sStyle = "", sPocket = "", sFlap = ""
        GuideSheetBackpackHarness(sStyle)
        PocketGuideSheet(sPocket)
        FlapGuideSheet(sFlap)
        Assert.Contains("Guide Sheet: Backpack", sPage)
        Assert.Contains(sStyle, sPage)
        Assert.Contains(sPocket, sPage)
        Assert.Contains(sFlap, sPage)
        Assert.Contains("Bellows", sPocket)

        Dim lstPreview = ClosePreviewWhenShown()
        gs.btnPrint.PerformClick()
        Pump()
        Assert.NotEmpty(lstPreview)

        gs.btnDone.PerformClick()
        Pump()
        Assert.True(d.Visible)
        udtStyle.PocketName = "No Pocket"
        udtStyle.Flap = False
        d.Dispose()
    End Sub

    ''' <summary>Designer › Next opens Finish Patterns (frmPrint) with the style redrawn.</summary>
    Private Function FinishPatterns(iType As Integer, sStyle As String) As frmPrint
        Dim d = DraftStyle(iType, sStyle)
        ClickBar(d, "Next")
        Dim fp = MyProject.Forms.frmPrint
        Assert.True(fp.Visible)
        Return fp
    End Function

    Private Function ContentsPath(ParamArray sParts() As String) As String
        Return Path.Combine({gsSystemPath, "Contents"}.Concat(sParts).ToArray)
    End Function

    <Fact>
    Public Sub PrintOnUsersChartWritesPagesAndReprintCopy()
        Dim udtSavedMeas = udtMeas
        Dim udtSavedPrint = udtPrint
        Dim fp As frmPrint = Nothing
        Try
            ' A chart of the user's own, saved through the chart screen's code.
            LoadMeasurementChartControlArrays()
            udtMeas.PetName = "Rex"
            SaveMeasurementChart()
            Assert.True(CheckForMeasurementRecord())
            udtPrint.AllToBlack = True
            udtPrint.PrintMarkStyle = 0
            For Each sFile In {ContentsPath("Reprint", "Rex_Sweater.las"), ContentsPath("HTML", "PMPrintHelp.htm")}
                If File.Exists(sFile) Then File.Delete(sFile)
            Next
            If Directory.Exists(ContentsPath("Printed")) Then Directory.Delete(ContentsPath("Printed"), True)

            fp = FinishPatterns(1, "Sweater")
            Messages.Clear()
            ClickBar(fp, "Print")

            Assert.Empty(Messages)
            Assert.True(File.Exists(ContentsPath("HTML", "PMPrintHelp.htm")))
            Assert.True(File.Exists(ContentsPath("Reprint", "Rex_Sweater.las")))
            Assert.False(File.Exists(ContentsPath("Rex_Sweater.las")))
            Dim sPages = Directory.GetFiles(ContentsPath("Printed"), "Rex_Sweater_page*.png")
            Assert.NotEmpty(sPages)
            ' All to black: no coloured line is left on the pages.
            Using bmp As New Bitmap(sPages(0))
                For x = 0 To bmp.Width - 1 Step 3
                    For y = 0 To bmp.Height - 1 Step 3
                        Dim c = bmp.GetPixel(x, y)
                        Assert.True(c.R = c.G AndAlso c.G = c.B, "coloured pixel")
                    Next
                Next
            End Using
        Finally
            udtMeas.PetName = "Rex"
            DeleteMeasurementRecord()
            udtMeas = udtSavedMeas
            udtPrint = udtSavedPrint
            If fp IsNot Nothing Then fp.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub SampleChartRefusesPrintSummaryAndSave()
        Assert.Contains("Sample", udtMeas.PetName)
        Dim sSaved = Path.Combine(gsSystemPath, "Patterns", "Sweater_" & udtMeas.PetName & ".las")
        Dim sReprint = ContentsPath("Reprint", udtMeas.PetName & "_Sweater.las")
        Dim fp = FinishPatterns(1, "Sweater")
        Try
            Dim lstPreview = ClosePreviewWhenShown()
            Messages.Clear()
            ClickBar(fp, "Print")
            fp.tabAll.SelectedTabPage = fp.tabAll.TabPages(1)
            Pump()
            ClickBar(fp, "Summary")
            ClickBar(fp, "Save")

            Assert.Equal(3, Messages.Count)
            Assert.All(Messages, Sub(m) Assert.StartsWith("A sample measurement chart is currently loaded.", m))
            Assert.Contains("cannot be printed", Messages(0))
            Assert.Contains("cannot be printed", Messages(1))
            Assert.Contains("cannot be saved", Messages(2))
            Assert.Empty(lstPreview)
            Assert.False(File.Exists(sSaved))
            Assert.False(File.Exists(sReprint))
        Finally
            fp.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub BlocksArePiecesAndTheCheckFindsLoosePieces()
        Dim fp = FinishPatterns(1, "Sweater")
        Try
            Dim cad = fp.CADAll
            ' After loading, every piece is a block named after the style and its layer.
            Assert.False(CheckForAllBlocks(cad))
            Dim lstLayers As New List(Of Long)
            Dim lHandle As Long
            Dim bFound = cad.First(lHandle)
            Do While bFound
                Assert.Equal(CLng(modConstants.objSymbols), cad.GetKind(lHandle))
                Assert.StartsWith("Sweater_" & cad.GetLayer(lHandle), cad.GetSymbolName(lHandle))
                lstLayers.Add(cad.GetLayer(lHandle))
                bFound = cad.Next(lHandle)
            Loop
            Assert.True(lstLayers.Count > 1)
            Assert.Equal(lstLayers.Count, lstLayers.Distinct.Count)

            ' A loose line is found; grouping it again takes a new name on its layer.
            cad.SetLayer(-1, lstLayers(0))
            cad.AddLine(0, 0, 1, 1)
            Assert.True(CheckForAllBlocks(cad))
            CreateBlocks(cad)
            Assert.False(CheckForAllBlocks(cad))
            cad.Last(lHandle)
            Assert.Equal("Sweater_" & lstLayers(0) & "_2", cad.GetSymbolName(lHandle))

            ' An empty drawing has no loose piece.
            cad.ClearDrawing()
            Assert.False(CheckForAllBlocks(cad))
        Finally
            fp.Dispose()
        End Try
    End Sub

End Class
