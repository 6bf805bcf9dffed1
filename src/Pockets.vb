''' <summary>
''' Generates flat pattern pieces for a range of pocket styles, plus a flap, from the pocket width
''' and height in udtSetting. Each public Sub selects a layer and colour and builds its outline by
''' placing points into the shared Point2d fields. It passes them to AddLineBP, AddArcBP,
''' DrawMarkings and DrawArcMarkings, then hands the same layer number to AddSeams, DrawText and,
''' for multi-piece styles, SeparatePieces. X runs across the width from 0, and Y runs from 0 at the
''' top edge to about PocketHeight, often PocketHeight + 1, at the bottom. The Subs share only these
''' scratch points and the global gsPieceName, so none depends on another having run first.
''' </summary>
Module Pockets
    ''' <summary>
    ''' Scratch points reused by every Sub. Each step overwrites the X and Y it needs just before
    ''' the call that consumes them, so one call's values are not meant to feed the next.
    ''' </summary>
    Dim dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d
    ''' <summary>
    ''' In PouchPocket, P0 and P1 receive the two lower side ends computed by LinePt. Nothing else
    ''' in this module assigns them.
    ''' </summary>
    Dim P0 As Point2d, P1 As Point2d, P2 As Point2d
#Region "PocketCalculations"
    ''' <summary>
    ''' Builds the outline from a short left edge, a three-point arc from the bottom-right corner
    ''' back to that edge, a full-height right edge and the top edge. For example, with PocketHeight
    ''' 9 the left edge stops at Y 6.03 while the right edge runs to Y 10.
    ''' </summary>
    Public Sub CrossoverPocket()
        gActiveCAD.SetLayer(-1, 150)
        gActiveCAD.SetColor(-1, colPocket1)
        '***Left Side Line
        dpP0.X = 0
        ' The left edge covers only 67% of the height, leaving the lower-left region to be closed
        ' by the arc below.
        dpP0.Y = udtSetting.PocketHeight * 0.67
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        '***Bottom Arc
        dpP0.X = udtSetting.PocketWidth
        ' The arc starts at the bottom-right corner (PocketWidth, PocketHeight + 1). Its other two
        ' points sit at the left edge's lower end and 0.25 to the right of it at the same Y, so
        ' the curve meets the short left edge.
        dpP0.Y = udtSetting.PocketHeight + 1
        dpP1.X = 0.25
        dpP1.Y = udtSetting.PocketHeight * 0.67
        dpP2.X = 0
        dpP2.Y = udtSetting.PocketHeight * 0.67
        Call AddArcBP(dpP0, dpP1, dpP2)
        '***Right Side Line
        dpP0.X = udtSetting.PocketWidth
        dpP0.Y = 0
        dpP1.X = udtSetting.PocketWidth
        dpP1.Y = udtSetting.PocketHeight + 1
        Call AddLineBP(dpP0, dpP1)
        '***Top Line
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtSetting.PocketWidth
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        '***Left & Right Markings
        dpP0.X = 0
        ' Corner marking points lie on the left edge at 0.75 and 0.625 below the top and on the
        ' top edge 0.75 in from the corner.
        dpP0.Y = 0.75
        dpP1.X = 0
        dpP1.Y = 0.625
        dpP2.X = 0.75
        dpP2.Y = 0
        Call DrawArcMarkings(dpP0, dpP1, dpP2)
        dpP0.X = udtSetting.PocketWidth
        dpP0.Y = 0.75
        dpP1.X = udtSetting.PocketWidth
        dpP1.Y = 0.625
        dpP2.X = udtSetting.PocketWidth - 0.75
        dpP2.Y = 0
        ' Arguments go in reverse order on the right side, so in both corner calls the first point
        ' is the one with the smaller X.
        Call DrawArcMarkings(dpP2, dpP1, dpP0)
        '***Seams
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(150, colPocket1, False)
        End If
        '***Name 
        dpP0.X = udtSetting.PocketWidth / 2
        dpP0.Y = udtSetting.PocketHeight / 2
        ' DrawText receives only a position and a layer, so the label comes through the global
        ' gsPieceName, which must be set before the call.
        gsPieceName = "Crossover Pocket"
        Call DrawText(dpP0, 150)
    End Sub
    ''' <summary>
    ''' Plain rectangle PocketWidth wide and PocketHeight + 1 tall, with top-corner arc markings
    ''' like CrossoverPocket.
    ''' </summary>
    Public Sub PatchPocket()
        gActiveCAD.SetLayer(-1, 150)
        gActiveCAD.SetColor(-1, colPocket1)
        '***Left Side Line
        dpP0.X = 0
        dpP0.Y = udtSetting.PocketHeight + 1
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        '***Bottom Line
        dpP0.X = udtSetting.PocketWidth
        dpP0.Y = udtSetting.PocketHeight + 1
        dpP1.X = 0
        dpP1.Y = udtSetting.PocketHeight + 1
        Call AddLineBP(dpP0, dpP1)
        '***Right Side Line
        dpP0.X = udtSetting.PocketWidth
        dpP0.Y = 0
        dpP1.X = udtSetting.PocketWidth
        dpP1.Y = udtSetting.PocketHeight + 1
        Call AddLineBP(dpP0, dpP1)
        '***Top Line
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtSetting.PocketWidth
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        '***Bottom Markings
        dpP0.X = udtSetting.PocketWidth
        dpP0.Y = udtSetting.PocketHeight
        dpP1.X = 0
        dpP1.Y = udtSetting.PocketHeight
        Call DrawMarkings(dpP0, dpP1)
        '***Left & Right Markings
        dpP0.X = 0
        dpP0.Y = 0.75
        dpP1.X = 0
        dpP1.Y = 0.625
        dpP2.X = 0.75
        dpP2.Y = 0
        Call DrawArcMarkings(dpP0, dpP1, dpP2)
        dpP0.X = udtSetting.PocketWidth
        dpP0.Y = 0.75
        dpP1.X = udtSetting.PocketWidth
        dpP1.Y = 0.625
        dpP2.X = udtSetting.PocketWidth - 0.75
        dpP2.Y = 0
        Call DrawArcMarkings(dpP2, dpP1, dpP0)
        '***Seams
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(150, colPocket1, False)
        End If
        '***Name 
        dpP0.X = udtSetting.PocketWidth / 2
        dpP0.Y = udtSetting.PocketHeight / 2
        gsPieceName = "Patch Pocket"
        Call DrawText(dpP0, 150)
    End Sub
    ''' <summary>
    ''' Pocket body of PocketWidth by PocketHeight + 1 with side panels of width a added on both
    ''' sides below Y 0, and a top panel of height a above it. Solid lines form the notched outline
    ''' and markings trace the original rectangle.
    ''' </summary>
    Public Sub BoxPocket()
        Dim a As Double

        gActiveCAD.SetLayer(-1, 150)
        gActiveCAD.SetColor(-1, colPocket1)
        ' Panel depth used on the left, right and top. For example, with PocketWidth 6 the outline
        ' spans X from -1.5 to 7.5 below Y 0, but only 0 to 6 between Y -1.5 and 0.
        a = 1.5
        '***Left Side Line
        dpP0.X = -a
        dpP0.Y = udtSetting.PocketHeight + 1
        dpP1.X = -a
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        '***Left Side Markings
        dpP0.X = 0
        dpP0.Y = udtSetting.PocketHeight + 1
        dpP1.X = 0
        dpP1.Y = 0
        ' Markings along X = 0 and X = PocketWidth separate the side panels from the body.
        Call DrawMarkings(dpP0, dpP1)
        '***Top Left Corner
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = -a
        Call AddLineBP(dpP0, dpP1)
        ' Bottom edge spans the widened piece, from -a to PocketWidth + a.
        dpP0.X = udtSetting.PocketWidth + a
        dpP0.Y = udtSetting.PocketHeight + 1
        dpP1.X = -a
        dpP1.Y = udtSetting.PocketHeight + 1
        Call AddLineBP(dpP0, dpP1)
        '***Right Side Line
        dpP0.X = udtSetting.PocketWidth + a
        dpP0.Y = 0
        dpP1.X = udtSetting.PocketWidth + a
        dpP1.Y = udtSetting.PocketHeight + 1
        Call AddLineBP(dpP0, dpP1)
        '***Right Side Marking
        dpP0.X = udtSetting.PocketWidth
        dpP0.Y = 0
        dpP1.X = udtSetting.PocketWidth
        dpP1.Y = udtSetting.PocketHeight + 1
        Call DrawMarkings(dpP0, dpP1)
        '***Top Right Corner
        dpP0.X = udtSetting.PocketWidth
        dpP0.Y = 0
        dpP1.X = udtSetting.PocketWidth
        dpP1.Y = -a
        Call AddLineBP(dpP0, dpP1)
        '***Top Marking
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtSetting.PocketWidth
        dpP1.Y = 0
        Call DrawMarkings(dpP0, dpP1)
        '***Top Left & Top Right Lines
        dpP0.X = -a
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = udtSetting.PocketWidth
        dpP0.Y = 0
        dpP1.X = udtSetting.PocketWidth + a
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        '***Top Line
        dpP0.X = 0
        ' Top panel edge at Y = -a covers only the body width.
        dpP0.Y = -a
        dpP1.X = udtSetting.PocketWidth
        dpP1.Y = -a
        Call AddLineBP(dpP0, dpP1)
        '***Bottom Line
        dpP0.X = udtSetting.PocketWidth + a
        dpP0.Y = udtSetting.PocketHeight
        dpP1.X = -a
        dpP1.Y = udtSetting.PocketHeight
        Call DrawMarkings(dpP0, dpP1)
        '***Seams
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(150, colPocket1, False)
        End If
        '***Name 
        dpP0.X = udtSetting.PocketWidth / 2
        dpP0.Y = udtSetting.PocketHeight / 2
        gsPieceName = "Box Pocket"
        Call DrawText(dpP0, 150)
    End Sub
    ''' <summary>
    ''' Rectangle widened by 1.5, with three groups of three marking lines running the full height.
    ''' </summary>
    Public Sub PleatedPocket()
        Dim a As Short
        Dim b, d As Double

        gActiveCAD.SetLayer(-1, 150)
        gActiveCAD.SetColor(-1, colPocket1)
        '***Left Side Line
        dpP0.X = 0
        dpP0.Y = udtSetting.PocketHeight + 1
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        '***Bottom Line & Markings
        dpP0.X = 0
        dpP0.Y = udtSetting.PocketHeight + 1
        dpP1.X = udtSetting.PocketWidth + 1.5
        dpP1.Y = udtSetting.PocketHeight + 1
        Call AddLineBP(dpP0, dpP1)
        ' The widened width is divided into four equal parts, and groups sit at the three inner
        ' division points. For example, PocketWidth 8.5 gives a width of 10 and d = 2.5, so group
        ' centres fall at 2.5, 5 and 7.5.
        d = (udtSetting.PocketWidth + 1.5) / 4
        b = d
        For a = 1 To 3
            dpP0.X = b
            dpP0.Y = udtSetting.PocketHeight + 1
            dpP1.X = b
            dpP1.Y = 0
            Call DrawMarkings(dpP0, dpP1)
            dpP0.X = b - 0.25
            dpP0.Y = udtSetting.PocketHeight + 1
            dpP1.X = b - 0.25
            dpP1.Y = 0
            Call DrawMarkings(dpP0, dpP1)
            dpP0.X = b + 0.25
            dpP0.Y = udtSetting.PocketHeight + 1
            dpP1.X = b + 0.25
            dpP1.Y = 0
            Call DrawMarkings(dpP0, dpP1)
            b = b + d
        Next
        '***Right Side Line
        dpP0.X = udtSetting.PocketWidth + 1.5
        dpP0.Y = 0
        dpP1.X = udtSetting.PocketWidth + 1.5
        dpP1.Y = udtSetting.PocketHeight + 1
        Call AddLineBP(dpP0, dpP1)
        '***Top Line
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtSetting.PocketWidth + 1.5
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        '***Bottom Markings
        dpP0.X = udtSetting.PocketWidth + 1.5
        dpP0.Y = udtSetting.PocketHeight
        dpP1.X = 0
        dpP1.Y = udtSetting.PocketHeight
        Call DrawMarkings(dpP0, dpP1)
        '***Top Line
        dpP0.X = 0
        dpP0.Y = udtSetting.PocketHeight + 1
        dpP1.X = udtSetting.PocketWidth + 1.5
        dpP1.Y = udtSetting.PocketHeight + 1
        Call AddLineBP(dpP0, dpP1)
        '***Name 
        dpP0.X = udtSetting.PocketWidth / 2
        dpP0.Y = udtSetting.PocketHeight / 2
        gsPieceName = "Pleated Pocket"
        Call DrawText(dpP0, 150)
        '***Seams
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(150, colPocket1, False)
        End If
    End Sub
    ''' <summary>
    ''' Rectangle PocketWidth by PocketHeight + 1 whose top edge is replaced by two lines meeting at
    ''' a point one unit above Y 0 at the centre.
    ''' </summary>
    Public Sub ChevronPocket()
        gActiveCAD.SetLayer(-1, 150)
        gActiveCAD.SetColor(-1, colPocket1)
        '***Left Side Line
        dpP0.X = 0
        dpP0.Y = udtSetting.PocketHeight + 1
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        '***Bottom Line
        dpP0.X = udtSetting.PocketWidth
        dpP0.Y = udtSetting.PocketHeight + 1
        dpP1.X = 0
        dpP1.Y = udtSetting.PocketHeight + 1
        Call AddLineBP(dpP0, dpP1)
        '***Right Side Line
        dpP0.X = udtSetting.PocketWidth
        dpP0.Y = 0
        dpP1.X = udtSetting.PocketWidth
        dpP1.Y = udtSetting.PocketHeight + 1
        Call AddLineBP(dpP0, dpP1)
        '***Top Left & Right Lines
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtSetting.PocketWidth / 2
        dpP1.Y = -1
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = udtSetting.PocketWidth / 2
        dpP0.Y = -1
        dpP1.X = udtSetting.PocketWidth
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        '***Bottom Markings
        dpP0.X = udtSetting.PocketWidth
        dpP0.Y = udtSetting.PocketHeight
        dpP1.X = 0
        dpP1.Y = udtSetting.PocketHeight
        Call DrawMarkings(dpP0, dpP1)
        '***Seams
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(150, colPocket1, False)
        End If
        '***Name 
        dpP0.X = udtSetting.PocketWidth / 2
        dpP0.Y = udtSetting.PocketHeight / 2
        gsPieceName = "Chevron Pocket"
        Call DrawText(dpP0, 150)
    End Sub
    ''' <summary>
    ''' Rectangle widened by 2 with a centre marking flanked by two solid lines one unit away on
    ''' each side.
    ''' </summary>
    Public Sub BellowsPocket()
        gActiveCAD.SetLayer(-1, 150)
        gActiveCAD.SetColor(-1, colPocket1)
        '***Left Side Line
        dpP0.X = 0
        dpP0.Y = udtSetting.PocketHeight + 1
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        '***Bottom Line
        dpP0.X = udtSetting.PocketWidth + 2
        dpP0.Y = udtSetting.PocketHeight + 1
        dpP1.X = 0
        dpP1.Y = udtSetting.PocketHeight + 1
        Call AddLineBP(dpP0, dpP1)
        '***Right Side Line
        dpP0.X = udtSetting.PocketWidth + 2
        dpP0.Y = 0
        dpP1.X = udtSetting.PocketWidth + 2
        dpP1.Y = udtSetting.PocketHeight + 1
        Call AddLineBP(dpP0, dpP1)
        '***Top Left & Right Lines
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtSetting.PocketWidth + 2
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        '***Bottom Markings
        dpP0.X = udtSetting.PocketWidth + 2
        dpP0.Y = udtSetting.PocketHeight
        dpP1.X = 0
        dpP1.Y = udtSetting.PocketHeight
        Call DrawMarkings(dpP0, dpP1)
        '***Bottom Markings
        dpP0.X = ((udtSetting.PocketWidth + 2) / 2) + 1
        dpP0.Y = 0
        dpP1.X = ((udtSetting.PocketWidth + 2) / 2) + 1
        dpP1.Y = udtSetting.PocketHeight + 1
        Call AddLineBP(dpP0, dpP1)
        '***Bottom Markings
        dpP0.X = ((udtSetting.PocketWidth + 2) / 2) - 1
        dpP0.Y = 0
        dpP1.X = ((udtSetting.PocketWidth + 2) / 2) - 1
        dpP1.Y = udtSetting.PocketHeight + 1
        Call AddLineBP(dpP0, dpP1)
        '***Bottom Markings
        dpP0.X = ((udtSetting.PocketWidth + 2) / 2)
        dpP0.Y = 0
        dpP1.X = ((udtSetting.PocketWidth + 2) / 2)
        dpP1.Y = udtSetting.PocketHeight + 1
        Call DrawMarkings(dpP0, dpP1)
        '***Name 
        dpP0.X = udtSetting.PocketWidth / 2
        dpP0.Y = udtSetting.PocketHeight / 2
        gsPieceName = "Bellows Pocket"
        Call DrawText(dpP0, 150)
        '***Seams
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(150, colPocket1, False)
        End If
    End Sub
    ''' <summary>
    ''' Main piece has tapered sides and an arc bottom on layer 150. A separate band one unit tall
    ''' on layer 151 is then drawn, labelled and handed to SeparatePieces.
    ''' </summary>
    Public Sub PouchPocket()
        gActiveCAD.SetLayer(-1, 150)
        gActiveCAD.SetColor(-1, colPocket1)
        '***Left Side Line
        dpP0.X = 0
        dpP0.Y = udtSetting.PocketHeight - 1
        dpP1.X = 0
        dpP1.Y = 0
        ' LinePt gets the top-left corner, the point PocketHeight - 1 below it, a length of
        ' PocketHeight - 1 and a 20-degree angle, and writes into P0. P0 then serves as the lower
        ' end of the left side.
        Call LinePt(dpP1, dpP0, udtSetting.PocketHeight - 1, DEG2RAD(20), P0)
        Call AddLineBP(P0, dpP1)
        '***Right Side Line
        dpP0.X = udtSetting.PocketWidth
        dpP0.Y = udtSetting.PocketHeight - 1
        dpP1.X = udtSetting.PocketWidth
        dpP1.Y = 0
        ' The right side repeats the left with the angle negated (-20 degrees), giving the
        ' mirrored end point P1.
        Call LinePt(dpP1, dpP0, udtSetting.PocketHeight - 1, DEG2RAD(-20), P1)
        Call AddLineBP(P1, dpP1)
        '***Bottom Arc 
        dpP1.X = udtSetting.PocketWidth / 2
        dpP1.Y = P0.Y + 0.25
        Call AddArcBP(P0, dpP1, P1)
        '***Top Line
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtSetting.PocketWidth
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        '*************************************************************
        '***Upper Pocket Band
        gActiveCAD.SetLayer(-1, 151)
        gActiveCAD.SetColor(-1, colPocket2)
        '***Left Side 
        dpP0.X = 0
        dpP0.Y = 1
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        '***Left Side 
        dpP0.X = 0
        dpP0.Y = 1
        dpP1.X = udtSetting.PocketWidth
        dpP1.Y = 1
        Call AddLineBP(dpP0, dpP1)
        '***Left Side 
        dpP0.X = udtSetting.PocketWidth
        dpP0.Y = 1
        dpP1.X = udtSetting.PocketWidth
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        '***Left Side 
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtSetting.PocketWidth
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        '***Seams
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(150, colPocket1, False)
        End If
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(151, colPocket2, False)
        End If
        '***Name Main Piece
        dpP0.X = udtSetting.PocketWidth / 2
        dpP0.Y = udtSetting.PocketHeight / 2
        gsPieceName = "Pouch Pocket"
        Call DrawText(dpP0, 150)
        '***Name 
        dpP0.X = udtSetting.PocketWidth / 2
        ' Band label sits at Y 0.5, halfway through the band's one-unit height.
        dpP0.Y = 0.5
        gsPieceName = "Pouch Pocket Band"
        Call DrawText(dpP0, 151)
        '***Separate Pieces
        dpP0.X = 0
        dpP0.Y = udtSetting.PocketHeight + 1
        Call SeparatePieces(151, dpP0)
    End Sub
    ''' <summary>
    ''' Outline made entirely of four three-point arcs, mirrored about X = PocketWidth / 2. An outer
    ''' pair meets at the top centre (PocketWidth / 2, 0), and an inner pair meets one unit above
    ''' the bottom at (PocketWidth / 2, PocketHeight - 1).
    ''' </summary>
    Public Sub TulipPocket()
        gActiveCAD.SetLayer(-1, 150)
        gActiveCAD.SetColor(-1, colPocket1)
        '***Bottom Line Left
        dpP0.X = 0
        dpP0.Y = udtSetting.PocketHeight
        dpP1.X = 0
        dpP1.Y = udtSetting.PocketHeight - 1
        dpP2.X = udtSetting.PocketWidth / 2
        dpP2.Y = 0
        Call AddArcBP(dpP0, dpP1, dpP2)
        '***Bottom Line Left
        dpP0.X = 0
        ' Inner left arc runs from the same bottom-left corner, using a point 0.25 along the
        ' bottom, to the inner meeting point.
        dpP0.Y = udtSetting.PocketHeight
        dpP1.X = 0.25
        dpP1.Y = udtSetting.PocketHeight
        dpP2.X = udtSetting.PocketWidth / 2
        dpP2.Y = udtSetting.PocketHeight - 1
        Call AddArcBP(dpP0, dpP1, dpP2)
        '***Bottom Line Left
        dpP0.X = udtSetting.PocketWidth
        dpP0.Y = udtSetting.PocketHeight
        dpP1.X = udtSetting.PocketWidth - 0.25
        dpP1.Y = udtSetting.PocketHeight
        dpP2.X = udtSetting.PocketWidth / 2
        dpP2.Y = udtSetting.PocketHeight - 1
        Call AddArcBP(dpP0, dpP1, dpP2)
        '***Bottom Line Left
        dpP0.X = udtSetting.PocketWidth
        dpP0.Y = udtSetting.PocketHeight
        dpP1.X = udtSetting.PocketWidth
        dpP1.Y = udtSetting.PocketHeight - 1
        dpP2.X = udtSetting.PocketWidth / 2
        dpP2.Y = 0
        Call AddArcBP(dpP0, dpP1, dpP2)
        '***Seams
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(150, colPocket1, False)
        End If
        '***Name 
        dpP0.X = udtSetting.PocketWidth / 2
        dpP0.Y = udtSetting.PocketHeight / 2
        gsPieceName = "Tulip Pocket"
        Call DrawText(dpP0, 150)
    End Sub
    ''' <summary>
    ''' Five-sided outline with the lower-left corner cut off diagonally. For example, PocketWidth 6
    ''' and PocketHeight 9 give a cut from (0, 3) down to (3, 9).
    ''' </summary>
    Public Sub SquareCargoPocket()
        gActiveCAD.SetLayer(-1, 150)
        gActiveCAD.SetColor(-1, colPocket1)
        '***Top Line
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtSetting.PocketWidth
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        '***Right Side Line
        dpP0.X = udtSetting.PocketWidth
        dpP0.Y = 0
        dpP1.X = udtSetting.PocketWidth
        dpP1.Y = udtSetting.PocketHeight
        Call AddLineBP(dpP0, dpP1)
        '***Bottom Line
        dpP0.X = udtSetting.PocketWidth
        ' Bottom edge covers only the right half, from PocketWidth to PocketWidth / 2, where the
        ' diagonal meets it.
        dpP0.Y = udtSetting.PocketHeight
        dpP1.X = udtSetting.PocketWidth / 2
        dpP1.Y = udtSetting.PocketHeight
        Call AddLineBP(dpP0, dpP1)
        '***Left Top Angle Line
        dpP0.X = 0
        ' Left edge stops at a third of the height, where the diagonal begins.
        dpP0.Y = udtSetting.PocketHeight / 3
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        '*** Angle Line
        dpP0.X = 0
        dpP0.Y = udtSetting.PocketHeight / 3
        dpP1.X = udtSetting.PocketWidth / 2
        dpP1.Y = udtSetting.PocketHeight
        Call AddLineBP(dpP0, dpP1)
        '***Seams
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(150, colPocket1, False)
        End If
        '***Name 
        dpP0.X = udtSetting.PocketWidth / 2
        dpP0.Y = udtSetting.PocketHeight / 2
        gsPieceName = "Square Cargo Pocket"
        Call DrawText(dpP0, 150)
    End Sub
    ''' <summary>
    ''' Two-element outline: a three-point arc and the straight edge joining its two ends at Y =
    ''' PocketHeight.
    ''' </summary>
    Public Sub RoundPocket()
        gActiveCAD.SetLayer(-1, 150)
        gActiveCAD.SetColor(-1, colPocket1)
        '*** Arc
        dpP0.X = 0
        dpP0.Y = udtSetting.PocketHeight
        dpP1.X = udtSetting.PocketWidth / 2
        dpP1.Y = 0
        dpP2.X = udtSetting.PocketWidth
        dpP2.Y = udtSetting.PocketHeight
        Call AddArcBP(dpP0, dpP1, dpP2)
        '***Top Line
        dpP0.X = udtSetting.PocketWidth
        dpP0.Y = udtSetting.PocketHeight
        dpP1.X = 0
        dpP1.Y = udtSetting.PocketHeight
        Call AddLineBP(dpP0, dpP1)
        '***Seams
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(150, colPocket1, False)
        End If
        '***Name 
        dpP0.X = udtSetting.PocketWidth / 2
        dpP0.Y = udtSetting.PocketHeight / 2
        gsPieceName = "Round Pocket"
        Call DrawText(dpP0, 150)
    End Sub
    ''' <summary>
    ''' Same geometry as CrossoverPocket, except a straight line replaces the arc from the
    ''' bottom-right corner to the short left edge.
    ''' </summary>
    Public Sub SlantPocket()
        gActiveCAD.SetLayer(-1, 150)
        gActiveCAD.SetColor(-1, colPocket1)
        '***Left Side Line
        dpP0.X = 0
        dpP0.Y = udtSetting.PocketHeight * 0.67
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        '***Bottom Line
        dpP0.X = udtSetting.PocketWidth
        ' Straight slant from (PocketWidth, PocketHeight + 1) to the left edge's lower end at 67%
        ' of the height.
        dpP0.Y = udtSetting.PocketHeight + 1
        dpP1.X = 0
        dpP1.Y = udtSetting.PocketHeight * 0.67
        Call AddLineBP(dpP0, dpP1)
        '***Right Side Line
        dpP0.X = udtSetting.PocketWidth
        dpP0.Y = 0
        dpP1.X = udtSetting.PocketWidth
        dpP1.Y = udtSetting.PocketHeight + 1
        Call AddLineBP(dpP0, dpP1)
        '***Top Line
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtSetting.PocketWidth
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        '***Left & Right Markings
        dpP0.X = 0
        dpP0.Y = 0.75
        dpP1.X = 0
        dpP1.Y = 0.625
        dpP2.X = 0.75
        dpP2.Y = 0
        Call DrawArcMarkings(dpP0, dpP1, dpP2)
        dpP0.X = udtSetting.PocketWidth
        dpP0.Y = 0.75
        dpP1.X = udtSetting.PocketWidth
        dpP1.Y = 0.625
        dpP2.X = udtSetting.PocketWidth - 0.75
        dpP2.Y = 0
        Call DrawArcMarkings(dpP2, dpP1, dpP0)
        '***Seams
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(150, colPocket1, False)
        End If
        '***Name 
        dpP0.X = udtSetting.PocketWidth / 2
        dpP0.Y = udtSetting.PocketHeight / 2
        gsPieceName = "Slant Pocket"
        Call DrawText(dpP0, 150)
    End Sub
    ''' <summary>
    ''' Built like PleatedPocket, but with six narrower groups of three marking lines.
    ''' </summary>
    Public Sub TuckedPocket()
        Dim a As Short
        Dim b, d As Double

        gActiveCAD.SetLayer(-1, 150)
        gActiveCAD.SetColor(-1, colPocket1)
        '***Left Side Line
        dpP0.X = 0
        dpP0.Y = udtSetting.PocketHeight + 1
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        '***Bottom Line & Markings
        dpP0.X = 0
        dpP0.Y = udtSetting.PocketHeight + 1
        dpP1.X = udtSetting.PocketWidth + 1.5
        dpP1.Y = udtSetting.PocketHeight + 1
        Call AddLineBP(dpP0, dpP1)
        ' The widened width is divided into seven parts, and groups sit at the six inner division
        ' points. For example, PocketWidth 5.5 gives a width of 7 and d = 1, so centres fall at X
        ' 1 through 6.
        d = (udtSetting.PocketWidth + 1.5) / 7
        b = d
        ' Each group marks its centre and 0.125 either side, so the group at 1 marks X 0.875, 1
        ' and 1.125.
        For a = 1 To 6
            dpP0.X = b
            dpP0.Y = udtSetting.PocketHeight + 1
            dpP1.X = b
            dpP1.Y = 0
            Call DrawMarkings(dpP0, dpP1)
            dpP0.X = b - 0.125
            dpP0.Y = udtSetting.PocketHeight + 1
            dpP1.X = b - 0.125
            dpP1.Y = 0
            Call DrawMarkings(dpP0, dpP1)
            dpP0.X = b + 0.125
            dpP0.Y = udtSetting.PocketHeight + 1
            dpP1.X = b + 0.125
            dpP1.Y = 0
            Call DrawMarkings(dpP0, dpP1)
            b = b + d
        Next
        '***Right Side Line
        dpP0.X = udtSetting.PocketWidth + 1.5
        dpP0.Y = 0
        dpP1.X = udtSetting.PocketWidth + 1.5
        dpP1.Y = udtSetting.PocketHeight + 1
        Call AddLineBP(dpP0, dpP1)
        '***Top Line
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtSetting.PocketWidth + 1.5
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        '***Bottom Markings
        dpP0.X = udtSetting.PocketWidth + 1.5
        dpP0.Y = udtSetting.PocketHeight
        dpP1.X = 0
        dpP1.Y = udtSetting.PocketHeight
        Call DrawMarkings(dpP0, dpP1)
        '***Top Line
        dpP0.X = 0
        dpP0.Y = udtSetting.PocketHeight + 1
        dpP1.X = udtSetting.PocketWidth + 1.5
        dpP1.Y = udtSetting.PocketHeight + 1
        Call AddLineBP(dpP0, dpP1)
        '***Name 
        dpP0.X = udtSetting.PocketWidth / 2
        dpP0.Y = udtSetting.PocketHeight / 2
        gsPieceName = "Tucked Pocket"
        Call DrawText(dpP0, 150)
        '***Seams
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(150, colPocket1, False)
        End If
    End Sub
    ''' <summary>
    ''' The pocket rectangle from (0, 0) to (PocketWidth, PocketHeight) is marked, not cut. The cut
    ''' outline adds a three-unit strip on the left, right and top, each with a zigzag edge where it
    ''' meets the rectangle's corners, and a bottom edge at PocketHeight + 1.
    ''' </summary>
    Public Sub AccordianPocket()
        gActiveCAD.SetLayer(-1, 150)
        gActiveCAD.SetColor(-1, colPocket1)

        '***Left Side Marking
        dpP0.X = 0
        dpP0.Y = udtSetting.PocketHeight
        dpP1.X = 0
        dpP1.Y = 0
        Call DrawMarkings(dpP0, dpP1)
        '***Right Side Marking
        dpP0.X = udtSetting.PocketWidth
        ' This marking follows the bottom of the rectangle at Y = PocketHeight, from PocketWidth
        ' to 0.
        dpP0.Y = udtSetting.PocketHeight
        dpP1.X = 0
        dpP1.Y = udtSetting.PocketHeight
        Call DrawMarkings(dpP0, dpP1)
        '***Right Side Marking
        dpP0.X = udtSetting.PocketWidth
        dpP0.Y = 0
        dpP1.X = udtSetting.PocketWidth
        dpP1.Y = udtSetting.PocketHeight
        Call DrawMarkings(dpP0, dpP1)
        '***Bottom Markings
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtSetting.PocketWidth
        dpP1.Y = 0
        Call DrawMarkings(dpP0, dpP1)
        '***Top Bottom Line 
        dpP0.X = -3
        dpP0.Y = udtSetting.PocketHeight + 1
        dpP1.X = udtSetting.PocketWidth + 3
        dpP1.Y = udtSetting.PocketHeight + 1
        Call AddLineBP(dpP0, dpP1)
        '***Top Left Line 
        dpP0.X = -3
        dpP0.Y = udtSetting.PocketHeight + 1
        dpP1.X = -3
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        '***Top Left Line 
        dpP0.X = 0
        dpP0.Y = udtSetting.PocketHeight
        dpP1.X = -3
        dpP1.Y = udtSetting.PocketHeight
        Call DrawMarkings(dpP0, dpP1)
        '***Top Letf Angle Strip
        dpP0.X = -3
        dpP0.Y = 0
        dpP1.X = -2.25
        dpP1.Y = 0.75
        Call AddLineBP(dpP0, dpP1)
        '***Top Letf Angle Strip
        dpP0.X = -2.25
        dpP0.Y = 0.75
        dpP1.X = -1.5
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        '***Top Letf Angle Strip
        dpP0.X = -1.5
        dpP0.Y = 0
        dpP1.X = -0.75
        dpP1.Y = 0.75
        Call AddLineBP(dpP0, dpP1)
        '***Top Letf Angle Strip
        dpP0.X = -0.75
        dpP0.Y = 0.75
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        '***Banner Top Right Line 
        dpP0.X = udtSetting.PocketWidth + 3
        dpP0.Y = udtSetting.PocketHeight + 1
        dpP1.X = udtSetting.PocketWidth + 3
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        '***Banner Top Right Line 
        dpP0.X = udtSetting.PocketWidth
        dpP0.Y = udtSetting.PocketHeight
        dpP1.X = udtSetting.PocketWidth + 3
        dpP1.Y = udtSetting.PocketHeight
        Call DrawMarkings(dpP0, dpP1)
        '***Top Right Angle Strip
        dpP0.X = udtSetting.PocketWidth + 3
        dpP0.Y = 0
        dpP1.X = udtSetting.PocketWidth + 2.25
        dpP1.Y = 0.75
        Call AddLineBP(dpP0, dpP1)
        '***Top Right Angle Strip
        dpP0.X = udtSetting.PocketWidth + 2.25
        dpP0.Y = 0.75
        dpP1.X = udtSetting.PocketWidth + 1.5
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        '***Top Right Angle Strip
        dpP0.X = udtSetting.PocketWidth + 1.5
        dpP0.Y = 0
        dpP1.X = udtSetting.PocketWidth + 0.75
        dpP1.Y = 0.75
        Call AddLineBP(dpP0, dpP1)
        '***Top Right Angle Strip
        dpP0.X = udtSetting.PocketWidth + 0.75
        dpP0.Y = 0.75
        dpP1.X = udtSetting.PocketWidth
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        '***Bottom Left Angle Line
        dpP0.X = udtSetting.PocketWidth
        dpP0.Y = -3
        dpP1.X = 0
        dpP1.Y = -3
        Call AddLineBP(dpP0, dpP1)
        '***Bottom Left Angle Line
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0.75
        dpP1.Y = -0.75
        Call AddLineBP(dpP0, dpP1)
        '***Bottom Left Angle Line
        dpP0.X = 0.75
        dpP0.Y = -0.75
        dpP1.X = 0
        dpP1.Y = -1.5
        Call AddLineBP(dpP0, dpP1)
        '***Bottom Left Angle Line
        dpP0.X = 0
        dpP0.Y = -1.5
        dpP1.X = 0.75
        dpP1.Y = -2.25
        Call AddLineBP(dpP0, dpP1)
        '***Bottom Left Angle Line
        dpP0.X = 0.75
        dpP0.Y = -2.25
        dpP1.X = 0
        dpP1.Y = -3
        Call AddLineBP(dpP0, dpP1)
        '***Bottom Right Angle Line
        dpP0.X = udtSetting.PocketWidth
        dpP0.Y = 0
        dpP1.X = udtSetting.PocketWidth - 0.75
        dpP1.Y = -0.75
        Call AddLineBP(dpP0, dpP1)
        '***Bottom Right Angle Line
        dpP0.X = udtSetting.PocketWidth - 0.75
        dpP0.Y = -0.75
        dpP1.X = udtSetting.PocketWidth
        dpP1.Y = -1.5
        Call AddLineBP(dpP0, dpP1)
        '***Bottom Right Angle Line
        dpP0.X = udtSetting.PocketWidth
        dpP0.Y = -1.5
        dpP1.X = udtSetting.PocketWidth - 0.75
        dpP1.Y = -2.25
        Call AddLineBP(dpP0, dpP1)
        '***Bottom Right Angle Line
        dpP0.X = udtSetting.PocketWidth - 0.75
        dpP0.Y = -2.25
        dpP1.X = udtSetting.PocketWidth
        dpP1.Y = -3
        Call AddLineBP(dpP0, dpP1)
        '***Seams
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(150, colPocket1, False)
        End If
        '***Name 
        dpP0.X = udtSetting.PocketWidth / 2
        dpP0.Y = udtSetting.PocketHeight / 2
        gsPieceName = "Accordian Pocket"
        Call DrawText(dpP0, 150)
    End Sub
    ''' <summary>
    ''' Two pieces. A bag on layer 147 is PocketWidth + 1 wide and twice PocketHeight tall, and a
    ''' welt strip on layer 151 is PocketWidth + 0.5 by 1.25. Both are labelled and handed to
    ''' SeparatePieces with their own points.
    ''' </summary>
    Public Sub WeltPocket()
        gActiveCAD.SetLayer(-1, 147)
        gActiveCAD.SetColor(-1, colLPocket)
        '***Left Line
        dpP0.X = 0
        ' Bag height is PocketHeight * 2. The marking at Y = PocketHeight below splits it into two
        ' equal halves.
        dpP0.Y = udtSetting.PocketHeight * 2
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        '***Bottom Line
        dpP0.X = udtSetting.PocketWidth + 1
        dpP0.Y = udtSetting.PocketHeight * 2
        dpP1.X = 0
        dpP1.Y = udtSetting.PocketHeight * 2
        Call AddLineBP(dpP0, dpP1)
        '***Right Line
        dpP0.X = udtSetting.PocketWidth + 1
        dpP0.Y = 0
        dpP1.X = udtSetting.PocketWidth + 1
        dpP1.Y = udtSetting.PocketHeight * 2
        Call AddLineBP(dpP0, dpP1)
        '***Top Line
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtSetting.PocketWidth + 1
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        '***Bottom Line
        dpP0.X = udtSetting.PocketWidth + 1
        dpP0.Y = udtSetting.PocketHeight
        dpP1.X = 0
        dpP1.Y = udtSetting.PocketHeight
        Call DrawMarkings(dpP0, dpP1)
        '***Left Topstitch
        dpP0.X = 0.5
        dpP0.Y = udtSetting.PocketHeight - 0.5
        dpP1.X = 0.5
        dpP1.Y = udtSetting.PocketHeight - 0.875
        Call DrawMarkings(dpP0, dpP1)
        '***Bottom Topstitch
        dpP0.X = 0.5
        dpP0.Y = udtSetting.PocketHeight - 0.5
        dpP1.X = udtSetting.PocketWidth + 0.5
        dpP1.Y = udtSetting.PocketHeight - 0.5
        Call DrawMarkings(dpP0, dpP1)
        '***Right Topstitch
        dpP0.X = udtSetting.PocketWidth + 0.5
        dpP0.Y = udtSetting.PocketHeight - 0.5
        dpP1.X = udtSetting.PocketWidth + 0.5
        dpP1.Y = udtSetting.PocketHeight - 0.875
        Call DrawMarkings(dpP0, dpP1)
        '***Top Topstitch
        dpP0.X = udtSetting.PocketWidth + 0.5
        dpP0.Y = udtSetting.PocketHeight - 0.875
        dpP1.X = 0.5
        dpP1.Y = udtSetting.PocketHeight - 0.875
        Call DrawMarkings(dpP0, dpP1)
        '***Welt
        gActiveCAD.SetLayer(-1, 151)
        gActiveCAD.SetColor(-1, colPocket2)
        '***Left Line
        dpP0.X = 0
        dpP0.Y = 1.25
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        '***Top Line
        dpP0.X = 0
        dpP0.Y = 1.25
        dpP1.X = udtSetting.PocketWidth + 0.5
        dpP1.Y = 1.25
        Call AddLineBP(dpP0, dpP1)
        '***Right Line
        dpP0.X = udtSetting.PocketWidth + 0.5
        dpP0.Y = 1.25
        dpP1.X = udtSetting.PocketWidth + 0.5
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        '***Bottom Line
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtSetting.PocketWidth + 0.5
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        '***Center Line
        dpP0.X = 0
        ' Centre marking at 0.625, half of the welt's 1.25 height.
        dpP0.Y = 0.625
        dpP1.X = udtSetting.PocketWidth + 0.5
        dpP1.Y = 0.625
        Call DrawMarkings(dpP0, dpP1)
        '***Welt Grainline
        dpP0.X = 1
        ' Start and end points are PocketWidth - 2 apart, which is the length handed to LinePt.
        ' dpP1 is also the last argument, the one that in PouchPocket receives LinePt's result,
        ' and is then used as DrawGrainline's end point.
        dpP0.Y = 0.25
        dpP1.X = udtSetting.PocketWidth - 1
        dpP1.Y = 0.25
        Call LinePt(dpP0, dpP1, udtSetting.PocketWidth - 2, DEG2RAD(45), dpP1)
        Call DrawGrainline(dpP0, dpP1)
        '***Seams
        If udtSetting.SeamAll > 0 Then
            ' The bag and welt get seams on their own layers and colours under the same SeamAll
            ' condition.
            Call AddSeams(147, colLPocket, False)
            Call AddSeams(151, colPocket2, False)
        End If
        '***Name Main Piece
        dpP0.X = udtSetting.PocketWidth / 2
        dpP0.Y = udtSetting.PocketHeight / 2
        gsPieceName = "Pocket Bag"
        Call DrawText(dpP0, 147)
        '***Name 
        dpP0.X = (udtSetting.PocketWidth / 2) + 0.25
        dpP0.Y = 0.75
        gsPieceName = "Pocket Welt"
        Call DrawText(dpP0, 151)
        '***Separate the Pieces
        dpP0.X = udtSetting.PocketWidth - 5
        dpP0.Y = 0
        Call SeparatePieces(147, dpP0)
        '***Separate the Pieces
        dpP0.X = 0
        dpP0.Y = -2
        Call SeparatePieces(151, dpP0)
    End Sub
    ''' <summary>
    ''' Flap on layer 166 is PocketWidth wide and a third of PocketHeight tall, with the same
    ''' pointed top as ChevronPocket peaking at (PocketWidth / 2, -1).
    ''' </summary>
    Public Sub UpperFlap()
        ' These local points shadow the module fields of the same names, so this Sub leaves the
        ' shared dpP0 and dpP1 untouched.
        Dim dpP0, dpP1 As Point2d
        Dim dAngle1 As Double

        '***Draw Upper Flap
        gActiveCAD.SetLayer(-1, 166)
        gActiveCAD.SetColor(-1, colFlap1)
        dAngle1 = gdRAngle * -1
        '***Top Left Line
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtSetting.PocketWidth / 2
        dpP1.Y = -1
        Call AddLineBP(dpP0, dpP1)
        '***Top Right Line
        dpP0.X = udtSetting.PocketWidth / 2
        dpP0.Y = -1
        dpP1.X = udtSetting.PocketWidth
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        '***Right Line
        dpP0.X = udtSetting.PocketWidth
        dpP0.Y = 0
        dpP1.X = udtSetting.PocketWidth
        dpP1.Y = udtSetting.PocketHeight / 3
        Call AddLineBP(dpP0, dpP1)
        '***Bottom Line
        dpP0.X = udtSetting.PocketWidth
        dpP0.Y = udtSetting.PocketHeight / 3
        dpP1.X = 0
        dpP1.Y = udtSetting.PocketHeight / 3
        Call AddLineBP(dpP0, dpP1)
        '***Left Line
        dpP0.X = 0
        dpP0.Y = udtSetting.PocketHeight / 3
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        ' Only this piece passes True as AddSeams' third argument; every pocket layer passes
        ' False.
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(166, colFlap1, True)
        End If
        '***Name 
        dpP0.X = udtSetting.PocketWidth / 2
        ' Label sits one unit above the flap's bottom edge at PocketHeight / 3.
        dpP0.Y = (udtSetting.PocketHeight / 3) - 1
        gsPieceName = "Upper Flap"
        Call DrawText(dpP0, 166)
        '***Separate the Pieces
        dpP0.X = udtSetting.PocketWidth + 5
        dpP0.Y = udtSetting.PocketHeight + 5
        Call SeparatePieces(166, dpP0)
    End Sub
    ''' <summary>
    ''' Five-sided outline with a straight bottom at PocketHeight. Both sides flare one unit outward
    ''' to a point at 67% of the height, and a peak rises to (PocketWidth / 2, -1). For example,
    ''' PocketHeight 9 puts the flare points at Y 6.03.
    ''' </summary>
    Public Sub DiamondPocket()
        gActiveCAD.SetLayer(-1, 150)
        gActiveCAD.SetColor(-1, colPocket1)
        '***Right Side 
        dpP0.X = udtSetting.PocketWidth
        dpP0.Y = udtSetting.PocketHeight
        dpP1.X = 0
        dpP1.Y = udtSetting.PocketHeight
        Call AddLineBP(dpP0, dpP1)
        '***Bottom Line 
        dpP0.X = -1
        dpP0.Y = udtSetting.PocketHeight * 0.67
        dpP1.X = 0
        dpP1.Y = udtSetting.PocketHeight
        Call AddLineBP(dpP0, dpP1)
        '***Left Side 
        dpP0.X = udtSetting.PocketWidth
        dpP0.Y = udtSetting.PocketHeight
        dpP1.X = udtSetting.PocketWidth + 1
        dpP1.Y = udtSetting.PocketHeight * 0.67
        Call AddLineBP(dpP0, dpP1)
        '***Right Side 
        dpP0.X = -1
        dpP0.Y = udtSetting.PocketHeight * 0.67
        dpP1.X = udtSetting.PocketWidth / 2
        dpP1.Y = -1
        Call AddLineBP(dpP0, dpP1)
        '***Left Side 
        dpP0.X = udtSetting.PocketWidth / 2
        dpP0.Y = -1
        dpP1.X = udtSetting.PocketWidth + 1
        dpP1.Y = udtSetting.PocketHeight * 0.67
        Call AddLineBP(dpP0, dpP1)
        '***Seams
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(150, colPocket1, False)
        End If
        '***Name 
        dpP0.X = udtSetting.PocketWidth * 0.25
        dpP0.Y = udtSetting.PocketHeight * 0.75
        gsPieceName = "Dimaond Pocket"
        Call DrawText(dpP0, 150)
    End Sub
    ''' <summary>
    ''' Body outline whose sides widen by one unit from bottom to top. The top edge leaves a gap
    ''' between a quarter and three quarters of the width, which a V peaking one unit above the top
    ''' closes. For example, PocketWidth 8 gives a gap from X 2 to 6 and a peak at (4, -1).
    ''' </summary>
    Public Sub TabPocket()
        Dim a, b As Double

        '*** Bag
        gActiveCAD.SetLayer(-1, 150)
        gActiveCAD.SetColor(-1, colPocket1)
        ' a and b are PocketHeight and PocketWidth under short names for the coordinates below.
        a = udtSetting.PocketHeight
        b = udtSetting.PocketWidth
        '*** Inside Vertucal Seam
        dpP0.X = b
        dpP0.Y = a
        dpP1.X = 0
        dpP1.Y = a
        Call AddLineBP(dpP0, dpP1)
        '*** Outside Vertucal Seam
        dpP0.X = -1
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = a
        Call AddLineBP(dpP0, dpP1)
        '*** Paralel Seam
        dpP0.X = b
        dpP0.Y = a
        dpP1.X = b + 1
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        '*** Left Side Top
        dpP0.X = -1
        dpP0.Y = 0
        dpP1.X = b * 0.25
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        '*** Left Side Top
        dpP0.X = b * 0.75
        dpP0.Y = 0
        dpP1.X = b + 1
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        '*** Left Side Top
        dpP0.X = b / 2
        dpP0.Y = -1
        dpP1.X = b * 0.25
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        '*** Left Side Top
        dpP0.X = b / 2
        dpP0.Y = -1
        dpP1.X = b * 0.75
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        '***Seams
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(150, colPocket1, False)
        End If
        '***Name 
        dpP0.X = udtSetting.PocketWidth * 0.25
        dpP0.Y = udtSetting.PocketHeight * 0.75
        gsPieceName = "Tab Pocket"
        Call DrawText(dpP0, 150)
    End Sub
#End Region
End Module
