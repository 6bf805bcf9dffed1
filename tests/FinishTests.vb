Imports ZennoNo
Imports ZennoNo.My

''' <summary>
''' Full Screen, the guide sheet and Finish Patterns (print, summary, save, blocks), reached from
''' the designer as the user reaches them.
''' </summary>
Public Class FinishTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance for each test and disposes it afterwards, so stopping the preview
    ''' closing begun by ClosePreviewWhenShown here keeps it from running on into the next test,
    ''' even when an assertion has failed.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        StopClosingPreviews()
    End Sub

    <Fact>
    Public Sub FullScreenShowsLengthOfSelectedPiece()
        Dim d = DraftStyle(1, "Sweater")
        ' Full Screen hides the designer and shows frmFullScreen with the drafted pieces in its
        ' own CADAll, which is why that drawing must hold entities.
        ClickBar(d, "Full Screen")
        Dim fs = MyProject.Forms.frmFullScreen
        Assert.True(fs.Visible)
        Assert.False(d.Visible)
        Assert.False(fs.CADAll.IsDrawingEmpty)

        ' Pick a straight edge of the drafted pieces at its middle.
        Dim bPicked As Boolean = False
        Dim lHandle As Long
        ' Entities are walked with First and Next until one edge passes every check below; if none
        ' does, bPicked stays False and the assertion after the loop fails.
        Dim bFound = fs.CADAll.First(lHandle)
        Do While bFound And Not bPicked
            If fs.CADAll.GetKind(lHandle) = 1 Then
                Dim x0, y0, x1, y1 As Double
                fs.CADAll.GetEntityExtents(lHandle, x0, y0, x1, y1)
                ' The diagonal of a straight edge's extents is the edge's own length, e.g. ends
                ' (0,4) and (3,0) give a 3 by 4 box and a length of 5.
                Dim dLength = Math.Sqrt((x1 - x0) ^ 2 + (y1 - y0) ^ 2)
                ClickDrawing(fs.CADAll, (x0 + x1) / 2, (y0 + y1) / 2)
                Dim lSelected As Long
                ' The edge counts as picked only if it is longer than 1 and the click selected
                ' exactly that one entity; otherwise the walk moves on to the next edge.
                If dLength > 1 AndAlso fs.CADAll.GetSelectionCount = 1 AndAlso fs.CADAll.FirstSelected(lSelected) AndAlso lSelected = lHandle Then
                    bPicked = True
                    ' The label shows inches times dUnits, rounded to 3 places: a 5 inch edge with
                    ' dUnits 2.54 reads "Length of selected objects: 12.7".
                    Assert.Equal("Length of selected objects: " & Math.Round(dLength * udtGlobal.dUnits, 3), fs.lblCmd.Text)
                End If
            End If
            bFound = fs.CADAll.Next(lHandle)
        Loop
        Assert.True(bPicked)

        ClickBar(fs, "Done")
        Assert.True(d.Visible)
        ' Leaving Full Screen must not leave Temp.las behind in Contents.
        Assert.False(File.Exists(Path.Combine(gsSystemPath, "Contents", "Temp.las")))
        d.Dispose()
    End Sub

    <Fact>
    Public Sub GuideSheetOfStyleWithPocketHoldsStyleAndPocketInstructions()
        Dim d = DraftStyle(2, "Backpack")
        ' Picking a pocket in the pocket gallery, then ticking Flap.
        udtStyle.PocketName = "Bellows"
        ' gActiveCAD points at CAD3 only around EnablePocketControls and is set back to CAD1
        ' before Flap is ticked.
        gActiveCAD = d.CAD3
        EnablePocketControls()
        gActiveCAD = d.CAD1
        d.chkFlap.Checked = True
        Pump()

        ClickBar(d, "Guide Sheet")
        Dim gs = MyProject.Forms.frmGuideSheet
        ' The collected messages become the failure text, so a refused Guide Sheet shows why.
        Assert.True(gs.Visible, String.Join("|", Messages))
        Assert.False(d.Visible)
        Dim sPage = File.ReadAllText(Path.Combine(gsSystemPath, "Contents", "HTML", "GuideSheet.htm"))
        Dim sStyle = "", sPocket = "", sFlap = ""
        ' The expected pieces come from the same routines that fill their ByRef strings, so the
        ' test checks that each piece is contained in the written page, not its exact wording.
        GuideSheetBackpackHarness(sStyle)
        PocketGuideSheet(sPocket)
        FlapGuideSheet(sFlap)
        Assert.Contains("Guide Sheet: Backpack", sPage)
        Assert.Contains(sStyle, sPage)
        Assert.Contains(sPocket, sPage)
        Assert.Contains(sFlap, sPage)
        Assert.Contains("Bellows", sPocket)
        ' Gathered and Hoodie pockets get their own steps too.
        For Each sName In {"Gathered", "Hoodie"}
            udtStyle.PocketName = sName
            Dim sOther = ""
            PocketGuideSheet(sOther)
            ' Each pocket's heading is matched between tag brackets, e.g. ">Gathered Pocket<".
            Assert.Contains(">" & sName & " Pocket<", sOther)
        Next

        ' Watching starts before Print is clicked, so the preview it opens is recorded and closed;
        ' NotEmpty proves that one appeared.
        Dim lstPreview = ClosePreviewWhenShown()
        gs.btnPrint.PerformClick()
        Pump()
        Assert.NotEmpty(lstPreview)

        gs.btnDone.PerformClick()
        Pump()
        Assert.True(d.Visible)
        ' udtStyle is shared by every test, so the pocket and flap are put back before the
        ' designer goes.
        udtStyle.PocketName = "No Pocket"
        udtStyle.Flap = False
        d.Dispose()
    End Sub

    ''' <summary>
    ''' The parts are appended after Contents, e.g. ContentsPath("HTML", "Help.htm") gives
    ''' gsSystemPath/Contents/HTML/Help.htm.
    ''' </summary>
    Private Function ContentsPath(ParamArray sParts() As String) As String
        Return Path.Combine({gsSystemPath, "Contents"}.Concat(sParts).ToArray)
    End Function

    <Fact>
    Public Sub PrintOnUsersChartWritesPagesAndReprintCopy()
        ' The measurement and print globals are kept here and put back in Finally.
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
            ' Output from earlier runs is deleted first, so the Exists checks below can only pass
            ' on files this Print wrote.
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
            ' The copy for reprinting goes only to Reprint, never to the Contents root.
            Assert.False(File.Exists(ContentsPath("Rex_Sweater.las")))
            Dim sPages = Directory.GetFiles(ContentsPath("Printed"), "Rex_Sweater_page*.png")
            Assert.NotEmpty(sPages)
            ' All to black: no coloured line is left on the pages.
            Using bmp As New Bitmap(sPages(0))
                ' Every third pixel in both directions is sampled; a grey such as (128,128,128)
                ' passes, while (255,0,0) fails.
                For x = 0 To bmp.Width - 1 Step 3
                    For y = 0 To bmp.Height - 1 Step 3
                        Dim c = bmp.GetPixel(x, y)
                        Assert.True(c.R = c.G AndAlso c.G = c.B, "coloured pixel")
                    Next
                Next
            End Using
        Finally
            ' Rex is set again before the delete, so the record removed is the one this test
            ' saved.
            udtMeas.PetName = "Rex"
            DeleteMeasurementRecord()
            udtMeas = udtSavedMeas
            udtPrint = udtSavedPrint
            If fp IsNot Nothing Then fp.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub SampleChartRefusesPrintSummaryAndSave()
        ' The test relies on the sample chart that is loaded when no chart of the user's own has
        ' been chosen.
        Assert.Contains("Sample", udtMeas.PetName)
        Dim sSaved = Path.Combine(gsSystemPath, "Patterns", "Sweater_" & udtMeas.PetName & ".las")
        Dim sReprint = ContentsPath("Reprint", udtMeas.PetName & "_Sweater.las")
        Dim fp = FinishPatterns(1, "Sweater")
        Try
            Dim lstPreview = ClosePreviewWhenShown()
            Messages.Clear()
            ClickBar(fp, "Print")
            ' Summary is clicked with the second tab page selected.
            fp.tabAll.SelectedTabPage = fp.tabAll.TabPages(1)
            Pump()
            ClickBar(fp, "Summary")
            ClickBar(fp, "Save")

            ' There are three refusals in click order: Print and Summary both say "cannot be
            ' printed", and Save says "cannot be saved".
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
            ' Layers must all differ, so each piece sits on a layer of its own.
            Assert.Equal(lstLayers.Count, lstLayers.Distinct.Count)

            ' A loose line is found; grouping it again takes a new name on its layer.
            cad.SetLayer(-1, lstLayers(0))
            cad.AddLine(0, 0, 1, 1)
            Assert.True(CheckForAllBlocks(cad))
            CreateBlocks(cad)
            Assert.False(CheckForAllBlocks(cad))
            cad.Last(lHandle)
            ' Sweater_<layer> is already taken by the piece, so the new block gets _2, e.g. layer
            ' 3 gives Sweater_3_2; Last returns the newest entity.
            Assert.Equal("Sweater_" & lstLayers(0) & "_2", cad.GetSymbolName(lHandle))

            ' An empty drawing has no loose piece.
            cad.ClearDrawing()
            Assert.False(CheckForAllBlocks(cad))
        Finally
            fp.Dispose()
        End Try
    End Sub

End Class
