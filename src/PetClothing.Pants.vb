' Drafts a pet-pants pattern as three pieces on CAD layers 100 (front "Pants"), 101 ("Tummy Band")
' and 105 ("Back Legs"), each drawn in its own colour from the shared udtMeas and udtSetting
' values. Points pass through the module-level dpP*, P* and dpGrain* variables, so later steps
' reuse coordinates found earlier. For example, P1 from the front leg arc places the back piece's
' marking and grainline, and TummyLength from the front sets the band's height. After all outlines
' exist, seams are added per layer when SeamAll is positive, and layers 101 and 105 are then
' shifted apart with SeparatePieces.
Partial Module PetClothing
    Friend Sub Pants()
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' The centre-front line runs SeamAll past both ends, from 0.5 - SeamAll up to the piece's
        ' top edge plus SeamAll.
        dpP0.X = 0
        dpP0.Y = 0.5 - udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = 1 + udtMeas.BLegCir / 3 + 2 + udtMeas.BodyLength / 8 + udtSetting.SeamAll
        DrawCF(dpP0, dpP1)
        ' Last returns the handle of the CF line just drawn, so the mirror-line XData is attached
        ' to that entity.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetMirrorLineXData(glEHandle0)
        dpP1.X = 0
        ' The fold text sits halfway along the centre-front line's upper end height.
        dpP1.Y = dpP1.Y / 2
        DrawFoldlineText(100, dpP1, 90)

        ' The offsets are sums of quarter and third measures of BodyCir + 1; with BodyCir = 20
        ' these are 5.25 and 7, putting dpP0 at X = -12.25.
        dpP0.X = -((udtMeas.BodyCir + 1) / 4 + (udtMeas.BodyCir + 1) / 3)
        dpP0.Y = 1 + udtMeas.BLegCir / 3
        dpP1.X = -((udtMeas.BodyCir + 1) / 4 + (udtMeas.BodyCir + 1) / 3 - 0.25)
        dpP1.Y = 1 + udtMeas.BLegCir / 3
        dpP2.X = -(udtMeas.BodyCir + 1) / 3
        dpP2.Y = 1 + udtMeas.BLegCir / 3 + 1

        ' The point returned in P0 becomes the start of the side arc and the top of the straight
        ' leg line.
        LocatePtArc(dpP2, dpP1, dpP0, udtSetting.LegLength, P0)
        dpP1.X = P0.X + 0.25
        dpP1.Y = P0.Y
        AddArcBP(P0, dpP1, dpP2)
        LocateMidArc(P0, dpP1, dpP2, P1)
        RectangleMarking(P1)

        ' Leg-opening arc bulging 0.25 right of P0 over a drop of BLegCir / 3.
        dpP0.X = -(udtMeas.BodyCir + 1) / 4
        dpP0.Y = 0
        dpP1.X = P0.X + 0.25
        dpP1.Y = P0.Y - udtMeas.BLegCir / 3
        dpP2.X = P0.X
        dpP2.Y = P0.Y - udtMeas.BLegCir / 3
        AddArcBP(dpP0, dpP1, dpP2)
        LocateMidArc(dpP0, dpP1, dpP2, P2)
        FilledRectangleMarking(P2)

        dpP1.X = P0.X
        dpP1.Y = P0.Y - udtMeas.BLegCir / 3
        ' Closes the leg from P0 straight down to the leg arc's end.
        AddLineBP(P0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0.5
        dpP1.X = -0.25
        dpP1.Y = 0.5
        dpP2.X = -(udtMeas.BodyCir + 1) / 4
        dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -(udtMeas.BodyCir + 1) / 3
        dpP0.Y = 1 + udtMeas.BLegCir / 3 + 2 + udtMeas.BodyLength / 8
        dpP1.X = -(udtMeas.BodyCir + 1) / 3
        dpP1.Y = 1 + udtMeas.BLegCir / 3 + 1
        AddLineBP(dpP0, dpP1)
        CircleMarking(dpP0)
        CircleMarking(dpP1)
        ' Both points share an X, so TummyLength = 1 + BodyLength / 8; BodyLength 16 gives 3.
        TummyLength = LINELENGTH(dpP0, dpP1)

        dpP0.X = -(udtMeas.BodyCir + 1) / 3
        dpP0.Y = 1 + udtMeas.BLegCir / 3 + 2 + udtMeas.BodyLength / 8
        dpP1.X = 0
        dpP1.Y = 1 + udtMeas.BLegCir / 3 + 2 + udtMeas.BodyLength / 8
        AddLineBP(dpP0, dpP1)

        dpP0.X = -udtSetting.Width / 4
        dpP0.Y = udtMeas.BodyLength / 2
        gsPieceName = "Pants"
        DrawStyleText(dpP0, 100)

        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = TummyLength
        AddLineBP(dpP0, dpP1)
        ' Tags the band's centre edge with a copy count of 3.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetNumCopiesXData(glEHandle0, 3)

        dpP0.X = 0
        dpP0.Y = TummyLength
        dpP1.X = udtMeas.BodyCir / 3 - 1
        dpP1.Y = TummyLength
        AddLineBP(dpP0, dpP1)
        dpP0.X = udtMeas.BodyCir / 3 - 1
        dpP0.Y = TummyLength
        dpP1.X = udtMeas.BodyCir / 3 - 1
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        CircleMarking(dpP0)
        CircleMarking(dpP1)

        ' Gender 0 gives a curved lower edge dipping to TummyLength / 4, and 1 gives a straight
        ' edge. Any other value draws neither an edge nor a grainline.
        Select Case udtMeas.Gender
            Case 0
                dpP0.X = udtMeas.BodyCir / 3 - 1
                dpP0.Y = 0
                dpP1.X = (udtMeas.BodyCir / 3 - 1) / 2
                dpP1.Y = TummyLength / 4
                dpP2.X = 0
                dpP2.Y = 0
                AddArcBP(dpP0, dpP1, dpP2)
                dpGrain0.X = (udtMeas.BodyCir / 3 - 1) / 2
                dpGrain0.Y = TummyLength - 0.25
                dpGrain1.X = (udtMeas.BodyCir / 3 - 1) / 2
                dpGrain1.Y = TummyLength / 4 + 0.25
                DrawGrainline(dpGrain0, dpGrain1)
            Case 1
                dpP0.X = udtMeas.BodyCir / 3 - 1
                dpP0.Y = 0
                dpP1.X = 0
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)
                dpGrain0.X = (udtMeas.BodyCir / 3 - 1) / 2
                dpGrain0.Y = TummyLength - 0.25
                dpGrain1.X = (udtMeas.BodyCir / 3 - 1) / 2
                dpGrain1.Y = 0.25
                DrawGrainline(dpGrain0, dpGrain1)
        End Select

        dpP0.X = 0.5
        dpP0.Y = TummyLength / 2
        gsPieceName = "Tummy Band"
        DrawText(dpP0, 101)

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        dpP0.X = -((udtMeas.BodyCir + 1) / 4 + (udtMeas.BodyCir + 1) / 3)
        dpP0.Y = 1 + udtMeas.BLegCir / 3
        dpP1.X = -((udtMeas.BodyCir + 1) / 4 + (udtMeas.BodyCir + 1) / 3 - 0.25)
        dpP1.Y = 1 + udtMeas.BLegCir / 3
        dpP2.X = -(udtMeas.BodyCir + 1) / 3
        dpP2.Y = 1 + udtMeas.BLegCir / 3 + 1

        ' The back legs repeat the front's side-arc geometry on layer 105, but the leg arc here
        ' also passes through LocatePtArc to get its start P3.
        LocatePtArc(dpP2, dpP1, dpP0, udtSetting.LegLength, P0)
        dpP1.X = P0.X + 0.25
        dpP1.Y = P0.Y
        AddArcBP(P0, dpP1, dpP2)
        RectangleMarking(P1)

        dpP0.X = -(udtMeas.BodyCir + 1) / 4
        dpP0.Y = 0
        dpP1.X = P0.X + 0.25
        dpP1.Y = P0.Y - udtMeas.BLegCir / 3
        dpP2.X = P0.X
        dpP2.Y = P0.Y - udtMeas.BLegCir / 3
        LocatePtArc(dpP2, dpP1, dpP0, udtSetting.LegLength, P3)
        AddArcBP(P3, dpP1, dpP2)
        LocateMidArc(P3, dpP1, dpP2, P2)
        FilledRectangleMarking(P2)

        ' The grainline runs vertically through P1, inset 0.25 from P1 and from P2.
        dpGrain0.X = P1.X
        dpGrain0.Y = P1.Y - 0.25
        dpGrain1.X = P1.X
        dpGrain1.Y = P2.Y + 0.25
        DrawGrainline(dpGrain0, dpGrain1)

        dpP1.X = P0.X
        dpP1.Y = P0.Y - udtMeas.BLegCir / 3
        AddLineBP(P0, dpP1)

        dpP1.X = P3.X - 0.25
        dpP1.Y = (1 + udtMeas.BLegCir / 3 + 2) / 2
        dpP2.X = -(udtMeas.BodyCir + 1) / 3
        dpP2.Y = 1 + udtMeas.BLegCir / 3 + 1
        AddArcBP(P3, dpP1, dpP2)
        RightNotch(dpP1)

        dpP0.X = P0.X + 1
        dpP0.Y = P0.Y - 1
        gsPieceName = "Back Legs"
        DrawText(dpP0, 105)

        ' Seams are added before the pieces are separated. Only the front layer passes True.
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, False)
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, False)

        ' Offsets the band by (3, 3) and the back legs by (0, -8) so the pieces no longer overlap
        ' the front.
        dpP0.X = 3
        dpP0.Y = 3
        SeparatePieces(101, dpP0)

        dpP0.X = 0
        dpP0.Y = -8
        SeparatePieces(105, dpP0)
    End Sub

End Module
