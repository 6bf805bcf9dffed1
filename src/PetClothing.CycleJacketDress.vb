' Drafts two pet garment patterns, a cycle jacket and a dress, as CAD entities built from the
' module-level measurement record udtMeas and settings record udtSetting. Both routines follow the
' same path. They compute ease, a neck radius, a dart width and a leg circle, then draw the upper
' front with its shoulder dart and leg hole. The two arcs around that hole are summed into
' SleeveOpening, which later sets the width of the front leg piece, so the upper front must be
' drawn first. Each piece goes on its own numbered layer (100, 101, 102, 104); seams are then
' added per layer and layers are moved apart with SeparatePieces. Scratch points such as dpP0 and
' dpP1 are shared and overwritten, so each step sets every coordinate it reads.
Option Strict Off
Option Explicit On
Partial Module PetClothing

#Region "Cycle"
    ''' <summary>
    ''' Draws the upper front (layer 100), the back neck and collar (layer 104), the front leg
    ''' (layer 102) and the lower band (layer 101), in that order.
    ''' </summary>
    Friend Sub CycleJacket()
        '*******************************************
        '*             Draw a Cycle jacket         *
        '*******************************************
        'add some standard ease to measurements
        udtSetting.CirEase = 1 + udtMeas.BodyCir / 16
        ' Ease grows with size, for example BodyCir 24 gives CirEase 1 + 24/16 = 2.5, and NeckCir
        ' 12 gives NeckEase 1.75.
        udtSetting.NeckEase = 1 + udtMeas.NeckCir / 16
        udtSetting.LegEase = 1 + udtMeas.BodyCir / 16
        'Make sure we possess the correct measurements...
        Neck = (udtMeas.NeckCir + udtSetting.NeckEase) / 6.28318530717958
        ' For NeckCir 12 the dart opens 0.25 + 0.75 = 1.0, with half of it on each side of the
        ' dart line.
        dDartWidth = 0.25 + udtMeas.NeckCir / 16.0#
        ' The leg hole is a circle whose circumference is FLegCir plus 2, for example FLegCir 6
        ' gives a radius of 8 / 6.2832 ≈ 1.27.
        dRadius = (udtMeas.FLegCir + 2) / 6.28318530717958
        ' The half width (BodyCir + CirEase) / 2 puts the side edge at negative X; the leg centre
        ' sits LegSpan/2 in from it and is then shifted right by the radius. With 13.25 half
        ' width, LegSpan 8 and radius 1.27 that gives -(13.25 - 4) + 1.27 ≈ -7.98.
        LegCenter.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2 - udtMeas.LegSpan / 2) + dRadius
        ' Keeps the circle top 0.25 below the piece top at Length.
        LegCenter.Y = udtSetting.Length - dRadius - 0.25
        'Make the prompts
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        '*********************************************
        ' DRAW THE UPPER JACKET FRONT
        '*********************************************

        ' Neckline/Shoulder
        dpP0.X = 0
        ' The centre edge runs up X = 0 from the hem at Y = 0 to Length.
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtSetting.Length
        AddLineBP(dpP0, dpP1)
        'Draw Grain Line
        dpP0.X = -2
        dpP0.Y = 1
        dpP1.X = -2
        dpP1.Y = udtSetting.Length - 1
        DrawGrainline(dpP0, dpP1)

        'DRAW the Upper Back Neck
        dpP0.X = 0
        dpP0.Y = udtSetting.Length
        dpP1.X = -0.25
        dpP1.Y = udtSetting.Length + 0.15
        ' The neck curve ends at (-2·Neck, Length + 2·Neck), the same point the shoulder line
        ' starts from below.
        dpP2.X = -Neck * 2
        dpP2.Y = udtSetting.Length + Neck * 2
        AddArcBP(dpP0, dpP1, dpP2)
        NeckLength = LENGTHOFARC(dpP0, dpP1, dpP2)
        LocateMidArc(dpP0, dpP1, dpP2, P0)
        RectangleMarking(P0)

        'Locate the Leg Center of Rotation
        BotDart.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        BotDart.Y = udtSetting.Length - dDartWidth / 2
        LegLength = LINELENGTH(LegCenter, BotDart) - dRadius
        ' DartPt is found from BotDart toward LegCenter at LegLength and is used as the apex for
        ' placing TopDart.
        Locate(BotDart, LegCenter, LegLength, DartPt)

        '********************************************
        'Draw the Shoulder Dart
        '********************************************
        dpP0.X = -(Neck * 2)
        dpP0.Y = (udtSetting.Length + (Neck * 2))
        dpP1.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        dpP1.Y = udtSetting.Length
        ' TopDart is set in two passes: first half a dart width from the side corner toward the
        ' neck end, then from DartPt through that first point at LegLength. The second call reads
        ' the first result, so these two lines cannot swap.
        Locate(dpP1, dpP0, dDartWidth / 2, TopDart)
        Locate(DartPt, TopDart, LegLength, TopDart)
        dpP0.X = -(Neck * 2)
        dpP0.Y = (udtSetting.Length + (Neck * 2))
        AddLineBP(dpP0, TopDart)
        dpP0.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        dpP0.Y = udtSetting.Length - dDartWidth / 2
        dpP1.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        dpP1.Y = 0
        ' The side edge starts at BotDart's height, leaving the dart gap above it open, and runs
        ' down to the hem.
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        dpP1.Y = 0
        ' The hem spans the full half width and is marked at its midpoint.
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P0)
        FilledRectangleMarking(P0)

        '****************************************
        'Check the Length of the Legs...
        '****************************************
        dpP0.X = LegCenter.X + dRadius
        dpP0.Y = LegCenter.Y
        dpP1.X = LegCenter.X
        dpP1.Y = LegCenter.Y + dRadius
        Locate(LegCenter, TopDart, dRadius, P3)
        DrawArcMarkings(dpP0, dpP1, P3)
        ' The length of this arc is half of the sleeve opening.
        LegLength1 = LENGTHOFARC(dpP0, dpP1, P3)

        ' Mirrors the upper arc below the centre, ending on the circle in the direction of
        ' BotDart.
        dpP0.X = LegCenter.X + dRadius
        dpP0.Y = LegCenter.Y
        dpP1.X = LegCenter.X
        dpP1.Y = LegCenter.Y - dRadius
        Locate(LegCenter, BotDart, dRadius, P4)
        DrawArcMarkings(dpP0, dpP1, P4)
        LegLength2 = LENGTHOFARC(dpP0, dpP1, P4)
        'Draw the True Ends ..
        DrawDartLeg(P3, TopDart)
        DrawDartLeg(P4, BotDart)
        TrueDartEnd(TopDart, BotDart, LegCenter)
        SmallCircleMarking(P3)
        SmallCircleMarking(P4)
        ' The leg opening width is the two arc lengths added, for example 2.0 + 1.5 gives a front
        ' leg 3.5 wide.
        SleeveOpening = LegLength1 + LegLength2

        '*****************************************
        'Make a Hole in the Armhole
        '*****************************************
        dpP1.X = LegCenter.X - dRadius + udtSetting.SeamAll
        dpP1.Y = LegCenter.Y
        AddCircleBP(LegCenter, dpP1)

        '*********************************************
        ' Write the name of the pattern
        '*********************************************
        dpP0.X = -udtSetting.Width / 4
        dpP0.Y = udtSetting.Length / 2
        gsPieceName = "Cycle Jacket"
        DrawStyleText(dpP0, 100)

        '***********************************************
        '   DRAW THE UPPER JACKET BACK
        '***********************************************
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        'DRAW the Upper Back Neck
        dpP0.X = 0
        dpP0.Y = udtSetting.Length
        dpP1.X = -0.25
        dpP1.Y = udtSetting.Length + 0.15
        dpP2.X = -Neck * 2
        dpP2.Y = udtSetting.Length + Neck * 2
        AddArcBP(dpP0, dpP1, dpP2)
        ' Takes the handle of the most recent entity, the neck arc just added, and stores the
        ' value 3 on it through SetNumCopiesXData.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetNumCopiesXData(glEHandle0, 3)
        LocateMidArc(dpP0, dpP1, dpP2, P0)
        RectangleMarking(P0)
        dpGrain0.X = P0.X
        dpGrain0.Y = P0.Y - 0.25
        dpGrain1.X = P0.X
        ' The grainline runs down from 0.25 below the curve midpoint to 2·CollarWidth below it.
        dpGrain1.Y = P0.Y - udtSetting.CollarWidth * 2
        DrawGrainline(dpGrain0, dpGrain1)


        '*************************************************************
        '     BACK BODY
        '       Draw the back neck to shoulder dart
        '*************************************************************
        dpP0.X = -(Neck * 2)
        dpP0.Y = (udtSetting.Length + (Neck * 2))
        ' Draws a short shoulder stub 1 unit from the neck end toward TopDart, then shifted 0.25
        ' right.
        Locate(dpP0, TopDart, 1.0, P0)
        P0.X = P0.X + 0.25
        AddLineBP(dpP0, P0)

        '*********************************************
        ' DRAW THE COLLAR
        '*********************************************

        dpP0.X = 0
        dpP0.Y = udtSetting.Length - udtSetting.CollarWidth
        dpP1.X = -(Neck * 2)
        dpP1.Y = udtSetting.Length - udtSetting.CollarWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = -(Neck * 2)
        dpP0.Y = udtSetting.Length - udtSetting.CollarWidth / 2
        dpP1.X = -(Neck * 2)
        dpP1.Y = udtSetting.Length - udtSetting.CollarWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = -(Neck * 2)
        dpP0.Y = udtSetting.Length - udtSetting.CollarWidth / 2
        dpP1.X = -(Neck * 2)
        dpP1.Y = udtSetting.Length - udtSetting.CollarWidth / 2 + 0.25
        ' The third arc point is still the shoulder-stub end set above; any step placed between
        ' that stub and this arc that reassigns it would change the collar outline.
        AddArcBP(dpP0, dpP1, P0)
        dpP0.X = 0
        dpP0.Y = udtSetting.Length
        dpP1.X = 0
        dpP1.Y = udtSetting.Length - udtSetting.CollarWidth
        ' Closes the collar along the centre edge from Length down to the bottom edge.
        AddLineBP(dpP0, dpP1)
        dpP0.X = -(Neck * 2)
        dpP0.Y = udtSetting.Length - udtSetting.CollarWidth / 2
        gsPieceName = "Collar"
        DrawText(dpP0, 104)

        '*********************************************
        ' DRAW THE FRONT LEG
        '*********************************************
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtSetting.LegLength
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P0)
        ' Notches at the middle of both side edges.
        LeftNotch(P0)
        dpP0.X = 0
        dpP0.Y = udtSetting.LegLength
        dpP1.X = SleeveOpening
        dpP1.Y = udtSetting.LegLength
        AddLineBP(dpP0, dpP1)
        'Make the Prompt
        SmallCircleMarking(dpP0)
        SmallCircleMarking(dpP1)
        dpP0.X = SleeveOpening
        dpP0.Y = udtSetting.LegLength
        dpP1.X = SleeveOpening
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P0)
        RightNotch(P0)
        dpP0.X = SleeveOpening
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpGrain0.X = SleeveOpening / 2
        dpGrain0.Y = udtSetting.LegLength - 0.5
        dpGrain1.X = SleeveOpening / 2
        dpGrain1.Y = 0.5
        DrawGrainline(dpGrain0, dpGrain1)

        dpP0.X = SleeveOpening / 4
        dpP0.Y = 2
        gsPieceName = "Front Leg"
        DrawText(dpP0, 102)

        '*********************************************
        ' DRAW THE LOWER JACKET FRONT
        '*********************************************
        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)
        'Band
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtSetting.CollarWidth * 2
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth * 2
        dpP1.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        dpP1.Y = udtSetting.CollarWidth * 2
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P0)
        FilledRectangleMarking(P0)
        dpP0.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        dpP0.Y = udtSetting.CollarWidth * 2
        dpP1.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P0)
        FilledRectangleMarking(P0)
        ' The grainline sits at a quarter of the eased body circumference.
        dpGrain0.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2 / 2)
        dpGrain0.Y = udtSetting.CollarWidth * 2 - 0.25
        dpGrain1.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2 / 2)
        dpGrain1.Y = 0.25
        DrawGrainline(dpGrain0, dpGrain1)
        ' The label X uses BodyCir / 4 without ease.
        dpP0.X = -(udtMeas.BodyCir / 4)
        dpP0.Y = udtSetting.CollarWidth / 2
        gsPieceName = "Lower Band"
        DrawText(dpP0, 101)

        '************************************
        '         ADD SEAM AND DART MARGIN
        '************************************
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, False)
        ' Moves the pieces apart by layer: back by (10, 2·CollarWidth), leg by (5, 0), band by (0,
        ' -4·CollarWidth).
        dpP0.X = 10
        dpP0.Y = udtSetting.CollarWidth * 2
        SeparatePieces(104, dpP0)
        dpP0.X = 5
        dpP0.Y = 0
        SeparatePieces(102, dpP0)
        dpP0.X = 0
        dpP0.Y = -udtSetting.CollarWidth * 4
        SeparatePieces(101, dpP0)
    End Sub
#End Region

#Region "Dress"
    ''' <summary>
    ''' Drafts the same front bodice and leg as CycleJacket, but the front stops at half length, the
    ''' collar is cut back from the neck, and a curved skirt on layer 101 replaces the band.
    ''' </summary>
    Friend Sub Dress()
        '*******************************************
        '*             Draw a Dress jacket         *
        '*******************************************
        'add some standard ease to measurements
        udtSetting.CirEase = 1 + udtMeas.BodyCir / 16
        udtSetting.NeckEase = 1 + udtMeas.NeckCir / 16
        udtSetting.LegEase = 1 + udtMeas.BodyCir / 16
        'Make sure we possess the correct measurements...
        Neck = (udtMeas.NeckCir + udtSetting.NeckEase) / 6.28318530717958
        dDartWidth = 0.25 + udtMeas.NeckCir / 16.0#
        dRadius = (udtMeas.FLegCir + 2) / 6.28318530717958
        LegCenter.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2 - udtMeas.LegSpan / 2) + dRadius
        LegCenter.Y = udtSetting.Length - dRadius - 0.25
        'Make the prompts
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        '*********************************************
        ' DRAW THE UPPER JACKET FRONT
        '*********************************************

        ' Neckline/Shoulder
        dpP0.X = 0
        ' Only the upper half of the centre edge, from Length/2 to Length, is drawn with DrawCF;
        ' its label sits at 0.67 of the length.
        dpP0.Y = udtSetting.Length / 2
        dpP1.X = 0
        dpP1.Y = udtSetting.Length
        DrawCF(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = udtSetting.Length * 0.67
        DrawCFText(100, dpP0)

        'DRAW the prompts
        dpP0.X = 3
        dpP0.Y = udtSetting.Length
        dpP1.X = 3
        dpP1.Y = udtSetting.Length / 2
        AddLineBP(dpP0, dpP1)
        dpP0.X = 3
        dpP0.Y = udtSetting.Length / 2
        dpP1.X = 0
        dpP1.Y = udtSetting.Length / 2
        AddLineBP(dpP0, dpP1)
        dpP0.X = 3
        dpP0.Y = udtSetting.Length
        dpP1.X = 0
        dpP1.Y = udtSetting.Length
        AddLineBP(dpP0, dpP1)
        dpP0.X = 1
        dpP0.Y = udtSetting.Length
        dpP1.X = 1
        dpP1.Y = udtSetting.Length / 2
        DrawMarkings(dpP0, dpP1)

        'DRAW the Upper Back Neck
        dpP0.X = 0
        dpP0.Y = udtSetting.Length
        dpP1.X = -0.25
        dpP1.Y = udtSetting.Length + 0.15
        dpP2.X = -Neck * 2
        dpP2.Y = udtSetting.Length + Neck * 2
        AddArcBP(dpP0, dpP1, dpP2)
        NeckLength = LENGTHOFARC(dpP0, dpP1, dpP2)
        LocateMidArc(dpP0, dpP1, dpP2, P0)
        RectangleMarking(P0)

        'Locate the Leg Center of Rotation
        BotDart.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        BotDart.Y = udtSetting.Length - dDartWidth / 2
        LegLength = LINELENGTH(LegCenter, BotDart) - dRadius
        Locate(BotDart, LegCenter, LegLength, DartPt)

        '********************************************
        'Draw the Shoulder Dart
        '********************************************
        dpP0.X = -(Neck * 2)
        dpP0.Y = (udtSetting.Length + (Neck * 2))
        dpP1.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        dpP1.Y = udtSetting.Length
        Locate(dpP1, dpP0, dDartWidth / 2, TopDart)
        Locate(DartPt, TopDart, LegLength, TopDart)
        dpP0.X = -(Neck * 2)
        dpP0.Y = (udtSetting.Length + (Neck * 2))
        AddLineBP(dpP0, TopDart)
        dpP0.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        dpP0.Y = udtSetting.Length - dDartWidth / 2
        dpP1.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        ' The side edge ends at half length, and that waist corner gets a filled circle.
        dpP1.Y = udtSetting.Length / 2
        AddLineBP(dpP0, dpP1)
        FilledCircleMarking(dpP1)
        dpP0.X = 0
        dpP0.Y = udtSetting.Length / 2
        dpP1.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        dpP1.Y = udtSetting.Length / 2
        ' The waist line joins the centre edge to the side edge at Length/2, with a filled
        ' rectangle at the centre end.
        AddLineBP(dpP0, dpP1)
        FilledRectangleMarking(dpP0)

        '****************************************
        'Check the Lenght of the Legs...
        '****************************************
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
        'Drak the True Ends ..
        DrawDartLeg(P3, TopDart)
        DrawDartLeg(P4, BotDart)
        TrueDartEnd(TopDart, BotDart, LegCenter)
        SmallCircleMarking(P3)
        SmallCircleMarking(P4)
        SleeveOpening = LegLength1 + LegLength2

        '*****************************************
        'Make a Hole in the Armhole
        '*****************************************
        dpP1.X = LegCenter.X - dRadius + udtSetting.SeamAll
        dpP1.Y = LegCenter.Y
        AddCircleBP(LegCenter, dpP1)

        '*********************************************
        ' Write the name of the pattern
        '*********************************************
        dpP0.X = -udtSetting.Width / 4
        dpP0.Y = udtSetting.Length - udtSetting.Length / 3
        gsPieceName = "Dress"
        DrawStyleText(dpP0, 100)

        '***********************************************
        'DRAW THE BACK NECK, COLLAR, OVERBACK
        '***********************************************
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' DRAW the Back neck
        dpP0.X = 0
        dpP0.Y = udtSetting.Length
        dpP1.X = -0.25
        dpP1.Y = udtSetting.Length + 0.15
        dpP2.X = -Neck * 2
        dpP2.Y = udtSetting.Length + Neck * 2
        ' Finds a point 0.25 along the neck curve from its outer end, so the back-neck arc stops
        ' short of the shoulder point.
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

        '*************************************************************
        '     BACK BODY
        '       Draw the back neck to shoulder dart
        '*************************************************************
        dpP0.X = -(Neck * 2)
        dpP0.Y = (udtSetting.Length + (Neck * 2))
        ' Places a point CollarWidth + 1 from the neck end toward TopDart, then passes it to
        ' LinePt with that distance and a 20 degree angle from DEG2RAD.
        Locate(dpP0, TopDart, udtSetting.CollarWidth + 1, P0)
        LinePt(dpP0, P0, udtSetting.CollarWidth + 1, DEG2RAD(20), P0)
        ' Joins the shortened back-neck arc's end to that point, closing the outer side of the
        ' collar.
        AddLineBP(P1, P0)
        dpP0.X = -0.25
        dpP0.Y = udtSetting.Length - udtSetting.CollarWidth
        dpP1.X = -0.5
        dpP1.Y = udtSetting.Length + 0.15 - udtSetting.CollarWidth
        ' The inner collar curve is the neck curve shifted down by CollarWidth and 0.25 left,
        ' ending at the same outer point.
        AddArcBP(dpP0, dpP1, P0)
        dpP0.X = 0
        dpP0.Y = udtSetting.Length
        dpP1.X = -0.25
        dpP1.Y = udtSetting.Length - udtSetting.CollarWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = P0.X + 2
        dpP0.Y = P0.Y - 1.5
        gsPieceName = "Collar"
        DrawText(dpP0, 104)

        '*********************************************
        ' DRAW THE Lower Dress
        '*********************************************

        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)

        '**************************************************
        ' Draw the Front Skirt
        '**************************************************
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        ' The skirt height is Length - BodyLength/3, for example Length 20 and BodyLength 18 give
        ' 14.
        dpP1.Y = udtSetting.Length - udtMeas.BodyLength / 3
        DrawCF(dpP0, dpP1)
        'Draw the Prompts
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 3
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 3
        dpP0.Y = udtSetting.Length - udtMeas.BodyLength / 3
        dpP1.X = 0
        dpP1.Y = udtSetting.Length - udtMeas.BodyLength / 3
        AddLineBP(dpP0, dpP1)
        dpP0.X = 3
        dpP0.Y = udtSetting.Length - udtMeas.BodyLength / 3
        dpP1.X = 3
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 1
        dpP0.Y = udtSetting.Length - udtMeas.BodyLength / 3
        dpP1.X = 1
        dpP1.Y = 0
        DrawMarkings(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = udtSetting.Length - udtMeas.BodyLength / 3
        dpP1.X = -0.25
        dpP1.Y = udtSetting.Length - udtMeas.BodyLength / 3
        ' Both skirt edges are arcs to one far point at 1.25·BodyCir out and 2 units above the
        ' skirt top, for example (-30, 16) for BodyCir 24 and skirt height 14.
        dpP2.X = -(udtMeas.BodyCir / 2 * 2.5)
        dpP2.Y = udtSetting.Length - udtMeas.BodyLength / 3 + 2
        AddArcBP(dpP0, dpP1, dpP2)
        FilledRectangleMarking(dpP0)
        FilledCircleMarking(dpP2)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -0.25
        dpP1.Y = 0
        dpP2.X = -(udtMeas.BodyCir / 2 * 2.5)
        dpP2.Y = udtSetting.Length - udtMeas.BodyLength / 3 + 2
        ' The hem arc starts at the origin and ends at the same far point, so the skirt closes
        ' there.
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = -3
        dpP0.Y = (udtSetting.Length - udtMeas.BodyLength / 3) / 2
        gsPieceName = "Dress Skirt"
        DrawText(dpP0, 101)


        '*********************************************
        ' DRAW THE FRONT LEG
        '*********************************************
        gActiveCAD.SetLayer(-1, 102)
        ' Same leg piece as the jacket; SleeveOpening comes from the arcs measured on this dress's
        ' front.
        gActiveCAD.SetColor(-1, colUSFront)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtSetting.LegLength
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P0)
        LeftNotch(P0)
        dpP0.X = 0
        dpP0.Y = udtSetting.LegLength
        dpP1.X = SleeveOpening
        dpP1.Y = udtSetting.LegLength
        AddLineBP(dpP0, dpP1)
        'Make the Prompt
        SmallCircleMarking(dpP0)
        SmallCircleMarking(dpP1)
        dpP0.X = SleeveOpening
        dpP0.Y = udtSetting.LegLength
        dpP1.X = SleeveOpening
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P0)
        RightNotch(P0)
        dpP0.X = SleeveOpening
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpGrain0.X = SleeveOpening / 2
        dpGrain0.Y = udtSetting.LegLength - 0.5
        dpGrain1.X = SleeveOpening / 2
        dpGrain1.Y = 0.5
        DrawGrainline(dpGrain0, dpGrain1)
        dpP0.X = SleeveOpening / 3
        dpP0.Y = 2
        gsPieceName = "Front Leg"
        DrawText(dpP0, 102)

        '************************************
        '         ADD SEAM AND DART MARGIN
        '************************************
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, False)
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, False)
        If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, False)
        ' Moves the skirt by (0, -4), the collar by (10, 0) and the leg by (5, -4).
        dpP0.X = 0
        dpP0.Y = -4
        SeparatePieces(101, dpP0)
        dpP0.X = 10
        dpP0.Y = 0
        SeparatePieces(104, dpP0)
        dpP0.X = 5
        dpP0.Y = -4
        SeparatePieces(102, dpP0)
    End Sub

#End Region


End Module
