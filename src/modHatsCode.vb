' Draws the flat pattern pieces for a range of hat styles into the active CAD drawing, with one
' Friend Sub per style, each sized from udtSetting (Circum, Height, Depth, Width, SeamAll). Each
' sub repeats the same cycle: pick a layer and colour for a piece, load the shared scratch points
' with coordinates, draw edges with AddLineBP, AddArcBP and AddCircleBP, and label the piece. Most
' subs also tag chosen entities through gActiveCAD.Last and the XData helpers. After every piece
' exists, seam allowances are added per layer when SeamAll is positive. Each sub calls AddSeams
' before any SeparatePieces moves a layer apart. The module-level points and scalars are scratch
' state that is overwritten throughout each sub.
Option Strict Off
Option Explicit On

Module modHatsCode
    ''' <summary>
    ''' Receives the Boolean returned by each gActiveCAD.Last call. The handle that call leaves in
    ''' glEHandle0 is what the next XData or colour call acts on, so Last must come straight after
    ''' the drawing call whose entity is to be tagged.
    ''' </summary>
    Dim bReturnVal As Boolean = False
    ''' <summary>
    ''' Scratch endpoints and arc points passed to the drawing helpers. Every sub shares them and
    ''' With blocks reset them before each use, so any field a step reads must have been set earlier
    ''' in the same sub. Several steps deliberately read values an earlier step left behind.
    ''' </summary>
    Dim dpP0, dpP1, dpP2 As modStructures.Point2d
    ''' <summary>
    ''' Computed points filled by LocatePtArc, LocateMid, LocateMidArc, LinePt and Locate. Some are
    ''' carried across a sub, such as the arc middle P0 that later starts a centre-front line.
    ''' </summary>
    Dim P0, P1, P2, P10, P3, P4, P5, P6 As modStructures.Point2d
    ''' <summary>
    ''' Shared scalars. LegLength holds an arc length or a line length depending on its last
    ''' assignment, CRadius holds a radius derived from Circum, and dAngle/dHeight hold the rotation
    ''' and text height passed to AddText.
    ''' </summary>
    Dim LegLength, dAngle, dHeight, CRadius As Double

    ''' <summary>
    ''' Sun hat with a brim (layer 100), band (101) and round crown (102). All brim edges are
    ''' concentric about (Depth, Depth), the band is Circum long and the crown circumference equals
    ''' Circum.
    ''' </summary>
    Friend Sub SunHat()
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        ' Dividing by 2π gives the radius of a circle whose circumference is Circum; for Circum 22
        ' that is about 3.50.
        CRadius = udtSetting.Circum / 6.28318530717958
        ' Start, pass-through and end points of the inner edge. They form a half circle of radius
        ' CRadius centred on (Depth, Depth) and running below that centre, so its length is
        ' π·CRadius, half of Circum.
        With dpP0
            .X = udtSetting.Depth - CRadius
            .Y = udtSetting.Depth
        End With
        With dpP1
            .X = udtSetting.Depth
            .Y = udtSetting.Depth - CRadius
        End With
        With dpP2
            .X = udtSetting.Depth + CRadius
            .Y = udtSetting.Depth
        End With
        AddArcBP(dpP0, dpP1, dpP2)
        ' The inner arc is the entity just drawn, so the copy count of 3 is stored on it.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetNumCopiesXData(glEHandle0, 3)
        ' Half the arc length puts P0 on the lowest point of the inner arc, (Depth, Depth −
        ' CRadius). It is kept for the centre-front line drawn after the outer arc.
        LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
        LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2, P0)
        ' Left straight edge, Depth long, joining the outer arc's end at −CRadius to the inner
        ' arc's end at Depth − CRadius.
        With dpP0
            .X = -CRadius
            .Y = udtSetting.Depth
        End With
        With dpP1
            .X = udtSetting.Depth - CRadius
            .Y = udtSetting.Depth
        End With
        AddLineBP(dpP0, dpP1)
        CircleMarking(dpP1)
        FilledCircleMarking(dpP0)

        ' Right straight edge, mirroring the left one from the inner arc's end out to 2·Depth +
        ' CRadius.
        With dpP0
            .X = udtSetting.Depth + CRadius
            .Y = udtSetting.Depth
        End With
        With dpP1
            .X = udtSetting.Depth + CRadius + udtSetting.Depth
            .Y = udtSetting.Depth
        End With
        AddLineBP(dpP0, dpP1)
        CircleMarking(dpP0)
        FilledCircleMarking(dpP1)

        ' Outer edge through (−CRadius, Depth), (Depth, −CRadius) and (2·Depth + CRadius, Depth).
        ' Each of these points is Depth + CRadius from (Depth, Depth), so the edge stays
        ' concentric with the inner arc and the brim is Depth wide all round.
        With dpP0
            .X = -CRadius
            .Y = udtSetting.Depth
        End With
        With dpP1
            .X = udtSetting.Depth
            .Y = -CRadius
        End With
        With dpP2
            .X = udtSetting.Depth + CRadius + udtSetting.Depth
            .Y = udtSetting.Depth
        End With
        AddArcBP(dpP0, dpP1, dpP2)
        ' dpP1 still holds the outer arc's lowest point, so the centre-front line runs radially
        ' from P0 straight across the brim.
        DrawCF(P0, dpP1)

        With dpP0
            .X = udtSetting.Depth + 1
            .Y = udtSetting.Depth - CRadius / 2
        End With
        gsPieceName = "Sun Hat Brim"
        DrawStyleText(dpP0, 100)

        ' Band: a Circum by Height rectangle with its centre-front line at Circum/2.
        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)
        With dpP0
            .X = udtSetting.Circum / 2
            .Y = udtSetting.Height
        End With
        With dpP1
            .X = udtSetting.Circum / 2
            .Y = 0
        End With
        DrawCF(dpP0, dpP1)
        ' Last picks up the centre-front line DrawCF just added, so that line is the one marked
        ' not to be copied.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = 0
            .Y = udtSetting.Height
        End With
        AddLineBP(dpP0, dpP1)
        CircleMarking(dpP1)
        FilledRectangleMarking(dpP0)

        With dpP0
            .X = 0
            .Y = udtSetting.Height
        End With
        With dpP1
            .X = udtSetting.Circum
            .Y = udtSetting.Height
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = udtSetting.Circum
            .Y = udtSetting.Height
        End With
        With dpP1
            .X = udtSetting.Circum
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        CircleMarking(dpP0)
        FilledRectangleMarking(dpP1)
        With dpP0
            .X = udtSetting.Circum
            .Y = 0
        End With
        With dpP1
            .X = 0
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)

        With dpP0
            .X = udtSetting.Circum / 2
            .Y = udtSetting.Height / 2
        End With
        gsPieceName = "Sun Hat Band"
        DrawText(dpP0, 101)

        ' Crown: a circle centred on the origin and drawn through (0, CRadius), so its
        ' circumference equals Circum.
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = 0
            .Y = CRadius
        End With
        AddCircleBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)
        FilledRectangleMarking(dpP1)

        ' AddSeams is not run on layer 102 below, so the crown's allowance is drawn here as a
        ' concentric circle SeamAll larger, in the seam colour.
        If udtSetting.SeamAll > 0 Then
            With dpP0
                .X = 0
                .Y = 0
            End With
            With dpP1
                .X = 0
                .Y = CRadius + udtSetting.SeamAll
            End With
            AddCircleBP(dpP0, dpP1)
            bReturnVal = gActiveCAD.Last(glEHandle0)
            gActiveCAD.SetColor(glEHandle0, colSeams)
        End If

        With dpP0
            .X = -CRadius / 2
            .Y = 1
        End With
        gsPieceName = "Sun Hat Crown"
        DrawText(dpP0, 102)
        ' Allowances are added while the brim and band still sit where they were drawn, before
        ' SeparatePieces moves layers 101 and 100.
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)

        ' The offsets grow with Height and Circum so that the band and brim clear the crown at the
        ' origin; with Height 4 the band's point is (0, 6).
        With dpP0
            .X = 0
            .Y = udtSetting.Height * 1.5
        End With
        SeparatePieces(101, dpP0)

        With dpP0
            .X = udtSetting.Circum / 2
            .Y = 0
        End With
        SeparatePieces(100, dpP0)
    End Sub

    ''' <summary>
    ''' Beret with a curved band (layer 101) whose inner edge equals Circum, a straight lower band
    ''' (100), and a round crown (102) sized to the band's outer edge.
    ''' </summary>
    Friend Sub Beret()
        Dim cr, Seperate As Double
        ' The lower band is Circum plus 0.375 long; for Circum 22 it is 22.375.
        cr = udtSetting.Circum + 0.375
        ' Twice the head radius. Used as the radius of a half circle, it gives an inner edge of
        ' length π·Seperate = Circum; for Circum 22, Seperate ≈ 7.003.
        Seperate = udtSetting.Circum / 6.28318530717958 * 2

        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)
        With dpP0
            .X = udtSetting.Height - Seperate
            .Y = udtSetting.Height
        End With
        With dpP1
            .X = udtSetting.Height
            .Y = udtSetting.Height - Seperate
        End With
        With dpP2
            .X = udtSetting.Height + Seperate
            .Y = udtSetting.Height
        End With
        ' Inner half circle of radius Seperate centred on (Height, Height). It has the same shape
        ' as the SunHat brim, with Height as the band width.
        AddArcBP(dpP0, dpP1, dpP2)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)
        ' P0, half way along the arc, is the inner arc's lowest point and later starts the
        ' centre-front line.
        LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
        LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2, P0)

        With dpP0
            .X = -Seperate
            .Y = udtSetting.Height
        End With
        With dpP1
            .X = udtSetting.Height - Seperate
            .Y = udtSetting.Height
        End With
        AddLineBP(dpP0, dpP1)
        FilledRectangleMarking(dpP0)
        With dpP0
            .X = udtSetting.Height + Seperate
            .Y = udtSetting.Height
        End With
        With dpP1
            .X = udtSetting.Height + Seperate + udtSetting.Height
            .Y = udtSetting.Height
        End With
        AddLineBP(dpP0, dpP1)
        FilledRectangleMarking(dpP1)
        ' Outer half circle of radius Seperate + Height about the same centre, so the band is
        ' Height wide.
        With dpP0
            .X = -Seperate
            .Y = udtSetting.Height
        End With
        With dpP1
            .X = udtSetting.Height
            .Y = -Seperate
        End With
        With dpP2
            .X = udtSetting.Height + Seperate + udtSetting.Height
            .Y = udtSetting.Height
        End With
        AddArcBP(dpP0, dpP1, dpP2)
        ' LegLength keeps the outer arc length, π·(Seperate + Height), which sizes the crown
        ' further down.
        LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
        DrawCF(P0, dpP1)
        With dpP0
            .X = udtSetting.Height + Seperate
            .Y = udtSetting.Height / 2
        End With
        gsPieceName = "Beret Band"
        DrawStyleText(dpP0, 101)

        ' Lower band: a cr by 1 rectangle with a centre-front line at cr/2. Its first edge is
        ' marked not to be copied.
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        With dpP0
            .X = 0
            .Y = 1
        End With
        With dpP1
            .X = 0
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)


        With dpP0
            .X = cr
            .Y = 1
        End With
        With dpP1
            .X = 0
            .Y = 1
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = cr
            .Y = 1
        End With
        With dpP1
            .X = cr
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = cr
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)

        With dpP0
            .X = cr / 2
            .Y = 1
        End With
        With dpP1
            .X = cr / 2
            .Y = 0
        End With
        DrawCF(dpP0, dpP1)
        With dpP0
            .X = cr / 2
            .Y = 0.5
        End With
        gsPieceName = "Beret Lower Band"
        DrawText(dpP0, 100)

        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)
        ' Seperate is reused as the crown radius: the outer arc length divided by 2π, so the crown
        ' circumference matches the band's outer edge. With Circum 22 and Height 3 the arc is
        ' about 31.43 and the radius about 5.00, which is (Seperate + Height)/2.
        Seperate = LegLength / 6.28318530717958
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = 0
            .Y = Seperate
        End With
        AddCircleBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)
        FilledRectangleMarking(dpP1)
        ' Layer 102 is not passed to AddSeams, so the crown's allowance is this circle SeamAll
        ' larger, in the seam colour.
        If udtSetting.SeamAll > 0 Then
            With dpP0
                .X = 0
                .Y = 0
            End With
            With dpP1
                .X = 0
                .Y = Seperate + udtSetting.SeamAll
            End With
            AddCircleBP(dpP0, dpP1)
            bReturnVal = gActiveCAD.Last(glEHandle0)
            gActiveCAD.SetColor(glEHandle0, colSeams)
        End If
        With dpP0
            .X = -Seperate / 2
            .Y = 2
        End With
        gsPieceName = "Beret Crown"
        DrawText(dpP0, 102)
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)

        ' Both offsets scale with the crown radius and Height, so the band and lower band are
        ' moved clear of the crown.
        With dpP0
            .X = Seperate * 2
            .Y = udtSetting.Height * 2
        End With
        SeparatePieces(101, dpP0)

        With dpP0
            .X = Seperate * 2
            .Y = 0
        End With
        SeparatePieces(100, dpP0)
    End Sub

    ''' <summary>
    ''' Baseball cap with crown front (100), side (102) and back (104) panels, a mirrored brim (101)
    ''' and a fixed tie strip (103). No entity here is tagged through gActiveCAD.Last.
    ''' </summary>
    Friend Sub BaseballHat()
        Dim CrownWidth As Double

        ' Each panel base is a sixth of Circum; for Circum 22 that is about 3.67.
        CrownWidth = udtSetting.Circum / 6

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = CrownWidth
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        CircleMarking(dpP1)
        RectangleMarking(dpP0)
        ' Side edges run from each base corner to the apex (CrownWidth/2, Height). The corner and
        ' the point 0.25 above it share an x value, so the arc's centre lies on y = 0.125 and the
        ' edge leaves the corner vertically before curving in to the apex.
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = 0
            .Y = 0.25
        End With
        With dpP2
            .X = CrownWidth / 2
            .Y = udtSetting.Height
        End With
        AddArcBP(dpP0, dpP1, dpP2)
        With dpP0
            .X = CrownWidth
            .Y = 0
        End With
        With dpP1
            .X = CrownWidth
            .Y = 0.25
        End With
        With dpP2
            .X = CrownWidth / 2
            .Y = udtSetting.Height
        End With
        AddArcBP(dpP0, dpP1, dpP2)
        With dpP0
            .X = CrownWidth / 3
            .Y = 2
        End With
        gsPieceName = "Crown Front"
        DrawStyleText(dpP0, 100)

        ' Side panel: the same outline as the front, told apart only by its markings and label.
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = CrownWidth
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        RectangleMarking(dpP1)
        FilledRectangleMarking(dpP0)
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = 0
            .Y = 0.25
        End With
        With dpP2
            .X = CrownWidth / 2
            .Y = udtSetting.Height
        End With
        AddArcBP(dpP0, dpP1, dpP2)
        With dpP0
            .X = CrownWidth
            .Y = 0
        End With
        With dpP1
            .X = CrownWidth
            .Y = 0.25
        End With
        With dpP2
            .X = CrownWidth / 2
            .Y = udtSetting.Height
        End With
        AddArcBP(dpP0, dpP1, dpP2)
        With dpP0
            .X = CrownWidth / 2
            .Y = 0
        End With
        FilledCircleMarking(dpP0)
        With dpP0
            .X = CrownWidth / 3
            .Y = 2
        End With
        gsPieceName = "Crown Side"
        DrawText(dpP0, 102)

        ' Back panel: the base starts at x = 1 instead of 0, and the left edge is cut away at its
        ' foot.
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        With dpP0
            .X = 1
            .Y = 0
        End With
        With dpP1
            .X = CrownWidth
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        FilledRectangleMarking(dpP1)
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = 0
            .Y = 0.25
        End With
        With dpP2
            .X = CrownWidth / 2
            .Y = udtSetting.Height
        End With
        ' P0 and P1 lie 1.5 and 1.75 along the full left side arc, so the redrawn left edge starts
        ' 1.5 up that arc and still ends at the apex.
        LocatePtArc(dpP0, dpP1, dpP2, 1.5, P0)
        LocatePtArc(dpP0, dpP1, dpP2, 1.75, P1)
        AddArcBP(P0, P1, dpP2)
        With dpP0
            .X = CrownWidth
            .Y = 0
        End With
        With dpP1
            .X = CrownWidth
            .Y = 0.25
        End With
        With dpP2
            .X = CrownWidth / 2
            .Y = udtSetting.Height
        End With
        AddArcBP(dpP0, dpP1, dpP2)
        ' A short arc leaves (1, 0) vertically and joins the shortened base to P0, closing the
        ' cut-away corner.
        With dpP0
            .X = 1
            .Y = 0
        End With
        With dpP1
            .X = 1
            .Y = 0.25
        End With
        AddArcBP(dpP0, dpP1, P0)
        With dpP0
            .X = 1.25
            .Y = 0.5
        End With
        FilledCircleMarking(dpP0)
        With dpP0
            .X = CrownWidth / 3
            .Y = 2
        End With
        gsPieceName = "Crown Back"
        DrawText(dpP0, 104)

        ' Brim half: the upper edge starts at the origin, the lower edge starts Depth below it,
        ' and both start nearly horizontally and meet at P0. The whole half is then mirrored
        ' across x = 0.
        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = -0.25
            .Y = 0
        End With
        With dpP2
            .X = -(CrownWidth + CrownWidth / 2)
            .Y = 2.5
        End With
        ' P0 lies 1.5·CrownWidth along the upper curve. For Circum 22 that is 5.5, a quarter of
        ' the circumference, so the two mirrored upper edges together measure half of Circum.
        LocatePtArc(dpP0, dpP1, dpP2, CrownWidth + CrownWidth / 2, P0)
        AddArcBP(dpP0, dpP1, P0)
        FilledCircleMarking(P0)
        With dpP0
            .X = 0
            .Y = -udtSetting.Depth
        End With
        With dpP1
            .X = -0.25
            .Y = -udtSetting.Depth
        End With
        AddArcBP(dpP0, dpP1, P0)
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = 0
            .Y = -udtSetting.Depth
        End With
        ' Mirroring about the line from (0, 0) to (0, −Depth) completes the brim, and the markings
        ' are then placed on that fold line.
        MirrorPiece(101, dpP0, dpP1)
        DrawMarkings(dpP0, dpP1)
        CircleMarking(dpP0)

        With dpP0
            .X = 0.5
            .Y = -udtSetting.Depth / 2
        End With
        gsPieceName = "Brim"
        DrawText(dpP0, 101)

        ' Tie: a fixed 12 by 3 rectangle that does not depend on any measurement.
        gActiveCAD.SetLayer(-1, 103)
        gActiveCAD.SetColor(-1, colUSSFront)
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = 0
            .Y = 3
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = 0
            .Y = 3
        End With
        With dpP1
            .X = 12
            .Y = 3
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = 12
            .Y = 3
        End With
        With dpP1
            .X = 12
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = 12
            .Y = 0
        End With
        With dpP1
            .X = 0
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = 9
            .Y = 1.5
        End With
        gsPieceName = "Tie"
        DrawText(dpP0, 103)

        ' Allowances are added for all five layers before any layer is moved.
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(103, colUSSFront, True)

        ' The side and back panels go on either side of the front, CrownWidth + 2 away. The brim
        ' drops Depth + 3 and the tie drops 3·Depth.
        With dpP0
            .X = CrownWidth + 2
            .Y = 0
        End With
        SeparatePieces(102, dpP0)

        With dpP0
            .X = (CrownWidth + 2) * -1
            .Y = 0
        End With
        SeparatePieces(104, dpP0)

        With dpP0
            .X = 0
            .Y = (udtSetting.Depth + 3) * -1
        End With
        SeparatePieces(101, dpP0)

        With dpP0
            .X = (CrownWidth * 2)
            .Y = udtSetting.Depth * 3 * -1
        End With
        SeparatePieces(103, dpP0)
    End Sub

    ''' <summary>
    ''' Visor made of the baseball cap brim (layer 101) plus a Circum by Height band (103), with
    ''' placement marks tied to the brim's size.
    ''' </summary>
    Friend Sub Visor()
        Dim CrownWidth As Double

        CrownWidth = udtSetting.Circum / 6
        ' Same brim construction as BaseballHat, finished with a centre-front line on the mirror
        ' axis instead of markings.
        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = -0.25
            .Y = 0
        End With
        With dpP2
            .X = -(CrownWidth + CrownWidth / 2)
            .Y = 2.5
        End With
        LocatePtArc(dpP0, dpP1, dpP2, CrownWidth + CrownWidth / 2, P0)
        AddArcBP(dpP0, dpP1, P0)
        FilledCircleMarking(P0)
        With dpP0
            .X = 0
            .Y = -udtSetting.Depth
        End With
        With dpP1
            .X = -0.25
            .Y = -udtSetting.Depth
        End With
        AddArcBP(dpP0, dpP1, P0)
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = 0
            .Y = -udtSetting.Depth
        End With
        MirrorPiece(101, dpP0, dpP1)
        DrawCF(dpP0, dpP1)

        With dpP0
            .X = 2
            .Y = -udtSetting.Depth / 2
        End With
        gsPieceName = "Visor Brim"
        DrawText(dpP0, 101)

        ' The first band edge is marked not to be copied.
        gActiveCAD.SetLayer(-1, 103)
        gActiveCAD.SetColor(-1, colUSSFront)
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = 0
            .Y = udtSetting.Height
        End With
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)
        With dpP0
            .X = 0
            .Y = udtSetting.Height
        End With
        With dpP1
            .X = udtSetting.Circum
            .Y = udtSetting.Height
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = udtSetting.Circum
            .Y = 0
        End With
        With dpP1
            .X = udtSetting.Circum
            .Y = udtSetting.Height
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = udtSetting.Circum
            .Y = 0
        End With
        With dpP1
            .X = 0
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)

        With dpP0
            .X = udtSetting.Circum / 2
            .Y = 0
        End With
        With dpP1
            .X = udtSetting.Circum / 2
            .Y = udtSetting.Height
        End With
        DrawCF(dpP0, dpP1)

        ' Marks sit at 1.5·CrownWidth and three times that, a quarter and three quarters of
        ' Circum. For Circum 22 they fall at 5.5 and 16.5; 1.5·CrownWidth is the same distance
        ' that ends each brim half.
        With dpP0
            .X = (CrownWidth + CrownWidth / 2) * 3
            .Y = 0
        End With
        FilledCircleMarking(dpP0)

        With dpP0
            .X = CrownWidth + CrownWidth / 2
            .Y = 0
        End With
        FilledCircleMarking(dpP0)

        With dpP0
            .X = 9
            .Y = 1.5
        End With
        gsPieceName = "Visor Band"
        DrawText(dpP0, 103)

        ' Only the band layer is moved; layer 101 stays where it was drawn.
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(103, colUSSFront, True)

        With dpP0
            .X = CrownWidth * 2
            .Y = udtSetting.Depth * 2 * -1
        End With
        SeparatePieces(103, dpP0)
    End Sub

    ''' <summary>
    ''' Ear warmer: one half piece on layer 100, from the centre back at x = 0 to a centre-front
    ''' mirror line at Circum/2. Its lower edge falls from three quarters of Height at the front to
    ''' 0 towards the back.
    ''' </summary>
    Friend Sub EarWarmer()
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = 0
            .Y = udtSetting.Height
        End With
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        ' The centre-back line carries a copy count of 1.
        SetNumCopiesXData(glEHandle0, 1)

        ' AddText is used so the CB label can be turned −90 degrees and set 0.25 high along that
        ' edge.
        With dpP0
            .X = 0.125
            .Y = udtSetting.Height / 2
        End With
        gsPieceName = "CB"
        dAngle = -90
        dHeight = 0.25
        AddText(dpP0, gsPieceName, dAngle, dHeight)

        With dpP0
            .X = 0
            .Y = udtSetting.Height
        End With
        With dpP1
            .X = udtSetting.Circum / 2
            .Y = udtSetting.Height
        End With
        AddLineBP(dpP0, dpP1)
        ' The centre-front line overshoots the piece by SeamAll at both ends and is then tagged as
        ' the mirror line.
        With dpP0
            .X = udtSetting.Circum / 2
            .Y = udtSetting.Height + udtSetting.SeamAll
        End With
        With dpP1
            .X = udtSetting.Circum / 2
            .Y = udtSetting.Height - udtSetting.Height / 4 - udtSetting.SeamAll
        End With
        DrawCF(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetMirrorLineXData(glEHandle0)

        With dpP0
            .X = udtSetting.Circum / 2 - 0.125
            .Y = udtSetting.Height - 0.5
        End With
        gsPieceName = "CF"
        dAngle = 90
        dHeight = 0.25
        AddText(dpP0, gsPieceName, dAngle, dHeight)

        ' Ledge from the centre front back to Circum/2.5 at three quarters of Height; for Circum
        ' 22 it runs from x = 11 to 8.8.
        With dpP0
            .X = udtSetting.Circum / 2
            .Y = udtSetting.Height - udtSetting.Height / 4
        End With
        With dpP1
            .X = udtSetting.Circum / 2.5
            .Y = udtSetting.Height - udtSetting.Height / 4
        End With
        AddLineBP(dpP0, dpP1)

        ' Two arcs meet at (Circum/4 + 0.5, Height/2): one rises from the bottom at Circum/8, the
        ' other falls from the end of the ledge. With Circum 22 the bottom start is at 2.75 and
        ' the meeting x is 6.0.
        With dpP0
            .X = udtSetting.Circum / 8
            .Y = 0
        End With
        With dpP1
            .X = udtSetting.Circum / 8 + 0.25
            .Y = 0
        End With
        With dpP2
            .X = udtSetting.Circum / 4 + 0.5
            .Y = udtSetting.Height / 2
        End With
        AddArcBP(dpP0, dpP1, dpP2)
        With dpP0
            .X = udtSetting.Circum / 2.5
            .Y = udtSetting.Height - udtSetting.Height / 4
        End With
        With dpP1
            .X = udtSetting.Circum / 2.5 - 0.25
            .Y = udtSetting.Height - udtSetting.Height / 4
        End With
        With dpP2
            .X = udtSetting.Circum / 4 + 0.5
            .Y = udtSetting.Height / 2
        End With
        AddArcBP(dpP0, dpP1, dpP2)

        ' Closing bottom edge back to the centre back.
        With dpP0
            .X = udtSetting.Circum / 8
            .Y = 0
        End With
        With dpP1
            .X = 0
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        CircleMarking(dpP0)

        With dpP0
            .X = 3
            .Y = udtSetting.Height / 3
        End With
        gsPieceName = "Ear Warmers"
        DrawText(dpP0, 100)

        ' Only layer 100 is drawn, so seams are added and nothing is moved.
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
    End Sub

    ''' <summary>
    ''' Rain hat with a crown panel (layer 100), whose allowance is added straight away, and a ring
    ''' brim (104) drawn as circles about the origin.
    ''' </summary>
    Friend Sub RainHat()
        Dim Seperate, CrownRad, CrownWidth, CrownHeight, CirRad As Double

        ' Seperate is the brim width, a quarter of Circum, and CRadius is the head radius; for
        ' Circum 22 these are 5.5 and about 3.50.
        Seperate = udtSetting.Circum * 0.25
        CrownWidth = udtSetting.Circum / 6
        CrownHeight = udtSetting.Height
        CRadius = udtSetting.Circum / 6.28318530717958
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = CrownWidth
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        ' The copy count of 5 goes on the panel base.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetNumCopiesXData(glEHandle0, 5)
        With dpP0
            .X = CrownWidth / 2
            .Y = 0.25
        End With
        With dpP1
            .X = CrownWidth / 2
            .Y = CrownHeight - 0.25
        End With
        DrawGrainline(dpP0, dpP1)
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = 0
            .Y = 0.25
        End With
        With dpP2
            .X = CrownWidth / 2
            .Y = CrownHeight
        End With
        AddArcBP(dpP0, dpP1, dpP2)
        ' LocateMidArc gives the middle of each side arc, where a filled circle marking is placed.
        LocateMidArc(dpP0, dpP1, dpP2, P3)
        FilledCircleMarking(P3)
        With dpP0
            .X = CrownWidth
            .Y = 0
        End With
        With dpP1
            .X = CrownWidth
            .Y = 0.25
        End With
        With dpP2
            .X = CrownWidth / 2
            .Y = CrownHeight
        End With
        AddArcBP(dpP0, dpP1, dpP2)
        LocateMidArc(dpP0, dpP1, dpP2, P3)
        FilledCircleMarking(P3)
        With dpP0
            .X = CrownWidth / 3
            .Y = 2
        End With
        gsPieceName = "Crown"
        DrawText(dpP0, 100)
        ' The crown allowance is added here, before the brim layer exists, and with False where
        ' most other calls pass True.
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, False)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        ' Head opening of radius CRadius, drawn through (0, −CRadius).
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = 0
            .Y = CRadius * -1
        End With
        AddCircleBP(dpP0, dpP1)
        ' SetColor with −1, as at the start of each piece, sets the colour for what follows. The
        ' brim entities after this line are therefore seam-coloured until colUBack is set again.
        gActiveCAD.SetColor(-1, colSeams)
        With dpP0
            .X = 0
            .Y = 0
        End With
        ' Outer circle at CRadius + Seperate, which is 9.0 for Circum 22.
        With dpP1
            .X = 0
            .Y = CRadius + Seperate
        End With
        AddCircleBP(dpP0, dpP1)

        ' A radial line from SeamAll inside the head opening out to the outer circle, marked not
        ' to be copied.
        With dpP0
            .X = 0
            .Y = CRadius - udtSetting.SeamAll
        End With
        With dpP1
            .X = 0
            .Y = CRadius + Seperate
        End With
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        ' The seam-coloured inner circle sits SeamAll inside the head opening. A colUBack circle
        ' is then drawn 0.25 inside the outer circle, at 8.75 for Circum 22.
        If udtSetting.SeamAll > 0 Then
            With dpP0
                .X = 0
                .Y = 0
            End With
            With dpP1
                .X = 0
                .Y = (CRadius - udtSetting.SeamAll) * -1
            End With
            AddCircleBP(dpP0, dpP1)
            gActiveCAD.SetColor(-1, colUBack)
            With dpP0
                .X = 0
                .Y = 0
            End With
            With dpP1
                .X = 0
                .Y = CRadius + Seperate - 0.25
            End With
            AddCircleBP(dpP0, dpP1)
        End If

        CirRad = CRadius

        With dpP0
            .X = CirRad + 0.5
            .Y = 0
        End With
        gsPieceName = "Rain Hat Brim"
        DrawText(dpP0, 104)

        ' The crown moves 3·Seperate, three quarters of Circum, to the right of the brim.
        With dpP0
            .X = Seperate * 3
            .Y = 0
        End With
        SeparatePieces(100, dpP0)
    End Sub

    ''' <summary>
    ''' Newsboy cap with a flared crown panel (100), the baseball-style mirrored brim (101) and a
    ''' Circum by Height band (103).
    ''' </summary>
    Friend Sub NewsboyCap()
        Dim CrownWidth, Depth As Double

        CrownWidth = udtSetting.Circum / 6
        ' The local Depth is a fixed 9 used for the panel height; the brim and placements below
        ' use udtSetting.Depth instead.
        Depth = 9
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = CrownWidth
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetNumCopiesXData(glEHandle0, 5)
        CircleMarking(dpP1)

        ' Each side first flares outward by CrownWidth/3 over a rise of CrownWidth/2, then curves
        ' to the apex (CrownWidth/2, 9). For Circum 22 the flare points are at x ≈ −1.22 and 4.89,
        ' y ≈ 1.83.
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = -(CrownWidth / 3)
            .Y = CrownWidth / 2
        End With
        AddLineBP(dpP0, dpP1)
        With dpP2
            .X = CrownWidth / 2
            .Y = Depth
        End With
        With dpP0
            .X = -(CrownWidth / 3)
            .Y = CrownWidth / 2 + 0.25
        End With
        ' The flare point is the arc's start and the point 0.25 above it is the pass point; dpP2,
        ' the apex, was set just before.
        AddArcBP(dpP1, dpP0, dpP2)

        With dpP0
            .X = CrownWidth
            .Y = 0
        End With
        With dpP1
            .X = CrownWidth + CrownWidth / 3
            .Y = CrownWidth / 2
        End With
        AddLineBP(dpP0, dpP1)
        ' dpP1 still holds the right flare point from the line above, and dpP2 still holds the
        ' apex.
        With dpP0
            .X = CrownWidth + CrownWidth / 3
            .Y = CrownWidth / 2 + 0.25
        End With
        AddArcBP(dpP1, dpP0, dpP2)

        With dpP0
            .X = -CrownWidth / 2
            .Y = CrownWidth / 2
        End With
        gsPieceName = "Newsboy Hat Crown"
        DrawStyleText(dpP0, 100)

        ' Brim built exactly as in BaseballHat, finished with a centre-front line and a circle
        ' marking at the origin.
        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = -0.25
            .Y = 0
        End With
        With dpP2
            .X = -(CrownWidth + CrownWidth / 2)
            .Y = 2.5
        End With
        LocatePtArc(dpP0, dpP1, dpP2, CrownWidth + CrownWidth / 2, P0)
        AddArcBP(dpP0, dpP1, P0)
        With dpP0
            .X = 0
            .Y = -udtSetting.Depth
        End With
        With dpP1
            .X = -0.25
            .Y = -udtSetting.Depth
        End With
        AddArcBP(dpP0, dpP1, P0)
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = 0
            .Y = -udtSetting.Depth
        End With
        MirrorPiece(101, dpP0, dpP1)
        DrawCF(dpP0, dpP1)
        CircleMarking(dpP0)

        With dpP0
            .X = -CrownWidth / 2
            .Y = -udtSetting.Depth / 2
        End With
        gsPieceName = "Newsboy Hat Brim"
        DrawText(dpP0, 101)

        gActiveCAD.SetLayer(-1, 103)
        gActiveCAD.SetColor(-1, colUSSFront)
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = 0
            .Y = udtSetting.Height
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = 0
            .Y = udtSetting.Height
        End With
        With dpP1
            .X = udtSetting.Circum
            .Y = udtSetting.Height
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = udtSetting.Circum
            .Y = udtSetting.Height
        End With
        With dpP1
            .X = udtSetting.Circum
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = udtSetting.Circum
            .Y = 0
        End With
        With dpP1
            .X = 0
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)

        ' Circle markings go at the middle of the top and bottom edges.
        With dpP0
            .X = udtSetting.Circum / 2
            .Y = udtSetting.Height
        End With
        CircleMarking(dpP0)
        With dpP1
            .X = udtSetting.Circum / 2
            .Y = 0
        End With
        CircleMarking(dpP1)

        With dpP0
            .X = udtSetting.Circum / 2
            .Y = udtSetting.Height / 2
        End With
        gsPieceName = "Newsboy Hat Band"
        DrawText(dpP0, 103)

        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(103, colUSSFront, True)

        ' −CrownWidth/2·6 equals −3·CrownWidth, which is −11 for Circum 22.
        With dpP0
            .X = -CrownWidth / 2 * 6
            .Y = udtSetting.Depth * 3 * -1
        End With
        SeparatePieces(101, dpP0)

        With dpP0
            .X = CrownWidth * 3
            .Y = udtSetting.Depth * 2 * -1
        End With
        SeparatePieces(103, dpP0)
    End Sub

    ''' <summary>
    ''' Ski hat: one half piece 25 high on layer 100, mirrored about a centre-front line at x =
    ''' HatWidth.
    ''' </summary>
    Friend Sub SkiHat()
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        Dim HatWidth As Double = udtSetting.Circum / 2 - 1  'The width of the hat when laid flat is half of the hat circumference

        ' With Circum 22, HatWidth is 10 and the mirrored piece spans 20, two less than Circum.
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = HatWidth
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)

        ' The mirror line overshoots top and bottom by SeamAll and is tagged so the piece is
        ' mirrored about it.
        With dpP0
            .X = HatWidth
            .Y = 25 + udtSetting.SeamAll
        End With
        With dpP1
            .X = HatWidth
            .Y = -udtSetting.SeamAll
        End With
        DrawCF(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetMirrorLineXData(glEHandle0)

        ' The top is only 1.5 wide at the fold. From there the edge slopes down to (0, 5) and then
        ' drops to the base.
        With dpP0
            .X = HatWidth
            .Y = 25
        End With
        With dpP1
            .X = HatWidth - 1.5
            .Y = 25
        End With
        AddLineBP(dpP0, dpP1)

        With dpP0
            .X = HatWidth - 1.5
            .Y = 25
        End With
        With dpP1
            .X = 0
            .Y = 5
        End With
        AddLineBP(dpP0, dpP1)

        With dpP0
            .X = 0
            .Y = 5
        End With
        With dpP1
            .X = 0
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)

        With dpP0
            .X = 2
            .Y = 6
        End With
        gsPieceName = "Hat"
        DrawStyleText(dpP0, 100)

        ' Only Y is changed, so the hem note reuses X = 2 from the label above and sits 1 higher.
        gsPieceName = "3 in (7.5 cm) Hem"
        dpP0.Y = 7
        AddTextBP(dpP0, gsPieceName)

        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
    End Sub

    ''' <summary>
    ''' Chef's hat with a band rectangle (layer 100) and a round crown (104) placed to its left; no
    ''' layer is moved.
    ''' </summary>
    Friend Sub ChefsHat()
        Dim Height, HatHeight As Double

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' The band is twice udtSetting.Width across and Circum + 2 tall, so the head measurement
        ' runs vertically; for Width 5 and Circum 22 it is 10 by 24.
        Height = udtSetting.Width * 2
        HatHeight = 2
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = 0
            .Y = udtSetting.Circum + HatHeight
        End With
        AddLineBP(dpP0, dpP1)
        ' The left edge is marked not to be copied and gets circle markings at both ends.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)
        CircleMarking(dpP0)
        CircleMarking(dpP1)
        With dpP0
            .X = 0
            .Y = udtSetting.Circum + HatHeight
        End With
        With dpP1
            .X = Height
            .Y = udtSetting.Circum + HatHeight
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = Height
            .Y = 0
        End With
        With dpP1
            .X = 0
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = Height
            .Y = 0
        End With
        With dpP1
            .X = Height
            .Y = udtSetting.Circum + HatHeight
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = Height / 2
            .Y = 2
        End With
        gsPieceName = "Hat Band"
        DrawText(dpP0, 100)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        ' Crown circle centred at (−Circum, 0) with radius Circum/2, so its diameter equals Circum
        ' and its right edge stays Circum/2 left of the band.
        With dpP0
            .X = udtSetting.Circum * -1
            .Y = 0
        End With
        With dpP1
            .X = udtSetting.Circum * -1
            .Y = udtSetting.Circum / 2
        End With
        AddCircleBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)
        CircleMarking(dpP1)
        ' Markings run 3.5 down from the top of the crown circle.
        With dpP0
            .X = udtSetting.Circum * -1
            .Y = udtSetting.Circum / 2
        End With
        With dpP1
            .X = udtSetting.Circum * -1
            .Y = udtSetting.Circum / 2 - 3.5
        End With
        DrawMarkings(dpP0, dpP1)

        ' Layer 104 is not passed to AddSeams, so its allowance is this larger seam-coloured
        ' circle.
        If udtSetting.SeamAll > 0 Then
            With dpP0
                .X = udtSetting.Circum * -1
                .Y = 0
            End With
            With dpP1
                .X = udtSetting.Circum * -1
                .Y = udtSetting.Circum / 2 + udtSetting.SeamAll
            End With
            AddCircleBP(dpP0, dpP1)
            bReturnVal = gActiveCAD.Last(glEHandle0)
            gActiveCAD.SetColor(glEHandle0, colSeams)
        End If
        With dpP0
            .X = (udtSetting.Circum + 1) * -1
            .Y = 0
        End With
        gsPieceName = "Chefs Hat"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, False)
    End Sub

    ''' <summary>
    ''' Pillbox with a Circum by Height band (layer 100), notched at the middle of both short edges,
    ''' and a round crown (104) whose circumference is Circum.
    ''' </summary>
    Friend Sub Pillbox()
        CRadius = udtSetting.Circum / 6.28318530717958
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = 0
            .Y = udtSetting.Height
        End With
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        ' The left notch sits at the left edge's midpoint, Height/2 up.
        LocateMid(dpP0, dpP1, P10)
        LeftNotch(P10)

        With dpP0
            .X = 0
            .Y = udtSetting.Height
        End With
        With dpP1
            .X = udtSetting.Circum
            .Y = udtSetting.Height
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = udtSetting.Circum
            .Y = udtSetting.Height
        End With
        With dpP1
            .X = udtSetting.Circum
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)

        ' dpP0 and dpP1 still hold the right edge from the previous call, so its midpoint is taken
        ' before they are reassigned.
        LocateMid(dpP0, dpP1, P10)
        RightNotch(P10)
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = udtSetting.Circum
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)

        ' Grainline across the band's middle, inset 0.375 from top and bottom.
        With dpP0
            .X = udtSetting.Circum * 0.5
            .Y = udtSetting.Height - 0.375
        End With
        With dpP1
            .X = udtSetting.Circum * 0.5
            .Y = 0.375
        End With
        DrawGrainline(dpP0, dpP1)

        With dpP0
            .X = udtSetting.Circum / 2
            .Y = udtSetting.Height / 2
        End With
        gsPieceName = "Pillbox - Band"
        DrawText(dpP0, 100)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = 0
            .Y = CRadius
        End With
        AddCircleBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        ' Layer 104 gets its allowance from this circle, since AddSeams runs only on layer 100.
        If udtSetting.SeamAll > 0 Then
            With dpP0
                .X = 0
                .Y = 0
            End With
            With dpP1
                .X = 0
                .Y = CRadius + udtSetting.SeamAll
            End With
            AddCircleBP(dpP0, dpP1)
            bReturnVal = gActiveCAD.Last(glEHandle0)
            gActiveCAD.SetColor(glEHandle0, colSeams)
        End If
        With dpP0
            .X = -CRadius / 2
            .Y = 0
        End With
        gsPieceName = "Pillbox - Crown"
        DrawText(dpP0, 104)
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

        ' The crown moves by (CRadius, −2·CRadius), roughly (3.50, −7.00) for Circum 22.
        With dpP0
            .X = CRadius
            .Y = -CRadius * 2
        End With
        SeparatePieces(104, dpP0)
    End Sub

    ''' <summary>
    ''' Sailor cap with a crown panel (100) like the rain hat's, a brim (102) whose short sides are
    ''' turned 45 degrees, and a round lining (104).
    ''' </summary>
    Friend Sub SailorCap()
        Dim CrownWidth, CrownHeight As Double

        CrownWidth = udtSetting.Circum / 6
        CrownHeight = udtSetting.Height
        CRadius = udtSetting.Circum / 6.28318530717958
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = CrownWidth
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetNumCopiesXData(glEHandle0, 5)
        With dpP0
            .X = CrownWidth / 2
            .Y = 0.5
        End With
        With dpP1
            .X = CrownWidth / 2
            .Y = CrownHeight - 1
        End With
        DrawGrainline(dpP0, dpP1)
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = 0
            .Y = 0.25
        End With
        With dpP2
            .X = CrownWidth / 2
            .Y = CrownHeight
        End With
        AddArcBP(dpP0, dpP1, dpP2)
        LocateMidArc(dpP0, dpP1, dpP2, P3)
        FilledCircleMarking(P3)
        With dpP0
            .X = CrownWidth
            .Y = 0
        End With
        With dpP1
            .X = CrownWidth
            .Y = 0.25
        End With
        With dpP2
            .X = CrownWidth / 2
            .Y = CrownHeight
        End With
        AddArcBP(dpP0, dpP1, dpP2)
        LocateMidArc(dpP0, dpP1, dpP2, P3)
        FilledCircleMarking(P3)
        With dpP0
            .X = CrownWidth / 3
            .Y = 2
        End With
        gsPieceName = "Sailor Cap - Crown"
        DrawText(dpP0, 100)

        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = 0
            .Y = udtSetting.Depth
        End With
        ' LinePt gives P0, Depth away from the origin at −45 degrees relative to the vertical
        ' guide (0,0)-(0, Depth), so the left side slants instead of standing upright.
        LinePt(dpP0, dpP1, udtSetting.Depth, DEG2RAD(-45), P0)
        AddLineBP(dpP0, P0)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)
        LocateMid(dpP0, P0, P3)
        LeftNotch(P3)
        With dpP0
            .X = udtSetting.Circum
            .Y = udtSetting.Depth
        End With
        With dpP1
            .X = udtSetting.Circum
            .Y = 0
        End With
        ' The right side is built from (Circum, 0) with (Circum, Depth) as the guide and the same
        ' −45 degrees; P0 and P1 are then joined as the top edge.
        LinePt(dpP1, dpP0, udtSetting.Depth, DEG2RAD(-45), P1)
        AddLineBP(P1, dpP1)
        LocateMid(P1, dpP1, P3)
        RightNotch(P3)
        AddLineBP(P0, P1)
        With dpP0
            .X = udtSetting.Circum
            .Y = 0
        End With
        With dpP1
            .X = 0
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)

        With dpP0
            .X = udtSetting.Circum / 2
            .Y = 0.5
        End With
        With dpP1
            .X = udtSetting.Circum / 2
            .Y = udtSetting.Depth - 0.5
        End With
        ' The grainline is tilted by the same 45 degrees and is Depth − 1 long.
        LinePt(dpP0, dpP1, udtSetting.Depth - 1, DEG2RAD(-45), P1)
        DrawGrainline(dpP0, P1)

        With dpP0
            .X = udtSetting.Circum / 4
            .Y = udtSetting.Depth / 2
        End With
        gsPieceName = "Sailor Cap - Brim"
        DrawText(dpP0, 102)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = 0
            .Y = CRadius
        End With
        AddCircleBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)
        FilledRectangleMarking(dpP1)
        ' The lining allowance is drawn here because AddSeams is called only for layers 100 and
        ' 102.
        If udtSetting.SeamAll > 0 Then
            With dpP0
                .X = 0
                .Y = 0
            End With
            With dpP1
                .X = 0
                .Y = CRadius + udtSetting.SeamAll
            End With
            AddCircleBP(dpP0, dpP1)
            bReturnVal = gActiveCAD.Last(glEHandle0)
            gActiveCAD.SetColor(glEHandle0, colSeams)
        End If

        With dpP0
            .X = -CRadius / 2
            .Y = 0
        End With
        gsPieceName = "Sailor Cap - Lining"
        DrawText(dpP0, 104)
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)

        ' The brim drops 2·Depth and shifts left by 3; the lining moves 2·CrownWidth to the left.
        With dpP0
            .X = -3
            .Y = udtSetting.Depth * 2 * -1
        End With
        SeparatePieces(102, dpP0)
        With dpP0
            .X = CrownWidth * -2
            .Y = 0
        End With
        SeparatePieces(104, dpP0)
    End Sub

    ''' <summary>
    ''' Fedora with a band (layer 101) and brim (100), each flaring 0.5 per side towards its lower
    ''' edge and bounded by shallow arcs top and bottom, plus a round crown (102).
    ''' </summary>
    Friend Sub Fedora()
        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)
        With dpP0
            .X = udtSetting.Circum / 2
            .Y = udtSetting.Height - 0.5
        End With
        With dpP1
            .X = udtSetting.Circum / 2
            .Y = -0.5
        End With
        DrawCF(dpP0, dpP1)

        ' The top edge dips 0.5 at the centre front and is marked not to be copied.
        With dpP0
            .X = 0
            .Y = udtSetting.Height
        End With
        With dpP1
            .X = udtSetting.Circum / 2
            .Y = udtSetting.Height - 0.5
        End With
        With dpP2
            .X = udtSetting.Circum
            .Y = udtSetting.Height
        End With
        AddArcBP(dpP0, dpP1, dpP2)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        With dpP0
            .X = -0.5
            .Y = 0
        End With
        With dpP1
            .X = 0
            .Y = udtSetting.Height
        End With
        AddLineBP(dpP0, dpP1)
        CircleMarking(dpP1)
        FilledRectangleMarking(dpP0)
        With dpP0
            .X = udtSetting.Circum
            .Y = udtSetting.Height
        End With
        With dpP1
            .X = udtSetting.Circum + 0.5
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        CircleMarking(dpP0)
        FilledRectangleMarking(dpP1)

        ' The lower edge spans from −0.5 to Circum + 0.5, one unit wider than the top, and dips
        ' 0.5 at the centre.
        With dpP0
            .X = -0.5
            .Y = 0
        End With
        With dpP1
            .X = udtSetting.Circum / 2
            .Y = -0.5
        End With
        With dpP2
            .X = udtSetting.Circum + 0.5
            .Y = 0
        End With
        AddArcBP(dpP0, dpP1, dpP2)

        With dpP0
            .X = udtSetting.Circum / 2
            .Y = 2
        End With
        gsPieceName = "Fedora Band"
        DrawStyleText(dpP0, 101)

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        ' The brim's upper edge has the same three-point shape as the band's lower edge, raised by
        ' Depth, so the two joined edges match in length.
        With dpP0
            .X = -0.5
            .Y = udtSetting.Depth
        End With
        With dpP1
            .X = udtSetting.Circum / 2
            .Y = udtSetting.Depth - 0.5
        End With
        With dpP2
            .X = udtSetting.Circum + 0.5
            .Y = udtSetting.Depth
        End With
        AddArcBP(dpP0, dpP1, dpP2)

        With dpP0
            .X = -1
            .Y = 0
        End With
        With dpP1
            .X = -0.5
            .Y = udtSetting.Depth
        End With
        AddLineBP(dpP0, dpP1)
        CircleMarking(dpP1)
        FilledCircleMarking(dpP0)

        With dpP0
            .X = udtSetting.Circum + 1
            .Y = 0
        End With
        With dpP1
            .X = udtSetting.Circum + 0.5
            .Y = udtSetting.Depth
        End With
        AddLineBP(dpP0, dpP1)
        CircleMarking(dpP0)
        FilledCircleMarking(dpP1)
        ' The lower brim edge spans −1 to Circum + 1 and dips 0.75 at the centre.
        With dpP0
            .X = -1
            .Y = 0
        End With
        With dpP1
            .X = udtSetting.Circum / 2
            .Y = -0.75
        End With
        With dpP2
            .X = udtSetting.Circum + 1
            .Y = 0
        End With
        AddArcBP(dpP0, dpP1, dpP2)
        With dpP0
            .X = udtSetting.Circum / 2
            .Y = udtSetting.Depth - 0.5
        End With
        With dpP1
            .X = udtSetting.Circum / 2
            .Y = -0.75
        End With
        DrawCF(dpP0, dpP1)

        With dpP0
            .X = udtSetting.Circum / 2
            .Y = udtSetting.Depth / 2
        End With
        gsPieceName = "Fedora Brim"
        DrawText(dpP0, 100)

        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)
        CRadius = udtSetting.Circum / 6.28318530717958
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = 0
            .Y = CRadius
        End With
        AddCircleBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)
        FilledRectangleMarking(dpP1)
        ' The crown allowance is drawn here, because AddSeams is called only for layers 100 and
        ' 101.
        If udtSetting.SeamAll > 0 Then
            With dpP0
                .X = 0
                .Y = 0
            End With
            With dpP1
                .X = 0
                .Y = CRadius + udtSetting.SeamAll
            End With
            AddCircleBP(dpP0, dpP1)
            bReturnVal = gActiveCAD.Last(glEHandle0)
            gActiveCAD.SetColor(glEHandle0, colSeams)
        End If

        With dpP0
            .X = -CRadius / 2
            .Y = 0.5
        End With
        gsPieceName = "Fedora Crown"
        DrawText(dpP0, 102)
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)
        ' The band is moved by (Circum/2, Height) and the brim by (Circum/2, −4).
        With dpP0
            .X = udtSetting.Circum / 2
            .Y = udtSetting.Height
        End With
        SeparatePieces(101, dpP0)
        With dpP0
            .X = udtSetting.Circum / 2
            .Y = -4
        End With
        SeparatePieces(100, dpP0)
    End Sub

    ''' <summary>
    ''' Darted beret with a curved band (layer 100) that has rectangle markings near its inner edge,
    ''' and a crown (101) sized from the band's outer edge plus 6. The crown's left edge carries
    ''' three darts and its right edge is two arcs meeting at dpCenter.
    ''' </summary>
    Friend Sub DartedBeret()
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        ' Twice the head radius, so the inner half circle has length π·CRadius = Circum; for
        ' Circum 22, CRadius ≈ 7.003.
        CRadius = udtSetting.Circum / 6.28318530717958 * 2
        With dpP0
            .X = udtSetting.Height - CRadius
            .Y = udtSetting.Height
        End With
        With dpP1
            .X = udtSetting.Height
            .Y = udtSetting.Height - CRadius
        End With
        With dpP2
            .X = udtSetting.Height + CRadius
            .Y = udtSetting.Height
        End With
        AddArcBP(dpP0, dpP1, dpP2)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)
        LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
        ' P0 is the middle of the inner arc; P1 and P2 sit 2 and 4 before it along the arc.
        LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2, P0)
        LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2 - 2, P1)
        LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2 - 4, P2)
        RectangleMarking(P1)
        RectangleMarking(P2)
        ' P3 is turned gdRAngle off the P1→P2 direction and then placed Height/2 from P1 along
        ' that heading. P4 is built the same way from P2, along P2→P1 with −gdRAngle.
        LinePt(P1, P2, 2, gdRAngle, P3)
        Locate(P1, P3, udtSetting.Height / 2, P3)
        LinePt(P2, P1, 2, -gdRAngle, P4)
        Locate(P2, P4, udtSetting.Height / 2, P4)
        RectangleMarking(P3)
        RectangleMarking(P4)

        With dpP0
            .X = -CRadius
            .Y = udtSetting.Height
        End With
        With dpP1
            .X = udtSetting.Height - CRadius
            .Y = udtSetting.Height
        End With
        AddLineBP(dpP0, dpP1)
        ' A top notch goes at the middle of each straight side.
        LocateMid(dpP0, dpP1, P10)
        TopNotch(P10)
        With dpP0
            .X = udtSetting.Height + CRadius
            .Y = udtSetting.Height
        End With
        With dpP1
            .X = udtSetting.Height + CRadius + udtSetting.Height
            .Y = udtSetting.Height
        End With
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        TopNotch(P10)
        With dpP0
            .X = -CRadius
            .Y = udtSetting.Height
        End With
        With dpP1
            .X = udtSetting.Height
            .Y = -CRadius
        End With
        With dpP2
            .X = udtSetting.Height + CRadius + udtSetting.Height
            .Y = udtSetting.Height
        End With
        AddArcBP(dpP0, dpP1, dpP2)
        ' LegLength now holds the outer arc length, π·(CRadius + Height), which sizes the crown
        ' below.
        LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
        CircleMarking(dpP1)
        ' dpP0 is overwritten with the point 4 past the outer arc's middle, for a second circle
        ' marking.
        LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2 + 4, dpP0)
        CircleMarking(dpP0)

        ' The grainline runs vertically at x = Height, from 0.5 inside the inner arc's lowest
        ' point to 0.5 inside the outer arc's lowest point.
        With dpP0
            .X = udtSetting.Height
            .Y = P0.Y - 0.5
        End With
        With dpP1
            .X = udtSetting.Height
            .Y = (CRadius - 0.5) * -1
        End With
        DrawGrainline(dpP0, dpP1)
        With dpP0
            .X = udtSetting.Height + 2
            .Y = udtSetting.Height - CRadius
        End With
        gsPieceName = "Darted Beret Band"
        DrawStyleText(dpP0, 100)

        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)
        ' CRadius becomes (LegLength + 6)/π, the diameter of a circle whose circumference is the
        ' outer band edge plus 6. For Circum 22 and Height 3 the outer arc is about 31.43, giving
        ' about 11.91.
        CRadius = (LegLength + 6) / 6.28318530717958 * 2
        Dim dpCenter As modStructures.Point2d
        ' dpCenter mirrors the crown's left extreme, (−(CRadius/2 + 0.5), CRadius/2), and both
        ' right-hand arcs end at it.
        With dpCenter
            .X = CRadius * 0.5 + 0.5
            .Y = CRadius * 0.5
        End With
        ' Each dart is opened by turning a point 5 degrees about dpCenter, keeping its own
        ' distance from dpCenter.
        Dim dArcAngle As Double = -5
        With dpP0
            .X = 0
            .Y = CRadius - 0.5
        End With
        With dpP1
            .X = 0
            .Y = (CRadius - 0.5) / 2
        End With
        Dim dpP10 As modStructures.Point2d
        ' dpP10 is the midpoint of (0, CRadius − 0.5) and (0, (CRadius − 0.5)/2), three quarters
        ' of the way up; the first dart points half way towards it.
        LocateMid(dpP0, dpP1, dpP10)
        With dpP0
            .X = -(CRadius * 0.5 + 0.5)
            .Y = CRadius * 0.5
        End With
        With dpP1
            .X = -0.25
            .Y = CRadius - 0.5
        End With
        With dpP2
            .X = 0
            .Y = CRadius - 0.5
        End With
        ' The upper-left edge runs from the crown's left extreme to its top point, and P0 is half
        ' way along it.
        LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
        LocatePtArc(dpP0, dpP1, dpP2, LegLength * 0.5, P0)
        ' LegLength is switched to the distance from dpCenter to P0, so LinePt puts P1 on the same
        ' circle about dpCenter, 5 degrees round.
        LegLength = LINELENGTH(dpCenter, P0)
        LinePt(dpCenter, P0, LegLength, DEG2RAD(dArcAngle), P1)
        Dim dpDartMid As modStructures.Point2d
        LocateMid(P0, P1, dpDartMid)
        Dim dpDartEnd As modStructures.Point2d
        ' The dart tip is half way from the mouth's midpoint to dpP10 and both legs run to it. The
        ' markings go from the tip to a point 1 along dpP10→dpDartMid.
        LocateMid(dpDartMid, dpP10, dpDartEnd)
        DrawDartLeg(P0, dpDartEnd)
        DrawDartLeg(P1, dpDartEnd)
        TrueDartEnd(P0, P1, dpDartEnd)
        Locate(dpP10, dpDartMid, 1, P6)
        DrawMarkings(dpDartEnd, P6)

        ' LegLength still holds the dpCenter-to-P0 distance here, not an arc length, so P2 lies an
        ' eighth of that distance along the upper-left arc.
        LocatePtArc(dpP0, dpP1, dpP2, LegLength * 0.125, P2)
        LegLength = LINELENGTH(dpCenter, P2)
        LinePt(dpCenter, P2, LegLength, DEG2RAD(dArcAngle), P3)
        dpP10.X = 0
        ' The second dart aims at (0, CRadius/2 + CRadius/16), about (0, 6.70) for CRadius 11.91.
        dpP10.Y = CRadius / 2 + (CRadius * 0.0625)
        LocateMid(P2, P3, dpDartMid)
        LocateMid(dpDartMid, dpP10, dpDartEnd)
        DrawDartLeg(P2, dpDartEnd)
        DrawDartLeg(P3, dpDartEnd)
        TrueDartEnd(P2, P3, dpDartEnd)
        Locate(dpP10, dpDartMid, 1, P6)
        DrawMarkings(dpDartEnd, P6)
        With dpP0
            .X = 0
            .Y = CRadius - 0.5
        End With
        With dpP1
            .X = -0.25
            .Y = CRadius - 0.5
        End With
        ' The top-left edge runs from the crown's top point to P1, the far leg of the first dart,
        ' and is marked not to be copied.
        AddArcBP(dpP0, dpP1, P1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)
        With dpP0
            .X = -(CRadius * 0.5 + 0.5)
            .Y = CRadius * 0.5
        End With
        With dpP1
            .X = -0.25
            .Y = 0.5
        End With
        With dpP2
            .X = 0
            .Y = 0.5
        End With
        ' P4 is a sixteenth of the dpCenter-to-P2 distance along the lower-left arc. P5 is turned
        ' +5 degrees, so the third dart opens the other way.
        LocatePtArc(dpP0, dpP1, dpP2, LegLength * 0.0625, P4)
        LegLength = LINELENGTH(dpCenter, P4)
        LinePt(dpCenter, P4, LegLength, DEG2RAD(5), P5)
        dpP10.X = 0
        dpP10.Y = CRadius / 2 - (CRadius * 0.0625)
        LocateMid(P4, P5, dpDartMid)
        LocateMid(dpDartMid, dpP10, dpDartEnd)
        DrawDartLeg(P4, dpDartEnd)
        DrawDartLeg(P5, dpDartEnd)
        TrueDartEnd(P4, P5, dpDartEnd)
        Locate(dpP10, dpDartMid, 1, P6)
        DrawMarkings(dpDartEnd, P6)
        With dpP0
            .X = -(CRadius * 0.5 + 0.5)
            .Y = CRadius * 0.5
        End With
        ' These are the closing edges between the darts: an arc from P4 through the left extreme
        ' to P2, a line from P3 to P0, and an arc from P5 to the bottom point. For that last arc,
        ' dpP1 and dpP2 still hold the lower-left arc's pass and end points.
        AddArcBP(P4, dpP0, P2)
        AddLineBP(P3, P0)
        AddArcBP(P5, dpP1, dpP2)
        With dpP0
            .X = 0
            .Y = CRadius - 0.5
        End With
        With dpP1
            .X = 0.25
            .Y = CRadius - 0.5
        End With
        ' Right side: two arcs from the top and bottom points to dpCenter, each starting nearly
        ' horizontally through a point 0.25 to the right.
        AddArcBP(dpP0, dpP1, dpCenter)
        CircleMarking(dpP0)
        ' The second circle marking lies 4 along the upper right arc, the same 4-unit offset used
        ' past the middle of the band's outer edge.
        LocatePtArc(dpP0, dpP1, dpCenter, 4, dpP0)
        CircleMarking(dpP0)
        With dpP0
            .X = 0
            .Y = 0.5
        End With
        With dpP1
            .X = 0.25
            .Y = 0.5
        End With
        AddArcBP(dpP0, dpP1, dpCenter)
        ' The label goes at dpP10's last value, the third dart's aim point.
        With dpP0
            .X = dpP10.X
            .Y = dpP10.Y
        End With
        gsPieceName = "Darted Beret Crown"
        DrawText(dpP0, 101)
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)

        ' Only the crown is moved, to (3, 5).
        With dpP0
            .X = 3
            .Y = 5
        End With
        SeparatePieces(101, dpP0)
    End Sub

End Module
