' Draws pattern markings into the shared CAD drawing held in gActiveCAD, and moves, aligns, seams,
' flips, scales and rotates the pieces on a given layer. Most drawing helpers add one primitive
' through AddLineBP, AddArcBP or AddCircleBP, then fetch that entity back with gActiveCAD.Last and
' give it a colour, so the fetch must follow the add with nothing added in between. The piece
' operations share one sequence: clear the selection, restrict the selection filter to a layer,
' select, act on the selection, then drop the filter and selection and redraw. Errors go to
' GeneralError; routines using On Error resume at the next statement, while Try routines skip the
' rest of the block.
Option Strict Off
Option Explicit On
Module modMarkings
    ''' <summary>
    ''' Module-level result holder. Most routines declare a local bReturnVal that hides it, so only
    ''' PrintRectangle without arguments, DrawBiasGrainline and DrawGrainlineArrows write this
    ''' shared copy.
    ''' </summary>
    Dim bReturnVal As Boolean = False

    ''' <summary>
    ''' Draws a 2-by-2 test square with two caption lines next to whatever is already drawn, then
    ''' calls CreateBlocks. BP0 is the square's centre. When the drawing has content, BP0 is set to
    ''' one unit right of ZP1.X at Y = 0, so with ZP1.X = 30 the centre is (31, 0) and the square
    ''' spans X 30..32 and Y -1..1. On an empty drawing BP0 keeps its freshly constructed value.
    ''' </summary>
    Friend Sub PrintRectangle()
        ' The handler below reports the error and resumes at the following statement, so one
        ' failing call does not stop the remaining edges and text from being attempted.
        On Error GoTo ErrHandler

        Dim lCurrentEntity As Long = -1

        ' BP0 is the square's centre; BP1 and BP2 are reused as the start and end of each edge in
        ' turn.
        Dim BP0 As Point2d = New Point2d 'Initialize
        Dim BP1 As Point2d = New Point2d 'Initialize
        Dim BP2 As Point2d = New Point2d 'Initialize

        ' CurrPt is the insertion point for the two caption lines.
        Dim CurrPt As Point2d = New Point2d 'Initialize
        Dim ZP0 As Point2d = New Point2d 'Initialize
        Dim ZP1 As Point2d = New Point2d 'Initialize

        ' Layer and colour are set once here, before any line exists. Unlike the per-entity
        ' helpers below, this routine does not recolour each line after adding it.
        gActiveCAD.SetLayer(-1, 214)
        gActiveCAD.SetColor(-1, colMarking)
        ' SelectAll followed by ZoomSelectedTool fits the view to everything drawn, and
        ' GetCurrentZoomBP then reads that view's corners back into ZP0 and ZP1.
        If Not gActiveCAD.IsDrawingEmpty Then
            bReturnVal = gActiveCAD.SelectAll
            gActiveCAD.ZoomSelectedTool()
            Call GetCurrentZoomBP(ZP0, ZP1)
            BP0.X = ZP1.X + 1 'Inches
            BP0.Y = 0
        End If

        ' Top edge, from (BP0.X-1, BP0.Y+1) to (BP0.X+1, BP0.Y+1). The next three blocks draw the
        ' left, right and bottom edges the same way, each overwriting BP1 and BP2.
        BP1.X = BP0.X - 1 'Inches
        BP1.Y = BP0.Y + 1 'Inches
        BP2.X = BP0.X + 1 'Inches
        BP2.Y = BP0.Y + 1 'Inches
        Call AddLineBP(BP1, BP2)

        BP1.X = BP0.X - 1 'Inches
        BP1.Y = BP0.Y + 1 'Inches
        BP2.X = BP0.X - 1 'Inches
        BP2.Y = BP0.Y - 1 'Inches
        Call AddLineBP(BP1, BP2)

        BP1.X = BP0.X + 1 'Inches
        BP1.Y = BP0.Y + 1 'Inches
        BP2.X = BP0.X + 1 'Inches
        BP2.Y = BP0.Y - 1 'Inches
        Call AddLineBP(BP1, BP2)

        BP1.X = BP0.X - 1 'Inches
        BP1.Y = BP0.Y - 1 'Inches
        BP2.X = BP0.X + 1 'Inches
        BP2.Y = BP0.Y - 1 'Inches
        Call AddLineBP(BP1, BP2)

        'Print some text
        CurrPt.X = BP0.X - 0.5
        CurrPt.Y = BP0.Y
        ' The captions pass through the shared gsPieceName, so after this routine it holds the
        ' second caption. The first line starts half a unit left of the centre and the second a
        ' quarter unit lower.
        gsPieceName = "Print Test"
        AddText(CurrPt, gsPieceName, 0, udtText.TextHeight)
        CurrPt.Y = BP0.Y - 0.25
        gsPieceName = "2 in (5 cm)"
        AddText(CurrPt, gsPieceName, 0, udtText.TextHeight)

        'DeSelect all entities so we have a clean slate
        bReturnVal = gActiveCAD.DeSelectAll
        ' Widens the view again after the earlier ZoomSelectedTool narrowed it to the existing
        ' content.
        gActiveCAD.ZoomAllTool()

        ' CreateBlocks runs last, after the square and text exist and the selection has been
        ' cleared.
        Call CreateBlocks(gActiveCAD)
        Exit Sub

ErrHandler:
        ' GetCurrentMethod().Name() supplies this routine's name for the report. Resume Next then
        ' continues with the statement after the one that failed.
        Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), Err.GetException())
        Resume Next
    End Sub

    ''' <summary>
    ''' Closes a dart: MidPt1 starts halfway between the two leg ends RDart1 and LDart1, then Locate
    ''' recomputes it along the MidPt1–DartPt1 line with a distance of -1/8. Lines join the new
    ''' MidPt1 to both leg ends, and DrawDartCenter runs a line from it to DartPt1. There is no
    ''' handler in this routine, so its own failures reach the caller, while DrawDartCenter handles
    ''' its own.
    ''' </summary>
    Friend Sub TrueDartEnd(RDart1 As Point2d, LDart1 As Point2d, DartPt1 As Point2d)
        Dim MidPt1 As Point2d = New Point2d 'Initialize

        Call LocateMid(RDart1, LDart1, MidPt1)
        ' Input and output are both MidPt1, so the midpoint is overwritten. The distance passed is
        ' -1/8, that is -0.125.
        Call Locate(MidPt1, DartPt1, -1 / 8, MidPt1)
        Call AddLineBP(MidPt1, RDart1)
        Call AddLineBP(MidPt1, LDart1)
        Call DrawDartCenter(MidPt1, DartPt1)
    End Sub

    ''' <summary>
    ''' Moves the entities on layer lLayerNum by passing MovePt1 and MovePt2 to MoveSelectedBP. The
    ''' move runs only when SelectAll returns True, while the filter cleanup after it runs in both
    ''' cases.
    ''' </summary>
    Friend Sub MoveSelectedPiece(lLayerNum As Integer, MovePt1 As Point2d, MovePt2 As Point2d)
        Dim bReturnVal As Boolean = False

        Try
            ' Clears any earlier selection so that only entities picked under the layer filter set
            ' below are acted on.
            bReturnVal = gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(-1, lLayerNum)
            ' Only the layer argument is given a value other than -1. The filter is switched on by
            ' the next line and is cleared and switched off again after the move.
            bReturnVal = gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)
            bReturnVal = gActiveCAD.SelectAll()
            If bReturnVal Then
                Call MoveSelectedBP(MovePt1, MovePt2)
            End If
            ' Filter removal and deactivation happen whether or not anything moved, so later
            ' selection calls are no longer restricted to this layer.
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            bReturnVal = gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same layer-filtered sequence as MoveSelectedPiece, except the start point is the freshly
    ''' constructed Pt1, so the caller supplies only MovePt. Preview mode is off while the move runs
    ''' and is turned on again at the end.
    ''' </summary>
    Friend Sub SeparatePieces(lLayerNum As Integer, MovePt As Point2d)
        Dim bReturnVal As Boolean = False
        Dim Pt1 As Point2d = New Point2d 'Initialize

        Try
            gActiveCAD.SetPreviewMode(False)
            bReturnVal = gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(-1, lLayerNum)
            bReturnVal = gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)
            bReturnVal = gActiveCAD.SelectAll()
            ' As in MoveSelectedPiece, the move is skipped when SelectAll returns False.
            If bReturnVal Then Call MoveSelectedBP(Pt1, MovePt)
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            bReturnVal = gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), ex)
        End Try
    End Sub

    ''' <summary>
    ''' Selects the pieces on lLayerNum and passes the four points to AlignSelectedBP. Unlike the
    ''' move routines, this one does not test the SelectAll result before the call.
    ''' </summary>
    Friend Sub AlignPieces(lLayerNum As Integer, dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d, dpP3 As Point2d)
        Dim bReturnVal As Boolean = False

        Try
            gActiveCAD.SetPreviewMode(False)
            bReturnVal = gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(-1, lLayerNum)
            bReturnVal = gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)
            bReturnVal = gActiveCAD.SelectAll()
            Call AlignSelectedBP(dpP0, dpP1, dpP2, dpP3)
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            bReturnVal = gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a seam allowance for the entities on lLayerNum that match lLayerColor, using the
    ''' width udtSetting.SeamAll and the Mitre flag. The colour and layer for the new allowance are
    ''' set before the create call, because that call receives only the width and Mitre. Here the
    ''' allowance layer is the same lLayerNum as the source entities.
    ''' </summary>
    Friend Sub AddSeams(lLayerNum As Integer, lLayerColor As Color, Mitre As Boolean)
        Dim bReturnVal As Boolean = False
        Dim LayerNum As Integer = 0
        Dim SeamColor As Color
        Dim dAreaTemp As Double = 0

        Try
            LayerNum = lLayerNum
            SeamColor = colSeams
            gActiveCAD.SetPreviewMode(False)
            bReturnVal = gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(-1, lLayerNum)
            ' Unlike the other layer operations, this filter also passes lLayerColor, so the
            ' selection is narrowed to that colour on the layer.
            bReturnVal = gActiveCAD.SetSelectionFilter(-1, lLayerNum, lLayerColor, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)
            bReturnVal = gActiveCAD.SelectAll()
            gActiveCAD.SetSeamAllowanceColor(SeamColor)
            gActiveCAD.SetSeamAllowanceLayer(LayerNum)
            dAreaTemp = gActiveCAD.CreateSeamAllowanceWithAreaFromSelected(udtSetting.SeamAll, Mitre)
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            bReturnVal = gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), ex)
        End Try
    End Sub

    ''' <summary>
    ''' Adds one straight line from dpP0 to dpP1 and colours it colMarking. Last fills
    ''' lCurrentEntity with the newest entity's handle, so it must run straight after AddLineBP; any
    ''' add placed in between would make the colour go to the wrong entity. DrawDiamondMarking
    ''' builds its whole shape from repeated calls to this routine.
    ''' </summary>
    Friend Sub DrawMarkings(dpP0 As Point2d, dpP1 As Point2d)
        On Error GoTo ErrHandler

        Dim lCurrentEntity As Long = -1

        Call AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)
        Exit Sub

ErrHandler:
        Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), Err.GetException())
        Resume Next
    End Sub

    ''' <summary>
    ''' Arc counterpart of DrawMarkings: the three points go to AddArcBP unchanged, and the
    ''' resulting arc is coloured colMarking.
    ''' </summary>
    Friend Sub DrawArcMarkings(dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d)
        On Error GoTo ErrHandler

        Dim lCurrentEntity As Long = -1

        Call AddArcBP(dpP0, dpP1, dpP2)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)
        Exit Sub

ErrHandler:
        Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), Err.GetException())
        Resume Next
    End Sub

    ''' <summary>
    ''' Same steps and colour as DrawMarkings, with the line starting at DartPoint.
    ''' </summary>
    Friend Sub DrawDartLeg(DartPoint As Point2d, dpP1 As Point2d)
        On Error GoTo ErrHandler

        Dim lCurrentEntity As Long = -1

        Call AddLineBP(DartPoint, dpP1)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)
        Exit Sub

ErrHandler:
        Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), Err.GetException())
        Resume Next
    End Sub

    ''' <summary>
    ''' Same body as DrawDartLeg: one colMarking line from DartPoint to dpP1.
    ''' </summary>
    Friend Sub DrawWaistPleat(DartPoint As Point2d, dpP1 As Point2d)
        On Error GoTo ErrHandler

        Dim lCurrentEntity As Long = -1

        Call AddLineBP(DartPoint, dpP1)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)
        Exit Sub

ErrHandler:
        Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), Err.GetException())
        Resume Next
    End Sub

    ''' <summary>
    ''' TrueDartEnd calls this for the line from the recomputed dart end to the dart point. The line
    ''' is coloured colMarking like the other plain markings.
    ''' </summary>
    Friend Sub DrawDartCenter(dpP0 As Point2d, dpP1 As Point2d)
        On Error GoTo ErrHandler

        Dim lCurrentEntity As Long = -1

        Call AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)
        Exit Sub

ErrHandler:
        Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), Err.GetException())
        Resume Next
    End Sub

    ''' <summary>
    ''' Differs from the plain markings in two settings on the new line: colour colPleats and line
    ''' type 41. DrawBoningCenter and DrawBoningCenterCurve apply the same pair. The line type is
    ''' set after the colour, both through the handle returned by Last.
    ''' </summary>
    Friend Sub DrawPleatCenter(dpP0 As Point2d, dpP1 As Point2d)
        On Error GoTo ErrHandler

        Dim lCurrentEntity As Long = -1
        Dim lLT As Integer = 41

        Call AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colPleats)
        gActiveCAD.SetLineType(lCurrentEntity, lLT)
        Exit Sub

ErrHandler:
        Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), Err.GetException())
        Resume Next
    End Sub

    ''' <summary>
    ''' DrawCF and DrawCB share the DrawMarkings body: one line coloured colMarking.
    ''' </summary>
    Friend Sub DrawCF(dpP0 As Point2d, dpP1 As Point2d)
        On Error GoTo ErrHandler

        Dim lCurrentEntity As Long = -1

        Call AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)
        Exit Sub

ErrHandler:
        Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), Err.GetException())
        Resume Next
    End Sub

    ''' <summary>
    ''' Same body as DrawCF.
    ''' </summary>
    Friend Sub DrawCB(dpP0 As Point2d, dpP1 As Point2d)
        On Error GoTo ErrHandler

        Dim lCurrentEntity As Long = -1

        Call AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)
        Exit Sub

ErrHandler:
        Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), Err.GetException())
        Resume Next
    End Sub

    ''' <summary>
    ''' Hemline lines are coloured colHemline instead of colMarking; the add, fetch and colour steps
    ''' are otherwise those of DrawMarkings.
    ''' </summary>
    Friend Sub DrawHemline(dpP0 As Point2d, dpP1 As Point2d)
        On Error GoTo ErrHandler

        Dim lCurrentEntity As Long = -1

        Call AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colHemline)
        Exit Sub

ErrHandler:
        Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), Err.GetException())
        Resume Next
    End Sub

    ''' <summary>
    ''' Arc form of DrawHemline, coloured colHemline.
    ''' </summary>
    Friend Sub DrawHemlineCurve(dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d)
        On Error GoTo ErrHandler

        Dim lCurrentEntity As Long = -1

        Call AddArcBP(dpP0, dpP1, dpP2)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colHemline)
        Exit Sub

ErrHandler:
        Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), Err.GetException())
        Resume Next
    End Sub

    ''' <summary>
    ''' Hemline seam lines are coloured colSeams, the same colour AddSeams gives to generated
    ''' allowances.
    ''' </summary>
    Friend Sub DrawHemlineSeam(dpP0 As Point2d, dpP1 As Point2d)
        On Error GoTo ErrHandler

        Dim lCurrentEntity As Long = -1

        Call AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colSeams)
        Exit Sub

ErrHandler:
        Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), Err.GetException())
        Resume Next
    End Sub

    ''' <summary>
    ''' Arc form of DrawHemlineSeam, coloured colSeams.
    ''' </summary>
    Friend Sub DrawHemlineSeamCurve(dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d)
        On Error GoTo ErrHandler

        Dim lCurrentEntity As Long = -1

        Call AddArcBP(dpP0, dpP1, dpP2)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colSeams)
        Exit Sub

ErrHandler:
        Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), Err.GetException())
        Resume Next
    End Sub

    ''' <summary>
    ''' Draws the grainline shaft in colGrainline, then arrowheads at both ends through
    ''' DrawGrainlineArrows in the same colour, so the shaft and the heads match.
    ''' </summary>
    Friend Sub DrawGrainline(dpP0 As Point2d, dpP1 As Point2d)
        On Error GoTo ErrHandler

        Dim lCurrentEntity As Long = -1

        Call AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colGrainline)

        ' The arrowheads are built from the same dpP0 and dpP1 as the shaft, after the shaft has
        ' been added.
        Call DrawGrainlineArrows(dpP0, dpP1, colGrainline)
        Exit Sub

ErrHandler:
        Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), Err.GetException())
        Resume Next
    End Sub

    ''' <summary>
    ''' Turns the given line about its midpoint before drawing it. dLength is measured first, then
    ''' LinePt recomputes each end from MidPt toward that end, at distance dLength / 2 and angle
    ''' -gd45Angle. For ends 6 apart, each LinePt call receives a distance of 3.
    ''' </summary>
    Friend Sub DrawBiasGrainline(dpP0 As Point2d, dpP1 As Point2d)
        On Error GoTo ErrHandler

        Dim lCurrentEntity As Long = -1
        Dim dLength As Double = 0
        Dim MidPt As Point2d = New Point2d 'Initialize

        ' Length and midpoint must be taken before the LinePt calls, because those calls write
        ' their results into dpP0 and dpP1.
        dLength = LINELENGTH(dpP0, dpP1)
        Call LocateMid(dpP0, dpP1, MidPt)
        Call LinePt(MidPt, dpP0, dLength / 2, -gd45Angle, dpP0)
        Call LinePt(MidPt, dpP1, dLength / 2, -gd45Angle, dpP1)

        Call AddLineBP(dpP0, dpP1)
        ' The shaft is not recoloured here. Its handle from Last goes to SetBiasLineXData, and
        ' only the arrowheads receive colBiasGrainline.
        bReturnVal = gActiveCAD.Last(lCurrentEntity)

        Call SetBiasLineXData(lCurrentEntity)

        Call DrawGrainlineArrows(dpP0, dpP1, colBiasGrainline)
        Exit Sub

ErrHandler:
        Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), Err.GetException())
        Resume Next
    End Sub

    ''' <summary>
    ''' Draws a two-stroke arrowhead at each end of the dpP0–dpP1 line. For each end, BP1 is located
    ''' dLeft along the line from that end and BP2 a further 1/4. LinePt then gives BLL and BRR, 1/4
    ''' from BP1 at +gd45Angle and -gd45Angle relative to BP1–BP2, and lines from BP1 to each form
    ''' the head. dLeft is 0, so Locate is asked for BP1 at distance 0 from the end; raising dLeft
    ''' would move both heads inward by the same amount.
    ''' </summary>
    Friend Sub DrawGrainlineArrows(dpP0 As Point2d, dpP1 As Point2d, LayerColor As Color)
        On Error GoTo ErrHandler

        Dim lCurrentEntity As Long = -1
        Dim BP1 As Point2d = New Point2d 'Initialize
        Dim BP2 As Point2d = New Point2d 'Initialize
        Dim BRR As Point2d = New Point2d 'Initialize
        Dim BLL As Point2d = New Point2d 'Initialize
        Dim dLeft As Double = 0

        Call Locate(dpP0, dpP1, dLeft, BP1)
        Call Locate(dpP0, dpP1, dLeft + 1 / 4, BP2)
        Call LinePt(BP1, BP2, 1 / 4, gd45Angle, BLL)
        Call LinePt(BP1, BP2, 1 / 4, -gd45Angle, BRR)
        Call AddLineBP(BP1, BLL)
        ' Each stroke is coloured LayerColor immediately after it is added, using the handle from
        ' Last.
        bReturnVal = gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, LayerColor)
        Call AddLineBP(BP1, BRR)
        bReturnVal = gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, LayerColor)

        ' Second head: the same construction with dpP1 and dpP0 swapped, measured from the other
        ' end of the line.
        Call Locate(dpP1, dpP0, dLeft, BP1)
        Call Locate(dpP1, dpP0, dLeft + 1 / 4, BP2)
        Call LinePt(BP1, BP2, 1 / 4, gd45Angle, BLL)
        Call LinePt(BP1, BP2, 1 / 4, -gd45Angle, BRR)
        Call AddLineBP(BP1, BLL)
        bReturnVal = gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, LayerColor)
        Call AddLineBP(BP1, BRR)
        bReturnVal = gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, LayerColor)
        Exit Sub

ErrHandler:
        Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), Err.GetException())
        Resume Next
    End Sub

    ''' <summary>
    ''' Adds a circle from two points through AddCircleBP and colours it colMarking. The fixed-size
    ''' circle helpers below pass the centre first, in the same argument order.
    ''' </summary>
    Friend Sub DrawCircleMarking(dpP0 As Point2d, dpP1 As Point2d)
        On Error GoTo ErrHandler

        Dim lCurrentEntity As Long = -1

        Call AddCircleBP(dpP0, dpP1)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)
        Exit Sub

ErrHandler:
        Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), Err.GetException())
        Resume Next
    End Sub

    ''' <summary>
    ''' Circle marking whose second point lies 1/8 straight below the centre, so the size comes from
    ''' that offset. For a centre at (4, 2) the second point is (4, 1.875).
    ''' </summary>
    Friend Sub CircleMarking(dpP0 As Point2d)
        On Error GoTo ErrHandler

        Dim lCurrentEntity As Long = -1
        Dim Bp2 As Point2d = New Point2d

        Bp2.X = dpP0.X
        Bp2.Y = dpP0.Y - 1 / 8

        Call AddCircleBP(dpP0, Bp2)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)
        Exit Sub

ErrHandler:
        Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), Err.GetException())
        Resume Next
    End Sub

    ''' <summary>
    ''' Smaller variant of CircleMarking: the second point sits 0.06 below the centre, for example
    ''' (4, 1.94) for a centre at (4, 2).
    ''' </summary>
    Friend Sub EaseCircleMarking(dpP0 As Point2d)
        On Error GoTo ErrHandler

        Dim lCurrentEntity As Long = -1
        Dim Bp2 As Point2d = New Point2d

        Bp2.X = dpP0.X
        Bp2.Y = dpP0.Y - 0.06

        Call AddCircleBP(dpP0, Bp2)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)
        Exit Sub

ErrHandler:
        Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), Err.GetException())
        Resume Next
    End Sub

    ''' <summary>
    ''' Draws the 0.06 circle of EaseCircleMarking plus a horizontal and a vertical line through the
    ''' centre, each spanning 0.06 on either side. The lower end of the vertical line coincides with
    ''' the circle's second point.
    ''' </summary>
    Friend Sub FilledEaseCircleMarking(CenterPt As Point2d)
        On Error GoTo ErrHandler

        Dim lCurrentEntity As Long = -1
        Dim BP0 As Point2d
        Dim BP1 As Point2d

        BP1.X = CenterPt.X
        BP1.Y = CenterPt.Y - 0.06

        Call AddCircleBP(CenterPt, BP1)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)

        ' BP1 is reused: it held the circle's second point and now becomes the right end of the
        ' horizontal stroke.
        BP0.X = CenterPt.X - 0.06
        BP0.Y = CenterPt.Y
        BP1.X = CenterPt.X + 0.06
        BP1.Y = CenterPt.Y
        Call AddLineBP(BP0, BP1)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)

        BP0.X = CenterPt.X
        BP0.Y = CenterPt.Y + 0.06
        BP1.X = CenterPt.X
        BP1.Y = CenterPt.Y - 0.06
        Call AddLineBP(BP0, BP1)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)
        Exit Sub

ErrHandler:
        Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), Err.GetException())
        Resume Next
    End Sub

    ''' <summary>
    ''' Outlines a square 0.12 on a side centred on CenterPt, drawing the top, left, right and
    ''' bottom edges in that order. ULPoint and URPoint are reused as the start and end of each
    ''' edge, not as fixed corners.
    ''' </summary>
    Friend Sub EaseRectangleMarking(CenterPt As Point2d)
        On Error GoTo ErrHandler

        Dim lCurrentEntity As Long = -1
        Dim ULPoint As Point2d = New Point2d
        Dim URPoint As Point2d = New Point2d

        ULPoint.X = CenterPt.X - 0.06
        ULPoint.Y = CenterPt.Y + 0.06
        URPoint.X = CenterPt.X + 0.06
        URPoint.Y = CenterPt.Y + 0.06
        Call AddLineBP(ULPoint, URPoint)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)

        ULPoint.X = CenterPt.X - 0.06
        ULPoint.Y = CenterPt.Y + 0.06
        URPoint.X = CenterPt.X - 0.06
        URPoint.Y = CenterPt.Y - 0.06
        Call AddLineBP(ULPoint, URPoint)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)

        ULPoint.X = CenterPt.X + 0.06
        ULPoint.Y = CenterPt.Y + 0.06
        URPoint.X = CenterPt.X + 0.06
        URPoint.Y = CenterPt.Y - 0.06
        Call AddLineBP(ULPoint, URPoint)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)

        ULPoint.X = CenterPt.X - 0.06
        ULPoint.Y = CenterPt.Y - 0.06
        URPoint.X = CenterPt.X + 0.06
        URPoint.Y = CenterPt.Y - 0.06
        Call AddLineBP(ULPoint, URPoint)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)
        Exit Sub

ErrHandler:
        Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), Err.GetException())
        Resume Next
    End Sub

    ''' <summary>
    ''' Same shape as FilledEaseCircleMarking at 0.125 instead of 0.06: a circle plus a cross whose
    ''' strokes are 0.25 long.
    ''' </summary>
    Friend Sub FilledCircleMarking(CenterPt As Point2d)
        On Error GoTo ErrHandler

        Dim lCurrentEntity As Long = -1
        Dim BP0 As Point2d
        Dim BP1 As Point2d

        BP1.X = CenterPt.X
        BP1.Y = CenterPt.Y - 0.125

        Call AddCircleBP(CenterPt, BP1)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)

        BP0.X = CenterPt.X - 0.125
        BP0.Y = CenterPt.Y
        BP1.X = CenterPt.X + 0.125
        BP1.Y = CenterPt.Y
        Call AddLineBP(BP0, BP1)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)

        BP0.X = CenterPt.X
        BP0.Y = CenterPt.Y + 0.125
        BP1.X = CenterPt.X
        BP1.Y = CenterPt.Y - 0.125
        Call AddLineBP(BP0, BP1)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)
        Exit Sub

ErrHandler:
        Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), Err.GetException())
        Resume Next
    End Sub

    ''' <summary>
    ''' Two diagonals crossing at CenterPt, each running from -0.125 to +0.125 on both axes, so the
    ''' X fits inside a 0.25 square. XMarking has the same body.
    ''' </summary>
    Friend Sub DrawXMarking(CenterPt As Point2d)
        On Error GoTo ErrHandler

        Dim lCurrentEntity As Long = -1
        Dim ULPoint As Point2d = New Point2d
        Dim URPoint As Point2d = New Point2d

        ULPoint.X = CenterPt.X - 0.125
        ULPoint.Y = CenterPt.Y - 0.125
        URPoint.X = CenterPt.X + 0.125
        URPoint.Y = CenterPt.Y + 0.125
        Call AddLineBP(ULPoint, URPoint)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)

        ULPoint.X = CenterPt.X + 0.125
        ULPoint.Y = CenterPt.Y - 0.125
        URPoint.X = CenterPt.X - 0.125
        URPoint.Y = CenterPt.Y + 0.125
        Call AddLineBP(ULPoint, URPoint)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)
        Exit Sub

ErrHandler:
        Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), Err.GetException())
        Resume Next
    End Sub

    ''' <summary>
    ''' Square outline 0.25 on a side around CenterPt, with the edges drawn top, left, right, bottom
    ''' as in EaseRectangleMarking.
    ''' </summary>
    Friend Sub RectangleMarking(CenterPt As Point2d)
        On Error GoTo ErrHandler

        Dim lCurrentEntity As Long = -1
        Dim ULPoint As Point2d = New Point2d
        Dim URPoint As Point2d = New Point2d

        ULPoint.X = CenterPt.X - 0.125
        ULPoint.Y = CenterPt.Y + 0.125
        URPoint.X = CenterPt.X + 0.125
        URPoint.Y = CenterPt.Y + 0.125
        Call AddLineBP(ULPoint, URPoint)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)

        ULPoint.X = CenterPt.X - 0.125
        ULPoint.Y = CenterPt.Y + 0.125
        URPoint.X = CenterPt.X - 0.125
        URPoint.Y = CenterPt.Y - 0.125
        Call AddLineBP(ULPoint, URPoint)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)

        ULPoint.X = CenterPt.X + 0.125
        ULPoint.Y = CenterPt.Y + 0.125
        URPoint.X = CenterPt.X + 0.125
        URPoint.Y = CenterPt.Y - 0.125
        Call AddLineBP(ULPoint, URPoint)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)

        ULPoint.X = CenterPt.X - 0.125
        ULPoint.Y = CenterPt.Y - 0.125
        URPoint.X = CenterPt.X + 0.125
        URPoint.Y = CenterPt.Y - 0.125
        Call AddLineBP(ULPoint, URPoint)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)
        Exit Sub

ErrHandler:
        Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), Err.GetException())
        Resume Next
    End Sub

    ''' <summary>
    ''' Overload of PrintRectangle that draws the 2-by-2 square around a centre given by the caller,
    ''' colouring each edge colMarking. It does not change the layer, zoom or call CreateBlocks. The
    ''' captions pass through the shared gsPieceName and start 7/8 left of the centre, the second
    ''' 0.25 lower; for a centre at (10, 5) they start at (9.125, 5) and (9.125, 4.75).
    ''' </summary>
    Friend Sub PrintRectangle(CenterPt As Point2d)
        On Error GoTo ErrHandler

        Dim lCurrentEntity As Long = -1
        Dim ULPoint As Point2d = New Point2d
        Dim URPoint As Point2d = New Point2d

        ULPoint.X = CenterPt.X - 1
        ULPoint.Y = CenterPt.Y + 1
        URPoint.X = CenterPt.X + 1
        URPoint.Y = CenterPt.Y + 1
        Call AddLineBP(ULPoint, URPoint)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)

        ULPoint.X = CenterPt.X - 1
        ULPoint.Y = CenterPt.Y + 1
        URPoint.X = CenterPt.X - 1
        URPoint.Y = CenterPt.Y - 1
        Call AddLineBP(ULPoint, URPoint)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)

        ULPoint.X = CenterPt.X + 1
        ULPoint.Y = CenterPt.Y + 1
        URPoint.X = CenterPt.X + 1
        URPoint.Y = CenterPt.Y - 1
        Call AddLineBP(ULPoint, URPoint)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)

        ULPoint.X = CenterPt.X - 1
        ULPoint.Y = CenterPt.Y - 1
        URPoint.X = CenterPt.X + 1
        URPoint.Y = CenterPt.Y - 1
        Call AddLineBP(ULPoint, URPoint)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)

        'Print some text
        ULPoint.X = CenterPt.X - 7 / 8
        ULPoint.Y = CenterPt.Y
        gsPieceName = "Print Test Square"
        AddText(ULPoint, gsPieceName, 0, udtText.TextHeight)
        ULPoint.Y = CenterPt.Y - 0.25
        gsPieceName = "Length = 2 in (5 cm)"
        AddText(ULPoint, gsPieceName, 0, udtText.TextHeight)
        Exit Sub

ErrHandler:
        Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), Err.GetException())
        Resume Next
    End Sub

    ''' <summary>
    ''' RectangleMarking's 0.25 square plus both diagonals, six lines in all: the four edges, then
    ''' lower-left to upper-right, then lower-right to upper-left.
    ''' </summary>
    Friend Sub FilledRectangleMarking(CenterPt As Point2d)
        On Error GoTo ErrHandler

        Dim lCurrentEntity As Long = -1
        Dim ULPoint As Point2d = New Point2d
        Dim URPoint As Point2d = New Point2d

        ULPoint.X = CenterPt.X - 0.125
        ULPoint.Y = CenterPt.Y + 0.125
        URPoint.X = CenterPt.X + 0.125
        URPoint.Y = CenterPt.Y + 0.125
        Call AddLineBP(ULPoint, URPoint)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)

        ULPoint.X = CenterPt.X - 0.125
        ULPoint.Y = CenterPt.Y + 0.125
        URPoint.X = CenterPt.X - 0.125
        URPoint.Y = CenterPt.Y - 0.125
        Call AddLineBP(ULPoint, URPoint)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)

        ULPoint.X = CenterPt.X + 0.125
        ULPoint.Y = CenterPt.Y + 0.125
        URPoint.X = CenterPt.X + 0.125
        URPoint.Y = CenterPt.Y - 0.125
        Call AddLineBP(ULPoint, URPoint)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)

        ULPoint.X = CenterPt.X - 0.125
        ULPoint.Y = CenterPt.Y - 0.125
        URPoint.X = CenterPt.X + 0.125
        URPoint.Y = CenterPt.Y - 0.125
        Call AddLineBP(ULPoint, URPoint)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)

        ' The diagonals start here and use the same corner coordinates as the edges above.
        ULPoint.X = CenterPt.X - 0.125
        ULPoint.Y = CenterPt.Y - 0.125
        URPoint.X = CenterPt.X + 0.125
        URPoint.Y = CenterPt.Y + 0.125
        Call AddLineBP(ULPoint, URPoint)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)

        ULPoint.X = CenterPt.X + 0.125
        ULPoint.Y = CenterPt.Y - 0.125
        URPoint.X = CenterPt.X - 0.125
        URPoint.Y = CenterPt.Y + 0.125
        Call AddLineBP(ULPoint, URPoint)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)
        Exit Sub

ErrHandler:
        Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), Err.GetException())
        Resume Next
    End Sub

    ''' <summary>
    ''' Builds a diamond with vertices 1/8 above, below, left and right of CenterPt, plus a vertical
    ''' and a horizontal line through the centre, all through DrawMarkings. There is no handler in
    ''' this routine; each DrawMarkings call reports and resumes on its own errors.
    ''' </summary>
    Friend Sub DrawDiamondMarking(CenterPt As Point2d)
        Dim BP0 As Point2d
        Dim BP1 As Point2d

        BP0.X = CenterPt.X
        BP0.Y = CenterPt.Y + 1 / 8
        BP1.X = CenterPt.X - 1 / 8
        BP1.Y = CenterPt.Y
        Call DrawMarkings(BP0, BP1)

        BP0.X = CenterPt.X
        BP0.Y = CenterPt.Y + 1 / 8
        BP1.X = CenterPt.X + 1 / 8
        BP1.Y = CenterPt.Y
        Call DrawMarkings(BP0, BP1)

        BP0.X = CenterPt.X
        BP0.Y = CenterPt.Y - 1 / 8
        BP1.X = CenterPt.X - 1 / 8
        BP1.Y = CenterPt.Y
        Call DrawMarkings(BP0, BP1)

        BP0.X = CenterPt.X
        BP0.Y = CenterPt.Y - 1 / 8
        BP1.X = CenterPt.X + 1 / 8
        BP1.Y = CenterPt.Y
        Call DrawMarkings(BP0, BP1)

        ' The last two calls draw the diamond's inner lines: bottom vertex to top vertex, then
        ' left vertex to right vertex.
        BP0.X = CenterPt.X
        BP0.Y = CenterPt.Y - 1 / 8
        BP1.X = CenterPt.X
        BP1.Y = CenterPt.Y + 1 / 8
        Call DrawMarkings(BP0, BP1)

        BP0.X = CenterPt.X - 1 / 8
        BP0.Y = CenterPt.Y
        BP1.X = CenterPt.X + 1 / 8
        BP1.Y = CenterPt.Y
        Call DrawMarkings(BP0, BP1)
    End Sub

    ''' <summary>
    ''' Triangle with its apex 0.125 above CenterPt and base corners 0.125 below and to either side.
    ''' For a centre at (0, 0) the corners are (0, 0.125), (-0.125, -0.125) and (0.125, -0.125). The
    ''' sides are drawn apex-left, apex-right, then base.
    ''' </summary>
    Friend Sub DrawTriangleMarking(CenterPt As Point2d)
        On Error GoTo ErrHandler

        Dim lCurrentEntity As Long = -1
        Dim ULPoint As Point2d = New Point2d
        Dim URPoint As Point2d = New Point2d

        ULPoint.X = CenterPt.X
        ULPoint.Y = CenterPt.Y + 0.125
        URPoint.X = CenterPt.X - 0.125
        URPoint.Y = CenterPt.Y - 0.125
        Call AddLineBP(ULPoint, URPoint)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)

        ULPoint.X = CenterPt.X
        ULPoint.Y = CenterPt.Y + 0.125
        URPoint.X = CenterPt.X + 0.125
        URPoint.Y = CenterPt.Y - 0.125
        Call AddLineBP(ULPoint, URPoint)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)

        ULPoint.X = CenterPt.X - 0.125
        ULPoint.Y = CenterPt.Y - 0.125
        URPoint.X = CenterPt.X + 0.125
        URPoint.Y = CenterPt.Y - 0.125
        Call AddLineBP(ULPoint, URPoint)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)
        Exit Sub

ErrHandler:
        Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), Err.GetException())
        Resume Next
    End Sub

    ''' <summary>
    ''' Sums the lengths of the selected lines, arcs and circles and formats the total into sTemp.
    ''' The loop walks the selection with FirstSelected, then NextSelected, exactly lCount times,
    ''' where lCount comes from GetSelectionCount. With nothing selected the loop body never runs
    ''' and the total stays 0.
    ''' </summary>
    Friend Sub GetSelectedLengths()
        On Error GoTo ErrHandler

        Dim bReturnVal As Boolean = False
        Dim lCurrentEntity As Long = -1
        Dim dLineLength As Double = 0
        Dim dCircleLength As Double = 0
        Dim dArcLength As Double = 0
        Dim lEntityKind As Long = -1
        Dim dTotLength As Double = 0
        Dim lCount As Long = 0
        Dim lCtr As Long = 0
        Dim sTemp As String = ""
        Dim lLayerNum As Long = -1

        lCount = gActiveCAD.GetSelectionCount
        bReturnVal = gActiveCAD.FirstSelected(lCurrentEntity)
        For lCtr = 0 To lCount - 1
            lEntityKind = gActiveCAD.GetKind(lCurrentEntity)
            lLayerNum = gActiveCAD.GetLayer(lCurrentEntity)
            ' Each branch zeroes the other two length variables, so only the current entity's
            ' length is added below. Any other entity kind adds 0.
            If lEntityKind = modConstants.objLines Then
                bReturnVal = gActiveCAD.EntityLength(lCurrentEntity, dLineLength)
                dArcLength = 0
                dCircleLength = 0
            ElseIf lEntityKind = modConstants.objArcs Then
                bReturnVal = gActiveCAD.EntityLength(lCurrentEntity, dArcLength)
                dLineLength = 0
                dCircleLength = 0
            ElseIf lEntityKind = modConstants.objCircles Then
                bReturnVal = gActiveCAD.EntityLength(lCurrentEntity, dCircleLength)
                dArcLength = 0
                dLineLength = 0
            Else
                dLineLength = 0
                dArcLength = 0
                dCircleLength = 0
            End If
            dTotLength = dTotLength + dLineLength + dArcLength + dCircleLength
            bReturnVal = gActiveCAD.NextSelected(lCurrentEntity)
        Next lCtr

        ' Outside release mode the total is rounded to 3 places with the suffix " in", and the
        ' converted value is appended when the units setting is unCM. In release mode only the
        ' converted value and udtGlobal.sUnitsAbr appear. For a total of 3.14159 the first part
        ' reads "3.142 in".
        If Not gbReleaseMode Then
            sTemp = Math.Round(dTotLength, 3).ToString & " in"
            If udtGlobal.iUnits = modConstants.unCM Then sTemp = sTemp & " " & Math.Round(dTotLength * udtGlobal.dUnits, 3).ToString & " " & udtGlobal.sUnitsAbr
        Else
            sTemp = Math.Round(dTotLength * udtGlobal.dUnits, 3).ToString & " " & udtGlobal.sUnitsAbr
        End If
        Exit Sub

ErrHandler:
        Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), Err.GetException())
        Resume Next
    End Sub

    ''' <summary>
    ''' Mirrors the pieces on lLayerNum about a vertical axis through the centre of their zoomed
    ''' extent. After zooming to the selection, CL1 is the midpoint of the two zoom corners and CL2
    ''' sits one unit above it; corners (2, 4) and (10, 8) give CL1 = (6, 6) and CL2 = (6, 7).
    ''' </summary>
    Friend Sub FlipSelected(lLayerNum As Integer)
        Dim Corner1 As Point2d = New Point2d
        Dim Corner2 As Point2d = New Point2d

        Try
            gActiveCAD.SetPreviewMode(False)
            Dim CL1 As Point2d
            Dim CL2 As Point2d
            Dim bReturnVal As Boolean = gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(-1, lLayerNum)
            bReturnVal = gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)
            bReturnVal = gActiveCAD.SelectAll()
            ' The view must fit the selection before GetCurrentZoomBP, because the corners it
            ' reads back are those of the current view.
            gActiveCAD.ZoomSelectedTool()
            Call GetCurrentZoomBP(Corner1, Corner2)
            CL1.X = Corner1.X + (Corner2.X - Corner1.X) / 2
            CL1.Y = Corner1.Y + (Corner2.Y - Corner1.Y) / 2
            CL2.X = CL1.X
            CL2.Y = CL1.Y + 1
            Call MirrorSelectedBP(CL1, CL2, False)
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            bReturnVal = gActiveCAD.DeSelectAll()
            ' ZoomPreviousTool returns to the view from before ZoomSelectedTool, and
            ' glCurrUserTool is reset to 0 once the flip is done.
            gActiveCAD.ZoomPreviousTool()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)
            glCurrUserTool = 0
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same mirror construction as FlipSelected, applied to every entity with no layer filter and
    ''' no DeSelectAll beforehand. It ends with ZoomAllTool instead of restoring the previous view.
    ''' </summary>
    Friend Sub FlipVerticalForPrint()
        Dim Corner1 As Point2d = New Point2d
        Dim Corner2 As Point2d = New Point2d

        Try
            gActiveCAD.SetPreviewMode(False)
            Dim CL1 As Point2d
            Dim CL2 As Point2d
            Dim bReturnVal As Boolean = gActiveCAD.SelectAll()
            gActiveCAD.ZoomSelectedTool()
            Call GetCurrentZoomBP(Corner1, Corner2)
            CL1.X = Corner1.X + (Corner2.X - Corner1.X) / 2
            CL1.Y = Corner1.Y + (Corner2.Y - Corner1.Y) / 2
            CL2.X = CL1.X
            CL2.Y = CL1.Y + 1
            Call MirrorSelectedBP(CL1, CL2, False)
            bReturnVal = gActiveCAD.DeSelectAll()
            gActiveCAD.ZoomAllTool()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)
            glCurrUserTool = 0
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), ex)
        End Try
    End Sub

    ''' <summary>
    ''' Selects the pieces on lLayerNum and passes dpP0 and ScalePoint to ScaleSelectedBP, but only
    ''' when SelectAll returns True. It finishes with ZoomAllTool rather than RedrawTool.
    ''' </summary>
    Friend Sub ScaleSelectedPieces(lLayerNum As Integer, dpP0 As Point2d, ScalePoint As Point2d)
        Try
            gActiveCAD.SetPreviewMode(False)
            Dim bReturnVal As Boolean = gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(-1, lLayerNum)
            bReturnVal = gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)
            bReturnVal = gActiveCAD.SelectAll()
            If bReturnVal Then
                Call ScaleSelectedBP(dpP0, ScalePoint)
            End If
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            bReturnVal = gActiveCAD.DeSelectAll()
            gActiveCAD.ZoomAllTool()
            gActiveCAD.SetPreviewMode(True)
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), ex)
        End Try
    End Sub

    ''' <summary>
    ''' Smallest fixed circle: the second point is 1/16 (0.0625) below the centre, half the offset
    ''' CircleMarking uses.
    ''' </summary>
    Friend Sub SmallCircleMarking(dpP0 As Point2d)
        On Error GoTo ErrHandler

        Dim lCurrentEntity As Long = -1
        Dim Bp2 As Point2d = New Point2d

        Bp2.X = dpP0.X
        Bp2.Y = dpP0.Y - 1 / 16
        Call AddCircleBP(dpP0, Bp2)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)
        Exit Sub

ErrHandler:
        Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), Err.GetException())
        Resume Next
    End Sub

    ''' <summary>
    ''' Same two diagonals as DrawXMarking, ±0.125 around CenterPt.
    ''' </summary>
    Friend Sub XMarking(CenterPt As Point2d)
        On Error GoTo ErrHandler

        Dim lCurrentEntity As Long = -1
        Dim ULPoint As Point2d = New Point2d
        Dim URPoint As Point2d = New Point2d

        ULPoint.X = CenterPt.X - 0.125
        ULPoint.Y = CenterPt.Y - 0.125
        URPoint.X = CenterPt.X + 0.125
        URPoint.Y = CenterPt.Y + 0.125
        Call AddLineBP(ULPoint, URPoint)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)

        ULPoint.X = CenterPt.X + 0.125
        ULPoint.Y = CenterPt.Y - 0.125
        URPoint.X = CenterPt.X - 0.125
        URPoint.Y = CenterPt.Y + 0.125
        Call AddLineBP(ULPoint, URPoint)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)
        Exit Sub

ErrHandler:
        Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), Err.GetException())
        Resume Next
    End Sub

    ''' <summary>
    ''' Half-size RectangleMarking: a square 0.125 on a side built from offsets of ±0.0625, with the
    ''' edges drawn in the same order.
    ''' </summary>
    Friend Sub SmallRectangleMarking(CenterPt As Point2d)
        On Error GoTo ErrHandler

        Dim lCurrentEntity As Long = -1
        Dim ULPoint As Point2d = New Point2d
        Dim URPoint As Point2d = New Point2d

        ULPoint.X = CenterPt.X - 0.0625
        ULPoint.Y = CenterPt.Y + 0.0625
        URPoint.X = CenterPt.X + 0.0625
        URPoint.Y = CenterPt.Y + 0.0625
        Call AddLineBP(ULPoint, URPoint)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)

        ULPoint.X = CenterPt.X - 0.0625
        ULPoint.Y = CenterPt.Y + 0.0625
        URPoint.X = CenterPt.X - 0.0625
        URPoint.Y = CenterPt.Y - 0.0625
        Call AddLineBP(ULPoint, URPoint)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)

        ULPoint.X = CenterPt.X + 0.0625
        ULPoint.Y = CenterPt.Y + 0.0625
        URPoint.X = CenterPt.X + 0.0625
        URPoint.Y = CenterPt.Y - 0.0625
        Call AddLineBP(ULPoint, URPoint)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)

        ULPoint.X = CenterPt.X - 0.0625
        ULPoint.Y = CenterPt.Y - 0.0625
        URPoint.X = CenterPt.X + 0.0625
        URPoint.Y = CenterPt.Y - 0.0625
        Call AddLineBP(ULPoint, URPoint)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)
        Exit Sub

ErrHandler:
        Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), Err.GetException())
        Resume Next
    End Sub

    Friend Sub LeftNotch(CenterPt As Point2d)
        On Error GoTo ErrHandler

        Dim lCurrentEntity As Long = -1
        Dim BP1 As Point2d = New Point2d

        BP1.X = CenterPt.X + 1 / 4
        BP1.Y = CenterPt.Y
        Call AddLineBP(CenterPt, BP1)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)
        Exit Sub

ErrHandler:
        Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), Err.GetException())
        Resume Next
    End Sub

    ''' <summary>
    ''' Mirror of LeftNotch: the line ends 1/4 to the left, for example at (4.75, 3) for a point at
    ''' (5, 3).
    ''' </summary>
    Friend Sub RightNotch(CenterPt As Point2d)
        On Error GoTo ErrHandler

        Dim lCurrentEntity As Long = -1
        Dim BP1 As Point2d = New Point2d

        BP1.X = CenterPt.X - 1 / 4
        BP1.Y = CenterPt.Y
        Call AddLineBP(CenterPt, BP1)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)
        Exit Sub

ErrHandler:
        Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), Err.GetException())
        Resume Next
    End Sub

    Friend Sub TopNotch(CenterPt As Point2d)
        On Error GoTo ErrHandler

        Dim lCurrentEntity As Long = -1
        Dim BP1 As Point2d = New Point2d

        BP1.X = CenterPt.X
        BP1.Y = CenterPt.Y - 1 / 4
        Call AddLineBP(CenterPt, BP1)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)
        Exit Sub

ErrHandler:
        Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), Err.GetException())
        Resume Next
    End Sub

    Friend Sub BottomNotch(CenterPt As Point2d)
        On Error GoTo ErrHandler

        Dim lCurrentEntity As Long = -1
        Dim BP1 As Point2d = New Point2d

        BP1.X = CenterPt.X
        BP1.Y = CenterPt.Y + 1 / 4
        Call AddLineBP(CenterPt, BP1)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)
        Exit Sub

ErrHandler:
        Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), Err.GetException())
        Resume Next
    End Sub

    ''' <summary>
    ''' Four strokes through CenterPt: two slanted strokes built with LinePt and Locate, then a
    ''' horizontal and a vertical stroke 0.25 long. For each slanted stroke, LinePt takes CenterPt
    ''' and ULPoint (0.125 to the left) with distance 0.125 and an angle of 45 or -45 degrees to
    ''' give IRPoint. Locate then gives ILPoint 0.25 from IRPoint along the line toward CenterPt,
    ''' and the stroke joins the two points.
    ''' </summary>
    Friend Sub StarMarking(CenterPt As Point2d)
        On Error GoTo ErrHandler

        Dim lCurrentEntity As Long = -1
        Dim URPoint As Point2d = New Point2d
        Dim ULPoint As Point2d = New Point2d
        Dim IRPoint As Point2d = New Point2d
        Dim ILPoint As Point2d = New Point2d

        ULPoint.X = CenterPt.X - 0.125
        ULPoint.Y = CenterPt.Y
        URPoint.X = CenterPt.X + 0.125
        URPoint.Y = CenterPt.Y
        Call LinePt(CenterPt, ULPoint, 0.125, DEG2RAD(45), IRPoint)
        Call Locate(IRPoint, CenterPt, 0.25, ILPoint)
        Call AddLineBP(IRPoint, ILPoint)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)

        ' The second slanted stroke repeats the construction with DEG2RAD(-45).
        ULPoint.X = CenterPt.X - 0.125
        ULPoint.Y = CenterPt.Y
        URPoint.X = CenterPt.X + 0.125
        URPoint.Y = CenterPt.Y
        Call LinePt(CenterPt, ULPoint, 0.125, DEG2RAD(-45), IRPoint)
        Call Locate(IRPoint, CenterPt, 0.25, ILPoint)
        Call AddLineBP(IRPoint, ILPoint)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)

        ULPoint.X = CenterPt.X - 0.125
        ULPoint.Y = CenterPt.Y
        URPoint.X = CenterPt.X + 0.125
        URPoint.Y = CenterPt.Y
        Call AddLineBP(ULPoint, URPoint)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)

        ULPoint.X = CenterPt.X
        ULPoint.Y = CenterPt.Y + 0.125
        URPoint.X = CenterPt.X
        URPoint.Y = CenterPt.Y - 0.125
        Call AddLineBP(ULPoint, URPoint)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colMarking)
        Exit Sub

ErrHandler:
        Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), Err.GetException())
        Resume Next
    End Sub

    ''' <summary>
    ''' Rotates the pieces on lLayerNum about dpP0 by dAngle degrees, which DEG2RAD converts before
    ''' the value reaches RotateSelectedBP. There is no error handling here, so any exception goes
    ''' to the caller and the steps after the failing call are skipped.
    ''' </summary>
    Friend Sub RotatePieces(lLayerNum As Long, dpP0 As Point2d, dAngle As Double)
        gActiveCAD.SetPreviewMode(False)
        Dim bReturnVal As Boolean = gActiveCAD.DeSelectAll()
        gActiveCAD.SetLayer(-1, lLayerNum)
        bReturnVal = gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
        gActiveCAD.SetSelectionFilterActive(True)
        bReturnVal = gActiveCAD.SelectAll()
        Call RotateSelectedBP(dpP0, DEG2RAD(dAngle))
        gActiveCAD.ClearSelectionFilter()
        gActiveCAD.SetSelectionFilterActive(False)
        bReturnVal = gActiveCAD.DeSelectAll()
        gActiveCAD.RedrawTool()
        gActiveCAD.SetPreviewMode(True)
    End Sub

    ''' <summary>
    ''' Same styling as DrawPleatCenter: colPleats with line type 41 on the new line.
    ''' </summary>
    Friend Sub DrawBoningCenter(dpP0 As Point2d, dpP1 As Point2d)
        On Error GoTo ErrHandler

        Dim lCurrentEntity As Long = -1
        Dim lLT As Integer = 41

        Call AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colPleats)
        gActiveCAD.SetLineType(lCurrentEntity, lLT)
        Exit Sub

ErrHandler:
        Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name(), Err.GetException())
        Resume Next
    End Sub

    ''' <summary>
    ''' Arc form of DrawBoningCenter. It has no error handler, so a failure in any call propagates
    ''' to the caller.
    ''' </summary>
    Friend Sub DrawBoningCenterCurve(dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d)
        Dim lCurrentEntity As Long = -1
        Dim lLT As Integer = 41

        Call AddArcBP(dpP0, dpP1, dpP2)
        gActiveCAD.Last(lCurrentEntity)
        gActiveCAD.SetCurrentEntity(lCurrentEntity)
        gActiveCAD.SetColor(lCurrentEntity, colPleats)
        gActiveCAD.SetLineType(lCurrentEntity, lLT)
    End Sub

End Module
