' Draws three pet clothing patterns into the active CAD drawing: paw protectors, a cummerbund and
' a petal cape. Each piece follows the same sequence: pick a layer and colour on gActiveCAD, build
' the outline from lines and three-point arcs, then add a grainline, notch markings and a name
' label. Seam allowance is added only when udtSetting.SeamAll is positive, and most pieces then
' have their layer passed to SeparatePieces with a placement point. All three routines share
' module-level points (dpP0, dpP1, dpP2, dpGrain0, dpGrain1, P10), the entity handle glEHandle0
' and gsPieceName, so each value must be set immediately before the call that uses it.
Option Strict Off
Option Explicit On

Partial Module PetClothing

    '
    'Puts the paw protectors on the drawing
    '
    Friend Sub PawProtectors()
        ' Two pieces are drawn from the same origin: the front on layer 100 at Width by Height,
        ' and the back on layer 104, which is 2 taller. Both share the same bottom curve, so they
        ' differ only in height. For Width 6 and Height 4, the front spans y 0 to 4 and the back
        ' spans y 0 to 6.
        Call gActiveCAD.SetLayer(-1, 100)
        Call gActiveCAD.SetColor(-1, colUFront)
        dpP0.x = 0
        dpP0.y = 0
        dpP1.x = 0
        dpP1.y = udtSetting.Height
        Call AddLineBP(dpP0, dpP1)
        ' gActiveCAD.Last stores the handle of the entity just added, the left edge, in glEHandle0
        ' so SetNumCopiesXData can tag that edge with a count of 3. It must run straight after
        ' AddLineBP, or a later entity would be tagged instead.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        Call SetNumCopiesXData(glEHandle0, 3)
        dpP1.x = 0
        dpP1.y = udtSetting.Height - 1
        ' Notch 1 below the top on the left edge; the matching notch on the right edge is placed
        ' after the grainline.
        Call XMarking(dpP1)

        dpP0.x = 0
        dpP0.y = udtSetting.Height
        dpP1.x = udtSetting.Width
        dpP1.y = udtSetting.Height
        Call AddLineBP(dpP0, dpP1)

        dpP0.x = udtSetting.Width
        dpP0.y = 0
        dpP1.x = udtSetting.Width
        dpP1.y = udtSetting.Height
        Call AddLineBP(dpP0, dpP1)

        ' The grainline runs up the centre of the width, inset 0.25 from the base and from the
        ' top.
        dpGrain0.x = udtSetting.Width / 2
        dpGrain0.y = 0.25
        dpGrain1.x = udtSetting.Width / 2
        dpGrain1.y = udtSetting.Height - 0.25
        Call DrawGrainline(dpGrain0, dpGrain1)

        dpP1.x = udtSetting.Width
        dpP1.y = udtSetting.Height - 1
        Call XMarking(dpP1)

        dpP0.x = 0
        dpP0.y = 0
        ' This three-point arc passes 2 below the base at the centre of the width. The back piece's
        ' arc at 105 passes through the centre as well.
        dpP1.x = udtSetting.Width / 2
        dpP1.y = -2
        dpP2.x = udtSetting.Width
        dpP2.y = 0
        Call AddArcBP(dpP0, dpP1, dpP2)

        dpP0.x = udtSetting.Width / 4
        dpP0.y = udtSetting.Height / 2
        gsPieceName = "Front Paw Protectors"
        ' gsPieceName is set just before each text call, which takes no name argument. The front
        ' label uses DrawStyleText, while the back uses DrawText.
        Call DrawStyleText(dpP0, 100)


        Call gActiveCAD.SetLayer(-1, 104)
        Call gActiveCAD.SetColor(-1, colUBack)

        dpP0.x = 0
        dpP0.y = 0
        dpP1.x = 0
        dpP1.y = udtSetting.Height + 2
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        Call SetNumCopiesXData(glEHandle0, 3)

        dpP1.x = 0
        dpP1.y = udtSetting.Height + 1
        ' The back notches sit at Height + 1, which is still 1 below the back piece's taller top
        ' edge.
        Call XMarking(dpP1)

        dpP0.x = 0
        dpP0.y = udtSetting.Height + 2
        dpP1.x = udtSetting.Width
        dpP1.y = udtSetting.Height + 2
        Call AddLineBP(dpP0, dpP1)

        dpP0.x = udtSetting.Width
        dpP0.y = 0
        dpP1.x = udtSetting.Width
        dpP1.y = udtSetting.Height + 2
        Call AddLineBP(dpP0, dpP1)


        dpP1.x = udtSetting.Width
        dpP1.y = udtSetting.Height + 1
        Call XMarking(dpP1)

        dpP0.x = 0
        dpP0.y = 0
        dpP1.x = udtSetting.Width / 2
        dpP1.y = -2
        dpP2.x = udtSetting.Width
        dpP2.y = 0
        Call AddArcBP(dpP0, dpP1, dpP2)


        dpGrain0.x = udtSetting.Width / 2
        dpGrain0.y = 0.25
        dpGrain1.x = udtSetting.Width / 2
        dpGrain1.y = udtSetting.Height + 2 - 0.25
        Call DrawGrainline(dpGrain0, dpGrain1)

        dpP0.x = udtSetting.Width / 4
        dpP0.y = udtSetting.Height / 2
        gsPieceName = "Back Paw Protectors"
        Call DrawText(dpP0, 104)


        ' Because the back was drawn over the front, SeparatePieces gets layer 104 with a point 3
        ' beyond the front's right edge; Width 6 gives x = 9. The front on layer 100 is not passed
        ' to SeparatePieces.
        dpP0.x = udtSetting.Width + 3
        dpP0.y = 0
        Call SeparatePieces(104, dpP0)

        ' Zero or negative SeamAll leaves both pieces without seam allowance.
        If (udtSetting.SeamAll > 0) Then
            Call AddSeams(100, colUFront, False)
            Call AddSeams(104, colUBack, False)
        End If
    End Sub
    '
    'Allows you to draw the cummerbund
    '
    Friend Sub Cummerbund()
        Dim Cols As Integer
        Dim i As Integer
        Dim FrontHeight As Double = 0
        Dim BackHeight As Double = 0
        Dim FrontWidth As Double
        Dim BackWidth As Double
        '
        Cols = udtSetting.Width
        ' Cols is an Integer, so the Width it came from counts as a whole number here. The pleated
        ' height 3 + (Cols - 1) + 2 * Cols reduces to 3 * Cols + 2, so Cols = 3 gives 11. Length
        ' is split 55/45: Length 20 gives BackHeight 11, making the pleated piece 5.5 wide, and
        ' FrontWidth 9, putting the side panel's point at x = 4.5.
        FrontHeight = 3 + (1 * (Cols - 1)) + (2 * Cols)
        BackHeight = udtSetting.Length * 0.55
        FrontWidth = udtSetting.Length * 0.45
        '
        'Cummerbund Front
        '
        Call gActiveCAD.SetLayer(-1, 100)
        Call gActiveCAD.SetColor(-1, colUFront)

        ' The centre-front line runs SeamAll past both the bottom and the top, so it still spans
        ' the seam allowance added later. SetMirrorLineXData then tags it through the handle from
        ' Last.
        dpP0.x = 0
        dpP0.y = -udtSetting.SeamAll
        dpP1.x = 0
        dpP1.y = FrontHeight + udtSetting.SeamAll
        Call DrawCF(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(glEHandle0)
        Call SetMirrorLineXData(glEHandle0)

        dpP0.x = 0
        dpP0.y = FrontHeight
        dpP1.x = BackHeight / 2
        dpP1.y = FrontHeight
        Call AddLineBP(dpP0, dpP1)

        ' Only the top edge of this piece gets a copy count, here 1.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        Call SetNumCopiesXData(glEHandle0, 1)

        dpP0.x = BackHeight / 2
        dpP0.y = FrontHeight
        dpP1.x = BackHeight / 2
        dpP1.y = 0
        Call AddLineBP(dpP0, dpP1)


        dpP0.x = 0
        dpP0.y = 0
        dpP1.x = BackHeight / 2
        dpP1.y = 0
        Call AddLineBP(dpP0, dpP1)

        'Folds and markings
        BackWidth = 0
        ' BackWidth is used here as a running y offset that steps by 3. Each pass draws a
        ' full-width fold line at 1.5 + 3i, with a small circle 0.5 in from the right edge and a
        ' label 0.125 above the line. Cols = 3 gives fold lines at 1.5, 4.5 and 7.5; Cols of zero
        ' or less draws none.
        For i = 0 To Cols - 1
            dpP0.x = 0
            dpP0.y = 1.5 + BackWidth
            dpP1.x = BackHeight / 2
            dpP1.y = dpP0.y
            Call AddLineBP(dpP0, dpP1)
            dpP2.x = (BackHeight / 2) - 0.5
            dpP2.y = dpP0.y
            Call SmallCircleMarking(dpP2)

            dpP0.x = BackHeight / 3
            dpP0.y = dpP1.y + 0.125
            gsPieceName = "Foldline"
            Call DrawSingleText(dpP0, 100)

            BackWidth = BackWidth + 3
        Next i

        BackWidth = 0
        ' The second pass puts a 0.5-long tick on the right edge at 3.5 + 3i, with a small circle
        ' at its inner end. For Cols = 3 the ticks fall at 3.5, 6.5 and 9.5, the last one 1.5
        ' below a FrontHeight of 11.
        For i = 0 To Cols - 1

            dpP0.x = BackHeight / 2
            dpP0.y = 3.5 + BackWidth
            dpP1.x = (BackHeight / 2) - 0.5
            dpP1.y = dpP0.y
            Call AddLineBP(dpP0, dpP1)
            dpP2.x = (BackHeight / 2) - 0.5
            dpP2.y = dpP0.y
            Call SmallCircleMarking(dpP2)

            BackWidth = BackWidth + 3
        Next i

        ' The grainline sits at a quarter of BackHeight, the middle of this piece's x extent,
        ' inset 0.5 from the top and the bottom.
        dpP0.x = BackHeight / 4
        dpP0.y = FrontHeight - 0.5
        dpP1.x = BackHeight / 4
        dpP1.y = 0.5
        Call DrawGrainline(dpP0, dpP1)

        dpP1.x = BackHeight / 2
        dpP1.y = 0.5
        ' A filled rectangle notch on the right edge, 0.5 above the base; the side panel gets one
        ' at the same height on its left edge.
        Call FilledRectangleMarking(dpP1)

        dpP0.x = 2
        dpP0.y = FrontHeight / 2
        gsPieceName = "Cummerbund Pleated Section"
        Call DrawStyleText(dpP0, 100)

        dpP0.x = 0.25
        dpP0.y = FrontHeight / 2
        Call DrawFoldlineText(100, dpP0, 0)
        dpP0.x = 0.25
        dpP0.y = FrontHeight / 3
        Call DrawCFText(100, dpP0)

        ' Seams for layer 100 are added before the drawing switches layers. This routine never
        ' passes layer 100 to SeparatePieces.
        If (udtSetting.SeamAll > 0) Then
            Call AddSeams(100, colUFront, False)
        End If
        '
        'Cummerbund Back
        '
        Call gActiveCAD.SetLayer(-1, 101)
        ' Side panel: a straight left edge from 0 to Width, plus two arcs from its corners that
        ' close on a 1.5-tall point edge at x = FrontWidth / 2, centred on Width / 2. Each arc
        ' starts with a 0.25 step along the base or top. Length 20 and Width 3 put the point edge
        ' at x = 4.5, from y 0.75 to 2.25.
        Call gActiveCAD.SetColor(-1, colUCFront)
        dpP0.x = FrontWidth / 2
        dpP0.y = (udtSetting.Width / 2) + 0.75
        dpP1.x = FrontWidth / 2
        dpP1.y = (udtSetting.Width / 2) - 0.75
        Call AddLineBP(dpP0, dpP1)
        dpP0.x = FrontWidth / 2
        dpP0.y = (udtSetting.Width / 2) - 0.75 + 0.5
        ' Notch 0.5 up from the bottom end of the point edge.
        Call XMarking(dpP0)

        dpP0.x = 0
        dpP0.y = 0
        dpP1.x = 0
        dpP1.y = udtSetting.Width
        Call AddLineBP(dpP0, dpP1)

        dpP1.x = 0
        dpP1.y = 0.5
        Call FilledRectangleMarking(dpP1)

        dpP0.x = 0
        dpP0.y = 0
        dpP1.x = 0.25
        dpP1.y = 0
        dpP2.x = FrontWidth / 2
        dpP2.y = (udtSetting.Width / 2) - 0.75
        Call AddArcBP(dpP0, dpP1, dpP2)

        dpP0.x = 0
        dpP0.y = udtSetting.Width
        dpP1.x = 0.25
        dpP1.y = udtSetting.Width
        dpP2.x = FrontWidth / 2
        dpP2.y = (udtSetting.Width / 2) + 0.75
        Call AddArcBP(dpP0, dpP1, dpP2)

        dpP0.x = 1
        dpP0.y = udtSetting.Width - 0.5
        dpP1.x = 1
        dpP1.y = 0.5
        Call DrawGrainline(dpP0, dpP1)

        If (udtSetting.SeamAll > 0) Then
            Call AddSeams(101, colUCFront, False)
        End If


        dpP0.x = 2
        dpP0.y = udtSetting.Width / 2
        gsPieceName = "Side Panel"
        Call DrawText(dpP0, 101)
        dpP0.x = (FrontWidth / 2) + 5
        dpP0.y = 0
        Call SeparatePieces(101, dpP0)


        '
        'Cummerbund Front Facing
        '
        Call gActiveCAD.SetLayer(-1, 102)
        ' The facing repeats the side panel's point edge and arcs, but its base and top run left
        ' to x = -BackHeight / 2, the pleated section's width. Its height is Width, not
        ' FrontHeight.
        Call gActiveCAD.SetColor(-1, colUSFront)
        dpP0.x = FrontWidth / 2
        dpP0.y = (udtSetting.Width / 2) + 0.75
        dpP1.x = FrontWidth / 2
        dpP1.y = (udtSetting.Width / 2) - 0.75
        Call AddLineBP(dpP0, dpP1)

        ' As on the pleated section, the fold line overshoots by SeamAll at both ends and is
        ' tagged as a mirror line.
        dpP0.x = -(BackHeight / 2)
        dpP0.y = -udtSetting.SeamAll
        dpP1.x = -(BackHeight / 2)
        dpP1.y = udtSetting.Width + udtSetting.SeamAll
        Call DrawCF(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(glEHandle0)
        Call SetMirrorLineXData(glEHandle0)

        dpP0.x = -(BackHeight / 2)
        dpP0.y = udtSetting.Width
        dpP1.x = 0
        dpP1.y = udtSetting.Width
        Call AddLineBP(dpP0, dpP1)

        dpP0.x = -(BackHeight / 2)
        dpP0.y = 0
        dpP1.x = 0
        dpP1.y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.x = 0
        dpP0.y = 0
        dpP1.x = 0.25
        dpP1.y = 0
        dpP2.x = FrontWidth / 2
        dpP2.y = (udtSetting.Width / 2) - 0.75
        Call AddArcBP(dpP0, dpP1, dpP2)

        dpP0.x = 0
        dpP0.y = udtSetting.Width
        dpP1.x = 0.25
        dpP1.y = udtSetting.Width
        dpP2.x = FrontWidth / 2
        dpP2.y = (udtSetting.Width / 2) + 0.75
        Call AddArcBP(dpP0, dpP1, dpP2)

        ' The grainline is 1 in from the fold; the label and fold text below are placed 3 and 0.25
        ' in from it.
        dpP0.x = -(BackHeight / 2 - 1)
        dpP0.y = udtSetting.Width - 0.5
        dpP1.x = -(BackHeight / 2 - 1)
        dpP1.y = 0.5
        Call DrawGrainline(dpP0, dpP1)

        If (udtSetting.SeamAll > 0) Then
            Call AddSeams(102, colUSFront, False)
        End If


        dpP0.x = -(BackHeight / 2 - 3)
        dpP0.y = udtSetting.Width / 2
        gsPieceName = "Cummerbund Facing"
        Call DrawText(dpP0, 102)

        dpP0.x = -(BackHeight / 2 - 0.25)
        dpP0.y = udtSetting.Width / 2
        Call DrawFoldlineText(102, dpP0, 0)

        dpP0.x = -(BackHeight / 2 - 0.25)
        dpP0.y = 0.5
        Call DrawCFText(102, dpP0)
        ' Each cummerbund layer gets its own placement point offset from FrontWidth / 2: the
        ' facing at y -8, the tab at 15 and the belt at 8.
        dpP0.x = (FrontWidth / 2) + 2
        dpP0.y = -8
        Call SeparatePieces(102, dpP0)

        '
        'Cummerbund Back Tabs
        '
        Call gActiveCAD.SetLayer(-1, 105)
        ' Tab: a fixed 4 by 3 rectangle that does not depend on the settings, apart from seams.
        ' Its left edge is tagged with SetDoNotCopyXData through the handle from Last, and each
        ' short end gets notches 0.5 in from the top and the bottom.
        Call gActiveCAD.SetColor(-1, colUSBack)

        dpP0.x = 0
        dpP0.y = 0
        dpP1.x = 0
        dpP1.y = 3
        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(glEHandle0)
        Call SetDoNotCopyXData(glEHandle0)

        dpP0.x = 0
        dpP0.y = 3
        dpP1.x = 4
        dpP1.y = 3
        Call AddLineBP(dpP0, dpP1)

        dpP0.x = 4
        dpP0.y = 3
        dpP1.x = 4
        dpP1.y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.x = 0
        dpP0.y = 0
        dpP1.x = 4
        dpP1.y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.x = 0.5
        dpP0.y = 1.5
        dpP1.x = 3.5
        dpP1.y = 1.5
        Call DrawGrainline(dpP0, dpP1)


        dpP0.x = 4
        dpP0.y = 2.5
        Call XMarking(dpP0)
        dpP0.x = 4
        dpP0.y = 0.5
        Call XMarking(dpP0)

        dpP0.x = 0
        dpP0.y = 2.5
        Call XMarking(dpP0)
        dpP0.x = 0
        dpP0.y = 0.5
        Call XMarking(dpP0)

        If (udtSetting.SeamAll > 0) Then
            Call AddSeams(105, colUSBack, False)
        End If
        dpP0.x = 1.5
        dpP0.y = 1.5
        gsPieceName = "Cummerbund Tab"
        Call DrawText(dpP0, 105)
        dpP0.x = (FrontWidth / 2) + 5
        dpP0.y = 15
        Call SeparatePieces(105, dpP0)
        '
        'Cummerbund Back Belt
        '
        Call gActiveCAD.SetLayer(-1, 104)
        ' Belt: built the same way as the tab, but 10 long and on layer 104 with the back colour.
        ' Its grainline is inset 2 from each end instead of 0.5.
        Call gActiveCAD.SetColor(-1, colUBack)

        dpP0.x = 0
        dpP0.y = 0
        dpP1.x = 0
        dpP1.y = 3
        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(glEHandle0)
        Call SetDoNotCopyXData(glEHandle0)

        dpP0.x = 0
        dpP0.y = 3
        dpP1.x = 10
        dpP1.y = 3
        Call AddLineBP(dpP0, dpP1)

        dpP0.x = 10
        dpP0.y = 3
        dpP1.x = 10
        dpP1.y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.x = 0
        dpP0.y = 0
        dpP1.x = 10
        dpP1.y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.x = 2
        dpP0.y = 1.5
        dpP1.x = 8
        dpP1.y = 1.5
        Call DrawGrainline(dpP0, dpP1)


        dpP0.x = 10
        dpP0.y = 2.5
        Call XMarking(dpP0)
        dpP0.x = 10
        dpP0.y = 0.5
        Call XMarking(dpP0)

        dpP0.x = 0
        dpP0.y = 2.5
        Call XMarking(dpP0)
        dpP0.x = 0
        dpP0.y = 0.5
        Call XMarking(dpP0)

        dpP0.x = 1.5
        dpP0.y = 1.5
        gsPieceName = "Cummerbund Belt"
        Call DrawText(dpP0, 104)

        If (udtSetting.SeamAll > 0) Then
            Call AddSeams(104, colUBack, False)
        End If
        dpP0.x = (FrontWidth / 2) + 5
        dpP0.y = 8
        Call SeparatePieces(104, dpP0)
    End Sub

    'Draws the Petal Cape pattern piece
    '
    Friend Sub PetalCape()
        ' The cape hangs below a top edge a quarter of the circumference long, with circle
        ' markings at both ends. Circum 16 gives a top edge from x 0 to 4.
        Call gActiveCAD.SetLayer(-1, 100)
        Call gActiveCAD.SetColor(-1, colUFront)

        dpP0.x = 0
        dpP0.y = 0
        dpP1.x = udtSetting.Circum * 0.25
        dpP1.y = 0
        Call AddLineBP(dpP0, dpP1)
        Call CircleMarking(dpP0)
        Call CircleMarking(dpP1)

        ' LocateMid leaves the top edge's midpoint in P10. Only its x is used, as the low point of
        ' the hem arc. The ties later overwrite P10, so the hem must be drawn before them.
        Call LocateMid(dpP0, dpP1, P10)
        ' The side arcs flare 4 outward from each top corner and end at y = -(Length - 4), with
        ' the middle point just 0.25 above that end. Length 12 and Circum 16 give ends at (-4, -8)
        ' and (8, -8).
        dpP0.x = 0
        dpP0.y = 0
        dpP1.x = -4
        dpP1.y = -(udtSetting.Length - 4.25)
        dpP2.x = -4
        dpP2.y = -(udtSetting.Length - 4)
        Call AddArcBP(dpP0, dpP1, dpP2)
        dpP0.x = (udtSetting.Circum * 0.25)
        dpP0.y = 0
        dpP1.x = (udtSetting.Circum * 0.25) + 4
        dpP1.y = -(udtSetting.Length - 4.25)
        dpP2.x = (udtSetting.Circum * 0.25) + 4
        dpP2.y = -(udtSetting.Length - 4)
        Call AddArcBP(dpP0, dpP1, dpP2)

        ' The hem arc joins the two side ends and drops to y = -Length below the top edge's
        ' midpoint, 4 lower than its ends: (2, -12) in the example.
        dpP0.x = -4
        dpP0.y = -(udtSetting.Length - 4)
        dpP1.x = P10.x
        dpP1.y = -(udtSetting.Length)
        dpP2.x = (udtSetting.Circum * 0.25) + 4
        dpP2.y = -(udtSetting.Length - 4)
        Call AddArcBP(dpP0, dpP1, dpP2)

        ' dpP0 and dpP2 still hold the hem endpoints here, so the rectangle markings land on the
        ' two lower corners.
        Call RectangleMarking(dpP0)
        Call RectangleMarking(dpP2)

        ' The grainline sits at an eighth of the circumference, the middle of the top edge, and
        ' runs from 2 below the top to 2 above -Length.
        dpP0.x = udtSetting.Circum * 0.125
        dpP0.y = -2
        dpP1.x = udtSetting.Circum * 0.125
        dpP1.y = -(udtSetting.Length - 2)
        Call DrawGrainline(dpP0, dpP1)


        dpP0.x = 0
        dpP0.y = -(udtSetting.Length / 2)
        gsPieceName = "Petal Cape"
        Call DrawStyleText(dpP0, 100)
        '
        'Ties
        Call gActiveCAD.SetLayer(-1, 143)
        ' Tie: a strip 3 tall and Circum / 2 + 15 long. Its right end is a fold line tagged as a
        ' mirror line that overshoots by SeamAll at the top and bottom. Circum 16 gives a strip 23
        ' long.
        Call gActiveCAD.SetColor(-1, colStraps)

        dpP0.x = 0
        dpP0.y = 3
        dpP1.x = 0
        dpP1.y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.x = 0
        dpP0.y = 3
        dpP1.x = (udtSetting.Circum * 0.5) + 15
        dpP1.y = 3
        Call AddLineBP(dpP0, dpP1)
        ' Locate gets the fold end, the left end and a distance of 1.5 times the quarter
        ' circumference; its result in P10 replaces the cape midpoint and gets a circle marking.
        ' Circum 16 gives a distance of 6. The bottom edge gets the same treatment below.
        Call Locate(dpP1, dpP0, (udtSetting.Circum * 0.25) * 1.5, P10)
        Call CircleMarking(P10)

        dpP0.x = (udtSetting.Circum * 0.5) + 15
        dpP0.y = 3 + udtSetting.SeamAll
        dpP1.x = (udtSetting.Circum * 0.5) + 15
        dpP1.y = -udtSetting.SeamAll
        Call DrawCF(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(glEHandle0)
        Call SetMirrorLineXData(glEHandle0)

        dpP0.x = (udtSetting.Circum * 0.5) + 15 - 0.25
        dpP0.y = 0.125
        Call DrawFoldlineText(143, dpP0, 90)

        dpP0.x = 0
        dpP0.y = 0
        dpP1.x = (udtSetting.Circum * 0.5) + 15
        dpP1.y = 0
        Call AddLineBP(dpP0, dpP1)

        Call Locate(dpP1, dpP0, (udtSetting.Circum * 0.25) * 1.5, P10)
        Call CircleMarking(P10)

        dpP0.x = 4
        dpP0.y = 0.75
        gsPieceName = "Petal Cape Tie"
        Call DrawText(dpP0, 143)

        If (udtSetting.SeamAll > 0) Then
            ' Both layers pass True as the last AddSeams argument, where the other pieces in this
            ' module pass False.
            Call AddSeams(100, colUFront, True)
        End If
        If (udtSetting.SeamAll > 0) Then
            Call AddSeams(143, colStraps, True)
        End If

        ' Only the tie layer is given a placement point, (-5, 4); the cape on layer 100 is not
        ' passed to SeparatePieces.
        dpP0.x = -5
        dpP0.y = 4
        Call SeparatePieces(143, dpP0)
    End Sub

End Module
