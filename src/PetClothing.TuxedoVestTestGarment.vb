' Draws pet garment pattern pieces into the active CAD document with helpers such as AddLineBP,
' AddArcBP and the marking routines. Each piece gets its own layer and colour. TuxedoVest draws a
' vest front on layer 100, a button tab on layer 105 and a belt on layer 104. TestGarment derives
' ease, neck radius, dart width and a leg circle from udtMeas, draws a shirt front on layer 100,
' then a rectangular leg piece on layer 102 whose width is the leg-opening length measured on the
' front. The module-level points (dpP0–dpP2, P0–P5) and LegLength are reused and overwritten step
' after step, so the order of the statements carries the geometry. Seam allowances are only added
' when udtSetting.SeamAll is above zero.
Option Strict Off
Option Explicit On

Partial Module PetClothing

    Friend Sub TuxedoVest()
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        'front
        dpP0.X = 0
        ' The centre front runs from the origin up to one third of udtSetting.Length, and the four
        ' markers split it into fifths; for example, Length 18 gives a 6-unit line with markers at
        ' 1.2, 2.4, 3.6 and 4.8.
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtSetting.Length / 3

        DrawCF(dpP0, dpP1)
        LegLength = LINELENGTH(dpP0, dpP1)

        Locate(dpP0, dpP1, LegLength / 5 * 1, P0)
        Locate(dpP0, dpP1, LegLength / 5 * 2, P1)
        Locate(dpP0, dpP1, LegLength / 5 * 3, P2)
        Locate(dpP0, dpP1, LegLength / 5 * 4, P3)

        SmallCircleMarking(P0)
        SmallCircleMarking(P1)
        SmallCircleMarking(P2)
        SmallCircleMarking(P3)

        ' The front edge runs parallel to the centre front, 0.75 to its right and the same length.
        dpP0.X = 0.75
        dpP0.Y = 0
        dpP1.X = 0.75
        dpP1.Y = udtSetting.Length / 3

        AddLineBP(dpP0, dpP1)

        ' The line runs from the top of the front edge out to (-Width/4, Length-4); for example,
        ' Width 16 and Length 18 put its end at (-4, 14).
        dpP0.X = 0.75
        dpP0.Y = udtSetting.Length / 3
        dpP1.X = -udtSetting.Width / 4
        dpP1.Y = udtSetting.Length - 4

        AddLineBP(dpP0, dpP1)

        ' The arc starts where the previous line ended and ends at x=-3, Y = Length + Length/12
        ' (Length 18 gives 19.5).
        dpP0.X = -udtSetting.Width / 4
        dpP0.Y = udtSetting.Length - 4
        dpP1.X = -udtSetting.Width / 4
        dpP1.Y = udtSetting.Length - 3 + 0.25
        dpP2.X = -3
        dpP2.Y = udtSetting.Length + udtSetting.Length / 12

        AddArcBP(dpP0, dpP1, dpP2)

        ' The arc midpoint overwrites P2, which is no longer needed after the centre-front markers
        ' are drawn; it is used again when P4 is computed.
        LocateMidArc(dpP0, dpP1, dpP2, P2)

        ' The same arc points are set again so that P0 can be found 2 units along the arc from its
        ' far end. LinePt then rebuilds P0 as a point 2 units from dpP2, using that point and
        ' -gdRAngle, and a short line is drawn to it.
        dpP0.X = -udtSetting.Width / 4
        dpP0.Y = udtSetting.Length - 4
        dpP1.X = -udtSetting.Width / 4
        dpP1.Y = udtSetting.Length - 3 + 0.25
        dpP2.X = -3
        dpP2.Y = udtSetting.Length + udtSetting.Length / 12
        LocatePtArc(dpP2, dpP1, dpP0, 2, P0)
        LinePt(dpP2, P0, 2, -gdRAngle, P0)
        AddLineBP(dpP2, P0)

        dpP0.X = -3
        dpP0.Y = udtSetting.Length + udtSetting.Length / 12

        ' P1 becomes the midpoint between the arc end and the short line's end.
        LocateMid(dpP0, P0, P1)

        ' Below the origin, the edge runs from the front edge down to (-Width/4, -Width/4); for
        ' example, Width 16 gives (-4, -4).
        dpP0.X = 0.75
        dpP0.Y = 0
        dpP1.X = -udtSetting.Width / 4
        dpP1.Y = -udtSetting.Width / 4

        AddLineBP(dpP0, dpP1)

        ' The lower arc sweeps out to the side at (-Width, 1). A straight side edge then rises to
        ' y=2.5.
        dpP0.X = -udtSetting.Width / 4
        dpP0.Y = -udtSetting.Width / 4
        dpP1.X = -udtSetting.Width + 0.5
        dpP1.Y = 0.9
        dpP2.X = -udtSetting.Width
        dpP2.Y = 1

        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -udtSetting.Width
        dpP0.Y = 1
        dpP1.X = -udtSetting.Width
        dpP1.Y = 2.5
        AddLineBP(dpP0, dpP1)

        ' The side arc ends at Length-4, 3 units left of the earlier corner at (-Width/4,
        ' Length-4).
        dpP0.X = -udtSetting.Width
        dpP0.Y = 2.5
        dpP1.X = -udtSetting.Width + 0.25
        dpP1.Y = 2.75
        dpP2.X = -(udtSetting.Width / 4 + 3)
        dpP2.Y = udtSetting.Length - 4
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -(udtSetting.Width / 4 + 3)
        dpP0.Y = udtSetting.Length - 4
        dpP1.X = -(udtSetting.Width / 4 + 3)
        dpP1.Y = udtSetting.Length - 3.75
        ' This last arc ends at P0, the end of the short line, which closes the outline. Its
        ' midpoint goes into P3, and P4 is the midpoint of P2 and P3.
        AddArcBP(dpP0, dpP1, P0)

        LocateMidArc(dpP0, dpP1, P0, P3)
        LocateMid(P2, P3, P4)

        ' LegLength is reused here as the distance P1–P4. P2 marks the middle of that span, and P3
        ' and P5 sit a quarter of it in from each end.
        LegLength = LINELENGTH(P1, P4)
        LocateMid(P1, P4, P2)
        Locate(P1, P4, LegLength / 4, P3)
        Locate(P4, P1, LegLength / 4, P5)
        SmallCircleMarking(P2)
        SmallCircleMarking(P3)
        SmallCircleMarking(P5)

        dpP0.X = -udtSetting.Width
        dpP0.Y = 1.5
        XMarking(dpP0)

        ' The side arc's points are rebuilt only to measure it; the filled markers sit one third
        ' of its length from each end (an arc of 12 puts them 4 in from each end).
        dpP0.X = -udtSetting.Width
        dpP0.Y = 2.5
        dpP1.X = -udtSetting.Width + 0.25
        dpP1.Y = 2.75
        dpP2.X = -(udtSetting.Width / 4 + 3)
        dpP2.Y = udtSetting.Length - 4

        LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
        LocatePtArc(dpP0, dpP1, dpP2, LegLength / 3, P0)
        LocatePtArc(dpP2, dpP1, dpP0, LegLength / 3, P1)

        FilledCircleMarking(P0)
        FilledCircleMarking(P1)

        'center Front Grain line
        dpP0.X = -5
        dpP0.Y = 0
        dpP1.X = -5
        dpP1.Y = udtSetting.Length / 2

        DrawGrainline(dpP0, dpP1)

        ' With SeamAll at zero or below, the vest front is left without a seam allowance.
        If udtSetting.SeamAll > 0 Then
            AddSeams(100, colUFront, False)
        End If

        dpP0.X = -3
        dpP0.Y = 3
        gsPieceName = "Vest"
        DrawStyleText(dpP0, 100)

        '***BUTTON TAB***'
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        'Cut 1 Fabric
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 3
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 3
        dpP1.X = 4
        dpP1.Y = 3
        AddLineBP(dpP0, dpP1)

        dpP0.X = 4
        dpP0.Y = 3
        dpP1.X = 4
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 4
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)

        dpP0.X = 0.5
        dpP0.Y = 1.5
        dpP1.X = 3.5
        dpP1.Y = 1.5
        DrawGrainline(dpP0, dpP1)

        dpP0.X = 4
        dpP0.Y = 2.5
        XMarking(dpP0)

        dpP0.X = 4
        dpP0.Y = 0.5
        XMarking(dpP0)
        dpP0.X = 0
        dpP0.Y = 2.5
        XMarking(dpP0)

        dpP0.X = 0
        dpP0.Y = 0.5
        XMarking(dpP0)

        If udtSetting.SeamAll > 0 Then
            AddSeams(105, colUSBack, False)
        End If

        dpP0.X = 1.5
        dpP0.Y = 1.5
        gsPieceName = "Vest Tab"
        DrawText(dpP0, 105)

        ' The three labels stack downward in 0.25 steps from (1.5, 1.5).
        dpP0.Y = dpP0.Y - 0.25
        gsPieceName = "Cut 1 Fabric"
        DrawText(dpP0, 105)

        dpP0.Y = dpP0.Y - 0.25
        gsPieceName = "Cut 1 Interfacing"
        DrawText(dpP0, 105)

        dpP0.X = 5
        dpP0.Y = 15
        SeparatePieces(105, dpP0)

        '***BUTTON TAB BACK***'
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 3
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 3
        dpP1.X = 10
        dpP1.Y = 3
        AddLineBP(dpP0, dpP1)

        dpP0.X = 10
        dpP0.Y = 3
        dpP1.X = 10
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 10
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)

        dpP0.X = 2
        dpP0.Y = 1.5
        dpP1.X = 8
        dpP1.Y = 1.5
        DrawGrainline(dpP0, dpP1)

        dpP0.X = 10
        dpP0.Y = 2.5
        XMarking(dpP0)

        dpP0.X = 10
        dpP0.Y = 0.5
        XMarking(dpP0)
        dpP0.X = 0
        dpP0.Y = 2.5
        XMarking(dpP0)

        dpP0.X = 0
        dpP0.Y = 0.5
        XMarking(dpP0)

        dpP0.X = 1.5
        dpP0.Y = 1.5
        gsPieceName = "Vest Belt"
        DrawText(dpP0, 104)

        dpP0.Y = dpP0.Y - 0.25
        gsPieceName = "Cut 1 Fabric"
        DrawText(dpP0, 104)

        dpP0.Y = dpP0.Y - 0.25
        gsPieceName = "Cut 1 Interfacing"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, False)
        End If

        dpP0.X = 5
        dpP0.Y = 8
        SeparatePieces(104, dpP0)
    End Sub
    ''' <summary>
    ''' Ease grows with the measurement; for example, BodyCir 16 gives CirEase 2. Neck is the radius
    ''' of a circle whose circumference is NeckCir plus NeckEase: NeckCir 8 gives NeckEase 1.5 and
    ''' Neck 9.5/(2π) ≈ 1.51.
    ''' </summary>
    Friend Sub TestGarment()
        udtSetting.CirEase = 1 + udtMeas.BodyCir / 16
        udtSetting.NeckEase = 1 + udtMeas.NeckCir / 16
        udtSetting.LegEase = 1 + udtMeas.BodyCir / 16

        Neck = (udtMeas.NeckCir + udtSetting.NeckEase) / (2 * Math.PI)

        ' dRadius is the radius of a circle with circumference FLegCir+2; for example, FLegCir 6
        ' gives 8/(2π) ≈ 1.27. LegCenter sits half the eased body width to the left, moved back by
        ' half of LegSpan plus one radius. With BodyCir 16, CirEase 2, LegSpan 4 and a radius of
        ' 1.27, X = -(9-2)+1.27 = -5.73. Its Y keeps the circle 0.25 below the top.
        dDartWidth = 0.25 + udtMeas.NeckCir / 16
        dRadius = (udtMeas.FLegCir + 2) / (2 * Math.PI)
        LegCenter.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2 - udtMeas.LegSpan / 2) + dRadius
        LegCenter.Y = udtSetting.Length - dRadius - 0.25

        'Front Body
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtSetting.Length

        DrawCF(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtSetting.Length / 2
        DrawCFText(100, dpP0)

        ' Three lines close off a 1-wide strip to the right of the centre front.
        dpP0.X = 1
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 1
        dpP0.Y = udtSetting.Length
        dpP1.X = 0
        dpP1.Y = udtSetting.Length
        AddLineBP(dpP0, dpP1)
        dpP0.X = 1
        dpP0.Y = udtSetting.Length
        dpP1.X = 1
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' The neck curve rises from the top of the centre front to (-2·Neck, Length+2·Neck). Its
        ' length is kept in NeckLength, and its midpoint is marked.
        dpP0.X = 0
        dpP0.Y = udtSetting.Length
        dpP1.X = -0.25
        dpP1.Y = udtSetting.Length + 0.1
        dpP2.X = -(Neck * 2)
        dpP2.Y = udtSetting.Length + Neck * 2
        AddArcBP(dpP0, dpP1, dpP2)
        NeckLength = LENGTHOFARC(dpP0, dpP1, dpP2)
        LocateMidArc(dpP0, dpP1, dpP2, P0)
        RectangleMarking(P0)

        ' BotDart sits on the side edge, half a dart width below the top. LegLength is its
        ' distance to the circle's edge, so DartPt, placed that far from BotDart toward LegCenter,
        ' lies on the leg circle.
        BotDart.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        BotDart.Y = udtSetting.Length - dDartWidth / 2
        LegLength = LINELENGTH(LegCenter, BotDart) - dRadius
        Locate(BotDart, LegCenter, LegLength, DartPt)

        dpP0.X = -(Neck * 2)
        dpP0.Y = udtSetting.Length + Neck * 2
        dpP1.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        dpP1.Y = udtSetting.Length
        ' TopDart is first placed half a dart width from the top side corner toward the neck end.
        ' The second Locate uses that point only as a direction, moving TopDart to LegLength from
        ' DartPt, which gives both dart legs the same length.
        Locate(dpP1, dpP0, dDartWidth / 2, TopDart)
        Locate(DartPt, TopDart, LegLength, TopDart)
        dpP0.X = -(Neck * 2)
        dpP0.Y = udtSetting.Length + Neck * 2
        AddLineBP(dpP0, TopDart)

        dpP0.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        dpP0.Y = udtSetting.Length - dDartWidth / 2
        dpP1.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' Both arcs start at the rightmost point of the leg circle and end where the radius toward
        ' TopDart, or toward BotDart, meets the circle. Their summed lengths become SleeveOpening,
        ' the width of the leg piece.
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

        ' The circle's radius is dRadius minus SeamAll, so it is drawn inset by the seam
        ' allowance.
        dpP1.X = LegCenter.X - dRadius + udtSetting.SeamAll
        dpP1.Y = LegCenter.Y
        AddCircleBP(LegCenter, dpP1)

        dpP0.X = -udtSetting.Width / 4
        dpP0.Y = udtSetting.Length / 2
        gsPieceName = "Shirt"
        DrawStyleText(dpP0, 100)


        'Shirt Back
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
        dpP1.X = SleeveOpening
        dpP1.Y = udtSetting.LegLength
        AddLineBP(dpP0, dpP1)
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

        'Cut 1 Fabric Grain line
        dpGrain0.X = SleeveOpening / 2
        dpGrain0.Y = udtSetting.LegLength - 0.5
        dpGrain1.X = SleeveOpening / 2
        dpGrain1.Y = 0.5

        DrawGrainline(dpGrain0, dpGrain1)

        dpP0.X = SleeveOpening / 4
        dpP0.Y = 2
        gsPieceName = "Front Leg"
        DrawText(dpP0, 102)

        ' Seams for the front are added here rather than earlier, and with True, unlike the call
        ' for the leg piece.
        If udtSetting.SeamAll > 0 Then
            AddSeams(100, colUFront, True)
            AddSeams(102, colUSFront, False)
        End If

        dpP0.X = 10
        dpP0.Y = 0
        SeparatePieces(104, dpP0)

        dpP0.X = 5
        dpP0.Y = 0
        SeparatePieces(102, dpP0)
    End Sub
End Module
