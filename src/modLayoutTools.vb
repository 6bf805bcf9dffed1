' Copies, mirrors, rotates and rescales the symbols in the active CAD control's current selection.
' Each routine walks the selection on gActiveCAD with FirstSelected and NextSelected, then
' redraws. Only CopyObjectsEvent acts on every selected entity; the others act only on entities
' whose kind is objSymbols. The copy and rotate routines also clear the global glCurrUserTool
' afterwards. Every routine passes exceptions to GeneralError along with its own method name.
Imports CADEngine.NET

Imports ZennoNo.modErrorCodes
Imports ZennoNo.modFunctionCalls
Imports ZennoNo.modGlobals
Imports ZennoNo.modStructures

Module modLayoutTools

    Friend Sub CopyObjectsEvent()
        Dim lKind As Long = -1, bStatus As Boolean, dplastpt As Point2d, dpstartpt As Point2d, dpendpt As Point2d

        Try
            frmMain.Cursor = Cursors.WaitCursor
            ' The result of First is overwritten at once, so only FirstSelected decides whether
            ' the loop runs. An empty selection goes straight to the deselect and redraw.
            bStatus = gActiveCAD.First(lKind)
            bStatus = gActiveCAD.FirstSelected(lKind)
            Do While bStatus = True
                gActiveCAD.ZoomSelectedTool()
                GetCurrentZoomBP(dpstartpt, dpendpt)
                ' Both copy points come from the zoom window around the selection. For a window
                ' from (2,3) to (10,8), CopySelectedBP receives (11,8) and (11,3), so both points
                ' share an X one unit right of the window's far edge.
                dpendpt.X = dpendpt.X + 1
                dplastpt.X = dpendpt.X
                dplastpt.Y = dpstartpt.Y
                CopySelectedBP(dpendpt, dplastpt, 1)
                bStatus = gActiveCAD.NextSelected(lKind)
            Loop

            bStatus = gActiveCAD.DeSelectAll

            gActiveCAD.RedrawTool()
            gActiveCAD.ZoomAllTool()
            glCurrUserTool = 0

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            ' This runs on success and on error, so the wait cursor set at entry is always
            ' restored.
            frmMain.Cursor = Cursors.Default
        End Try
    End Sub

    Friend Sub FlipYCVertical()

        Dim lKind As Long = -1, ptTemp As Point2d = Nothing, MyStatus As Boolean, lEnt As Long = -1

        Try
            MyStatus = gActiveCAD.First(lEnt)
            MyStatus = gActiveCAD.FirstSelected(lEnt)

            Do While MyStatus = True
                lKind = gActiveCAD.GetKind(lEnt)

                If lKind = modConstants.objSymbols Then
                    MyStatus = gActiveCAD.GetSymScale(lEnt, ptTemp.X, ptTemp.Y)
                    ' The old Y scale matters only for this test: exactly -1 becomes 1 and any
                    ' other value becomes -1. X is forced to 1, so a scale of (2, 0.5) ends as (1,
                    ' -1).
                    If ptTemp.Y = -1 Then ptTemp.Y = 1 Else ptTemp.Y = -1 'Flip the Y
                    ptTemp.X = 1
                    SetSymbolScaleBP(lEnt, ptTemp)
                End If
                MyStatus = gActiveCAD.NextSelected(lEnt)
            Loop

            gActiveCAD.RedrawTool()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Friend Sub FlipYCHorizontal()

        Dim lKind As Long = -1, ptTemp As Point2d = Nothing, MyStatus As Boolean, lEnt As Long = -1

        Try
            MyStatus = gActiveCAD.First(lEnt)
            MyStatus = gActiveCAD.FirstSelected(lEnt)

            Do While MyStatus = True
                lKind = gActiveCAD.GetKind(lEnt)

                If lKind = modConstants.objSymbols Then
                    MyStatus = gActiveCAD.GetSymScale(lEnt, ptTemp.X, ptTemp.Y)
                    ' This mirrors FlipYCVertical. X toggles between -1 and 1 and Y is reset to 1,
                    ' so a scale of (-1, 3) becomes (1, 1).
                    If ptTemp.X = -1 Then ptTemp.X = 1 Else ptTemp.X = -1 'Flip the X
                    ptTemp.Y = 1
                    SetSymbolScaleBP(lEnt, ptTemp)
                End If
                MyStatus = gActiveCAD.NextSelected(lEnt)
            Loop

            gActiveCAD.RedrawTool()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Friend Sub CopyPattern()
        Dim lKind As Long = -1, lEnt As Long = -1, MyStatus As Boolean, CenterPt As Point2d, MovePt As Point2d

        Try
            MyStatus = gActiveCAD.First(lEnt)
            MyStatus = gActiveCAD.FirstSelected(lEnt)
            Do While MyStatus = True
                lKind = gActiveCAD.GetKind(lEnt)
                ' The center is computed for every selected entity, but only symbols are copied.
                ' Each copy goes from the symbol's center to a point 5 units further along X.
                MyStatus = gActiveCAD.ComputeCenter(lEnt, CenterPt.X, CenterPt.Y)

                MovePt.X = CenterPt.X + 5
                MovePt.Y = CenterPt.Y

                If lKind = modConstants.objSymbols Then CopySelectedBP(CenterPt, MovePt, 1)

                MyStatus = gActiveCAD.NextSelected(lEnt)
            Loop

            gActiveCAD.RedrawTool()
            glCurrUserTool = 0

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Friend Sub RotatePattern(ByVal dAngle As Double)

        Dim lKind As Long = -1, dSymangle As Double = 0.0#, lSymbol As Long = -1, MyStatus As Boolean

        Try
            MyStatus = gActiveCAD.First(lSymbol)
            MyStatus = gActiveCAD.FirstSelected(lSymbol)

            Do While MyStatus = True
                lKind = gActiveCAD.GetKind(lSymbol)

                If lKind = modConstants.objSymbols Then
                    dSymangle = gActiveCAD.GetSymAngle(lSymbol)
                    ' dAngle is in degrees and goes through DEG2RAD before being added to the
                    ' symbol's stored angle. Repeated calls therefore accumulate rotation rather
                    ' than setting an absolute angle.
                    dSymangle = dSymangle + DEG2RAD(dAngle)
                    MyStatus = gActiveCAD.SetSymAngle(lSymbol, dSymangle)
                End If    'Symangle Exists
                MyStatus = gActiveCAD.NextSelected(lSymbol)
            Loop

            gActiveCAD.RedrawTool()
            glCurrUserTool = 0

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Friend Sub ScaleSymbols()
        Dim lKind As Long = -1, ptTemp As Point2d = Nothing, MyStatus As Boolean, lEnt As Long = -1

        Try

            ' With nothing selected, everything is selected first, so the loop below covers the
            ' whole drawing instead of doing nothing.
            If gActiveCAD.IsAnythingSelected = False Then MyStatus = gActiveCAD.SelectAll

            MyStatus = gActiveCAD.First(lEnt)
            MyStatus = gActiveCAD.FirstSelected(lEnt)
            Dim nScaleX As Double = 0.0#, nScaleY As Double = 0.0#

            Do While MyStatus = True
                lKind = gActiveCAD.GetKind(lEnt)

                If lKind = modConstants.objSymbols Then
                    ptTemp.X = nScaleX
                    ptTemp.Y = nScaleY
                    ' Every symbol in the selection receives the same nScaleX, nScaleY pair
                    ' through SetSymbolScaleBP, and entities of other kinds are left untouched.
                    SetSymbolScaleBP(lEnt, ptTemp)
                End If
                MyStatus = gActiveCAD.NextSelected(lEnt)
            Loop

            gActiveCAD.RedrawTool()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
End Module
