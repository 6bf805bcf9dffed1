' Drafts a pet garment pattern into the active CAD drawing from the measurements in udtMeas and
' the settings in udtSetting. It produces three pieces: a body piece on layer 100, a collar on
' layer 104 and a rectangular leg piece on layer 102. Shirt and Tank run the same fixed sequence.
' First they derive ease, neck radius, dart width and the leg-hole circle; then they draw the body
' with a fold strip and a dart aimed at the leg hole, build the collar off the neck arc, and size
' the leg piece from the leg-hole arc lengths. The module-level points and lengths are scratch
' state shared by both routines and overwritten on every call, so SleeveOpening must be set in the
' body section before the leg piece reads it.
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports ZennoNo.modAAInput
Imports ZennoNo.modAAConvertXData
Imports ZennoNo.modMarkings
Imports ZennoNo.modStructures
Imports ZennoNo.modText
Imports ZennoNo.modGlobals
Imports ZennoNo.modLayerConstants
Imports ZennoNo.modCalculations
Imports ZennoNo.modFunctionCalls

Module PetClothing
    ''' <summary>
    ''' Scratch points reused throughout each routine; many calls below write their result back into
    ''' one of these, sometimes the same variable passed as input.
    ''' </summary>
    Private dpP0 As New Point2d, dpP1 As New Point2d, dpP2 As New Point2d
    Private P0 As New Point2d, P1 As New Point2d, P2 As New Point2d, P3 As New Point2d, P4 As New Point2d, P5 As New Point2d
    Private P6 As New Point2d, P7 As New Point2d, P10 As New Point2d
    Private BotDart As New Point2d, TopDart As New Point2d, DartPt As New Point2d
    ''' <summary>
    ''' Receives the result of gActiveCAD.Last when the collar arc handle is fetched; nothing here
    ''' reads it afterwards.
    ''' </summary>
    Private bReturnVal As Boolean = False
    ''' <summary>
    ''' LegLength is the dart-leg length computed from the leg-hole geometry, distinct from
    ''' udtSetting.LegLength, which sets the height of the leg piece; LegLength1 and LegLength2 are
    ''' the two leg-hole arc lengths.
    ''' </summary>
    Private LegLength As Double = 0, LegLength1 As Double = 0, LegLength2 As Double = 0, LegLength3 As Double = 0, NeckLength As Double = 0
    ''' <summary>
    ''' Sum of the two leg-hole arc lengths, later used as the width of the leg piece so its edge
    ''' matches the body opening.
    ''' </summary>
    Private SleeveOpening As Double = 0
    Private TummyLength As Double = 0, CollarLength As Double = 0
    Private dRadius As Double = 0, Neck As Double = 0, FinLength As Double = 0
    Private dpMidNeck As New Point2d, dpMidNeck1 As New Point2d
    Private LegCenter As New Point2d, dDartWidth As Double = 0, MidDart As New Point2d
    Private dpGrain0 As New Point2d, dpGrain1 As New Point2d
    ''' <summary>
    ''' Draws all three pieces in order: body, collar, leg. When SeamAll is positive it then adds
    ''' seam allowances, and finally shifts the collar and leg layers away from the body.
    ''' </summary>
    Friend Sub Shirt()
        ' Each ease is 1 plus a sixteenth of a circumference; for example, BodyCir 24 gives
        ' CirEase 2.5, so the half body width used below is (24 + 2.5) / 2 = 13.25.
        udtSetting.CirEase = 1 + (udtMeas.BodyCir / 16)
        udtSetting.NeckEase = 1 + (udtMeas.NeckCir / 16)
        udtSetting.LegEase = 1 + (udtMeas.BodyCir / 16)
        ' The divisor is 2π, so Neck is the radius of the eased neck circle; for example, NeckCir
        ' 16 gives NeckEase 2 and Neck = 18 / 6.283 ≈ 2.865.
        Neck = (udtMeas.NeckCir + udtSetting.NeckEase) / 6.28318530717958
        dDartWidth = 0.25 + (udtMeas.NeckCir / 16)
        ' Leg-hole radius from the front leg circumference plus 2; for example, FLegCir 10 gives
        ' dRadius ≈ 1.91.
        dRadius = ((udtMeas.FLegCir + 2) / 6.28318530717958)
        ' Places the leg-hole centre LegSpan/2 in from the side seam, then one radius further in;
        ' with the numbers above and LegSpan 6 this gives -(13.25 - 3) + 1.91 ≈ -8.34, and with
        ' Length 14, Y = 14 - 1.91 - 0.25 ≈ 11.84.
        LegCenter.X = -(((udtMeas.BodyCir + udtSetting.CirEase) / 2) - (udtMeas.LegSpan / 2)) + dRadius
        LegCenter.Y = udtSetting.Length - dRadius - 0.25
        ' Everything drawn until the next SetLayer goes to layer 100, the body piece, which is
        ' what AddSeams(100, …) later collects.
        Call gActiveCAD.SetLayer(-1, 100)
        Call gActiveCAD.SetColor(-1, colUFront)
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = udtSetting.Length
        Call DrawCF(dpP0, dpP1)
        dpP0.X = 0 : dpP0.Y = udtSetting.Length / 2
        Call DrawCFText(100, dpP0)
        ' Closes a 3-unit-wide strip on the positive X side of the centre front line, with the
        ' fold marking placed at x = 1 inside it.
        dpP0.X = 3 : dpP0.Y = udtSetting.Length
        dpP1.X = 3 : dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = 3 : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = 3 : dpP0.Y = udtSetting.Length
        dpP1.X = 0 : dpP1.Y = udtSetting.Length
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = 1 : dpP0.Y = udtSetting.Length
        dpP1.X = 1 : dpP1.Y = 0
        Call DrawMarkings(dpP0, dpP1)
        ' LocateMid writes the midpoint back into dpP0 so the fold label sits halfway along the
        ' fold line.
        Call LocateMid(dpP0, dpP1, dpP0)
        Call DrawFoldlineText(100, dpP0, 90)
        dpP0.X = 0 : dpP0.Y = udtSetting.Length
        dpP1.X = -0.25 : dpP1.Y = udtSetting.Length + 0.1
        ' Neck end of the shoulder at twice the neck radius both left and up; the arc passes
        ' through a point just left of and slightly above the centre front top.
        dpP2.X = -(Neck * 2) : dpP2.Y = udtSetting.Length + (Neck * 2)
        Call AddArcBP(dpP0, dpP1, dpP2)
        NeckLength = LENGTHOFARC(dpP0, dpP1, dpP2)
        Call LocateMidArc(dpP0, dpP1, dpP2, P0)
        Call RectangleMarking(P0)
        'calculate the Dart leg = to total leg length
        BotDart.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        ' Lower dart point sits on the side seam, half a dart width below the body top.
        BotDart.Y = udtSetting.Length - (dDartWidth / 2)
        ' Distance from BotDart to the centre of the leg hole, minus the radius, so the dart leg
        ' stops at the circle edge rather than the centre.
        LegLength = LINELENGTH(LegCenter, BotDart) - dRadius
        Call Locate(BotDart, LegCenter, LegLength, DartPt)
        dpP0.X = -(Neck * 2) : dpP0.Y = udtSetting.Length + (Neck * 2)
        dpP1.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        dpP1.Y = udtSetting.Length
        ' TopDart starts half a dart width from the side-top corner along the line toward the neck
        ' end.
        Call Locate(dpP1, dpP0, dDartWidth / 2, TopDart)
        ' TopDart is then re-placed relative to DartPt at LegLength, passing TopDart as both
        ' reference and output, so both dart legs share the same length.
        Call Locate(DartPt, TopDart, LegLength, TopDart)
        dpP0.X = -(Neck * 2) : dpP0.Y = udtSetting.Length + (Neck * 2)
        ' Shoulder line from the neck end to the upper dart point.
        Call AddLineBP(dpP0, TopDart)
        dpP0.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        dpP0.Y = udtSetting.Length - (dDartWidth / 2)
        dpP1.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        dpP1.Y = 0
        ' Side seam runs from the lower dart point down to the hem; the stretch between BotDart
        ' and TopDart is closed by the dart drawing below.
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        ' Upper leg-hole arc: it starts at the circle's rightmost point, passes over the top, and
        ' ends where the line toward TopDart crosses the circle; its length goes into LegLength1.
        dpP0.X = LegCenter.X + dRadius : dpP0.Y = LegCenter.Y
        dpP1.X = LegCenter.X : dpP1.Y = LegCenter.Y + dRadius
        Call Locate(LegCenter, TopDart, dRadius, P3)
        Call DrawArcMarkings(dpP0, dpP1, P3)
        LegLength1 = LENGTHOFARC(dpP0, dpP1, P3)
        ' Lower leg-hole arc mirrors the upper one, going under the centre to the point aimed at
        ' BotDart.
        dpP0.X = LegCenter.X + dRadius : dpP0.Y = LegCenter.Y
        dpP1.X = LegCenter.X : dpP1.Y = LegCenter.Y - dRadius
        Call Locate(LegCenter, BotDart, dRadius, P4)
        Call DrawArcMarkings(dpP0, dpP1, P4)
        LegLength2 = LENGTHOFARC(dpP0, dpP1, P4)
        'Draw Top part of dart leg'
        Call DrawDartLeg(P3, TopDart)
        'Draw Bottom part of dart leg
        Call DrawDartLeg(P4, BotDart)
        'Draw the True part of Dart
        Call TrueDartEnd(TopDart, BotDart, LegCenter)
        Call SmallCircleMarking(P3)
        Call SmallCircleMarking(P4)
        ' The leg piece width must equal the full leg-hole perimeter used, so it is the sum of the
        ' two measured arcs.
        SleeveOpening = LegLength1 + LegLength2
        ' The start point lies SeamAll inside the leg-hole radius, so the circle drawn here is
        ' smaller than the leg hole by the seam allowance; with SeamAll 0 it coincides with the
        ' hole.
        dpP1.X = LegCenter.X - dRadius + udtSetting.SeamAll
        dpP1.Y = LegCenter.Y        ' Point at start of circle
        Call AddCircleBP(LegCenter, dpP1)
        ' Label sits a quarter of the width left of centre front, at mid length.
        dpP0.X = -(udtSetting.Width / 4) : dpP0.Y = udtSetting.Length / 2
        gsPieceName = "Shirt"
        Call DrawStyleText(dpP0, 100)
'-----------------------------------------------------------------
        'layer 104 Back
        'this is duplicate for collar
        Call gActiveCAD.SetLayer(-1, 104)
        Call gActiveCAD.SetColor(-1, colUBack)

        dpP0.X = 0 : dpP0.Y = udtSetting.Length
        ' The neck arc is redrawn with a 0.15 rise instead of 0.1 and ends at P1, a point located
        ' 0.25 along the arc from the shoulder end, so the collar's neck edge is shorter than the
        ' body's.
        dpP1.X = -0.25 : dpP1.Y = udtSetting.Length + 0.15
        dpP2.X = -(Neck * 2) : dpP2.Y = udtSetting.Length + (Neck * 2)
        Call LocatePtArc(dpP2, dpP1, dpP0, 0.25, P1)
        Call AddArcBP(dpP0, dpP1, P1)
        ' Fetches the handle of the arc just added and tags it with a copy count of 3 through
        ' extended data.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        Call SetNumCopiesXData(glEHandle0, 3)
        Call LocateMidArc(dpP0, dpP1, dpP2, P0)    'arc at neck
        Call RectangleMarking(P0)       'location of collar
        ' Grainline runs straight down from 0.25 below the neck-arc midpoint to one collar width
        ' below it.
        dpGrain0.X = P0.X : dpGrain0.Y = P0.Y - 0.25
        dpGrain1.X = P0.X : dpGrain1.Y = P0.Y - udtSetting.CollarWidth
        Call DrawGrainline(dpGrain0, dpGrain1)
        'collar'
        dpP0.X = -(Neck * 2) : dpP0.Y = udtSetting.Length + (Neck * 2)
        ' Outer collar corner: first placed CollarWidth + 1 from the neck end toward TopDart, then
        ' swung 20 degrees by LinePt at that same distance.
        Call Locate(dpP0, TopDart, udtSetting.CollarWidth + 1, P0)
        Call LinePt(dpP0, P0, udtSetting.CollarWidth + 1, DEG2RAD(20), P0)
        Call AddLineBP(P1, P0)
        'front neck
        dpP0.X = -0.25
        ' The inner front neck arc is the upper arc shifted down by CollarWidth, nudged 0.25 left,
        ' and ending at the outer corner P0.
        dpP0.Y = udtSetting.Length - udtSetting.CollarWidth
        dpP1.X = -0.5
        dpP1.Y = udtSetting.Length + 0.15 - udtSetting.CollarWidth
        Call AddArcBP(dpP0, dpP1, P0)
        'back
        dpP0.X = 0 : dpP0.Y = udtSetting.Length
        ' Closes the collar back edge from the centre-front top down to the start of the lower
        ' arc.
        dpP1.X = -0.25
        dpP1.Y = udtSetting.Length - udtSetting.CollarWidth
        Call AddLineBP(dpP0, dpP1)
        'shade text
        dpP0.X = P0.X + 2
        dpP0.Y = P0.Y - 1.5
        gsPieceName = "Collar"
        Call DrawText(dpP0, 104)
'----------------------------------------------------
        Call gActiveCAD.SetLayer(-1, 102)
        Call gActiveCAD.SetColor(-1, colUSFront)
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = udtSetting.LegLength
        Call AddLineBP(dpP0, dpP1)
        Call LocateMid(dpP0, dpP1, P0)
        ' Side notches at the midpoints of both vertical edges mark matching points when the tube
        ' is joined.
        Call LeftNotch(P0)
        dpP0.X = 0 : dpP0.Y = udtSetting.LegLength
        dpP1.X = SleeveOpening : dpP1.Y = udtSetting.LegLength
        Call AddLineBP(dpP0, dpP1)
        ' Circles at the top corners pair with the circles at P3 and P4 on the body, the ends of
        ' the leg-hole arcs.
        Call SmallCircleMarking(dpP0)
        Call SmallCircleMarking(dpP1)
        dpP0.X = SleeveOpening : dpP0.Y = udtSetting.LegLength
        dpP1.X = SleeveOpening : dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        Call LocateMid(dpP0, dpP1, P0)
        Call RightNotch(P0)
        dpP0.X = SleeveOpening : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        ' Grainline is centred across the width and inset 0.5 from top and bottom.
        dpGrain0.X = SleeveOpening / 2 : dpGrain0.Y = udtSetting.LegLength - 0.5
        dpGrain1.X = SleeveOpening / 2 : dpGrain1.Y = 0.5
        Call DrawGrainline(dpGrain0, dpGrain1)
        dpP0.X = SleeveOpening / 4 : dpP0.Y = 2
        gsPieceName = "Front Leg"
        Call DrawText(dpP0, 102)
        ' Seam allowance is added only for a positive SeamAll; the body and collar pass True and
        ' the leg piece passes False.
        If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(102, colUSFront, False)
        ' Shifts the collar layer 10 units and the leg layer 5 units in X so the pieces do not
        ' overlap the body.
        dpP0.X = 10 : dpP0.Y = 0
        Call SeparatePieces(104, dpP0)
        dpP0.X = 5 : dpP0.Y = 0
        Call SeparatePieces(102, dpP0)
    End Sub
    ''' <summary>
    ''' Repeats Shirt step for step with identical geometry, layers and labels, including the body
    ''' piece name "Shirt", so a change made to one routine is not reflected in the other.
    ''' </summary>
    Friend Sub Tank()
        udtSetting.CirEase = 1 + (udtMeas.BodyCir / 16)
        udtSetting.NeckEase = 1 + (udtMeas.NeckCir / 16)
        udtSetting.LegEase = 1 + (udtMeas.BodyCir / 16)
        Neck = (udtMeas.NeckCir + udtSetting.NeckEase) / 6.28318530717958
        dDartWidth = 0.25 + (udtMeas.NeckCir / 16)
        dRadius = ((udtMeas.FLegCir + 2) / 6.28318530717958)
        LegCenter.X = -(((udtMeas.BodyCir + udtSetting.CirEase) / 2) - (udtMeas.LegSpan / 2)) + dRadius
        LegCenter.Y = udtSetting.Length - dRadius - 0.25
        Call gActiveCAD.SetLayer(-1, 100)
        Call gActiveCAD.SetColor(-1, colUFront)
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = udtSetting.Length
        Call DrawCF(dpP0, dpP1)
        dpP0.X = 0 : dpP0.Y = udtSetting.Length / 2
        Call DrawCFText(100, dpP0)
        dpP0.X = 3 : dpP0.Y = udtSetting.Length
        dpP1.X = 3 : dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = 3 : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = 3 : dpP0.Y = udtSetting.Length
        dpP1.X = 0 : dpP1.Y = udtSetting.Length
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = 1 : dpP0.Y = udtSetting.Length
        dpP1.X = 1 : dpP1.Y = 0
        Call DrawMarkings(dpP0, dpP1)
        Call LocateMid(dpP0, dpP1, dpP0)
        Call DrawFoldlineText(100, dpP0, 90)
        dpP0.X = 0 : dpP0.Y = udtSetting.Length
        dpP1.X = -0.25 : dpP1.Y = udtSetting.Length + 0.1
        dpP2.X = -(Neck * 2) : dpP2.Y = udtSetting.Length + (Neck * 2)
        Call AddArcBP(dpP0, dpP1, dpP2)
        NeckLength = LENGTHOFARC(dpP0, dpP1, dpP2)
        Call LocateMidArc(dpP0, dpP1, dpP2, P0)
        Call RectangleMarking(P0)
        'calculate the Dart leg = to total leg length
        BotDart.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        BotDart.Y = udtSetting.Length - (dDartWidth / 2)
        LegLength = LINELENGTH(LegCenter, BotDart) - dRadius
        Call Locate(BotDart, LegCenter, LegLength, DartPt)
        dpP0.X = -(Neck * 2) : dpP0.Y = udtSetting.Length + (Neck * 2)
        dpP1.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        dpP1.Y = udtSetting.Length
        Call Locate(dpP1, dpP0, dDartWidth / 2, TopDart)
        Call Locate(DartPt, TopDart, LegLength, TopDart)
        dpP0.X = -(Neck * 2) : dpP0.Y = udtSetting.Length + (Neck * 2)
        Call AddLineBP(dpP0, TopDart)
        dpP0.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        dpP0.Y = udtSetting.Length - (dDartWidth / 2)
        dpP1.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = -((udtMeas.BodyCir + udtSetting.CirEase) / 2)
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = LegCenter.X + dRadius : dpP0.Y = LegCenter.Y
        dpP1.X = LegCenter.X : dpP1.Y = LegCenter.Y + dRadius
        Call Locate(LegCenter, TopDart, dRadius, P3)
        Call DrawArcMarkings(dpP0, dpP1, P3)
        LegLength1 = LENGTHOFARC(dpP0, dpP1, P3)
        dpP0.X = LegCenter.X + dRadius : dpP0.Y = LegCenter.Y
        dpP1.X = LegCenter.X : dpP1.Y = LegCenter.Y - dRadius
        Call Locate(LegCenter, BotDart, dRadius, P4)
        Call DrawArcMarkings(dpP0, dpP1, P4)
        LegLength2 = LENGTHOFARC(dpP0, dpP1, P4)
        'Draw Top part of dart leg'
        Call DrawDartLeg(P3, TopDart)
        'Draw Bottom part of dart leg
        Call DrawDartLeg(P4, BotDart)
        'Draw the True part of Dart
        Call TrueDartEnd(TopDart, BotDart, LegCenter)
        Call SmallCircleMarking(P3)
        Call SmallCircleMarking(P4)
        SleeveOpening = LegLength1 + LegLength2
        dpP1.X = LegCenter.X - dRadius + udtSetting.SeamAll
        dpP1.Y = LegCenter.Y        ' Point at start of circle
        Call AddCircleBP(LegCenter, dpP1)
        dpP0.X = -(udtSetting.Width / 4) : dpP0.Y = udtSetting.Length / 2
        gsPieceName = "Shirt"
        Call DrawStyleText(dpP0, 100)
'-----------------------------------------------------------------
        'layer 104 Back
        'this is duplicate for collar
        Call gActiveCAD.SetLayer(-1, 104)
        Call gActiveCAD.SetColor(-1, colUBack)

        dpP0.X = 0 : dpP0.Y = udtSetting.Length
        dpP1.X = -0.25 : dpP1.Y = udtSetting.Length + 0.15
        dpP2.X = -(Neck * 2) : dpP2.Y = udtSetting.Length + (Neck * 2)
        Call LocatePtArc(dpP2, dpP1, dpP0, 0.25, P1)
        Call AddArcBP(dpP0, dpP1, P1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        Call SetNumCopiesXData(glEHandle0, 3)
        Call LocateMidArc(dpP0, dpP1, dpP2, P0)    'arc at neck
        Call RectangleMarking(P0)       'location of collar
        dpGrain0.X = P0.X : dpGrain0.Y = P0.Y - 0.25
        dpGrain1.X = P0.X : dpGrain1.Y = P0.Y - udtSetting.CollarWidth
        Call DrawGrainline(dpGrain0, dpGrain1)
        'collar'
        dpP0.X = -(Neck * 2) : dpP0.Y = udtSetting.Length + (Neck * 2)
        Call Locate(dpP0, TopDart, udtSetting.CollarWidth + 1, P0)
        Call LinePt(dpP0, P0, udtSetting.CollarWidth + 1, DEG2RAD(20), P0)
        Call AddLineBP(P1, P0)
        'front neck
        dpP0.X = -0.25
        dpP0.Y = udtSetting.Length - udtSetting.CollarWidth
        dpP1.X = -0.5
        dpP1.Y = udtSetting.Length + 0.15 - udtSetting.CollarWidth
        Call AddArcBP(dpP0, dpP1, P0)
        'back
        dpP0.X = 0 : dpP0.Y = udtSetting.Length
        dpP1.X = -0.25
        dpP1.Y = udtSetting.Length - udtSetting.CollarWidth
        Call AddLineBP(dpP0, dpP1)
        'shade text
        dpP0.X = P0.X + 2
        dpP0.Y = P0.Y - 1.5
        gsPieceName = "Collar"
        Call DrawText(dpP0, 104)
'----------------------------------------------------
        Call gActiveCAD.SetLayer(-1, 102)
        Call gActiveCAD.SetColor(-1, colUSFront)
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = udtSetting.LegLength
        Call AddLineBP(dpP0, dpP1)
        Call LocateMid(dpP0, dpP1, P0)
        Call LeftNotch(P0)
        dpP0.X = 0 : dpP0.Y = udtSetting.LegLength
        dpP1.X = SleeveOpening : dpP1.Y = udtSetting.LegLength
        Call AddLineBP(dpP0, dpP1)
        Call SmallCircleMarking(dpP0)
        Call SmallCircleMarking(dpP1)
        dpP0.X = SleeveOpening : dpP0.Y = udtSetting.LegLength
        dpP1.X = SleeveOpening : dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        Call LocateMid(dpP0, dpP1, P0)
        Call RightNotch(P0)
        dpP0.X = SleeveOpening : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        dpGrain0.X = SleeveOpening / 2 : dpGrain0.Y = udtSetting.LegLength - 0.5
        dpGrain1.X = SleeveOpening / 2 : dpGrain1.Y = 0.5
        Call DrawGrainline(dpGrain0, dpGrain1)
        dpP0.X = SleeveOpening / 4 : dpP0.Y = 2
        gsPieceName = "Front Leg"
        Call DrawText(dpP0, 102)
        If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(102, colUSFront, False)
        dpP0.X = 10 : dpP0.Y = 0
        Call SeparatePieces(104, dpP0)
        dpP0.X = 5 : dpP0.Y = 0
        Call SeparatePieces(102, dpP0)
    End Sub
End Module
