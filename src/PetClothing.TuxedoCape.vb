' Drafts two pet garment patterns on CAD layers, one pattern piece per layer: a tuxedo set and a
' cape with a tied collar. Every piece is built from the shared measurement and setting records
' (udtMeas, udtSetting), and all drawing goes through shared point variables that are reused and
' overwritten from step to step. Later pieces depend on results from earlier ones. In Tuxedo,
' LegCenter, dRadius, NeckTop and TopDart from the front shape the center front and collar.
' SleeveOpening sizes the leg and cuff pieces, and TummyLength sizes the strap. In Cape,
' CollarLength sizes the collar. Each routine then optionally adds seams and offsets layers with
' SeparatePieces, so its sections must run in the written order.
Partial Module PetClothing

    '------------------------------------------------------------------------------------------------------------------
    Friend Sub Tuxedo()
        'BEGIN PATTERN PIECE NAME-------------------------------------------------------------------------------------
        Dim NeckTop As New Point2d
        Dim Center As New Point2d

        ' Ease grows with size: BodyCir 16 gives CirEase 1.5 + 1 = 2.5, so the half-width used
        ' below is (16 + 2.5) / 2 = 9.25.
        udtSetting.CirEase = 1.5 + (udtMeas.BodyCir / 16)
        udtSetting.NeckEase = 0.5 + (udtMeas.NeckCir / 16)
        udtSetting.LegEase = 1 + (udtMeas.BodyCir / 16)

        ' Neck is the radius of a circle whose circumference is the eased neck (divided by 2π).
        ' Example: NeckCir 8 gives NeckEase 1.0 and Neck = 9 / 6.283 ≈ 1.43.
        Neck = (udtMeas.NeckCir + udtSetting.NeckEase) / 6.28318530717958
        dDartWidth = 0.25 + (udtMeas.NeckCir / 16)
        ' dRadius is the leg-hole radius for FLegCir plus 2 of ease. Example: FLegCir 6 gives 8 /
        ' 6.283 ≈ 1.27.
        dRadius = (udtMeas.FLegCir + 2) / 6.28318530717958

        ' Puts the leg circle half the leg span in from the side edge, then shifts it one radius
        ' inward. Example: half width 9.25, LegSpan 4, dRadius 1.27 gives X = -(9.25 - 2) + 1.27 =
        ' -5.98. With BodyLength 12, Y = 12 - 1.27 - 0.25 = 10.48.
        LegCenter.X = -(((udtMeas.BodyCir + udtSetting.CirEase) / 2) - (udtMeas.LegSpan / 2)) + dRadius
        LegCenter.Y = udtMeas.BodyLength - dRadius - 0.25
        'END PATTERN PIECE NAME---------------------------------------------------------------------------------------

        'BEGIN FRONT--------------------------------------------------------------------------------------------------
        gActiveCAD.SetLayer(lLayer:=100)
        ' Every entity added after SetLayer/SetColor lands on that layer, so each section must
        ' switch layer before drawing; SeparatePieces and AddSeams later select pieces by these
        ' layer numbers.
        gActiveCAD.SetColor(lColor:=colUFront)

        dpP0.X = 0.0#
        dpP0.Y = udtMeas.BodyLength
        dpP1.X = -0.25
        dpP1.Y = udtMeas.BodyLength + 0.15
        dpP2.X = -Neck * 2
        dpP2.Y = udtMeas.BodyLength + Neck * 2
        ' NeckTop is taken from the full three-point neckline (0 to dpP2). The front draws only
        ' the part from dpP2 to NeckTop, and the center front draws from dpP0 to NeckTop, so
        ' NeckTop is where the two pieces meet.
        LocateMidArc(dpP0, dpP1, dpP2, NeckTop)

        LocatePtArc(dpP2, dpP1, dpP0, 0.25, Center)
        AddArcBP(dpP2, Center, NeckTop)
        ' Last fetches the handle of the entity just added, so SetNumCopiesXData must come
        ' straight after the AddArcBP call it is meant to tag.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetNumCopiesXData(glEHandle0, 3)
        ' NeckLength measures the whole neckline arc, not only the part drawn on this piece.
        NeckLength = LENGTHOFARC(dpP0, dpP1, dpP2)

        RectangleMarking(NeckTop)

        'Front Bottom Dart
        BotDart.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        BotDart.Y = udtMeas.BodyLength - (dDartWidth / 2)
        ' Subtracting dRadius makes LegLength the distance from BotDart to the edge of the leg
        ' circle, not to its center. This local value differs from udtSetting.LegLength, which
        ' sets the leg piece height.
        LegLength = LINELENGTH(LegCenter, BotDart) - dRadius
        Locate(BotDart, LegCenter, LegLength, DartPt)

        dpP0.X = -(Neck * 2)
        dpP0.Y = udtMeas.BodyLength + Neck * 2
        dpP1.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        dpP1.Y = udtMeas.BodyLength
        ' TopDart is first placed half a dart width up the shoulder from the side corner. The next
        ' call reads and overwrites TopDart in the same statement, so the order of these two calls
        ' matters.
        Locate(dpP1, dpP0, dDartWidth / 2, TopDart)
        Locate(DartPt, TopDart, LegLength, TopDart)

        dpP0.X = -(Neck * 2)
        dpP0.Y = udtMeas.BodyLength + Neck * 2
        ' Shoulder line from the neck end down to the moved TopDart. The collar section later
        ' reuses TopDart, so it must still hold this value there.
        AddLineBP(dpP0, TopDart)
        dpP0.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        dpP0.Y = udtMeas.BodyLength - (dDartWidth / 2)
        dpP1.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        ' The side edge stops at 67% of BodyLength (12 gives 8.04), the same height as the fold
        ' line drawn below.
        dpP1.Y = udtMeas.BodyLength * 0.67
        AddLineBP(dpP0, dpP1)

        dpGrain0.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2 - 0.5)
        dpGrain0.Y = udtMeas.BodyLength - (dDartWidth / 2) - 0.5
        dpGrain1.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2 - 0.5)
        dpGrain1.Y = udtMeas.BodyLength * 0.67 + 0.25
        DrawGrainline(dpGrain0, dpGrain1)

        dpP0.X = LegCenter.X + dRadius
        dpP0.Y = LegCenter.Y
        dpP1.X = LegCenter.X
        dpP1.Y = LegCenter.Y + dRadius
        ' P3 lies on the leg circle in the direction of TopDart, so the upper leg arc runs from
        ' the top of the circle to the dart side.
        Locate(LegCenter, TopDart, dRadius, P3)
        LocatePtArc(P3, dpP1, dpP0, 0.25, P0)
        dpP0.X = LegCenter.X
        dpP0.Y = LegCenter.Y + dRadius
        AddArcBP(dpP0, P0, P3)
        ' LegLength1 and LegLength2 are the two arc lengths of the leg opening on this piece.
        ' Their sum starts SleeveOpening.
        LegLength1 = LENGTHOFARC(dpP0, P0, P3)

        dpP0.X = LegCenter.X + dRadius
        dpP0.Y = LegCenter.Y
        dpP1.X = LegCenter.X
        dpP1.Y = LegCenter.Y - dRadius
        ' The lower arc mirrors the upper one, ending at the circle point facing BotDart.
        Locate(LegCenter, BotDart, dRadius, P4)
        LocatePtArc(P4, dpP1, dpP0, 0.25, P0)
        dpP0.X = LegCenter.X
        dpP0.Y = LegCenter.Y - dRadius
        AddArcBP(dpP0, P0, P4)
        LegLength2 = LENGTHOFARC(dpP0, P0, P4)

        DrawDartLeg(P3, TopDart)
        DrawDartLeg(P4, BotDart)

        AddLineBP(P3, P4)
        LocateMid(P3, P4, P0)
        TrueDartEnd(TopDart, BotDart, LegCenter)
        SmallCircleMarking(P3)
        SmallCircleMarking(P4)

        SleeveOpening = LegLength1 + LegLength2

        'Fold line
        dpP0.X = LegCenter.X
        dpP0.Y = udtMeas.BodyLength * 0.67
        dpP1.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        dpP1.Y = udtMeas.BodyLength * 0.67
        ' Fold line at 67% height, from the leg-circle center line out to the side edge.
        AddLineBP(dpP0, dpP1)

        dpP0.X = LegCenter.X
        dpP0.Y = LegCenter.Y + dRadius
        AddLineBP(dpP0, NeckTop)


        LocateMid(dpP0, NeckTop, P3)
        FilledRectangleMarking(P3)

        ' Vertical from the bottom of the leg circle down to the fold height, marked with a circle
        ' at the leg end.
        dpP0.X = LegCenter.X
        dpP0.Y = LegCenter.Y - dRadius
        dpP1.X = LegCenter.X
        dpP1.Y = udtMeas.BodyLength * 0.67
        AddLineBP(dpP0, dpP1)
        CircleMarking(dpP0)

        dpP0.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2 - 0.25)
        dpP0.Y = udtMeas.BodyLength * 0.67 + 0.5
        gsPieceName = "Tuxedo Shirt"
        DrawStyleText(dpP0, 100)
        'END FRONT--------------------------------------------------------------------------------------------------

        'BEGIN FRONT CENTER---------------------------------------------------------------------------------------
        gActiveCAD.SetLayer(lLayer:=101)
        gActiveCAD.SetColor(lColor:=colUCFront)

        dpP0.X = 0.0#
        dpP0.Y = udtMeas.BodyLength
        dpP1.X = -0.25
        dpP1.Y = udtMeas.BodyLength + 0.15
        dpP2.X = -Neck * 2
        dpP2.Y = udtMeas.BodyLength + Neck * 2
        ' The remaining neckline, from center front through dpP1 to NeckTop, completes the curve
        ' the front started. dpP2 is set above but not passed here.
        AddArcBP(dpP0, dpP1, NeckTop)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetNumCopiesXData(glEHandle0, 3)

        'Tummy Section
        dpP0.X = 0.0#
        dpP0.Y = udtMeas.BodyLength / 4
        dpP1.X = 0.0#
        dpP1.Y = udtMeas.BodyLength
        ' Markings run along the center line x = 0 from a quarter of BodyLength up to the neck
        ' baseline.
        DrawMarkings(dpP0, dpP1)

        'Left Pocket
        dpP0.X = 1
        dpP0.Y = udtMeas.BodyLength
        dpP1.X = 1
        dpP1.Y = udtMeas.BodyLength / 4
        ' Pocket strip 1 unit wide on the positive-x side of center front, closed top and bottom
        ' by the next two lines.
        AddLineBP(dpP0, dpP1)

        'Left Pocket Bottom
        dpP0.X = 1
        dpP0.Y = udtMeas.BodyLength / 4
        dpP1.X = 0.0#
        dpP1.Y = udtMeas.BodyLength / 4
        AddLineBP(dpP0, dpP1)

        dpP0.X = 1
        dpP0.Y = udtMeas.BodyLength
        dpP1.X = 0.0#
        dpP1.Y = udtMeas.BodyLength
        AddLineBP(dpP0, dpP1)

        dpP0.X = LegCenter.X
        dpP0.Y = LegCenter.Y + dRadius
        dpP1.X = LegCenter.X + dRadius
        dpP1.Y = LegCenter.Y
        dpP2.X = LegCenter.X
        dpP2.Y = LegCenter.Y - dRadius
        ' Right half of the leg circle, from top through its rightmost point to bottom. Its length
        ' is added so SleeveOpening covers the opening across both pieces.
        AddArcBP(dpP0, dpP1, dpP2)
        SleeveOpening += LENGTHOFARC(dpP0, dpP1, dpP2)

        dpP0.X = LegCenter.X
        dpP0.Y = LegCenter.Y + dRadius
        AddLineBP(dpP0, NeckTop)

        LocateMid(dpP0, NeckTop, P3)
        FilledRectangleMarking(P3)
        RectangleMarking(NeckTop)

        dpP0.X = LegCenter.X
        dpP0.Y = LegCenter.Y - dRadius
        dpP1.X = LegCenter.X
        dpP1.Y = udtMeas.BodyLength / 2
        AddLineBP(dpP0, dpP1)
        CircleMarking(dpP0)
        FilledCircleMarking(dpP1)

        ' TummyLength = (LegCenter.Y - dRadius) - BodyLength / 2. Example: 10.48 - 1.27 - 6 =
        ' 3.21. This sets the strap height later.
        TummyLength = LINELENGTH(dpP0, dpP1)

        'Left Pocket Side
        dpP0.X = LegCenter.X
        dpP0.Y = udtMeas.BodyLength / 2
        dpP1.X = -4
        dpP1.Y = udtMeas.BodyLength / 4
        dpP2.X = -3
        dpP2.Y = 0.0#
        ' The lower side curve uses fixed coordinates (-4 and -3), so it does not scale with the
        ' measurements the way the upper edges do.
        AddArcBP(dpP0, dpP1, dpP2)

        'Left Pocket Bottom
        dpP0.X = 0.0#
        dpP0.Y = udtMeas.BodyLength / 4
        dpP1.X = -2
        dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)

        'Left Pocket Side
        dpP0.X = -3
        dpP0.Y = 0.0#
        dpP1.X = -2
        dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)

        dpP0.X = LegCenter.X + dRadius + 1
        dpP0.Y = udtMeas.BodyLength * 0.67 + 0.5
        gsPieceName = "Tuxedo Jacket"
        ' The label is placed one unit right of the leg circle at fold height plus 0.5.
        DrawText(dpP0, 101)
        'END FRONT CENTER-----------------------------------------------------------------------------------------

        'BEGIN BACK-----------------------------------------------------------------------------------------------
        gActiveCAD.SetLayer(lLayer:=104)
        gActiveCAD.SetColor(lColor:=colUBack)

        dpP0.X = 0.0#
        dpP0.Y = udtMeas.BodyLength
        dpP1.X = -0.25
        dpP1.Y = udtMeas.BodyLength + 0.15
        dpP2.X = -Neck * 2
        dpP2.Y = udtMeas.BodyLength + Neck * 2
        ' P1 is computed from the full neckline with the same 0.25 setting used for Center on the
        ' front. This collar arc, though, runs from center front through dpP1 to P1.
        LocatePtArc(dpP2, dpP1, dpP0, 0.25, P1)
        AddArcBP(dpP0, dpP1, P1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetNumCopiesXData(glEHandle0, 3)

        LocateMidArc(dpP0, dpP1, dpP2, P0)
        RectangleMarking(P0)
        dpGrain0.X = P0.X
        dpGrain0.Y = P0.Y - 0.25
        dpGrain1.X = P0.X
        dpGrain1.Y = P0.Y - udtSetting.CollarWidth
        DrawGrainline(dpGrain0, dpGrain1)

        dpP0.X = -(Neck * 2)
        dpP0.Y = udtMeas.BodyLength + Neck * 2
        ' The outer collar corner is CollarWidth from the neck end toward TopDart, shifted 0.25
        ' right. The collar shape therefore depends on the front's dart position.
        Locate(dpP0, TopDart, udtSetting.CollarWidth, P0)
        P0.X += 0.25
        AddLineBP(P1, P0)

        dpP0.X = -0.25
        dpP0.Y = udtMeas.BodyLength - udtSetting.CollarWidth
        dpP1.X = -0.5
        dpP1.Y = udtMeas.BodyLength + 0.15 - udtSetting.CollarWidth
        ' Inner collar edge: the neckline dropped by CollarWidth and pulled 0.25 left, ending at
        ' the outer corner P0.
        AddArcBP(dpP0, dpP1, P0)

        dpP0.X = 0.0#
        dpP0.Y = udtMeas.BodyLength
        dpP1.X = -0.25
        dpP1.Y = udtMeas.BodyLength - udtSetting.CollarWidth
        ' Closes the collar at center front, from the neck baseline down to the inner edge.
        AddLineBP(dpP0, dpP1)

        dpP0.X = P0.X + 1
        dpP0.Y = P0.Y - 0.25
        gsPieceName = "Collar"
        DrawText(dpP0, 104)

        'END BACK-----------------------------------------------------------------------------------------------

        'BEGIN FRONT SLEEVE-"Front Leg"-------------------------------------------------------------------------
        gActiveCAD.SetLayer(lLayer:=102)
        gActiveCAD.SetColor(lColor:=colUSFront)

        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = 0.0#
        dpP1.Y = udtSetting.LegLength
        ' Leg piece: a rectangle SleeveOpening wide and udtSetting.LegLength tall, with notches at
        ' the midpoints of the sides.
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        LeftNotch(P3)

        dpP0.X = 0.0#
        dpP0.Y = udtSetting.LegLength
        dpP1.X = SleeveOpening
        dpP1.Y = udtSetting.LegLength
        AddLineBP(dpP0, dpP1)
        SmallCircleMarking(dpP0)
        SmallCircleMarking(dpP1)

        dpP0.X = SleeveOpening
        dpP0.Y = udtSetting.LegLength
        dpP1.X = SleeveOpening
        dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        RightNotch(P3)

        dpP0.X = SleeveOpening
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        BottomNotch(P3)
        ' A second notch 0.25 to the right makes a double notch, which sets this edge apart from
        ' the single-notched sides.
        P3.X += 0.25
        BottomNotch(P3)

        dpGrain0.X = SleeveOpening / 2
        dpGrain0.Y = udtSetting.LegLength - 0.5
        dpGrain1.X = SleeveOpening / 2
        dpGrain1.Y = 0.5
        DrawGrainline(dpGrain0, dpGrain1)

        dpP0.X = SleeveOpening / 4
        dpP0.Y = 2
        gsPieceName = "Front Leg"
        DrawText(dpP0, 102)

        'Waist Band
        gActiveCAD.SetLayer(lLayer:=143)
        gActiveCAD.SetColor(lColor:=colStraps)

        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = 0.0#
        dpP1.Y = TummyLength
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetNumCopiesXData(glEHandle0, 3)

        dpP0.X = 0.0#
        dpP0.Y = TummyLength
        ' The strap is a third of BodyCir long (without ease) and TummyLength tall. Example:
        ' BodyCir 16 and TummyLength 3.21 give a 5.33 by 3.21 rectangle.
        dpP1.X = udtMeas.BodyCir / 3
        dpP1.Y = TummyLength
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtMeas.BodyCir / 3
        dpP0.Y = TummyLength
        dpP1.X = udtMeas.BodyCir / 3
        dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)
        FilledCircleMarking(dpP0)
        FilledCircleMarking(dpP1)

        dpP0.X = udtMeas.BodyCir / 3
        dpP0.Y = 0.0#
        dpP1.X = 0.0#
        dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)

        dpGrain0.X = udtMeas.BodyCir / 3 / 2
        ' The grainline top is tied to BodyLength / 4, not to TummyLength.
        dpGrain0.Y = udtMeas.BodyLength / 4 - 0.25
        dpGrain1.X = udtMeas.BodyCir / 3 / 2
        dpGrain1.Y = 0.25
        DrawGrainline(dpGrain0, dpGrain1)

        dpP0.X = 1
        dpP0.Y = udtMeas.BodyLength / 8
        gsPieceName = "Tummy Strap"
        DrawText(dpP0, 143)
        'END FRONT SLEEVE----------------------------------------------------------------------------------------

        'BEGIN SERATED SIDE BACK
        gActiveCAD.SetLayer(lLayer:=106)
        gActiveCAD.SetColor(lColor:=colUSSBack)

        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = 0.0#
        dpP1.Y = 2.0#
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        ' This piece is tagged 1 copy, unlike the 3 used on the other tagged pieces.
        SetNumCopiesXData(glEHandle0, 1)
        LocateMid(dpP0, dpP1, P3)
        SmallCircleMarking(P3)

        dpP0.X = 0.0#
        dpP0.Y = 2.0#
        ' The bow tie strip is NeckCir + 1 long and a fixed 2 tall. NeckCir 8 gives a 9 by 2
        ' strip.
        dpP1.X = udtMeas.NeckCir + 1
        dpP1.Y = 2.0#
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtMeas.NeckCir + 1
        dpP0.Y = 2.0#
        dpP1.X = udtMeas.NeckCir + 1
        dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        SmallCircleMarking(P3)

        dpGrain0.X = (udtMeas.NeckCir + 1) / 2
        dpGrain0.Y = 1.75
        dpGrain1.X = (udtMeas.NeckCir + 1) / 2
        dpGrain1.Y = 0.25
        DrawGrainline(dpGrain0, dpGrain1)

        dpP0.X = udtMeas.NeckCir + 1
        dpP0.Y = 0.0#
        dpP1.X = 0.0#
        dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)

        dpP0.X = 2
        dpP0.Y = 1
        gsPieceName = "Bow Tie"
        DrawText(dpP0, 106)

        'BEGIN SERATED SIDE FRONT----------------------------------------------------------------------------------------
        gActiveCAD.SetLayer(lLayer:=103)
        gActiveCAD.SetColor(lColor:=colUSSFront)

        ' The knot is a fixed 1 by 2 rectangle that does not depend on any measurement.
        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = 0.0#
        dpP1.Y = 2.0#
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0.0#
        dpP0.Y = 2.0#
        dpP1.X = 1.0#
        dpP1.Y = 2.0#
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        SmallCircleMarking(P3)

        dpP0.X = 1.0#
        dpP0.Y = 2.0#
        dpP1.X = 1.0#
        dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)

        dpP0.X = 1.0#
        dpP0.Y = 0.0#
        dpP1.X = 0.0#
        dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        SmallCircleMarking(P3)

        dpGrain0.X = 0.5
        dpGrain0.Y = 1.75
        dpGrain1.X = 0.5
        dpGrain1.Y = 0.25
        DrawGrainline(dpGrain0, dpGrain1)

        dpP0.X = 0.25
        dpP0.Y = 1
        gsPieceName = "Bow Tie Knot"
        DrawText(dpP0, 103)

        'BEGIN LEFT CUFF SIDE BACK----------------------------------------------------------------------------
        gActiveCAD.SetLayer(lLayer:=107)
        gActiveCAD.SetColor(lColor:=colUCBack)

        ' The cuff takes its width from the full SleeveOpening and its height from the collar
        ' width, so it matches the leg opening.
        Dim dCuffWidth As Double = SleeveOpening
        Dim dCuffHeight As Double = udtSetting.CollarWidth

        'Edge
        dpP0.X = 0.0#
        dpP0.Y = dCuffHeight
        dpP1.X = -0.25
        dpP1.Y = dCuffHeight / 2
        dpP2.X = -1
        dpP2.Y = 0.0#
        ' The ends slant 1 outward, so the bottom is 2 wider than the top. Example: dCuffWidth 6.3
        ' gives a bottom running from -1 to 7.3.
        AddLineBP(dpP0, dpP2)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetNumCopiesXData(glEHandle0, 3)
        'Top
        dpP0.X = dCuffWidth
        dpP0.Y = dCuffHeight
        dpP1.X = 0
        dpP1.Y = dCuffHeight
        ' Top edge of the cuff. Circles mark both ends, and a double notch marks the middle as on
        ' the leg piece.
        AddLineBP(dpP0, dpP1)
        SmallCircleMarking(dpP0)
        SmallCircleMarking(dpP1)
        LocateMid(dpP0, dpP1, P3)
        TopNotch(P3)
        P3.X += 0.25
        TopNotch(P3)
        'Grain line
        dpGrain0.X = dCuffWidth / 2
        dpGrain0.Y = dCuffHeight - 0.25
        dpGrain1.X = dCuffWidth / 2
        dpGrain1.Y = 0.25
        DrawGrainline(dpGrain0, dpGrain1)
        'Edge
        dpP0.X = dCuffWidth
        dpP0.Y = dCuffHeight
        dpP1.X = (dCuffWidth + 0.25)
        dpP1.Y = dCuffHeight / 2
        dpP2.X = (dCuffWidth + 1)
        dpP2.Y = 0
        ' The right end mirrors the left, slanting from dCuffWidth out to dCuffWidth + 1. As on
        ' the left, dpP1 is set but the end is drawn straight.
        AddLineBP(dpP0, dpP2)
        'Bottom Left

        dpP0.X = -1
        dpP0.Y = 0.0#
        dpP1.X = dCuffWidth / 2
        dpP1.Y = 0.25
        dpP2.X = dCuffWidth + 1
        dpP2.Y = 0.0#
        ' The bottom runs straight from -1 to dCuffWidth + 1, joining both slanted ends.
        AddLineBP(dpP0, dpP2)

        'Name
        dpP0.X = 0.5
        dpP0.Y = dCuffHeight - 1
        gsPieceName = "French Cuff"
        DrawText(dpP0, 107)

        'END LEFT CUFF SIDE BACK-------------------------------------------------------------------------------

        'Seams---------------------------------------------------------------------------------------------
        If udtSetting.SeamAll > 0 Then AddSeams(143, colStraps, False)
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, False)
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, False)
        If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, False)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, False)
        If udtSetting.SeamAll > 0 Then AddSeams(103, colUSSFront, False)
        If udtSetting.SeamAll > 0 Then AddSeams(106, colUSSBack, False)
        If udtSetting.SeamAll > 0 Then AddSeams(107, colUCBack, False)

        dpP0.X = -4
        dpP0.Y = 0.0#
        ' Each call passes a layer number and an offset point. Layer 101 is never passed, so the
        ' center front stays where it was drawn.
        SeparatePieces(100, dpP0)

        dpP0.X = 12
        dpP0.Y = -2
        SeparatePieces(104, dpP0)

        dpP0.X = 3
        dpP0.Y = 0.0#
        SeparatePieces(102, dpP0)

        dpP0.X = 4
        dpP0.Y = 15
        SeparatePieces(106, dpP0)

        dpP0.X = 3
        dpP0.Y = 7
        SeparatePieces(103, dpP0)


        dpP0.X = 3
        dpP0.Y = -udtMeas.BodyLength / 2
        SeparatePieces(143, dpP0)

        dpP0.X = -dCuffWidth
        dpP0.Y = -udtMeas.BodyLength / 2
        ' The cuff is offset by its own width to the left, so the offset scales with
        ' SleeveOpening.
        SeparatePieces(107, dpP0)


    End Sub
    ' TUXEDO ---------------------------------------------------------------------------------------------------------------------------

    '------------------------------------------------------------------------------------------------------------------
    Friend Sub Cape()
        'BEGIN PATTERN PIECE NAME-------------------------------------------------------------------------------------
        udtSetting.NeckEase = 0.5 + (udtMeas.NeckCir / 16)

        ' Same neck radius formula as Tuxedo. Cape sets no body or leg ease.
        Neck = (udtMeas.NeckCir + udtSetting.NeckEase) / 6.28318530717958
        'END PATTERN PIECE NAME---------------------------------------------------------------------------------------

        'BEGIN FRONT--------------------------------------------------------------------------------------------------

        'Center Front
        gActiveCAD.SetLayer(lLayer:=100)
        gActiveCAD.SetColor(lColor:=colUFront)
        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = 0.0#
        dpP1.Y = udtSetting.Length
        ' Center front runs the full udtSetting.Length, tagged for 3 copies.
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetNumCopiesXData(glEHandle0, 3)
        dpP0.X = -2
        dpP0.Y = 1
        dpP1.X = -2
        dpP1.Y = udtSetting.Length - 1
        DrawGrainline(dpP0, dpP1)

        'Neckline edge
        dpP0.X = 0.0#
        dpP0.Y = udtSetting.Length
        dpP1.X = -0.25
        dpP1.Y = udtSetting.Length
        dpP2.X = -(Neck + 1)
        dpP2.Y = udtSetting.Length + Neck
        AddArcBP(dpP0, dpP1, dpP2)
        ' CollarLength is the neckline arc from center front to (-(Neck + 1), Length + Neck). It
        ' sizes the whole collar piece below.
        CollarLength = LENGTHOFARC(dpP0, dpP1, dpP2)
        CircleMarking(dpP0)


        dpP0.X = -(Neck + 1)
        dpP0.Y = udtSetting.Length + Neck
        dpP1.X = -(udtSetting.Length + (Neck + 1))
        dpP1.Y = udtSetting.Length - Neck
        ' The outer edge runs diagonally from the neck end out to -(Length + Neck + 1) at height
        ' Length - Neck. Example: Length 10 and Neck 1.43 give an end at (-12.43, 8.57).
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P0)
        FilledCircleMarking(P0)


        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = -0.25
        dpP1.Y = 0.0#
        dpP2.X = -(udtSetting.Length + (Neck + 1))
        dpP2.Y = udtSetting.Length - Neck
        ' The hem arc joins the bottom of center front to the far end of the outer edge, closing
        ' the cape outline.
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -(udtSetting.Length / 2)
        dpP0.Y = udtSetting.Length / 2
        gsPieceName = "Cape" : DrawStyleText(dpP0, 100)
        'END FRONT--------------------------------------------------------------------------------------------------

        'BEGIN COLLAR
        gActiveCAD.SetLayer(lLayer:=104)
        gActiveCAD.SetColor(lColor:=colUBack)
        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = 0.0#
        dpP1.Y = udtSetting.CollarWidth
        ' The collar band starts as a CollarWidth-tall strip CollarLength long. Its left end has a
        ' notch at mid-height.
        AddLineBP(dpP0, dpP1)
        dpP1.X = 0.0#
        dpP1.Y = udtSetting.CollarWidth / 2
        LeftNotch(dpP1)

        dpP0.X = 0.0#
        dpP0.Y = udtSetting.CollarWidth
        dpP1.X = CollarLength
        dpP1.Y = udtSetting.CollarWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = CollarLength
        dpP0.Y = 0.0#
        dpP1.X = 0.0#
        dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)
        CircleMarking(dpP0)

        dpP0.X = CollarLength * 6
        dpP0.Y = udtSetting.CollarWidth * 0.67
        dpP1.X = CollarLength * 6
        dpP1.Y = udtSetting.CollarWidth * 0.33
        ' The tie tail ends at six collar lengths and spans the middle third of the width (0.33 to
        ' 0.67). Example: CollarLength 2.2 puts the end at 13.2.
        AddLineBP(dpP0, dpP1)

        dpP0.X = CollarLength * 6
        dpP0.Y = udtSetting.CollarWidth * 0.67
        dpP1.X = CollarLength * 2
        dpP1.Y = udtSetting.CollarWidth * 0.67
        AddLineBP(dpP0, dpP1)

        dpP0.X = CollarLength
        dpP0.Y = udtSetting.CollarWidth
        dpP1.X = CollarLength * 2
        dpP1.Y = udtSetting.CollarWidth * 0.67
        ' Taper lines join the band's full-width corners at CollarLength to the narrow tail at
        ' twice CollarLength, keeping the outline continuous.
        AddLineBP(dpP0, dpP1)

        dpP0.X = CollarLength * 6
        dpP0.Y = udtSetting.CollarWidth * 0.33
        dpP1.X = CollarLength * 2
        dpP1.Y = udtSetting.CollarWidth * 0.33
        AddLineBP(dpP0, dpP1)

        dpP0.X = CollarLength
        dpP0.Y = 0.0#
        dpP1.X = CollarLength * 2
        dpP1.Y = udtSetting.CollarWidth * 0.33
        AddLineBP(dpP0, dpP1)

        dpP0.X = CollarLength / 2
        dpP0.Y = 1
        gsPieceName = "Collar and Tie"
        ' The label goes at half the band length, one unit up.
        DrawText(dpP0, 104)
        'END COLLAR-----------------------------------------------------------------------------------------------

        'Seams---------------------------------------------------------------------------------------------
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, False)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, False)

        'Separate 
        dpP0.X = -(CollarLength * 5)
        dpP0.Y = -5.0#
        ' The collar is moved left by five collar lengths and down 5, scaling with the neck. The
        ' cape layer is not moved.
        SeparatePieces(104, dpP0)

    End Sub
    ' Cape ---------------------------------------------------------------------------------------------------------------------------
End Module
