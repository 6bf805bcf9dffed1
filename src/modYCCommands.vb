' Turns the numeric tool codes held in glCurrUserTool and glCurrZoomTool into CAD control
' operations. TrackUndo runs first: it saves the drawing to a numbered undo file unless the tool
' is on an exempt list, then passes control to ProcessYCCommands. Single-step tools finish there
' and reset glCurrUserTool to 0. Tools that need clicks stay set, and CADMouseDown advances them
' with glClickCount, storing the clicked points in gdpP0 to gdpP3. Message text, answers and
' return values pass through the shared module fields below.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports DevExpress.XtraEditors

Module modYCCommands

    ''' <summary>
    ''' Shared scratch values for message text, CustomBox answers and CAD return values;
    ''' CheckForSelected and CheckForSelectedText declare their own local bReturnVal instead.
    ''' </summary>
    Dim sMsg As String = ""
    Dim iResponse As Integer = 0
    Dim bReturnVal As Boolean = False

    ''' <summary>
    ''' Saves an undo snapshot for the current tool and then dispatches it. Example: with
    ''' giUndoLevel 3, the drawing goes to TempUndo3.las, the level becomes 4 and glPrevUndoTool(4)
    ''' records the tool. At level 25 the file TempUndo25.las is written, then the level returns to
    ''' 0 and KillTempFiles is called.
    ''' </summary>
    Friend Sub TrackUndo()

        Try

            ' Zero means no tool is active, so nothing is saved and nothing is dispatched.
            If glCurrUserTool = 0 Then Exit Sub

            Select Case glCurrUserTool

                ' These codes take no snapshot: among them are 2163, the undo command itself, and
                ' the zoom codes handled by ProcessZoomCommands.
                Case 2054, 2080, 2086 To 2088, 2161, 2163, 2210, 2270 To 2274, 2277
                    'Do nothing
                Case Else
                    ' The file is saved under the level before it is raised. Undo (2163) lowers
                    ' the level first and then loads that file, so it restores the drawing as it
                    ' was before the latest tool ran.
                    bReturnVal = gActiveCAD.SaveLAS(gsSystemPath & "\Contents\Undo\TempUndo" & giUndoLevel & ".las")

                    If giUndoLevel < 25 Then
                        giUndoLevel = giUndoLevel + 1
                        glPrevUndoTool(giUndoLevel) = glCurrUserTool
                    ElseIf giUndoLevel = 25 Then
                        giUndoLevel = 0
                        KillTempFiles()
                    End If
            End Select

            glPrevUserTool = glCurrUserTool

            Select Case glCurrUserTool
                ' Code 2139 only clears the tool; it is not dispatched.
                Case 2139
                    glCurrUserTool = 0
                Case Else
                    ProcessYCCommands()
            End Select

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Clears any pending CAD command, then acts on glCurrUserTool and redraws at the end. Branches
    ''' that leave with Exit Sub skip that last redraw. Tools 2035 and 2241 are not reset here, so
    ''' later clicks in CADMouseDown continue them.
    ''' </summary>
    Friend Sub ProcessYCCommands()

        Dim bRetailMode As Boolean = True
        Dim bSelected As Boolean = False
        Dim sAngle As String = ""

        Try

            gActiveCAD.ClearCommand()

            Select Case glCurrUserTool

                Case 2030
                    CurrentLength()

                Case 2070
                    gActiveCAD.EraseTool()
                    gActiveCAD.RedrawTool()
                    glCurrUserTool = 0

                Case 2086

                    frmYCOpen.ShowDialog()

                Case 2088

                    ' bRetailMode is a local that is always True, so the branches split on False
                    ' against True.
                    Select Case gbRetailMode

                        Case False
                            sMsg = "This program is running in evaluation mode.  This feature has been disabled."
                            iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)
                            Exit Sub
                        Case bRetailMode
                            gActiveCAD.PurgeErased()
                            gActiveCAD.UnloadUnusedSymbolDefinitions()

                            If Not gActiveCAD.IsDrawingEmpty Then
                                SaveYCFile()
                            End If
                        Case Else
                            'Do nothing
                    End Select

                Case 2087

                    If gbRetailMode Then
                        PrintCurrentDrawing()
                    Else
                        sMsg = "This program is running in evaluation mode.  This feature has been disabled."
                        iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)
                        Exit Sub
                    End If

                Case 2090
                    ExitApplication()

                Case 2163

                    ' At level 0 there is no snapshot to restore, so undo only clears the tool.
                    If giUndoLevel > 0 Then

                        giUndoLevel = giUndoLevel - 1
                        gActiveCAD.ClearDrawing()
                        gActiveCAD.PurgeErased()
                        gActiveCAD.UnloadUnusedSymbolDefinitions()
                        bReturnVal = gActiveCAD.LoadLAS(gsSystemPath & "\Contents\Undo\TempUndo" & giUndoLevel & ".las")
                        gActiveCAD.DeSelectAll()
                        gActiveCAD.ZoomAllTool()
                    End If

                    glCurrUserTool = 0

                Case 2210

                    bSelected = gActiveCAD.SelectAll()

                    gActiveCAD.RedrawTool()
                    glCurrUserTool = 0


                Case 2035

                    ' Copy, flip and rotate need a layout and a selection; CheckForSelected may
                    ' show a message and clear the tool.
                    If gbLayoutSet Then
                        If CheckForSelected() Then
                            CopyPattern()
                        End If
                    End If

                Case 2083

                    If gbLayoutSet Then
                        If CheckForSelected() Then
                            FlipYCHorizontal()
                        End If
                    End If

                Case 2089

                    If gbLayoutSet Then
                        If CheckForSelected() Then
                            FlipYCVertical()
                        End If
                    End If

                Case 2194

                    If gbLayoutSet Then
                        If CheckForSelected() Then
                            ' Each use turns the selection by a further 45.
                            RotatePattern(45)
                        End If
                    End If

                Case 2191

                    gActiveCAD.RedrawTool()
                    glCurrUserTool = 0


                Case 2100

                    ' Blocks are created only when CheckForGrouping reports that nothing is
                    ' grouped yet.
                    If CheckForGrouping() = False Then
                        CreateLayoutBlocks()
                    Else
                        sMsg = "Pattern piece is already grouped."
                        iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)
                    End If

                Case 2101

                    If CheckForSelected() Then
                        sMsg = "This command cannot be undone. Ungroup selected pattern(s)?"
                        iResponse = CustomBox(sMsg, modConstants.MsgBoxYesNo)
                        ' The empty MsgNo case leaves the drawing as it is, since the explode
                        ' cannot be undone.
                        Select Case iResponse
                            Case modConstants.MsgNo
                            Case modConstants.MsgYes
                                gActiveCAD.ExplodeTool()
                                gActiveCAD.PurgeErased()
                                gActiveCAD.UnloadUnusedSymbolDefinitions()
                                gActiveCAD.RedrawTool()
                        End Select
                    End If

                Case 2034
                    ' Each call switches the construction point setting to the opposite of its
                    ' current value.
                    gActiveCAD.SetConstructionPoint(Not gActiveCAD.GetConstructionPoint())

                Case 2241
                    sMsg = "Click to place the text insertion point"
                    iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)
                    ' Resetting the count makes the next click in CADMouseDown (case 2241) the
                    ' text insertion point.
                    glClickCount = 0
                    gActiveCAD.UserTool(1)
                    glToolID = gActiveCAD.GetCurrentToolId()

            End Select

            gActiveCAD.RedrawTool()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Returns True when anything is selected. With nothing selected, codes 2032, 2035 and 2161
    ''' return False with no message and keep the tool set; any other code shows a prompt and sets
    ''' glCurrUserTool to 0.
    ''' </summary>
    Friend Function CheckForSelected() As Boolean

        Dim bReturnVal As Boolean = True
        Try

            If Not gActiveCAD.IsAnythingSelected Then

                Select Case glCurrUserTool
                    Case 2032, 2035, 2161
                        bReturnVal = False
                    Case Else
                        bReturnVal = False
                        sMsg = "Please select object(s) first and then choose the tool."
                        iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)
                        glCurrUserTool = 0
                End Select

            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

        Return bReturnVal

    End Function

    ''' <summary>
    ''' Counts the selected text entities. With exactly one, it returns True, puts the text in
    ''' sTextToChange, the point from GetPointBP in gdpP0 and the handle in glEHandle0. With two or
    ''' more it returns True and an empty string. With none it returns False; when nothing at all is
    ''' selected, sTextToChange is left unchanged.
    ''' </summary>
    Friend Function CheckForSelectedText(ByRef sTextToChange As String) As Boolean

        Dim bReturnVal As Boolean = False
        Dim bFound As Boolean = False
        Dim lType As Long = 0
        Dim lHandle As Long = 0
        Dim iSelectionCount As Integer = 0
        Dim lNoBoundary As Integer = 0

        Try

            bReturnVal = False

            'make sure something is selected
            If gActiveCAD.IsAnythingSelected() Then

                'first figure out how many pieces we have
                bFound = gActiveCAD.First(lHandle)
                bFound = gActiveCAD.FirstSelected(lHandle)

                Do While bFound = True

                    lType = gActiveCAD.GetKind(lHandle)

                    If lType = modConstants.objText Then
                        iSelectionCount = iSelectionCount + 1
                    End If

                    bFound = gActiveCAD.NextSelected(lHandle)

                Loop

                If iSelectionCount = 0 Then
                    bReturnVal = False
                    sTextToChange = ""

                ElseIf iSelectionCount = 1 Then
                    'Get the handles array pointer from all items selected
                    bFound = gActiveCAD.FirstSelected(lHandle)

                    Do While bFound = True

                        lType = gActiveCAD.GetKind(lHandle)

                        If lType = modConstants.objText Then
                            sTextToChange = gActiveCAD.GetTextString(lHandle)

                            GetPointBP(lHandle, lNoBoundary, gdpP0)

                            'Save the text's handle
                            glEHandle0 = lHandle
                            Exit Do
                        End If

                        bFound = gActiveCAD.NextSelected(lHandle)

                    Loop

                    bReturnVal = True

                ElseIf iSelectionCount > 0 Then
                    bReturnVal = True
                    sTextToChange = ""

                End If

            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

        Return bReturnVal

    End Function

    ''' <summary>
    ''' Zoom codes other than 2273 act at once and reset glCurrZoomTool to 0. Window zoom (2273)
    ''' leaves the code set. A redraw follows every case.
    ''' </summary>
    Friend Sub ProcessZoomCommands()

        Select Case glCurrZoomTool
            Case 2270
                gActiveCAD.ZoomAllTool()
                glCurrZoomTool = 0
                If glCurrUserTool = 0 Then
                End If
            Case 2273
                gActiveCAD.ZoomWindowTool()
            Case 2271
                gActiveCAD.ZoomInTool()
                gActiveCAD.RedrawTool()
                glCurrZoomTool = 0
            Case 2272
                gActiveCAD.ZoomOutTool()
                gActiveCAD.RedrawTool()
                glCurrZoomTool = 0
            Case 2274
                gActiveCAD.ZoomPreviousTool()
                gActiveCAD.RedrawTool()
                glCurrZoomTool = 0
            Case 2277
                gActiveCAD.ZoomSelectedTool()
                gActiveCAD.RedrawTool()
                glCurrZoomTool = 0
        End Select

        gActiveCAD.RedrawTool()

    End Sub

    ''' <summary>
    ''' X and Y are the clicked drawing coordinates. Align (2001) gathers four points over four
    ''' clicks. Copy (2035) stores the point and calls CopyObjectsEvent on each click while the
    ''' count stays 0. Text (2241) takes one click and then sets the count to 1, so later clicks are
    ''' ignored.
    ''' </summary>
    Friend Sub CADMouseDown(ByVal X As Double, ByVal Y As Double)

        Dim pPoint As System.Drawing.Point

        pPoint.X = 4
        pPoint.Y = 4

        Select Case glCurrUserTool

            Case 2001
                If glClickCount = 0 Then
                    gdpP0.X = X
                    gdpP0.Y = Y
                    glClickCount = 1
                    frmFullScreen.lblCmd.Text = "Align (AL): Click or snap to the second point on the selected object(s)."
                ElseIf glClickCount = 1 Then
                    gdpP1.X = X
                    gdpP1.Y = Y
                    glClickCount = 2
                    frmFullScreen.lblCmd.Text = "Align  (AL): Click or snap to the first point on the target object."
                ElseIf glClickCount = 2 Then
                    gdpP2.X = X
                    gdpP2.Y = Y
                    glClickCount = 3
                    frmFullScreen.lblCmd.Text = "Align  (AL): Click or snap to the second point on the target object."
                ElseIf glClickCount = 3 Then
                    gdpP3.X = X
                    gdpP3.Y = Y
                    glClickCount = 4
                    ' The points are passed in click order, the two on the selected objects and
                    ' then the two on the target, as the prompts ask.
                    AlignSelectedBP(gdpP0, gdpP1, gdpP2, gdpP3)
                    gActiveCAD.ZoomAllTool()
                    gActiveCAD.RedrawTool()
                ElseIf glClickCount = 4 Then
                    ' A fifth click after the align resets the count and glToolID for the next
                    ' use.
                    glClickCount = 0
                    glToolID = 0
                End If

            Case 2035
                If glClickCount = 0 Then
                    gdpP0.X = X
                    gdpP0.Y = Y
                    CopyObjectsEvent()
                End If

            Case 2241
                If glClickCount = 0 Then
                    gdpP0.X = X
                    gdpP0.Y = Y
                    frmTextEditor.Show()
                    glClickCount = 1
                    frmFullScreen.lblCmd.Text = ""
                End If

        End Select

    End Sub

End Module
