' Measures how far the laid-out pattern symbols reach along X, turns that into a fabric length,
' and draws the fabric outline, selvage lines and caption text around them. CurrentLength drives
' the main path: it calls CheckPieces to fill udtLayout.MaxX and FLength, then EraseWalls,
' DrawYardageRectangle and AddSpreadText to rebuild the outline on layer 177. AddYardageText
' likewise clears and rewrites the caption text on layer 15. The routines share state through
' udtLayout, udtGlobal and module-level scratch fields. They also rely on layer 177 being locked
' after drawing and unlocked before erasing.
Imports CADEngine.NET

Imports ZennoNo.modErrorCodes
Imports ZennoNo.modFunctionCalls
Imports ZennoNo.modGlobals
Imports ZennoNo.modStructures

Module modYardage
    ''' <summary>
    ''' These are scratch values reused by AddYardageText across calls. DrawYardageRectangle and
    ''' AddSpreadText declare their own local dpP0, which hides the field.
    ''' </summary>
    Private dpP0 As Point2d, dpP1 As Point2d, TempLength As Double = 0.0#, TextString As String = "", sMsg As String = ""
    Friend iResetFlag As Integer = 0

    ''' <summary>
    ''' Deselects everything, then walks every entity on frmYardage.CAD1. It returns True as soon as
    ''' it meets a valid entity whose kind is not objSymbols. An empty drawing, or one holding only
    ''' symbols, gives False.
    ''' </summary>
    Friend Function CheckForAllBlocksYC() As Boolean
        Dim cw As CADControl, lCnt As Boolean, lSymbol As Long, lLayer As Long
        CheckForAllBlocksYC = False

        cw = frmYardage.CAD1
        lCnt = cw.DeSelectAll

        lCnt = cw.First(lSymbol)
        Do While lCnt = True

            If cw.IsValid(lSymbol) Then
                Dim lKind = cw.GetKind(lSymbol)
                If lKind <> modConstants.objSymbols Then
                    lLayer = cw.GetLayer(lSymbol)
                    CheckForAllBlocksYC = True
                    Exit Do
                End If
            End If     'If IsValid
            lCnt = cw.Next(lSymbol)
        Loop

        cw = Nothing
    End Function

    ''' <summary>
    ''' Returns True only when the current selection holds at least one valid entity and every valid
    ''' selected entity is a symbol. The first non-symbol ends the walk with False, invalid entities
    ''' are skipped, and an empty selection gives False.
    ''' </summary>
    Friend Function CheckForGrouping() As Boolean
        Dim cw As CADControl, lCnt As Boolean, lSymbol As Long
        CheckForGrouping = False

        cw = frmYardage.CAD1
        lCnt = cw.First(lSymbol)
        lCnt = cw.FirstSelected(lSymbol)
        Do While lCnt = True
            Dim lKind = cw.GetKind(lSymbol)
            If cw.IsValid(lSymbol) Then
                If lKind <> modConstants.objSymbols Then
                    CheckForGrouping = False
                    Exit Do
                Else
                    ' made it this far, its a block
                    CheckForGrouping = True
                End If
            End If     'IsValid
            lCnt = cw.NextSelected(lSymbol)
        Loop

        cw = Nothing
        Return CheckForGrouping
    End Function

    Friend Sub ArrangePatterns()
        ' PURPOSE: ARRANGE THE PIECES FOR LAY-OUT
        ' INPUTS: NONE

        Dim p1 As Point2d, p3 As Point2d, ARect As Boolean, ZoomPt As Point2d, LoopCnt As Integer
        Dim sCommand As String, dpMoveAmt As Point2d
        Dim cw As CADControl, bStatus As Boolean

        cw = gActiveCAD
        ' After the zoom-all, the first point reported by GetCurrentZoomBP is the one tested for
        ' negative coordinates below.
        cw.ZoomAllTool()
        GetCurrentZoomBP(ZoomPt, p1)

        ' Make sure something exists in the upper left quadrant.
        If ZoomPt.X < 0 Or ZoomPt.Y < 0 Then
            ' If either coordinate is negative, everything is selected and MoveSelectedBP receives
            ' (0, -20) and (0, 20). When both coordinates are zero or more, nothing moves.
            dpMoveAmt.X = 0.0#
            dpMoveAmt.Y = -20.0#
            p3.X = 0.0#
            p3.Y = 20.0#
            bStatus = cw.SelectAll()
            If cw.IsAnythingSelected Then
                MoveSelectedBP(dpMoveAmt, p3)
            End If     '12/20/2006
        End If

        ' Zooming to all again makes the view reflect any move made above.
        cw.ZoomAllTool()
        cw = Nothing
    End Sub

    ''' <summary>
    ''' Finds the rightmost X reached by valid symbols that dip below y = 0, which is the side where
    ''' DrawYardageRectangle lays out the fabric. MaxX starts at 0, so the result is never negative
    ''' and is 0 when no symbol qualifies.
    ''' </summary>
    Friend Function CheckPieces() As Double
        Dim lEnt As Long, cw As CADControl, lKind As Long, ptMin As Point2d, ptMax As Point2d, MaxX As Double
        CheckPieces = 0.0#

        Try

            cw = gActiveCAD
            Dim bFlag = cw.DeSelectAll
            bFlag = cw.First(lEnt)
            Do While bFlag = True
                lKind = cw.GetKind(lEnt)

                If cw.IsValid(lEnt) Then
                    If lKind = modConstants.objSymbols Then
                        GetEntityExtentsBP(lEnt, ptMin, ptMax)
                        ' Take symbols with extents (0,-10)-(30,-2) and (20,-5)-(45,4): the result
                        ' is 45. A symbol lying wholly at y >= 0 is ignored however far right it
                        ' reaches.
                        If ptMin.Y < 0 Then
                            If ptMax.X > MaxX Then
                                MaxX = ptMax.X
                            End If
                        End If
                    End If
                End If    'IsValid

                bFlag = cw.Next(lEnt)
            Loop

            cw = Nothing
            ' The value is stored in udtLayout.MaxX as well as returned. If an exception is raised
            ' earlier, the function returns 0 and leaves udtLayout.MaxX as it was.
            udtLayout.MaxX = MaxX
            CheckPieces = MaxX

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Function

    Friend Sub DrawYardageRectangle()

        'Declare
        Dim dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d, dpP3 As Point2d
        Dim P0 As Point2d, P1 As Point2d, P2 As Point2d, P3 As Point2d, Radius As Double

        Dim HalfOrFullWidth As Double = 0.0#

        ' A folded spread shows half the fabric width, so an FWidth of 60 gives an outline 30
        ' units tall. Any other spread type uses the full width.
        If udtLayout.SpreadType = modConstants.spreadFolded Then
            HalfOrFullWidth = udtLayout.FWidth / 2.0#
        Else
            HalfOrFullWidth = udtLayout.FWidth
        End If

        Try
            ' The outline spans x from 0 to FLength, and y from the top edge at 0 down to
            ' -HalfOrFullWidth.
            dpP0.X = 0.0#
            dpP0.Y = 0.0#
            dpP1.X = udtLayout.FLength
            dpP1.Y = 0.0#
            dpP2.X = udtLayout.FLength
            dpP2.Y = -HalfOrFullWidth
            dpP3.X = 0.0#
            dpP3.Y = -HalfOrFullWidth

            With gActiveCAD

                ' The left, top and bottom edges are drawn blue at width 2 on layer 177. The edge
                ' at x = FLength is then drawn red at width 3, marking the measured end of the
                ' fabric.
                .SetLayer(-1, 177)
                .SetColor(-1, Color.Blue)
                .SetLineWidth(-1, 2)
                AddLineBP(dpP3, dpP0)
                AddLineBP(dpP0, dpP1)
                AddLineBP(dpP2, dpP3)
                .SetLineWidth(-1, 3)
                .SetColor(-1, Color.Red)
                AddLineBP(dpP1, dpP2)

                If udtLayout.SpreadType = modConstants.spreadFlat Then

                    ' In this branch the top selvage line is drawn whenever it is above 0. The
                    ' bottom line is drawn whenever it is above 0.
                    If udtLayout.TopSelvage > 0.0# Then
                        P0.X = 0.0#
                        P0.Y = -udtLayout.TopSelvage
                        P1.X = udtLayout.FLength
                        P1.Y = -udtLayout.TopSelvage
                        .SetLineWidth(-1, 2)
                        .SetLineType(-1, modConstants.LineDashed)
                        .SetColor(-1, Color.Blue)
                        AddLineBP(P0, P1)
                    End If

                    If udtLayout.BottomSelvage > 0.0# Then
                        P2.X = 0.0#
                        ' The bottom selvage is measured up from the lower edge. With a full width
                        ' of 60 and a bottom selvage of 1, the dashed line sits at y = -59.
                        P2.Y = -(HalfOrFullWidth - udtLayout.BottomSelvage)
                        P3.X = udtLayout.FLength
                        P3.Y = -(HalfOrFullWidth - udtLayout.BottomSelvage)
                        .SetLineWidth(-1, 2)
                        .SetLineType(-1, modConstants.LineDashed)
                        .SetColor(-1, Color.Blue)
                        AddLineBP(P2, P3)
                    End If

                Else
                    ' For a folded spread both selvages are measured down from y = 0, and only the
                    ' larger one is drawn. If they are equal, neither line is drawn.
                    If udtLayout.TopSelvage > 0.0# And udtLayout.TopSelvage > udtLayout.BottomSelvage Then
                        P0.X = 0.0#
                        P0.Y = -udtLayout.TopSelvage
                        P1.X = udtLayout.FLength
                        P1.Y = -udtLayout.TopSelvage
                        .SetLineWidth(-1, 2)
                        .SetLineType(-1, modConstants.LineDashed)
                        .SetColor(-1, Color.Blue)
                        AddLineBP(P0, P1)
                    End If

                    If udtLayout.BottomSelvage > 0.0# And udtLayout.BottomSelvage > udtLayout.TopSelvage Then
                        P0.X = 0.0#
                        P0.Y = -udtLayout.BottomSelvage
                        P1.X = udtLayout.FLength
                        P1.Y = -udtLayout.BottomSelvage
                        .SetLineWidth(-1, 2)
                        .SetLineType(-1, modConstants.LineDashed)
                        .SetColor(-1, Color.Blue)
                        AddLineBP(P0, P1)
                    End If

                End If    ' spreadFlat

                ' Resetting the colour, line width and line type keeps entities added later from
                ' inheriting the dashed style and widths set above.
                .SetColor(-1, Color.Blue)
                .SetLineWidth(-1, 0)
                .SetLineType(-1, 0)
                .ZoomAllTool()
                ' Layer 177 stays locked until EraseWalls unlocks it, which EraseWalls does before
                ' erasing.
                .SetLayerLock(177, True)
            End With

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    Friend Sub EraseWalls()
        Dim cw As CADControl, bStatus As Boolean

        cw = gActiveCAD
        ' Unlocking comes first because DrawYardageRectangle leaves layer 177 locked. The layer is
        ' not relocked here; the next DrawYardageRectangle call does that.
        cw.SetLayerLock(177, False)
        bStatus = cw.DeSelectAll()
        bStatus = cw.GetLayerHasData(177)
        If bStatus = True Then
            ' With the filter limited to layer 177 and active, SelectAll picks up only that
            ' layer's entities, so the pattern symbols survive the erase.
            bStatus = cw.SetSelectionFilter(-1, 177, -1, -1, -1)
            cw.SetSelectionFilterActive(True)

            bStatus = cw.SelectAll
            If cw.IsAnythingSelected = True Then
                bStatus = cw.EraseSelected
            End If

        End If

        bStatus = cw.DeSelectAll

        ' The filter is cleared and switched off so that later SelectAll calls, such as the one in
        ' ScaleSymbols, see every entity again.
        bStatus = cw.SetSelectionFilter(-1, -1, -1, -1, -1)
        cw.SetSelectionFilterActive(False)
        cw = Nothing
    End Sub

    Friend Sub EraseText()
        Dim bStatus As Boolean

        Dim cw As CADControl = gActiveCAD

        bStatus = cw.DeSelectAll()
        ' This follows the same steps as EraseWalls, but for layer 15, where AddYardageText writes
        ' its caption. No layer lock is touched here.
        bStatus = cw.GetLayerHasData(15)
        If bStatus = True Then
            bStatus = frmYardage.CAD1.SetSelectionFilter(-1, 15, -1, -1, -1)
            cw.SetSelectionFilterActive(True)

            bStatus = cw.SelectAll
            If cw.IsAnythingSelected = True Then
                bStatus = cw.EraseSelected
            End If

        End If

        bStatus = cw.DeSelectAll

        ' Here the filter's layer slot is left at Obj.Layer rather than -1 before the filter is
        ' switched off.
        bStatus = cw.SetSelectionFilter(-1, Obj.Layer, -1, -1, -1)
        cw.SetSelectionFilterActive(False)
        cw = Nothing
    End Sub

    Friend Sub CurrentLength()
        Dim s1 As String = "", str As String = ""

        Try

            udtLayout.MaxX = 0.0#
            udtLayout.MaxX = CheckPieces()
            ' The length is rounded to two places before it is displayed and before it sizes the
            ' outline. A MaxX of 72.456 gives an FLength of 72.46.
            udtLayout.FLength = Math.Round(udtLayout.MaxX, 2)
            str = Math.Round((udtLayout.FLength * udtGlobal.dUnits), 2) & " " & udtGlobal.sUnits

            ' For inches the yard figure divides by 36, so 72.46 gives 2.01. For centimetres the
            ' value is scaled by dUnits and then by 0.01. With any other unit setting, s1 stays
            ' empty and the label ends in a bare slash.
            If udtGlobal.iUnits = modConstants.unInch Then
                s1 = Math.Round((udtLayout.FLength / 36.0#), 2) & " " & udtGlobal.sYdUnits
            ElseIf udtGlobal.iUnits = modConstants.unCM Then
                s1 = Math.Round((udtLayout.FLength * udtGlobal.dUnits * 0.01), 2) & " " & udtGlobal.sYdUnits
            End If

            frmYardage.lblCurrLengthIns.Caption = "Length: " & str & " / " & s1

            ' The old outline is erased, and its layer unlocked, before DrawYardageRectangle draws
            ' and relocks a new one at the new FLength. AddSpreadText then adds the fold label for
            ' folded spreads.
            EraseWalls()
            DrawYardageRectangle()
            AddSpreadText()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    Friend Sub AddYardageText()
        '-----------------------------------------------------------------------------
        'Purpose:       This adds the width and length to the view
        'Date Created: 2/16/2005
        'Calls:         gActiveCAD.GetLayerHasData   - determines if the layer has Data
        '               EraseText()         - erases text entitites
        '               gActiveCAD.SetLayer  - Sets the current layer
        '-----------------------------------------------------------------------------
        ' No need for selection filter in this routine

        Dim HalfOrFullWidth As Double = 0.0#

        If udtLayout.SpreadType = modConstants.spreadFolded Then
            HalfOrFullWidth = udtLayout.FWidth / 2.0#
        Else
            HalfOrFullWidth = udtLayout.FWidth
        End If
        Try
            ' FLength takes the unrounded MaxX here, unlike in CurrentLength; only the displayed
            ' figures are rounded.
            udtLayout.FLength = udtLayout.MaxX

            ' Erase All Text and then write out all the Text again.
            If frmYardage.CAD1.GetLayerHasData(15) Then
                EraseText()
            End If

            frmYardage.CAD1.SetLayer(-1, 15)
            frmYardage.CAD1.SetTextHeight(-1, 1.0#)

            ' With a unit setting other than the two cases below, neither branch runs and
            ' TextString keeps the module-level value from the previous call.
            Select Case udtGlobal.iUnits
                Case modConstants.unInch 'Inches
                    sMsg = "Fabric Length: "
                    TextString = sMsg & Math.Round(udtLayout.FLength, 2) & " " & udtGlobal.sUnits

                    sMsg = "Fabric Length: "
                    TempLength = udtLayout.FLength / 36.0#
                    TextString = TextString & "    " & sMsg & Math.Round(TempLength, 2) & " " & udtGlobal.sYdUnits

                Case modConstants.unCM 'Meters
                    sMsg = "Fabric Length: "
                    ' In centimetres the length is scaled by dUnits for the first figure and by a
                    ' further 0.01 for the second. A scaled length of 150 therefore reads as 1.5.
                    TempLength = udtLayout.FLength * udtGlobal.dUnits
                    TextString = sMsg & Math.Round(TempLength, 2) & " " & udtGlobal.sUnits

                    sMsg = "Fabric Length: "
                    TempLength = Math.Round(udtLayout.FLength * udtGlobal.dUnits * 0.01, 2)
                    TextString = TextString & "    " & sMsg & TempLength & " " & udtGlobal.sYdUnits
            End Select

            dpP0.X = 0.0#
            dpP0.Y = -(HalfOrFullWidth + 2.0#)
            '--- first line of text
            AddTextBP(dpP0, TextString)

            ' -- second line of Text
            TextString = "Fabric Width: " & udtLayout.DisplayWidth & " " & udtGlobal.sUnits
            'Date placed on the second line
            dpP0.X = 0.0#
            dpP0.Y = dpP0.Y - 1.25 'moved the second line of text down
            ' Today is concatenated directly, so the date takes Visual Basic's default
            ' Date-to-String form for the current culture.
            TextString = TextString & "    Date:  " & Today

            '--- write out second line Of text
            AddTextBP(dpP0, TextString)

            ' Change the current layer BACK to the original layer
            frmYardage.CAD1.SetLayer(-1, Obj.Layer)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Friend Sub AddSpreadText()

        ' Only folded spreads get a label. It reads Foldline and is placed at (1, 1), just above
        ' the outline's top edge, on layer 177, so EraseWalls removes it along with the outline.
        ' The global gsPieceName is overwritten with this text as a side effect.
        If udtLayout.SpreadType = modConstants.spreadFolded Then
            Dim dpP0 As Point2d
            dpP0.X = 1.0#
            dpP0.Y = 1.0#
            gsPieceName = "Foldline"

            frmYardage.CAD1.SetTextAngle(-1, 0.0#)
            frmYardage.CAD1.SetTextHeight(-1, 1.0#)
            frmYardage.CAD1.SetLayer(-1, 177)
            AddTextBP(dpP0, gsPieceName)

        End If

    End Sub

End Module
