' Drafts pet coat pattern pieces into the active CAD drawing from the measurements in udtMeas.
' Raincoat and WinterCoat each draw a body on layer 100, a neck strap on layer 101, a hood or
' collar on layer 104 and a tummy strap on layer 143, switching layer and colour before each
' piece. Both overwrite the shared module-level points (dpP0, dpP1, dpP2, P0, P1, P3) before each
' call, so every coordinate must be set just before the routine that reads it. Neck, dpMidNeck,
' dpMidNeck1 and TackWidth are found while drawing the body and reused by later pieces, so the
' body must come first.
Imports ZennoNo.modStructures

Partial Module PetClothing

   Friend Sub Raincoat()
      Dim TackWidth As Double = 0.0#
      ' Ease grows with the neck: a neck circumference of 16 gives 0.25 + 16 / 16 = 1.25.
      udtSetting.NeckEase = 0.25 + udtMeas.NeckCir / 16
      ' Dividing by 2π turns the eased circumference into a radius. Continuing the example, 17.25
      ' / 6.2832 ≈ 2.75. Neck is module-level state and is rewritten on every call.
      Neck = (udtMeas.NeckCir + udtSetting.NeckEase) / 6.28318530717958

      FinLength = udtMeas.BodyLength

      gActiveCAD.SetLayer(-1, 100)
      'Front
      gActiveCAD.SetColor(-1, colUFront)
      ' The body is drawn left of X = 0, with the back line on X = 0 running from the hem at Y = 0
      ' up to the body length.
      dpP0.X = 0 : dpP0.Y = 0
      dpP1.X = 0 : dpP1.Y = udtMeas.BodyLength
      AddLineBP(dpP0, dpP1)

      dpP0.X = -2 : dpP0.Y = 1
      dpP1.X = -2 : dpP1.Y = udtMeas.BodyLength - 1
      DrawGrainline(dpP0, dpP1)

      dpP0.X = 0 : dpP0.Y = udtMeas.BodyLength - 1
      XMarking(dpP0)
      dpP0.X = 0 : dpP0.Y = udtMeas.BodyLength - 3
      XMarking(dpP0)

      dpP0.X = 0 : dpP0.Y = udtMeas.BodyLength
      dpP1.X = -0.25 : dpP1.Y = udtMeas.BodyLength
      ' The neck curve leaves the top of the back line almost horizontally, toward (-0.25, L), and
      ' ends 2·Neck left of and 2·Neck above it. The body draws it only as far as dpMidNeck, and
      ' the neck strap draws the rest.
      dpP2.X = -(Neck + Neck) : dpP2.Y = udtMeas.BodyLength + Neck + Neck
      ' dpMidNeck and dpMidNeck1 are module-level and are read again by the neck strap, so nothing
      ' may overwrite them before then. dpMidNeck1 is computed from the same three points, listed
      ' from the dpP2 end.
      LocateMidArc(dpP0, dpP1, dpP2, dpMidNeck)
      LocatePtArc(dpP2, dpP1, dpP0, 0.25, dpMidNeck1)
      AddArcBP(dpP0, dpP1, dpMidNeck)

      ' Must run while dpP0 to dpP2 still hold the neck points. TackWidth is half the length of
      ' the whole neck curve, including the part drawn only on the strap, and the hood and collar
      ' use TackWidth * 2 as their bottom width.
      TackWidth = LENGTHOFARC(dpP0, dpP1, dpP2) / 2

      ' This is the top of the center front: Neck + 1 + NeckCir / 4 left of the back line and 2
      ' below Y = L + Neck. The strap section rebuilds the same point, so both pieces share this
      ' seam and its circle marking.
      dpP0.X = -(Neck + 1 + udtMeas.NeckCir / 4) : dpP0.Y = udtMeas.BodyLength + Neck - 2
      AddLineBP(dpP0, dpMidNeck)
      LocateMid(dpP0, dpMidNeck, P0)
      CircleMarking(P0)

      'Center Front
      dpP0.X = -(Neck + 1 + udtMeas.NeckCir / 4) : dpP0.Y = udtMeas.BodyLength + Neck - 2
      dpP1.X = -(Neck + 1 + udtMeas.NeckCir / 4) : dpP1.Y = 2
      AddLineBP(dpP0, dpP1)
      ' The two filled circles are measured down from the top by FLegCir / 3 + 0.75 (3.75 for
      ' FLegCir 9). They are BodyLength / 4 apart, the same as the tummy strap's height.
      Locate(dpP0, dpP1, udtMeas.FLegCir / 3 + 0.75, P0)
      Locate(dpP0, dpP1, udtMeas.FLegCir / 3 + 0.75 + udtMeas.BodyLength / 4, P1)

      FilledCircleMarking(P0)
      FilledCircleMarking(P1)

      ' The raincoat stops the center front 2 above the hem and curves it into a hem of width
      ' BodyCir / 3 - 2. For example, BodyCir 24 gives a hem from X = 0 to X = -6.
      dpP0.X = -(Neck + 1 + udtMeas.NeckCir / 4) : dpP0.Y = 2
      dpP1.X = -(udtMeas.BodyCir / 3 - 1.75) : dpP1.Y = 0
      dpP2.X = -(udtMeas.BodyCir / 3 - 2) : dpP2.Y = 0
      AddArcBP(dpP0, dpP1, dpP2)

      'Right front
      dpP0.X = 0 : dpP0.Y = 0
      dpP1.X = -(udtMeas.BodyCir / 3 - 2) : dpP1.Y = 0
      AddLineBP(dpP0, dpP1)

      dpP0.X = -(udtMeas.BodyCir / 4) : dpP0.Y = udtMeas.BodyLength / 2
      gsPieceName = "Raincoat Body"
      DrawStyleText(dpP0, 100)

      'Neck Strap
      gActiveCAD.SetLayer(-1, 101)
      gActiveCAD.SetColor(-1, colUCFront)

      dpP0.X = -(Neck + Neck) : dpP0.Y = udtMeas.BodyLength + Neck + Neck
      ' The strap's inner edge reuses dpMidNeck1 and dpMidNeck from the body, so it continues the
      ' neck curve past where the body's arc stops.
      AddArcBP(dpP0, dpMidNeck1, dpMidNeck)

      ' The strap's end is a band NeckCir / 4 wide and 1 high that starts at the far end of the
      ' neck curve. DrawMarkings spans its lower edge, and the next three lines close it.
      dpP0.X = -(Neck + Neck) : dpP0.Y = udtMeas.BodyLength + Neck + Neck
      dpP1.X = -(Neck + Neck + udtMeas.NeckCir / 4) : dpP1.Y = udtMeas.BodyLength + Neck + Neck
      DrawMarkings(dpP0, dpP1)

      dpGrain0.X = -(Neck + Neck + udtMeas.NeckCir / 8) : dpGrain0.Y = udtMeas.BodyLength + Neck + Neck - 0.5
      dpGrain1.X = -(Neck + Neck + udtMeas.NeckCir / 8) : dpGrain1.Y = udtMeas.BodyLength + Neck - 1
      DrawGrainline(dpGrain0, dpGrain1)

      dpP0.X = -(Neck + Neck) : dpP0.Y = udtMeas.BodyLength + Neck + Neck + 1
      dpP1.X = -(Neck + Neck + udtMeas.NeckCir / 4) : dpP1.Y = udtMeas.BodyLength + Neck + Neck + 1
      AddLineBP(dpP0, dpP1)

      dpP0.X = -(Neck + Neck) : dpP0.Y = udtMeas.BodyLength + Neck + Neck
      dpP1.X = -(Neck + Neck) : dpP1.Y = udtMeas.BodyLength + Neck + Neck + 1
      AddLineBP(dpP0, dpP1)

      dpP0.X = -(Neck + Neck + udtMeas.NeckCir / 4) : dpP0.Y = udtMeas.BodyLength + Neck + Neck
      dpP1.X = -(Neck + Neck + udtMeas.NeckCir / 4) : dpP1.Y = udtMeas.BodyLength + Neck + Neck + 1
      AddLineBP(dpP0, dpP1)

      ' A short arc bends from the band's outer corner down to the center-front top point. The
      ' line to dpMidNeck then repeats the body's seam, with the same circle marking at its
      ' midpoint.
      dpP0.X = -(Neck + Neck + udtMeas.NeckCir / 4) : dpP0.Y = udtMeas.BodyLength + Neck + Neck
      dpP1.X = -(Neck + Neck + udtMeas.NeckCir / 4) : dpP1.Y = udtMeas.BodyLength + Neck + Neck - 0.25
      dpP2.X = -(Neck + 1 + udtMeas.NeckCir / 4) : dpP2.Y = udtMeas.BodyLength + Neck - 2
      AddArcBP(dpP0, dpP1, dpP2)

      dpP0.X = -(Neck + 1 + udtMeas.NeckCir / 4) : dpP0.Y = udtMeas.BodyLength + Neck - 2
      AddLineBP(dpP0, dpMidNeck)
      LocateMid(dpP0, dpMidNeck, P0)
      CircleMarking(P0)

      dpP0.X = -(Neck + Neck + Neck) : dpP0.Y = udtMeas.BodyLength + Neck + 1
      gsPieceName = "Raincoat Neck Strap"
      DrawText(dpP0, 101)

      'Raincoat Hood
      gActiveCAD.SetLayer(-1, 104)
      gActiveCAD.SetColor(-1, colUBack)

      ' The hood's bottom arc runs from (0, 0.5) to (TackWidth * 2, 0), so its width follows the
      ' full neck-curve length. The notch sits at the arc's middle.
      dpP0.X = 0 : dpP0.Y = 0.5
      dpP1.X = 0.5 : dpP1.Y = 0.5
      dpP2.X = TackWidth * 2 : dpP2.Y = 0
      AddArcBP(dpP0, dpP1, dpP2)

      LocateMidArc(dpP0, dpP1, dpP2, P0)
      BottomNotch(P0)

      dpP0.X = TackWidth * 2 : dpP0.Y = 0
      ' The hood is 0.65 of the body length tall, so a body length of 20 gives 13. Its top-left
      ' corner is rounded by the arc from (1, h) to (0, h - 1).
      dpP1.X = TackWidth * 2 : dpP1.Y = udtMeas.BodyLength * 0.65
      AddLineBP(dpP0, dpP1)

      dpP0.X = TackWidth * 2 : dpP0.Y = udtMeas.BodyLength * 0.65
      dpP1.X = 1 : dpP1.Y = udtMeas.BodyLength * 0.65

      AddLineBP(dpP0, dpP1)

      dpGrain0.X = TackWidth : dpGrain0.Y = udtMeas.BodyLength * 0.65 - 0.5
      dpGrain1.X = TackWidth : dpGrain1.Y = 0.5
      DrawGrainline(dpGrain0, dpGrain1)

      dpP0.X = 0 : dpP0.Y = 0.5
      dpP1.X = 0 : dpP1.Y = udtMeas.BodyLength * 0.65 - 1

      AddLineBP(dpP0, dpP1)

      dpP0.X = 1 : dpP0.Y = udtMeas.BodyLength * 0.65
      dpP1.X = 0.75 : dpP1.Y = udtMeas.BodyLength * 0.65
      dpP2.X = 0 : dpP2.Y = udtMeas.BodyLength * 0.65 - 1

      AddArcBP(dpP0, dpP1, dpP2)

      dpP0.X = 2 : dpP0.Y = udtMeas.BodyLength / 4
      gsPieceName = "Raincoat Hood"
      DrawText(dpP0, 104)

      'Tummy Strap
      gActiveCAD.SetLayer(-1, 143)
      gActiveCAD.SetColor(-1, colStraps)

      ' The tummy strap is a rectangle BodyCir / 3 wide and BodyLength / 4 tall, for example 8 by
      ' 5 for BodyCir 24 and BodyLength 20.
      dpP0.X = 0 : dpP0.Y = 0
      dpP1.X = 0 : dpP1.Y = udtMeas.BodyLength / 4
      AddLineBP(dpP0, dpP1)

      dpP0.X = 0 : dpP0.Y = udtMeas.BodyLength / 4
      dpP1.X = udtMeas.BodyCir / 3 : dpP1.Y = udtMeas.BodyLength / 4
      AddLineBP(dpP0, dpP1)

      dpGrain0.X = udtMeas.BodyCir / 3 / 2 : dpGrain0.Y = udtMeas.BodyLength / 4 - 0.25
      dpGrain1.X = udtMeas.BodyCir / 3 / 2 : dpGrain1.Y = 0.25
      DrawGrainline(dpGrain0, dpGrain1)

      'Right side
      dpP0.X = udtMeas.BodyCir / 3 : dpP0.Y = udtMeas.BodyLength / 4
      dpP1.X = udtMeas.BodyCir / 3 : dpP1.Y = 0
      AddLineBP(dpP0, dpP1)

      ' Both right corners get the same filled circle used on the body's center front.
      FilledCircleMarking(dpP0)
      FilledCircleMarking(dpP1)

      'Bottom
      dpP0.X = udtMeas.BodyCir / 3 : dpP0.Y = 0
      dpP1.X = 0 : dpP1.Y = 0
      AddLineBP(dpP0, dpP1)

      dpP0.X = 1 : dpP0.Y = udtMeas.BodyLength / 8
      gsPieceName = "Raincoat Tummy Strap"
      DrawText(dpP0, 143)

      ' Seams are added layer by layer before any layer is moved. Layer 100 is never passed to
      ' SeparatePieces, so the body stays where it was drawn.
      If udtSetting.SeamAll > 0 Then AddSeams(143, colStraps, False)
      If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
      If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)
      If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, False)

      dpP0.X = 0 : dpP0.Y = 3
      SeparatePieces(101, dpP0)

      dpP0.X = 3 : dpP0.Y = udtMeas.BodyLength / 2
      SeparatePieces(104, dpP0)

      dpP0.X = 3 : dpP0.Y = 0
      SeparatePieces(143, dpP0)

   End Sub

   ''' <summary>
   ''' Draws the same four layers as Raincoat with the same neck arithmetic. It differs in five
   ''' ways: the center front runs straight to Y = 0; the hem is only as wide as that offset; the
   ''' strap has no band; rectangle and notch markings are added; and a collar replaces the hood.
   ''' </summary>
   Friend Sub WinterCoat()
      Dim TackWidth As Double = 0.0#
      udtSetting.NeckEase = 0.25 + udtMeas.NeckCir / 16
      Neck = (udtMeas.NeckCir + udtSetting.NeckEase) / 6.28318530717958

      FinLength = udtMeas.BodyLength

      gActiveCAD.SetLayer(-1, 100)
      'Front
      gActiveCAD.SetColor(-1, colUFront)
      dpP0.X = 0 : dpP0.Y = 0
      dpP1.X = 0 : dpP1.Y = udtMeas.BodyLength
      AddLineBP(dpP0, dpP1)

      dpP0.X = -2 : dpP0.Y = 1
      dpP1.X = -2 : dpP1.Y = udtMeas.BodyLength - 1
      DrawGrainline(dpP0, dpP1)

      dpP0.X = 0 : dpP0.Y = udtMeas.BodyLength - 1
      XMarking(dpP0)
      dpP0.X = 0 : dpP0.Y = udtMeas.BodyLength - 3
      XMarking(dpP0)

      dpP0.X = 0 : dpP0.Y = udtMeas.BodyLength
      dpP1.X = -0.25 : dpP1.Y = udtMeas.BodyLength
      dpP2.X = -(Neck + Neck) : dpP2.Y = udtMeas.BodyLength + Neck + Neck
      LocateMidArc(dpP0, dpP1, dpP2, dpMidNeck)
      LocatePtArc(dpP2, dpP1, dpP0, 0.25, dpMidNeck1)
      AddArcBP(dpP0, dpP1, dpMidNeck)

      ' A rectangle marking is placed at dpMidNeck here and again at the same point on the strap
      ' layer.
      RectangleMarking(dpMidNeck)

      TackWidth = LENGTHOFARC(dpP0, dpP1, dpP2) / 2

      dpP0.X = -(Neck + 1 + udtMeas.NeckCir / 4) : dpP0.Y = udtMeas.BodyLength + Neck - 2
      AddLineBP(dpP0, dpMidNeck)
      LocateMid(dpP0, dpMidNeck, P0)
      CircleMarking(P0)

      'Center Front
      dpP0.X = -(Neck + 1 + udtMeas.NeckCir / 4) : dpP0.Y = udtMeas.BodyLength + Neck - 2
      ' The center front reaches the hem line directly, and the hem below runs only from X = 0 to
      ' this X, with no curve.
      dpP1.X = -(Neck + 1 + udtMeas.NeckCir / 4) : dpP1.Y = 0
      AddLineBP(dpP0, dpP1)
      Locate(dpP0, dpP1, udtMeas.FLegCir / 3 + 0.75, P0)
      Locate(dpP0, dpP1, udtMeas.FLegCir / 3 + 0.75 + udtMeas.BodyLength / 4, P1)

      FilledCircleMarking(P0)
      FilledCircleMarking(P1)

      'Right front
      dpP0.X = 0 : dpP0.Y = 0
      dpP1.X = -(Neck + 1 + udtMeas.NeckCir / 4) : dpP1.Y = 0
      AddLineBP(dpP0, dpP1)

      dpP0.X = -(udtMeas.BodyCir / 4) : dpP0.Y = udtMeas.BodyLength / 2
      gsPieceName = "Winter Coat Body"
      DrawStyleText(dpP0, 100)

      gActiveCAD.SetLayer(-1, 101)
      gActiveCAD.SetColor(-1, colUCFront)

      dpP0.X = -(Neck + Neck) : dpP0.Y = udtMeas.BodyLength + Neck + Neck
      AddArcBP(dpP0, dpMidNeck1, dpMidNeck)

      ' A filled rectangle marks the strap's far neck end. The collar's lower-left corner later
      ' gets the same marking.
      FilledRectangleMarking(dpP0)

      RectangleMarking(dpMidNeck)

      dpP0.X = -(Neck + Neck) : dpP0.Y = udtMeas.BodyLength + Neck + Neck
      dpP1.X = -(Neck + Neck + udtMeas.NeckCir / 4) : dpP1.Y = udtMeas.BodyLength + Neck + Neck
      AddLineBP(dpP0, dpP1)

      ' Two top notches 0.125 apart sit at the middle of the strap end. P3 is shifted in place, so
      ' it no longer holds the midpoint afterwards.
      LocateMid(dpP0, dpP1, P3)
      TopNotch(P3)
      P3.X = P3.X + 0.125
      TopNotch(P3)

      dpGrain0.X = -(Neck + Neck + udtMeas.NeckCir / 8) : dpGrain0.Y = udtMeas.BodyLength + Neck + Neck - 0.5
      dpGrain1.X = -(Neck + Neck + udtMeas.NeckCir / 8) : dpGrain1.Y = udtMeas.BodyLength + Neck - 1
      DrawGrainline(dpGrain0, dpGrain1)

      ' With no band here, the line at Y = L + 2·Neck drawn above is the strap's end edge itself.
      dpP0.X = -(Neck + Neck + udtMeas.NeckCir / 4) : dpP0.Y = udtMeas.BodyLength + Neck + Neck
      dpP1.X = -(Neck + Neck + udtMeas.NeckCir / 4) : dpP1.Y = udtMeas.BodyLength + Neck + Neck - 0.25
      dpP2.X = -(Neck + 1 + udtMeas.NeckCir / 4) : dpP2.Y = udtMeas.BodyLength + Neck - 2
      AddArcBP(dpP0, dpP1, dpP2)

      dpP0.X = -(Neck + 1 + udtMeas.NeckCir / 4) : dpP0.Y = udtMeas.BodyLength + Neck - 2
      AddLineBP(dpP0, dpMidNeck)
      LocateMid(dpP0, dpMidNeck, P0)
      CircleMarking(P0)

      dpP0.X = -(Neck + Neck + Neck) : dpP0.Y = udtMeas.BodyLength + Neck + 1
      gsPieceName = "Winter Coat Neck Strap"
      DrawText(dpP0, 101)

      'Collar
      gActiveCAD.SetLayer(-1, 104)
      gActiveCAD.SetColor(-1, colUBack)

      dpP0.X = 0 : dpP0.Y = 0.5
      dpP1.X = 0.5 : dpP1.Y = 0.5
      ' The collar's bottom width is TackWidth * 2, as for the raincoat hood, and a rectangle
      ' marks the arc's middle.
      dpP2.X = TackWidth * 2 : dpP2.Y = 0
      AddArcBP(dpP0, dpP1, dpP2)

      LocateMidArc(dpP0, dpP1, dpP2, P0)
      RectangleMarking(P0)

      dpP0.X = TackWidth * 2 : dpP0.Y = 0
      ' The collar body is BodyLength / 2 tall, with notches at the midpoints of both sides. A
      ' band 1 high sits on top, with markings at +0 and +0.5 that end in small circles at X = 0.
      dpP1.X = TackWidth * 2 : dpP1.Y = udtMeas.BodyLength / 2
      AddLineBP(dpP0, dpP1)
      LocateMid(dpP0, dpP1, P3)

      RightNotch(P3)

      dpGrain0.X = TackWidth : dpGrain0.Y = udtMeas.BodyLength / 2 - 0.5
      dpGrain1.X = TackWidth : dpGrain1.Y = 1
      DrawGrainline(dpGrain0, dpGrain1)

      dpP0.X = TackWidth * 2 : dpP0.Y = udtMeas.BodyLength / 2
      dpP1.X = 0 : dpP1.Y = udtMeas.BodyLength / 2
      DrawMarkings(dpP0, dpP1)
      SmallCircleMarking(dpP1)

      dpP0.X = TackWidth * 2 : dpP0.Y = udtMeas.BodyLength / 2 + 1
      dpP1.X = 0 : dpP1.Y = udtMeas.BodyLength / 2 + 1

      AddLineBP(dpP0, dpP1)

      dpP0.X = TackWidth * 2 : dpP0.Y = udtMeas.BodyLength / 2 + 0.5
      dpP1.X = 0 : dpP1.Y = udtMeas.BodyLength / 2 + 0.5
      DrawMarkings(dpP0, dpP1)
      SmallCircleMarking(dpP1)

      dpP0.X = 0 : dpP0.Y = udtMeas.BodyLength / 2
      dpP1.X = 0 : dpP1.Y = udtMeas.BodyLength / 2 + 1
      AddLineBP(dpP0, dpP1)

      dpP0.X = TackWidth * 2 : dpP0.Y = udtMeas.BodyLength / 2 + 1
      dpP1.X = TackWidth * 2 : dpP1.Y = udtMeas.BodyLength / 2
      AddLineBP(dpP0, dpP1)

      ' The left side starts at Y = 0.5 to meet the start of the bottom arc, and that corner gets
      ' the filled rectangle.
      dpP0.X = 0 : dpP0.Y = 0.5
      dpP1.X = 0 : dpP1.Y = udtMeas.BodyLength / 2
      AddLineBP(dpP0, dpP1)
      LocateMid(dpP0, dpP1, P3)
      LeftNotch(P3)

      FilledRectangleMarking(dpP0)

      dpP0.X = 2 : dpP0.Y = udtMeas.BodyLength / 4
      gsPieceName = "Winter Coat Collar"
      DrawText(dpP0, 104)

      'Tummy Strap
      gActiveCAD.SetLayer(-1, 143)
      gActiveCAD.SetColor(-1, colStraps)

      dpP0.X = 0 : dpP0.Y = 0
      dpP1.X = 0 : dpP1.Y = udtMeas.BodyLength / 4
      AddLineBP(dpP0, dpP1)

      dpP0.X = 0 : dpP0.Y = udtMeas.BodyLength / 4
      dpP1.X = udtMeas.BodyCir / 3 : dpP1.Y = udtMeas.BodyLength / 4
      AddLineBP(dpP0, dpP1)

      'Right side
      dpP0.X = udtMeas.BodyCir / 3 : dpP0.Y = udtMeas.BodyLength / 4
      dpP1.X = udtMeas.BodyCir / 3 : dpP1.Y = 0
      AddLineBP(dpP0, dpP1)

      FilledCircleMarking(dpP0)
      FilledCircleMarking(dpP1)

      'Bottom
      dpP0.X = udtMeas.BodyCir / 3 : dpP0.Y = 0
      dpP1.X = 0 : dpP1.Y = 0
      AddLineBP(dpP0, dpP1)

      dpGrain0.X = udtMeas.BodyCir / 3 / 2 : dpGrain0.Y = udtMeas.BodyLength / 4 - 0.25
      dpGrain1.X = udtMeas.BodyCir / 3 / 2 : dpGrain1.Y = 0.25
      DrawGrainline(dpGrain0, dpGrain1)

      dpP0.X = 1 : dpP0.Y = udtMeas.BodyLength / 8
      gsPieceName = "Winter Coat Tummy Strap"
      DrawText(dpP0, 143)

      ' As in Raincoat, seams come before separation, and the body on layer 100 is left in place.
      If udtSetting.SeamAll > 0 Then AddSeams(143, colStraps, False)
      If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
      If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)
      If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, False)

      dpP0.X = 0 : dpP0.Y = 3
      SeparatePieces(101, dpP0)

      dpP0.X = 3 : dpP0.Y = udtMeas.BodyLength / 2
      SeparatePieces(104, dpP0)

      dpP0.X = 3 : dpP0.Y = 0
      SeparatePieces(143, dpP0)

   End Sub

End Module
