''' <summary>
''' Draws the cutting patterns for a range of pet accessories into the active CAD drawing, with one
''' Friend Sub per item and sizes taken mostly from udtSetting. A piece is built in steps: pick a
''' layer and colour on gActiveCAD, trace the outline from the shared scratch points, add notches
''' and markings, and tag chosen entities with XData through the handle from gActiveCAD.Last. Seam
''' allowance is added when SeamAll is positive, and gsPieceName is set just before the label call.
''' Extra layers then go to SeparatePieces. Some lengths measured on one piece size a later one
''' through the shared fields, so drawing order within a sub matters.
''' </summary>
Module PetAccessories
    ''' <summary>
    ''' Receives the Boolean result of each gActiveCAD.Last call made just before an entity is
    ''' tagged with XData.
    ''' </summary>
    Dim bReturnVal As Boolean = False
    ''' <summary>
    ''' Scratch endpoints reused by every drawing step in every sub. Each line, arc, marking or
    ''' measuring call reads whatever these hold at that moment, so every coordinate a call needs is
    ''' assigned right before it. dpP2 is only set for three-point arcs and arc measurements.
    ''' </summary>
    Dim dpP0, dpP1, dpP2 As modStructures.Point2d
    ''' <summary>
    ''' Shared result points: LocateMid and LocateMidArc write their answer into P0 or P3, and the
    ''' next marking or notch call reads it. The point is sometimes shifted by 0.25 or 0.5 first to
    ''' place a second or third mark beside the first.
    ''' </summary>
    Dim P0, P1, P2, P3, P4, P5 As modStructures.Point2d
    ''' <summary>
    ''' Grainline endpoints used by TravelCarrier, where the grain position comes from P3 or from
    ''' Width and Depth rather than from dpP0 and dpP1.
    ''' </summary>
    Dim dpGrain0, dpGrain1 As modStructures.Point2d
    ''' <summary>
    ''' Length carried from one piece to a later one in the same sub: Width/2 - 0.75 as the pocket
    ''' width in the totes and bed, the pouch-bottom arc length in HandsFreeCarrier, and the gable
    ''' slope in PetHouse. Each sub sets it before it reads it.
    ''' </summary>
    Dim LegLength As Double = 0
    ''' <summary>
    ''' LegLength1 to LegLength5 hold part lengths. OpenTote uses LegLength1 to size its closure,
    ''' and TravelCarrier fills all five from the inner zipper outline and sums them into
    ''' gdZipperLength.
    ''' </summary>
    Dim LegLength1 As Double = 0
    Dim LegLength2 As Double = 0
    Dim LegLength3 As Double = 0
    Dim LegLength4 As Double = 0
    Dim LegLength5 As Double = 0

    ''' <summary>
    ''' Draws a harness front cut on the fold at x = 0, a rectangular handle and a pocket. The neck
    ''' shape comes from udtSetting.Circum and the body length from Length. The piece sizes come
    ''' from Width, CollarWidth and PocketHeight.
    ''' </summary>
    Friend Sub Harness()
        '--------------------------------------------------------------------------------------------------------
        Dim CircumRadius, HRA, NecCir As Double
        ' Treats Circum as a circumference and turns it into a radius. With Circum 12 this gives
        ' about 1.91, which is doubled below to set how far the neck point P2 sits left of and
        ' above the neck bottom.
        CircumRadius = udtSetting.Circum / (2 * Math.PI)
        ' Line 1
        Dim P1, P2, P3, P4 As modStructures.Point2d
        ' P1 is bottom of the neck
        P1.X = 0
        ' The local P1 to P4 declared above hide the module fields of the same names, so this
        ' outline leaves the shared points untouched. P1 at (0, Length) is where the neck curve
        ' starts on the fold line.
        P1.Y = udtSetting.Length

        '--------------------------------------------------------------------------------------------------------
        ' CircumRadius is circum/(2*pi)
        P2.X = -(CircumRadius * 2)
        ' With Circum 12 and Length 20, P2 lands near (-3.82, 23.82). The neck curve rises exactly
        ' as far as it moves left, both by twice the radius.
        P2.Y = udtSetting.Length + (CircumRadius * 2)
        ' P4 has the same height as P2 and sits CollarWidth further left, so the P2 to P4 segment
        ' is a level edge.
        P4.X = P2.X - udtSetting.CollarWidth
        P4.Y = P2.Y
        ' P3 at (-Width/2, 0) is the lower outer corner. The outline returns from it to the origin
        ' along y = 0, so only half the Width is drawn and the fold doubles it.
        P3.X = -(udtSetting.Width / 2)
        P3.Y = 0
        '--------------------------------------------------------------------------------------------------------
        ' Print front harness pattern piece
        gActiveCAD.SetLayer(-1, 100)
        ' Layer 100 holds the front. It is the only layer of this sub that is not passed to
        ' SeparatePieces, so it stays where it is drawn.
        gActiveCAD.SetColor(-1, colUFront)
        'Fold Line
        dpP0.X = 0
        ' The fold line overshoots the outline by SeamAll at both ends, running from Length +
        ' SeamAll down to -SeamAll, so it still reaches across the margin added later.
        dpP0.Y = P1.Y + udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = -udtSetting.SeamAll
        DrawCF(dpP0, dpP1)
        ' The midpoint of the fold line, returned in P0, centres the fold text rotated by 90.
        LocateMid(dpP0, dpP1, P0)
        DrawFoldlineText(100, P0, 90)
        'Grainline
        LocateMid(dpP0, dpP1, P0)
        ' P0 was recomputed from the same two fold points, so it is unchanged. The two rectangle
        ' markings sit 0.5 above and below that midpoint at x = -(Width - 1)/2, which is -4.5 for
        ' Width 10.
        dpP0.X = -((udtSetting.Width - 1) / 2)
        dpP0.Y = P0.Y + 0.5
        RectangleMarking(dpP0)
        dpP0.X = -((udtSetting.Width - 1) / 2)
        dpP0.Y = P0.Y - 0.5
        RectangleMarking(dpP0)
        'Neck curve to point P2
        dpP1.X = P1.X - 0.25
        dpP1.Y = P1.Y
        ' The neck arc runs from P1 to P2. Its helper point sits 0.25 left of P1 on the horizontal
        ' through P1.
        AddArcBP(P1, dpP1, P2)
        '--------------------------------------------------------------------------------------------------------
        ' Line 2 draw on curve
        'Point on neck curve
        AddLineBP(P2, P4)
        ' After the segment from P2 to P4, a second arc runs from P4 down to P3. Its helper point
        ' is 0.25 below P4, a vertical step where the neck arc used a horizontal one.
        dpP1.X = P4.X
        dpP1.Y = P4.Y - 0.25
        AddArcBP(P4, dpP1, P3)
        ' LocatePtArc works on the same P3 and P4 arc with the same helper point and the argument
        ' 1, and writes a point into dpP0. That point and P3 itself both get circle markings.
        LocatePtArc(P3, dpP1, P4, 1, dpP0)
        CircleMarking(dpP0)
        CircleMarking(P3)
        ' The closing segment runs from the origin to P3 along y = 0. Together with the fold line
        ' at x = 0, it completes the front outline.
        dpP0.X = 0
        dpP0.Y = 0
        AddLineBP(dpP0, P3)
        'object details
        dpP0.X = -((udtMeas.BodyCir) / 4)
        ' The label's x is taken from udtMeas.BodyCir rather than udtSetting, while its height is
        ' 0.8 of Length.
        dpP0.Y = udtSetting.Length * 0.8
        ' gsPieceName is assigned immediately before every DrawText or DrawStyleText call in this
        ' module, and the two must stay in that order.
        gsPieceName = "Harness - Cut 2 on fold"
        DrawStyleText(dpP0, 100)
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
        ' Print handle pattern piece
        gActiveCAD.SetLayer(-1, 102)
        ' The handle on layer 102 is a rectangle Width - 1 long and 2 high, drawn as four separate
        ' segments, with rectangle markings at its four corners.
        gActiveCAD.SetColor(-1, colUSFront)
        'Left seam
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 2
        AddLineBP(dpP0, dpP1)
        RectangleMarking(dpP0)
        RectangleMarking(dpP1)
        'Top Seam
        dpP0.X = 0
        dpP0.Y = 2
        ' This is the same Width - 1 that places the front's grain markings at -(Width - 1)/2. The
        ' handle is therefore as long as the distance between those markings once the front is
        ' unfolded: 9 for Width 10.
        dpP1.X = udtSetting.Width - 1
        dpP1.Y = 2
        AddLineBP(dpP0, dpP1)
        'Right Seam
        dpP0.X = udtSetting.Width - 1
        dpP0.Y = 2
        dpP1.X = udtSetting.Width - 1
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        RectangleMarking(dpP0)
        RectangleMarking(dpP1)
        'Bottom Seam
        dpP0.X = udtSetting.Width - 1
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        'object details
        dpP0.X = 0.5
        ' The handle label sits 0.5 in and 1.5 up, inside the 2-high rectangle.
        dpP0.Y = 1.5
        gsPieceName = "Handle"
        DrawText(dpP0, 102)
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
        ' Print pocket pattern piece
        gActiveCAD.SetLayer(-1, 101)
        ' The pocket on layer 101 is a plain Width by PocketHeight rectangle with no markings. Its
        ' label uses the same fixed offset of 0.5 and 1.5 as the handle, so a PocketHeight under
        ' 1.5 puts the label above the pocket.
        gActiveCAD.SetColor(-1, colUCFront)
        'Left seam
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtSetting.PocketHeight
        AddLineBP(dpP0, dpP1)
        'Top Seam
        dpP0.X = 0
        dpP0.Y = udtSetting.PocketHeight
        dpP1.X = udtSetting.Width
        dpP1.Y = udtSetting.PocketHeight
        AddLineBP(dpP0, dpP1)
        'Right Seam
        dpP0.X = udtSetting.Width
        dpP0.Y = udtSetting.PocketHeight
        dpP1.X = udtSetting.Width
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        ' Bottom Seam
        dpP0.X = udtSetting.Width
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        'object details
        dpP0.X = 0.5
        dpP0.Y = 1.5
        gsPieceName = "Pocket"
        DrawText(dpP0, 101)
        'Sewing margin
        If udtSetting.SeamAll > 0 Then
            ' Margins are added one layer at a time, and only when SeamAll is positive. A zero or
            ' negative SeamAll leaves all three pieces without margins.
            AddSeams(100, colUFront, False)
        End If
        If udtSetting.SeamAll > 0 Then
            AddSeams(102, colUSFront, False)
        End If
        If udtSetting.SeamAll > 0 Then
            AddSeams(101, colUCFront, False)
        End If
        '--------------------------------------------------------------------------------------------------------
        'Separate pieces from each other
        dpP0.X = udtSetting.Width + 5
        ' Layers 102 and 101 are each passed to SeparatePieces with their own point: the handle's
        ' is Width + 5 across and 6 up, and the pocket's is a fixed 2 across.
        dpP0.Y = 6
        SeparatePieces(102, dpP0)
        dpP0.X = 2
        dpP0.Y = 0
        SeparatePieces(101, dpP0)

    End Sub
    ''' <summary>
    ''' Draws a tote as four pieces: a body folded at Width/2 with rounded corners and a 2-wide side
    ''' step, a zipper band, a pocket and a strap. The body must come first because measuring it
    ''' sets LegLength, which becomes the pocket width.
    ''' </summary>
    Friend Sub PeekABooTote()
        '--------------------------------------------------------------------------------------------------------
        Dim TotalStrapLegthHand, StrapWidth As Double
        ' The strap length is half of twice Length plus three times Width. With Length 10 and
        ' Width 16 that is (20 + 48)/2 = 34, and the strap piece below is drawn at half of it, 17,
        ' against a mirror line.
        TotalStrapLegthHand = (udtSetting.Length * 2 + udtSetting.Width * 3) / 2
        StrapWidth = 2
        ' Print Main pattern piece
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        'Design?s Line (Reference Base Line)
        dpP0.X = 0
        ' The lower left body edge runs from Height down to Height/4, and the rounded corner takes
        ' the remaining quarter. With Width 16, Height 10 and Depth 4, the body spans y 0 to 24,
        ' which is Height + Depth + Height.
        dpP0.Y = udtSetting.Height
        dpP1.X = 0
        dpP1.Y = udtSetting.Height / 4
        AddLineBP(dpP0, dpP1)
        ' The filled circle marks the midpoint of this left edge, found by LocateMid into P0.
        LocateMid(dpP0, dpP1, P0)
        FilledCircleMarking(P0)
        'Corner curve
        dpP0.X = udtSetting.Width / 4
        ' The bottom-left corner is an arc from (Width/4, 0) to (0, Height/4), with the helper
        ' point 0.25 right of the end point. In the example it turns 4 across and 2.5 up.
        dpP0.Y = 0
        dpP1.X = 0.25
        dpP1.Y = udtSetting.Height / 4
        dpP2.X = 0
        dpP2.Y = udtSetting.Height / 4
        AddArcBP(dpP0, dpP1, dpP2)
        '--------------------------------------------------------------------------------------------------------
        ' Line 1
        dpP0.X = 0
        dpP0.Y = udtSetting.Height
        ' The next three segments step the outline out to x = 2 for the Depth band between y =
        ' Height and Height + Depth, then back to x = 0.
        dpP1.X = 2
        dpP1.Y = udtSetting.Height
        AddLineBP(dpP0, dpP1)
        '--------------------------------------------------------------------------------------------------------
        ' Line 2 
        dpP0.X = 2
        dpP0.Y = udtSetting.Height
        dpP1.X = 2
        dpP1.Y = udtSetting.Height + udtSetting.Depth
        AddLineBP(dpP0, dpP1)
        ' The open circle marks the middle of the step's outer edge, at y = Height + Depth/2.
        LocateMid(dpP0, dpP1, P0)
        CircleMarking(P0)
        '--------------------------------------------------------------------------------------------------------
        ' Line 3 
        dpP0.X = 2
        dpP0.Y = udtSetting.Height + udtSetting.Depth

        dpP1.X = 0
        dpP1.Y = udtSetting.Height + udtSetting.Depth

        AddLineBP(dpP0, dpP1)

        '--------------------------------------------------------------------------------------------------------
        ' Line 4
        dpP0.X = 0
        dpP0.Y = udtSetting.Height + udtSetting.Depth
        dpP1.X = 0
        ' The upper left edge mirrors the lower one. It stops Height/4 short of the top at
        ' 2·Height + Depth, leaving room for the top corner curve; that is y = 21.5 in the
        ' example.
        dpP1.Y = (udtSetting.Height + udtSetting.Depth + udtSetting.Height) - (udtSetting.Height / 4)
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P0)
        FilledCircleMarking(P0)
        'Corner curve
        dpP0.X = 0
        ' The top-left corner runs from the end of that edge to (Width/4, top), with the helper
        ' point 0.25 right of the start. It is the reverse of the bottom corner.
        dpP0.Y = (udtSetting.Height + udtSetting.Depth + udtSetting.Height) - (udtSetting.Height / 4)
        dpP1.X = 0.25
        dpP1.Y = (udtSetting.Height + udtSetting.Depth + udtSetting.Height) - (udtSetting.Height / 4)
        dpP2.X = (udtSetting.Width / 4)
        dpP2.Y = (udtSetting.Height + udtSetting.Depth + udtSetting.Height)
        AddArcBP(dpP0, dpP1, dpP2)
        '--------------------------------------------------------------------------------------------------------
        ' Line 5
        dpP0.X = (udtSetting.Width / 4)
        dpP0.Y = (udtSetting.Height + udtSetting.Depth + udtSetting.Height)
        ' The top edge continues from the corner end at Width/4 to the fold at Width/2.
        dpP1.X = (udtSetting.Width / 2)
        dpP1.Y = (udtSetting.Height + udtSetting.Depth + udtSetting.Height)
        AddLineBP(dpP0, dpP1)
        '--------------------------------------------------------------------------------------------------------
        dpP0.X = (udtSetting.Width / 4)
        ' Two filled rectangles are placed 1 apart, at Width/4 and Width/4 + 1 on the top edge.
        ' The same pair is repeated on the bottom edge further down.
        dpP0.Y = (udtSetting.Height + udtSetting.Depth + udtSetting.Height)
        FilledRectangleMarking(dpP0)
        dpP0.X = (udtSetting.Width / 4) + 1
        dpP0.Y = (udtSetting.Height + udtSetting.Depth + udtSetting.Height)
        FilledRectangleMarking(dpP0)
        ' Mirror Line
        dpP0.X = (udtSetting.Width / 2)
        ' The mirror line at Width/2 is extended by SeamAll above the top and below the bottom, so
        ' it spans the margin as well.
        dpP0.Y = (udtSetting.Height + udtSetting.Depth + udtSetting.Height) + udtSetting.SeamAll
        dpP1.X = (udtSetting.Width / 2)
        dpP1.Y = -udtSetting.SeamAll
        DrawCF(dpP0, dpP1)
        ' Last is called directly after the entity it is meant to tag, and its handle goes
        ' straight into the XData call. This pairing holds throughout the module, so nothing
        ' should be drawn between the two.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetMirrorLineXData(glEHandle0)
        LocateMid(dpP0, dpP1, P0)
        DrawFoldlineText(100, P0, 90)
        '--------------------------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------------------------
        ' Line 6
        dpP0.X = (udtSetting.Width / 4)
        ' The bottom edge runs only from the corner end at Width/4 to the fold, and its copy count
        ' is set to 1.
        dpP0.Y = 0
        dpP1.X = (udtSetting.Width / 2)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetNumCopiesXData(glEHandle0, 1)
        '--------------------------------------------------------------------------------------------------------
        dpP0.X = (udtSetting.Width / 4)
        dpP0.Y = 0
        FilledRectangleMarking(dpP0)
        dpP0.X = (udtSetting.Width / 4) + 1
        dpP0.Y = 0
        FilledRectangleMarking(dpP0)
        dpP0.X = (udtSetting.Width / 4)
        ' Rectangle markings sit at x = Width/4, level with the corner ends: Height/4 up from the
        ' bottom and Height/4 down from the top.
        dpP0.Y = (udtSetting.Height / 4)
        RectangleMarking(dpP0)
        dpP0.X = (udtSetting.Width / 4)
        dpP0.Y = (udtSetting.Height + udtSetting.Depth + udtSetting.Height) - (udtSetting.Height / 4)
        RectangleMarking(dpP0)
        '--------------------------------------------------------------------------------------------------------
        ' Measure the length to get the pocket width
        dpP0.X = (udtSetting.Width / 4)
        dpP0.Y = 0
        ' This measures from Width/4 to 3·Width/4 along y = 0, which is Width/2, then subtracts
        ' 0.75. With Width 16 the pocket width LegLength is 7.25. Nothing is drawn here, only
        ' measured.
        dpP1.X = (udtSetting.Width - (udtSetting.Width / 4))
        dpP1.Y = 0
        LegLength = LINELENGTH(dpP0, dpP1) - 0.75
        '--------------------------------------------------------------------------------------------------------
        'Sewing margin
        If udtSetting.SeamAll > 0 Then
            ' This margin covers the body on layer 100 only. The other pieces get their own
            ' AddSeams call after their outlines are drawn.
            AddSeams(100, colUFront, False)
        End If
        '--------------------------------------------------------------------------------------------------------
        'object details
        dpP0.X = udtSetting.Width / 8
        ' The label sits one eighth of Width across and half of Height up, inside the lower body.
        dpP0.Y = udtSetting.Height / 2
        gsPieceName = "Peek-a-Boo Travel Tote"
        DrawStyleText(dpP0, 100)
        '========================================================================================================
        ' Print closure pattern piece
        '--------------------------------------------------------------------------------------------------------
        ' left seam
        gActiveCAD.SetLayer(-1, 101)
        ' The zipper band on layer 101 is a half-piece Width/4 wide and Depth/2 high, folded at x
        ' = Width/4, so it unfolds to Width/2 across.
        gActiveCAD.SetColor(-1, colUCFront)
        dpP0.X = 0
        dpP0.Y = (0)
        dpP1.X = 0
        dpP1.Y = udtSetting.Depth / 2
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = udtSetting.Depth / 2
        dpP1.X = (udtSetting.Width / 4)
        dpP1.Y = udtSetting.Depth / 2
        AddLineBP(dpP0, dpP1)
        '--------------------------------------------------------------------------------------------------------
        ' Mirror Line
        dpP0.X = (udtSetting.Width / 4)
        ' The band's mirror line extends SeamAll beyond both the top at Depth/2 and the base at 0.
        dpP0.Y = udtSetting.Depth / 2 + udtSetting.SeamAll
        dpP1.X = (udtSetting.Width / 4)
        dpP1.Y = -udtSetting.SeamAll
        DrawCF(dpP0, dpP1)
        '--------------------------------------------------------------------------------------------------------
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetMirrorLineXData(glEHandle0)
        dpP0.X = (udtSetting.Width / 4)
        ' The fold text is placed 0.25 above the base on the fold, not at the line's midpoint as
        ' it is on the body.
        dpP0.Y = 0.25
        DrawFoldlineText(101, dpP0, 90)
        '--------------------------------------------------------------------------------------------------------
        ' Line 1  
        dpP0.X = 0
        dpP0.Y = (0)
        dpP1.X = (udtSetting.Width / 4)
        dpP1.Y = (0)
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        ' The band's base is tagged with a copy count of 3, where the body and strap bases use 1.
        SetNumCopiesXData(glEHandle0, 3)
        ' Filled rectangles go at x = 0 and x = 1 on the base. dpP0 still holds (0, 0) from the
        ' base line when the first one is placed.
        FilledRectangleMarking(dpP0)
        dpP0.X = 1
        dpP0.Y = (0)
        FilledRectangleMarking(dpP0)
        'sewing margin

        If udtSetting.SeamAll > 0 Then
            AddSeams(101, colUCFront, False)
        End If
        'object details
        dpP0.X = 0.25
        dpP0.Y = udtSetting.Depth / 4
        gsPieceName = "Peek-a-Boo Tote Zipper Band"
        DrawText(dpP0, 101)
        '========================================================================================================
        ' Print Pocket pattern piece
        '--------------------------------------------------------------------------------------------------------
        ' left seam
        gActiveCAD.SetLayer(-1, 104)
        ' The pocket on layer 104 is LegLength wide and Height - 3 high, so it depends on the body
        ' measurement above. With Height 10 and Width 16 it is 7.25 by 7.
        gActiveCAD.SetColor(-1, colUBack)
        dpP0.X = 0
        dpP0.Y = udtSetting.Height - 3
        dpP1.X = 0
        dpP1.Y = (0)
        '--------------------------------------------------------------------------------------------------------
        AddLineBP(dpP0, dpP1)
        'Base line
        dpP0.X = LegLength
        dpP0.Y = udtSetting.Height - 3
        dpP1.X = 0
        dpP1.Y = udtSetting.Height - 3
        AddLineBP(dpP0, dpP1)
        '--------------------------------------------------------------------------------------------------------
        dpP0.X = LegLength
        ' The marking line and the rectangles at its ends sit 1 below the pocket top, at Height -
        ' 4.
        dpP0.Y = udtSetting.Height - 4
        dpP1.X = 0
        dpP1.Y = udtSetting.Height - 4
        DrawMarkings(dpP0, dpP1)


        RectangleMarking(dpP0)
        RectangleMarking(dpP1)

        dpP0.X = LegLength
        dpP0.Y = (0)
        dpP1.X = LegLength
        dpP1.Y = udtSetting.Height - 3
        AddLineBP(dpP0, dpP1)
        '--------------------------------------------------------------------------------------------------------
        'Grainline
        dpP0.X = LegLength / 2
        ' The grainline runs up the middle of the pocket, inset 0.5 from the bottom and from the
        ' top.
        dpP0.Y = 0.5
        dpP1.X = LegLength / 2
        dpP1.Y = (udtSetting.Height - 3) - 0.5
        DrawGrainline(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = (0)
        dpP1.X = LegLength
        dpP1.Y = (0)
        AddLineBP(dpP0, dpP1)
        '--------------------------------------------------------------------------------------------------------
        'Sewing margin
        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, False)
        End If
        '--------------------------------------------------------------------------------------------------------
        'object details
        dpP0.X = LegLength / 3
        ' The pocket label sits a third of the way across and halfway up the area below the
        ' marking line.
        dpP0.Y = (udtSetting.Height - 4) / 2
        gsPieceName = "Peek-a-Boo Tote - Pockets"
        DrawText(dpP0, 104)
        '========================================================================================================
        ' Print Handle pattern piece
        gActiveCAD.SetLayer(-1, 143)
        ' The strap on layer 143 is TotalStrapLegthHand/2 long and StrapWidth high. Its mirror
        ' line is at the free end, so the unfolded strap reaches the full computed length.
        gActiveCAD.SetColor(-1, colStraps)
        'left seam
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = StrapWidth
        AddLineBP(dpP0, dpP1)
        'top seam
        dpP0.X = 0
        dpP0.Y = StrapWidth
        dpP1.X = TotalStrapLegthHand / 2
        dpP1.Y = StrapWidth
        '--------------------------------------------------------------------------------------------------------
        AddLineBP(dpP0, dpP1)
        'Mirror Line
        dpP0.X = TotalStrapLegthHand / 2
        ' The strap's mirror line runs across the strap's width, from -SeamAll to StrapWidth +
        ' SeamAll, covering the margin on both long edges.
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = TotalStrapLegthHand / 2
        dpP1.Y = StrapWidth + udtSetting.SeamAll
        DrawCF(dpP0, dpP1)
        '--------------------------------------------------------------------------------------------------------
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetMirrorLineXData(glEHandle0)
        'Base line
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = TotalStrapLegthHand / 2
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetNumCopiesXData(glEHandle0, 1)

        If udtSetting.SeamAll > 0 Then
            AddSeams(143, colStraps, False)
        End If
        dpP0.X = TotalStrapLegthHand / 4
        ' The label sits a quarter along the full strap length, which is halfway along the drawn
        ' half, and 0.25 below the top edge.
        dpP0.Y = StrapWidth - 0.25
        gsPieceName = "Peek A Boo Tote - Straps"
        DrawText(dpP0, 143)
        '  '========================================================================================================
        'Separate pieces from each other
        dpP0.X = (udtSetting.Width / 2) + 3
        ' All three extra pieces share x = Width/2 + 3, which is 3 beyond the body fold, and
        ' differ only in y. The pocket is at 0, the strap at Height + 4 and the band at Height +
        ' Depth + 4, which is 14 and 18 in the example.
        dpP0.Y = 0
        SeparatePieces(104, dpP0)
        dpP0.X = (udtSetting.Width / 2) + 3
        dpP0.Y = udtSetting.Height + udtSetting.Depth + 4
        SeparatePieces(101, dpP0)
        dpP0.X = (udtSetting.Width / 2) + 3
        dpP0.Y = (udtSetting.Height + 4)
        SeparatePieces(143, dpP0)
    End Sub
    ''' <summary>
    ''' Draws an open tote: the same body as the peek-a-boo tote but with square corners, plus a
    ''' closure strip sized from the top edge, a pocket and a strap. The body sets LegLength1 and
    ''' LegLength, which the closure and pocket read afterwards.
    ''' </summary>
    Friend Sub OpenTote()
        Dim TotalStrapLegthHand, StrapWidth As Double
        ' Uses the same strap formula as the other tote, (2·Length + 3·Width)/2, with StrapWidth
        ' fixed at 2.
        TotalStrapLegthHand = (udtSetting.Length * 2 + udtSetting.Width * 3) / 2
        StrapWidth = 2
        '--------------------------------------------------------------------------------------------------------
        ' Print Main pattern piece
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        'Design?s Line (Reference Base Line)
        dpP0.X = 0
        ' Without corner curves, this left edge runs the full Height to the origin, and the upper
        ' edge drawn later reaches the very top.
        dpP0.Y = udtSetting.Height
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P0)
        FilledCircleMarking(P0)
        '--------------------------------------------------------------------------------------------------------
        ' Line 1
        dpP0.X = 0
        dpP0.Y = udtSetting.Height
        dpP1.X = 2
        dpP1.Y = udtSetting.Height
        AddLineBP(dpP0, dpP1)
        '--------------------------------------------------------------------------------------------------------
        ' Line 2 
        dpP0.X = 2
        dpP0.Y = udtSetting.Height
        dpP1.X = 2
        dpP1.Y = udtSetting.Height + udtSetting.Depth
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P0)
        CircleMarking(P0)
        '--------------------------------------------------------------------------------------------------------
        ' Line 3 
        dpP0.X = 2
        dpP0.Y = udtSetting.Height + udtSetting.Depth

        dpP1.X = 0
        dpP1.Y = udtSetting.Height + udtSetting.Depth

        AddLineBP(dpP0, dpP1)

        '--------------------------------------------------------------------------------------------------------
        ' Line 4
        dpP0.X = 0
        dpP0.Y = udtSetting.Height + udtSetting.Depth
        dpP1.X = 0
        dpP1.Y = (udtSetting.Height + udtSetting.Depth + udtSetting.Height)
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P0)
        FilledCircleMarking(P0)
        '--------------------------------------------------------------------------------------------------------
        ' Line 5
        dpP0.X = 0
        dpP0.Y = (udtSetting.Height + udtSetting.Depth + udtSetting.Height)
        dpP1.X = (udtSetting.Width / 2)
        dpP1.Y = (udtSetting.Height + udtSetting.Depth + udtSetting.Height)
        AddLineBP(dpP0, dpP1)
        '--------------------------------------------------------------------------------------------------------
        dpP0.X = (udtSetting.Width / 4)
        dpP0.Y = (udtSetting.Height + udtSetting.Depth + udtSetting.Height)
        FilledRectangleMarking(dpP0)
        dpP0.X = (udtSetting.Width / 4) + 1
        dpP0.Y = (udtSetting.Height + udtSetting.Depth + udtSetting.Height)
        FilledRectangleMarking(dpP0)
        ' This measures from Width/4 + 1 to Width/2 along the top, which is Width/4 - 1, or 3 for
        ' Width 16. The points are used only for the measurement, and no entity is drawn from
        ' them.
        dpP0.X = (udtSetting.Width / 4) + 1
        dpP0.Y = (udtSetting.Height + udtSetting.Depth + udtSetting.Height)

        dpP1.X = (udtSetting.Width / 2)
        dpP1.Y = (udtSetting.Height + udtSetting.Depth + udtSetting.Height)
        LegLength1 = LINELENGTH(dpP0, dpP1)

        ' Mirror Line
        dpP0.X = (udtSetting.Width / 2)
        dpP0.Y = (udtSetting.Height + udtSetting.Depth + udtSetting.Height) + udtSetting.SeamAll
        dpP1.X = (udtSetting.Width / 2)
        dpP1.Y = -udtSetting.SeamAll
        DrawCF(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetMirrorLineXData(glEHandle0)
        LocateMid(dpP0, dpP1, P0)
        DrawFoldlineText(100, P0, 90)
        dpP0.X = (udtSetting.Width / 2)
        dpP0.Y = (udtSetting.Height + udtSetting.Depth + udtSetting.Height)
        ' A small circle marks where the top edge meets the fold.
        SmallCircleMarking(dpP0)
        '--------------------------------------------------------------------------------------------------------
        ' Line 6
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = (udtSetting.Width / 2)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        '--------------------------------------------------------------------------------------------------------
        dpP0.X = (udtSetting.Width / 4)
        dpP0.Y = 0
        FilledRectangleMarking(dpP0)
        dpP0.X = (udtSetting.Width / 4) + 1
        dpP0.Y = 0
        FilledRectangleMarking(dpP0)
        dpP0.X = (udtSetting.Width / 4)
        dpP0.Y = (udtSetting.Height / 4)
        RectangleMarking(dpP0)
        dpP0.X = (udtSetting.Width / 4)
        dpP0.Y = (udtSetting.Height + udtSetting.Depth + udtSetting.Height) - (udtSetting.Height / 4)
        RectangleMarking(dpP0)
        '--------------------------------------------------------------------------------------------------------
        ' Measure the length to get the pocket width
        dpP0.X = (udtSetting.Width / 4)
        dpP0.Y = 0
        dpP1.X = (udtSetting.Width - (udtSetting.Width / 4))
        dpP1.Y = 0
        ' As in the other tote, LegLength = Width/2 - 0.75 sets the pocket width, 7.25 for Width
        ' 16.
        LegLength = LINELENGTH(dpP0, dpP1) - 0.75
        '--------------------------------------------------------------------------------------------------------
        'Sewing margin
        If udtSetting.SeamAll > 0 Then
            AddSeams(100, colUFront, False)
        End If
        '--------------------------------------------------------------------------------------------------------
        'object details
        dpP0.X = udtSetting.Width / 8
        dpP0.Y = udtSetting.Height / 2
        gsPieceName = "Open Travel Tote"
        DrawStyleText(dpP0, 100)
        '========================================================================================================
        ' Print closure pattern piece
        '--------------------------------------------------------------------------------------------------------
        ' left seam
        gActiveCAD.SetLayer(-1, 101)
        ' The closure on layer 101 is Depth + 1 wide and 2·LegLength1 - 1 high, which is Width/2 -
        ' 3. With Width 16 and Depth 4 it is 5 by 5. Its height is positive only while Width
        ' exceeds 6.
        gActiveCAD.SetColor(-1, colUCFront)
        dpP0.X = 0
        dpP0.Y = (0)
        dpP1.X = 0
        dpP1.Y = LegLength1 * 2 - 1
        AddLineBP(dpP0, dpP1)
        ' A small circle marks the middle of the closure's left edge.
        LocateMid(dpP0, dpP1, P0)
        SmallCircleMarking(P0)
        dpP0.X = 0
        dpP0.Y = LegLength1 * 2 - 1
        dpP1.X = udtSetting.Depth + 1
        dpP1.Y = LegLength1 * 2 - 1
        AddLineBP(dpP0, dpP1)
        dpP0.X = udtSetting.Depth + 1
        dpP0.Y = LegLength1 * 2 - 1
        dpP1.X = udtSetting.Depth + 1
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtSetting.Depth + 1
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        ' The grainline runs up the middle of the closure, inset 0.5 from the bottom and top; it
        ' spans 0.5 to 4.5 in the 5-high example.
        dpP0.X = (udtSetting.Depth + 1) / 2
        dpP0.Y = 0.5
        dpP1.X = (udtSetting.Depth + 1) / 2
        dpP1.Y = (LegLength1 * 2 - 1) - 0.5
        DrawGrainline(dpP0, dpP1)
        If udtSetting.SeamAll > 0 Then
            AddSeams(101, colUCFront, False)
        End If
        dpP0.X = 1
        dpP0.Y = 1
        gsPieceName = "Open Tote - Closure"
        DrawText(dpP0, 101)
        '========================================================================================================
        ' Print Pocket pattern piece
        '--------------------------------------------------------------------------------------------------------
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        'Left Seam
        dpP0.X = 0
        dpP0.Y = udtSetting.Height - 3
        dpP1.X = 0
        dpP1.Y = (0)
        '--------------------------------------------------------------------------------------------------------
        AddLineBP(dpP0, dpP1)
        'Base line
        dpP0.X = LegLength
        dpP0.Y = udtSetting.Height - 3
        dpP1.X = 0
        dpP1.Y = udtSetting.Height - 3
        AddLineBP(dpP0, dpP1)
        '--------------------------------------------------------------------------------------------------------
        dpP0.X = LegLength
        dpP0.Y = udtSetting.Height - 4
        dpP1.X = 0
        dpP1.Y = udtSetting.Height - 4
        DrawMarkings(dpP0, dpP1)


        RectangleMarking(dpP0)
        RectangleMarking(dpP1)

        dpP0.X = LegLength
        dpP0.Y = (0)
        dpP1.X = LegLength
        dpP1.Y = udtSetting.Height - 3
        AddLineBP(dpP0, dpP1)
        '--------------------------------------------------------------------------------------------------------
        dpP0.X = 0
        dpP0.Y = (0)
        dpP1.X = LegLength
        dpP1.Y = (0)
        AddLineBP(dpP0, dpP1)
        '--------------------------------------------------------------------------------------------------------
        'Grainline
        dpP0.X = LegLength / 2
        dpP0.Y = 0.5
        dpP1.X = LegLength / 2
        dpP1.Y = (udtSetting.Height - 3) - 0.5
        DrawGrainline(dpP0, dpP1)
        '--------------------------------------------------------------------------------------------------------
        'Sewing margin
        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, False)
        End If
        '--------------------------------------------------------------------------------------------------------
        'object details
        dpP0.X = LegLength / 3
        dpP0.Y = (udtSetting.Height - 4) / 2
        gsPieceName = "Open Tote - Pockets"
        DrawText(dpP0, 104)
        '========================================================================================================
        ' Print Handle pattern piece
        '
        gActiveCAD.SetLayer(-1, 143)
        ' The strap is drawn as on the other tote: a half-length piece mirrored at its right end,
        ' with its base tagged with 1 copy.
        gActiveCAD.SetColor(-1, colStraps)
        'left seam
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = StrapWidth
        AddLineBP(dpP0, dpP1)
        'top seam
        dpP0.X = 0
        dpP0.Y = StrapWidth
        dpP1.X = TotalStrapLegthHand / 2
        dpP1.Y = StrapWidth
        '--------------------------------------------------------------------------------------------------------
        AddLineBP(dpP0, dpP1)
        'Mirror Line
        dpP0.X = TotalStrapLegthHand / 2
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = TotalStrapLegthHand / 2
        dpP1.Y = StrapWidth + udtSetting.SeamAll
        DrawCF(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetMirrorLineXData(glEHandle0)
        'Base line
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = TotalStrapLegthHand / 2
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetNumCopiesXData(glEHandle0, 1)

        If udtSetting.SeamAll > 0 Then
            AddSeams(143, colStraps, False)
        End If
        '--------------------------------------------------------------------------------------------------------
        dpP0.X = TotalStrapLegthHand / 4
        dpP0.Y = StrapWidth - 0.25
        gsPieceName = "Open Tote - Straps"
        DrawText(dpP0, 143)
        '  '========================================================================================================
        'Separate pieces from each other
        dpP0.X = (udtSetting.Width / 2) + 3
        ' The pocket, strap and closure share x = Width/2 + 3 and are stacked at y 0, Height + 2
        ' and Height + 8.
        dpP0.Y = 0
        SeparatePieces(104, dpP0)
        dpP0.X = (udtSetting.Width / 2) + 3
        dpP0.Y = (udtSetting.Height + 2)
        SeparatePieces(143, dpP0)

        dpP0.X = (udtSetting.Width / 2) + 3
        dpP0.Y = (udtSetting.Height + 8)
        SeparatePieces(101, dpP0)
    End Sub
    ''' <summary>
    ''' Draws a bed as a folded main rectangle, a pocket and a strap. Unlike the totes, its strap
    ''' length uses Height in place of Length, and none of its pieces depends on Depth.
    ''' </summary>
    Friend Sub TravelBed()
        '--------------------------------------------------------------------------------------------------------
        Dim TotalStrapLegthHand, StrapWidth As Double
        ' With Height 10 and Width 16 this gives (20 + 48)/2 = 34, and the strap half is drawn 17
        ' long.
        TotalStrapLegthHand = (udtSetting.Height * 2 + udtSetting.Width * 3) / 2
        StrapWidth = 2
        ' Print Main pattern piece
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        'Design?s Line (Reference Base Line)
        dpP0.X = 0
        ' The main half-piece is Width/2 wide and Height tall, with its fold at x = Width/2.
        dpP0.Y = udtSetting.Height
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        '--------------------------------------------------------------------------------------------------------
        ' Line 1
        dpP0.X = 0
        dpP0.Y = udtSetting.Height
        dpP1.X = udtSetting.Width / 2
        dpP1.Y = udtSetting.Height
        AddLineBP(dpP0, dpP1)
        '--------------------------------------------------------------------------------------------------------
        dpP0.X = (udtSetting.Width / 4)
        dpP0.Y = udtSetting.Height
        FilledRectangleMarking(dpP0)
        dpP0.X = (udtSetting.Width / 4) + 1
        dpP0.Y = udtSetting.Height
        FilledRectangleMarking(dpP0)
        ' Mirror Line
        dpP0.X = (udtSetting.Width / 2)
        dpP0.Y = udtSetting.Height + udtSetting.SeamAll
        dpP1.X = (udtSetting.Width / 2)
        dpP1.Y = -udtSetting.SeamAll
        DrawCF(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetMirrorLineXData(glEHandle0)
        LocateMid(dpP0, dpP1, P0)
        DrawFoldlineText(100, P0, 90)
        '--------------------------------------------------------------------------------------------------------
        'Base line
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtSetting.Width / 2
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetNumCopiesXData(glEHandle0, 1)
        dpP0.X = (udtSetting.Width / 4)
        dpP0.Y = 0
        FilledRectangleMarking(dpP0)
        dpP0.X = (udtSetting.Width / 4) + 1
        dpP0.Y = 0
        FilledRectangleMarking(dpP0)
        dpP0.X = (udtSetting.Width / 4)
        dpP0.Y = (udtSetting.Height / 4)
        RectangleMarking(dpP0)
        dpP0.X = (udtSetting.Width / 4)
        ' Rectangle markings sit at x = Width/4, Height/4 in from the bottom and from the top.
        dpP0.Y = udtSetting.Height - (udtSetting.Height / 4)
        RectangleMarking(dpP0)
        '--------------------------------------------------------------------------------------------------------
        ' Measure the length to get the pocket width
        dpP0.X = (udtSetting.Width / 4)
        dpP0.Y = 0
        ' This is again Width/2 - 0.75; with Width 16, LegLength is 7.25 and becomes the pocket
        ' width.
        dpP1.X = (udtSetting.Width - (udtSetting.Width / 4))
        dpP1.Y = 0
        LegLength = LINELENGTH(dpP0, dpP1) - 0.75
        'Sewing margin
        If udtSetting.SeamAll > 0 Then
            AddSeams(100, colUFront, False)
        End If
        '--------------------------------------------------------------------------------------------------------
        'object details
        dpP0.X = udtSetting.Width / 8
        dpP0.Y = udtSetting.Height / 2
        gsPieceName = "Travel Bed"
        DrawStyleText(dpP0, 100)
        '========================================================================================================
        ' Print Pocket pattern piece
        '--------------------------------------------------------------------------------------------------------
        ' left seam
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        dpP0.X = 0
        dpP0.Y = udtSetting.Height - 3
        dpP1.X = 0
        dpP1.Y = (0)
        '--------------------------------------------------------------------------------------------------------
        AddLineBP(dpP0, dpP1)
        'Base line
        dpP0.X = LegLength
        dpP0.Y = udtSetting.Height - 3
        dpP1.X = 0
        dpP1.Y = udtSetting.Height - 3
        AddLineBP(dpP0, dpP1)
        '--------------------------------------------------------------------------------------------------------
        dpP0.X = LegLength
        dpP0.Y = udtSetting.Height - 4
        dpP1.X = 0
        dpP1.Y = udtSetting.Height - 4
        DrawMarkings(dpP0, dpP1)


        RectangleMarking(dpP0)
        RectangleMarking(dpP1)

        dpP0.X = LegLength
        dpP0.Y = (0)
        dpP1.X = LegLength
        dpP1.Y = udtSetting.Height - 3
        AddLineBP(dpP0, dpP1)
        '--------------------------------------------------------------------------------------------------------
        dpP0.X = 0
        dpP0.Y = (0)
        dpP1.X = LegLength
        dpP1.Y = (0)
        AddLineBP(dpP0, dpP1)
        '--------------------------------------------------------------------------------------------------------
        'Grainline
        dpP0.X = LegLength / 2
        dpP0.Y = 0.5
        dpP1.X = LegLength / 2
        dpP1.Y = (udtSetting.Height - 3) - 0.5
        DrawGrainline(dpP0, dpP1)
        '--------------------------------------------------------------------------------------------------------
        'Sewing margin
        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, False)
        End If
        '--------------------------------------------------------------------------------------------------------
        'object details
        dpP0.X = LegLength / 3
        dpP0.Y = (udtSetting.Height - 4) / 2
        gsPieceName = "Pockets"
        DrawText(dpP0, 104)
        '========================================================================================================
        ' Print Handle pattern piece
        '
        gActiveCAD.SetLayer(-1, 143)
        ' The strap half-piece on layer 143 has the same structure as the tote straps, with its
        ' mirror line at the right end.
        gActiveCAD.SetColor(-1, colStraps)
        'left seam
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = StrapWidth
        AddLineBP(dpP0, dpP1)
        'top seam
        dpP0.X = 0
        dpP0.Y = StrapWidth
        dpP1.X = TotalStrapLegthHand / 2
        dpP1.Y = StrapWidth
        '--------------------------------------------------------------------------------------------------------
        AddLineBP(dpP0, dpP1)
        'Mirror Line
        dpP0.X = TotalStrapLegthHand / 2
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = TotalStrapLegthHand / 2
        dpP1.Y = StrapWidth + udtSetting.SeamAll
        DrawCF(dpP0, dpP1)

        '--------------------------------------------------------------------------------------------------------
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetMirrorLineXData(glEHandle0)
        'Base line
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = TotalStrapLegthHand / 2
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetNumCopiesXData(glEHandle0, 1)
        'Sewing margin

        If udtSetting.SeamAll > 0 Then
            AddSeams(143, colStraps, False)
        End If
        '--------------------------------------------------------------------------------------------------------
        dpP0.X = TotalStrapLegthHand / 4
        dpP0.Y = StrapWidth - 0.25
        gsPieceName = "Straps"
        DrawText(dpP0, 143)
        '  '========================================================================================================
        'Separate pieces from each other
        dpP0.X = (udtSetting.Width / 2) + 3
        ' The pocket goes to (Width/2 + 3, 0) and the strap to (Width/2 + 3, Height + 4); the main
        ' piece stays where it was drawn.
        dpP0.Y = 0
        SeparatePieces(104, dpP0)
        dpP0.X = (udtSetting.Width / 2) + 3
        dpP0.Y = udtSetting.Height + 4
        SeparatePieces(143, dpP0)
    End Sub
    ''' <summary>
    ''' Draws a carrier from eight pieces on separate layers: body mesh, panels, bottom, outside and
    ''' inside top zipper sections, sides, pocket, safety strap and handles. The inside section also
    ''' totals its inner outline into gdZipperLength, and every layer except the body's is then
    ''' given to SeparatePieces.
    ''' </summary>
    Friend Sub TravelCarrier()
        Dim TotalStrapLegthHand, StrapWidth As Double

        ' The handle length uses Height, as the bed's does: (2·Height + 3·Width)/2.
        TotalStrapLegthHand = (udtSetting.Height * 2 + udtSetting.Width * 3) / 2
        StrapWidth = 2
        '--------------------------------------------------------------------------------------------------------
        ' Print Body Mesh pattern piece
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        'Design?s Line (Reference Base Line)
        dpP0.X = 0
        ' The body mesh is a full Width by Height rectangle, not folded. Its four edges are drawn
        ' one at a time, with markings placed between them.
        dpP0.Y = udtSetting.Height
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        ' A filled circle marks the midpoint of the left edge, and the right edge gets the same
        ' further down.
        LocateMid(dpP0, dpP1, P3)
        FilledCircleMarking(P3)
        dpP0.X = 0
        dpP0.Y = udtSetting.Height
        dpP1.X = udtSetting.Width
        dpP1.Y = udtSetting.Height
        AddLineBP(dpP0, dpP1)
        ' P3 takes the midpoint of the top edge. Three top notches follow, at that point and 0.25
        ' and 0.5 to its right, with the grainline drawn in between.
        LocateMid(dpP0, dpP1, P3)
        dpP0.X = udtSetting.Width / 2
        dpP0.Y = udtSetting.Height - 0.5
        dpP1.X = udtSetting.Width / 2
        dpP1.Y = 0.5
        DrawGrainline(dpP0, dpP1)
        TopNotch(P3)
        P3.X = P3.X + 0.25
        TopNotch(P3)
        P3.X = P3.X + 0.25
        TopNotch(P3)
        ' Two pairs of filled rectangles sit at 0.33 and 0.67 of Width, each with a partner 1 to
        ' its left: with Width 15, at 4.95 and 3.95, and at 10.05 and 9.05. They are placed 1
        ' below the top here and again on the bottom edge.
        dpP0.X = udtSetting.Width * 0.33
        dpP0.Y = udtSetting.Height - 1
        FilledRectangleMarking(dpP0)
        dpP0.X = udtSetting.Width * 0.33 - 1
        dpP0.Y = udtSetting.Height - 1
        FilledRectangleMarking(dpP0)
        dpP0.X = udtSetting.Width * 0.67
        dpP0.Y = udtSetting.Height - 1
        FilledRectangleMarking(dpP0)
        dpP0.X = udtSetting.Width * 0.67 - 1
        dpP0.Y = udtSetting.Height - 1
        FilledRectangleMarking(dpP0)

        dpP0.X = udtSetting.Width * 0.33
        dpP0.Y = 0
        FilledRectangleMarking(dpP0)
        dpP0.X = udtSetting.Width * 0.33 - 1
        dpP0.Y = 0
        FilledRectangleMarking(dpP0)
        dpP0.X = udtSetting.Width * 0.67
        dpP0.Y = 0
        FilledRectangleMarking(dpP0)
        dpP0.X = udtSetting.Width * 0.67 - 1
        dpP0.Y = 0
        FilledRectangleMarking(dpP0)
        dpP0.X = udtSetting.Width
        dpP0.Y = udtSetting.Height
        dpP1.X = udtSetting.Width
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        ' The filled circle at the right edge's midpoint matches the one on the left.
        LocateMid(dpP0, dpP1, P3)
        FilledCircleMarking(P3)
        dpP0.X = udtSetting.Width
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        ' The bottom edge gets a single notch at its midpoint, where the top edge has three.
        LocateMid(dpP0, dpP1, P3)
        BottomNotch(P3)
        '--------------------------------------------------------------------------------------------------------
        'Sewing margin
        If udtSetting.SeamAll > 0 Then
            AddSeams(100, colUFront, False)
        End If
        '--------------------------------------------------------------------------------------------------------
        'object details
        dpP0.X = udtSetting.Width / 4
        dpP0.Y = udtSetting.Height / 2
        gsPieceName = "Body Mesh"
        DrawStyleText(dpP0, 100)
        '        '========================================================================================================
        ' Print Panels pattern piece
        '--------------------------------------------------------------------------------------------------------
        gActiveCAD.SetLayer(-1, 103)
        ' The panels on layer 103 form a Width by Height/8 strip, with the left edge carrying a
        ' copy count of 3. With Height 16 the strip is 2 high.
        gActiveCAD.SetColor(-1, colUSSFront)
        dpP0.X = 0
        dpP0.Y = udtSetting.Height / 8
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetNumCopiesXData(glEHandle0, 3)
        dpP0.X = 0
        dpP0.Y = udtSetting.Height / 8
        dpP1.X = udtSetting.Width
        dpP1.Y = udtSetting.Height / 8
        AddLineBP(dpP0, dpP1)
        ' After the two 0.25 shifts, P3 is 0.5 right of the top midpoint, and the grainline is
        ' dropped from there. It runs from 0.375 below the top to 0.375 above the bottom, which is
        ' 1.625 to 0.375 in the 2-high example.
        LocateMid(dpP0, dpP1, P3)
        TopNotch(P3)
        P3.X = P3.X + 0.25
        TopNotch(P3)
        P3.X = P3.X + 0.25
        TopNotch(P3)
        dpGrain0.X = P3.X
        dpGrain0.Y = P3.Y - 0.375
        dpGrain1.X = P3.X
        dpGrain1.Y = 0.375
        DrawGrainline(dpGrain0, dpGrain1)
        dpP0.X = udtSetting.Width
        dpP0.Y = udtSetting.Height / 8
        dpP1.X = udtSetting.Width
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = udtSetting.Width
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        ' A single notch sits at the bottom midpoint, as on the body mesh.
        LocateMid(dpP0, dpP1, P3)
        BottomNotch(P3)
        '--------------------------------------------------------------------------------------------------------
        'Sewing margin
        If udtSetting.SeamAll > 0 Then
            AddSeams(103, colUSSFront, False)
        End If
        '--------------------------------------------------------------------------------------------------------
        'object details
        dpP0.X = udtSetting.Width / 4
        ' The label sits at half the strip's height, Height/16.
        dpP0.Y = udtSetting.Height / 16
        gsPieceName = "Panels"
        DrawText(dpP0, 103)
        '========================================================================================================
        ' Print Bottom pattern piece
        '--------------------------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------------------------
        gActiveCAD.SetLayer(-1, 104)
        ' The bottom on layer 104 is Width by Depth, with one notch at the middle of its top edge
        ' and one at the middle of its bottom edge.
        gActiveCAD.SetColor(-1, colUBack)
        'Left Seam
        dpP0.X = 0
        dpP0.Y = udtSetting.Depth
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        'Top Seam
        dpP0.X = 0
        dpP0.Y = udtSetting.Depth
        dpP1.X = udtSetting.Width
        dpP1.Y = udtSetting.Depth
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        TopNotch(P3)
        'Grainline
        dpGrain0.X = udtSetting.Width / 2
        dpGrain0.Y = udtSetting.Depth - 0.5
        dpGrain1.X = udtSetting.Width / 2
        dpGrain1.Y = 0.5
        DrawGrainline(dpGrain0, dpGrain1)
        'Right Seam
        dpP0.X = udtSetting.Width
        dpP0.Y = udtSetting.Depth
        dpP1.X = udtSetting.Width
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        'Bottom Seam
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtSetting.Width
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        BottomNotch(P3)
        '--------------------------------------------------------------------------------------------------------
        'Sewing margin
        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, False)
        End If
        '--------------------------------------------------------------------------------------------------------
        'object details
        dpP0.X = udtSetting.Width / 2
        dpP0.Y = udtSetting.Depth / 2
        gsPieceName = "Bottom"
        DrawText(dpP0, 104)
        '        '========================================================================================================
        ' Print Top Zipper Outside section pattern piece
        '--------------------------------------------------------------------------------------------------------
        gActiveCAD.SetLayer(-1, 107)
        ' The outside section on layer 107 is a Width by Depth outline whose right side is drawn
        ' only for the top and bottom Depth/8. Between those stubs an inner outline is set back to
        ' x = Width/8 and joined by two arcs. With Width 16 and Depth 8, the inner edges are at y
        ' = 7 and y = 1 and run from x = 16 to 3, and the vertical at x = 2 spans y 6 to 2.
        gActiveCAD.SetColor(-1, colUCBack)
        'Left Seam
        dpP0.X = 0
        dpP0.Y = udtSetting.Depth
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        ' The left edge is tagged do-not-copy. It carries two left notches, at its midpoint and
        ' 0.25 above it.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)
        LocateMid(dpP0, dpP1, P3)
        LeftNotch(P3)
        P3.Y = P3.Y + 0.25
        LeftNotch(P3)
        ' The grainline sits at a fixed x = 1, inset 0.5 from the top and bottom, so it is clear
        ' of the inner outline further right.
        dpGrain0.X = 1
        dpGrain0.Y = udtSetting.Depth - 0.5
        dpGrain1.X = 1
        dpGrain1.Y = 0.5
        DrawGrainline(dpGrain0, dpGrain1)
        'Top Seam
        dpP0.X = 0
        dpP0.Y = udtSetting.Depth
        dpP1.X = udtSetting.Width
        dpP1.Y = udtSetting.Depth
        AddLineBP(dpP0, dpP1)
        ' Three notches sit on the top edge, at the midpoint and 0.25 and 0.5 right of it. The
        ' bottom edge repeats the same pattern.
        LocateMid(dpP0, dpP1, P3)
        TopNotch(P3)
        P3.X = P3.X + 0.25
        TopNotch(P3)
        P3.X = P3.X + 0.25
        TopNotch(P3)
        'Right Seam
        dpP0.X = udtSetting.Width
        dpP0.Y = udtSetting.Depth
        dpP1.X = udtSetting.Width
        dpP1.Y = udtSetting.Depth - udtSetting.Depth / 8
        AddLineBP(dpP0, dpP1)
        'Last Line  45 of circle 1/8th of circle
        dpP0.X = udtSetting.Width
        ' The upper inner edge runs at y = Depth - Depth/8, from the right side to Width/8 + 1. An
        ' X marks its midpoint.
        dpP0.Y = udtSetting.Depth - udtSetting.Depth / 8
        dpP1.X = udtSetting.Width / 8 + 1
        dpP1.Y = udtSetting.Depth - udtSetting.Depth / 8
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        XMarking(P3)
        '---------------------------------------------------------------------
        ' Line
        dpP0.X = udtSetting.Width
        ' The lower right stub runs from Depth/8 down to 0, matching the upper one, and the lower
        ' inner edge starts from its top.
        dpP0.Y = udtSetting.Depth / 8
        dpP1.X = udtSetting.Width
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        '45 of circle 1/8th of circle
        dpP0.X = udtSetting.Width
        dpP0.Y = udtSetting.Depth / 8
        dpP1.X = udtSetting.Width / 8 + 1
        dpP1.Y = udtSetting.Depth / 8
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        XMarking(P3)

        ' The inner vertical at x = Width/8 runs from 1 below the upper inner edge to 1 above the
        ' lower one. Its length is 3·Depth/4 - 2, so it is positive only when Depth exceeds 8/3.
        dpP0.X = udtSetting.Width / 8
        dpP0.Y = udtSetting.Depth - udtSetting.Depth / 8 - 1
        dpP1.X = udtSetting.Width / 8
        dpP1.Y = udtSetting.Depth / 8 + 1
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        XMarking(P3)

        ' Each corner arc runs from the inner edge's end at x = Width/8 + 1 to the vertical's end.
        ' Its helper point lies on the same horizontal, 0.25 back from the start.
        dpP0.X = udtSetting.Width / 8 + 1
        dpP0.Y = udtSetting.Depth - udtSetting.Depth / 8
        dpP1.X = udtSetting.Width / 8 + 0.75
        dpP1.Y = udtSetting.Depth - udtSetting.Depth / 8
        dpP2.X = udtSetting.Width / 8
        dpP2.Y = udtSetting.Depth - udtSetting.Depth / 8 - 1
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = udtSetting.Width / 8 + 1
        dpP0.Y = udtSetting.Depth / 8
        dpP1.X = udtSetting.Width / 8 + 0.75
        dpP1.Y = udtSetting.Depth / 8
        dpP2.X = udtSetting.Width / 8
        dpP2.Y = udtSetting.Depth / 8 + 1
        AddArcBP(dpP0, dpP1, dpP2)
        'Mid section
        dpP0.X = 0
        ' The bottom edge is full width and carries three notches, like the top.
        dpP0.Y = 0
        dpP1.X = udtSetting.Width
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        TopNotch(P3)
        P3.X = P3.X + 0.25
        TopNotch(P3)
        P3.X = P3.X + 0.25
        TopNotch(P3)
        '---------------------------------------------------------------------   
        'Sewing margin
        If udtSetting.SeamAll > 0 Then
            ' The margin for layer 107 is added only after both the outer and inner outlines
            ' exist.
            AddSeams(107, colUCBack, False)
        End If
        '--------------------------------------------------------------------------------------------------------
        'object details
        dpP0.X = udtSetting.Width / 2
        dpP0.Y = udtSetting.Depth / 2
        gsPieceName = "Top Zipper Outside Section"
        DrawText(dpP0, 107)
        '========================================================================================================
        ' Print Top Zipper Inside Section pattern piece
        '--------------------------------------------------------------------------------------------------------
        gActiveCAD.SetLayer(-1, 106)
        ' The inside section on layer 106 redraws the same inner outline as the outside section
        ' and measures each part as it goes. Its first inner edge is tagged do-not-copy.
        gActiveCAD.SetColor(-1, colUSSBack)
        '45 of circle 1/8th of circle
        dpP0.X = udtSetting.Width
        dpP0.Y = udtSetting.Depth - udtSetting.Depth / 8
        dpP1.X = udtSetting.Width / 8 + 1
        dpP1.Y = udtSetting.Depth - udtSetting.Depth / 8
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)
        LocateMid(dpP0, dpP1, P3)
        XMarking(P3)
        ' LegLength1 is Width - (Width/8 + 1), which is 13 for Width 16.
        LegLength1 = LINELENGTH(dpP0, dpP1)
        ' The grainline sits at Width/2 between the two inner edges, inset 0.5 from each.
        dpGrain0.X = udtSetting.Width / 2
        dpGrain0.Y = udtSetting.Depth - udtSetting.Depth / 8 - 0.5
        dpGrain1.X = udtSetting.Width / 2
        dpGrain1.Y = udtSetting.Depth / 8 + 0.5
        DrawGrainline(dpGrain0, dpGrain1)

        dpP0.X = udtSetting.Width
        dpP0.Y = udtSetting.Depth / 8
        dpP1.X = udtSetting.Width / 8 + 1
        dpP1.Y = udtSetting.Depth / 8
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        XMarking(P3)
        ' The lower inner edge has the same length as the upper one: 13 in the example.
        LegLength2 = LINELENGTH(dpP0, dpP1)

        dpP0.X = udtSetting.Width / 8
        dpP0.Y = udtSetting.Depth - udtSetting.Depth / 8 - 1
        dpP1.X = udtSetting.Width / 8
        dpP1.Y = udtSetting.Depth / 8 + 1
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        XMarking(P3)
        ' The vertical gives 3·Depth/4 - 2, which is 4 for Depth 8.
        LegLength3 = LINELENGTH(dpP0, dpP1)

        dpP0.X = udtSetting.Width / 8 + 1
        dpP0.Y = udtSetting.Depth - udtSetting.Depth / 8
        dpP1.X = udtSetting.Width / 8 + 0.75
        dpP1.Y = udtSetting.Depth - udtSetting.Depth / 8
        dpP2.X = udtSetting.Width / 8
        dpP2.Y = udtSetting.Depth - udtSetting.Depth / 8 - 1
        AddArcBP(dpP0, dpP1, dpP2)

        ' This is the arc length of the upper corner arc, measured from the same three points that
        ' drew it, so dpP0 to dpP2 must not change between the two calls.
        LegLength4 = LENGTHOFARC(dpP0, dpP1, dpP2)

        dpP0.X = udtSetting.Width / 8 + 1
        dpP0.Y = udtSetting.Depth / 8
        dpP1.X = udtSetting.Width / 8 + 0.75
        dpP1.Y = udtSetting.Depth / 8
        dpP2.X = udtSetting.Width / 8
        dpP2.Y = udtSetting.Depth / 8 + 1
        AddArcBP(dpP0, dpP1, dpP2)
        LegLength5 = LENGTHOFARC(dpP0, dpP1, dpP2)
        ' The zipper length is the two inner edges plus the vertical plus both arcs: 13 + 13 + 4
        ' plus the arcs in the example. The right edge drawn next is not included.
        gdZipperLength = LegLength1 + LegLength2 + LegLength3 + LegLength4 + LegLength5
        '---------------------------------------------------------------------
        ' Line
        dpP0.X = udtSetting.Width
        ' The right edge spans the gap between the two inner edges. It gets two right notches, at
        ' its midpoint and 0.25 above it.
        dpP0.Y = udtSetting.Depth - udtSetting.Depth / 8
        dpP1.X = udtSetting.Width
        dpP1.Y = udtSetting.Depth / 8
        AddLineBP(dpP0, dpP1)


        LocateMid(dpP0, dpP1, P3)
        RightNotch(P3)
        P3.Y = P3.Y + 0.25
        RightNotch(P3)
        'Sewing margin
        If udtSetting.SeamAll > 0 Then
            AddSeams(106, colUSSBack, False)
        End If
        '--------------------------------------------------------------------------------------------------------
        'object details
        dpP0.X = udtSetting.Width / 2
        dpP0.Y = udtSetting.Depth / 2
        gsPieceName = "Top Zipper Inside Section"
        DrawText(dpP0, 106)
        '========================================================================================================
        ' Print Sides pattern piece
        '--------------------------------------------------------------------------------------------------------
        gActiveCAD.SetLayer(-1, 105)
        ' The sides piece on layer 105 is Depth wide and Height tall, with its top corners cut by
        ' arcs 1 across. The left and right edges stop at Height - 1, and the top edge runs from x
        ' = 1 to Depth - 1.
        gActiveCAD.SetColor(-1, colUSBack)
        'Left Seam
        dpP0.X = 0
        dpP0.Y = udtSetting.Height - 1
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        FilledCircleMarking(P3)
        'Top Seam
        dpP0.X = 1
        dpP0.Y = udtSetting.Height
        dpP1.X = udtSetting.Depth - 1
        dpP1.Y = udtSetting.Height
        AddLineBP(dpP0, dpP1)
        ' Two top notches go at the top edge's midpoint and 0.25 right of it.
        LocateMid(dpP0, dpP1, P3)
        TopNotch(P3)
        P3.X = P3.X + 0.25
        TopNotch(P3)
        dpGrain0.X = udtSetting.Depth / 2
        dpGrain0.Y = udtSetting.Height - 0.5
        dpGrain1.X = udtSetting.Depth / 2
        dpGrain1.Y = 0.5
        DrawGrainline(dpGrain0, dpGrain1)
        'Right Seam
        dpP0.X = udtSetting.Depth
        dpP0.Y = udtSetting.Height - 1
        dpP1.X = udtSetting.Depth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        FilledCircleMarking(P3)
        'Bottom Seam
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtSetting.Depth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        ' The left top corner arc runs from (0, Height - 1) to (1, Height), with its helper point
        ' 0.25 above the start.
        dpP0.X = 0
        dpP0.Y = udtSetting.Height - 1
        dpP1.X = 0
        dpP1.Y = udtSetting.Height - 0.75
        dpP2.X = 1
        dpP2.Y = udtSetting.Height
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = udtSetting.Depth
        dpP0.Y = udtSetting.Height - 1
        dpP1.X = udtSetting.Depth
        dpP1.Y = udtSetting.Height - 0.75
        dpP2.X = udtSetting.Depth - 1
        dpP2.Y = udtSetting.Height
        ' The right corner's points are passed end first: (Depth - 1, Height), then the helper,
        ' then (Depth, Height - 1). This is the reverse of the left corner's order.
        AddArcBP(dpP2, dpP1, dpP0)
        '--------------------------------------------------------------------------------------------------------
        'Sewing margin
        If udtSetting.SeamAll > 0 Then
            AddSeams(105, colUSBack, False)
        End If
        '--------------------------------------------------------------------------------------------------------
        'object details
        dpP0.X = udtSetting.Height / 2
        dpP0.Y = udtSetting.Depth / 2
        gsPieceName = "Sides"
        DrawText(dpP0, 105)
        '========================================================================================================
        ' Print Pocket pattern piece
        '--------------------------------------------------------------------------------------------------------
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)
        'Left seam
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtSetting.Height - udtSetting.Height / 4 + 1
        AddLineBP(dpP0, dpP1)
        ' The pocket's left edge is tagged do-not-copy.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)
        'Base line
        dpP0.X = 0
        dpP0.Y = udtSetting.Height - udtSetting.Height / 4
        dpP1.X = udtSetting.Depth
        dpP1.Y = udtSetting.Height - udtSetting.Height / 4
        DrawMarkings(dpP0, dpP1)


        dpP0.X = 0
        dpP0.Y = udtSetting.Height - udtSetting.Height / 4 + 1
        dpP1.X = udtSetting.Depth
        dpP1.Y = udtSetting.Height - udtSetting.Height / 4 + 1
        AddLineBP(dpP0, dpP1)
        'right seam
        dpP0.X = udtSetting.Depth
        dpP0.Y = udtSetting.Height - udtSetting.Height / 4 + 1
        dpP1.X = udtSetting.Depth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtSetting.Depth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        'Grainline
        dpGrain0.X = udtSetting.Depth / 2
        dpGrain0.Y = udtSetting.Height - udtSetting.Height / 4 + 1 - 0.5
        dpGrain1.X = udtSetting.Depth / 2
        dpGrain1.Y = 0.5
        DrawGrainline(dpGrain0, dpGrain1)
        '--------------------------------------------------------------------------------------------------------
        'Sewing margin
        If udtSetting.SeamAll > 0 Then
            AddSeams(102, colUSFront, False)
        End If

        '--------------------------------------------------------------------------------------------------------
        'object details
        dpP0.X = udtSetting.Width / 8
        dpP0.Y = udtSetting.Height / 2
        gsPieceName = "Pocket"
        DrawText(dpP0, 102)
        '========================================================================================================
        'Pattern piece 101
        '--------------------------------------------------------------------------------------------------------
        'Rectangle
        gActiveCAD.SetLayer(-1, 101)
        ' The safety strap on layer 101 is a fixed 2 by 8 rectangle that takes no settings. Its
        ' left edge is tagged do-not-copy, and its grainline runs up its middle at x = 1.
        gActiveCAD.SetColor(-1, colUCFront)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 8
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)
        dpP0.X = 0
        dpP0.Y = 8
        dpP1.X = 2
        dpP1.Y = 8
        AddLineBP(dpP0, dpP1)
        dpP0.X = 2
        dpP0.Y = 8
        dpP1.X = 2
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 2
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        'Grainline
        dpP0.X = 1
        dpP0.Y = 7.5
        dpP1.X = 1
        dpP1.Y = 0.5
        DrawGrainline(dpP0, dpP1)
        '--------------------------------------------------------------------------------------------------------
        'Sewing margin
        If udtSetting.SeamAll > 0 Then
            AddSeams(101, colUCFront, False)
        End If
        '--------------------------------------------------------------------------------------------------------
        'object details
        dpP0.X = 0.5
        dpP0.Y = 4
        gsPieceName = "Safety Strap"
        DrawText(dpP0, 101)
        '
        '========================================================================================================
        ' Print Handle pattern piece
        '
        gActiveCAD.SetLayer(-1, 143)
        ' The handles on layer 143 are the same mirrored half-strap used by the totes and the bed,
        ' with the base tagged with 1 copy.
        gActiveCAD.SetColor(-1, colStraps)
        'left seam
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = StrapWidth
        AddLineBP(dpP0, dpP1)
        'top seam
        dpP0.X = 0
        dpP0.Y = StrapWidth
        dpP1.X = TotalStrapLegthHand / 2
        dpP1.Y = StrapWidth
        '--------------------------------------------------------------------------------------------------------
        AddLineBP(dpP0, dpP1)
        'Mirror Line
        dpP0.X = TotalStrapLegthHand / 2
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = TotalStrapLegthHand / 2
        dpP1.Y = StrapWidth + udtSetting.SeamAll
        DrawCF(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetMirrorLineXData(glEHandle0)
        'Base line
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = TotalStrapLegthHand / 2
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetNumCopiesXData(glEHandle0, 1)
        If udtSetting.SeamAll > 0 Then
            AddSeams(143, colStraps, False)
        End If
        dpP0.X = TotalStrapLegthHand / 4
        dpP0.Y = StrapWidth - 0.25
        gsPieceName = "Handles"
        DrawText(dpP0, 143)
        '  '========================================================================================================
        'Separate pieces from each other
        dpP0.X = 0
        ' The layers move into rows below the body. Bottom, inside and outside sections sit Depth
        ' + 2 down, at x 0, Width + 2 and 2·Width + 4. Sides, pocket and safety strap sit 2·Depth
        ' + 6 down, at x 0, Depth + 2 and 2.5·Depth. Panels go beside the body at Width + 2, and
        ' handles at 3·Depth, 2·Depth + 3 down.
        dpP0.Y = -(udtSetting.Depth + 2)
        SeparatePieces(104, dpP0)

        dpP0.X = udtSetting.Width + 2
        dpP0.Y = -(udtSetting.Depth + 2)
        SeparatePieces(106, dpP0)

        dpP0.X = (udtSetting.Width * 2) + 4
        dpP0.Y = -(udtSetting.Depth + 2)
        SeparatePieces(107, dpP0)

        dpP0.X = 0
        dpP0.Y = -(udtSetting.Depth * 2 + 6)
        SeparatePieces(105, dpP0)

        dpP0.X = udtSetting.Depth + 2
        dpP0.Y = -(udtSetting.Depth * 2 + 6)
        SeparatePieces(102, dpP0)


        dpP0.X = udtSetting.Depth * 2.5
        dpP0.Y = -(udtSetting.Depth * 2 + 6)
        SeparatePieces(101, dpP0)

        dpP0.X = udtSetting.Width + 2
        dpP0.Y = 0
        SeparatePieces(103, dpP0)

        dpP0.X = udtSetting.Depth * 3
        dpP0.Y = -(udtSetting.Depth * 2 + 3)
        SeparatePieces(143, dpP0)
    End Sub
    ''' <summary>
    ''' Draws a bicycle carrier from front, back, flap, side and bottom pieces; all are plain
    ''' rectangles except the flap. Margins for all five layers are added together after every
    ''' outline is drawn, and then four layers are moved.
    ''' </summary>
    Friend Sub BicycleCarrier()
        '--------------------------------------------------------------------------------------------------------
        ' Print front pattern piece
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        ' Line 1
        dpP0.X = 0
        ' The front is Width by Height, with notches marking the midpoints of both side edges.
        dpP0.Y = udtSetting.Height
        dpP1.X = udtSetting.Width
        dpP1.Y = udtSetting.Height
        AddLineBP(dpP0, dpP1)
        'Grainline
        dpP0.X = udtSetting.Width / 2
        dpP0.Y = udtSetting.Height - 0.5
        dpP1.X = udtSetting.Width / 2
        dpP1.Y = 0.5
        DrawGrainline(dpP0, dpP1)
        '--------------------------------------------------------------------------------------------------------
        ' Line 2 left seam
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtSetting.Height
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        LeftNotch(P3)
        ' Line 3  Measure down from Line 2
        dpP0.X = udtSetting.Width
        dpP0.Y = udtSetting.Height
        dpP1.X = udtSetting.Width
        dpP1.Y = 0
        ' rtseam
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        RightNotch(P3)

        dpP0.X = udtSetting.Width
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        ' Bottomseam
        AddLineBP(dpP0, dpP1)
        ' Rectangle markings go on both bottom corners, since dpP0 and dpP1 still hold the ends of
        ' the bottom edge.
        RectangleMarking(dpP0)
        RectangleMarking(dpP1)
        ' A filled circle sits 2 above the bottom edge's midpoint.
        LocateMid(dpP0, dpP1, P3)
        P3.Y = P3.Y + 2
        FilledCircleMarking(P3)
        '--------------------------------------------------------------------------------------------------------
        'object details
        dpP0.X = udtSetting.Width / 2
        dpP0.Y = udtSetting.Height / 2 - 1
        gsPieceName = "Front"
        DrawStyleText(dpP0, 100)
        '
        '========================================================================================================
        ' Print back pattern piece
        '--------------------------------------------------------------------------------------------------------
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        ' Line 1
        dpP0.X = 0
        ' The back's marking line is 1.5 below its top, with a circle at its midpoint. The rest of
        ' the back matches the front.
        dpP0.Y = udtSetting.Height - 1.5
        dpP1.X = udtSetting.Width
        dpP1.Y = udtSetting.Height - 1.5
        DrawMarkings(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        CircleMarking(P3)
        '--------------------------------------------------------------------------------------------------------
        ' Line 2
        dpP0.X = 0
        dpP0.Y = udtSetting.Height
        dpP1.X = udtSetting.Width
        dpP1.Y = udtSetting.Height
        AddLineBP(dpP0, dpP1)
        '--------------------------------------------------------------------------------------------------------
        'Grainline
        dpP0.X = udtSetting.Width / 2
        dpP0.Y = udtSetting.Height - 0.5
        dpP1.X = udtSetting.Width / 2
        dpP1.Y = 0.5
        DrawGrainline(dpP0, dpP1)
        ' Line 3 left seam
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtSetting.Height
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        LeftNotch(P3)
        '--------------------------------------------------------------------------------------------------------
        ' Line 4 rt seam
        dpP0.X = udtSetting.Width
        dpP0.Y = udtSetting.Height
        dpP1.X = udtSetting.Width
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        RightNotch(P3)
        '--------------------------------------------------------------------------------------------------------
        ' Bottomseam
        dpP0.X = udtSetting.Width
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        RectangleMarking(dpP0)
        RectangleMarking(dpP1)
        LocateMid(dpP0, dpP1, P3)
        P3.Y = P3.Y + 2
        FilledCircleMarking(P3)
        '--------------------------------------------------------------------------------------------------------
        'object details
        dpP0.X = udtSetting.Width / 2
        dpP0.Y = udtSetting.Height / 2 - 1
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        '  '
        '========================================================================================================
        ' Print flap pattern piece
        '--------------------------------------------------------------------------------------------------------
        gActiveCAD.SetLayer(-1, 105)
        ' The flap on layer 105 has its top edge at 1 + Height/2 + Depth and sides down to
        ' Height/2 - 0.5. Below that, a tapered lower edge passes through (1, 1), (Width/3, -1),
        ' (0.67·Width, -1) and (Width - 1, 1). With Width 12, Height 10 and Depth 4, the top is at
        ' 10, the sides end at 4.5, and the flat tip spans x 4 to 8.04 at y = -1.
        gActiveCAD.SetColor(-1, colUSBack)
        'Line 1
        dpP0.X = 0
        dpP0.Y = udtSetting.Height / 2 - 0.5
        dpP1.X = 1
        dpP1.Y = 1
        AddLineBP(dpP0, dpP1)
        'Line 2
        dpP0.X = 0
        dpP0.Y = udtSetting.Height / 2 - 0.5
        dpP1.X = 0
        dpP1.Y = 1 + udtSetting.Height / 2 + udtSetting.Depth
        AddLineBP(dpP0, dpP1)
        ' Depth
        dpP0.X = 0
        dpP0.Y = 1 + udtSetting.Height / 2 + udtSetting.Depth
        dpP1.X = udtSetting.Width
        dpP1.Y = 1 + udtSetting.Height / 2 + udtSetting.Depth
        AddLineBP(dpP0, dpP1)
        '--------------------------------------------------------------------------------------------------------
        'Grainline
        dpP0.X = udtSetting.Width / 2
        dpP0.Y = udtSetting.Height - 0.5
        dpP1.X = udtSetting.Width / 2
        dpP1.Y = 0.5
        DrawGrainline(dpP0, dpP1)
        ' Line 5 Measure down from Line 2
        dpP0.X = 0
        ' A marking line sits 1 below the flap's top edge, with a circle at its midpoint.
        dpP0.Y = udtSetting.Height / 2 + udtSetting.Depth
        dpP1.X = udtSetting.Width
        dpP1.Y = udtSetting.Height / 2 + udtSetting.Depth
        DrawMarkings(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        CircleMarking(P3)
        ' Line 6
        dpP0.X = udtSetting.Width
        dpP0.Y = 1 + udtSetting.Height / 2 + udtSetting.Depth
        dpP1.X = udtSetting.Width
        dpP1.Y = udtSetting.Height / 2 - 0.5
        AddLineBP(dpP0, dpP1)
        '--------------------------------------------------------------------------------------------------------
        ' Line 7
        dpP0.X = udtSetting.Width
        dpP0.Y = udtSetting.Height / 2 - 0.5
        dpP1.X = udtSetting.Width - 1
        dpP1.Y = 1
        AddLineBP(dpP0, dpP1)

        dpP0.X = 1
        dpP0.Y = 1
        dpP1.X = udtSetting.Width / 3
        dpP1.Y = -1
        AddLineBP(dpP0, dpP1)


        dpP0.X = udtSetting.Width / 3
        dpP0.Y = -1
        dpP1.X = udtSetting.Width * 0.67
        dpP1.Y = -1
        AddLineBP(dpP0, dpP1)


        dpP0.X = udtSetting.Width - 1
        dpP0.Y = 1
        dpP1.X = udtSetting.Width * 0.67
        dpP1.Y = -1
        AddLineBP(dpP0, dpP1)

        ' A filled circle sits on the flap's centreline at y = 2, above the tapered tip.
        dpP0.X = udtSetting.Width / 2
        dpP0.Y = 2
        FilledCircleMarking(dpP0)

        '--------------------------------------------------------------------------------------------------------
        'object details
        dpP0.X = udtSetting.Width / 2
        dpP0.Y = 4
        gsPieceName = "Flap"
        DrawText(dpP0, 105)

        '========================================================================================================
        ' Print side pattern piece
        '--------------------------------------------------------------------------------------------------------
        gActiveCAD.SetLayer(-1, 101)
        ' The side piece on layer 101 is Depth by Height, with notches on both side edges and
        ' rectangle markings on the bottom corners.
        gActiveCAD.SetColor(-1, colUCFront)
        ' Line 1
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtSetting.Height
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        LeftNotch(P3)
        '--------------------------------------------------------------------------------------------------------
        ' Line 2
        dpP0.X = 0
        dpP0.Y = udtSetting.Height
        dpP1.X = udtSetting.Depth
        dpP1.Y = udtSetting.Height
        AddLineBP(dpP0, dpP1)
        'Grainline
        dpP0.X = udtSetting.Depth / 2
        dpP0.Y = udtSetting.Height - 0.5
        dpP1.X = udtSetting.Depth / 2
        dpP1.Y = 0.5
        DrawGrainline(dpP0, dpP1)
        ' Line 3 Measure down from Line 2
        dpP0.X = udtSetting.Depth
        dpP0.Y = udtSetting.Height
        dpP1.X = udtSetting.Depth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        RightNotch(P3)
        ' Line 4
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtSetting.Depth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        RectangleMarking(dpP0)
        RectangleMarking(dpP1)

        '--------------------------------------------------------------------------------------------------------
        'object details
        dpP0.X = udtSetting.Depth / 2
        dpP0.Y = udtSetting.Depth / 2
        gsPieceName = "Side Panel"
        DrawText(dpP0, 101)
        '========================================================================================================
        ' Print bottom pattern piece
        '--------------------------------------------------------------------------------------------------------
        gActiveCAD.SetLayer(-1, 102)
        ' The bottom on layer 102 is Width by Depth, with rectangle markings on all four corners.
        gActiveCAD.SetColor(-1, colUSFront)
        ' Line 1
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtSetting.Depth
        AddLineBP(dpP0, dpP1)
        ' Line 2
        dpP0.X = 0
        dpP0.Y = udtSetting.Depth
        dpP1.X = udtSetting.Width
        dpP1.Y = udtSetting.Depth
        AddLineBP(dpP0, dpP1)
        RectangleMarking(dpP0)
        RectangleMarking(dpP1)
        'Grainline
        dpP0.X = udtSetting.Width / 2
        dpP0.Y = udtSetting.Depth - 0.5
        dpP1.X = udtSetting.Width / 2
        dpP1.Y = 0.5
        DrawGrainline(dpP0, dpP1)
        ' Line 3 Measure down from Line 2
        dpP0.X = udtSetting.Width
        dpP0.Y = udtSetting.Depth
        dpP1.X = udtSetting.Width
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        ' Line 4
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtSetting.Width
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        RectangleMarking(dpP0)
        RectangleMarking(dpP1)
        '--------------------------------------------------------------------------------------------------------
        'object details
        dpP0.X = udtSetting.Width / 2
        dpP0.Y = udtSetting.Depth / 2
        gsPieceName = "Bottom"
        DrawText(dpP0, 102)

        '--------------------------------------------------------------------------------------------------------
        'Sewing margin
        If udtSetting.SeamAll > 0 Then
            ' Margins for all five layers are added only after every outline exists, and only for
            ' a positive SeamAll.
            AddSeams(100, colUFront, False)
        End If
        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, False)
        End If
        If udtSetting.SeamAll > 0 Then
            AddSeams(105, colUSBack, False)
        End If
        If udtSetting.SeamAll > 0 Then
            AddSeams(101, colUCFront, False)
        End If
        If udtSetting.SeamAll > 0 Then
            AddSeams(102, colUSFront, False)
        End If

        '--------------------------------------------------------------------------------------------------------
        'Separate pieces from each other
        dpP0.X = udtSetting.Width * 1.5
        ' Back and flap go in a row at x 1.5·Width and 3·Width, and side and bottom in a row
        ' 2·Depth down, at x 0 and Width. The front stays where it was drawn.
        dpP0.Y = 0
        SeparatePieces(104, dpP0)
        dpP0.X = udtSetting.Width * 3
        dpP0.Y = 0
        SeparatePieces(105, dpP0)
        dpP0.X = 0
        dpP0.Y = -(udtSetting.Depth * 2)
        SeparatePieces(101, dpP0)

        dpP0.X = udtSetting.Width
        dpP0.Y = -(udtSetting.Depth * 2)
        SeparatePieces(102, dpP0)
        '

    End Sub
    ''' <summary>
    ''' Draws a hands-free carrier: lower back, upper back, a pouch bottom with a hand-drawn margin,
    ''' and a folded pouch whose width equals the pouch-bottom arc length. The pouch bottom must be
    ''' drawn before the pouch so that LegLength is set.
    ''' </summary>
    Friend Sub HandsFreeCarrier()
        '--------------------------------------------------------------------------------------------------------
        ' Print Lower back pattern piece
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        dpP0.X = 0
        ' The lower back is Width wide and 0.67 of Height tall. X marks sit 1 in from the top and
        ' bottom on both sides, the bottom corners get filled rectangles, and the top corners get
        ' circles.
        dpP0.Y = udtSetting.Height * 0.67
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = udtSetting.Height * 0.67 - 1
        XMarking(dpP0)
        dpP0.X = 0
        dpP0.Y = 1
        XMarking(dpP0)
        ' dpP1 still holds (0, 0) from the left edge, so this filled rectangle lands on the
        ' bottom-left corner.
        FilledRectangleMarking(dpP1)
        ' Line 2
        dpP0.X = 0
        dpP0.Y = udtSetting.Height * 0.67
        dpP1.X = udtSetting.Width
        dpP1.Y = udtSetting.Height * 0.67
        AddLineBP(dpP0, dpP1)
        CircleMarking(dpP0)
        CircleMarking(dpP1)
        'Grainline
        dpP0.X = udtSetting.Width / 2
        dpP0.Y = udtSetting.Height * 0.67 - 0.5
        dpP1.X = udtSetting.Width / 2
        dpP1.Y = 0.5
        DrawGrainline(dpP0, dpP1)
        ' Line 3 Measure down from Line 2
        dpP0.X = udtSetting.Width
        dpP0.Y = udtSetting.Height * 0.67
        dpP1.X = udtSetting.Width
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = udtSetting.Width
        dpP0.Y = udtSetting.Height * 0.67 - 1
        XMarking(dpP0)
        dpP0.X = udtSetting.Width
        dpP0.Y = 1
        XMarking(dpP0)
        FilledRectangleMarking(dpP1)
        ' Line 4
        dpP0.X = udtSetting.Width
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        '--------------------------------------------------------------------------------------------------------
        'Sewing margin
        If udtSetting.SeamAll > 0 Then
            AddSeams(100, colUFront, False)
        End If
        '--------------------------------------------------------------------------------------------------------
        'object details
        dpP0.X = udtSetting.Width / 4
        dpP0.Y = udtSetting.Height / 2
        gsPieceName = "Lower Back"
        DrawStyleText(dpP0, 100)

        '--------------------------------------------------------------------------------------------------------
        ' Print Upper back pattern piece
        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)
        ' The upper back's top edge is at 0.34·Height, inset Width/8 from each side. Its sides are
        ' arcs rising from the bottom corners to the ends of that edge.
        dpP0.X = udtSetting.Width / 8
        dpP0.Y = udtSetting.Height * 0.34
        dpP1.X = udtSetting.Width - (udtSetting.Width / 8)
        dpP1.Y = udtSetting.Height * 0.34
        AddLineBP(dpP0, dpP1)
        ' The grainline x is half of Width - Width/8, which is 7·Width/16.
        dpP0.X = (udtSetting.Width - (udtSetting.Width / 8)) / 2
        dpP0.Y = udtSetting.Height * 0.34 - 0.5
        dpP1.X = (udtSetting.Width - (udtSetting.Width / 8)) / 2
        dpP1.Y = 0.5
        DrawGrainline(dpP0, dpP1)
        ' X marks go 1 in from each end of the top edge.
        dpP0.X = (udtSetting.Width / 8) + 1
        dpP0.Y = (udtSetting.Height * 0.34)
        XMarking(dpP0)
        dpP1.X = (udtSetting.Width - (udtSetting.Width / 8)) - 1
        dpP1.Y = (udtSetting.Height * 0.34)
        XMarking(dpP1)


        ' The left side arc runs from (0, 0) to the top edge's left end, with its helper point
        ' 0.25 below that end. The right arc mirrors it.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtSetting.Width / 8
        dpP1.Y = (((udtSetting.Height * 0.34) - 0.25))
        dpP2.X = udtSetting.Width / 8
        dpP2.Y = (udtSetting.Height * 0.34)
        AddArcBP(dpP0, dpP1, dpP2)


        dpP0.X = udtSetting.Width
        dpP0.Y = 0
        dpP1.X = (udtSetting.Width - (udtSetting.Width / 8))
        dpP1.Y = (((udtSetting.Height * 0.34) - 0.25))
        dpP2.X = (udtSetting.Width - (udtSetting.Width / 8))
        dpP2.Y = udtSetting.Height * 0.34
        AddArcBP(dpP0, dpP1, dpP2)
        'Bottom Line
        dpP0.X = udtSetting.Width
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        CircleMarking(dpP0)
        CircleMarking(dpP1)
        '--------------------------------------------------------------------------------------------------------
        'Sewing margin
        If udtSetting.SeamAll > 0 Then
            AddSeams(101, colUCFront, False)
        End If
        '--------------------------------------------------------------------------------------------------------
        'object details
        dpP0.X = udtSetting.Width / 4
        dpP0.Y = udtSetting.Height / 4
        gsPieceName = "Upper Back"
        DrawText(dpP0, 101)

        '--------------------------------------------------------------------------------------------------------
        'Pouch
        'POCKET
        gActiveCAD.SetLayer(-1, 104)
        ' The pouch bottom on layer 104 has a straight base from (Width, 0) to (0, 0), closed by
        ' an arc through (Width/2, Depth).
        gActiveCAD.SetColor(-1, colUBack)
        dpP0.X = udtSetting.Width
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        FilledRectangleMarking(dpP0)
        FilledRectangleMarking(dpP1)
        dpP0.X = udtSetting.Width
        dpP0.Y = 0
        dpP1.X = udtSetting.Width / 2
        dpP1.Y = udtSetting.Depth
        dpP2.X = 0
        dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)

        ' The arc length becomes the pouch width. For Width 12 and Depth 4, the circle through
        ' (12, 0), (6, 4) and (0, 0) has radius 6.5 and the arc is about 15.3 long, so the pouch
        ' half drawn below is about 7.65 wide.
        LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
        ' LocateMidArc returns the arc's midpoint in P3. The notch goes there, and the grainline
        ' drops from 0.5 below it to 0.5 above the base.
        LocateMidArc(dpP0, dpP1, dpP2, P3)
        TopNotch(P3)
        dpP0.X = P3.X
        dpP0.Y = P3.Y - 0.5
        dpP1.X = P3.X
        dpP1.Y = 0.5
        DrawGrainline(dpP0, dpP1)

        ' This piece gets no AddSeams call; its margin is drawn directly. It consists of a base
        ' SeamAll below, two short ends SeamAll outside each corner, and an arc whose peak is
        ' raised by SeamAll. With SeamAll zero, these collapse onto the outline.
        dpP0.X = udtSetting.Width + udtSetting.SeamAll
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = -udtSetting.SeamAll
        dpP1.Y = -udtSetting.SeamAll
        AddLineBP(dpP0, dpP1)


        dpP0.X = udtSetting.Width + udtSetting.SeamAll
        dpP0.Y = 0
        dpP1.X = udtSetting.Width + udtSetting.SeamAll
        dpP1.Y = -udtSetting.SeamAll
        AddLineBP(dpP0, dpP1)

        dpP0.X = -udtSetting.SeamAll
        dpP0.Y = 0
        dpP1.X = -udtSetting.SeamAll
        dpP1.Y = -udtSetting.SeamAll
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtSetting.Width + udtSetting.SeamAll
        dpP0.Y = 0
        dpP1.X = udtSetting.Width / 2
        dpP1.Y = udtSetting.Depth + udtSetting.SeamAll
        dpP2.X = -udtSetting.SeamAll
        dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)

        '--------------------------------------------------------------------------------------------------------
        'object details
        dpP0.X = udtSetting.Width / 4
        dpP0.Y = udtSetting.Height / 2
        gsPieceName = "Pouch Bottom"
        DrawText(dpP0, 104)

        ' Print pouch pattern piece
        gActiveCAD.SetLayer(-1, 102)
        ' The pouch on layer 102 is LegLength/2 wide and 0.67·Height + 1 tall, folded at x =
        ' LegLength/2. Unfolded, it is as wide as the pouch-bottom arc is long.
        gActiveCAD.SetColor(-1, colUSFront)
        dpP0.X = 0
        dpP0.Y = (udtSetting.Height * 0.67) + 1
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        FilledRectangleMarking(dpP1)
        CircleMarking(dpP0)
        dpP0.X = 0
        dpP0.Y = (udtSetting.Height * 0.67) + 1
        dpP1.X = LegLength / 2
        dpP1.Y = (udtSetting.Height * 0.67) + 1
        AddLineBP(dpP0, dpP1)
        ' Two top notches go at the midpoint of the top edge and 0.25 right of it.
        LocateMid(dpP0, dpP1, P3)
        TopNotch(P3)
        P3.X = P3.X + 0.25
        TopNotch(P3)
        '        '--------------------------------------------------------------------------------------------------------
        'Sewing 
        dpP0.X = 0
        ' Two marking lines sit at 0.67·Height and 1 below it, which is 1 and 2 below the top.
        ' Each has a small circle at its left end.
        dpP0.Y = (udtSetting.Height * 0.67)
        dpP1.X = LegLength / 2
        dpP1.Y = (udtSetting.Height * 0.67)
        DrawMarkings(dpP0, dpP1)
        SmallCircleMarking(dpP0)
        ' Line 4
        dpP0.X = 0
        dpP0.Y = (udtSetting.Height * 0.67) - 1
        dpP1.X = LegLength / 2
        dpP1.Y = (udtSetting.Height * 0.67) - 1
        DrawMarkings(dpP0, dpP1)
        SmallCircleMarking(dpP0)
        ' Line  
        dpP0.X = LegLength / 2
        ' The fold line at LegLength/2 overshoots by SeamAll at both ends. The fold text is
        ' centred on the piece's height.
        dpP0.Y = (udtSetting.Height * 0.67) + 1 + udtSetting.SeamAll
        dpP1.X = LegLength / 2
        dpP1.Y = -udtSetting.SeamAll
        DrawCF(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetMirrorLineXData(glEHandle0)
        dpP0.X = LegLength / 2
        dpP0.Y = ((udtSetting.Height * 0.67) + 1) / 2
        DrawFoldlineText(102, dpP0, 90)
        dpP0.X = LegLength / 2
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        ' The base is tagged with 1 copy, as on the other mirrored pieces.
        SetNumCopiesXData(glEHandle0, 1)
        If udtSetting.SeamAll > 0 Then
            AddSeams(102, colUSFront, False)
        End If

        '--------------------------------------------------------------------------------------------------------
        'object details
        dpP0.X = udtSetting.Width / 4
        dpP0.Y = udtSetting.Height / 2
        gsPieceName = "Pouch"
        DrawText(dpP0, 102)


        '--------------------------------------------------------------------------------------------------------
        'Separate pieces from each other
        dpP0.X = udtSetting.Width + 3
        ' The upper back moves Width + 3 across. The pouch and pouch bottom go Height down, at x 0
        ' and Width + 2.
        dpP0.Y = 0
        SeparatePieces(101, dpP0)
        dpP0.X = 0
        dpP0.Y = -udtSetting.Height
        SeparatePieces(102, dpP0)
        dpP0.X = udtSetting.Width + 2
        dpP0.Y = -udtSetting.Height
        SeparatePieces(104, dpP0)
    End Sub
    ''' <summary>
    ''' Draws the same five pieces as the bicycle carrier under backpack names, with three
    ''' differences. The first edge of each piece is tagged with 3 copies. The back has extra X
    ''' marks near its top corners and around each edge midpoint. The flap's top edge is 1 lower, at
    ''' Height/2 + Depth.
    ''' </summary>
    Friend Sub BackpackHarness()
        '--------------------------------------------------------------------------------------------------------
        ' Print front pattern piece
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        ' Line 1
        dpP0.X = 0
        dpP0.Y = udtSetting.Height
        dpP1.X = udtSetting.Width
        dpP1.Y = udtSetting.Height
        AddLineBP(dpP0, dpP1)
        ' The copy count of 3 goes on the first edge drawn for each piece, straight after its
        ' AddLineBP.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetNumCopiesXData(glEHandle0, 3)
        'Grainline
        dpP0.X = udtSetting.Width / 2
        dpP0.Y = udtSetting.Height - 0.5
        dpP1.X = udtSetting.Width / 2
        dpP1.Y = 0.5
        DrawGrainline(dpP0, dpP1)
        '--------------------------------------------------------------------------------------------------------
        ' Line 2 left seam
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtSetting.Height
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        LeftNotch(P3)
        ' Line 3  Measure down from Line 2
        dpP0.X = udtSetting.Width
        dpP0.Y = udtSetting.Height
        dpP1.X = udtSetting.Width
        dpP1.Y = 0
        ' rtseam
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        RightNotch(P3)

        dpP0.X = udtSetting.Width
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        ' Bottomseam
        AddLineBP(dpP0, dpP1)
        RectangleMarking(dpP0)
        RectangleMarking(dpP1)
        LocateMid(dpP0, dpP1, P3)
        P3.Y = P3.Y + 2
        FilledCircleMarking(P3)
        '--------------------------------------------------------------------------------------------------------
        'object details
        dpP0.X = udtSetting.Width / 2
        dpP0.Y = udtSetting.Height / 2 - 1
        gsPieceName = "Backpack Front"
        DrawStyleText(dpP0, 100)
        '
        '========================================================================================================
        ' Print back pattern piece
        '--------------------------------------------------------------------------------------------------------
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        ' Line 1
        dpP0.X = 0
        dpP0.Y = udtSetting.Height
        dpP1.X = udtSetting.Width
        dpP1.Y = udtSetting.Height
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetNumCopiesXData(glEHandle0, 3)
        LocateMid(dpP0, dpP1, P3)
        CircleMarking(P3)
        '--------------------------------------------------------------------------------------------------------
        'Grainline
        dpP0.X = udtSetting.Width / 2
        dpP0.Y = udtSetting.Height - 0.5
        dpP1.X = udtSetting.Width / 2
        dpP1.Y = 0.5
        DrawGrainline(dpP0, dpP1)

        ' X marks sit 0.5 and 1.5 in from each end of the top edge.
        dpP1.X = 0.5
        dpP1.Y = udtSetting.Height
        XMarking(dpP1)

        dpP1.X = 1.5
        dpP1.Y = udtSetting.Height
        XMarking(dpP1)

        dpP1.X = udtSetting.Width - 0.5
        dpP1.Y = udtSetting.Height
        XMarking(dpP1)


        dpP1.X = udtSetting.Width - 1.5
        dpP1.Y = udtSetting.Height
        XMarking(dpP1)
        ' Line 3 left seam
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtSetting.Height
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        LeftNotch(P3)

        ' X marks go 0.5 below and 0.5 above the notch at each side's midpoint. LocateMid is
        ' re-run before each mark so that each shift starts from the midpoint again.
        LocateMid(dpP0, dpP1, P3)
        P3.Y = P3.Y - 0.5
        XMarking(P3)

        LocateMid(dpP0, dpP1, P3)
        P3.Y = P3.Y + 0.5
        XMarking(P3)
        '--------------------------------------------------------------------------------------------------------
        ' Line 4 rt seam
        dpP0.X = udtSetting.Width
        dpP0.Y = udtSetting.Height
        dpP1.X = udtSetting.Width
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        RightNotch(P3)

        LocateMid(dpP0, dpP1, P3)
        P3.Y = P3.Y - 0.5
        XMarking(P3)

        LocateMid(dpP0, dpP1, P3)
        P3.Y = P3.Y + 0.5
        XMarking(P3)
        '--------------------------------------------------------------------------------------------------------
        ' Bottomseam
        dpP0.X = udtSetting.Width
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        RectangleMarking(dpP0)
        RectangleMarking(dpP1)

        ' The bottom edge gets the same pair of X marks, 0.5 left and right of its midpoint.
        LocateMid(dpP0, dpP1, P3)
        P3.X = P3.X - 0.5
        XMarking(P3)

        LocateMid(dpP0, dpP1, P3)
        P3.X = P3.X + 0.5
        XMarking(P3)
        '--------------------------------------------------------------------------------------------------------
        'object details
        dpP0.X = udtSetting.Width / 2
        dpP0.Y = udtSetting.Height / 2 - 1
        gsPieceName = "Backpack Back"
        DrawText(dpP0, 104)
        '  '
        '========================================================================================================
        ' Print flap pattern piece
        '--------------------------------------------------------------------------------------------------------
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)
        'Line 1
        dpP0.X = 0
        ' The flap outline matches the bicycle carrier's, except that its top edge sits at
        ' Height/2 + Depth and carries a circle at its midpoint instead of a marking line below
        ' it.
        dpP0.Y = udtSetting.Height / 2 - 0.5
        dpP1.X = 1
        dpP1.Y = 1
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetNumCopiesXData(glEHandle0, 3)
        'Line 2
        dpP0.X = 0
        dpP0.Y = udtSetting.Height / 2 - 0.5
        dpP1.X = 0
        dpP1.Y = udtSetting.Height / 2 + udtSetting.Depth
        AddLineBP(dpP0, dpP1)
        ' Depth
        dpP0.X = 0
        dpP0.Y = udtSetting.Height / 2 + udtSetting.Depth
        dpP1.X = udtSetting.Width
        dpP1.Y = udtSetting.Height / 2 + udtSetting.Depth
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        CircleMarking(P3)
        '--------------------------------------------------------------------------------------------------------
        'Grainline
        dpP0.X = udtSetting.Width / 2
        dpP0.Y = udtSetting.Height - 0.5
        dpP1.X = udtSetting.Width / 2
        dpP1.Y = 0.5
        DrawGrainline(dpP0, dpP1)
        ' Line 5 Measure down from Line 2
        dpP0.X = udtSetting.Width
        dpP0.Y = udtSetting.Height / 2 + udtSetting.Depth
        dpP1.X = udtSetting.Width
        dpP1.Y = udtSetting.Height / 2 - 0.5
        AddLineBP(dpP0, dpP1)
        '--------------------------------------------------------------------------------------------------------
        ' Line 7
        dpP0.X = udtSetting.Width
        dpP0.Y = udtSetting.Height / 2 - 0.5
        dpP1.X = udtSetting.Width - 1
        dpP1.Y = 1
        AddLineBP(dpP0, dpP1)

        dpP0.X = 1
        dpP0.Y = 1
        dpP1.X = udtSetting.Width / 3
        dpP1.Y = -1
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtSetting.Width / 3
        dpP0.Y = -1
        dpP1.X = udtSetting.Width * 0.67
        dpP1.Y = -1
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtSetting.Width - 1
        dpP0.Y = 1
        dpP1.X = udtSetting.Width * 0.67
        dpP1.Y = -1
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtSetting.Width / 2
        dpP0.Y = 2
        FilledCircleMarking(dpP0)

        '--------------------------------------------------------------------------------------------------------
        'object details
        dpP0.X = udtSetting.Width / 2
        dpP0.Y = 4
        gsPieceName = "Backpack Flap"
        DrawText(dpP0, 105)

        '========================================================================================================
        ' Print side pattern piece
        '--------------------------------------------------------------------------------------------------------
        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)
        ' Line 1
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtSetting.Height
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetNumCopiesXData(glEHandle0, 3)
        LocateMid(dpP0, dpP1, P3)
        LeftNotch(P3)
        '--------------------------------------------------------------------------------------------------------
        ' Line 2
        dpP0.X = 0
        dpP0.Y = udtSetting.Height
        dpP1.X = udtSetting.Depth
        dpP1.Y = udtSetting.Height
        AddLineBP(dpP0, dpP1)
        'Grainline
        dpP0.X = udtSetting.Depth / 2
        dpP0.Y = udtSetting.Height - 0.5
        dpP1.X = udtSetting.Depth / 2
        dpP1.Y = 0.5
        DrawGrainline(dpP0, dpP1)
        ' Line 3 Measure down from Line 2
        dpP0.X = udtSetting.Depth
        dpP0.Y = udtSetting.Height
        dpP1.X = udtSetting.Depth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        RightNotch(P3)
        ' Line 4
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtSetting.Depth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        RectangleMarking(dpP0)
        RectangleMarking(dpP1)

        '--------------------------------------------------------------------------------------------------------
        'object details
        dpP0.X = udtSetting.Depth / 2
        dpP0.Y = udtSetting.Depth / 2
        gsPieceName = "Backpack Side Panel"
        DrawText(dpP0, 101)
        '========================================================================================================
        ' Print bottom pattern piece
        '--------------------------------------------------------------------------------------------------------
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)
        ' Line 1
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtSetting.Depth
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetNumCopiesXData(glEHandle0, 3)
        ' Line 2
        dpP0.X = 0
        dpP0.Y = udtSetting.Depth
        dpP1.X = udtSetting.Width
        dpP1.Y = udtSetting.Depth
        AddLineBP(dpP0, dpP1)
        RectangleMarking(dpP0)
        RectangleMarking(dpP1)
        'Grainline
        dpP0.X = udtSetting.Width / 2
        dpP0.Y = udtSetting.Depth - 0.5
        dpP1.X = udtSetting.Width / 2
        dpP1.Y = 0.5
        DrawGrainline(dpP0, dpP1)
        ' Line 3 Measure down from Line 2
        dpP0.X = udtSetting.Width
        dpP0.Y = udtSetting.Depth
        dpP1.X = udtSetting.Width
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        ' Line 4
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtSetting.Width
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        RectangleMarking(dpP0)
        RectangleMarking(dpP1)
        '--------------------------------------------------------------------------------------------------------
        'object details
        dpP0.X = udtSetting.Width / 2
        dpP0.Y = udtSetting.Depth / 2
        gsPieceName = "Backpack Bottom"
        DrawText(dpP0, 102)

        '--------------------------------------------------------------------------------------------------------
        'Sewing margin
        If udtSetting.SeamAll > 0 Then
            AddSeams(100, colUFront, False)
        End If
        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, False)
        End If
        If udtSetting.SeamAll > 0 Then
            AddSeams(105, colUSBack, False)
        End If
        If udtSetting.SeamAll > 0 Then
            AddSeams(101, colUCFront, False)
        End If
        If udtSetting.SeamAll > 0 Then
            AddSeams(102, colUSFront, False)
        End If

        '--------------------------------------------------------------------------------------------------------
        'Separate pieces from each other
        dpP0.X = udtSetting.Width * 1.5
        ' Same layout as the bicycle carrier: back and flap at 1.5 and 3 times Width, and side and
        ' bottom 2·Depth down.
        dpP0.Y = 0
        SeparatePieces(104, dpP0)
        dpP0.X = udtSetting.Width * 3
        dpP0.Y = 0
        SeparatePieces(105, dpP0)
        dpP0.X = 0
        dpP0.Y = -(udtSetting.Depth * 2)
        SeparatePieces(101, dpP0)

        dpP0.X = udtSetting.Width
        dpP0.Y = -(udtSetting.Depth * 2)
        SeparatePieces(102, dpP0)
        '
    End Sub
    ''' <summary>
    ''' Draws a tube Circum wide and Height + 4 tall, plus a round bottom whose circumference works
    ''' out equal to Circum. Neither piece is moved afterwards.
    ''' </summary>
    Friend Sub TreatBag()
        '--------------------------------------------------------------------------------------------------------
        ' Print main pattern piece
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        Dim CircumDiameter, Circ As Double
        ' CircumDiameter is Circum divided by π; with Circum 18.85 it is about 6.
        CircumDiameter = udtSetting.Circum / Math.PI
        Circ = udtSetting.Circum
        '--------------------------------------------------------------------------------------------------------
        ' Line 1
        dpP0.X = 0
        ' The tube is Circ wide and Height + 4 tall, and its top 4 carry the extra markings.
        dpP0.Y = udtSetting.Height + 4
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        'circle
        dpP0.X = 0
        ' Small circles sit on each side edge at 2 and 1 below the top.
        dpP0.Y = udtSetting.Height + 4 - 2
        SmallCircleMarking(dpP0)
        dpP0.X = 0
        dpP0.Y = udtSetting.Height + 4 - 1
        SmallCircleMarking(dpP0)

        ' Line 2
        dpP0.X = 0
        dpP0.Y = udtSetting.Height + 4
        dpP1.X = Circ
        dpP1.Y = udtSetting.Height + 4
        AddLineBP(dpP0, dpP1)
        'Grainline
        dpP0.X = Circ / 2
        dpP0.Y = udtSetting.Height - 0.5
        dpP1.X = Circ / 2
        dpP1.Y = 0.5
        DrawGrainline(dpP0, dpP1)
        '--------------------------------------------------------------------------------------------------------
        ' Line 3  Measure down from Line 2
        dpP0.X = Circ
        dpP0.Y = udtSetting.Height + 4
        dpP1.X = Circ
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        'circle
        dpP0.X = Circ
        dpP0.Y = udtSetting.Height + 4 - 2
        SmallCircleMarking(dpP0)
        dpP0.X = Circ
        dpP0.Y = udtSetting.Height + 4 - 1
        SmallCircleMarking(dpP0)
        ' Line 4
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = Circ
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        CircleMarking(dpP0)
        CircleMarking(dpP1)
        '--------------------------------------------------------------------------------------------------------

        ' Line 5 with dot
        dpP0.X = 0
        ' Two marking lines run across the tube at 2 and 1 below the top, level with the side
        ' circles.
        dpP0.Y = udtSetting.Height + 2
        dpP1.X = Circ
        dpP1.Y = udtSetting.Height + 2
        DrawMarkings(dpP0, dpP1)

        ' Line 6 with dash

        dpP0.X = 0
        dpP0.Y = udtSetting.Height + 4 - 1
        dpP1.X = Circ
        dpP1.Y = udtSetting.Height + 4 - 1
        DrawMarkings(dpP0, dpP1)
        '--------------------------------------------------------------------------------------------------------
        'object details
        dpP0.X = Circ / 2
        dpP0.Y = 2
        gsPieceName = "Treat/Toy Bag"
        DrawStyleText(dpP0, 100)

        '========================================================================================================
        'Print Bottom pattern piece
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        ' The circle is centred CircumDiameter left of the origin with a radius of CircumDiameter/2,
        ' so its right edge stays half a diameter clear of the tube at x = 0.
        dpP0.X = -CircumDiameter
        dpP0.Y = 0
        dpP1.X = -CircumDiameter
        dpP1.Y = CircumDiameter / 2
        ' In the example, the circle has radius 3 and circumference 2·π·3 ≈ 18.85. That equals
        ' Circum, which is also the tube's width.
        AddCircleBP(dpP0, dpP1)
        CircleMarking(dpP1)

        ' A second circle marking goes at the bottom of the circle, opposite the first.
        dpP1.X = -CircumDiameter
        dpP1.Y = -(CircumDiameter / 2)
        CircleMarking(dpP1)

        'Sewing margin
        If udtSetting.SeamAll > 0 Then
            ' The bottom's margin is a concentric circle with a radius SeamAll larger, rather than
            ' an AddSeams call.
            dpP0.X = -CircumDiameter
            dpP0.Y = 0
            dpP1.X = -CircumDiameter
            dpP1.Y = (CircumDiameter / 2) + udtSetting.SeamAll
            AddCircleBP(dpP0, dpP1)
        End If


        '--------------------------------------------------------------------------------------------------------
        'object details
        dpP0.X = -(CircumDiameter + 1)
        ' The label sits 1 left of the circle's centre.
        dpP0.Y = 0
        gsPieceName = "Treat Bag Bottom"
        DrawText(dpP0, 104)

        '--------------------------------------------------------------------------------------------------------
        'Sewing margin
        If udtSetting.SeamAll > 0 Then
            ' The tube's margin is added last, and only for layer 100.
            AddSeams(100, colUFront, False)
        End If

    End Sub
    ''' <summary>
    ''' Draws a bolster, a round end and a cover. Here Circum serves as the end circle's diameter,
    ''' so the bolster's height Circ is π·Circum.
    ''' </summary>
    Friend Sub SofaBed()
        '--------------------------------------------------------------------------------------------------------
        ' Print main pattern piece
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        Dim Circ As Double
        ' 2·π·(Circum/2) equals π·Circum. With Circum 8, Circ is about 25.13, which is also the
        ' circumference of the end circle of radius 4 drawn below.
        Circ = 2 * Math.PI * (udtSetting.Circum / 2)
        '--------------------------------------------------------------------------------------------------------
        ' Line 0
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = Circ
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        ' The left edge is tagged do-not-copy and gets circles at both ends and a notch at its
        ' midpoint.
        SetDoNotCopyXData(glEHandle0)
        CircleMarking(dpP0)
        CircleMarking(dpP1)
        LocateMid(dpP0, dpP1, P3)
        LeftNotch(P3)

        ' Line 1
        dpP0.X = 0
        dpP0.Y = Circ
        dpP1.X = udtSetting.Width
        dpP1.Y = Circ
        AddLineBP(dpP0, dpP1)
        ' A double top notch goes at the midpoint and 0.25 right of it; the bottom edge repeats
        ' it.
        LocateMid(dpP0, dpP1, P3)
        TopNotch(P3)
        P3.X = P3.X + 0.25
        TopNotch(P3)

        ' Rectangle markings go at a quarter and three quarters of Width, on the top edge here and
        ' on the bottom edge below.
        dpP0.X = udtSetting.Width * 0.75
        dpP0.Y = Circ
        RectangleMarking(dpP0)

        dpP1.X = udtSetting.Width * 0.25
        dpP1.Y = Circ
        RectangleMarking(dpP1)

        'Grainline
        dpP0.X = udtSetting.Width / 2
        dpP0.Y = Circ - 0.5
        dpP1.X = udtSetting.Width / 2
        dpP1.Y = 0.5
        DrawGrainline(dpP0, dpP1)
        '--------------------------------------------------------------------------------------------------------
        ' Line 2  Measure down from Line 2
        dpP0.X = udtSetting.Width
        dpP0.Y = Circ
        dpP1.X = udtSetting.Width
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        RightNotch(P3)
        ' Line 3
        dpP0.X = udtSetting.Width
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        BottomNotch(P3)
        P3.X = P3.X + 0.25
        BottomNotch(P3)

        dpP0.X = udtSetting.Width * 0.75
        dpP0.Y = 0
        RectangleMarking(dpP0)

        dpP1.X = udtSetting.Width * 0.25
        dpP1.Y = 0
        RectangleMarking(dpP1)

        '--------------------------------------------------------------------------------------------------------

        'object details
        dpP0.X = Circ / 2
        dpP0.Y = 2
        gsPieceName = "Sofa Bed Bolster"
        DrawStyleText(dpP0, 100)

        '========================================================================================================
        'Print End pattern piece
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        ' The end circle is centred Circum left of the origin with radius Circum/2, so its right
        ' edge reaches x = -Circum/2.
        dpP0.X = -udtSetting.Circum
        dpP0.Y = 0
        dpP1.X = -udtSetting.Circum
        dpP1.Y = udtSetting.Circum / 2
        AddCircleBP(dpP0, dpP1)

        CircleMarking(dpP1)

        'Sewing margin
        If udtSetting.SeamAll > 0 Then
            ' The end's margin is drawn as a circle with a radius SeamAll larger.
            dpP0.X = -udtSetting.Circum
            dpP0.Y = 0
            dpP1.X = -udtSetting.Circum
            dpP1.Y = (udtSetting.Circum / 2) + udtSetting.SeamAll
            AddCircleBP(dpP0, dpP1)
        End If
        '--------------------------------------------------------------------------------------------------------
        'object details
        dpP0.X = -(udtSetting.Circum + 1)
        dpP0.Y = 0
        gsPieceName = "Sofa Bed End"
        DrawText(dpP0, 104)

        'Print cover pattern piece

        gActiveCAD.SetLayer(-1, 143)
        ' The cover on layer 143 is a Width by Height rectangle with a double top notch and
        ' rectangle markings at the quarter points.
        gActiveCAD.SetColor(-1, colStraps)
        '--------------------------------------------------------------------------------------------------------
        ' Line 0
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtSetting.Height
        AddLineBP(dpP0, dpP1)

        ' Line 1
        dpP0.X = 0
        dpP0.Y = udtSetting.Height
        dpP1.X = udtSetting.Width
        dpP1.Y = udtSetting.Height
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        TopNotch(P3)
        P3.X = P3.X + 0.25
        TopNotch(P3)

        'Grainline
        dpP0.X = udtSetting.Width / 2
        dpP0.Y = udtSetting.Height - 0.5
        dpP1.X = udtSetting.Width / 2
        dpP1.Y = 0.5
        DrawGrainline(dpP0, dpP1)

        dpP0.X = udtSetting.Width * 0.75
        dpP0.Y = udtSetting.Height
        RectangleMarking(dpP0)

        dpP1.X = udtSetting.Width * 0.25
        dpP1.Y = udtSetting.Height
        RectangleMarking(dpP1)

        ' Line 2  Measure down from Line 2
        dpP0.X = udtSetting.Width
        dpP0.Y = udtSetting.Height
        dpP1.X = udtSetting.Width
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        ' Line 3
        dpP0.X = udtSetting.Width
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        '--------------------------------------------------------------------------------------------------------

        'object details
        dpP0.X = udtSetting.Width / 2
        dpP0.Y = udtSetting.Height / 3
        gsPieceName = "Sofa Bed Cover"
        DrawText(dpP0, 143)

        '--------------------------------------------------------------------------------------------------------
        'Sewing margin
        If udtSetting.SeamAll > 0 Then
            ' AddSeams runs for the bolster and the cover only; the end circle's margin was drawn
            ' above.
            AddSeams(100, colUFront, False)
        End If

        If udtSetting.SeamAll > 0 Then
            AddSeams(143, colStraps, False)
        End If

        '--------------------------------------------------------------------------------------------------------
        'Separate pieces from each other
        dpP0.X = 0
        ' The cover moves Height + 5 down, while the bolster and end stay where they were drawn.
        dpP0.Y = -(udtSetting.Height + 5)
        SeparatePieces(143, dpP0)

    End Sub
    ''' <summary>
    ''' Draws a house from sides, a gabled front and back, a bottom and a roof. The roof's width
    ''' comes from the gable slope measured while drawing the front, so the front must be drawn
    ''' first.
    ''' </summary>
    Friend Sub PetHouse()
        '--------------------------------------------------------------------------------------------------------
        ' Print main pattern piece
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        '--------------------------------------------------------------------------------------------------------
        ' Line 1
        dpP0.X = 0
        ' The sides piece on layer 100 is Depth wide and Height tall, with side notches, rectangle
        ' markings on the top corners and circles on the bottom corners.
        dpP0.Y = udtSetting.Height
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        LeftNotch(P3)
        ' Line 2
        dpP0.X = 0
        dpP0.Y = udtSetting.Height
        dpP1.X = udtSetting.Depth
        dpP1.Y = udtSetting.Height
        AddLineBP(dpP0, dpP1)
        RectangleMarking(dpP0)
        RectangleMarking(dpP1)
        '--------------------------------------------------------------------------------------------------------
        'Grainline
        dpP0.X = udtSetting.Depth / 2
        dpP0.Y = udtSetting.Height - 0.5
        dpP1.X = udtSetting.Depth / 2
        dpP1.Y = 0.5
        DrawGrainline(dpP0, dpP1)
        '--------------------------------------------------------------------------------------------------------
        ' Line 3  Measure down from Line 2
        dpP0.X = udtSetting.Depth
        dpP0.Y = udtSetting.Height
        dpP1.X = udtSetting.Depth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        RightNotch(P3)
        ' Line 4
        dpP0.X = udtSetting.Depth
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        '--------------------------------------------------------------------------------------------------------

        AddLineBP(dpP0, dpP1)
        CircleMarking(dpP0)
        CircleMarking(dpP1)

        '        '--------------------------------------------------------------------------------------------------------
        'Sewing margin
        If udtSetting.SeamAll > 0 Then
            AddSeams(100, colUFront, False)
        End If
        '--------------------------------------------------------------------------------------------------------
        'object details
        dpP0.X = udtSetting.Width / 4
        dpP0.Y = udtSetting.Height / 2
        gsPieceName = "House - Sides"
        DrawStyleText(dpP0, 100)

        '
        '========================================================================================================
        'Print front and back pattern piece
        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)
        '--------------------------------------------------------------------------------------------------------
        ' Line 1
        dpP0.X = 0
        ' The front and back is a Width by Height rectangle topped by a gable peaking at (Width/2,
        ' Height + Height/4).
        dpP0.Y = udtSetting.Height
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        LeftNotch(P3)
        RectangleMarking(dpP0)
        CircleMarking(dpP1)
        ' Line 2
        dpP0.X = udtSetting.Width
        dpP0.Y = udtSetting.Height
        dpP1.X = udtSetting.Width
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        RightNotch(P3)
        RectangleMarking(dpP0)
        CircleMarking(dpP1)
        'Grainline
        dpP0.X = udtSetting.Width / 2
        dpP0.Y = udtSetting.Height - 0.5
        dpP1.X = udtSetting.Width / 2
        dpP1.Y = 0.5
        DrawGrainline(dpP0, dpP1)
        '--------------------------------------------------------------------------------------------------------
        ' Line 4
        dpP0.X = 0
        dpP0.Y = udtSetting.Height
        dpP1.X = udtSetting.Width / 2
        dpP1.Y = udtSetting.Height + (udtSetting.Height / 4)
        AddLineBP(dpP0, dpP1)
        ' LegLength is the gable slope. With Width 12 and Height 8, the rise is 2 over a run of 6,
        ' giving √40 ≈ 6.32.
        LegLength = LINELENGTH(dpP0, dpP1)
        ' Line 5
        dpP0.X = udtSetting.Width
        dpP0.Y = udtSetting.Height
        dpP1.X = udtSetting.Width / 2
        dpP1.Y = udtSetting.Height + (udtSetting.Height / 4)
        AddLineBP(dpP0, dpP1)
        ' A filled circle marks the gable peak.
        FilledCircleMarking(dpP1)
        ' Line 3
        dpP0.X = udtSetting.Width
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        '--------------------------------------------------------------------------------------------------------

        AddLineBP(dpP0, dpP1)
        '--------------------------------------------------------------------------------------------------------
        ' Upper Rectangle
        dpP0.X = 2
        ' Four marking lines form a rectangle inset 2 from each side, 2 below the top and 1 above
        ' the bottom. With Width 12 and Height 8 it spans x 2 to 10 and y 1 to 6.
        dpP0.Y = udtSetting.Height - 2
        dpP1.X = 2
        dpP1.Y = 1
        DrawMarkings(dpP0, dpP1)
        dpP0.X = udtSetting.Width - 2
        dpP0.Y = udtSetting.Height - 2
        dpP1.X = 2
        dpP1.Y = udtSetting.Height - 2
        DrawMarkings(dpP0, dpP1)
        dpP0.X = udtSetting.Width - 2
        dpP0.Y = udtSetting.Height - 2
        dpP1.X = udtSetting.Width - 2
        dpP1.Y = 1
        DrawMarkings(dpP0, dpP1)
        dpP0.X = udtSetting.Width - 2
        dpP0.Y = 1
        dpP1.X = 2
        dpP1.Y = 1
        DrawMarkings(dpP0, dpP1)
        '-----------------------------------------------------------------------------------------------------------------------------------------------------

        '--------------------------------------------------------------------------------------------------------
        'Sewing margin
        If udtSetting.SeamAll > 0 Then
            AddSeams(101, colUCFront, False)
        End If
        '--------------------------------------------------------------------------------------------------------
        'object details
        dpP0.X = udtSetting.Width / 4
        dpP0.Y = udtSetting.Height / 2
        gsPieceName = "Front and Back"
        DrawText(dpP0, 101)

        '--------------------------------------------------------------------------------------------------------
        'Pattern piece bottom
        gActiveCAD.SetLayer(-1, 102)
        ' The bottom on layer 102 is Width by Depth, with circles on all four corners and its left
        ' edge tagged do-not-copy.
        gActiveCAD.SetColor(-1, colUSFront)
        dpP0.X = 0
        dpP0.Y = udtSetting.Depth
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)
        '----------------------------------------------------
        dpP0.X = 0
        dpP0.Y = udtSetting.Depth
        dpP1.X = udtSetting.Width
        dpP1.Y = udtSetting.Depth
        AddLineBP(dpP0, dpP1)
        CircleMarking(dpP0)
        CircleMarking(dpP1)
        'Grainline
        dpP0.X = udtSetting.Width / 2
        dpP0.Y = udtSetting.Depth - 0.5
        dpP1.X = udtSetting.Width / 2
        dpP1.Y = 0.5
        DrawGrainline(dpP0, dpP1)
        '----------------------------------------------------
        dpP0.X = udtSetting.Width
        dpP0.Y = udtSetting.Depth
        dpP1.X = udtSetting.Width
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtSetting.Width
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        '----------------------------------------------------
        AddLineBP(dpP0, dpP1)
        CircleMarking(dpP0)
        CircleMarking(dpP1)
        '--------------------------------------------------------------------------------------------------------
        'Sewing margin
        If udtSetting.SeamAll > 0 Then
            AddSeams(102, colUSFront, False)
        End If
        '--------------------------------------------------------------------------------------------------------
        'object details
        dpP0.X = udtSetting.Width / 4
        dpP0.Y = udtSetting.Height / 2
        gsPieceName = "Bottom"
        DrawText(dpP0, 102)
        '--------------------------------------------------------------------------------------------------------
        'Pattern piece roof
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        ' The roof on layer 104 is LegLength + 2 wide and Depth + 4 tall, which makes it about
        ' 8.32 wide in the example.
        dpP0.X = 0
        dpP0.Y = udtSetting.Depth + 4
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        ' Line 5
        dpP0.X = 0
        dpP0.Y = udtSetting.Depth + 4
        dpP1.X = LegLength + 2
        dpP1.Y = udtSetting.Depth + 4
        AddLineBP(dpP0, dpP1)

        ' Markings sit 2 below the top and 2 above the bottom, each as a filled circle on the
        ' right edge and a rectangle at x = 2.
        dpP0.X = LegLength + 2
        dpP0.Y = udtSetting.Depth + 2
        FilledCircleMarking(dpP0)
        'Rectangle
        dpP0.X = 2
        dpP0.Y = udtSetting.Depth + 2
        RectangleMarking(dpP0)

        'Grainline
        dpP0.X = (LegLength + 2) / 2
        dpP0.Y = udtSetting.Depth + 4 - 0.5
        dpP1.X = (LegLength + 2) / 2
        dpP1.Y = 0.5
        DrawGrainline(dpP0, dpP1)

        ' Line 2
        dpP0.X = LegLength + 2
        dpP0.Y = udtSetting.Depth + 4
        dpP1.X = LegLength + 2
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' Two right notches go at the right edge's midpoint and 0.25 below it.
        LocateMid(dpP0, dpP1, P3)
        RightNotch(P3)
        P3.Y = P3.Y - 0.25
        RightNotch(P3)

        ' Line 3
        dpP0.X = LegLength + 2
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = LegLength + 2
        dpP0.Y = 2
        FilledCircleMarking(dpP0)

        'Rectangle
        dpP0.X = 2
        dpP0.Y = 2
        RectangleMarking(dpP0)


        '--------------------------------------------------------------------------------------------------------
        'Sewing margin
        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, False)
        End If
        '--------------------------------------------------------------------------------------------------------
        'object details
        dpP0.X = udtSetting.Width / 4
        dpP0.Y = udtSetting.Height / 2
        gsPieceName = "Roof"
        DrawText(dpP0, 104)
        '--------------------------------------------------------------------------------------------------------
        'Separate pieces from each other
        dpP0.X = udtSetting.Depth + 3
        ' Front and back, bottom and roof go in a row at x Depth + 3, 2·Depth + 3 and 3·Depth + 3.
        dpP0.Y = 0
        SeparatePieces(101, dpP0)

        dpP0.X = (udtSetting.Depth * 2) + 3
        dpP0.Y = 0
        SeparatePieces(102, dpP0)

        dpP0.X = (udtSetting.Depth * 3) + 3
        dpP0.Y = 0
        SeparatePieces(104, dpP0)

        dpP0.X = (udtSetting.Depth * 4)
        dpP0.Y = 0
    End Sub

End Module
