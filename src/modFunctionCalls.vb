Imports ZennoNo.modGlobals


''' <summary>
''' Thin wrappers that unpack Point2d values into X and Y doubles for CADEngine.NET.CADControl
''' calls. Most act on the gActiveCAD instance and one acts on gDrawCAD, while LocatePtArc,
''' FindArcInt and LocatePtLine call shared CADControl functions that need no drawing. Output points
''' are declared ByRef so the caller's variable receives what the control writes into X and Y.
''' </summary>
Module modFunctionCalls
    'ActiveCAD function calls

    Public Sub LocatePtArc(dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d, Distance As Double, ByRef ReturnPt As Point2d)
        Try
            Dim iVal As Long
            ' dpP0 is passed twice, as the first arc point and again as the point the distance is
            ' measured from. iVal is dropped, so only ReturnPt reaches the caller.
            iVal = CADEngine.NET.CADControl.LocatePointAlongAnArc(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, dpP2.X, dpP2.Y, dpP0.X, dpP0.Y, Distance, ReturnPt.X, ReturnPt.Y)
        Catch ex As Exception
            Dim currentMethod As String
            ' The reported routine name is this wrapper's name, not the name of the CADControl
            ' function that failed.
            currentMethod = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(currentMethod, ex)
        End Try
    End Sub

    Public Sub FindArcInt(LinePt1 As Point2d, LinePt2 As Point2d,
                      ArcPt1 As Point2d, ArcPt2 As Point2d, ArcPt3 As Point2d,
                      ByRef Int1 As Point2d, ByRef Int2 As Point2d, ByRef iReturnVal As Long)
        Try
            ' A line through LinePt1 and LinePt2 is intersected with the arc through the three arc
            ' points. The result code goes to iReturnVal and the points go to Int1 and Int2. If
            ' the call throws, iReturnVal keeps its incoming value, so callers should set it
            ' before calling.
            iReturnVal = CADEngine.NET.CADControl.ComputeLineArcIntersection(LinePt1.X, LinePt1.Y, LinePt2.X, LinePt2.Y,
                                                                         ArcPt1.X, ArcPt1.Y, ArcPt2.X, ArcPt2.Y,
                                                                         ArcPt3.X, ArcPt3.Y, Int1.X, Int1.Y, Int2.X, Int2.Y)
        Catch ex As Exception
            Dim currentMethod As String
            currentMethod = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(currentMethod, ex)
        End Try
    End Sub


    ''' <summary>
    ''' The Add wrappers discard the control's Boolean, so callers cannot tell whether the entity
    ''' was added.
    ''' </summary>
    Public Sub AddLineBP(dpP0 As Point2d, dpP1 As Point2d)
        Dim ret As Boolean
        ret = gActiveCAD.AddLine(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)
    End Sub
    Public Sub AddPointBP(dpP0 As Point2d)
        Dim ret As Boolean
        ret = gActiveCAD.AddPoint(dpP0.X, dpP0.Y)
    End Sub
    Public Sub AddArcBP(dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d)
        Dim ret As Boolean
        ret = gActiveCAD.AddArc(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, dpP2.X, dpP2.Y)
    End Sub
    Public Sub AddCircleBP(dpP0 As Point2d, dpP1 As Point2d)
        Dim ret As Boolean
        ret = gActiveCAD.AddCircle(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)
    End Sub

    Public Sub AddParabolaBP(dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d)
        ' Routine to draw a parabola
        Dim ret As Boolean
        ret = gActiveCAD.AddParabola(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, dpP2.X, dpP2.Y)
    End Sub

    Public Sub AddSymbolBP(SymName As String, CenterPoint As Point2d)
        Dim ret As Boolean
        ret = gActiveCAD.AddSymbol(SymName, CenterPoint.X, CenterPoint.Y)
    End Sub

    Public Sub AddTextBP(dpP0 As Point2d, TextString As String)
        Dim ret As Boolean, index As Long
        Dim currCAD As CADEngine.NET.CADControl

        currCAD = gActiveCAD
        ret = gActiveCAD.AddText(dpP0.X, dpP0.Y, TextString)
        ' Last fills index with the last entity's index, and that entity is then made current and
        ' given colMarking. AddDesignTextBP below skips this step and keeps the control's default
        ' colour.
        currCAD.Last(index)
        currCAD.SetCurrentEntity(index)
        currCAD.SetColor(index, colMarking)
        currCAD = Nothing
    End Sub

    Public Sub AddDesignTextBP(dpP0 As Point2d, TextString As String)
        Dim ret As Boolean
        ret = gActiveCAD.AddText(dpP0.X, dpP0.Y, TextString)
    End Sub

    Public Sub AlignSelectedBP(dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d, dpP3 As Point2d)
        Dim ret As Boolean
        ret = gActiveCAD.AlignSelected(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, dpP2.X, dpP2.Y, dpP3.X, dpP3.Y)
    End Sub

    Public Function BreakEntityBP(EHandle As Long, dpP0 As Point2d, dpP1 As Point2d) As Boolean
        ' Unlike most wrappers here, this one returns the control's Boolean to the caller.
        BreakEntityBP = gActiveCAD.BreakEntity(EHandle, dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)
    End Function

    Public Sub CopySelectedBP(dpP0 As Point2d, dpP1 As Point2d, NumCopies As Integer)
        gActiveCAD.CopySelected(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, NumCopies)
    End Sub

    Public Sub DuplicateWithTransformBP(EHandle As Long, dpTrans As Point2d, dpScale As Point2d, Rotation As Double)
        gActiveCAD.DuplicateEntityWithTransform(EHandle, dpTrans.X, dpTrans.Y, dpScale.X, dpScale.Y, Rotation)
    End Sub

    Public Sub GetEntityExtentsBP(EHandle As Long, ByRef dpMin As Point2d, ByRef dpMax As Point2d)
        Dim ret As Boolean
        ret = gActiveCAD.GetEntityExtents(EHandle, dpMin.X, dpMin.Y, dpMax.X, dpMax.Y)
    End Sub

    Public Function FindEntityBP(ByRef dpP0 As Point2d) As Long
        FindEntityBP = gActiveCAD.FindEntity(dpP0.X, dpP0.Y)
    End Function

    Public Sub GetArcDataBP(ByRef ArcCenterPoint As Point2d, ByRef ArcRadius As Double, ByRef ArcStartAngle As Double, ByRef ArcSpanAngle As Double)
        ' The arc is taken from the global glEHandle0, not from a parameter, so glEHandle0 must
        ' hold the arc's handle before this is called.
        gActiveCAD.GetArcData(glEHandle0, ArcCenterPoint.X, ArcCenterPoint.Y, ArcRadius, ArcStartAngle, ArcSpanAngle)
    End Sub

    Public Sub GetCurrentZoomBP(ByRef MinWin As Point2d, ByRef MaxWin As Point2d)
        gActiveCAD.GetCurrentZoom(MinWin.X, MinWin.Y, MaxWin.X, MaxWin.Y)
    End Sub

    Public Sub GetPointBP(EHandle As Long, ByRef Index As Integer, ByRef dpP0 As Point2d)
        ' Index is ByRef, so any value the control writes to it reaches the caller.
        gActiveCAD.GetPoint(EHandle, Index, dpP0.X, dpP0.Y)
    End Sub

    Public Sub LocatePt(EHandle As Long, StartPt As Point2d, dDistance As Double, ByRef dpReturn As Point2d)
        Dim ret As Long
        ret = gActiveCAD.LocatePointAlongAnEntity(EHandle, StartPt.X, StartPt.Y, dDistance, dpReturn.X, dpReturn.Y)
    End Sub

    Public Sub LocatePtLine(EHandle As Long, StartPt As Point2d, EndPoint As Point2d, dDistance As Double, ByRef dpReturn As Point2d)
        Dim ret As Long = 0
        ' Only the two points are used. StartPt is passed both as the line start and as the point
        ' the distance is measured from.
        ret = CADEngine.NET.CADControl.LocatePointAlongALine(StartPt.X, StartPt.Y, EndPoint.X, EndPoint.Y, StartPt.X, StartPt.Y, dDistance, dpReturn.X, dpReturn.Y)
    End Sub

    Public Sub MirrorSelectedBP(dpP0 As Point2d, dpP1 As Point2d, MakeCopy As Boolean)
        Dim ret As Boolean = gActiveCAD.MirrorSelected(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, MakeCopy)
    End Sub

    Public Sub MoveSelectedBP(dpP0 As Point2d, dpP1 As Point2d)
        Dim ret As Boolean = gActiveCAD.MoveSelected(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)
    End Sub

    ''' <summary>
    ''' Returns True when both coordinate differences are below 0.01, which is a square tolerance
    ''' rather than a distance. For example, (5.005, 2.009) against (5, 2) gives True, while (5.02,
    ''' 2) differs by 0.02 in X and gives False.
    ''' </summary>
    Public Function PtIntersect(PointX As Double, PointY As Double, gdpFirstPoint As Point2d) As Boolean
        Dim X As Double, Y As Double
        X = Math.Abs(PointX - gdpFirstPoint.X)
        Y = Math.Abs(PointY - gdpFirstPoint.Y)

        ' There is no Else branch: the function's default return of False covers every miss.
        If X < 0.01 And Y < 0.01 Then
            PtIntersect = True
        End If
    End Function

    Public Sub RotateSelectedBP(dpP0 As Point2d, Rotation As Double)
        gActiveCAD.RotateSelected(dpP0.X, dpP0.Y, Rotation)
    End Sub

    Public Sub ScaleSelectedBP(RefPoint As Point2d, ScalePoint As Point2d)
        Dim ret As Boolean = gActiveCAD.ScaleSelected(RefPoint.X, RefPoint.Y, ScalePoint.X, ScalePoint.Y)
    End Sub

    Public Sub SelectWindowBP(dpP0 As Point2d, dpP1 As Point2d)
        gActiveCAD.SelectWindow(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)
    End Sub

    Public Sub SelectCrossingBP(dpP0 As Point2d, dpP1 As Point2d)
        gActiveCAD.SelectCrossing(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)
    End Sub

    Public Sub SelectObjectBP(dpP0 As Point2d)
        gActiveCAD.SelectObject(dpP0.X, dpP0.Y)
    End Sub

    Public Sub SetPointBP(EHandle As Long, Index As Integer, dpP0 As Point2d)
        gActiveCAD.SetPoint(EHandle, Index, dpP0.X, dpP0.Y)
    End Sub

    Public Sub SetSymbolScaleBP(EHandle As Long, dpScale As Point2d)
        Dim ret As Boolean = gActiveCAD.SetSymScale(EHandle, dpScale.X, dpScale.Y)
    End Sub

    Public Sub SymbolPlaceBP(SymName As String, dpP0 As Point2d)
        ' Routine to place a symbol in the ActiveCAD drawing
        Dim ret As Boolean
        ret = gActiveCAD.SymbolPlace(SymName, dpP0.X, dpP0.Y)
    End Sub

    Public Sub PlaceDrawingSymbolBP(SymName As String, dpP0 As Point2d)
        'Routine to place a symbol in the Forms drawing
        Dim ret As Boolean
        ' Same call as SymbolPlaceBP but on gDrawCAD, which must be set before this is used.
        ret = gDrawCAD.SymbolPlace(SymName, dpP0.X, dpP0.Y)
    End Sub

End Module
