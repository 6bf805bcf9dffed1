' Drafts the pattern pieces for two pet garments, a T-shirt and a vest, into the active CAD
' drawing from the shared measurement (udtMeas) and setting (udtSetting) records. Each routine
' derives eases and radii, then draws each piece on its own layer and colour, with x = 0 as the
' centre front, negative x toward the side, and y rising from the hem at 0 to Length. Some
' entities are tagged with XData through the handle that gActiveCAD.Last returns just after they
' are drawn. Lengths measured while drafting the front are kept in module-level variables and
' reused to size later pieces, so the front must be drawn first. Seam allowances are added only
' when SeamAll is positive, and SeparatePieces then moves pieces to offsets so they do not
' overlap.
Partial Module PetClothing

    ''' <summary>
    ''' Draws the T-shirt front half, collar, lower band and leg sleeve; the neck arc length and the
    ''' two leg-hole arc lengths measured on the front set the collar and sleeve widths.
    ''' </summary>
    Friend Sub TShirt()
        ' All eases scale with the measurements; e.g. BodyCir 32 and NeckCir 16 give CirEase 2,
        ' NeckEase 3 and LegEase 3.
        udtSetting.CirEase = 1 + udtMeas.BodyCir / 32
        udtSetting.NeckEase = 2 + udtMeas.NeckCir / 16
        udtSetting.LegEase = 1 + udtMeas.BodyCir / 16
        ' Dividing the eased neck circumference by 2π gives a radius; with NeckCir 16 it is 19 /
        ' 6.283 ≈ 3.02, and the neck arc ends 2*Neck across and 2*Neck above the top edge.
        Neck = (udtMeas.NeckCir + udtSetting.NeckEase) / 6.28318530717958
        dDartWidth = 0.25 + udtMeas.NeckCir / 16
        ' Leg-hole radius from the front leg circumference plus 2; FLegCir 10 gives 12 / 6.283 ≈
        ' 1.91.
        dRadius = (udtMeas.FLegCir + 2) / 6.28318530717958
        ' The centre is set in from the side edge (half the eased body circumference) by half the
        ' leg span, then moved back by one radius; e.g. BodyCir 32, LegSpan 8, Length 20 give X =
        ' -(17 - 4) + 1.91 ≈ -11.09 and Y = 20 - 1.91 - 0.25 ≈ 17.84.
        LegCenter.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2 - udtMeas.LegSpan / 2) + dRadius
        LegCenter.Y = udtSetting.Length - dRadius - 0.25

        '*****************************
        ' FRONT - UFRONT in white
        '*****************************
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        dpP0.X = 0 : dpP0.Y = -udtSetting.SeamAll
        dpP1.X = 0 : dpP1.Y = udtSetting.Length + udtSetting.SeamAll
        DrawCF(dpP0, dpP1)
        ' Last must run straight after DrawCF, so the mirror-line XData goes on the centre-front
        ' line and not on a later entity.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetMirrorLineXData(glEHandle0)
        dpP0.X = 0 : dpP0.Y = udtSetting.Length / 2
        DrawFoldlineText(100, dpP0, 90)

        'using location points calculated in drafting
        dpP0.X = 0 : dpP0.Y = udtSetting.Length
        dpP1.X = -2 / 8 : dpP1.Y = udtSetting.Length + 1.2 / 8
        dpP2.X = -Neck * 2 : dpP2.Y = udtSetting.Length + Neck * 2
        AddArcBP(dpP0, dpP1, dpP2)
        ' Only half the neck is drawn because the front is mirrored about centre front, so the
        ' collar later uses 2 * NeckLength - 2/8.
        NeckLength = LENGTHOFARC(dpP0, dpP1, dpP2)
        RectangleMarking(dpP0)

        BotDart.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        BotDart.Y = udtSetting.Length - dDartWidth / 2
        ' LegLength is the distance from the lower dart point to the edge of the leg circle: the
        ' centre distance minus the radius.
        LegLength = LINELENGTH(LegCenter, BotDart) - dRadius
        Locate(BotDart, LegCenter, LegLength, DartPt)
        dpP0.X = -Neck * 2 : dpP0.Y = udtSetting.Length + Neck * 2
        dpP1.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        dpP1.Y = udtSetting.Length
        ' TopDart starts half a dart width from the top side corner, heading toward the shoulder
        ' end of the neck arc.
        Locate(dpP1, dpP0, dDartWidth / 2, TopDart)
        ' TopDart is passed as both input and output, so it is overwritten with a point LegLength
        ' from DartPt. This makes the upper dart leg as long as the lower one.
        Locate(DartPt, TopDart, LegLength, TopDart)
        dpP0.X = -Neck * 2 : dpP0.Y = udtSetting.Length + Neck * 2
        AddLineBP(dpP0, TopDart)
        dpP0.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        dpP0.Y = udtSetting.Length - dDartWidth / 2
        dpP1.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2) : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        FilledRectangleMarking(dpP0)

        'bisect the 45 degree angle
        dpP0.X = LegCenter.X + dRadius : dpP0.Y = LegCenter.Y
        dpP1.X = LegCenter.X : dpP1.Y = LegCenter.Y + dRadius
        ' P3 and P4 lie on the leg circle toward the two dart ends. Each quarter arc is measured
        ' from the circle's rightmost point through its top or bottom point to them.
        Locate(LegCenter, TopDart, dRadius, P3)
        DrawArcMarkings(dpP0, dpP1, P3)
        LegLength1 = LENGTHOFARC(dpP0, dpP1, P3)
        dpP0.X = LegCenter.X + dRadius : dpP0.Y = LegCenter.Y
        dpP1.X = LegCenter.X : dpP1.Y = LegCenter.Y - dRadius
        Locate(LegCenter, BotDart, dRadius, P4)
        DrawArcMarkings(dpP0, dpP1, P4)
        LegLength2 = LENGTHOFARC(dpP0, dpP1, P4)
        DrawDartLeg(P3, TopDart)
        DrawDartLeg(P4, BotDart)
        TrueDartEnd(TopDart, BotDart, LegCenter)
        SmallCircleMarking(P3)
        SmallCircleMarking(P4)
        SleeveOpening = LegLength1 + LegLength2
        ' The point given with the circle sits SeamAll closer to the centre than dRadius, so the
        ' drawn circle lies inside the leg-hole radius by the seam allowance.
        dpP1.X = LegCenter.X - dRadius + udtSetting.SeamAll : dpP1.Y = LegCenter.Y
        AddCircleBP(LegCenter, dpP1)

        'NAME THE PIECE
        dpP0.X = -udtSetting.Width / 3
        dpP0.Y = udtSetting.Length / 2
        ' The text routines take only a point and a layer, so gsPieceName has to be assigned
        ' before each call.
        gsPieceName = "TShirt"
        DrawStyleText(dpP0, 100)

        '***********************
        'COLLAR - UBACK in white
        '***********************
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        dpP0.X = 0 : dpP0.Y = 0
        ' The collar is a rectangle twice CollarWidth tall, with notches at the midpoints of its
        ' short ends and rectangle markings at the midpoints of its long edges.
        dpP1.X = 0 : dpP1.Y = udtSetting.CollarWidth * 2
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        ' Only the first short edge is flagged do-not-copy; the handle is read right after that
        ' edge is added.
        SetDoNotCopyXData(glEHandle0)
        LocateMid(dpP0, dpP1, P0)
        LeftNotch(P0)
        dpP0.X = 0 : dpP0.Y = udtSetting.CollarWidth * 2
        dpP1.X = NeckLength * 2 - 2 / 8 : dpP1.Y = udtSetting.CollarWidth * 2
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P0)
        RectangleMarking(P0)
        dpP0.X = NeckLength * 2 - 2 / 8 : dpP0.Y = udtSetting.CollarWidth * 2
        dpP1.X = NeckLength * 2 - 2 / 8 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P0)
        RightNotch(P0)
        dpP0.X = NeckLength * 2 - 2 / 8 : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P0)
        RectangleMarking(P0)

        'draw the grainline
        dpGrain0.X = NeckLength : dpGrain0.Y = udtSetting.CollarWidth * 2 - 2 / 8
        dpGrain1.X = NeckLength : dpGrain1.Y = 2 / 8
        DrawGrainline(dpGrain0, dpGrain1)

        'NAME THE PIECE
        dpP0.X = NeckLength / 4
        dpP0.Y = udtSetting.CollarWidth / 2
        gsPieceName = "Collar"
        DrawText(dpP0, 104)


        '**********************
        ' TWO LOWER BANDS- UCFRONT in white
        '**********************
        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = udtSetting.CollarWidth * 2
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)
        LocateMid(dpP0, dpP1, P0)
        LeftNotch(P0)
        dpP0.X = 0 : dpP0.Y = udtSetting.CollarWidth * 2
        ' The band length is BodyCir - 1, so with BodyCir 32 the band is 31 long and 2 *
        ' CollarWidth tall.
        dpP1.X = udtMeas.BodyCir - 1 : dpP1.Y = udtSetting.CollarWidth * 2
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P0)
        FilledRectangleMarking(P0)
        dpP0.X = udtMeas.BodyCir - 1 : dpP0.Y = udtSetting.CollarWidth * 2
        dpP1.X = udtMeas.BodyCir - 1 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P0)
        RightNotch(P0)
        dpP0.X = udtMeas.BodyCir - 1 : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P0)
        FilledRectangleMarking(P0)

        'draw the grainline
        dpGrain0.X = (udtMeas.BodyCir - 1) / 2 : dpGrain0.Y = udtSetting.CollarWidth * 2 - 2 / 8
        dpGrain1.X = (udtMeas.BodyCir - 1) / 2 : dpGrain1.Y = 2 / 8
        DrawGrainline(dpGrain0, dpGrain1)

        'NAME THE PIECE
        dpP0.X = udtMeas.BodyCir / 2
        dpP0.Y = udtSetting.CollarWidth / 2
        gsPieceName = "Lower Band"
        DrawText(dpP0, 101)

        '******************************
        ' sleeves-USFRONT in blue/red
        '******************************
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)
        dpP0.X = 0 : dpP0.Y = 0
        ' udtSetting.LegLength is the sleeve height. It is a separate value from the module-level
        ' LegLength measured for the dart.
        dpP1.X = 0 : dpP1.Y = udtSetting.LegLength
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P0)
        LeftNotch(P0)
        dpP0.X = 0 : dpP0.Y = udtSetting.LegLength
        dpP1.X = SleeveOpening - 2 / 8 : dpP1.Y = udtSetting.LegLength
        AddLineBP(dpP0, dpP1)
        SmallCircleMarking(dpP0)
        SmallCircleMarking(dpP1)
        dpP0.X = SleeveOpening - 2 / 8 : dpP0.Y = udtSetting.LegLength
        dpP1.X = SleeveOpening - 2 / 8 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P0)
        RightNotch(P0)
        dpP0.X = SleeveOpening - 2 / 8 : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        SmallCircleMarking(dpP0)
        SmallCircleMarking(dpP1)

        'draw the grainline
        dpGrain0.X = SleeveOpening / 2 : dpGrain0.Y = udtSetting.LegLength - 1 / 2
        dpGrain1.X = SleeveOpening / 2 : dpGrain1.Y = 1 / 2
        DrawGrainline(dpGrain0, dpGrain1)

        'NAME THE PIECE
        dpP0.X = SleeveOpening / 4 : dpP0.Y = 2
        gsPieceName = "Front Leg"
        DrawText(dpP0, 102)

        '*********************
        'ADD SEAMS TO MARKINGS
        '*********************
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, False)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, False)
        If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, False)
        If udtSetting.SeamAll > 0 Then AddSeams(103, colUSSFront, False)

        '***********_______*************
        ' SEPARATE THE PIECES-CUT THE SEAMS
        '***********_______*************
        dpP0.X = 3 : dpP0.Y = udtSetting.CollarWidth * 4
        SeparatePieces(101, dpP0)
        dpP0.X = 3 : dpP0.Y = 0
        SeparatePieces(104, dpP0)
        dpP0.X = 3 : dpP0.Y = -udtSetting.LegLength * 5 / 2
        SeparatePieces(102, dpP0)
        dpP0.X = -NeckLength : dpP0.Y = -udtSetting.LegLength * 5 / 2
        SeparatePieces(103, dpP0)
    End Sub

    ''' <summary>
    ''' Draws the vest front half, the neck strap and the tummy strap. The front and the strap
    ''' divide one neck arc at its midpoint and share the line from that midpoint to a common
    ''' shoulder point.
    ''' </summary>
    Friend Sub Vest()
        '****************
        'FRONT - UFRONT in white
        '*****************
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        ' The vest uses a smaller neck ease than the T-shirt; NeckCir 16 gives NeckEase 1.25 and
        ' Neck ≈ 17.25 / 6.283 ≈ 2.75.
        udtSetting.NeckEase = 1 / 4 + udtMeas.NeckCir / 16
        Neck = (udtMeas.NeckCir + udtSetting.NeckEase) / 6.28318530717958
        CollarLength = udtMeas.NeckCir * 0.67
        FinLength = udtSetting.Length
        dpP0.X = 0 : dpP0.Y = -udtSetting.SeamAll
        dpP1.X = 0 : dpP1.Y = udtSetting.Length + udtSetting.SeamAll
        DrawCF(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetMirrorLineXData(glEHandle0)
        dpP0.X = 0 : dpP0.Y = udtSetting.Length / 2
        DrawFoldlineText(100, dpP0, 90)
        dpP0.X = 0 : dpP0.Y = udtSetting.Length
        dpP1.X = -2 / 8 : dpP1.Y = udtSetting.Length
        dpP2.X = -Neck * 2 : dpP2.Y = udtSetting.Length + Neck * 2
        ' dpMidNeck splits the neck arc. The front keeps the centre-front half, and dpMidNeck1,
        ' 2/8 along the arc from its outer end, is the through point for the strap's half.
        LocateMidArc(dpP0, dpP1, dpP2, dpMidNeck)
        LocatePtArc(dpP2, dpP1, dpP0, 2 / 8, dpMidNeck1)
        AddArcBP(dpP0, dpP1, dpMidNeck)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetNumCopiesXData(glEHandle0, 1)

        dpP0.X = -(Neck + 1 + udtMeas.NeckCir / 4)
        dpP0.Y = udtSetting.Length + Neck - 2
        AddLineBP(dpP0, dpMidNeck)
        LocateMid(dpP0, dpMidNeck, P0)
        RectangleMarking(P0)
        dpP0.X = -(Neck + 1 + udtMeas.NeckCir / 4)
        dpP0.Y = udtSetting.Length + Neck - 2
        ' The front half is BodyCir/4 wide, so mirroring gives BodyCir/2. With BodyCir 32 and
        ' Length 20, the side line runs at x = -8 from y = 10 down to y = 5.
        dpP1.X = -(udtMeas.BodyCir / 4)
        dpP1.Y = udtSetting.Length / 2 + 2 / 8
        dpP2.X = -(udtMeas.BodyCir / 4)
        dpP2.Y = udtSetting.Length / 2
        ' The armhole curve runs from the shared point to the top of the side line, passing 2/8
        ' above it.
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = -(udtMeas.BodyCir / 4)
        dpP0.Y = udtSetting.Length / 2
        dpP1.X = -(udtMeas.BodyCir / 4)
        dpP1.Y = udtSetting.Length / 2 - udtSetting.Length / 4
        AddLineBP(dpP0, dpP1)
        CircleMarking(dpP0)
        CircleMarking(dpP1)
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = -2 / 8 : dpP1.Y = 0
        dpP2.X = -(udtMeas.BodyCir / 4)
        dpP2.Y = udtSetting.Length / 2 - udtSetting.Length / 4
        ' The hem curves from the centre-front bottom to the bottom of the side line, a quarter of
        ' Length above the hem.
        AddArcBP(dpP0, dpP1, dpP2)

        'name the piece
        dpP0.X = -(udtSetting.Width / 6)
        dpP0.Y = udtSetting.Length / 2
        gsPieceName = "Vest"
        DrawStyleText(dpP0, 100)

        '*****************************
        ' NECK TIE - UCFRONT in white
        '*****************************
        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)
        dpP0.X = -(Neck * 2)
        dpP0.Y = udtSetting.Length + Neck * 2
        AddArcBP(dpP0, dpMidNeck1, dpMidNeck)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetNumCopiesXData(glEHandle0, 3)
        dpP0.X = -(Neck * 2)
        dpP0.Y = udtSetting.Length + Neck * 2
        dpP1.X = -(Neck * 2 + udtMeas.NeckCir / 4)
        dpP1.Y = udtSetting.Length + Neck * 2
        DrawMarkings(dpP0, dpP1)

        'draw the grainline
        dpGrain0.X = -(Neck * 2 + udtMeas.NeckCir / 8)
        dpGrain0.Y = udtSetting.Length + Neck * 2 - 1 / 2
        dpGrain1.X = -(Neck * 2 + udtMeas.NeckCir / 8)
        dpGrain1.Y = udtSetting.Length + Neck - 1
        DrawGrainline(dpGrain0, dpGrain1)
        ' The strap is NeckCir/4 wide and extends 1 above the outer end of the neck arc. Its lower
        ' edge curves down to the shared point, starting 1/4 below its outer corner.
        dpP0.X = -(Neck * 2)
        dpP0.Y = udtSetting.Length + Neck * 2 + 1
        dpP1.X = -(Neck * 2 + udtMeas.NeckCir / 4)
        dpP1.Y = udtSetting.Length + Neck * 2 + 1
        AddLineBP(dpP0, dpP1)
        dpP0.X = -(Neck * 2)
        dpP0.Y = udtSetting.Length + Neck * 2
        dpP1.X = -(Neck * 2)
        dpP1.Y = udtSetting.Length + Neck * 2 + 1
        AddLineBP(dpP0, dpP1)
        dpP0.X = -(Neck * 2 + udtMeas.NeckCir / 4)
        dpP0.Y = udtSetting.Length + Neck * 2
        dpP1.X = -(Neck * 2 + udtMeas.NeckCir / 4)
        dpP1.Y = udtSetting.Length + Neck * 2 + 1
        AddLineBP(dpP0, dpP1)
        dpP0.X = -(Neck * 2 + udtMeas.NeckCir / 4)
        dpP0.Y = udtSetting.Length + Neck * 2
        dpP1.X = -(Neck * 2 + udtMeas.NeckCir / 4)
        dpP1.Y = udtSetting.Length + Neck * 2 - 1 / 4
        dpP2.X = -(Neck + 1 + udtMeas.NeckCir / 4)
        dpP2.Y = udtSetting.Length + Neck - 2
        AddArcBP(dpP0, dpP1, dpP2)


        dpP0.X = -(Neck + 1 + udtMeas.NeckCir / 4)
        dpP0.Y = udtSetting.Length + Neck - 2
        AddLineBP(dpP0, dpMidNeck)
        LocateMid(dpP0, dpMidNeck, P0)
        RectangleMarking(P0)
        'NAME THE PIECE
        dpP0.X = -(Neck * 3)
        dpP0.Y = udtSetting.Length + Neck + 1
        gsPieceName = "Vest Neck Strap"
        DrawText(dpP0, 101)

        '**********************************************
        ' TWO PERIMETER SPACERS-USSFRONT in blue/yellow
        '************************************************
        gActiveCAD.SetLayer(-1, 143)
        gActiveCAD.SetColor(-1, colStraps)
        dpP0.X = 0 : dpP0.Y = 0
        ' The tummy strap is BodyCir/2 by Length/4, e.g. 16 by 5. Its top and sides are always
        ' drawn; the bottom depends on Gender.
        dpP1.X = 0 : dpP1.Y = udtSetting.Length / 4
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0 : dpP0.Y = udtSetting.Length / 4
        dpP1.X = udtMeas.BodyCir / 2 : dpP1.Y = udtSetting.Length / 4
        AddLineBP(dpP0, dpP1)
        dpP0.X = udtMeas.BodyCir / 2 : dpP0.Y = udtSetting.Length / 4
        dpP1.X = udtMeas.BodyCir / 2 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        CircleMarking(dpP0)
        CircleMarking(dpP1)

        ' Gender 0 gives a curved bottom through (BodyCir/4, Length/16), e.g. (8, 1.25). Its
        ' grainline stops 2/8 above that peak. Gender 1 gives a straight bottom, and any other
        ' value draws no bottom edge or grainline.
        Select Case udtMeas.Gender
            Case 0
                dpP0.X = udtMeas.BodyCir / 2 : dpP0.Y = 0
                dpP1.X = udtMeas.BodyCir / 4
                dpP1.Y = udtSetting.Length / 4 / 4
                dpP2.X = 0 : dpP2.Y = 0
                AddArcBP(dpP0, dpP1, dpP2)
                dpGrain0.X = udtMeas.BodyCir / 4 : dpGrain0.Y = udtSetting.Length / 4 - 2 / 8
                dpGrain1.X = udtMeas.BodyCir / 4 : dpGrain1.Y = udtSetting.Length / 4 / 4 + 2 / 8
                DrawGrainline(dpGrain0, dpGrain1)
            Case 1
                dpP0.X = udtMeas.BodyCir / 2 : dpP0.Y = 0
                dpP1.X = 0 : dpP1.Y = 0
                AddLineBP(dpP0, dpP1)
                dpGrain0.X = udtMeas.BodyCir / 4 : dpGrain0.Y = udtSetting.Length / 4 - 1 / 4
                dpGrain1.X = udtMeas.BodyCir / 4 : dpGrain1.Y = 0 + 1 / 4
                DrawGrainline(dpGrain0, dpGrain1)
        End Select

        'NAME THE PIECE
        dpP0.X = 1 : dpP0.Y = udtSetting.Length / 8
        gsPieceName = "Vest Tummy Strap"
        DrawText(dpP0, 143)


        '**********************
        'add seams
        '**********************
        If udtSetting.SeamAll > 0 Then AddSeams(143, colStraps, False)
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)

        '**********************
        ' SEPARATE the pieces-CUT the SEAMS
        '********************
        dpP0.X = 3 : dpP0.Y = 0
        SeparatePieces(143, dpP0)
        ' The tummy strap is moved to (3, 0) and the neck strap to (0, 3); the front stays where
        ' it was drafted.
        dpP0.X = 0 : dpP0.Y = 3
        SeparatePieces(101, dpP0)

    End Sub
End Module
