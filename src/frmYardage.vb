''' <summary>
''' Hosts a CAD control in which pattern pieces are laid out on fabric and yardage is shown in
''' inches/yards or centimetres/metres. On load, the form applies the skin and caps its size to the
''' display. It may import a pending pattern file and rotates some drawings, then sets unit fields
''' and drawing defaults. Most toolbar and CAD events store a numeric tool id in the shared
''' glCurrUserTool, or glCurrZoomTool for zooms, and then call TrackUndo or ProcessZoomCommands.
''' Open, save and print reach that path only when gbRetailMode is set. The Home button disposes the
''' form and shows frmWelcome inside frmMain.
''' </summary>
Public Class frmYardage
    ''' <summary>
    ''' Stays True until Load's Finally block. Resize returns early while it is set, so the Width
    ''' and Height changes made in Load do not reach gActiveCAD.RedrawTool before gActiveCAD is
    ''' assigned.
    ''' </summary>
    Dim bIsLoading As Boolean = True
    Dim sFileName As String = ""
    Dim bReturnVal As Boolean = False
    Dim sMsg As String = ""
    Dim iResponse As Integer = 0
    Dim CmdLine As String = ""
    Dim TotalDist As Double = 0.0
    Dim MinZoom As Point2d = New Point2d
    Dim MaxZoom As Point2d = New Point2d
    ''' <summary>
    ''' Origin used as the pivot when Load rotates the whole drawing.
    ''' </summary>
    Dim dpP0 As Point2d = New Point2d

    Private Sub frmYardageMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim i As Integer = 0
        Dim x As Integer = 0

        bIsLoading = True

        Try
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            Me.BarAndDockingController1.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            ' Only displays narrower than 1200 or shorter than 825 shrink the form, leaving 100
            ' pixels spare; for example, a 1024-wide display gives a 924-wide form.
            If udtDisplay.Width < 1200 Then
                Me.Width = udtDisplay.Width - 100
            End If
            If udtDisplay.Height < 825 Then
                Me.Height = udtDisplay.Height - 100
            End If

            ' This must come before OpenStyle and the calls below, because they all reach the
            ' control through gActiveCAD.
            gActiveCAD = Me.CAD1

            udtGlobal.LastOpenPath = gsSystemPath & "\Layouts\"
            udtGlobal.LastSavePath = gsSystemPath & "\Layouts\"

            ' OpenStyle clears OpenYC, so the pending pattern file is imported once per request.
            If udtGlobal.OpenYC Then
                Call OpenStyle()
            End If
            ' Re-applies the full unit set for the stored iUnits, matching Units_Click. A value
            ' that is neither constant leaves the unit fields and the button caption unchanged.
            Select Case udtGlobal.iUnits
                Case modConstants.unInch
                    udtGlobal.iUnits = modConstants.unInch
                    udtGlobal.dUnits = 1.0
                    udtGlobal.RoundUnits = 3
                    udtGlobal.sUnits = "in"
                    udtGlobal.sYdUnits = "yds"
                    Me.btnUnits.Caption = "Units: IN"
                Case modConstants.unCM
                    udtGlobal.iUnits = modConstants.unCM
                    udtGlobal.dUnits = 2.54
                    udtGlobal.RoundUnits = 1
                    udtGlobal.sUnits = "cm"
                    udtGlobal.sYdUnits = "m"
                    Me.btnUnits.Caption = "Units: CM"
            End Select

            ' A non-empty drawing with no data on layer 177 is rotated 90 degrees about the origin
            ' as one selection, then deselected and zoomed to fit.
            If Not CAD1.IsDrawingEmpty() Then
                If Not gActiveCAD.GetLayerHasData(177) Then
                    bReturnVal = Me.CAD1.SelectAll
                    dpP0.X = 0.0
                    dpP0.Y = 0.0
                    Call RotateSelectedBP(dpP0, DEG2RAD(90.0))
                    bReturnVal = Me.CAD1.DeSelectAll
                    Me.CAD1.ZoomAllTool()
                End If
            End If

            gActiveCAD.ShowScrollBars(True)
            gActiveCAD.SetConstructionPoint(True)
            gActiveCAD.SetHandlePoint(True)

            gActiveCAD.SetLayer(-1, Obj.Layer)
            gActiveCAD.SetColor(-1, Obj.Color)
            gActiveCAD.SetLineWidth(-1, Obj.Width)
            gActiveCAD.SetLineType(-1, Obj.Style)
            gActiveCAD.SetAutoFocus(False)
            gActiveCAD.InterceptCommand(True)
            gActiveCAD.DelayZoomAllTool(100)
        Catch ex As Exception
            Dim procName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(procName, ex)
        Finally
            bIsLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Loads the temporary pattern file into the CAD control when it exists, clears any selection,
    ''' and deletes the file. It then names the layout after udtStyle.StyleName, shows that name in
    ''' the status bar, and clears OpenYC.
    ''' </summary>
    Private Sub OpenStyle()
        Try
            If System.IO.File.Exists(gsTempPatterns) Then
                bReturnVal = gActiveCAD.LoadLAS(gsTempPatterns)
            End If

            If Not gActiveCAD.IsDrawingEmpty() Then
                bReturnVal = gActiveCAD.DeSelectAll
            End If

            ' Kill raises an exception when no file matches, and the Catch then skips the name and
            ' flag updates below.
            Kill(gsTempPatterns)

            udtGlobal.LayoutName = udtStyle.StyleName
            Me.sbDrawingName.Caption = "Drawing Name: " & udtGlobal.LayoutName
            udtLayout.OpenedExisting = False
            udtGlobal.OpenYC = False
        Catch ex As Exception
            Dim procName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(procName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Runs only after loading. Minimizing disposes frmYCOpen and frmYCSetup if they exist and
    ''' skips the redraw; every other window state redraws the CAD view.
    ''' </summary>
    Private Sub frmYardageMain_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        'Handle the resizing of the child windows when the parent is resized.

        If bIsLoading Then
            Exit Sub
        End If

        Select Case Me.WindowState
            Case FormWindowState.Normal
            Case FormWindowState.Minimized
                If frmYCOpen.Created Then frmYCOpen.Dispose()
                If frmYCSetup.Created Then frmYCSetup.Dispose()
                Exit Sub
            Case FormWindowState.Maximized
            Case Else
        End Select
        gActiveCAD.RedrawTool()
    End Sub

    ''' <summary>
    ''' Toggles units: inches switch to centimetres, and any other value switches to inches. The
    ''' labels are then rebuilt from the stored FLength and FWidth, which are scaled by dUnits, so
    ''' they are held in inches.
    ''' </summary>
    Private Sub Units_Click(sender As Object, e As EventArgs) Handles btnUnits.ItemClick
        If udtGlobal.iUnits = modConstants.unInch Then
            udtGlobal.iUnits = modConstants.unCM
            udtGlobal.dUnits = 2.54
            udtGlobal.RoundUnits = 1
            udtGlobal.sUnits = "cm"
            udtGlobal.sYdUnits = "m"
            btnUnits.Caption = "Units: CM"
        Else
            udtGlobal.iUnits = modConstants.unInch
            udtGlobal.dUnits = 1.0
            udtGlobal.RoundUnits = 3
            udtGlobal.sUnits = "in"
            udtGlobal.sYdUnits = "yds"
            btnUnits.Caption = "Units: IN"
        End If
        Dim sYards As String = ""
        Dim sLength As String = CStr(Math.Round((udtLayout.FLength * udtGlobal.dUnits), 2)) & " " & udtGlobal.sUnits
        Select Case udtGlobal.iUnits
            Case modConstants.unInch
                ' Yards come from the stored inches: FLength 72 gives "72 in / 2 yds".
                sYards = CStr(Math.Round((udtLayout.FLength / 36.0), 2)) & " " & udtGlobal.sYdUnits
            Case modConstants.unCM
                ' Metres are centimetres times 0.01: FLength 72 gives 182.88 cm, then 1.8288,
                ' shown as "182.88 cm / 1.83 m".
                sYards = CStr(Math.Round((udtLayout.FLength * udtGlobal.dUnits * 0.01), 2)) & " " & udtGlobal.sYdUnits
        End Select
        ' Rounding happens before doubling, so FWidth 30.004 in inches shows 30 on an unfolded
        ' spread and 60 on a folded one.
        Dim dWidth As Double = Math.Round((udtLayout.FWidth * udtGlobal.dUnits), 2)
        ' For a folded spread the shown width is twice the stored width.
        If udtLayout.SpreadType = modConstants.spreadFolded Then dWidth = dWidth * 2
        Dim sWidth As String = CStr(dWidth) & " " & udtGlobal.sUnits
        Me.lblCurrLengthIns.Caption = "Current Length: " & sLength & " / " & sYards
        Me.lblCurrWidth.Caption = "Current Width: " & sWidth
    End Sub

    ''' <summary>
    ''' In retail mode the tool id is handed to TrackUndo. Otherwise only an evaluation-mode notice
    ''' appears and glCurrUserTool is left unchanged. Save and Print follow the same pattern.
    ''' </summary>
    Private Sub OpenMenu_Click(sender As Object, e As EventArgs) Handles btnOpen.ItemClick
        Select Case gbRetailMode
            Case True
                glCurrUserTool = 2086
                Call TrackUndo()
            Case False
                sMsg = "This program is running in evaluation mode.  A sample file has been provided."
                iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)
        End Select
    End Sub

    Private Sub SaveMenu_Click(sender As Object, e As EventArgs) Handles btnSave.ItemClick
        Select Case gbRetailMode
            Case True
                glCurrUserTool = 2088
                Call TrackUndo()
            Case False
                sMsg = "This program is running in evaluation mode.  Saving files has been disabled."
                iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)
        End Select
    End Sub

    Private Sub PrintMenu_Click(sender As Object, e As EventArgs) Handles btnPrint.ItemClick
        Select Case gbRetailMode
            Case True
                glCurrUserTool = 2087
                Call TrackUndo()
            Case False
                sMsg = "This program is running in evaluation mode.  Printing files has been disabled."
                iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)
        End Select
    End Sub

    ''' <summary>
    ''' These toolbar handlers are not gated by gbRetailMode. Each one only sets the shared tool id
    ''' and calls TrackUndo.
    ''' </summary>
    Private Sub ExitMenu_Click(sender As Object, e As EventArgs) Handles btnExit.ItemClick
        glCurrUserTool = 2090
        Call TrackUndo()
    End Sub

    Private Sub UndoMenu_Click(sender As Object, e As EventArgs) Handles btnUndo.ItemClick
        glCurrUserTool = 2163
        Call TrackUndo()
    End Sub

    Private Sub CopyMenu_Click(sender As Object, e As EventArgs) Handles btnCopy.ItemClick
        glCurrUserTool = 2035
        Call TrackUndo()
    End Sub

    Private Sub FlipHMenu_Click(sender As Object, e As EventArgs) Handles btnFlipH.ItemClick
        glCurrUserTool = 2083
        Call TrackUndo()
    End Sub

    Private Sub FlipVMenu_Click(sender As Object, e As EventArgs) Handles btnFlipV.ItemClick
        glCurrUserTool = 2089
        Call TrackUndo()
    End Sub

    Private Sub RotateMenu_Click(sender As Object, e As EventArgs) Handles btnRotate.ItemClick
        glCurrUserTool = 2194
        Call TrackUndo()
    End Sub

    ''' <summary>
    ''' Zoom buttons use the separate glCurrZoomTool, so the active user tool in glCurrUserTool is
    ''' kept while zooming.
    ''' </summary>
    Private Sub ZoomAllMenu_Click(sender As Object, e As EventArgs) Handles btnZoomAll.ItemClick
        glCurrZoomTool = 2270
        Call ProcessZoomCommands()
    End Sub

    Private Sub ZoomWindowMenu_Click(sender As Object, e As EventArgs) Handles btnZoomWindow.ItemClick
        glCurrZoomTool = 2273
        Call ProcessZoomCommands()
    End Sub

    Private Sub GroupMenu_Click(sender As Object, e As EventArgs) Handles btnGroup.ItemClick
        glCurrUserTool = 2100
        Call TrackUndo()
    End Sub

    Private Sub UngroupMenu_Click(sender As Object, e As EventArgs) Handles btnUngroup.ItemClick
        glCurrUserTool = 2101
        Call TrackUndo()
    End Sub

    Private Sub ContentsMenu_Click(sender As Object, e As EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
    End Sub

    ''' <summary>
    ''' Saves the current tool as glPrevUserTool, which the space bar repeats, and sets
    ''' gbSelectFlag. Only ids 2035 and 2161 re-enter TrackUndo once a selection is made.
    ''' </summary>
    Private Sub CAD1_SelectObject() Handles CAD1.SelectObjectEvent
        Try
            glPrevUserTool = glCurrUserTool
            gbSelectFlag = True
            Select Case glCurrUserTool
                Case 2035, 2161
                    Call TrackUndo()
                Case 2084, 2086

                Case Else

            End Select

        Catch ex As Exception
            Dim procName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(procName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Delete does nothing unless something is selected.
    ''' </summary>
    Private Sub CAD1_DeleteKey() Handles CAD1.DeleteKey
        If CAD1.IsAnythingSelected Then
            glCurrUserTool = 2070
            If glCurrUserTool > 0 Then Call TrackUndo()
        End If
    End Sub

    ''' <summary>
    ''' Id 2241, the one btnText sets, also aborts the control's pending operation. Every escape
    ''' then clears the selection, command and tool and redraws. It resets glCurrUserTool to 0, so
    ''' left clicks stop reaching CADMouseDown.
    ''' </summary>
    Private Sub CAD1_EscapeKey() Handles CAD1.EscapeKey
        Dim bRet As Boolean = False
        Select Case glCurrUserTool
            Case 2241
                CAD1.AbortOperation()
        End Select
        bRet = CAD1.DeSelectAll
        CAD1.ClearCommand()
        CAD1.AbortTool()
        CAD1.RedrawTool()
        glCurrUserTool = 0
    End Sub

    Private Sub CAD1_DrawingModified() Handles CAD1.DrawingModified
        gbDrawingHasChanged = True

    End Sub

    ''' <summary>
    ''' Repeats the tool recorded at the last selection. A 0 means nothing has been recorded, or the
    ''' recorded tool was cleared by Escape, and no tool is started.
    ''' </summary>
    Private Sub CAD1_SpaceBar() Handles CAD1.SpaceBar
        glCurrUserTool = glPrevUserTool
        If glCurrUserTool > 0 Then Call TrackUndo()

    End Sub

    ''' <summary>
    ''' Only completion of tool 2139 is forwarded to TrackUndo. It is forced into glCurrUserTool
    ''' first, so it runs whatever tool was active before.
    ''' </summary>
    Private Sub CAD1_ToolComplete(id As Integer) Handles CAD1.ToolComplete
        If id = 2139 Then
            glCurrUserTool = 2139
        End If
        Select Case glCurrUserTool
            Case 2139
                Call TrackUndo()
            Case Else

        End Select

    End Sub

    ''' <summary>
    ''' Commands raised by the control itself are split by id. The range 2270 to 2274, plus 2277,
    ''' goes to the zoom path, which includes the ids used by the Zoom All and Zoom Window buttons.
    ''' Every other id replaces the user tool.
    ''' </summary>
    Private Sub CAD1_NewCommand(id As Integer) Handles CAD1.NewCommand
        Select Case id
            Case 2270 To 2274, 2277
                glCurrZoomTool = id
                Call ProcessZoomCommands()
            Case Else
                glCurrUserTool = id
                Call TrackUndo()
        End Select

    End Sub

    Private Sub CAD1_EnterKey() Handles CAD1.EnterKey
        CAD1.ProcessEnterKey()
    End Sub

    ''' <summary>
    ''' Clicks reach CADMouseDown only while a user tool is active.
    ''' </summary>
    Private Sub CAD1_UserToolLButtonDown(x As Double, y As Double) Handles CAD1.UserToolLButtonDown
        If glCurrUserTool <> 0 Then
            Call CADMouseDown(x, y)
        End If
    End Sub

    ''' <summary>
    ''' An empty drawing only gets a notice. If a layout is set but not saved, Yes saves through
    ''' SaveMenu_Click, which in evaluation mode only shows its notice; No continues; any other
    ''' answer stops. That branch then calls EraseWalls. In both branches, a True from
    ''' CheckForAllBlocksYC shows the ungrouped-patterns message instead of opening frmYCSetup.
    ''' </summary>
    Private Sub btnSetup_ItemClick(sender As Object, e As EventArgs) Handles btnSetup.ItemClick
        If Me.CAD1.IsDrawingEmpty Then
            sMsg = "Please open a file before proceeding to layout setup"
            iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)
        ElseIf gbLayoutSet And Not gbStyleSaved Then
            sMsg = "Current layout has not been saved.  Save layout?"
            iResponse = CustomBox(sMsg, modConstants.MsgBoxYesNoCancel)
            Select Case iResponse
                Case modConstants.MsgYes
                    Call SaveMenu_Click(sender, e)
                Case modConstants.MsgNo
                Case Else
                    Exit Sub
            End Select
            Call EraseWalls()
            If Not CheckForAllBlocksYC() Then
                frmYCSetup.ShowDialog()
            Else
                sMsg = "This file contains patterns that have not been grouped. Please group pattern pieces before proceeding.  See Group Patterns in the help file."
                iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)
                Exit Sub
            End If
            ' gbStyleSaved is reset only after the setup dialog has returned.
            gbStyleSaved = False
        Else
            If CheckForAllBlocksYC() Then
                sMsg = "This file contains patterns that have not been grouped. Please group pattern pieces before proceeding.  See Group Patterns in the help file."
                iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)
            Else
                frmYCSetup.ShowDialog()
            End If
        End If
    End Sub

    Private Sub tbSelectAll_Click(sender As Object, e As EventArgs) Handles btnSelectAll.ItemClick
        glCurrUserTool = 2210
        Call TrackUndo()
    End Sub

    Private Sub btnText_ItemClick(sender As Object, e As EventArgs) Handles btnText.ItemClick
        glCurrUserTool = 2241
        Call TrackUndo()
    End Sub

    ''' <summary>
    ''' Calculation needs gbLayoutSet; otherwise a notice is shown and no tool id is set.
    ''' </summary>
    Private Sub CalculateMenu_Click(sender As Object, e As EventArgs) Handles btnCalculate.ItemClick
        If gbLayoutSet = True Then
            glCurrUserTool = 2030
            Call TrackUndo()
        Else
            sMsg = "Fabric layout must be created first."
            iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)
        End If
    End Sub

    Private Sub btnReprint_ItemClick(sender As Object, e As EventArgs) Handles btnReprint.ItemClick
        frmYCReprint.ShowDialog()
    End Sub

    Private Sub btnShowWelcome_ItemClick(sender As Object, e As EventArgs) Handles btnHome.ItemClick
        ' This flag is reset before the prompt, so it stays cleared even when the user cancels and
        ' the form stays open.
        udtLayout.OpenedExisting = False
        ' Yes saves and then closes, No closes without saving, and anything else keeps the form
        ' open.
        If Not gActiveCAD.IsDrawingEmpty Then
            If gbDrawingHasChanged Then
                sMsg = "Save layout before closing?"
                iResponse = CustomBox(sMsg, modConstants.MsgBoxYesNoCancel)
                Select Case iResponse
                    Case modConstants.MsgYes
                        ' Erased entities and unused symbol definitions are removed before
                        ' SaveYCFile runs.
                        gActiveCAD.PurgeErased()
                        gActiveCAD.UnloadUnusedSymbolDefinitions()
                        Call SaveYCFile()
                        Me.Dispose()
                        'Added mdi parent
                        frmWelcome.MdiParent = frmMain
                        frmWelcome.Show()
                    Case modConstants.MsgNo
                        Me.Dispose()
                        'Added mdi parent
                        frmWelcome.MdiParent = frmMain
                        frmWelcome.Show()
                    Case Else
                        Exit Sub
                End Select
            Else
                Me.Dispose()
                'Added mdi parent
                frmWelcome.MdiParent = frmMain
                frmWelcome.Show()
            End If
        Else 'No open file
            Me.Dispose()
            'Added mdi parent
            frmWelcome.MdiParent = frmMain
            frmWelcome.Show()
        End If
    End Sub

    ''' <summary>
    ''' The current construction-point state drives the toggle, and handle points are always set to
    ''' the same value, so the two cannot drift apart through this button.
    ''' </summary>
    Private Sub btnCP_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCP.ItemClick
        gbConstPoints = gActiveCAD.GetConstructionPoint()
        If gbConstPoints = False Then
            gActiveCAD.SetConstructionPoint(True)
            gActiveCAD.SetHandlePoint(True)
        Else
            gActiveCAD.SetConstructionPoint(False)
            gActiveCAD.SetHandlePoint(False)
        End If
        gActiveCAD.RedrawTool()
    End Sub
End Class
