' Drafts a pet union suit pattern into the active CAD drawing from the measurements in udtMeas and
' the settings in udtSetting. Each piece is drawn on its own layer after a SetLayer and SetColor
' call: body 100, tummy band 101, front leg 102, neck band 104 and back legs 105. All geometry
' passes through the shared module points dpP0 to dpP2, P0 to P3 and the grainline points, which
' are overwritten constantly, so a point means whatever was last assigned to it. Later pieces
' depend on values left by earlier steps (NeckLength, TummyLength, P0, P2), so the drawing order
' must be kept. Once every outline exists, seams are optionally added and the pieces are passed to
' SeparatePieces.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports DevExpress.XtraEditors
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D

Partial Module PetClothing
#Region "Variables"
#End Region

#Region "Union Suit"
    Friend Sub UnionSuit()
        'global pattern pieces create xdata handles variable name ghand.#######.XXX   #=the number that is used to create the pattern   XXX = the pattern piece name abbreviation
        'local pattern pieces create xdata handles variable name ghand.XXX  XXX = the pattern piece name abbreviation

        'Define variable module values
        '-----------------------------

        udtSetting.CirEase = 1 / 2 + udtMeas.BodyCir / 16
        ' Neck ease follows the same rule as body ease. For NeckCir 12, NeckEase is 0.5 + 0.75 =
        ' 1.25, and Neck is (12 + 1.25) / 4 = 3.3125.
        udtSetting.NeckEase = 1 / 2 + udtMeas.NeckCir / 16
        Neck = (udtMeas.NeckCir + udtSetting.NeckEase) / 4

        'Body length
        '----------

        gActiveCAD.SetLayer(-1, 100)
        ' Body piece centre line runs from y = 1/2 up to BodyLength, with a circle marking at the
        ' top end.
        gActiveCAD.SetColor(-1, modLayerConstants.colUFront)
        dpP0.X = 0
        dpP0.Y = 1 / 2
        dpP1.X = 0
        dpP1.Y = udtMeas.BodyLength
        AddLineBP(dpP0, dpP1)
        CircleMarking(dpP1)

        dpP0.X = -2
        dpP0.Y = 1
        dpP1.X = -2
        dpP1.Y = udtMeas.BodyLength - 1
        DrawGrainline(dpP0, dpP1)

        ' Neck curve goes from the top of the centre line to (-Neck, BodyLength + Neck), and its
        ' arc length sizes the neck band and the front leg opening.
        dpP0.X = 0
        dpP0.Y = udtMeas.BodyLength
        dpP1.X = -1 / 4
        dpP1.Y = udtMeas.BodyLength
        dpP2.X = -Neck
        dpP2.Y = udtMeas.BodyLength + Neck
        AddArcBP(dpP0, dpP1, dpP2)
        NeckLength = LENGTHOFARC(dpP0, dpP1, dpP2)
        ' LegLength is used here as scratch. It works out to a quarter of the arc length, and
        ' NeckLength then becomes 1.25 times the arc length plus 2. For an arc of 4, LegLength is
        ' 1 and NeckLength is 7.
        LegLength = (NeckLength - NeckLength / 2) / 2
        NeckLength = NeckLength + LegLength + 2

        'Neck
        '----
        dpP0.X = -Neck
        ' Neck edge continues straight up by LegLength above the end of the neck curve.
        dpP0.Y = udtMeas.BodyLength + Neck
        dpP1.X = -Neck
        dpP1.Y = udtMeas.BodyLength + (Neck + LegLength)
        AddLineBP(dpP0, dpP1)

        'Front leg
        '---------
        dpP0.X = -Neck
        ' Front leg opening marking spans 2 * LegLength to the left of the neck edge.
        dpP0.Y = udtMeas.BodyLength + (Neck + LegLength)
        dpP1.X = -(Neck + (LegLength * 2))
        dpP1.Y = udtMeas.BodyLength + (Neck + LegLength)
        DrawMarkings(dpP0, dpP1)

        ' These three lines draw a box 2 high and 2 * LegLength wide, open at the bottom, on top
        ' of the neck edge.
        dpP0.X = -Neck
        dpP0.Y = udtMeas.BodyLength + (Neck + LegLength)
        dpP1.X = -Neck
        dpP1.Y = udtMeas.BodyLength + (Neck + LegLength) + 2
        AddLineBP(dpP0, dpP1)

        dpP0.X = -Neck
        dpP0.Y = udtMeas.BodyLength + (Neck + LegLength) + 2
        dpP1.X = -(Neck + (LegLength * 2))
        dpP1.Y = udtMeas.BodyLength + (Neck + LegLength) + 2
        AddLineBP(dpP0, dpP1)

        dpP0.X = -(Neck + (LegLength * 2))
        dpP0.Y = udtMeas.BodyLength + (Neck + LegLength) + 2
        dpP1.X = -(Neck + (LegLength * 2))
        dpP1.Y = udtMeas.BodyLength + (Neck + LegLength)
        AddLineBP(dpP0, dpP1)

        ' Curve runs from the outer corner of the box down to the underarm point. That point sits
        ' at x = -(BodyCir + CirEase) / 3, a third of the eased body circumference.
        dpP0.X = -(Neck + (LegLength * 2))
        dpP0.Y = udtMeas.BodyLength + (Neck + LegLength)
        dpP1.X = -(Neck + (LegLength * 2))
        dpP1.Y = udtMeas.BodyLength + (Neck + LegLength) - 1 / 4
        dpP2.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 3)
        dpP2.Y = udtMeas.BodyLength - 1 / 4
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 3)
        dpP0.Y = udtMeas.BodyLength - 1 / 4
        dpP1.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 3 + (udtSetting.LegLength - 1 / 4))
        dpP1.Y = udtMeas.BodyLength - 3 / 4
        dpP2.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 3 + udtSetting.LegLength)
        dpP2.Y = udtMeas.BodyLength - 3 / 4
        ' P0 is the point LocatePtArc finds for udtSetting.LegLength along this construction arc.
        ' P0 then anchors the front leg outline here and in the front leg piece.
        LocatePtArc(dpP0, dpP1, dpP2, udtSetting.LegLength, P0)

        ' dpP0 still holds the underarm point, so the drawn leg edge runs from the underarm to P0,
        ' bulging 1/4 outward.
        dpP1.X = P0.X + 1 / 4
        dpP1.Y = udtMeas.BodyLength - 3 / 4
        AddArcBP(dpP0, dpP1, P0)

        LocateMidArc(dpP0, dpP1, P0, P2)
        FilledRectangleMarking(P2)

        'Lower front leg
        '---------------
        dpP0.X = P0.X
        ' Lower front leg edge sits FLegCir / 3 below the upper edge. It curves back to the side
        ' line (FLegCir + 1) / 2 below the underarm.
        dpP0.Y = udtMeas.BodyLength - 3 / 4 - udtMeas.FLegCir / 3
        dpP1.X = P0.X + 1 / 4
        dpP1.Y = udtMeas.BodyLength - 3 / 4 - udtMeas.FLegCir / 3
        dpP2.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 3)
        dpP2.Y = udtMeas.BodyLength - 1 / 4 - (udtMeas.FLegCir + 1) / 2

        AddArcBP(dpP0, dpP1, dpP2)

        dpP1.X = P0.X
        dpP1.Y = udtMeas.BodyLength - 3 / 4 - udtMeas.FLegCir / 3
        AddLineBP(P0, dpP1)

        dpP0.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 3)
        dpP0.Y = udtMeas.BodyLength - 1 / 4 - (udtMeas.FLegCir + 1) / 2
        dpP1.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 3)
        ' Bottom of the side line is at 0.67 - 0.5 = 0.17 of BodyLength. For BodyLength 20, that
        ' is y = 3.4.
        dpP1.Y = (udtMeas.BodyLength * 0.67) - (udtMeas.BodyLength * (1 / 2))
        AddLineBP(dpP0, dpP1)

        ' TummyLength is the length of this side line. It sets the height of the tummy band.
        TummyLength = LINELENGTH(dpP0, dpP1)

        ' Filled circles mark both ends of the side line, which match the corners of the tummy
        ' band.
        FilledCircleMarking(dpP0)
        FilledCircleMarking(dpP1)

        'Back leg
        '--------
        dpP0.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 3)
        ' Back leg starts at the bottom of the side line, with a construction arc reaching a
        ' quarter of the eased circumference further out.
        dpP0.Y = (udtMeas.BodyLength * 0.67) - (udtMeas.BodyLength * (1 / 2))

        dpP1.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 4 + (udtMeas.BodyCir + udtSetting.CirEase) / 3 - 1 / 4)
        dpP1.Y = (udtMeas.BodyLength * 0.67) - (udtMeas.BodyLength * (1 / 2)) - 1

        dpP2.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 4 + (udtMeas.BodyCir + udtSetting.CirEase) / 3)
        dpP2.Y = (udtMeas.BodyLength * 0.67) - (udtMeas.BodyLength * (1 / 2)) - 1

        LocatePtArc(dpP0, dpP1, dpP2, udtSetting.LegLength, P0)
        dpP1.X = P0.X + 1 / 4
        dpP1.Y = P0.Y

        ' Each back leg point comes from LinePt, using its own distance from dpP0 and DEG2RAD(20)
        ' as the angle argument. Every point of this leg is derived the same way.
        LegLength = LINELENGTH(dpP0, dpP1)
        LinePt(dpP0, dpP1, LegLength, DEG2RAD(20), P1)
        LegLength = LINELENGTH(dpP0, P0)
        LinePt(dpP0, P0, LegLength, DEG2RAD(20), P2)

        AddArcBP(dpP0, P1, P2)

        LocateMidArc(dpP0, P1, P2, P3)
        RectangleMarking(P3)

        dpP1.X = P0.X
        ' Lower back leg edge is BLegCir / 3 below P0.
        dpP1.Y = P0.Y - udtMeas.BLegCir / 3
        LegLength = LINELENGTH(dpP0, dpP1)
        LinePt(dpP0, dpP1, LegLength, DEG2RAD(20), P3)
        AddLineBP(P2, P3)

        dpP2.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 3)
        dpP2.Y = P0.Y - udtMeas.BLegCir / 3 - 1 / 2
        LegLength = LINELENGTH(dpP0, dpP2)
        ' P2 is overwritten here with the inner lower point. Both the arc below and the closing
        ' arc of the body bottom edge end on it.
        LinePt(dpP0, dpP2, LegLength, DEG2RAD(20), P2)

        dpP1.X = P0.X + 1 / 4
        dpP1.Y = P0.Y - udtMeas.BLegCir / 3
        LegLength = LINELENGTH(dpP0, dpP1)
        LinePt(dpP0, dpP1, LegLength, DEG2RAD(20), P1)

        AddArcBP(P3, P1, P2)


        'Left
        '----
        dpP0.X = 0
        dpP0.Y = 1 / 2
        dpP1.X = -1 / 4
        dpP1.Y = 1 / 2
        ' Bottom edge closes the body outline from the start of the centre line to P2. It must
        ' stay after the back leg steps, which leave P2 in place.
        AddArcBP(dpP0, dpP1, P2)

        dpP0.X = -(udtSetting.Width / 4)
        dpP0.Y = udtMeas.BodyLength / 2
        gsPieceName = "Union Suit"
        DrawStyleText(dpP0, 100)

        'Neck Band
        '----------

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, modLayerConstants.colUBack)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        ' Neck band is a rectangle CollarWidth * 2 tall and NeckLength * 2 - 1/2 wide. Its height
        ' doubles the collar width.
        dpP1.Y = udtSetting.CollarWidth * 2
        AddLineBP(dpP0, dpP1)

        ' Last fetches the handle of the line just added, so the xdata flag is attached to this
        ' piece's first entity.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        ' Notches mark the middle of both short ends, and rectangle markings mark the middle of
        ' both long edges.
        LocateMid(dpP0, dpP1, P0)
        LeftNotch(P0)

        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth * 2
        dpP1.X = NeckLength * 2 - 1 / 2
        dpP1.Y = udtSetting.CollarWidth * 2
        AddLineBP(dpP0, dpP1)

        LocateMid(dpP0, dpP1, P0)
        RectangleMarking(P0)


        dpP0.X = NeckLength * 2 - 1 / 2
        dpP0.Y = udtSetting.CollarWidth * 2
        dpP1.X = NeckLength * 2 - 1 / 2
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        LocateMid(dpP0, dpP1, P0)
        RightNotch(P0)

        dpP0.X = NeckLength * 2 - 1 / 2
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        LocateMid(dpP0, dpP1, P0)
        RectangleMarking(P0)

        ' Grainline runs vertically at x = NeckLength, inset 1/4 from the top and bottom edges.
        dpGrain0.X = NeckLength
        dpGrain0.Y = udtSetting.CollarWidth * 2 - 1 / 4
        dpGrain1.X = NeckLength
        dpGrain1.Y = 1 / 4
        DrawGrainline(dpGrain0, dpGrain1)

        dpP0.X = 1
        dpP0.Y = udtSetting.CollarWidth
        gsPieceName = "Neck Band"
        DrawText(dpP0, 104)

        'Tummy band
        '----------
        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, modLayerConstants.colUCFront)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        ' Tummy band height is the side line length less 1, and its width is BodyCir / 3 - 1
        ' without ease.
        dpP1.Y = TummyLength - 1
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        ' First entity of the tummy band is tagged with a copy count of 3.
        SetNumCopiesXData(glEHandle0, 3)

        dpP0.X = 0
        dpP0.Y = TummyLength - 1
        dpP1.X = udtMeas.BodyCir / 3 - 1
        dpP1.Y = TummyLength - 1
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtMeas.BodyCir / 3 - 1
        dpP0.Y = TummyLength - 1
        dpP1.X = udtMeas.BodyCir / 3 - 1
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' Filled circles sit at the right-hand top and bottom corners, matching the circles on the
        ' body side line.
        FilledCircleMarking(dpP0)
        FilledCircleMarking(dpP1)

        'Closing Edge
        Select Case udtMeas.Gender
            Case enumGender.Boy
                dpP0.X = udtMeas.BodyCir / 3 - 1
                dpP0.Y = 0
                dpP1.X = (udtMeas.BodyCir / 3 - 1) / 2
                dpP1.Y = TummyLength / 4
                dpP2.X = 0
                dpP2.Y = 0
                AddArcBP(dpP0, dpP1, dpP2)
                dpGrain0.X = (udtMeas.BodyCir / 3 - 1) / 2
                dpGrain0.Y = TummyLength - 1 - 1 / 4
                dpGrain1.X = (udtMeas.BodyCir / 3 - 1) / 2
                ' Grainline stops 1/4 above the peak of the curve so it stays inside the piece.
                dpGrain1.Y = TummyLength / 4 + 1 / 4
                DrawGrainline(dpGrain0, dpGrain1)
            Case enumGender.Girl
                dpP0.X = udtMeas.BodyCir / 3 - 1
                dpP0.Y = 0
                dpP1.X = 0
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)
                dpGrain0.X = (udtMeas.BodyCir / 3 - 1) / 2
                dpGrain0.Y = TummyLength - 1 - 1 / 4
                dpGrain1.X = (udtMeas.BodyCir / 3 - 1) / 2
                dpGrain1.Y = 1 / 4
                DrawGrainline(dpGrain0, dpGrain1)
        End Select

        dpP0.X = 1 / 2
        dpP0.Y = TummyLength / 2
        gsPieceName = "Tummy Band"
        DrawText(dpP0, 101)

        'Union Suit
        'Back leg
        '--------
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, modLayerConstants.colUSBack)
        ' Back leg piece redraws the back leg without the 20 degree angle, with its top edge
        ' placed at y = 1 + BLegCir / 3.
        dpP0.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 4 + (udtMeas.BodyCir + udtSetting.CirEase) / 3)
        dpP0.Y = 1 + udtMeas.BLegCir / 3

        dpP1.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 4 + (udtMeas.BodyCir + udtSetting.CirEase) / 3 - 1 / 4)
        dpP1.Y = 1 + udtMeas.BLegCir / 3

        dpP2.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 3)
        dpP2.Y = 1 + udtMeas.BLegCir / 3 + 1

        ' Points are passed in reverse order compared with the body, so P0 is measured from the
        ' inner point dpP2.
        LocatePtArc(dpP2, dpP1, dpP0, udtSetting.LegLength, P0)
        dpP1.X = P0.X + 1 / 4
        dpP1.Y = P0.Y

        AddArcBP(P0, dpP1, dpP2)
        LocateMidArc(P0, dpP1, dpP2, P3)
        RectangleMarking(P3)

        ' Filled circle at the inner top point matches a corner of the tummy band.
        FilledCircleMarking(dpP2)

        'Lower back leg
        '--------------
        dpP0.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 3)
        dpP0.Y = P0.Y - udtMeas.BLegCir / 3 - 1 / 2

        dpP1.X = P0.X + 1 / 4
        dpP1.Y = P0.Y - udtMeas.BLegCir / 3

        dpP2.X = P0.X
        dpP2.Y = P0.Y - udtMeas.BLegCir / 3
        ' P1 is the outer end of the lower edge, found the same way BLegCir / 3 below.
        LocatePtArc(dpP2, dpP1, dpP0, udtSetting.LegLength, P1)

        AddArcBP(P1, dpP1, dpP2)

        ' Grainline runs from just below the top arc midpoint down to 3/4 above P1.
        dpGrain0.X = P3.X
        dpGrain0.Y = P3.Y - 1 / 2
        dpGrain1.X = P3.X
        dpGrain1.Y = P1.Y + 3 / 4
        DrawGrainline(dpGrain0, dpGrain1)

        dpP1.X = P0.X
        dpP1.Y = P0.Y - udtMeas.BLegCir / 3
        AddLineBP(P0, dpP1)

        dpP1.X = P1.X - 1 / 4
        ' Inner curve runs from P1 back to the inner top point. Its control point lies halfway up,
        ' at (1 + BLegCir / 3 + 2) / 2, and 1/4 outward.
        dpP1.Y = (1 + udtMeas.BLegCir / 3 + 2) / 2
        dpP2.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 3)
        dpP2.Y = 1 + udtMeas.BLegCir / 3 + 1

        AddArcBP(P1, dpP1, dpP2)

        ' Right notch at the middle of the inner curve is the matching mark for sewing.
        LocateMidArc(P1, dpP1, dpP2, P3)
        RightNotch(P3)

        dpP0.X = P0.X + 1
        dpP0.Y = P0.Y - 1
        gsPieceName = "Back Legs"
        DrawText(dpP0, 105)

        'Front leg piece
        '---------------

        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, modLayerConstants.colUSFront)
        dpP0.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 3)
        dpP0.Y = udtMeas.BodyLength - 1 / 4
        ' P0 is not recomputed here; it still holds the point located for the back leg piece. This
        ' outline therefore depends on that piece being drawn first.
        dpP1.X = P0.X + 1 / 4
        dpP1.Y = udtMeas.BodyLength - 3 / 4
        dpP2.X = P0.X
        dpP2.Y = udtMeas.BodyLength - 3 / 4
        AddArcBP(dpP0, dpP1, dpP2)

        ' Filled rectangle at the top arc midpoint matches the one on the body's front leg edge.
        LocateMidArc(dpP0, dpP1, dpP2, P3)
        FilledRectangleMarking(P3)

        'Lower front leg
        '---------------
        dpP0.X = P0.X
        dpP0.Y = udtMeas.BodyLength - 3 / 4 - udtMeas.FLegCir / 3
        dpP1.X = P0.X + 1 / 4
        dpP1.Y = udtMeas.BodyLength - 3 / 4 - udtMeas.FLegCir / 3
        dpP2.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 3)
        dpP2.Y = udtMeas.BodyLength - 1 / 4 - (udtMeas.FLegCir + 1) / 2

        AddArcBP(dpP0, dpP1, dpP2)
        FilledCircleMarking(dpP2)

        dpGrain0.X = P3.X
        dpGrain0.Y = P3.Y - 1 / 4
        dpGrain1.X = P3.X
        dpGrain1.Y = dpP0.Y + 1 / 4
        DrawGrainline(dpGrain0, dpGrain1)

        dpP0.X = P0.X
        dpP0.Y = udtMeas.BodyLength - 3 / 4
        dpP1.X = P0.X
        dpP1.Y = udtMeas.BodyLength - 3 / 4 - udtMeas.FLegCir / 3
        AddLineBP(dpP0, dpP1)

        dpP0.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 3)
        dpP0.Y = udtMeas.BodyLength - 1 / 4
        ' Inner edge of the front leg bulges 1/8 outward between the underarm and the lower end,
        ' with a notch at its middle.
        dpP1.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 3 + 1 / 8)
        dpP1.Y = udtMeas.BodyLength - 1 / 2
        dpP2.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 3)
        dpP2.Y = udtMeas.BodyLength - 1 / 4 - (udtMeas.FLegCir + 1) / 2
        AddArcBP(dpP0, dpP1, dpP2)

        LocateMidArc(dpP0, dpP1, dpP2, P3)
        RightNotch(P3)

        dpP0.X = P0.X + 1 / 2
        dpP0.Y = udtMeas.BodyLength * 0.67 + 1
        gsPieceName = "Front Leg"
        DrawText(dpP0, 102)

        ' Seams are added only when SeamAll is positive. The neck band is the only layer passed
        ' False.
        If udtSetting.SeamAll > 0 Then AddSeams(100, modLayerConstants.colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(101, modLayerConstants.colUCFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(104, modLayerConstants.colUBack, False)
        If udtSetting.SeamAll > 0 Then AddSeams(102, modLayerConstants.colUSFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(105, modLayerConstants.colUSBack, True)

        dpP0.X = 3
        dpP0.Y = 0
        ' Each layer is handed to SeparatePieces with its own offset point. The neck band offset
        ' also rises by BodyLength / 1.5.
        SeparatePieces(101, dpP0)

        dpP0.X = 3
        dpP0.Y = udtMeas.BodyLength / 1.5
        SeparatePieces(104, dpP0)

        dpP0.X = -udtSetting.LegLength * 2
        dpP0.Y = 0
        ' Front leg and back leg layers get the same offset, -2 * udtSetting.LegLength in x.
        SeparatePieces(102, dpP0)

        dpP0.X = -udtSetting.LegLength * 2
        dpP0.Y = 0
        SeparatePieces(105, dpP0)
    End Sub
#End Region

End Module
