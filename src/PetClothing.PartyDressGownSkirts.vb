' Draws flat pattern pieces for four pet garments (party dress, evening gown, gathered skirt,
' pleated skirt) into the active CAD drawing. Sizes come from the shared udtMeas and udtSetting
' records. Each routine selects a layer number and colour for a piece, then sets the shared points
' dpP0 to dpP2 and passes them to line, arc, marking and text helpers. After all pieces are drawn,
' it adds seam allowances per layer when SeamAll is positive and passes offset points to
' SeparatePieces by layer. The shared points are overwritten between steps, so each step sets
' every coordinate it uses before calling a helper.
Partial Module PetClothing

    ''' <summary>
    ''' Draws four pieces: body on layer 100, skirt on 101, over skirt on 105 and tummy strap on
    ''' 102. It also writes the ease values into udtSetting, so they stay changed in the shared
    ''' record after the call.
    ''' </summary>
    Friend Sub PartyDress()

        ' Ease grows with size; for example, BodyCir 16 gives CirEase 1 + 16/16 = 2.
        udtSetting.CirEase = 1 + udtMeas.BodyCir / 16
        udtSetting.NeckEase = 0.25 + udtMeas.NeckCir / 16
        udtSetting.LegEase = 1 + udtMeas.BodyCir / 16

        ' Neck is a radius, the eased circumference divided by 2π; for example, NeckCir 16 gives
        ' NeckEase 1.25 and Neck = 17.25 / 6.283 ≈ 2.75.
        Neck = (udtMeas.NeckCir + udtSetting.NeckEase) / 6.28318530717958
        FinLength = udtSetting.Length
        ' Leg opening radius from front leg circumference plus 2; for example, FLegCir 10 gives 12
        ' / 6.283 ≈ 1.91.
        dRadius = (udtMeas.FLegCir + 2) / 6.28318530717958
        ' The pattern lies left of centre front (x = 0), so X is negated: half the eased body
        ' minus half the leg span, moved back right by one radius. With BodyCir 16, CirEase 2,
        ' LegSpan 4 and dRadius 1.91: -(9 - 2) + 1.91 = -5.09.
        LegCenter.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2 - (udtMeas.LegSpan / 2)) + dRadius
        ' Puts the leg centre one leg diameter plus 0.25 below the top length line.
        LegCenter.Y = udtSetting.Length - (dRadius * 2) - 0.25

        'body front
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, modLayerConstants.colUFront)
        ' Centre front runs from SeamAll above the top down to SeamAll below the tummy line at
        ' Length*0.67 - BodyLength/4; for example, Length 20 and BodyLength 16 put the tummy line
        ' at 9.4.
        dpP0.X = 0
        dpP0.Y = udtSetting.Length + udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = udtSetting.Length * 0.67 - udtMeas.BodyLength / 4 - udtSetting.SeamAll
        DrawCF(dpP0, dpP1)
        ' Last fetches the handle of the entity just drawn, so it must follow DrawCF directly for
        ' the mirror-line XData to land on the centre front.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetMirrorLineXData(glEHandle0)
        LocateMid(dpP0, dpP1, P0)
        DrawFoldlineText(100, P0, 90)
        'front neck hole
        dpP0.X = 0
        dpP0.Y = udtSetting.Length
        dpP1.X = -0.25
        dpP1.Y = udtSetting.Length
        dpP2.X = -Neck * 2
        dpP2.Y = udtSetting.Length + Neck * 2
        ' Neck arc runs from the top of centre front to a point Neck*2 left and Neck*2 above it;
        ' its length is kept in NeckLength.
        AddArcBP(dpP0, dpP1, dpP2)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetNumCopiesXData(glEHandle0, 1)
        NeckLength = lengthOfArc(dpP0, dpP1, dpP2)

        'front neckline marking
        dpP0.X = -Neck * 2
        dpP0.Y = udtSetting.Length + Neck * 2
        dpP1.X = -Neck * 2 - udtMeas.NeckCir / 4
        dpP1.Y = udtSetting.Length + Neck * 2
        DrawMarkings(dpP0, dpP1)
        dpP0.X = -Neck * 2
        dpP0.Y = udtSetting.Length + Neck * 2 + 1
        dpP1.X = -Neck * 2 - udtMeas.NeckCir / 4
        dpP1.Y = udtSetting.Length + Neck * 2 + 1
        AddLineBP(dpP0, dpP1)
        dpP0.X = -Neck * 2
        dpP0.Y = udtSetting.Length + Neck * 2
        dpP1.X = -Neck * 2
        dpP1.Y = udtSetting.Length + Neck * 2 + 1
        AddLineBP(dpP0, dpP1)
        dpP0.X = -Neck * 2 - udtMeas.NeckCir / 4
        dpP0.Y = udtSetting.Length + Neck * 2
        dpP1.X = -Neck * 2 - udtMeas.NeckCir / 4
        dpP1.Y = udtSetting.Length + Neck * 2 + 1
        AddLineBP(dpP0, dpP1)


        'Front shoulder
        dpP0.X = -Neck * 2 - udtMeas.NeckCir / 4
        dpP0.Y = udtSetting.Length + Neck * 2
        dpP1.X = -Neck * 2 - udtMeas.NeckCir / 4
        dpP1.Y = udtSetting.Length + Neck * 2 - 0.25
        dpP2.X = -(Neck + 1) - udtMeas.NeckCir / 4
        dpP2.Y = udtSetting.Length + Neck - 2
        AddArcBP(dpP0, dpP1, dpP2)
        'front leg curve
        dpP0.X = -(Neck + 1) - udtMeas.NeckCir / 4
        dpP0.Y = udtSetting.Length + Neck - 2
        dpP1.X = -udtMeas.BodyCir / 4
        dpP1.Y = LegCenter.Y
        dpP2.X = LegCenter.X
        dpP2.Y = LegCenter.Y - 0.25
        AddArcBP(dpP0, dpP1, dpP2)
        'tummy line
        dpP0.X = LegCenter.X
        dpP0.Y = LegCenter.Y - 0.25
        dpP1.X = LegCenter.X
        dpP1.Y = udtSetting.Length * 0.67 - udtMeas.BodyLength / 4
        AddLineBP(dpP0, dpP1)
        CircleMarking(dpP0)
        CircleMarking(dpP1)
        dpP0.X = 0
        dpP0.Y = udtSetting.Length * 0.67 - udtMeas.BodyLength / 4
        dpP1.X = LegCenter.X
        dpP1.Y = udtSetting.Length * 0.67 - udtMeas.BodyLength / 4
        AddLineBP(dpP0, dpP1)
        RectangleMarking(dpP0)
        ' TummyLength equals |LegCenter.X| (5.09 in the example above) and sets the tummy strap
        ' width further down.
        TummyLength = LINELENGTH(dpP0, dpP1)

        dpP0.X = -udtMeas.BodyCir / 4
        dpP0.Y = udtSetting.Length * 0.8
        gsPieceName = "Party Dress Body on fold"
        DrawStyleText(dpP0, 100)

        'body under fold
        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, modLayerConstants.colUCFront)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtSetting.Length * 0.67
        AddLineBP(dpP0, dpP1)
        dpP0.X = -2
        dpP0.Y = 1
        dpP1.X = -2
        dpP1.Y = udtSetting.Length * 0.67 - 1
        DrawGrainline(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtSetting.Length * 0.67
        dpP1.X = -0.25
        dpP1.Y = udtSetting.Length * 0.67
        ' Evaluates left to right as -BodyCir*1.25; for example, BodyCir 16 gives -20. The top and
        ' bottom arcs both end at this point, which closes the piece.
        dpP2.X = -udtMeas.BodyCir / 2 * 2.5
        dpP2.Y = udtSetting.Length * 0.67 + 2
        AddArcBP(dpP0, dpP1, dpP2)
        RectangleMarking(dpP0)

        CircleMarking(dpP2)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -0.25
        dpP1.Y = 0
        dpP2.X = -udtMeas.BodyCir / 2 * 2.5
        dpP2.Y = udtSetting.Length * 0.67 + 2
        ' Bottom arc uses the same end point as the top arc, so the two curves meet at the outer
        ' tip.
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -4
        dpP0.Y = udtSetting.Length * 0.67 / 2
        gsPieceName = "Party Dress Skirt"
        DrawText(dpP0, 101)
        'over skirt
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, modLayerConstants.colUSBack)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtSetting.Length * 0.5
        AddLineBP(dpP0, dpP1)
        dpP0.X = -2
        dpP0.Y = 1
        dpP1.X = -2
        dpP1.Y = udtSetting.Length * 0.5 - 1
        DrawGrainline(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = udtSetting.Length * 0.5
        dpP1.X = -0.25
        dpP1.Y = udtSetting.Length * 0.5
        dpP2.X = -udtMeas.BodyCir / 2 * 2.5
        dpP2.Y = udtSetting.Length * 0.5 + 2
        AddArcBP(dpP0, dpP1, dpP2)
        RectangleMarking(dpP0)

        CircleMarking(dpP2)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -0.25
        dpP1.Y = 0
        dpP2.X = -udtMeas.BodyCir / 2 * 2.5
        dpP2.Y = udtSetting.Length * 0.5 + 2
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -4
        dpP0.Y = udtSetting.Length * 0.5 / 2
        gsPieceName = "Party Dress Over Skirt"
        DrawText(dpP0, 105)

        ' body front
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, modLayerConstants.colUSFront)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtMeas.BodyLength / 4
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtMeas.BodyLength / 4
        dpP1.X = udtMeas.BodyCir - TummyLength * 2 - 0.5
        dpP1.Y = udtMeas.BodyLength / 4
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtMeas.BodyCir - TummyLength * 2 - 0.5
        dpP0.Y = udtMeas.BodyLength / 4
        dpP1.X = udtMeas.BodyCir - TummyLength * 2 - 0.5
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        CircleMarking(dpP0)
        CircleMarking(dpP1)
        dpP0.X = udtMeas.BodyCir - TummyLength * 2 - 0.5
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' Grainline runs down the strap's horizontal middle, inset 0.25 from top and bottom.
        dpP0.X = (udtMeas.BodyCir - TummyLength * 2 - 0.5) / 2
        dpP0.Y = udtMeas.BodyLength / 4 - 0.25
        dpP1.X = (udtMeas.BodyCir - TummyLength * 2 - 0.5) / 2
        dpP1.Y = 0.25
        DrawGrainline(dpP0, dpP1)

        dpP0.X = 0.5
        dpP0.Y = udtMeas.BodyLength / 8
        gsPieceName = "Party Dress Tummy Strap"
        DrawText(dpP0, 102)

        ' add seams to all pieces
        If udtSetting.SeamAll > 0 Then AddSeams(102, modLayerConstants.colUSFront, False)
        If udtSetting.SeamAll > 0 Then AddSeams(100, modLayerConstants.colUFront, False)
        If udtSetting.SeamAll > 0 Then AddSeams(105, modLayerConstants.colUSBack, False)
        If udtSetting.SeamAll > 0 Then AddSeams(101, modLayerConstants.colUCFront, False)

        ' Layer 100 stays put. The skirt moves down by Length - BodyLength/4 and the over skirt by
        ' Length + BodyLength/2; for example, 16 and 28 for Length 20 and BodyLength 16. The strap
        ' moves 5 to the right.
        dpP0.X = 0
        dpP0.Y = -(udtSetting.Length - udtMeas.BodyLength / 4)
        SeparatePieces(101, dpP0)

        dpP0.X = 0
        dpP0.Y = -(udtSetting.Length + udtMeas.BodyLength / 2)
        SeparatePieces(105, dpP0)

        dpP0.X = 5
        dpP0.Y = 0
        SeparatePieces(102, dpP0)
    End Sub

    ''' <summary>
    ''' Draws a gown top (layer 100) and a skirt (layer 102), using BodyCir + 1 directly rather than
    ''' the ease fields set by PartyDress.
    ''' </summary>
    Friend Sub EveningGown()

        'gown top front
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, modLayerConstants.colUFront)
        dpP0.X = 0
        dpP0.Y = udtMeas.BodyLength * 0.67
        dpP1.X = 0
        dpP1.Y = udtMeas.BodyLength
        DrawCF(dpP0, dpP1)
        ' Top edge spans half the eased circumference; for example, BodyCir 16 gives 8.5. Its
        ' handle gets a copy count of 3.
        dpP0.X = 0
        dpP0.Y = udtMeas.BodyLength
        dpP1.X = -(udtMeas.BodyCir + 1) / 2
        dpP1.Y = udtMeas.BodyLength
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetNumCopiesXData(glEHandle0, 3)

        ' Side edge from BodyLength down to BodyLength*0.67, with a notch at its midpoint and a
        ' rectangle marking at the lower corner.
        dpP0.X = -(udtMeas.BodyCir + 1) / 2
        dpP0.Y = udtMeas.BodyLength
        dpP1.X = -(udtMeas.BodyCir + 1) / 2
        dpP1.Y = udtMeas.BodyLength * 0.67
        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        LeftNotch(P3)
        RectangleMarking(dpP1)

        ' These lines add a strip 1 unit wide to the right of centre front, from x = 0 to x = 1,
        ' over the same height.
        dpP0.X = 0
        dpP0.Y = udtMeas.BodyLength * 0.67
        dpP1.X = 1
        dpP1.Y = udtMeas.BodyLength * 0.67
        AddLineBP(dpP0, dpP1)
        dpP0.X = 1
        dpP0.Y = udtMeas.BodyLength
        dpP1.X = 0
        dpP1.Y = udtMeas.BodyLength
        AddLineBP(dpP0, dpP1)
        dpP0.X = 1
        dpP0.Y = udtMeas.BodyLength
        dpP1.X = 1
        dpP1.Y = udtMeas.BodyLength * 0.67
        AddLineBP(dpP0, dpP1)
        dpP0.X = -(udtMeas.BodyCir + 1) / 2
        dpP0.Y = udtMeas.BodyLength * 0.67
        dpP1.X = 0
        dpP1.Y = udtMeas.BodyLength * 0.67
        AddLineBP(dpP0, dpP1)

        ' Circle marking on the lower edge at a quarter of body circumference; for example, x = -4
        ' on an edge reaching -8.5.
        dpP1.X = -udtMeas.BodyCir / 4
        dpP1.Y = udtMeas.BodyLength * 0.67
        CircleMarking(dpP1)

        dpP0.X = -4
        dpP0.Y = udtMeas.BodyLength - 1
        gsPieceName = "Evening Gown Top"
        DrawStyleText(dpP0, 100)

        'gown skirt front
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, modLayerConstants.colUSFront)
        dpP0.X = 0
        dpP0.Y = -udtMeas.BodyLength
        dpP1.X = 0
        dpP1.Y = udtSetting.Length * 0.5
        ' Skirt centre front runs from -BodyLength up to Length*0.5, again with a 1-unit strip to
        ' its right.
        DrawCF(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = -udtMeas.BodyLength
        dpP1.X = 1
        dpP1.Y = -udtMeas.BodyLength
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetNumCopiesXData(glEHandle0, 3)

        dpP0.X = 1
        dpP0.Y = udtSetting.Length * 0.5
        dpP1.X = 0
        dpP1.Y = udtSetting.Length * 0.5
        AddLineBP(dpP0, dpP1)
        dpP0.X = 1
        dpP0.Y = udtSetting.Length * 0.5
        dpP1.X = 1
        dpP1.Y = -udtMeas.BodyLength
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = udtSetting.Length * 0.5
        dpP1.X = -udtMeas.BodyCir / 4
        dpP1.Y = udtSetting.Length * 0.5
        AddLineBP(dpP0, dpP1)
        CircleMarking(dpP1)

        ' LegLength is the side height, Length*0.5 + BodyLength; for example, 10 + 16 = 26.
        dpP0.X = -udtMeas.BodyCir / 4
        dpP0.Y = udtSetting.Length * 0.5
        dpP1.X = -udtMeas.BodyCir / 4
        dpP1.Y = -udtMeas.BodyLength
        LegLength = LINELENGTH(dpP0, dpP1)
        ' LinePt gets the side's top point, that length and a -45 degree angle, and returns P0.
        ' The slanted edge is drawn to P0, and the hem arc runs from the centre-front bottom to
        ' P0.
        LinePt(dpP0, dpP1, LegLength, DEG2RAD(-45), P0)
        AddLineBP(dpP0, P0)
        dpP0.X = 0
        dpP0.Y = -udtMeas.BodyLength
        dpP1.X = -0.25
        dpP1.Y = -udtMeas.BodyLength
        AddArcBP(dpP0, dpP1, P0)

        dpP0.X = -udtMeas.BodyCir / 8
        dpP0.Y = (udtSetting.Length - udtMeas.BodyLength / 3) / 2
        gsPieceName = "Evening Gown Skirt"
        DrawText(dpP0, 102)

        ' add seams to all pieces
        If udtSetting.SeamAll > 0 Then AddSeams(100, modLayerConstants.colUFront, False)
        If udtSetting.SeamAll > 0 Then AddSeams(102, modLayerConstants.colUSFront, False)
        dpP0.X = 0
        dpP0.Y = udtSetting.Length / 2
        SeparatePieces(100, dpP0)

    End Sub

    ''' <summary>
    ''' Draws a skirt on the fold (layer 100) with the same two-arc shape as the party dress skirt
    ''' at full Length, plus a tummy band on layer 101.
    ''' </summary>
    Friend Sub GatheredSkirt()

        'body center front
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, modLayerConstants.colUFront)
        ' Centre front extends SeamAll past both ends, then its handle gets the mirror-line XData.
        dpP0.X = 0
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = udtSetting.Length + udtSetting.SeamAll
        DrawCF(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetMirrorLineXData(glEHandle0)
        dpP0.X = -0.125
        dpP0.Y = udtSetting.Length / 2
        DrawFoldlineText(100, dpP0, 90)
        dpP0.X = 0
        dpP0.Y = udtSetting.Length
        dpP1.X = -0.25
        dpP1.Y = udtSetting.Length
        ' Both arcs end at x = -BodyCir*1.25, two units above the top, which closes the piece.
        dpP2.X = -udtMeas.BodyCir / 2 * 2.5
        dpP2.Y = udtSetting.Length + 2
        AddArcBP(dpP0, dpP1, dpP2)

        CircleMarking(dpP0)
        CircleMarking(dpP2)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -0.25
        dpP1.Y = 0
        dpP2.X = -udtMeas.BodyCir / 2 * 2.5
        dpP2.Y = udtSetting.Length + 2
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = -3
        dpP0.Y = udtSetting.Length / 2
        gsPieceName = "Skirt"
        DrawStyleText(dpP0, 100)

        'Tummy
        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, modLayerConstants.colUCFront)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 2
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 2
        dpP1.X = udtMeas.BodyCir / 2 + 2
        dpP1.Y = 2
        AddLineBP(dpP0, dpP1)
        dpP0.X = udtMeas.BodyCir / 2 + 2
        dpP0.Y = 2 + udtSetting.SeamAll
        dpP1.X = udtMeas.BodyCir / 2 + 2
        dpP1.Y = -udtSetting.SeamAll
        DrawCF(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetMirrorLineXData(glEHandle0)
        dpP0.X = udtMeas.BodyCir / 2 + 2 - 0.25
        dpP0.Y = 0.25
        DrawFoldlineText(101, dpP0, 90)
        dpP0.X = udtMeas.BodyCir / 2 + 2
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        ' Circle markings sit at the fold end and 2 units from the open end.
        CircleMarking(dpP0)
        dpP1.X = 2
        dpP1.Y = 0
        CircleMarking(dpP1)
        dpP0.X = 2
        dpP0.Y = 1
        gsPieceName = "Tummy Band"
        DrawText(dpP0, 101)
        ' add seams to all pieces
        If udtSetting.SeamAll > 0 Then AddSeams(100, modLayerConstants.colUFront, False)
        If udtSetting.SeamAll > 0 Then AddSeams(101, modLayerConstants.colUCFront, False)
        ' The band is offset by (-15, -5) while the skirt stays in place.
        dpP0.X = -15
        dpP0.Y = -5
        SeparatePieces(101, dpP0)
    End Sub

    ''' <summary>
    ''' Draws a skirt panel on the fold with three pleats (layer 100), plus a tummy band (layer
    ''' 101).
    ''' </summary>
    Friend Sub PleatedSkirt()

        Dim PW As Double = 0
        Dim p1 As New Point2d
        Dim p2 As New Point2d
        Dim p3 As New Point2d

        ' Pleat width is a third of a quarter of the eased circumference; for example, BodyCir 16
        ' gives 17/4/3 ≈ 1.417.
        PW = (udtMeas.BodyCir + 1) / 4 / 3

        'body center front
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, modLayerConstants.colUFront)
        dpP0.X = 0
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = 0
        ' Panel height is Length - BodyLength/3; for example, 20 - 5.33 = 14.67.
        dpP1.Y = udtSetting.Length - udtMeas.BodyLength / 3 + udtSetting.SeamAll
        DrawCF(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetMirrorLineXData(glEHandle0)
        dpP0.X = -0.125
        dpP0.Y = udtSetting.Length / 2
        DrawFoldlineText(100, dpP0, 90)

        dpP1.X = 0
        dpP1.Y = udtSetting.Length - udtMeas.BodyLength / 3
        CircleMarking(dpP1)

        dpP0.X = 0
        dpP0.Y = udtSetting.Length - udtMeas.BodyLength / 3
        ' Panel width is half the eased circumference; for example, 8.5 for BodyCir 16. LegLength
        ' keeps the same value for placing the pleats.
        dpP1.X = -(udtMeas.BodyCir + 1) * 2 / 4
        dpP1.Y = udtSetting.Length - udtMeas.BodyLength / 3
        AddLineBP(dpP0, dpP1)

        LegLength = (udtMeas.BodyCir + 1) * 2 / 4

        ' Pleats sit at a quarter, half and three quarters of the width; for example, x = -2.125,
        ' -4.25 and -6.375. Each gets a full-height marking and two pleat-centre lines PW/2 on
        ' either side.
        p1.X = -(LegLength * 0.25)
        p1.Y = udtSetting.Length - udtMeas.BodyLength / 3
        dpP0.X = p1.X
        dpP0.Y = 0
        DrawMarkings(p1, dpP0)

        dpP0.X = p1.X + PW / 2
        dpP0.Y = p1.Y
        dpP1.X = p1.X + PW / 2
        dpP1.Y = 0
        DrawPleatCenter(dpP0, dpP1)
        dpP0.X = p1.X - PW / 2
        dpP0.Y = p1.Y
        dpP1.X = p1.X - PW / 2
        dpP1.Y = 0
        DrawPleatCenter(dpP0, dpP1)

        p2.X = -(LegLength * 0.5)
        p2.Y = udtSetting.Length - udtMeas.BodyLength / 3
        dpP0.X = p2.X
        dpP0.Y = 0
        DrawMarkings(p2, dpP0)

        dpP0.X = p2.X + PW / 2
        dpP0.Y = p2.Y
        dpP1.X = p2.X + PW / 2
        dpP1.Y = 0
        DrawPleatCenter(dpP0, dpP1)
        dpP0.X = p2.X - PW / 2
        dpP0.Y = p2.Y
        dpP1.X = p2.X - PW / 2
        dpP1.Y = 0
        DrawPleatCenter(dpP0, dpP1)

        p3.X = -(LegLength * 0.75)
        p3.Y = udtSetting.Length - udtMeas.BodyLength / 3
        dpP0.X = p3.X
        dpP0.Y = 0
        DrawMarkings(p3, dpP0)

        dpP0.X = p3.X + PW / 2
        dpP0.Y = p3.Y
        dpP1.X = p3.X + PW / 2
        dpP1.Y = 0
        DrawPleatCenter(dpP0, dpP1)
        dpP0.X = p3.X - PW / 2
        dpP0.Y = p3.Y
        dpP1.X = p3.X - PW / 2
        dpP1.Y = 0
        DrawPleatCenter(dpP0, dpP1)

        ' Far side and bottom edge close the panel.
        dpP0.X = -(udtMeas.BodyCir + 1) * 2 / 4
        dpP0.Y = udtSetting.Length - udtMeas.BodyLength / 3
        dpP1.X = -(udtMeas.BodyCir + 1) * 2 / 4
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        CircleMarking(dpP0)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -(udtMeas.BodyCir + 1) * 2 / 4
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = -3
        dpP0.Y = (udtSetting.Length - udtMeas.BodyLength / 3) / 2
        gsPieceName = "Pleated Skirt"
        DrawStyleText(dpP0, 100)

        'tummy band
        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, modLayerConstants.colUCFront)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 2
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 2
        dpP1.X = udtMeas.BodyCir / 2 + 2
        dpP1.Y = 2
        AddLineBP(dpP0, dpP1)
        dpP0.X = udtMeas.BodyCir / 2 + 2
        dpP0.Y = 2 + udtSetting.SeamAll
        dpP1.X = udtMeas.BodyCir / 2 + 2
        dpP1.Y = -udtSetting.SeamAll
        DrawCF(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetMirrorLineXData(glEHandle0)
        dpP0.X = udtMeas.BodyCir / 2 + 2 - 0.25
        dpP0.Y = 0.25
        DrawFoldlineText(101, dpP0, 90)
        dpP0.X = udtMeas.BodyCir / 2 + 2
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        ' LegLength is reused after the pleats are placed, now a quarter of the eased
        ' circumference, for example 4.25. Locate gets it as a distance along the bottom edge from
        ' the fold end and returns P0.
        LegLength = (udtMeas.BodyCir + 1) * 2 / 4 / 2
        Locate(dpP0, dpP1, LegLength, P0)
        CircleMarking(P0)
        CircleMarking(dpP0)
        dpP0.X = 2
        dpP0.Y = 1
        gsPieceName = "Tummy Band"
        DrawText(dpP0, 101)
        ' add seams to all pieces
        If udtSetting.SeamAll > 0 Then AddSeams(100, modLayerConstants.colUFront, False)
        If udtSetting.SeamAll > 0 Then AddSeams(101, modLayerConstants.colUCFront, False)
        ' Only the band is moved, by (-5, -5).
        dpP0.X = -5
        dpP0.Y = -5
        SeparatePieces(101, dpP0)
    End Sub

End Module
