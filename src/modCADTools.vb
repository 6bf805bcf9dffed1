''' <summary>
''' Runs the image editing tools. EmbCADCommands reads the global tool code glCurrUserTool, gates
''' each action on EmbCheckForSelected, and hands off to the rotate, duplicate, scale or flip
''' routines. EmbCheckForSelected first trims the selection down to JPEG entities, so each action
''' works on images. The shared points gdpP0 and gdpP1 carry centres and second points into the CAD
''' helper calls. Helpers that read glCurrUserTool must run before it is reset to 0.
''' </summary>
Module modCADTools
    Dim sMsg As String = ""
    Dim iResponse As Integer = 0

    ''' <summary>
    ''' Scratch points shared across modules. Each tool here overwrites them before use, and the
    ''' mirror and bias checks also store line endpoints in them.
    ''' </summary>
    Friend gdpP0 As Point2d
    Friend gdpP1 As Point2d

    Public Sub EmbCADCommands()
        Dim bRtn As Boolean = False

        Dim lSelectedEH As Long = -1

        gActiveCAD.ClearCommand()

        Select Case glCurrUserTool
            Case 2190 'ROTATE
                If EmbCheckForSelected() Then RotateImage()
            Case 2035 'Duplicate
                If EmbCheckForSelected() Then
                    ' Duplicate by copying selected to a point offset by 5 units
                    bRtn = gActiveCAD.FirstSelected(lSelectedEH)
                    ' Uses the centre of the first selected entity only. A centre of (10, 4) gives
                    ' a target of (15, 4), with Y unchanged.
                    bRtn = gActiveCAD.ComputeCenter(lSelectedEH, gdpP0.X, gdpP0.Y)
                    gdpP1.X = gdpP0.X + 5
                    gdpP1.Y = gdpP0.Y
                    CopySelectedBP(gdpP0, gdpP1, 1)
                End If
            Case 2229 'SCALE XY
                ' ShowDocker runs while glCurrUserTool still holds 2229, which it needs to pick
                ' the scale panel. The reset below comes only after it.
                If EmbCheckForSelected() Then ShowDocker()
            Case 2083 'FLIP HORIZONTAL
                If EmbCheckForSelected() Then FlipSelected()
            Case 2089 'FLIP VERT
                If EmbCheckForSelected() Then FlipSelected()
        End Select

        ' Every path, including unlisted codes and failed selection checks, ends with the tool
        ' cleared and a redraw.
        glCurrUserTool = 0
        gActiveCAD.RedrawTool()

    End Sub

    Public Sub RotateImage()
        Dim lEHandle As Long = -1
        Dim lKind As Long = 0
        Dim bRet As Boolean = False
        Dim dRotAngle As Double = 0
        Try
            dRotAngle = DEG2RAD(45)

            bRet = gActiveCAD.First(lEHandle)
            bRet = gActiveCAD.FirstSelected(lEHandle)
            Do While (bRet)
                If gActiveCAD.IsAnythingSelected Then
                    lKind = gActiveCAD.GetKind(lEHandle)
                    If lKind = modConstants.objJPEG Then
                        ' Rotation is about the centre of the first selected JPEG, and any
                        ' non-JPEG entities ahead of it are passed over.
                        bRet = gActiveCAD.ComputeCenter(lEHandle, gdpP0.X, gdpP0.Y)
                        RotateSelectedBP(gdpP0, dRotAngle)
                        ' The whole selection has turned once, so the walk ends here.
                        Exit Do
                    End If
                End If
                bRet = gActiveCAD.NextSelected(lEHandle)
            Loop
            gActiveCAD.RedrawTool()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Public Sub ShowDocker()
        ' The frame is hidden first, so any code other than 2229 shows an empty docker.
        frmDocker.fraSZ.Visible = False
        Select Case glCurrUserTool
            Case 2229
                frmDocker.Height = frmDocker.fraSZ.Height + 32
                frmDocker.Text = "Scale"
                frmDocker.fraSZ.Visible = True
        End Select
        frmDocker.Show()
    End Sub

    Public Function CheckForSelected() As Boolean
        ' See if something is selected on the CAD layer
        Dim bHaveSelected As Boolean = True
        ' Unlike EmbCheckForSelected, any kind of entity counts here, and the selection is left
        ' unchanged.
        If Not gActiveCAD.IsAnythingSelected() Then
            sMsg = "Please select a pattern."
            iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)
            bHaveSelected = False
        End If
        Return bHaveSelected
    End Function
    Public Function EmbCheckForSelected() As Boolean
        ' See if something is selected on the CAD layer
        Dim lCount As Long = 0
        Dim lCtr As Long = 0
        Dim bRet As Boolean = False
        Dim lKind As Long = 0
        Dim lEHandle As Long = 0

        EmbCheckForSelected = False

        Try
            If gActiveCAD.IsAnythingSelected() Then
                ' The count is read once, before any deselecting, so the loop runs that many steps
                ' over the original selection.
                lCount = gActiveCAD.GetSelectionCount()
                bRet = gActiveCAD.FirstSelected(lEHandle)
                For lCtr = 0 To lCount - 1
                    lKind = gActiveCAD.GetKind(lEHandle)
                    ' Non-JPEG entities are dropped from the selection, and the result is True if
                    ' at least one JPEG was met. Selecting two pattern pieces and one image leaves
                    ' only the image selected and returns True.
                    If lKind <> modConstants.objJPEG Then
                        gActiveCAD.SetSelected(lEHandle, False)
                    Else
                        EmbCheckForSelected = True
                    End If

                    bRet = gActiveCAD.NextSelected(lEHandle)
                Next
            Else
                EmbCheckForSelected = False
            End If

            gActiveCAD.RedrawTool()

            If EmbCheckForSelected = False Then
                sMsg = "Pattern pieces cannot be edited scaled, copied, or rotated.  Please select an image."
                iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            iResponse = CustomBox(sProcName & " " & ex.Message, modConstants.MsgBoxOk)
        End Try
    End Function

    Friend Sub CreateLayoutBlocks()
        ' Static, so the next group number survives between calls.
        Static siLayoutGroupNo As Integer = 0

        Dim bRet As Boolean = False
        Dim sNewSymName As String = ""
        Dim bFoundSymbolName As Boolean = False

        Try
            ''GET SYMBOL NUMBER FOR NEW SYMBOL
            gActiveCAD.Visible = False

            If siLayoutGroupNo = 0 Then
                siLayoutGroupNo = 1
            End If

            sNewSymName = CStr(siLayoutGroupNo)
            bFoundSymbolName = gActiveCAD.FoundSymbolName(sNewSymName)
            If bFoundSymbolName Then
                ' Steps past names already in use. With symbols "1" and "2" present the new group
                ' is named "3", and after it succeeds the counter moves to 4.
                Do While bFoundSymbolName
                    siLayoutGroupNo = siLayoutGroupNo + 1
                    sNewSymName = CStr(siLayoutGroupNo)
                    bFoundSymbolName = gActiveCAD.FoundSymbolName(sNewSymName)
                Loop
            End If

            ' With nothing selected, no symbol is created and the counter stays as it was.
            If gActiveCAD.IsAnythingSelected() Then
                bRet = gActiveCAD.SymbolCreateAutoRefPoint(sNewSymName)
                If Not bRet Then
                    sMsg = "Pattern piece was not grouped.  Please try again."
                    iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)
                    glCurrUserTool = 0
                Else
                    gActiveCAD.RedrawTool()
                    siLayoutGroupNo = siLayoutGroupNo + 1
                End If
            End If

            gActiveCAD.Visible = True

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            iResponse = CustomBox(sProcName & " " & ex.Message, modConstants.MsgBoxOk)
        End Try
    End Sub

    Public Sub FlipSelected()
        Dim lEHandL As Long = -1
        Dim bRet As Boolean = False
        Try
            bRet = gActiveCAD.FirstSelected(lEHandL)
            bRet = gActiveCAD.ComputeCenter(lEHandL, gdpP0.X, gdpP0.Y)

            Select Case glCurrUserTool
                Case 2083       'FLIP HORIZ
                    ' A second point one unit away makes the axis horizontal for 2083 and vertical
                    ' for 2089. A centre of (2, 3) gives the line through (2, 3) and (3, 3).
                    gdpP1.X = gdpP0.X + 1
                    gdpP1.Y = gdpP0.Y
                Case 2089       'FLIP VERT
                    gdpP1.X = gdpP0.X
                    gdpP1.Y = gdpP0.Y + 1
            End Select

            MirrorSelectedBP(gdpP0, gdpP1, False)
            glCurrUserTool = 0
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

End Module
