' Drafts a pet pajama pattern from the measurements in udtMeas and the settings in udtSetting,
' drawing five pieces on their own CAD layers: body (100), collar (104), tummy band (101), front
' leg (102) and back legs (105). Eases are computed first, then the body piece is drawn; its
' neckline arc length (NeckLength) and leg-hole arc lengths (SleeveOpening) are kept in
' module-level variables and later size the collar and front leg band. The scratch points dpP0 to
' dpP2 and P0 to P4 are overwritten step by step, so the order of assignments within each piece
' matters. Seams are added per layer only after every outline exists, and the pieces are then
' moved apart.
Partial Module PetClothing


	Friend Sub Pajamas()
		' Ease grows with the measurement. For example, BodyCir 16 gives CirEase 0.5 + 1 = 1.5.
		udtSetting.CirEase = 0.5 + udtMeas.BodyCir / 16
		udtSetting.NeckEase = 0.5 + udtMeas.NeckCir / 16

		udtSetting.LegEase = 1 + udtMeas.BodyCir / 16

		' Neck is the radius of a circle whose circumference is the eased neck. For example,
		' NeckCir 12 and NeckEase 1.25 give 13.25 / 2π ≈ 2.11; the neckline later reaches 2 * Neck
		' from the centre line.
		Neck = (udtMeas.NeckCir + udtSetting.NeckEase) / (2 * Math.PI)
		dDartWidth = 0.25 + udtMeas.NeckCir / 16

		' Radius of the front leg hole, with 2 of ease on its circumference. For example, FLegCir
		' 8 gives 10 / 2π ≈ 1.59.
		dRadius = (udtMeas.FLegCir + 2) / (2 * Math.PI)

		' The side edge sits at minus half the eased body circumference, and the hole centre is
		' placed half a LegSpan in from that edge, plus one radius. For example, -(8.75 - 3) +
		' 1.59 ≈ -4.16.
		LegCenter.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2 - udtMeas.LegSpan / 2) + dRadius
		LegCenter.Y = udtMeas.BodyLength - dRadius - 0.25


		gActiveCAD.SetLayer(-1, 100)
		gActiveCAD.SetColor(-1, colUFront)

		' The body piece is drawn to the left of the x = 0 centre line, which runs from y = 0.5 up
		' to BodyLength.
		dpP0.X = 0
		dpP0.Y = 0.5
		dpP1.X = 0
		dpP1.Y = udtMeas.BodyLength
		AddLineBP(dpP0, dpP1)

		dpP0.X = -2
		dpP0.Y = 1
		dpP1.X = -2
		dpP1.Y = udtMeas.BodyLength - 1
		DrawGrainline(dpP0, dpP1)

		dpP0.X = 0
		dpP0.Y = udtMeas.BodyLength
		dpP1.X = -0.25
		dpP1.Y = udtMeas.BodyLength + 0.15
		dpP2.X = -Neck * 2
		dpP2.Y = udtMeas.BodyLength + Neck * 2
		AddArcBP(dpP0, dpP1, dpP2)
		' The neckline length is stored because the collar width is derived from it further down.
		NeckLength = LENGTHOFARC(dpP0, dpP1, dpP2)
		FilledRectangleMarking(dpP0)

		BotDart.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
		BotDart.Y = udtMeas.BodyLength - dDartWidth / 2
		' The gap from BotDart to the rim of the leg hole, that is, the centre distance minus the
		' radius.
		LegLength = LINELENGTH(LegCenter, BotDart) - dRadius
		Locate(BotDart, LegCenter, LegLength, DartPt)

		dpP0.X = -(Neck * 2)
		dpP0.Y = udtMeas.BodyLength + Neck * 2
		dpP1.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
		dpP1.Y = udtMeas.BodyLength
		Locate(dpP1, dpP0, dDartWidth / 2, TopDart)
		' TopDart is read as an input here and then overwritten, so the Locate on the line above
		' must run first.
		Locate(DartPt, TopDart, LegLength, TopDart)
		dpP0.X = -(Neck * 2)
		dpP0.Y = udtMeas.BodyLength + Neck * 2
		AddLineBP(dpP0, TopDart)

		' Side seam runs from just below the dart down to 0.67 of the body length, then turns
		' inward to one third of the eased circumference.
		dpP0.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
		dpP0.Y = udtMeas.BodyLength - dDartWidth / 2
		dpP1.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
		dpP1.Y = udtMeas.BodyLength * 0.67
		AddLineBP(dpP0, dpP1)

		dpP0.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
		dpP0.Y = udtMeas.BodyLength * 0.67
		dpP1.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 3)
		dpP1.Y = udtMeas.BodyLength * 0.67
		AddLineBP(dpP0, dpP1)

		' Two arcs run around the leg hole from its rightmost point: the upper one ends at P3,
		' facing TopDart, and the lower one at P4, facing BotDart. Their lengths are added
		' together to give SleeveOpening.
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
		' The circle passes through a point dRadius minus SeamAll to the left of LegCenter.
		dpP1.X = LegCenter.X - dRadius + udtSetting.SeamAll
		dpP1.Y = LegCenter.Y
		AddCircleBP(LegCenter, dpP1)

		dpP0.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 3)
		dpP0.Y = udtMeas.BodyLength * 0.67
		dpP1.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 3)
		dpP1.Y = udtMeas.BodyLength * 0.67 - udtMeas.BodyLength * 0.5
		AddLineBP(dpP0, dpP1)
		FilledCircleMarking(dpP0)
		FilledCircleMarking(dpP1)

		' TummyLength records the half-body-length drop just drawn, and the tummy band height is
		' derived from it.
		TummyLength = udtMeas.BodyLength * 0.5

		dpP0.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 3)
		dpP0.Y = udtMeas.BodyLength * 0.67 - udtMeas.BodyLength * 0.5
		dpP1.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 4 + (udtMeas.BodyCir + udtSetting.CirEase) / 3 - 0.25)
		dpP1.Y = udtMeas.BodyLength * 0.67 - udtMeas.BodyLength * 0.5 - 1
		dpP2.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 4 + (udtMeas.BodyCir + udtSetting.CirEase) / 3)
		dpP2.Y = udtMeas.BodyLength * 0.67 - udtMeas.BodyLength * 0.5 - 1
		' P0 comes from LocatePtArc on the curve through dpP0, dpP1 and dpP2 using
		' udtSetting.LegLength. P1 and P2 are then built from dpP0 with LinePt at 20 degrees to
		' shape the back leg opening.
		LocatePtArc(dpP0, dpP1, dpP2, udtSetting.LegLength, P0)

		dpP1.X = P0.X + 0.25
		dpP1.Y = P0.Y
		LegLength = LINELENGTH(dpP0, dpP1)
		LinePt(dpP0, dpP1, LegLength, DEG2RAD(20), P1)
		LegLength = LINELENGTH(dpP0, P0)
		LinePt(dpP0, P0, LegLength, DEG2RAD(20), P2)
		AddArcBP(dpP0, P1, P2)
		LocateMidArc(dpP0, P1, P2, P3)
		RectangleMarking(P3)

		dpP1.X = P0.X
		dpP1.Y = P0.Y - udtMeas.BLegCir / 3
		LegLength = LINELENGTH(dpP0, dpP1)
		LinePt(dpP0, dpP1, LegLength, DEG2RAD(20), P3)
		AddLineBP(P2, P3)

		dpP2.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 3)
		dpP2.Y = P0.Y - udtMeas.BLegCir / 3 - 0.5
		LegLength = LINELENGTH(dpP0, dpP2)
		LinePt(dpP0, dpP2, LegLength, DEG2RAD(20), P2)

		dpP1.X = P0.X + 0.25
		dpP1.Y = P0.Y - udtMeas.BLegCir / 3
		LegLength = LINELENGTH(dpP0, dpP1)
		LinePt(dpP0, dpP1, LegLength, DEG2RAD(20), P1)
		AddArcBP(P3, P1, P2)

		' Closes the outline by curving from the bottom of the centre line to P2.
		dpP0.X = 0
		dpP0.Y = 0.5
		dpP1.X = -0.25
		dpP1.Y = 0.5
		AddArcBP(dpP0, dpP1, P2)


		dpP0.X = -(udtSetting.Width / 4)
		dpP0.Y = udtMeas.BodyLength / 2
		gsPieceName = "Pajamas"
		DrawStyleText(dpP0, 100)

		' The collar is a rectangle 2 * CollarWidth tall and 2 * NeckLength - 0.25 wide. For
		' example, NeckLength 4 gives a width of 7.75.
		gActiveCAD.SetLayer(-1, 104)
		gActiveCAD.SetColor(-1, colUBack)
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = 0
		dpP1.Y = udtSetting.CollarWidth * 2
		AddLineBP(dpP0, dpP1)
		' Last fetches the handle of the line just added, so it must directly follow AddLineBP for
		' SetDoNotCopyXData to mark that edge.
		bReturnVal = gActiveCAD.Last(glEHandle0)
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

		dpGrain0.X = NeckLength
		dpGrain0.Y = udtSetting.CollarWidth * 2 - 0.25
		dpGrain1.X = NeckLength
		dpGrain1.Y = 0.25
		DrawGrainline(dpGrain0, dpGrain1)
		dpP0.X = NeckLength / 4
		dpP0.Y = udtSetting.CollarWidth / 2
		gsPieceName = "Collar"
		DrawText(dpP0, 104)


		gActiveCAD.SetLayer(-1, 101)
		gActiveCAD.SetColor(-1, colUCFront)

		dpP0.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 3)
		dpP0.Y = udtMeas.BodyLength * 0.67
		dpP1.X = 0
		dpP1.Y = udtMeas.BodyLength * 0.67
		' LegLength is reused here as the distance from the one-third point to the centre line,
		' which is (BodyCir + CirEase) / 3.
		LegLength = LINELENGTH(dpP0, dpP1)
		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = 0
		dpP1.Y = TummyLength - 1
		AddLineBP(dpP0, dpP1)
		bReturnVal = gActiveCAD.Last(glEHandle0)
		SetDoNotCopyXData(glEHandle0)

		dpP0.X = 0
		dpP0.Y = TummyLength - 1
		' Band width is BodyCir minus twice that distance minus 0.5. For example, 16 - 2 * 5.833 -
		' 0.5 ≈ 3.83.
		dpP1.X = udtMeas.BodyCir - LegLength * 2 - 0.50
		dpP1.Y = TummyLength - 1
		AddLineBP(dpP0, dpP1)

		dpP0.X = udtMeas.BodyCir - LegLength * 2 - 0.50
		dpP0.Y = TummyLength - 1
		dpP1.X = udtMeas.BodyCir - LegLength * 2 - 0.50
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		FilledCircleMarking(dpP0)
		FilledCircleMarking(dpP1)

		' Gender 0 gives a curved bottom edge peaking at TummyLength / 4, with the grainline
		' shortened to clear it; Gender 1 gives a straight edge.
		Select Case udtMeas.Gender
			Case 0
				dpP0.X = udtMeas.BodyCir - LegLength * 2 - 0.5
				dpP0.Y = 0
				dpP1.X = (udtMeas.BodyCir - LegLength * 2 - 0.5) / 2
				dpP1.Y = TummyLength / 4
				dpP2.X = 0
				dpP2.Y = 0
				AddArcBP(dpP0, dpP1, dpP2)

				dpGrain0.X = (udtMeas.BodyCir - LegLength * 2 - 0.5) / 2
				dpGrain0.Y = TummyLength - 1 - 0.25
				dpGrain1.X = (udtMeas.BodyCir - LegLength * 2 - 0.5) / 2
				dpGrain1.Y = TummyLength / 4 + 0.25
				DrawGrainline(dpGrain0, dpGrain1)
			Case 1
				dpP0.X = udtMeas.BodyCir - LegLength * 2 - 0.50
				dpP0.Y = 0
				dpP1.X = 0
				dpP1.Y = 0
				AddLineBP(dpP0, dpP1)

				dpGrain0.X = (udtMeas.BodyCir - LegLength * 2 - 0.5) / 2
				dpGrain0.Y = TummyLength - 1 - 0.25
				dpGrain1.X = (udtMeas.BodyCir - LegLength * 2 - 0.5) / 2
				dpGrain1.Y = 0.25
				DrawGrainline(dpGrain0, dpGrain1)
		End Select
		dpP0.X = 0.5
		dpP0.Y = TummyLength / 2
		gsPieceName = "Tummy Band"
		DrawText(dpP0, 101)
		gActiveCAD.SetLayer(-1, 102)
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
		' The front leg band is as long as the combined leg-hole arcs less 1, and as tall as
		' udtSetting.LegLength.
		dpP1.X = SleeveOpening - 1
		dpP1.Y = udtSetting.LegLength
		AddLineBP(dpP0, dpP1)
		SmallCircleMarking(dpP0)
		SmallCircleMarking(dpP1)

		dpP0.X = SleeveOpening - 1
		dpP0.Y = udtSetting.LegLength
		dpP1.X = SleeveOpening - 1
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		LocateMid(dpP0, dpP1, P0)
		RightNotch(P0)

		dpP0.X = SleeveOpening - 1
		dpP0.Y = 0
		dpP1.X = 0
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		SmallCircleMarking(dpP0)
		SmallCircleMarking(dpP1)

		dpGrain0.X = SleeveOpening / 2
		dpGrain0.Y = udtSetting.LegLength - 0.5
		dpGrain1.X = SleeveOpening / 2
		dpGrain1.Y = 0.5
		DrawGrainline(dpGrain0, dpGrain1)

		dpP0.X = SleeveOpening / 4
		dpP0.Y = 2
		gsPieceName = "Front Leg"
		DrawText(dpP0, 102)

		gActiveCAD.SetLayer(-1, 105)
		gActiveCAD.SetColor(-1, colUSBack)
		' The back legs piece uses the same eased x positions as the body's back leg opening,
		' shifted up to start at 1 + BLegCir / 3.
		dpP0.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 4 + (udtMeas.BodyCir + udtSetting.CirEase) / 3)
		dpP0.Y = 1 + udtMeas.BLegCir / 3
		dpP1.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 4 + (udtMeas.BodyCir + udtSetting.CirEase) / 3 - 0.25)
		dpP1.Y = 1 + udtMeas.BLegCir / 3
		dpP2.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 3)
		dpP2.Y = 1 + udtMeas.BLegCir / 3 + 1
		LocatePtArc(dpP2, dpP1, dpP0, udtSetting.LegLength, P0)

		dpP1.X = P0.X + 0.25
		dpP1.Y = P0.Y
		AddArcBP(P0, dpP1, dpP2)
		LocateMidArc(P0, dpP1, dpP2, P3)
		RectangleMarking(P3)
		FilledCircleMarking(dpP2)

		dpP0.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 3)
		dpP0.Y = P0.Y - udtMeas.BLegCir / 3 - 0.5
		dpP1.X = P0.X + 0.25
		dpP1.Y = P0.Y - udtMeas.BLegCir / 3
		dpP2.X = P0.X
		dpP2.Y = P0.Y - udtMeas.BLegCir / 3
		' P1 mirrors P0 on the lower curve, again using udtSetting.LegLength, so both curves end
		' at matching points.
		LocatePtArc(dpP2, dpP1, dpP0, udtSetting.LegLength, P1)
		AddArcBP(P1, dpP1, dpP2)

		dpGrain0.X = P3.X
		dpGrain0.Y = P3.Y - 0.25
		dpGrain1.X = P3.X
		dpGrain1.Y = P1.Y + 0.5
		DrawGrainline(dpGrain0, dpGrain1)

		dpP1.X = P0.X
		dpP1.Y = P0.Y - udtMeas.BLegCir / 3
		AddLineBP(P0, dpP1)

		dpP1.X = P1.X - 0.25
		dpP1.Y = (1 + udtMeas.BLegCir / 3 + 2) / 2
		dpP2.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 3)
		dpP2.Y = 1 + udtMeas.BLegCir / 3 + 1
		AddArcBP(P1, dpP1, dpP2)
		LocateMidArc(P1, dpP1, dpP2, P3)
		RightNotch(P3)

		dpP0.X = P0.X + 1
		dpP0.Y = P0.Y - 1
		gsPieceName = "Back Legs"
		DrawText(dpP0, 105)

		' Seam allowances are added only when SeamAll is positive. The flag is True for layers 100
		' and 101 and False for the others.
		If udtSetting.SeamAll > 0 Then
			AddSeams(100, colUFront, True)
		End If
		If udtSetting.SeamAll > 0 Then
			AddSeams(101, colUCFront, True)
		End If
		If udtSetting.SeamAll > 0 Then
			AddSeams(104, colUBack, False)
		End If
		If udtSetting.SeamAll > 0 Then
			AddSeams(102, colUSFront, False)
		End If
		If udtSetting.SeamAll > 0 Then
			AddSeams(105, colUSBack, False)
		End If

		' Each layer is offset separately: the collar goes up by BodyLength / 1.5, the front leg
		' goes down by 2.5 times LegLength, and the back legs go down by 10.
		dpP0.X = 3
		dpP0.Y = 0
		SeparatePieces(101, dpP0)
		dpP0.X = 3
		dpP0.Y = udtMeas.BodyLength / 1.5
		SeparatePieces(104, dpP0)
		dpP0.X = 3
		dpP0.Y = -(udtSetting.LegLength * 2.5)
		SeparatePieces(102, dpP0)
		dpP0.X = 0
		dpP0.Y = -10
		SeparatePieces(105, dpP0)
	End Sub

End Module
