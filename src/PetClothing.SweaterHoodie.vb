' Drafts the flat pattern pieces for a sweater (Sweater) and a hoodie (Hoodie) as CAD outlines.
' Both subs share module-level state: measurements in udtMeas, settings in udtSetting, and the
' scratch points dpP0–dpP2, P0, P3, P4 and dpGrain0/1, which are overwritten between shapes. The
' front on layer 100 is drafted first because it sets NeckLength and SleeveOpening, and the neck
' piece, hood and leg piece are sized from those values. Each piece gets its own layer and colour.
' Seam allowances are added per layer only when SeamAll is positive, and SeparatePieces then
' offsets the other layers away from the front.
Option Strict Off
Option Explicit On

Partial Module PetClothing

#Region "Outfit variables"

#End Region


    'Creates one piece for the sweater pattern.
    '#Layer Diagnostics
    '------------------
    'Layer: 100 Front
    'Layer: 101 Collar 
    'Layer: 102 Front leg
    'Layer: 104 Back

    Friend Sub Sweater()

        ' Ease grows with size; for example BodyCir 16 and NeckCir 8 give CirEase 1 + 16/16 = 2
        ' and NeckEase 2 + 8/16 = 2.5.
        udtSetting.CirEase = 1 + (udtMeas.BodyCir / 16)
        udtSetting.NeckEase = 2 + (udtMeas.NeckCir / 16)
        udtSetting.LegEase = 1 + (udtMeas.BodyCir / 16)

        ' Radius of a circle whose circumference is the eased neck. With the numbers above, Neck =
        ' 10.5/(2π) ≈ 1.67, and the neck curve ends at twice that radius out and up from the top
        ' of centre front. dDartWidth = 0.25 + 8/16 = 0.75.
        Neck = (udtMeas.NeckCir + udtSetting.NeckEase) / (2 * Math.PI)
        dDartWidth = 0.25 + (udtMeas.NeckCir / 16)
        ' The leg hole is a circle whose circumference is the front leg girth plus 2 (FLegCir 6
        ' gives dRadius ≈ 1.27). With BodyCir 16, CirEase 2 and LegSpan 4, its centre X is -9 + 2
        ' + 1.27 ≈ -5.73, measured in from the side edge at -9.
        dRadius = (udtMeas.FLegCir + 2) / (2 * Math.PI)
        LegCenter.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2) + (udtMeas.LegSpan / 2) + dRadius 'Center of the front aka elbow
        LegCenter.Y = udtSetting.Length - dRadius - 0.25 '0.25 adds the seam allowance at the top of the shumblingmodial arch

        'Actually a front piece
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        ' The front is drawn on the negative X side of a centre-front line at X = 0. The line runs
        ' SeamAll past both the hem and the top so it still spans the piece once allowances are
        ' added.
        dpP0.X = 0
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = udtSetting.Length + udtSetting.SeamAll
        DrawCF(dpP0, dpP1) 'P0&P1 CF of the outfit

        'Add Central Foldline Marking
        bReturnVal = gActiveCAD.Last(glEHandle0)
        ' Last reads the handle of the entity just added, so this call must come straight after
        ' DrawCF, or the mirror tag lands on a different entity.
        SetMirrorLineXData(glEHandle0)

        dpP0.X = 0
        dpP0.Y = udtSetting.Length / 2
        DrawFoldlineText(100, dpP0, 90)

        dpP0.X = 0
        dpP0.Y = udtSetting.Length
        dpP1.X = -0.25
        dpP1.Y = udtSetting.Length + 0.15
        dpP2.X = -(Neck * 2)
        dpP2.Y = udtSetting.Length + (Neck * 2)
        ' Three-point neck curve from the top of centre front to the neck point (-2·Neck, Length +
        ' 2·Neck). Its length is kept in NeckLength, which later sets the neck piece or hood
        ' width.
        AddArcBP(dpP0, dpP1, dpP2)
        NeckLength = LENGTHOFARC(dpP0, dpP1, dpP2)
        RectangleMarking(dpP0)

        ' X = -(BodyCir + CirEase)/2 is the side edge: half the eased girth, since the front is
        ' mirrored about the fold. The lower dart point sits half a dart width below the top of
        ' that edge.
        BotDart.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        BotDart.Y = udtSetting.Length - (dDartWidth / 2)
        ' LegLength is the gap from BotDart to the rim of the leg circle, i.e. the centre distance
        ' minus the radius. DartPt is that distance from BotDart along the line to LegCenter.
        LegLength = LINELENGTH(LegCenter, BotDart) - dRadius
        Locate(BotDart, LegCenter, LegLength, DartPt)
        dpP0.X = -(Neck * 2)
        dpP0.Y = udtSetting.Length + (Neck * 2)
        dpP1.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        dpP1.Y = udtSetting.Length
        ' TopDart starts half a dart width from the top side corner toward the neck point. It is
        ' then moved to LegLength from DartPt along the same direction, so both dart legs get the
        ' same length, LegLength.
        Locate(dpP1, dpP0, dDartWidth / 2, TopDart)
        Locate(DartPt, TopDart, LegLength, TopDart)
        dpP0.X = -(Neck * 2)
        dpP0.Y = udtSetting.Length + (Neck * 2)
        ' The shoulder line joins the neck point to the upper dart point. The next line runs down
        ' the side edge from the lower dart point to two thirds of the length.
        AddLineBP(dpP0, TopDart)
        dpP0.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        dpP0.Y = udtSetting.Length - (dDartWidth / 2)
        dpP1.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        dpP1.Y = udtSetting.Length * 0.67
        AddLineBP(dpP0, dpP1)

        ' The belly curve narrows from the full side edge to BodyCir/3 at one third of the length,
        ' then curves into the hem 0.25 short of centre front. Each arc length is stored for
        ' TummyLength.
        dpP0.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        dpP0.Y = udtSetting.Length * 0.67
        dpP1.X = -((udtMeas.BodyCir / 3) + 1)
        dpP1.Y = udtSetting.Length * 0.5
        dpP2.X = -(udtMeas.BodyCir / 3)
        dpP2.Y = udtSetting.Length * 0.33
        AddArcBP(dpP0, dpP1, dpP2)
        LegLength1 = LENGTHOFARC(dpP0, dpP1, dpP2)
        dpP0.X = -(udtMeas.BodyCir / 3)
        dpP0.Y = udtSetting.Length * 0.33
        dpP1.X = -0.5
        dpP1.Y = 0
        dpP2.X = -0.25
        dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)
        LegLength2 = LENGTHOFARC(dpP0, dpP1, dpP2)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -0.25
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        FilledRectangleMarking(dpP0)
        ' TummyLength is the total of the two belly arcs plus the 0.25 straight segment at centre
        ' front.
        TummyLength = LegLength1 + LegLength2 + 0.25

        ' Both leg-hole arcs start at the rightmost point of the circle, one passing over the top
        ' and one under the bottom. They end at P3 and P4, where the circle meets the lines from
        ' LegCenter to TopDart and BotDart. The dart wedge is therefore left out of the arcs.
        dpP0.X = LegCenter.X + dRadius
        dpP0.Y = LegCenter.Y
        dpP1.X = LegCenter.X
        dpP1.Y = LegCenter.Y + dRadius
        Locate(LegCenter, TopDart, dRadius, P3)
        DrawArcMarkings(dpP0, dpP1, P3)
        ' LegLength1 and LegLength2 are reused here for the leg arcs, so the belly values in them
        ' are gone. TummyLength has to be computed before this point.
        LegLength1 = LENGTHOFARC(dpP0, dpP1, P3)

        dpP0.X = LegCenter.X + dRadius
        dpP0.Y = LegCenter.Y
        dpP1.X = LegCenter.X
        dpP1.Y = LegCenter.Y - dRadius
        Locate(LegCenter, BotDart, dRadius, P4)
        DrawArcMarkings(dpP0, dpP1, P4)
        LegLength2 = LENGTHOFARC(dpP0, dpP1, P4)
        ' DrawDartLeg joins each circle point to its dart point. TrueDartEnd then works from both
        ' dart points and LegCenter, so it must run after TopDart and BotDart have their final
        ' positions.
        DrawDartLeg(P3, TopDart)
        DrawDartLeg(P4, BotDart)
        TrueDartEnd(TopDart, BotDart, LegCenter)

        SmallCircleMarking(P3)
        SmallCircleMarking(P4)
        ' SleeveOpening is the leg-hole edge minus the dart gap. It later sets the width of the
        ' front leg piece.
        SleeveOpening = LegLength1 + LegLength2

        ' The second point lies SeamAll inside the leg circle's left edge, at the height of its
        ' centre.
        dpP1.X = LegCenter.X - dRadius + udtSetting.SeamAll
        dpP1.Y = LegCenter.Y
        AddCircleBP(LegCenter, dpP1)

        dpP0.X = -(udtSetting.Width / 4)
        dpP0.Y = udtSetting.Length / 2
        gsPieceName = "Sweater"
        DrawStyleText(dpP0, 100)

        'Actually the back piece
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        ' The rectangle on layer 104 is labelled Collar. Its length is twice the neck curve minus
        ' 0.25, and its height is twice CollarWidth.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtSetting.CollarWidth * 2
        AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(glEHandle0)
        ' Only the first edge of this piece is tagged, and the tag uses the handle of that line
        ' just drawn. The same pattern is repeated for layer 101.
        SetDoNotCopyXData(glEHandle0)
        LocateMid(dpP0, dpP1, P0)
        LeftNotch(P0)

        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth * 2
        dpP1.X = NeckLength * 2 - 0.25
        dpP1.Y = udtSetting.CollarWidth * 2
        AddLineBP(dpP0, dpP1)

        LocateMid(dpP0, dpP1, P0)
        RectangleMarking(P0)

        dpP0.X = NeckLength * 2 - 0.25
        dpP0.Y = udtSetting.CollarWidth * 2
        dpP1.X = NeckLength * 2 - 0.25
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        LocateMid(dpP0, dpP1, P0)
        RightNotch(P0)

        dpP0.X = NeckLength * 2 - 0.25
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        LocateMid(dpP0, dpP1, P0)
        RectangleMarking(P0)

        ' The grainline runs vertically at the middle of the rectangle, inset 0.25 from the top
        ' and bottom edges.
        dpGrain0.X = NeckLength
        dpGrain0.Y = (udtSetting.CollarWidth * 2) - 0.25
        dpGrain1.X = NeckLength
        dpGrain1.Y = 0.25
        DrawGrainline(dpGrain0, dpGrain1)

        dpP0.X = NeckLength / 4
        dpP0.Y = udtSetting.CollarWidth / 2
        gsPieceName = "Collar"
        DrawText(dpP0, 104)

        'Collar
        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtSetting.CollarWidth * 2
        AddLineBP(dpP0, dpP1) 'Left side

        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)
        LocateMid(dpP0, dpP1, P0)
        LeftNotch(P0)

        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth * 2
        ' The band on layer 101 is BodyCir - 1 long, tied to the raw girth without ease, and twice
        ' CollarWidth high.
        dpP1.X = udtMeas.BodyCir - 1
        dpP1.Y = udtSetting.CollarWidth * 2
        AddLineBP(dpP0, dpP1) 'Top

        LocateMid(dpP0, dpP1, P0)
        FilledRectangleMarking(P0)

        dpP0.X = udtMeas.BodyCir - 1
        dpP0.Y = udtSetting.CollarWidth * 2
        dpP1.X = udtMeas.BodyCir - 1
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1) 'Right

        LocateMid(dpP0, dpP1, P0)
        RightNotch(P0)

        dpP0.X = udtMeas.BodyCir - 1
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1) 'Bottom

        LocateMid(dpP0, dpP1, P0)
        FilledRectangleMarking(P0)

        dpGrain0.X = (udtMeas.BodyCir - 1) / 2
        dpGrain0.Y = (udtSetting.CollarWidth * 2) - 0.25
        dpGrain1.X = (udtMeas.BodyCir - 1) / 2
        dpGrain1.Y = 0.25
        DrawGrainline(dpGrain0, dpGrain1)

        dpP0.X = udtMeas.BodyCir / 2
        dpP0.Y = udtSetting.CollarWidth / 2
        gsPieceName = "Lower Band"
        DrawText(dpP0, 101)

        'Front Leg
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)
        ' The leg piece is twice LegLength high and SleeveOpening - 0.25 wide. Its top and bottom
        ' edges therefore match the leg hole less a 0.25 allowance.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtSetting.LegLength * 2
        AddLineBP(dpP0, dpP1)

        LocateMid(dpP0, dpP1, P0)
        LeftNotch(P0)

        dpP0.X = 0
        dpP0.Y = udtSetting.LegLength * 2
        dpP1.X = SleeveOpening - 0.25
        dpP1.Y = udtSetting.LegLength * 2
        AddLineBP(dpP0, dpP1)

        SmallCircleMarking(dpP0)
        SmallCircleMarking(dpP1)

        dpP0.X = SleeveOpening - 0.25
        dpP0.Y = udtSetting.LegLength * 2
        dpP1.X = SleeveOpening - 0.25
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        LocateMid(dpP0, dpP1, P0)
        RightNotch(P0)

        dpP0.X = SleeveOpening - 0.25
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        SmallCircleMarking(dpP0)
        SmallCircleMarking(dpP1)

        dpGrain0.X = SleeveOpening / 2
        dpGrain0.Y = (udtSetting.LegLength * 2) - 0.5
        dpGrain1.X = SleeveOpening / 2
        dpGrain1.Y = 0.5
        DrawGrainline(dpGrain0, dpGrain1)

        dpP0.X = SleeveOpening / 4
        dpP0.Y = 2
        gsPieceName = "Front Leg"
        DrawText(dpP0, 102)

        ' With SeamAll at zero or below, no allowances are added and the pieces keep their net
        ' outlines.
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, False)
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, False)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, False)
        If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, False)

        dpP0.X = 3
        dpP0.Y = udtSetting.CollarWidth * 4
        ' Offsets are based on piece sizes: the band moves up by four CollarWidths, and the leg
        ' piece moves down by 2.5 leg lengths. This keeps the pieces clear of the front.
        SeparatePieces(101, dpP0)

        dpP0.X = 3
        dpP0.Y = 0
        SeparatePieces(104, dpP0)

        dpP0.X = 3
        dpP0.Y = -(udtSetting.LegLength * 2.5)
        SeparatePieces(102, dpP0)
    End Sub
    Friend Sub Hoodie()

        ' Same draft as Sweater, except CirEase uses BodyCir/32 (BodyCir 16 gives 1.5 instead of
        ' 2). This makes the hoodie body narrower.
        udtSetting.CirEase = 1 + (udtMeas.BodyCir / 32)
        udtSetting.NeckEase = 2 + (udtMeas.NeckCir / 16)
        udtSetting.LegEase = 1 + (udtMeas.BodyCir / 16)

        Neck = (udtMeas.NeckCir + udtSetting.NeckEase) / (2 * Math.PI)
        dDartWidth = 0.25 + (udtMeas.NeckCir / 16)
        dRadius = (udtMeas.FLegCir + 2) / (2 * Math.PI)
        LegCenter.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2) + (udtMeas.LegSpan / 2) + dRadius 'Center of the front aka elbow
        LegCenter.Y = udtSetting.Length - dRadius - 0.25 '0.25 adds the seam allowance at the top of the shumblingmodial arch

        'Actually a front piece
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        dpP0.X = 0
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = udtSetting.Length + udtSetting.SeamAll
        DrawCF(dpP0, dpP1) 'P0&P1 CF of the outfit

        'Add Central Foldline Marking
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetMirrorLineXData(glEHandle0)

        dpP0.X = 0
        dpP0.Y = udtSetting.Length / 2
        DrawFoldlineText(100, dpP0, 90)

        dpP0.X = 0
        dpP0.Y = udtSetting.Length
        dpP1.X = -0.25
        dpP1.Y = udtSetting.Length + 0.15
        dpP2.X = -(Neck * 2)
        dpP2.Y = udtSetting.Length + (Neck * 2)
        AddArcBP(dpP0, dpP1, dpP2)
        NeckLength = LENGTHOFARC(dpP0, dpP1, dpP2)
        RectangleMarking(dpP0)

        BotDart.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        BotDart.Y = udtSetting.Length - (dDartWidth / 2)
        LegLength = LINELENGTH(LegCenter, BotDart) - dRadius
        Locate(BotDart, LegCenter, LegLength, DartPt)
        dpP0.X = -(Neck * 2)
        dpP0.Y = udtSetting.Length + (Neck * 2)
        dpP1.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        dpP1.Y = udtSetting.Length
        Locate(dpP1, dpP0, dDartWidth / 2, TopDart)
        Locate(DartPt, TopDart, LegLength, TopDart)
        dpP0.X = -(Neck * 2)
        dpP0.Y = udtSetting.Length + (Neck * 2)
        AddLineBP(dpP0, TopDart)
        ' In place of the belly curves, the side edge runs straight down to the hem. The hem then
        ' runs straight across to centre front, so the front is a full-length rectangle outside
        ' the neck and leg shaping.
        dpP0.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        dpP0.Y = udtSetting.Length - (dDartWidth / 2)
        dpP1.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        FilledRectangleMarking(dpP0)

        dpP0.X = LegCenter.X + dRadius
        dpP0.Y = LegCenter.Y
        dpP1.X = LegCenter.X
        dpP1.Y = LegCenter.Y + dRadius
        Locate(LegCenter, TopDart, dRadius, P3)
        DrawArcMarkings(dpP0, dpP1, P3)
        LegLength1 = LENGTHOFARC(dpP0, dpP1, P3)

        dpP0.X = LegCenter.X + dRadius
        dpP0.Y = LegCenter.Y
        dpP1.X = LegCenter.X
        dpP1.Y = LegCenter.Y - dRadius
        Locate(LegCenter, BotDart, dRadius, P4)
        DrawArcMarkings(dpP0, dpP1, P4)
        LegLength2 = LENGTHOFARC(dpP0, dpP1, P4)
        DrawDartLeg(P3, TopDart)
        DrawDartLeg(P4, BotDart)
        TrueDartEnd(TopDart, BotDart, LegCenter)

        SmallCircleMarking(P3)
        SmallCircleMarking(P4)
        SleeveOpening = LegLength1 + LegLength2

        dpP1.X = LegCenter.X - dRadius + udtSetting.SeamAll
        dpP1.Y = LegCenter.Y
        AddCircleBP(LegCenter, dpP1)

        ' The label is placed at a third of Width from centre front rather than a quarter.
        dpP0.X = -(udtSetting.Width / 3)
        dpP0.Y = udtSetting.Length / 2
        gsPieceName = "Hoodie"
        DrawStyleText(dpP0, 100)

        'Hood
        'All it really does is respect grainline
        gActiveCAD.SetLayer(-1, 103)
        gActiveCAD.SetColor(-1, colUSSFront)
        ' The bottom of the hood curves from (0, 0.5) to (NeckLength, 0), spanning the same width
        ' as the neck curve on the front. Its midpoint gets the bottom notch.
        dpP0.X = 0
        dpP0.Y = 0.5
        dpP1.X = 0.5
        dpP1.Y = 0.5
        dpP2.X = NeckLength
        dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)
        LocateMidArc(dpP0, dpP1, dpP2, P0)
        BottomNotch(P0)
        dpP0.X = NeckLength
        dpP0.Y = 0
        dpP1.X = NeckLength
        ' The hood height is 0.65 × BodyLength, taken from the raw measurement rather than from
        ' udtSetting.Length.
        dpP1.Y = udtMeas.BodyLength * 0.65
        AddLineBP(dpP0, dpP1) 'Left side

        dpP0.X = NeckLength
        dpP0.Y = udtMeas.BodyLength * 0.65
        dpP1.X = 1
        dpP1.Y = udtMeas.BodyLength * 0.65
        AddLineBP(dpP0, dpP1)
        dpGrain0.X = NeckLength / 2
        dpGrain0.Y = udtMeas.BodyLength * 0.65 - 0.5
        dpGrain1.X = NeckLength / 2
        dpGrain1.Y = 0.5
        DrawGrainline(dpGrain0, dpGrain1)

        dpP0.X = 0
        dpP0.Y = 0.5
        dpP1.X = 0
        dpP1.Y = udtMeas.BodyLength * 0.65 - 1
        AddLineBP(dpP0, dpP1)
        ' The top corner at X = 0 is rounded by a three-point arc over the last 1 unit of each
        ' edge. The straight edge at X = 0 therefore stops 1 short of the top.
        dpP0.X = 1
        dpP0.Y = udtMeas.BodyLength * 0.65
        dpP1.X = 0.75
        dpP1.Y = udtMeas.BodyLength * 0.65
        dpP2.X = 0
        dpP2.Y = udtMeas.BodyLength * 0.65 - 1
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = 2
        dpP0.Y = udtMeas.BodyLength / 4
        gsPieceName = "Hood"
        DrawText(dpP0, 103)

        'Collar
        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtSetting.CollarWidth * 2
        AddLineBP(dpP0, dpP1) 'Left side

        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)
        LocateMid(dpP0, dpP1, P0)
        LeftNotch(P0)

        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth * 2
        dpP1.X = udtMeas.BodyCir - 1
        dpP1.Y = udtSetting.CollarWidth * 2
        AddLineBP(dpP0, dpP1) 'Top

        LocateMid(dpP0, dpP1, P0)
        FilledRectangleMarking(P0)

        dpP0.X = udtMeas.BodyCir - 1
        dpP0.Y = udtSetting.CollarWidth * 2
        dpP1.X = udtMeas.BodyCir - 1
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1) 'Right

        LocateMid(dpP0, dpP1, P0)
        RightNotch(P0)

        dpP0.X = udtMeas.BodyCir - 1
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1) 'Bottom

        LocateMid(dpP0, dpP1, P0)
        FilledRectangleMarking(P0)

        dpGrain0.X = (udtMeas.BodyCir - 1) / 2
        dpGrain0.Y = (udtSetting.CollarWidth * 2) - 0.25
        dpGrain1.X = (udtMeas.BodyCir - 1) / 2
        dpGrain1.Y = 0.25
        DrawGrainline(dpGrain0, dpGrain1)

        dpP0.X = udtMeas.BodyCir / 2
        dpP0.Y = udtSetting.CollarWidth / 2
        gsPieceName = "Lower Band"
        DrawText(dpP0, 101)

        'Front Leg
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtSetting.LegLength * 2
        AddLineBP(dpP0, dpP1)

        LocateMid(dpP0, dpP1, P0)
        LeftNotch(P0)

        dpP0.X = 0
        dpP0.Y = udtSetting.LegLength * 2
        dpP1.X = SleeveOpening - 0.25
        dpP1.Y = udtSetting.LegLength * 2
        AddLineBP(dpP0, dpP1)

        SmallCircleMarking(dpP0)
        SmallCircleMarking(dpP1)

        dpP0.X = SleeveOpening - 0.25
        dpP0.Y = udtSetting.LegLength * 2
        dpP1.X = SleeveOpening - 0.25
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        LocateMid(dpP0, dpP1, P0)
        RightNotch(P0)

        dpP0.X = SleeveOpening - 0.25
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        SmallCircleMarking(dpP0)
        SmallCircleMarking(dpP1)

        dpGrain0.X = SleeveOpening / 2
        dpGrain0.Y = (udtSetting.LegLength * 2) - 0.5
        dpGrain1.X = SleeveOpening / 2
        dpGrain1.Y = 0.5
        DrawGrainline(dpGrain0, dpGrain1)

        dpP0.X = SleeveOpening / 4
        dpP0.Y = 2
        gsPieceName = "Front Leg"
        DrawText(dpP0, 102)

        ' The front layer is passed True here, while every other call passes False. The Sweater
        ' sub passes False for the front as well.
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, False)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, False)
        If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, False)
        If udtSetting.SeamAll > 0 Then AddSeams(103, colUSSFront, False)

        dpP0.X = 3
        dpP0.Y = udtSetting.CollarWidth * 4
        SeparatePieces(101, dpP0)

        dpP0.X = 3
        dpP0.Y = 0
        SeparatePieces(104, dpP0)

        dpP0.X = 3
        dpP0.Y = -(udtSetting.LegLength * 2.5)
        SeparatePieces(102, dpP0)

        ' The hood is moved left by NeckLength and down to the same height as the leg piece, so it
        ' sits beside it rather than over the front.
        dpP0.X = -NeckLength
        dpP0.Y = -(udtSetting.LegLength * 2.5)
        SeparatePieces(103, dpP0)


    End Sub
End Module
