' Draws two pet garment patterns, a sundress and a sailor dress, as separate pieces on numbered
' CAD layers. Both routines reuse shared point variables (dpP0, dpP1, dpP2, P0 and others) as
' scratch coordinates, resetting them before each drawing call, and read sizes from udtMeas and
' options from udtSetting. Each piece is drawn after its SetLayer and SetColor calls, and later
' calls refer to pieces only by those layer numbers. After all pieces are drawn, AddSeams runs per
' layer when SeamAll is positive, then SeparatePieces offsets some layers. SailorDress also
' computes shared values (Neck, LegCenter, TopDart, SleeveOpening) that its later pieces depend
' on.
Option Strict Off
Option Explicit On
Partial Module PetClothing
    '----------------------Local Variables-----------------------
    '----------------------Dart Info Local Variables-----------------------

    '================================================================

    Friend Sub Sundress()

        ' Layer and colour are set before any geometry, so every entity until the next SetLayer
        ' belongs to the top piece on layer 100; AddSeams(100, ...) and SeparatePieces(100, ...)
        ' later select it by that number.
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        '----------------------Sundress Top Layer 100-----------------------
        dpP0.X = 0
        ' The top is a third of BodyLength tall and (BodyCir + 1) / 2 wide; for example,
        ' BodyLength 18 and BodyCir 20 give a 6 by 10.5 rectangle.
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtMeas.BodyLength / 3
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtMeas.BodyLength / 3
        dpP1.X = (udtMeas.BodyCir + 1) / 2
        dpP1.Y = udtMeas.BodyLength / 3
        Call AddLineBP(dpP0, dpP1)

        ' The two circle markings sit BodyCir / 8 in from each end of the top edge; with BodyCir
        ' 20 they fall at X = 2.5 and X = 8.
        dpP0.X = udtMeas.BodyCir / 8
        dpP0.Y = udtMeas.BodyLength / 3
        dpP1.X = (udtMeas.BodyCir + 1) / 2 - udtMeas.BodyCir / 8
        dpP1.Y = udtMeas.BodyLength / 3
        Call CircleMarking(dpP0)
        Call CircleMarking(dpP1)

        dpP0.X = (udtMeas.BodyCir + 1) / 2
        dpP0.Y = udtMeas.BodyLength / 3
        dpP1.X = (udtMeas.BodyCir + 1) / 2
        dpP1.Y = 0
        ' The right edge of the half width is drawn as the centre fold, and the next three lines
        ' add a 3-unit strip beyond it, from X = 10.5 to 13.5 in the example.
        Call DrawCF(dpP0, dpP1)

        dpP0.X = (udtMeas.BodyCir + 1) / 2
        dpP0.Y = 0
        dpP1.X = (udtMeas.BodyCir + 1) / 2 + 3
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = (udtMeas.BodyCir + 1) / 2 + 3
        dpP0.Y = udtMeas.BodyLength / 3
        dpP1.X = (udtMeas.BodyCir + 1) / 2
        dpP1.Y = udtMeas.BodyLength / 3
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = (udtMeas.BodyCir + 1) / 2 + 3
        dpP0.Y = udtMeas.BodyLength / 3
        dpP1.X = (udtMeas.BodyCir + 1) / 2 + 3
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        ' The strip's marking line runs 1 unit past the fold, matching the X = 1 marking on the
        ' skirt strip.
        dpP0.X = (udtMeas.BodyCir + 1) / 2 + 1
        dpP0.Y = udtMeas.BodyLength / 3
        dpP1.X = (udtMeas.BodyCir + 1) / 2 + 1
        dpP1.Y = 0
        Call DrawMarkings(dpP0, dpP1)

        dpP0.X = (udtMeas.BodyCir + 1) / 2
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        ' dpP0 still holds the bottom-right corner from the previous line, so the filled rectangle
        ' marks the fold end of the bottom edge, not the origin.
        Call FilledRectangleMarking(dpP0)

        dpP0.X = 2
        dpP0.Y = 1
        gsPieceName = "Sundress Top"
        Call DrawStyleText(dpP0, 100)

        '----------------------Sundress Skirt Layer 104-----------------------
        gActiveCAD.SetLayer(-1, 104)
        ' The skirt height is Length minus the top's height, so top and skirt together span
        ' Length; Length 24 with BodyLength 18 gives 24 - 6 = 18.
        gActiveCAD.SetColor(-1, colUBack)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtSetting.Length - udtMeas.BodyLength / 3
        Call DrawCF(dpP0, dpP1)
        Call FilledRectangleMarking(dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 3
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 3
        dpP0.Y = udtSetting.Length - udtMeas.BodyLength / 3
        dpP1.X = 0
        dpP1.Y = udtSetting.Length - udtMeas.BodyLength / 3
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 3
        dpP0.Y = udtSetting.Length - udtMeas.BodyLength / 3
        dpP1.X = 3
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 1
        dpP0.Y = udtSetting.Length - udtMeas.BodyLength / 3
        dpP1.X = 1
        dpP1.Y = 0
        Call DrawMarkings(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtSetting.Length - udtMeas.BodyLength / 3
        dpP1.X = -0.25
        dpP1.Y = udtSetting.Length - udtMeas.BodyLength / 3
        ' Both skirt arcs end at the same far point, X = -(BodyCir / 2 * 2.5) and 2 units above
        ' the skirt height, so the hem and waist curves meet and close the piece; BodyCir 20 puts
        ' it at X = -25.
        dpP2.X = -(udtMeas.BodyCir / 2 * 2.5)
        dpP2.Y = udtSetting.Length - udtMeas.BodyLength / 3 + 2
        Call AddArcBP(dpP0, dpP1, dpP2)
        Call FilledCircleMarking(dpP2)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -0.25
        dpP1.Y = 0
        dpP2.X = -(udtMeas.BodyCir / 2 * 2.5)
        dpP2.Y = udtSetting.Length - udtMeas.BodyLength / 3 + 2
        Call AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -6
        dpP0.Y = (udtSetting.Length - udtMeas.BodyLength / 3) / 2
        gsPieceName = "Sundress Skirt"
        Call DrawText(dpP0, 104)

        '----------------------Sundress Straps Layer 143-----------------------
        gActiveCAD.SetLayer(-1, 143)
        ' The strap is a 2-unit-tall strip (BodyCir / 2 + 1) long, with the fold at its right end.
        gActiveCAD.SetColor(-1, colStraps)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 2
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 2
        dpP1.X = udtMeas.BodyCir / 2 + 1
        dpP1.Y = 2
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = udtMeas.BodyCir / 2 + 1
        dpP0.Y = 2 + udtSetting.SeamAll
        dpP1.X = udtMeas.BodyCir / 2 + 1
        dpP1.Y = -udtSetting.SeamAll
        ' The fold line runs SeamAll past both the top and bottom edges so it spans the seam
        ' allowance. Its handle is taken from the last entity and tagged as the mirror line.
        Call DrawCF(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        Call SetMirrorLineXData(glEHandle0)

        dpP0.X = udtMeas.BodyCir / 2 + 1
        dpP0.Y = 1
        Call CircleMarking(dpP0)

        dpP0.X = udtMeas.BodyCir / 2 + 0.75
        dpP0.Y = 0.25
        Call DrawFoldlineText(143, dpP0, 90)

        dpP0.X = udtMeas.BodyCir / 2 + 1
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        ' The bottom edge is the last entity added, so Last returns its handle for the copy-count
        ' tag.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        Call SetNumCopiesXData(glEHandle0, 1)

        dpP0.X = 2
        dpP0.Y = 1
        gsPieceName = "Sundress Straps"
        Call DrawText(dpP0, 143)
        ' Seams are added only when SeamAll is positive, one layer at a time, after all three
        ' pieces exist. Only the top and straps are then offset; the skirt stays where it was
        ' drawn.
        If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, False)
        If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, False)
        If udtSetting.SeamAll > 0 Then Call AddSeams(143, colStraps, False)
        dpP0.X = 5
        dpP0.Y = 3
        Call SeparatePieces(100, dpP0)
        dpP0.X = 5
        dpP0.Y = -3
        Call SeparatePieces(143, dpP0)

    End Sub

    ''' <summary>
    ''' Builds the sailor dress bodice, collar, pleated skirt and sleeve. The bodice must be drawn
    ''' first because its dart and leg-opening results feed the collar and sleeve.
    ''' </summary>
    Friend Sub SailorDress()
        '----------------------Local Variables-----------------------
        Dim PleatWidth As Double = 0.0#
        ' Pleat1 to Pleat3 hold the waist-edge end of each skirt pleat.
        Dim Pleat1 As New modStructures.Point2d
        Dim Pleat2 As New modStructures.Point2d
        Dim Pleat3 As New modStructures.Point2d
        '----------------------Local Constants-----------------------
        Const Leg0 As Double = 0.0#

        '----------------------Body Front Layer 100/RED-----------------------
        udtSetting.CirEase = 1 + udtMeas.BodyCir / 16
        ' These lines overwrite the ease settings in udtSetting, so the new values outlast this
        ' call. With BodyCir 20 and NeckCir 12, CirEase is 2.25 and NeckEase is 1.75.
        udtSetting.NeckEase = 1 + udtMeas.NeckCir / 16
        udtSetting.LegEase = 1 + udtMeas.BodyCir / 16
        ' Neck and dRadius are radii of circles whose circumference is the eased neck and FLegCir
        ' + 2. NeckCir 12 gives Neck ≈ 13.75 / 6.283 ≈ 2.19, and FLegCir 8 gives dRadius ≈ 1.59.
        Neck = (udtMeas.NeckCir + udtSetting.NeckEase) / 6.28318530717958
        dDartWidth = 0.25 + udtMeas.NeckCir / 16
        dRadius = (udtMeas.FLegCir + 2) / 6.28318530717958
        ' The leg circle sits dRadius inside a point that is LegSpan / 2 from the eased side;
        ' BodyCir 20 and LegSpan 6 give -(11.125 - 3) + 1.59 ≈ -6.53. Its Y is dRadius + 0.25
        ' below the neck edge.
        LegCenter.X = -(((udtMeas.BodyCir + udtSetting.CirEase) / 2) - udtMeas.LegSpan / 2) + dRadius
        LegCenter.Y = udtSetting.Length - (dRadius) - 0.25
        ' Each pleat is one third of a quarter of BodyCir + 1; BodyCir 20 gives 1.75.
        PleatWidth = (udtMeas.BodyCir + 1) / 4 / 3

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' The bodice spans Length / 2 to Length and extends toward negative X from the centre fold
        ' at X = 0, with a 3-unit strip on the positive side.
        dpP0.X = 0
        dpP0.Y = udtSetting.Length / 2
        dpP1.X = 0
        dpP1.Y = udtSetting.Length
        Call DrawCF(dpP0, dpP1)

        dpP0.X = 3
        dpP0.Y = udtSetting.Length / 2
        dpP1.X = 3
        dpP1.Y = udtSetting.Length
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 3
        dpP0.Y = udtSetting.Length / 2
        dpP1.X = 0
        dpP1.Y = udtSetting.Length / 2
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 3
        dpP0.Y = udtSetting.Length
        dpP1.X = 0
        dpP1.Y = udtSetting.Length
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 1
        dpP0.Y = udtSetting.Length / 2
        dpP1.X = 1
        dpP1.Y = udtSetting.Length
        Call DrawMarkings(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtSetting.Length
        dpP1.X = -0.25
        dpP1.Y = udtSetting.Length + 0.15
        dpP2.X = -(Neck * 2)
        dpP2.Y = udtSetting.Length + Neck * 2
        Call AddArcBP(dpP0, dpP1, dpP2)
        ' NeckLength keeps the neckline arc length, and the arc midpoint gets a rectangle marking.
        NeckLength = LENGTHOFARC(dpP0, dpP1, dpP2)
        Call LocateMidArc(dpP0, dpP1, dpP2, P0)
        Call RectangleMarking(P0)

        ' BotDart lies on the eased side edge, half a dart width below Length. LegLength is its
        ' distance to the leg circle, and Locate moves that far toward LegCenter to give DartPt.
        BotDart.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        BotDart.Y = udtSetting.Length - dDartWidth / 2
        LegLength = (LINELENGTH(LegCenter, BotDart) - dRadius)
        Call Locate(BotDart, LegCenter, LegLength, DartPt)

        dpP0.X = -(Neck * 2)
        dpP0.Y = udtSetting.Length + Neck * 2
        dpP1.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        dpP1.Y = udtSetting.Length
        ' TopDart is first placed half a dart width from the side corner toward the neck point. It
        ' is then recomputed at distance LegLength from DartPt, so both dart legs have the same
        ' length.
        Call Locate(dpP1, dpP0, dDartWidth / 2, TopDart)
        Call Locate(DartPt, TopDart, LegLength, TopDart)

        dpP0.X = -(Neck * 2)
        dpP0.Y = udtSetting.Length + Neck * 2
        Call AddLineBP(dpP0, TopDart)

        ' The side seam starts below the dart, at BotDart's height, and runs down to the waist at
        ' Length / 2.
        dpP0.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        dpP0.Y = udtSetting.Length - dDartWidth / 2
        dpP1.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        dpP1.Y = udtSetting.Length / 2
        Call AddLineBP(dpP0, dpP1)

        ' The first waist line reaches the un-eased half width, and its midpoint gets the circle
        ' marking. BodyCir 20 puts the marking at X = -5.25, while the second line runs to the
        ' eased side at X = -11.125.
        dpP0.X = 0
        dpP0.Y = udtSetting.Length / 2
        dpP1.X = -(udtMeas.BodyCir + 1) / 2
        dpP1.Y = udtSetting.Length / 2
        Call AddLineBP(dpP0, dpP1)
        Call LocateMid(dpP0, dpP1, P0)
        Call CircleMarking(P0)
        dpP0.X = 0
        dpP0.Y = udtSetting.Length / 2
        dpP1.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        dpP1.Y = udtSetting.Length / 2
        Call AddLineBP(dpP0, dpP1)
        Call FilledRectangleMarking(dpP0)

        ' Each arc starts at the rightmost point of the leg circle and ends where the circle meets
        ' the ray toward a dart end (P3 for TopDart, P4 for BotDart). The two arc lengths are
        ' kept.
        dpP0.X = LegCenter.X + dRadius
        dpP0.Y = LegCenter.Y
        dpP1.X = LegCenter.X
        dpP1.Y = LegCenter.Y + dRadius
        Call Locate(LegCenter, TopDart, dRadius, P3)
        Call DrawArcMarkings(dpP0, dpP1, P3)
        LegLength1 = LENGTHOFARC(dpP0, dpP1, P3)

        dpP0.X = LegCenter.X + dRadius
        dpP0.Y = LegCenter.Y
        dpP1.X = LegCenter.X
        dpP1.Y = LegCenter.Y - dRadius
        Call Locate(LegCenter, BotDart, dRadius, P4)
        Call DrawArcMarkings(dpP0, dpP1, P4)
        LegLength2 = LENGTHOFARC(dpP0, dpP1, P4)

        ' The dart legs and true dart end are drawn only after P3 and P4 exist, since the legs run
        ' from those points.
        Call DrawDartLeg(P3, TopDart)
        Call DrawDartLeg(P4, BotDart)
        Call TrueDartEnd(TopDart, BotDart, LegCenter)
        Call SmallCircleMarking(P3)
        Call SmallCircleMarking(P4)

        ' SleeveOpening is the total marked leg-opening arc length, and it later sets the sleeve
        ' width.
        SleeveOpening = LegLength1 + LegLength2

        ' The circle passes through a point dRadius - SeamAll from LegCenter, so its radius is
        ' smaller than the leg circle by SeamAll.
        dpP1.X = LegCenter.X - dRadius + udtSetting.SeamAll
        dpP1.Y = LegCenter.Y
        Call AddCircleBP(LegCenter, dpP1)
        dpP0.X = -(udtSetting.Width / 4)
        dpP0.Y = udtSetting.Length - udtSetting.Length / 3
        gsPieceName = "Sailor Dress"
        Call DrawStyleText(dpP0, 100)

        '----------------------Collar Layer 104/MAGENTA-----------------------
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        dpP0.X = 0
        dpP0.Y = udtSetting.Length
        dpP1.X = -0.25
        dpP1.Y = udtSetting.Length + 0.15
        dpP2.X = -(Neck * 2)
        dpP2.Y = udtSetting.Length + Neck * 2
        ' The collar neckline reuses the bodice neck arc but stops at P1, 0.25 along the arc from
        ' its far end.
        Call LocatePtArc(dpP2, dpP1, dpP0, 0.25, P1)
        Call AddArcBP(dpP0, dpP1, P1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        ' The neckline arc is tagged with a copy count of 3 while its handle is still the last
        ' entity.
        Call SetNumCopiesXData(glEHandle0, 3)
        Call LocateMidArc(dpP0, dpP1, dpP2, P0)
        Call RectangleMarking(P0)
        dpGrain0.X = P0.X
        dpGrain0.Y = P0.Y - 0.25
        dpGrain1.X = P0.X
        dpGrain1.Y = P0.Y - udtSetting.CollarWidth
        Call DrawGrainline(dpGrain0, dpGrain1)

        dpP0.X = -(Neck * 2)
        dpP0.Y = udtSetting.Length + Neck * 2
        ' P0 is first located halfway across CollarWidth toward TopDart, then recomputed by LinePt
        ' with a 20-degree angle. That final P0 is the outer corner shared by the edge from P1 and
        ' the arc drawn below.
        Call Locate(dpP0, TopDart, udtSetting.CollarWidth / 2, P0)
        Call LinePt(dpP0, P0, udtSetting.CollarWidth / 2, DEG2RAD(20), P0)
        Call AddLineBP(P1, P0)

        ' The inner collar edge lies CollarWidth below Length and runs from the fold to 1 unit
        ' short of 2 * Neck, then rises half a collar width before curving to P0.
        dpP0.X = 0
        dpP0.Y = udtSetting.Length - udtSetting.CollarWidth
        dpP1.X = -(Neck * 2 - 1)
        dpP1.Y = udtSetting.Length - udtSetting.CollarWidth
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = -(Neck * 2 - 1)
        dpP0.Y = udtSetting.Length - udtSetting.CollarWidth / 2
        dpP1.X = -(Neck * 2 - 1)
        dpP1.Y = udtSetting.Length - udtSetting.CollarWidth
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = -(Neck * 2 - 1)
        dpP0.Y = udtSetting.Length - udtSetting.CollarWidth / 2
        dpP1.X = -(Neck * 2 - 1)
        dpP1.Y = udtSetting.Length - udtSetting.CollarWidth / 2 + 0.25
        Call AddArcBP(dpP0, dpP1, P0)
        dpP0.X = 0
        dpP0.Y = udtSetting.Length
        dpP1.X = 0
        dpP1.Y = udtSetting.Length - udtSetting.CollarWidth
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = -Neck
        dpP0.Y = udtSetting.Length - udtSetting.CollarWidth / 2
        gsPieceName = "Collar"
        Call DrawText(dpP0, 104)

        '----------------------Skirt Front Layer 101/GREEN-----------------------
        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)

        ' The skirt has the same height as the sundress skirt, Length minus a third of BodyLength,
        ' and the same 3-unit strip with a marking at X = 1.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtSetting.Length - udtMeas.BodyLength / 3
        Call DrawCF(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 3
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 3
        dpP0.Y = udtSetting.Length - udtMeas.BodyLength / 3
        dpP1.X = 0
        dpP1.Y = udtSetting.Length - udtMeas.BodyLength / 3
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 3
        dpP0.Y = udtSetting.Length - udtMeas.BodyLength / 3
        dpP1.X = 3
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 1
        dpP0.Y = udtSetting.Length - udtMeas.BodyLength / 3
        dpP1.X = 1
        dpP1.Y = 0
        Call DrawMarkings(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtSetting.Length - udtMeas.BodyLength / 3
        ' ((BodyCir + 1) * 2) / 4 equals (BodyCir + 1) / 2, so BodyCir 20 makes the waist 10.5
        ' wide.
        dpP1.X = -(((udtMeas.BodyCir + 1) * 2) / 4)
        dpP1.Y = udtSetting.Length - udtMeas.BodyLength / 3
        Call AddLineBP(dpP0, dpP1)
        Call FilledRectangleMarking(dpP0)

        ' LegLength is reused here as the skirt width, overwriting the bodice dart-leg value.
        ' Pleats are centred at 25%, 50% and 75% of it; with width 10.5 they fall at X = -2.625,
        ' -5.25 and -7.875.
        LegLength = ((udtMeas.BodyCir + 1) * 2) / 4
        Pleat1.X = -(LegLength * 0.25)
        Pleat1.Y = udtSetting.Length - udtMeas.BodyLength / 3
        dpP0.X = Pleat1.X
        dpP0.Y = Leg0
        Call DrawMarkings(Pleat1, dpP0)
        dpP0.X = Pleat1.X + PleatWidth / 2
        dpP0.Y = Pleat1.Y
        dpP1.X = Pleat1.X + PleatWidth / 2
        dpP1.Y = Leg0
        ' Each pleat has its centre marking plus two pleat lines at PleatWidth / 2 on either side
        ' (±0.875 for BodyCir 20), all running from the waist down to Leg0.
        Call DrawPleatCenter(dpP0, dpP1)
        dpP0.X = Pleat1.X - PleatWidth / 2
        dpP0.Y = Pleat1.Y
        dpP1.X = Pleat1.X - PleatWidth / 2
        dpP1.Y = Leg0
        Call DrawPleatCenter(dpP0, dpP1)

        Pleat2.X = -(LegLength * 0.5)
        Pleat2.Y = udtSetting.Length - udtMeas.BodyLength / 3
        dpP0.X = Pleat2.X
        dpP0.Y = Leg0
        Call DrawMarkings(Pleat2, dpP0)
        dpP0.X = Pleat2.X + PleatWidth / 2
        dpP0.Y = Pleat2.Y
        dpP1.X = Pleat2.X + PleatWidth / 2
        dpP1.Y = Leg0
        Call DrawPleatCenter(dpP0, dpP1)
        dpP0.X = Pleat2.X - PleatWidth / 2
        dpP0.Y = Pleat2.Y
        dpP1.X = Pleat2.X - PleatWidth / 2
        dpP1.Y = Leg0
        Call DrawPleatCenter(dpP0, dpP1)

        Pleat3.X = -(LegLength * 0.75)
        Pleat3.Y = udtSetting.Length - udtMeas.BodyLength / 3
        dpP0.X = Pleat3.X
        dpP0.Y = Leg0
        Call DrawMarkings(Pleat3, dpP0)
        dpP0.X = Pleat3.X + PleatWidth / 2
        dpP0.Y = Pleat3.Y
        dpP1.X = Pleat3.X + PleatWidth / 2
        dpP1.Y = Leg0
        Call DrawPleatCenter(dpP0, dpP1)
        dpP0.X = Pleat3.X - PleatWidth / 2
        dpP0.Y = Pleat3.Y
        dpP1.X = Pleat3.X - PleatWidth / 2
        dpP1.Y = Leg0
        Call DrawPleatCenter(dpP0, dpP1)

        dpP0.X = -(((udtMeas.BodyCir + 1) * 2) / 4)
        dpP0.Y = udtSetting.Length - udtMeas.BodyLength / 3
        dpP1.X = -(((udtMeas.BodyCir + 1) * 2) / 4)
        dpP1.Y = Leg0
        Call AddLineBP(dpP0, dpP1)
        Call CircleMarking(dpP0)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -(((udtMeas.BodyCir + 1) * 2) / 4)
        dpP1.Y = Leg0
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = -3
        dpP0.Y = (udtSetting.Length - udtMeas.BodyLength / 3) / 2
        gsPieceName = "Sailor Skirt"
        Call DrawText(dpP0, 101)

        '----------------------Sleeve Front Layer 102/BLUE-----------------------
        gActiveCAD.SetLayer(-1, 102)
        ' The sleeve is a rectangle SleeveOpening wide and udtSetting.LegLength tall, so it
        ' depends on the bodice arcs measured above. Each side edge gets a notch at its midpoint.
        gActiveCAD.SetColor(-1, colUSFront)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtSetting.LegLength
        Call AddLineBP(dpP0, dpP1)
        Call LocateMid(dpP0, dpP1, P0)
        Call LeftNotch(P0)

        dpP0.X = 0
        dpP0.Y = udtSetting.LegLength
        dpP1.X = SleeveOpening
        dpP1.Y = udtSetting.LegLength
        Call AddLineBP(dpP0, dpP1)
        Call SmallCircleMarking(dpP0)
        Call SmallCircleMarking(dpP1)

        dpP0.X = SleeveOpening
        dpP0.Y = udtSetting.LegLength
        dpP1.X = SleeveOpening
        dpP1.Y = Leg0
        Call AddLineBP(dpP0, dpP1)
        Call LocateMid(dpP0, dpP1, P0)
        Call RightNotch(P0)

        dpP0.X = SleeveOpening
        dpP0.Y = Leg0
        dpP1.X = Leg0
        dpP1.Y = Leg0
        Call AddLineBP(dpP0, dpP1)

        dpGrain0.X = SleeveOpening / 2
        dpGrain0.Y = udtSetting.LegLength - 0.5
        dpGrain1.X = SleeveOpening / 2
        dpGrain1.Y = Leg0 + 0.5
        Call DrawGrainline(dpGrain0, dpGrain1)

        dpP0.X = SleeveOpening / 2
        dpP0.Y = 2
        gsPieceName = "Front Leg"
        Call DrawText(dpP0, 102)

        ' Only the skirt layer passes True to AddSeams. Skirt, collar and sleeve are offset
        ' afterwards, while the bodice on layer 100 stays in place.
        If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, False)
        If udtSetting.SeamAll > 0 Then Call AddSeams(101, colUCFront, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, False)
        If udtSetting.SeamAll > 0 Then Call AddSeams(102, colUSFront, False)

        dpP0.X = 0
        dpP0.Y = -4
        Call SeparatePieces(101, dpP0)
        dpP0.X = 10
        dpP0.Y = 0
        Call SeparatePieces(104, dpP0)
        dpP0.X = 5
        dpP0.Y = -4
        Call SeparatePieces(102, dpP0)

    End Sub


End Module
