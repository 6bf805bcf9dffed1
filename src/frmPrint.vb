' Shows the finished pattern pieces on the CADAll canvas, with a style picture and an HTML summary
' on a second tab, and lets the user print, save, group or transform the pieces or move on to
' another form. On load, the form points the shared globals gActiveCAD and gDrawCAD at its own
' canvases, draws the pieces for the current giAccessoryType and then turns them into blocks.
' Switching tabs renders CAD2 to gsStylePic and, on the first visit to the summary tab, builds the
' summary. The print and save buttons feed the summary file through the rich-text editor. Back and
' Layout rebind the global canvas references before disposing this form.
Imports System.IO
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.Utils
Imports DevExpress.XtraTab
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraRichEdit

Public Class frmPrint
    ''' <summary>
    ''' Cleared in the Load handler's Finally block, so it turns False even when loading reports an
    ''' error.
    ''' </summary>
    Dim bIsLoading As Boolean = True
    ''' <summary>
    ''' Set on the first visit to the summary tab; after that, tab changes skip both the bitmap
    ''' capture and the summary build.
    ''' </summary>
    Dim bSummaryLoaded As Boolean = False
    ''' <summary>
    ''' lWidth and lHeight are passed as the bitmap size to CAD2.SaveBitmap.
    ''' </summary>
    Dim lWidth As Long = 0
    Dim lHeight As Long = 0
    ''' <summary>
    ''' Built once when the form is created; the print and save buttons use this path, while the tab
    ''' change navigates to gsSummaryName instead.
    ''' </summary>
    Dim sHTMLSummary As String = gsSystemPath & "\Contents\HTML\Summary.htm"

    Dim sMsg As String = vbNullString
    Dim iResponse As Integer = 0

    ''' <summary>
    ''' Settings are written before the temp files are deleted.
    ''' </summary>
    Private Sub frmAll_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        UpdateSettings()
        KillTempFiles()

    End Sub

    Private Sub frmAll_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            ' Shared drawing routines act on gActiveCAD and gDrawCAD, so these must point at this
            ' form's canvases before any Draw call; btnBack sets them back to frmDesigner's
            ' canvases and restores giFormFlag 1 and gbExitFlag False.
            gActiveCAD = CADAll
            gDrawCAD = CAD2
            giFormFlag = 2
            gbExitFlag = True

            LoadPrintArrays()

            SetCADProperties()
            ' Each case draws the pieces and then reads the drawing back; a giAccessoryType
            ' outside 1 to 4 draws nothing here.
            Select Case giAccessoryType
                Case 1 'Clothing
                    DrawClothing()
                    GetClothingDrawing()
                Case 2 'Accessories
                    DrawAccessories()
                    GetAccessoryDrawing()
                Case 4 'Applique
                    DrawApplique()
                    GetAppliqueDrawing()
                Case 3 'Hats
                    DrawHats()
                    GetHatsDrawing()
            End Select
            ' Pockets are added only when gbPatternsExistFlag is set.
            If gbPatternsExistFlag Then
                DrawPocket()
            End If
            PrintRectangle()

            'must create all blocks so that new blocks can update the curr usercoordindatesystem
            If Not gActiveCAD.IsDrawingEmpty Then
                ' Blocks are built only for a non-empty drawing; if CheckForAllBlocks returns
                ' False, NonOverlapSymbols(1) is called.
                CreateBlocks(gActiveCAD)
                If Not CheckForAllBlocks(gActiveCAD) Then
                    gActiveCAD.NonOverlapSymbols(1)
                End If
            End If

            ' Both canvases get the same zoom-all call with a 100 argument.
            CADAll.DelayZoomAllTool(100)
            CAD2.DelayZoomAllTool(100)
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        Finally
            ' Runs whether or not GeneralError was called, so the cursor is reset in every case.
            Me.Cursor = Cursors.Default
            bIsLoading = False
        End Try
    End Sub

    Private Sub frmPrint_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        ' Minimizing closes the docker and help windows, but only when their show flags are set.
        If Me.WindowState = FormWindowState.Minimized Then
            If gbShowDocker Then
                frmDocker.Close()
            End If
            If gbShowHelp Then
                frmHelp.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' CADAll is set up with preview mode off, while gDrawCAD (CAD2 after Load) gets preview mode
    ''' on. Both symbol files are optional: a missing file is skipped, and bLoaded keeps only the
    ''' last load result.
    ''' </summary>
    Private Sub SetCADProperties()
        Dim sFile As String = vbNullString
        Dim bLoaded As Boolean = False

        Try
            CADAll.DeSelectAll()
            CADAll.ZoomAllTool()
            CADAll.SetTextHeight(-1, 0.25)
            CADAll.SetConstructionPoint(False)
            CADAll.SetHandlePoint(False)
            CADAll.SetAutoFocus(False)
            CADAll.ShowScrollBars(False)
            CADAll.SetPreviewMode(False)
            gDrawCAD.SetAutoFocus(False)
            gDrawCAD.SetHandlePoint(False)
            gDrawCAD.SetConstructionPoint(False)
            gDrawCAD.ShowScrollBars(False)
            gDrawCAD.SetPreviewMode(True)

            sFile = gsSystemPath & "\Drawings\WTPetSymbols.las"
            If File.Exists(sFile) Then
                bLoaded = gDrawCAD.LoadDXFDefs(sFile)
            End If

            ' gsDrawingsPath is joined with no separator, so it must already end in one.
            sFile = gsDrawingsPath & "AppliqueSymbols.las"
            If File.Exists(sFile) Then
                bLoaded = gDrawCAD.LoadDXFDefs(sFile)
            End If

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    Private Sub tabAll_SelectedPageChanged(sender As Object, e As TabPageChangedEventArgs) Handles tabAll.SelectedPageChanged
        Try
            ' Both print buttons are disabled first and only the one for the new page is
            ' re-enabled; a page other than 0 or 1 leaves both off.
            tbPrint.Enabled = False
            tbSummary.Enabled = False

            If Not bSummaryLoaded Then
                ' The picture box drops its image before the bitmap file is rewritten. If the file
                ' is in use the save is skipped and the existing file is shown.
                picStylePicFront.Image = Nothing
                If Not FileInUse(gsStylePic) Then
                    CAD2.SaveBitmap(gsStylePic, lWidth, lHeight)
                End If
                picStylePicFront.Image = LoadImageFile(gsStylePic)
            End If

            If e.Page Is tabAll.TabPages(0) Then
                tbPrint.Enabled = True
            ElseIf e.Page Is tabAll.TabPages(1) Then
                If Not bSummaryLoaded Then
                    HTMLDesignSettings()

                    If File.Exists(gsSummaryName) Then
                        webSummary.Navigate(gsSummaryName)
                    End If

                    ' frmDesigner is disposed once, when the summary is first built.
                    frmDesigner.Dispose()
                End If
                bSummaryLoaded = True
                tbSummary.Enabled = True
            End If

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Rebinds gActiveCAD to CADAll, blocks the pieces and saves them to gsTempPatterns; the save
    ''' result goes into udtGlobal.OpenYC.
    ''' </summary>
    Private Sub SavePatterns()
        Dim bSaved As Boolean = False

        Try
            gActiveCAD = CADAll
            CreateBlocks(gActiveCAD)
            bSaved = CADAll.SaveLAS(gsTempPatterns)
            udtGlobal.OpenYC = bSaved
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Escape clears the pending command and aborts the active tool, then redraws.
    ''' </summary>
    Private Sub CADAll_OnEscapeKey() Handles CADAll.EscapeKey
        CADAll.ClearCommand()
        CADAll.AbortTool()
        CADAll.RedrawTool()
    End Sub

    Private Sub CAD1_Delete() Handles CADAll.DeleteKey
        CADAll.RedrawTool()
    End Sub

    Private Sub tbPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbPrint.ItemClick
        PrintStyle()
    End Sub

    Private Sub btnPrintSummary_Click(sender As Object, e As EventArgs) Handles tbSummary.ItemClick
        ' Any occurrence of "Sample" in the pet name blocks printing. For example, "Sample Dog"
        ' gives a count of 1, which is above 0.
        If InstrCount(udtMeas.PetName, "Sample") > 0 Then
            sMsg = "A sample measurement chart is currently loaded.  Patterns drafted from sample measurement charts cannot be printed.  Please load another measurement chart."
            iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)
        Else
            Try
                HTMLDesignSettings()
                ' Changing the selected page raises SelectedPageChanged, so a first trip here also
                ' runs the tab handler's one-time summary build.
                tabAll.SelectedTabPage = tabAll.TabPages(1)
                If File.Exists(sHTMLSummary) Then
                    webSummary.Navigate(sHTMLSummary)
                    ' The summary HTML is loaded into the rich-text editor, given a page style and
                    ' a footer carrying the style name, and then printed.
                    RTFLoadDocument(sHTMLSummary)
                    SetRTFPageStyle()
                    RTFAddPaginationFooter(udtStyle.StyleName, True)
                    PrintRTFDocument(True)
                End If

            Catch ex As Exception
                Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
            End Try

        End If
    End Sub

    Private Sub btnSave_ItemClick(sender As Object, e As EventArgs) Handles tbSave.ItemClick
        Dim sPatternName As String = ""
        Dim sPatternsPath As String = gsSystemPath & "\Patterns\"
        Dim sSummariesPath As String = gsSystemPath & "\Summaries\"
        Dim sImagesPath As String = gsSystemPath & "\Summaries\Images\"
        Dim sBackgroundChoice As String = ""
        Dim bSaved As Boolean = False

        If InstrCount(udtMeas.PetName, "Sample") > 0 Then
            sMsg = "A sample measurement chart is currently loaded.  Patterns drafted from sample measurement charts cannot be saved.  Please load another measurement chart."
            iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)
        Else
            Try
                ' Clothing patterns are named per pet. For example, style "Coat" and pet "Rex"
                ' give "Coat_Rex"; other types use the style name alone.
                If giAccessoryType = 1 Then
                    sPatternName = udtStyle.StyleName & "_" & udtMeas.PetName
                Else
                    sPatternName = udtStyle.StyleName
                End If

                If Not gActiveCAD.IsDrawingEmpty Then
                    CreateBlocks(gActiveCAD)
                End If

                ' The .las file is written even when the drawing is empty; only block creation is
                ' skipped.
                bSaved = gActiveCAD.SaveLAS(sPatternsPath & sPatternName & ".las")


                'save the html summary
                HTMLDesignSettings()
                If File.Exists(sHTMLSummary) Then
                    webSummary.Navigate(sHTMLSummary)
                    ' The same HTML summary is saved as both a .docx file and a .pdf file under
                    ' the same pattern name.
                    rtfEdit.LoadDocument(sHTMLSummary, DocumentFormat.Html)
                    rtfEdit.SaveDocument(sSummariesPath & sPatternName & ".docx", DocumentFormat.OpenXml)
                    rtfEdit.ExportToPdf(sSummariesPath & sPatternName & ".pdf")
                End If

                ' A failed pattern save is reported ahead of a missing summary.
                If Not bSaved Then
                    sMsg = "The patterns could not be saved."
                ElseIf Not File.Exists(sHTMLSummary) Then
                    sMsg = "The patterns have been saved, but the summary could not be created."
                Else
                    sMsg = "Patterns and summary have been saved."
                End If
                iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)

            Catch ex As Exception
                Dim sMethodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
                Call GeneralError("Save Style", ex)
            End Try
        End If
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles tbHelp.ItemClick
        GarmentToolbars("tbHelp")
    End Sub


    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles tbExit.ItemClick
        GarmentToolbars("tbExit")
    End Sub

    ''' <summary>
    ''' The designer form is shown again and the globals are pointed back at its three canvases
    ''' before this form is disposed.
    ''' </summary>
    Private Sub btnBack_ItemClick(sender As Object, e As EventArgs) Handles tbBack.ItemClick
        Try
            frmDesigner.MdiParent = frmMain
            frmDesigner.Show()
            gActiveCAD = frmDesigner.CAD1
            gDrawCAD = frmDesigner.CAD2
            gPocketCAD = frmDesigner.CAD3
            giFormFlag = 1
            gbExitFlag = False
            Me.Dispose()
        Catch ex As Exception
            Call GeneralError(gsFormFlag & " " & System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    Private Sub btnOpen_ItemClick(sender As Object, e As EventArgs) Handles tbOpen.ItemClick
        frmOpen.ShowDialog()
    End Sub

    Private Sub btnLayout_ItemClick(sender As Object, e As EventArgs) Handles tbLayout.ItemClick
        Try

            'Save Current Patterns so can be loaded into yardage layout form.
            SavePatterns()

            ' gbExitFlag is set False before Dispose, then OpenYC is forced True after
            ' SavePatterns, whatever that save returned, and the settings are written.
            gbExitFlag = False
            Me.Dispose()

            udtGlobal.OpenYC = True
            UpdateSettings()

            frmYardage.MdiParent = frmMain
            frmYardage.WindowState = FormWindowState.Maximized
            frmYardage.Show()

        Catch ex As Exception
            ' Errors are logged without a dialog.
            Call GeneralErrorNoDialog(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    Private Sub btnZoomAll_ItemClick(sender As Object, e As EventArgs) Handles tbZA.ItemClick
        GarmentToolbars("tbZoomAll")
    End Sub

    Private Sub btnZoomWindow_ItemClick(sender As Object, e As EventArgs) Handles tbZW.ItemClick
        GarmentToolbars("tbZoomWin")
    End Sub

    Private Sub btnScale_ItemClick(sender As Object, e As EventArgs) Handles tbSZ.ItemClick
        ' Each transform button stores its tool code in glCurrUserTool and then calls
        ' EmbCADCommands.
        glCurrUserTool = 2229
        EmbCADCommands()
    End Sub

    Private Sub btnRotate_ItemClick(sender As Object, e As EventArgs) Handles tbRO.ItemClick
        glCurrUserTool = 2190
        EmbCADCommands()
    End Sub

    Private Sub btnCopy_ItemClick(sender As Object, e As EventArgs) Handles tbCO.ItemClick
        glCurrUserTool = 2035
        EmbCADCommands()
    End Sub

    Private Sub btnFlipHorz_ItemClick(sender As Object, e As EventArgs) Handles tbFH.ItemClick
        glCurrUserTool = 2083
        EmbCADCommands()
    End Sub

    Private Sub btnFlipVert_ItemClick(sender As Object, e As EventArgs) Handles tbFV.ItemClick
        glCurrUserTool = 2089
        EmbCADCommands()
    End Sub

    Private Sub btnGroup_ItemClick(sender As Object, e As EventArgs) Handles tbGP.ItemClick
        ' Grouping needs a current selection on CADAll; without one, the user is prompted instead.
        If CADAll.IsAnythingSelected Then
            CreateLayoutBlocks()
        Else
            sMsg = "Please select the objects to group."
            iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)
        End If
    End Sub

    Private Sub btnUngroup_ItemClick(sender As Object, e As EventArgs) Handles tbGX.ItemClick
        If CADAll.IsAnythingSelected Then
            ' Exploding frees the block definitions, so unused ones are unloaded and the selection
            ' is cleared.
            CADAll.ExplodeTool()
            CADAll.UnloadUnusedSymbolDefinitions()
            Dim bSelected As Boolean = CADAll.DeSelectAll
        Else
            sMsg = "Please select the objects to ungroup."
            iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)
        End If
    End Sub

    Private Sub btnFolder_Click(sender As Object, e As EventArgs) Handles tbFolder.ItemClick
        ' Opens Explorer on the Patterns folder that btnSave writes to.
        Process.Start("explorer.exe", Path.Combine(gsSystemPath, "Patterns"))
    End Sub

    Private Sub chkSE_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles chkSE.CheckedChanged
        ' The checkbox state switches CADAll between adding to the selection and replacing it.
        Dim bAddtoSel As Boolean = chkSE.Checked
        CADAll.SetAddToSelection(bAddtoSel)
    End Sub

    Private Sub btnOpen_ItemClick(sender As Object, e As ItemClickEventArgs) Handles tbOpen.ItemClick

    End Sub
End Class
