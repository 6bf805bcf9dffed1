' Drafts a pet evening coat pattern from the stored measurements by drawing five pieces onto their
' own CAD layers: body (100), neck strap (101), collar (104), tummy strap (143) and ruffle (102).
' Every piece is built from the same shared point variables, so each point must be set just before
' the call that uses it. The body section must run first because it fills ArcLength, the three
' LegLength parts and the neck curve points that the neck strap, collar and ruffle reuse. Seams
' are added last, and then the pieces other than the body are given their own placement points.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Module PetClothing


    Friend Sub EveningCoat()

        Dim ArcLength As Double = 0

        ' Neck ease grows with the neck, and Neck is the radius of a circle whose circumference is
        ' the eased neck: for NeckCir 16, ease is 1/4 + 1 = 1.25 and Neck is 17.25 / 2π ≈ 2.75.
        udtSetting.NeckEase = 1 / 4 + udtMeas.NeckCir / 16
        Neck = (udtMeas.NeckCir + udtSetting.NeckEase) / 6.28318530717958
        FinLength = udtMeas.BodyLength

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        ' Body piece: x = 0 is the center line from y = 0 up to BodyLength, and the piece extends
        ' into negative x.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtMeas.BodyLength
        AddLineBP(dpP0, dpP1) 'straight line from center of back to center ear
        ' Takes the handle of the entity just added so the copy count lands on the center line;
        ' this must stay directly after the AddLineBP call.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        Call SetNumCopiesXData(glEHandle0, 3)

        dpP0.X = -2
        dpP0.Y = 1
        dpP1.X = -2
        dpP1.Y = udtMeas.BodyLength - 1
        Call DrawGrainline(dpP0, dpP1)

        ' Two X marks are placed on the center line, 1 and 3 units below its top.
        dpP0.X = 0
        dpP0.Y = udtMeas.BodyLength - 1
        Call XMarking(dpP0)
        dpP0.X = 0
        dpP0.Y = udtMeas.BodyLength - 3
        Call XMarking(dpP0)

        dpP0.X = 0
        dpP0.Y = udtMeas.BodyLength
        dpP1.X = -0.25
        dpP1.Y = udtMeas.BodyLength
        dpP2.X = -(Neck * 2)
        dpP2.Y = udtMeas.BodyLength + (Neck * 2)
        ' The whole neck curve runs from the top of the center line toward (-2·Neck, BodyLength +
        ' 2·Neck). Only the part up to dpMidNeck is drawn on the body; the rest goes on the neck
        ' strap, which uses dpMidNeck1 as its middle point.
        Call LocateMidArc(dpP0, dpP1, dpP2, dpMidNeck)
        Call LocatePtArc(dpP2, dpP1, dpP0, 1 / 4, dpMidNeck1)
        Call AddArcBP(dpP0, dpP1, dpMidNeck)
        ' ArcLength is the length of the whole curve, not only the half drawn here, and the collar
        ' width is later set to twice this value.
        ArcLength = LENGTHOFARC(dpP0, dpP1, dpP2)
        Call FilledRectangleMarking(dpMidNeck)
        dpP0.X = -(Neck + 1 + udtMeas.NeckCir / 4)
        dpP0.Y = udtMeas.BodyLength + Neck - 2
        ' The neck strap draws this same segment from the side neck point to dpMidNeck, so the
        ' circle markings at its midpoint match on both pieces.
        Call AddLineBP(dpP0, dpMidNeck)
        Call LocateMid(dpP0, dpMidNeck, P0)
        Call CircleMarking(P0)
        dpP0.X = -(Neck + 1 + udtMeas.NeckCir / 4)
        dpP0.Y = udtMeas.BodyLength + Neck - 2
        dpP1.X = -(Neck + 1 + udtMeas.NeckCir / 4)
        dpP1.Y = 2
        Call AddLineBP(dpP0, dpP1)
        ' The side edge, which runs down to y = 2, is the first of three lengths summed into
        ' LegLength for the ruffle.
        LegLength1 = LINELENGTH(dpP0, dpP1)
        ' Filled circles go along the side edge: the first at a third of the front leg
        ' circumference plus 3/4, the second a quarter of the body length further on.
        Call Locate(dpP0, dpP1, udtMeas.FLegCir / 3 + 3 / 4, P0)
        Call Locate(dpP0, dpP1, udtMeas.FLegCir / 3 + 3 / 4 + udtMeas.BodyLength / 4, P1)
        Call FilledCircleMarking(P0)
        Call FilledCircleMarking(P1)

        dpP0.X = -(Neck + 1 + udtMeas.NeckCir / 4)
        dpP0.Y = 2
        dpP1.X = -(udtMeas.BodyCir / 3 - 7 / 4)
        dpP1.Y = 0
        dpP2.X = -(udtMeas.BodyCir / 3 - 2)
        dpP2.Y = 0
        ' A curved corner joins the side edge to the bottom edge, and its length is the second
        ' ruffle part.
        Call AddArcBP(dpP0, dpP1, dpP2)
        LegLength2 = LENGTHOFARC(dpP0, dpP1, dpP2)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -(udtMeas.BodyCir / 3 - 2)
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        ' The bottom edge from the center line out to the corner is the third ruffle part.
        LegLength3 = LINELENGTH(dpP0, dpP1)

        dpP0.X = -(udtMeas.BodyCir / 4)
        dpP0.Y = udtMeas.BodyLength / 2
        ' gsPieceName must be set before each text call, because that is the label the call
        ' writes.
        gsPieceName = "Evening Coat Body"
        Call DrawStyleText(dpP0, 100)


        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)

        dpP0.X = -(Neck * 2)
        dpP0.Y = udtMeas.BodyLength + (Neck * 2)
        ' Neck strap: the outer part of the neck curve, from its far end through dpMidNeck1 to the
        ' midpoint where the body's part stops.
        Call AddArcBP(dpP0, dpMidNeck1, dpMidNeck)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        Call SetNumCopiesXData(glEHandle0, 3)

        Call FilledRectangleMarking(dpMidNeck)
        dpP0.X = -(Neck * 2)
        dpP0.Y = udtMeas.BodyLength + (Neck * 2)
        ' A band NeckCir/4 wide and 1 unit high sits on top of the curve's far end, and the three
        ' lines below close it.
        dpP1.X = -(Neck * 2 + udtMeas.NeckCir / 4)
        dpP1.Y = udtMeas.BodyLength + (Neck * 2)
        Call DrawMarkings(dpP0, dpP1)
        Call RectangleMarking(dpP1)

        dpGrain0.X = -((Neck * 2) + udtMeas.NeckCir / 8)
        dpGrain0.Y = udtMeas.BodyLength + (Neck * 2) - (1 / 2)
        dpGrain1.X = -((Neck * 2) + udtMeas.NeckCir / 8)
        dpGrain1.Y = udtMeas.BodyLength + (Neck) - (1)
        Call DrawGrainline(dpGrain0, dpGrain1)

        dpP0.X = -(Neck * 2)
        dpP0.Y = udtMeas.BodyLength + (Neck * 2) + 1
        dpP1.X = -(Neck * 2 + udtMeas.NeckCir / 4)
        dpP1.Y = udtMeas.BodyLength + (Neck * 2) + 1
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = -(Neck * 2)
        dpP0.Y = udtMeas.BodyLength + (Neck * 2)
        dpP1.X = -(Neck * 2)
        dpP1.Y = udtMeas.BodyLength + (Neck * 2) + 1
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = -((Neck * 2) + udtMeas.NeckCir / 4)
        dpP0.Y = udtMeas.BodyLength + (Neck * 2)
        dpP1.X = -((Neck * 2) + udtMeas.NeckCir / 4)
        dpP1.Y = udtMeas.BodyLength + (Neck * 2) + 1
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = -((Neck * 2) + udtMeas.NeckCir / 4)
        dpP0.Y = udtMeas.BodyLength + (Neck * 2)
        dpP1.X = -((Neck * 2) + udtMeas.NeckCir / 4)
        dpP1.Y = udtMeas.BodyLength + (Neck * 2) - (1 / 4)
        dpP2.X = -(Neck + 1 + (udtMeas.NeckCir) / 4)
        dpP2.Y = udtMeas.BodyLength + (Neck) - 2
        ' This curve runs from the outer end of the band down to the same side neck point the body
        ' uses.
        Call AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -(Neck + 1 + (udtMeas.NeckCir) / 4)
        dpP0.Y = udtMeas.BodyLength + (Neck) - 2
        Call AddLineBP(dpP0, dpMidNeck)
        Call LocateMid(dpP0, dpMidNeck, P0)
        Call CircleMarking(P0)

        dpP0.X = -(Neck * 3)
        dpP0.Y = udtMeas.BodyLength + (Neck) + 1
        gsPieceName = "Evening Coat Neck Strap"
        Call DrawText(dpP0, 101)

        'back collar
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        ' Collar: a rectangle ArcLength·2 wide and BodyLength/8 high, with its top corners rounded
        ' by arcs about 1 unit across; for BodyLength 16 it is 2 units high.
        dpP1.Y = udtMeas.BodyLength / 8 - 1
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtMeas.BodyLength / 8 - 1
        dpP1.X = 0
        dpP1.Y = udtMeas.BodyLength / 8 - 3 / 4
        dpP2.X = 1
        dpP2.Y = udtMeas.BodyLength / 8
        Call AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = 1
        dpP0.Y = udtMeas.BodyLength / 8
        dpP1.X = ArcLength * 2 - 1
        dpP1.Y = udtMeas.BodyLength / 8
        Call AddLineBP(dpP0, dpP1)

        dpGrain0.X = (ArcLength * 2 - 1) / 2
        dpGrain0.Y = udtMeas.BodyLength / 8 - 1 / 4
        dpGrain1.X = (ArcLength * 2 - 1) / 2
        dpGrain1.Y = 1 / 4
        Call DrawGrainline(dpGrain0, dpGrain1)

        dpP0.X = ArcLength * 2 - 1
        dpP0.Y = udtMeas.BodyLength / 8
        dpP1.X = ArcLength * 2
        dpP1.Y = udtMeas.BodyLength / 8 - 3 / 4
        dpP2.X = ArcLength * 2
        dpP2.Y = udtMeas.BodyLength / 8 - 1
        Call AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = ArcLength * 2
        dpP0.Y = udtMeas.BodyLength / 8 - 1
        dpP1.X = ArcLength * 2
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = ArcLength * 2
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        ' Marks the collar's center, which lies one neck arc length from each end.
        dpP0.X = ArcLength
        dpP0.Y = 0
        Call FilledRectangleMarking(dpP0)
        dpP0.X = 2
        dpP0.Y = udtMeas.BodyLength / 16
        gsPieceName = "Evening Coat Collar"
        Call DrawText(dpP0, 104)

        gActiveCAD.SetLayer(-1, 143)
        gActiveCAD.SetColor(-1, colStraps)
        ' Tummy strap: a plain rectangle BodyCir/3 wide and BodyLength/4 high, with filled circles
        ' at both right-hand corners.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtMeas.BodyLength / 4
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        Call SetNumCopiesXData(glEHandle0, 3)
        dpP0.X = 0
        dpP0.Y = udtMeas.BodyLength / 4
        dpP1.X = udtMeas.BodyCir / 3
        dpP1.Y = udtMeas.BodyLength / 4
        Call AddLineBP(dpP0, dpP1)
        dpGrain0.X = (udtMeas.BodyCir / 3) / 2
        dpGrain0.Y = udtMeas.BodyLength / 4 - 1 / 4
        dpGrain1.X = (udtMeas.BodyCir / 3) / 2
        dpGrain1.Y = 1 / 4
        Call DrawGrainline(dpGrain0, dpGrain1)
        dpP0.X = udtMeas.BodyCir / 3
        dpP0.Y = udtMeas.BodyLength / 4
        dpP1.X = udtMeas.BodyCir / 3
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        Call FilledCircleMarking(dpP0)
        Call FilledCircleMarking(dpP1)
        dpP0.X = udtMeas.BodyCir / 3
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 1
        dpP0.Y = udtMeas.BodyLength / 8
        gsPieceName = "Evening Coat Tummy Strap"
        Call DrawText(dpP0, 143)

        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)
        ' The ruffle length is the body's side, corner and bottom edges together, divided by 1.5;
        ' a total of 30 gives a ruffle 20 wide and BodyLength/8 high.
        LegLength = LegLength1 + LegLength2 + LegLength3
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtMeas.BodyLength / 8
        Call AddLineBP(dpP0, dpP1)
        Call RectangleMarking(dpP0)
        Call RectangleMarking(dpP1)
        dpP0.X = 0
        dpP0.Y = udtMeas.BodyLength / 8
        dpP1.X = LegLength / 1.5
        dpP1.Y = udtMeas.BodyLength / 8
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = LegLength / 1.5
        ' The right edge is a fold line that reaches SeamAll past both the top and the bottom, and
        ' it is tagged as this piece's mirror line.
        dpP0.Y = udtMeas.BodyLength / 8 + udtSetting.SeamAll
        dpP1.X = LegLength / 1.5
        dpP1.Y = -udtSetting.SeamAll
        Call DrawCF(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        Call SetMirrorLineXData(glEHandle0)
        ' Only Y changes here, so the fold text stays at the fold line's X, rotated 90.
        dpP0.Y = 1 / 4
        Call DrawFoldlineText(102, dpP0, 90)
        dpP0.X = LegLength / 1.5
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        Call SetNumCopiesXData(glEHandle0, 3)
        dpP0.X = 1
        dpP0.Y = udtMeas.BodyLength / 16
        gsPieceName = "Evening Coat Ruffle"
        Call DrawText(dpP0, 102)
        'If No Seam Allowance included no need for Seam Allowance stuff all the functions that have seam allowance will deal with that for us
        If udtSetting.SeamAll > 0 Then Call AddSeams(143, colStraps, False)
        ' Seams are added only when an allowance is set, and always before the pieces are placed.
        If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(102, colUSFront, False)
        If udtSetting.SeamAll > 0 Then Call AddSeams(101, colUCFront, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, False)

        'Separate pieces
        dpP0.X = 0
        ' The collar, tummy strap and ruffle all start at the origin and overlap the body, so each
        ' of the other four layers gets its own placement point, while the body layer keeps its
        ' drawn position.
        dpP0.Y = 3
        Call SeparatePieces(101, dpP0)
        dpP0.X = 3
        dpP0.Y = udtMeas.BodyLength / 2
        Call SeparatePieces(102, dpP0)
        dpP0.X = 3
        dpP0.Y = udtMeas.BodyLength
        Call SeparatePieces(104, dpP0)
        dpP0.X = 3
        dpP0.Y = 0
        Call SeparatePieces(143, dpP0)

    End Sub

End Module
