' Builds flat sewing-pattern templates in the active CAD drawing for four pet pieces: a layered
' cape with collar and neck bow, a bow tie, a ruffle collar and a pointed ruffle collar. Each
' routine reads its sizes from udtSetting and reuses the shared point variables dpP0, dpP1 and
' dpP2, plus the P-points. These are overwritten step by step, so every drawing call depends on
' the assignments just before it. Each piece is drawn on its own numbered layer and colour, and
' the AddSeams and SeparatePieces calls at the end find it by that layer number. Centre-back edges
' are drawn with DrawCB and tagged as mirror lines, so each symmetric piece is drawn as one half
' against that line.
Partial Module PetClothing

#Region "Variable Declarations"

#End Region

#Region "Cape Templates"
    ''' <summary>
    ''' Draws three cape layers on layers 100, 102 and 104, the collar on layer 101 and the neck bow
    ''' on layer 107. Layer 1 must be drawn first because it fills P2, P3, P6 and P7, which layers 2
    ''' and 3 use as their lower corners.
    ''' </summary>
    Friend Sub LayeredCape()
        'make layered cape template
        Dim NeckRadius As Double
        Dim NeckLen As Double

        NeckLen = 0
        ' Dividing by 2π turns the neck circumference into a radius. For example, Circum 12 gives
        ' about 1.91, so the neck arc ends 3.82 left of and 3.82 above (0, Length).
        NeckRadius = udtSetting.Circum / 6.28318530717958 'neck circum is in inches

        '----------------------------------------------------------------------------------------
        '----------------------------------------------------------------------------------------

        'layer 1 (top layer)
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        'left neck arc from shoulder to collar
        dpP0.X = 0
        dpP0.Y = udtSetting.Length
        dpP1.X = -0.25
        dpP1.Y = udtSetting.Length
        dpP2.X = -NeckRadius * 2
        dpP2.Y = udtSetting.Length + NeckRadius * 2
        Call AddArcBP(dpP0, dpP1, dpP2)
        ' The collar and neck bow are sized from NeckLen later. It is recomputed the same way for
        ' layers 2 and 3, so the value they use equals this one.
        NeckLen = LENGTHOFARC(dpP0, dpP1, dpP2)
        ' Every layer marks the middle of its neck arc, so the stacked layers can be lined up at
        ' the neck.
        LocateMidArc(dpP0, dpP1, dpP2, P10)
        CircleMarking(P10)

        ' The hem arc runs from the far end of the centre back, Length beyond the neck arc end,
        ' down to the origin. The side line below then closes the outline.
        dpP0.X = -(NeckRadius * 2 + udtSetting.Length)
        dpP0.Y = udtSetting.Length + NeckRadius * 2
        dpP1.X = dpP0.X
        dpP1.Y = dpP0.Y - 0.25
        dpP2.X = 0
        dpP2.Y = 0
        Call AddArcBP(dpP0, dpP1, dpP2)

        'left side
        dpP0.X = 0
        dpP0.Y = udtSetting.Length
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        ' LegLength equals Length, so P2 and P3 fall a third and two thirds of the way down from
        ' the neck. For example, Length 12 puts P2 at y 8.04 and P3 at y 3.96.
        LegLength = LINELENGTH(dpP0, dpP1)
        'two cirle markings for cb marking
        Locate(dpP0, dpP1, LegLength * 0.33, P2)
        Locate(dpP0, dpP1, LegLength * 0.67, P3)

        ' The centre back runs level with the end of the neck arc and is extended by SeamAll past
        ' both the neck end and the hem end.
        dpP0.X = -(NeckRadius * 2 - udtSetting.SeamAll)
        dpP0.Y = udtSetting.Length + NeckRadius * 2
        dpP1.X = -(NeckRadius * 2 + udtSetting.Length + udtSetting.SeamAll)
        dpP1.Y = udtSetting.Length + NeckRadius * 2
        DrawCB(dpP0, dpP1)

        ' Last puts the handle of the entity just drawn into glEHandle0. It must come straight
        ' after DrawCB so that the mirror tag lands on the centre-back line.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        Call SetMirrorLineXData(glEHandle0)

        'right side
        LegLength = LINELENGTH(dpP0, dpP1)
        'two cirle markings for cb marking
        Locate(dpP0, dpP1, LegLength * 0.33, P6)
        ' dpP0 and dpP1 still hold the centre-back ends, so P6 and P7 lie along that line, a third
        ' and two thirds of its length (Length + 2 × SeamAll) from the neck end.
        Locate(dpP0, dpP1, LegLength * 0.67, P7)

        dpP0.X = -udtSetting.Width
        dpP0.Y = udtSetting.Length / 2
        gsPieceName = "Layered Cape - Layer 1"
        Call DrawStyleText(dpP0, 100)


        '----------------------------------------------------------------------------------------
        '----------------------------------------------------------------------------------------

        'LAYER 2
        'top half
        gActiveCAD.SetLayer(-1, 102)
        ' Layer 2 repeats layer 1's neck arc but stops at P3, so it covers about two thirds of
        ' layer 1's length.
        gActiveCAD.SetColor(-1, colUSFront)
        'left neck arc
        dpP0.X = 0
        dpP0.Y = udtSetting.Length
        dpP1.X = -0.25
        dpP1.Y = udtSetting.Length
        dpP2.X = -NeckRadius * 2
        dpP2.Y = udtSetting.Length + NeckRadius * 2
        Call AddArcBP(dpP0, dpP1, dpP2)
        NeckLen = LENGTHOFARC(dpP0, dpP1, dpP2)
        LocateMidArc(dpP0, dpP1, dpP2, P10)
        CircleMarking(P10)

        'shoulder arc
        dpP0.X = P7.X
        dpP0.Y = P7.Y - 0.25
        ' The shoulder arc joins P3 on the side to P7 on the centre back, with its middle point
        ' 0.25 below P7 to bend it.
        Call AddArcBP(P3, dpP0, P7)

        'side
        dpP1.X = 0
        dpP1.Y = udtSetting.Length
        Call AddLineBP(P3, dpP1)

        'CB
        dpP0.X = -(NeckRadius * 2 - udtSetting.SeamAll)
        dpP0.Y = udtSetting.Length + NeckRadius * 2
        ' P7.X is negative, so subtracting SeamAll carries the centre back SeamAll beyond P7, away
        ' from the neck.
        dpP1.X = (P7.X - udtSetting.SeamAll)
        dpP1.Y = P7.Y
        DrawCB(dpP0, dpP1)
        ' The handle is fetched right after DrawCB again, so the mirror tag goes on this layer's
        ' centre back.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetMirrorLineXData(glEHandle0)

        ' The label is placed 5 above P3, inside this layer's shortened outline.
        dpP0.X = -8
        dpP0.Y = P3.Y + 5
        gsPieceName = "Layered Cape - Layer 2"
        Call DrawText(dpP0, 102)


        '----------------------------------------------------------------------------------------
        '----------------------------------------------------------------------------------------

        'LAYER 3
        'bottom half
        gActiveCAD.SetLayer(-1, 104)
        ' Layer 3 is the same as layer 2 but uses P2 and P6, so it covers only about a third of
        ' layer 1's length.
        gActiveCAD.SetColor(-1, colUBack)
        'left neck arc
        dpP0.X = 0
        dpP0.Y = udtSetting.Length
        dpP1.X = -0.25
        dpP1.Y = udtSetting.Length
        dpP2.X = -NeckRadius * 2
        dpP2.Y = udtSetting.Length + NeckRadius * 2
        Call AddArcBP(dpP0, dpP1, dpP2)
        NeckLen = LENGTHOFARC(dpP0, dpP1, dpP2)
        LocateMidArc(dpP0, dpP1, dpP2, P10)
        CircleMarking(P10)

        'shoulder arc
        dpP0.X = P6.X
        dpP0.Y = P6.Y - 0.25
        ' P2 and P6 sit closer to the neck than P3 and P7, which makes this the shortest layer.
        Call AddArcBP(P2, dpP0, P6)

        'side
        dpP1.X = 0
        dpP1.Y = udtSetting.Length
        Call AddLineBP(P2, dpP1)

        'CB
        dpP0.X = -(NeckRadius * 2 - udtSetting.SeamAll)
        dpP0.Y = udtSetting.Length + NeckRadius * 2
        dpP1.X = (P6.X - udtSetting.SeamAll)
        dpP1.Y = P6.Y
        DrawCB(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetMirrorLineXData(glEHandle0)

        dpP0.X = -6
        dpP0.Y = P2.Y + 5
        gsPieceName = "Layered Cape - Layer 3"
        Call DrawText(dpP0, 104)


        '----------------------------------------------------------------------------------------
        '----------------------------------------------------------------------------------------

        'make top collar piece - collar and neck bow 
        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)
        ' The collar's centre back runs from −SeamAll to Width + SeamAll, covering the seam
        ' allowance at both ends.
        dpP0.X = 0
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = udtSetting.Width + udtSetting.SeamAll
        DrawCB(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetMirrorLineXData(glEHandle0)

        'collar piece:
        '----------------------------------------------------------------------------------------
        '----------------------------------------------------------------------------------------

        'collar piece top
        dpP0.X = 0
        dpP0.Y = udtSetting.Width
        dpP1.X = 2
        dpP1.Y = udtSetting.Width
        Call AddLineBP(dpP0, dpP1) 'prepare Sew 
        bReturnVal = gActiveCAD.Last(glEHandle0)
        ' The 2-unit top line just added is tagged with a copy count of 1.
        Call SetNumCopiesXData(glEHandle0, 1)

        'collar piece neck arc
        dpP0.X = 2
        dpP0.Y = udtSetting.Width
        dpP1.X = 2.25
        dpP1.Y = udtSetting.Width
        ' The neck arc rises 2 above the collar top, ending 1 beyond NeckLen in x.
        dpP2.X = NeckLen + 1
        dpP2.Y = udtSetting.Width + 2
        Call AddArcBP(dpP0, dpP1, dpP2)

        'neck bow
        'collar piece left seam
        dpP0.X = NeckLen
        ' The slanted seam joins the bottom corner (NeckLen, 0) to the arc end (NeckLen + 1, Width
        ' + 2).
        dpP0.Y = 0
        dpP1.X = NeckLen + 1
        dpP1.Y = udtSetting.Width + 2
        Call AddLineBP(dpP0, dpP1)

        'collar piece bottom
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = NeckLen
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        'circle marking for CF
        LocateMid(dpP0, dpP1, P10)
        ' The bottom edge is NeckLen long, so its midpoint sits at NeckLen / 2.
        CircleMarking(P10)

        dpP0.X = NeckLen / 2
        dpP0.Y = udtSetting.Width / 2
        gsPieceName = "Layered Capel - Collar"
        Call DrawText(dpP0, 101)

        'neck bow
        'seam under cbs of neck bow and collar
        gActiveCAD.SetLayer(-1, 107)
        gActiveCAD.SetColor(-1, colUCBack)
        ' The neck bow is a strip 4 tall and NeckLen + 15 long from the centre back. For example,
        ' NeckLen 5 gives a 20-long half that doubles when mirrored.
        dpP0.X = NeckLen + 15
        dpP0.Y = 0
        dpP1.X = dpP0.X
        dpP1.Y = 4
        AddLineBP(dpP0, dpP1)

        'cbs of neck bow and collar
        dpP0.X = 0
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = 4
        DrawCB(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        Call SetMirrorLineXData(glEHandle0)

        'neck bow
        dpP0.X = 0
        dpP0.Y = 4
        dpP1.X = NeckLen + 15
        dpP1.Y = 4
        AddLineBP(dpP0, dpP1)
        'circle marking for CF of neck bow
        Locate(dpP0, dpP1, NeckLen / 2, P10)
        CircleMarking(P10)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = NeckLen + 15
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        'circle marking for CF of neck bow
        Locate(dpP0, dpP1, NeckLen / 2, P10)
        CircleMarking(P10)

        dpP0.X = (NeckLen + 15) / 2
        dpP0.Y = 2
        gsPieceName = "Layered Cape - Neck Bow"
        Call DrawText(dpP0, 107)

        ' Each of the five layers gets seams only when SeamAll is positive. A zero or negative
        ' value leaves every piece without seam lines.
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(100, colUFront, False)
        End If
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(101, colUCFront, False)
        End If
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(102, colUSFront, False)
        End If
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(104, colUBack, False)
        End If
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(107, colUCBack, False)
        End If

        'Move a cloned piece to a nice location so it can be exported to dxf
        dpP0.X = 5
        ' Layer 100 is left in place, while the other four layers are moved by these fixed
        ' offsets, some of them tied to Length or P7.
        dpP0.Y = 0
        Call SeparatePieces(101, dpP0)

        dpP0.X = P7.X
        dpP0.Y = -(udtSetting.Length + 5)
        Call SeparatePieces(102, dpP0)

        dpP0.X = 0
        dpP0.Y = -(udtSetting.Length + 8)
        Call SeparatePieces(104, dpP0)

        dpP0.X = 5
        dpP0.Y = -10
        Call SeparatePieces(107, dpP0)
    End Sub

    ''' <summary>
    ''' Draws one bow tie piece on layer 100 from x 0 leftward to x −20. Its total height is Width +
    ''' 0.5, and each wavy edge is repeated on the upper side as the same y offsets subtracted from
    ''' Width + 0.5. AddSeams runs here without checking SeamAll.
    ''' </summary>
    Friend Sub BowTie()
        'make bow tie template
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' The end line at x 0 spans the full height. For example, Width 2.5 gives a height of 3.
        dpP0.X = 0
        dpP0.Y = udtSetting.Width + 0.5
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(glEHandle0)
        ' The end line just added is tagged with a copy count of 3.
        SetNumCopiesXData(glEHandle0, 3)

        'first loop
        'left end
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -0.25
        dpP1.Y = 0
        dpP2.X = -1.5
        dpP2.Y = 0.375
        ' The lower edge starts at the origin and climbs 0.375 over 1.5 units.
        AddArcBP(dpP0, dpP1, dpP2)
        'left arc 1 
        dpP0.X = -1.5
        dpP0.Y = 0.375
        dpP1.X = -2.5
        dpP1.Y = 0.625
        dpP2.X = -3.5
        dpP2.Y = 0.375
        ' The middle point at y 0.625 makes this arc rise before it returns to 0.375.
        AddArcBP(dpP0, dpP1, dpP2)
        'left arc 2
        dpP0.X = -3.5
        dpP0.Y = 0.375
        dpP1.X = -4.5
        dpP1.Y = 0
        dpP2.X = -5.5
        dpP2.Y = 0.375
        ' The middle point at y 0 makes this arc dip back to the base line between two 0.375 ends.
        AddArcBP(dpP0, dpP1, dpP2)
        'left arc 3
        dpP0.X = -5.5
        dpP0.Y = 0.375
        dpP1.X = -6.5
        dpP1.Y = 0.875
        dpP2.X = -7.5
        dpP2.Y = 1
        ' This arc climbs to y 1, where the straight band begins at x −7.5.
        AddArcBP(dpP0, dpP1, dpP2)
        'top line 1
        dpP0.X = -7.5
        dpP0.Y = 1
        dpP1.X = -20
        dpP1.Y = 1
        AddLineBP(dpP0, dpP1)
        'top line 2
        dpP0.X = -20
        dpP0.Y = 1
        dpP1.X = -20
        ' The far end rises from y 1 to Width − 0.5, so the band is Width − 1.5 tall. For example,
        ' Width 2.5 gives a band 1 tall.
        dpP1.Y = udtSetting.Width + 0.5 - 1
        AddLineBP(dpP0, dpP1)
        'bottom line 1 
        dpP0.X = -7.5
        dpP0.Y = udtSetting.Width + 0.5 - 1
        dpP1.X = -20
        dpP1.Y = udtSetting.Width + 0.5 - 1
        AddLineBP(dpP0, dpP1)
        'right arc 1 
        dpP0.X = -5.5
        ' The upper wavy edge repeats the lower arcs in reverse, each y measured down from Width +
        ' 0.5.
        dpP0.Y = udtSetting.Width + 0.5 - 0.375
        dpP1.X = -6.5
        dpP1.Y = udtSetting.Width + 0.5 - 0.875
        dpP2.X = -7.5
        dpP2.Y = udtSetting.Width + 0.5 - 1
        AddArcBP(dpP0, dpP1, dpP2)
        'right arc 2     
        dpP0.X = -3.5
        dpP0.Y = udtSetting.Width + 0.5 - 0.375
        dpP1.X = -4.5
        dpP1.Y = udtSetting.Width + 0.5
        dpP2.X = -5.5
        dpP2.Y = udtSetting.Width + 0.5 - 0.375
        AddArcBP(dpP0, dpP1, dpP2)
        'right arc 3    
        dpP0.X = -1.5
        dpP0.Y = udtSetting.Width + 0.5 - 0.375
        dpP1.X = -2.5
        dpP1.Y = udtSetting.Width + 0.5 - 0.625
        dpP2.X = -3.5
        dpP2.Y = udtSetting.Width + 0.5 - 0.375
        AddArcBP(dpP0, dpP1, dpP2)
        'right end
        dpP0.X = 0
        ' The upper end arc starts at the top corner of the end line, mirroring the first lower
        ' arc.
        dpP0.Y = udtSetting.Width + 0.5
        dpP1.X = -0.25
        dpP1.Y = udtSetting.Width + 0.5
        dpP2.X = -1.5
        dpP2.Y = udtSetting.Width + 0.5 - 0.375
        AddArcBP(dpP0, dpP1, dpP2)

        ' The grainline starts 0.25 below the top at x −4.
        dpP0.X = -4
        dpP0.Y = udtSetting.Width - 0.25
        dpP1.X = -4
        dpP1.Y = 0.25
        ' DEG2RAD turns −45 degrees to radians. The line is Width − 0.5 long, and dpP1 is then
        ' used as the grainline end.
        Call LinePt(dpP0, dpP1, udtSetting.Width - 0.5, DEG2RAD(-45), dpP1)
        DrawGrainline(dpP0, dpP1)

        ' Two filled circles at x −8.5 and −12.5 sit 0.25 inside the band's y 1 edge and bound the
        ' gap left for turning.
        dpP0.X = -8.5
        dpP0.Y = 1.25
        FilledCircleMarking(dpP0)
        dpP0.X = -12.5
        dpP0.Y = 1.25
        FilledCircleMarking(dpP0)

        ' The turning label sits between the two filled circles.
        dpP0.X = -11.5
        dpP0.Y = 1.25
        gsPieceName = "Leave open for turning"
        Call DrawSingleText(dpP0, 100)

        dpP1.X = -19
        ' Five small circles run along the mid height, 1 apart, from x −19 to −15.
        dpP1.Y = (udtSetting.Width + 0.5) / 2
        SmallCircleMarking(dpP1)
        dpP1.X = -18
        dpP1.Y = (udtSetting.Width + 0.5) / 2
        SmallCircleMarking(dpP1)
        dpP1.X = -17
        dpP1.Y = (udtSetting.Width + 0.5) / 2
        SmallCircleMarking(dpP1)
        dpP1.X = -16
        dpP1.Y = (udtSetting.Width + 0.5) / 2
        SmallCircleMarking(dpP1)
        dpP1.X = -15
        dpP1.Y = (udtSetting.Width + 0.5) / 2
        SmallCircleMarking(dpP1)

        Call AddSeams(100, colUFront, True)
        ' The piece label is placed 0.5 below Width, near the wavy end.
        dpP0.X = -3
        dpP0.Y = udtSetting.Width - 0.5
        gsPieceName = "Tie Bow Tie"
        Call DrawText(dpP0, 100)
    End Sub

    ''' <summary>
    ''' Draws a rectangular ruffle and a tie-end band, both mirrored at the centre back. The ruffle
    ''' half is 3 × (Circum / 2) long and the band carries the neck half at Circum / 2, so the
    ''' ruffle is gathered at 3 to 1.
    ''' </summary>
    Friend Sub RuffleCollar()
        'make ruffle collar template
        Dim CircleRadius As Double

        ' CircleRadius holds half the circumference, not a radius. For example, Circum 12 gives 6.
        CircleRadius = udtSetting.Circum / 2

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' The ruffle's far end is at 3 × CircleRadius, 18 for Circum 12. Circles mark both of its
        ' corners.
        dpP0.X = CircleRadius * 3
        dpP0.Y = 0
        dpP1.X = CircleRadius * 3
        dpP1.Y = udtSetting.Width * 2
        Call AddLineBP(dpP0, dpP1)
        CircleMarking(dpP0)
        CircleMarking(dpP1)

        dpP0.X = 0
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = (udtSetting.Width * 2) + udtSetting.SeamAll
        ' The centre back spans the ruffle's full height of 2 × Width, plus SeamAll at each end.
        DrawCB(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        Call SetMirrorLineXData(glEHandle0)

        dpP0.X = 0
        dpP0.Y = (udtSetting.Width * 2)
        dpP1.X = (CircleRadius * 3)
        dpP1.Y = (udtSetting.Width * 2)
        Call AddLineBP(dpP0, dpP1)
        ' The rectangle marks at the ruffle midpoint, 1.5 × CircleRadius, line up with the band
        ' marks at CircleRadius / 2.
        LocateMid(dpP0, dpP1, P10)
        RectangleMarking(P10)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = (CircleRadius * 3)
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        RectangleMarking(P10)

        dpP0.X = CircleRadius
        dpP0.Y = udtSetting.Width
        gsPieceName = "Ruffle Collar Ruffle"
        Call DrawStyleText(dpP0, 100)

        '----------------------------------------------------------------------------------------
        '----------------------------------------------------------------------------------------

        'make top collar piece
        gActiveCAD.SetLayer(-1, 101)
        ' The tie-end band is 2 tall and extends 15 beyond the neck half on each mirrored side.
        gActiveCAD.SetColor(-1, colUCFront)

        dpP0.X = CircleRadius + 15
        dpP0.Y = 0
        dpP1.X = dpP0.X
        dpP1.Y = 2
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = 2 + udtSetting.SeamAll
        DrawCB(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        Call SetMirrorLineXData(glEHandle0)

        dpP0.X = 0
        dpP0.Y = 2
        dpP1.X = (CircleRadius + 15)
        dpP1.Y = 2
        Call AddLineBP(dpP0, dpP1)
        ' The circle at CircleRadius matches the ruffle's end circles, and the rectangle at half
        ' that matches the ruffle midpoint. This gives the 3 to 1 gather on both marks.
        Locate(dpP0, dpP1, CircleRadius, P10)
        CircleMarking(P10)
        Locate(dpP0, dpP1, CircleRadius / 2, P10)
        RectangleMarking(P10)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = (CircleRadius + 15)
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        Locate(dpP0, dpP1, CircleRadius, P10)
        CircleMarking(P10)
        Locate(dpP0, dpP1, CircleRadius / 2, P10)
        RectangleMarking(P10)

        dpP0.X = (CircleRadius + 15) / 2
        dpP0.Y = 1
        gsPieceName = "Ruffle Collar Tie Ends"
        Call DrawText(dpP0, 101)

        ' Seams are added to each layer only when SeamAll is positive.
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(100, colUFront, True)
        End If
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(101, colUCFront, True)
        End If

        ' The band is moved Width + 3 below the origin, clear of the ruffle.
        dpP0.X = 0
        dpP0.Y = -(udtSetting.Width + 3)
        Call SeparatePieces(101, dpP0)
    End Sub

    ''' <summary>
    ''' Works like RuffleCollar, but the ruffle is a 1-tall band with ten triangular points along
    ''' each long edge instead of a plain rectangle.
    ''' </summary>
    Friend Sub PointedRuffleCollar()
        'make pointed ruffle collar template
        Dim x As Integer
        Dim AngleLen As Double
        Dim AngleLoc As Double
        Dim CircleRadius As Double

        CircleRadius = 0
        AngleLoc = 0
        AngleLen = 0
        ' For example, Circum 12 gives CircleRadius 6, a ruffle half 18 long and points 1.8 wide.
        CircleRadius = udtSetting.Circum / 2

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        dpP0.X = CircleRadius * 3
        dpP0.Y = 0
        dpP1.X = CircleRadius * 3
        ' The ruffle's core band here is only 1 tall, with the points added above and below it.
        dpP1.Y = 1
        Call AddLineBP(dpP0, dpP1)
        CircleMarking(dpP0)
        CircleMarking(dpP1)

        dpP0.X = 0
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = 1 + udtSetting.SeamAll
        DrawCB(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        Call SetMirrorLineXData(glEHandle0)

        dpP0.X = 0
        dpP0.Y = 1
        dpP1.X = (CircleRadius * 3)
        dpP1.Y = 1
        ' DrawMarkings draws the band edges instead of AddLineBP, and the triangles below draw the
        ' cut outline.
        Call DrawMarkings(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        RectangleMarking(P10)

        ' Ten points share the ruffle length, so each is AngleLen wide.
        AngleLen = CircleRadius * 3 / 10
        For x = 0 To (10 - 1)
            dpP0.X = AngleLoc
            dpP0.Y = 1
            dpP1.X = (AngleLoc + AngleLen / 2)
            ' The upper peaks rise to 0.5 + Width / 2. For Width 4 this is 2.5, halfway across
            ' each point.
            dpP1.Y = (0.5 + udtSetting.Width / 2)
            Call AddLineBP(dpP0, dpP1)
            ' AngleLoc moves one point width each pass and ends at exactly 3 × CircleRadius after
            ' ten passes.
            AngleLoc = AngleLoc + AngleLen
            dpP0.X = AngleLoc
            dpP0.Y = 1
            dpP1.X = (AngleLoc - AngleLen / 2)
            dpP1.Y = (0.5 + udtSetting.Width / 2)
            Call AddLineBP(dpP0, dpP1)
        Next x

        ' AngleLoc is reset so the lower points start again at the centre back.
        AngleLoc = 0
        For x = 0 To (10 - 1)
            dpP0.X = AngleLoc
            dpP0.Y = 0
            dpP1.X = (AngleLoc + AngleLen / 2)
            ' The lower peaks reach 0.5 − Width / 2, so the points span Width in total, centred on
            ' the band's mid height of 0.5. For Width 4 they run from −1.5 to 2.5.
            dpP1.Y = -((udtSetting.Width / 2) - 0.5)
            Call AddLineBP(dpP0, dpP1)
            AngleLoc = AngleLoc + AngleLen
            dpP0.X = AngleLoc
            dpP0.Y = 0
            dpP1.X = (AngleLoc - AngleLen / 2)
            dpP1.Y = -((udtSetting.Width / 2) - 0.5)
            Call AddLineBP(dpP0, dpP1)
        Next x

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = (CircleRadius * 3)
        dpP1.Y = 0
        ' The bottom band edge gets a marked midpoint, the same as the top edge.
        Call DrawMarkings(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        RectangleMarking(P10)

        dpP0.X = CircleRadius
        dpP0.Y = 0.25
        gsPieceName = "Jester Collar Ruffle"
        Call DrawStyleText(dpP0, 100)

        '----------------------------------------------------------------------------------------
        '----------------------------------------------------------------------------------------

        'make top collar piece
        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)

        ' The tie-end band is the same as RuffleCollar's: 2 tall and CircleRadius + 15 long per
        ' half.
        dpP0.X = CircleRadius + 15
        dpP0.Y = 0
        dpP1.X = dpP0.X
        dpP1.Y = 2
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = 2 + udtSetting.SeamAll
        DrawCB(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        Call SetMirrorLineXData(glEHandle0)

        dpP0.X = 0
        dpP0.Y = 2
        dpP1.X = (CircleRadius + 15)
        dpP1.Y = 2
        Call AddLineBP(dpP0, dpP1)
        ' The circle and rectangle placements match the ruffle's end and midpoint marks at the
        ' same 3 to 1 ratio.
        Locate(dpP0, dpP1, CircleRadius, P10)
        CircleMarking(P10)
        Locate(dpP0, dpP1, CircleRadius / 2, P10)
        RectangleMarking(P10)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = (CircleRadius + 15)
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        Locate(dpP0, dpP1, CircleRadius, P10)
        CircleMarking(P10)
        Locate(dpP0, dpP1, CircleRadius / 2, P10)
        RectangleMarking(P10)

        dpP0.X = (CircleRadius + 15) / 2
        dpP0.Y = 1
        gsPieceName = "Jester Collar Tie Ends"
        Call DrawText(dpP0, 101)

        ' Seams are added only when SeamAll is positive.
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(100, colUFront, True)
        End If
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(101, colUCFront, True)
        End If

        ' The band is moved Width + 3 below the origin. This drop does not account for the points,
        ' which reach 0.5 − Width / 2 below the base.
        dpP0.X = 0
        dpP0.Y = -(udtSetting.Width + 3)
        Call SeparatePieces(101, dpP0)
    End Sub
#End Region

End Module
