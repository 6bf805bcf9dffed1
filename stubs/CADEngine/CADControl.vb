' Stand-in for the CAD engine control CADEngine.NET.CADControl (not available here): a working replacement
' control written from its callers in src/. This part: entities, settings, queries, selection and edits.
' Drawing units are those of the program (inches); angles are radians.
Imports System.Collections.Generic
Imports System.Drawing
Imports System.Windows.Forms

Namespace CADEngine.NET

    Partial Public Class CADControl
        Inherits Control

        Friend mDwg As New Drawing
        ' current settings for new entities
        Private mCurLayer As Integer
        Private mCurColor As Color = Color.Black
        Private mCurLineType As Integer
        Private mCurLineWidth As Integer
        Private mCurTextHeight As Double = 1
        Private mCurTextAngle As Double
        Private mCurrentEntity As Long = -1
        ' selection filter (-1 / Nothing = any)
        Private mFilterActive As Boolean
        Private mFilterKind As Integer = -1
        Private mFilterLayer As Long = -1
        Private mFilterColor As Color? = Nothing
        Private mFilterLineType As Integer = -1
        Private mFilterWidth As Integer = -1
        Private ReadOnly mLockedLayers As New HashSet(Of Integer)
        Private mAddToSelection As Boolean
        ' iteration over the entity section or one symbol definition
        Private mSection As BlockDef
        ' seam allowance output
        Private mSeamLayer As Integer
        Private mSeamColor As Color = Color.Black

        Public Event SelectObjectEvent()
        Public Event DeleteKey()
        Public Event DrawingModified()
        Public Event EnterKey()
        Public Event EscapeKey()
        Public Event SpaceBar()
        Public Event NewCommand(id As Integer)
        Public Event ToolComplete(id As Integer)
        Public Event UserToolLButtonDown(x As Double, y As Double)

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or
                     ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            BackColor = Color.White
            InitView()
        End Sub

        Private mBorderStyle As BorderStyle = BorderStyle.None
        Public Property BorderStyle As BorderStyle
            Get
                Return mBorderStyle
            End Get
            Set(value As BorderStyle)
                mBorderStyle = value
                Invalidate()
            End Set
        End Property

        Private Sub Modified()
            RaiseEvent DrawingModified()
            Invalidate()
        End Sub

        Private Function GetEnt(h As Long) As Ent
            Dim e = mDwg.Find(h)
            If e Is Nothing OrElse e.Erased Then Return Nothing
            Return e
        End Function

        ' ================================================================ adding entities

        Private Function NewEnt(kind As Integer, ParamArray pts As PD()) As Ent
            Dim e As New Ent With {.Kind = kind, .Layer = mCurLayer, .Color = mCurColor, .LineType = mCurLineType,
                                   .LineWidth = mCurLineWidth, .TextHeight = mCurTextHeight, .Angle = mCurTextAngle}
            e.Pts.AddRange(pts)
            Return e
        End Function

        Private Function AddEnt(e As Ent) As Boolean
            mDwg.Add(e)
            Modified()
            Return True
        End Function

        Public Function AddLine(x1 As Double, y1 As Double, x2 As Double, y2 As Double) As Boolean
            Return AddEnt(NewEnt(KLine, New PD(x1, y1), New PD(x2, y2)))
        End Function

        ''' <summary>Arc through three points: start, a point on the arc, end.</summary>
        Public Function AddArc(x1 As Double, y1 As Double, x2 As Double, y2 As Double, x3 As Double, y3 As Double) As Boolean
            Dim c As PD, r, a0, sp As Double
            If Not ArcFrom3(New PD(x1, y1), New PD(x2, y2), New PD(x3, y3), c, r, a0, sp) Then Return False
            Return AddEnt(NewEnt(KArc, New PD(x1, y1), New PD(x2, y2), New PD(x3, y3)))
        End Function

        ''' <summary>Circle from its centre and a point on it.</summary>
        Public Function AddCircle(cx As Double, cy As Double, px As Double, py As Double) As Boolean
            If cx = px AndAlso cy = py Then Return False
            Return AddEnt(NewEnt(KCircle, New PD(cx, cy), New PD(px, py)))
        End Function

        Public Function AddPoint(x As Double, y As Double) As Boolean
            Return AddEnt(NewEnt(KPoint, New PD(x, y)))
        End Function

        ''' <summary>Parabola from start point, control point (where the end tangents meet) and end point.</summary>
        Public Function AddParabola(x1 As Double, y1 As Double, x2 As Double, y2 As Double, x3 As Double, y3 As Double) As Boolean
            Return AddEnt(NewEnt(KParabola, New PD(x1, y1), New PD(x2, y2), New PD(x3, y3)))
        End Function

        ''' <summary>Text with its base line starting at (x, y), in the current text height and angle.</summary>
        Public Function AddText(x As Double, y As Double, text As String) As Boolean
            Dim e = NewEnt(KText, New PD(x, y))
            e.Text = If(text, "")
            Return AddEnt(e)
        End Function

        ''' <summary>Image (kind 125) from a picture file, lower left corner at (x, y), w wide and h high; False when the file can't be read.</summary>
        Public Function AddImage(fileName As String, x As Double, y As Double, w As Double, h As Double) As Boolean
            If w <= 0 OrElse h <= 0 OrElse LoadImageFile(If(fileName, "")) Is Nothing Then Return False
            Dim e = NewEnt(KImage, New PD(x, y), New PD(x + w, y), New PD(x, y + h))
            e.Text = fileName
            Return AddEnt(e)
        End Function

        Public Function AddSymbol(name As String, x As Double, y As Double) As Boolean
            Return SymbolPlace(name, x, y)
        End Function

        ''' <summary>Places a symbol (block) at (x, y), scale 1, angle 0.</summary>
        Public Function SymbolPlace(name As String, x As Double, y As Double) As Boolean
            If name Is Nothing OrElse Not mDwg.Blocks.ContainsKey(name) Then Return False
            Dim e = NewEnt(KSymbol, New PD(x, y))
            e.Text = mDwg.Blocks(name).Name
            e.Angle = 0
            Return AddEnt(e)
        End Function

        ' ================================================================ current settings / entity attributes

        Public Sub SetLayer(lLayer As Long)
            mCurLayer = CInt(lLayer)
        End Sub

        Public Sub SetLayer(lHandle As Long, lLayer As Long)
            SetValue(lHandle, Sub() mCurLayer = CInt(lLayer), Sub(e) e.Layer = CInt(lLayer))
        End Sub

        Public Sub SetColor(lColor As Color)
            mCurColor = lColor
        End Sub

        Public Sub SetColor(lHandle As Long, lColor As Color)
            SetValue(lHandle, Sub() mCurColor = lColor, Sub(e) e.Color = lColor)
        End Sub

        Public Sub SetLineType(lHandle As Long, lLineType As Integer)
            SetValue(lHandle, Sub() mCurLineType = lLineType, Sub(e) e.LineType = lLineType)
        End Sub

        Public Sub SetLineWidth(lHandle As Long, lWidth As Integer)
            SetValue(lHandle, Sub() mCurLineWidth = lWidth, Sub(e) e.LineWidth = lWidth)
        End Sub

        Public Sub SetTextHeight(lHandle As Long, dHeight As Double)
            SetValue(lHandle, Sub() mCurTextHeight = dHeight, Sub(e) e.TextHeight = dHeight, True)
        End Sub

        Public Sub SetTextAngle(lHandle As Long, dAngle As Double)
            SetValue(lHandle, Sub() mCurTextAngle = dAngle, Sub(e) e.Angle = dAngle, True)
        End Sub

        ''' <summary>
        ''' Handle -1 sets the value for new entities, otherwise the entity's own (a text's only, for
        ''' the text settings).
        ''' </summary>
        Private Sub SetValue(lHandle As Long, setCurrent As Action, setEntity As Action(Of Ent), Optional bTextOnly As Boolean = False)
            If lHandle = -1 Then
                setCurrent()
            Else
                Dim e = GetEnt(lHandle)
                If e Is Nothing OrElse (bTextOnly AndAlso e.Kind <> KText) Then Exit Sub
                setEntity(e)
                Modified()
            End If
        End Sub

        Public Sub SetCurrentEntity(lHandle As Long)
            mCurrentEntity = lHandle
        End Sub

        Public Sub SetSeamAllowanceColor(c As Color)
            mSeamColor = c
        End Sub

        Public Sub SetSeamAllowanceLayer(layer As Integer)
            mSeamLayer = layer
        End Sub

        Public Sub SetLayerLock(layer As Integer, locked As Boolean)
            If locked Then mLockedLayers.Add(layer) Else mLockedLayers.Remove(layer)
        End Sub

        Public Function SetXData(lHandle As Long, index As Integer, value As Long) As Boolean
            Dim e = GetEnt(lHandle)
            If e Is Nothing Then Return False
            e.XData(index) = value
            Return True
        End Function

        ''' <summary>The value kept in an XData slot; 0 when the slot or entity has none.</summary>
        Public Function GetXData(lHandle As Long, index As Integer) As Long
            Dim e = GetEnt(lHandle)
            Dim v As Long = 0
            If e IsNot Nothing Then e.XData.TryGetValue(index, v)
            Return v
        End Function

        ' ================================================================ iteration and queries

        Private Function SectionList() As List(Of Ent)
            If mSection IsNot Nothing AndAlso mDwg.Blocks.ContainsKey(mSection.Name) Then Return mSection.Ents
            mSection = Nothing
            Return mDwg.Ents
        End Function

        Public Function SetDefSection(name As String) As Boolean
            Dim b As BlockDef = Nothing
            If name Is Nothing OrElse Not mDwg.Blocks.TryGetValue(name, b) Then Return False
            mSection = b
            Return True
        End Function

        Public Function SetEntitySection() As Boolean
            mSection = Nothing
            Return True
        End Function

        Private Function NextIn(list As List(Of Ent), after As Long, onlySelected As Boolean, ByRef h As Long) As Boolean
            Dim start = 0
            If after <> Long.MinValue Then
                Dim i = list.FindIndex(Function(x) x.Handle = after)
                If i >= 0 Then
                    start = i + 1
                Else
                    start = list.FindIndex(Function(x) x.Handle > after)
                    If start < 0 Then Return False
                End If
            End If
            For i = start To list.Count - 1
                Dim e = list(i)
                If e.Erased Then Continue For
                If onlySelected AndAlso Not e.Selected Then Continue For
                h = e.Handle
                Return True
            Next
            Return False
        End Function

        Public Function First(ByRef lHandle As Long) As Boolean
            Return NextIn(SectionList(), Long.MinValue, False, lHandle)
        End Function

        Public Function [Next](ByRef lHandle As Long) As Boolean
            Return NextIn(SectionList(), lHandle, False, lHandle)
        End Function

        ''' <summary>Handle of the newest entity of the drawing.</summary>
        Public Function Last(ByRef lHandle As Long) As Boolean
            For i = mDwg.Ents.Count - 1 To 0 Step -1
                If Not mDwg.Ents(i).Erased Then
                    lHandle = mDwg.Ents(i).Handle
                    Return True
                End If
            Next
            Return False
        End Function

        Public Function FirstSelected(ByRef lHandle As Long) As Boolean
            Return NextIn(mDwg.Ents, Long.MinValue, True, lHandle)
        End Function

        Public Function NextSelected(ByRef lHandle As Long) As Boolean
            Return NextIn(mDwg.Ents, lHandle, True, lHandle)
        End Function

        Public Function IsValid(lHandle As Long) As Boolean
            Return GetEnt(lHandle) IsNot Nothing
        End Function

        ''' <summary>Kind number (1 line, 2 point, 3 circle, 7 text, 8 arc, 14 symbol, 102 parabola, 125 image); -1 if invalid.</summary>
        Public Function GetKind(lHandle As Long) As Long
            Dim e = GetEnt(lHandle)
            If e Is Nothing Then Return -1
            Return e.Kind
        End Function

        Public Function GetLayer(lHandle As Long) As Long
            Dim e = GetEnt(lHandle)
            If e Is Nothing Then Return -1
            Return e.Layer
        End Function

        Public Function GetLayerIndex(lHandle As Long) As Long
            Return GetLayer(lHandle)
        End Function

        Public Function GetLayerHasData(layer As Integer) As Boolean
            Return mDwg.Ents.Exists(Function(e) Not e.Erased AndAlso e.Layer = layer)
        End Function

        Public Function IsDrawingEmpty() As Boolean
            Return Not mDwg.Ents.Exists(Function(e) Not e.Erased)
        End Function

        Public Sub ClearDrawing()
            mDwg.Clear()
            mSection = Nothing
            Invalidate()
        End Sub

        Public Sub PurgeErased()
            mDwg.PurgeErased()
        End Sub

        Public Function FoundSymbolName(name As String) As Boolean
            Return name IsNot Nothing AndAlso mDwg.Blocks.ContainsKey(name)
        End Function

        Public Function GetSymbolName(lHandle As Long) As String
            Dim e = GetEnt(lHandle)
            If e Is Nothing OrElse e.Kind <> KSymbol Then Return ""
            Return e.Text
        End Function

        Public Function GetSymScale(lHandle As Long, ByRef sx As Double, ByRef sy As Double) As Boolean
            Dim e = GetEnt(lHandle)
            If e Is Nothing OrElse e.Kind <> KSymbol Then Return False
            sx = e.ScaleX : sy = e.ScaleY
            Return True
        End Function

        Public Function SetSymScale(lHandle As Long, sx As Double, sy As Double) As Boolean
            Dim e = GetEnt(lHandle)
            If e Is Nothing OrElse e.Kind <> KSymbol OrElse sx = 0 OrElse sy = 0 Then Return False
            e.ScaleX = sx : e.ScaleY = sy
            Modified()
            Return True
        End Function

        Public Function GetSymAngle(lHandle As Long) As Double
            Dim e = GetEnt(lHandle)
            If e Is Nothing OrElse e.Kind <> KSymbol Then Return 0
            Return e.Angle
        End Function

        Public Function SetSymAngle(lHandle As Long, dAngle As Double) As Boolean
            Dim e = GetEnt(lHandle)
            If e Is Nothing OrElse e.Kind <> KSymbol Then Return False
            e.Angle = dAngle
            Modified()
            Return True
        End Function

        Public Function GetTextString(lHandle As Long) As String
            Dim e = GetEnt(lHandle)
            If e Is Nothing OrElse e.Kind <> KText Then Return ""
            Return e.Text
        End Function

        Private Function Polys(e As Ent) As List(Of PD())
            Dim l As New List(Of PD())
            Flatten(e, Affine.Identity, mDwg.Blocks, l)
            Return l
        End Function

        Public Function EntityLength(lHandle As Long, ByRef dLength As Double) As Boolean
            Dim e = GetEnt(lHandle)
            If e Is Nothing Then Return False
            dLength = EntLength(e, mDwg.Blocks)
            Return True
        End Function

        ''' <summary>Centre of a circle or arc; for other entities the middle of their extents.</summary>
        Public Function ComputeCenter(lHandle As Long, ByRef x As Double, ByRef y As Double) As Boolean
            Dim e = GetEnt(lHandle)
            If e Is Nothing Then Return False
            If e.Kind = KCircle Then
                x = e.Pts(0).X : y = e.Pts(0).Y
                Return True
            End If
            If e.Kind = KArc Then
                Dim c As PD, r, a0, sp As Double
                If ArcFrom3(e.Pts(0), e.Pts(1), e.Pts(2), c, r, a0, sp) Then
                    x = c.X : y = c.Y
                    Return True
                End If
            End If
            Dim mn, mx As PD
            If Not Extents(Polys(e), mn, mx) Then Return False
            x = (mn.X + mx.X) / 2 : y = (mn.Y + mx.Y) / 2
            Return True
        End Function

        Public Function GetEntityExtents(lHandle As Long, ByRef minX As Double, ByRef minY As Double, ByRef maxX As Double, ByRef maxY As Double) As Boolean
            Dim e = GetEnt(lHandle)
            If e Is Nothing Then Return False
            Dim mn, mx As PD
            If Not Extents(Polys(e), mn, mx) Then Return False
            minX = mn.X : minY = mn.Y : maxX = mx.X : maxY = mx.Y
            Return True
        End Function

        ''' <summary>Centre, radius, start angle and signed span (radians, negative = clockwise) of an arc or circle.</summary>
        Public Sub GetArcData(lHandle As Long, ByRef cx As Double, ByRef cy As Double, ByRef radius As Double, ByRef startAngle As Double, ByRef spanAngle As Double)
            Dim e = GetEnt(lHandle)
            If e Is Nothing Then Exit Sub
            If e.Kind = KCircle Then
                cx = e.Pts(0).X : cy = e.Pts(0).Y : radius = Dist(e.Pts(0), e.Pts(1))
                startAngle = Math.Atan2(e.Pts(1).Y - cy, e.Pts(1).X - cx) : spanAngle = TwoPi
            ElseIf e.Kind = KArc Then
                Dim c As PD, r, a0, sp As Double
                If ArcFrom3(e.Pts(0), e.Pts(1), e.Pts(2), c, r, a0, sp) Then
                    cx = c.X : cy = c.Y : radius = r : startAngle = a0 : spanAngle = sp
                End If
            End If
        End Sub

        ''' <summary>Defining point by index: line 0/1 = ends; arc 0 start, 1 middle, 2 end; circle 0 centre, 1 on circle;
        ''' text/symbol/point 0 = insertion point; parabola 0 start, 1 control, 2 end; image 0, 1, 2 corners.</summary>
        Public Sub GetPoint(lHandle As Long, index As Integer, ByRef x As Double, ByRef y As Double)
            Dim e = GetEnt(lHandle)
            If e Is Nothing OrElse index < 0 OrElse index >= e.Pts.Count Then Exit Sub
            x = e.Pts(index).X : y = e.Pts(index).Y
        End Sub

        Public Sub SetPoint(lHandle As Long, index As Integer, x As Double, y As Double)
            Dim e = GetEnt(lHandle)
            If e Is Nothing OrElse index < 0 OrElse index >= e.Pts.Count Then Exit Sub
            e.Pts(index) = New PD(x, y)
            Modified()
        End Sub

        ''' <summary>Nearest entity within the pick distance of (x, y); -1 when none.</summary>
        Public Function FindEntity(x As Double, y As Double) As Long
            Dim e = PickAt(New PD(x, y), False)
            If e Is Nothing Then Return -1
            Return e.Handle
        End Function

        Private Function PickAt(p As PD, filtered As Boolean) As Ent
            Dim tol = PickTolerance()
            Dim best As Ent = Nothing, bestD = Double.MaxValue
            For Each e In mDwg.Ents
                If e.Erased Then Continue For
                If filtered AndAlso Not Selectable(e) Then Continue For
                Dim pls = Polys(e)
                Dim d = PolyDist(p, pls)
                If InsideBox(e, Affine.Identity, p, 0) Then d = 0
                If d <= tol AndAlso d <= bestD Then
                    best = e : bestD = d
                End If
            Next
            Return best
        End Function

        ''' <summary>True when p lies inside the box of a text or image, or of one a symbol holds.</summary>
        Private Function InsideBox(e As Ent, m As Affine, p As PD, depth As Integer) As Boolean
            Select Case e.Kind
                Case KText, KImage
                    Dim pls As New List(Of PD())
                    Flatten(e, m, mDwg.Blocks, pls)
                    Dim mn, mx As PD
                    Return Extents(pls, mn, mx) AndAlso p.X >= mn.X AndAlso p.X <= mx.X AndAlso p.Y >= mn.Y AndAlso p.Y <= mx.Y
                Case KSymbol
                    Dim bd As BlockDef = Nothing
                    If depth < 16 AndAlso mDwg.Blocks.TryGetValue(e.Text, bd) Then
                        Dim mm = m.Compose(e.InsertMap())
                        For Each se In bd.Ents
                            If Not se.Erased AndAlso InsideBox(se, mm, p, depth + 1) Then Return True
                        Next
                    End If
            End Select
            Return False
        End Function

        ''' <summary>Point at a distance along an entity, measured from the end nearest (sx, sy). Returns 1 when found, 0 otherwise.</summary>
        Public Function LocatePointAlongAnEntity(lHandle As Long, sx As Double, sy As Double, dDist As Double, ByRef rx As Double, ByRef ry As Double) As Long
            Dim e = GetEnt(lHandle)
            If e Is Nothing Then Return 0
            Dim pls = Polys(e)
            If pls.Count = 0 Then Return 0
            Dim pl = pls(0)
            If pl.Length < 2 Then Return 0
            Dim s As New PD(sx, sy)
            If Dist(s, pl(pl.Length - 1)) < Dist(s, pl(0)) Then Array.Reverse(pl)
            If e.Kind = KLine Then Return LocatePointAlongALine(pl(0).X, pl(0).Y, pl(1).X, pl(1).Y, pl(0).X, pl(0).Y, dDist, rx, ry)
            If e.Kind = KArc Then
                Return LocatePointAlongAnArc(e.Pts(0).X, e.Pts(0).Y, e.Pts(1).X, e.Pts(1).Y, e.Pts(2).X, e.Pts(2).Y, pl(0).X, pl(0).Y, dDist, rx, ry)
            End If
            Dim r As PD
            If Not AlongPoly(pl, dDist, r) Then Return 0
            rx = r.X : ry = r.Y
            Return 1
        End Function

        ''' <summary>Point at distance d from (sx, sy) along the direction of the line, away from the line end nearest (sx, sy). Returns 1, or 0 for a line of no length.</summary>
        Public Shared Function LocatePointAlongALine(x1 As Double, y1 As Double, x2 As Double, y2 As Double, sx As Double, sy As Double, d As Double, ByRef rx As Double, ByRef ry As Double) As Long
            Dim a As New PD(x1, y1), b As New PD(x2, y2), s As New PD(sx, sy)
            Dim l = Dist(a, b)
            If l = 0 Then Return 0
            Dim ux = (b.X - a.X) / l, uy = (b.Y - a.Y) / l
            If Dist(s, b) < Dist(s, a) Then ux = -ux : uy = -uy
            rx = sx + ux * d : ry = sy + uy * d
            Return 1
        End Function

        ''' <summary>Point at arc length d along the three-point arc, from its end nearest (sx, sy). Returns 1, or 0 when d is past the arc or the points are in line.</summary>
        Public Shared Function LocatePointAlongAnArc(x1 As Double, y1 As Double, x2 As Double, y2 As Double, x3 As Double, y3 As Double, sx As Double, sy As Double, d As Double, ByRef rx As Double, ByRef ry As Double) As Long
            Dim c As PD, r, a0, sp As Double
            Dim ps As New PD(x1, y1), pe As New PD(x3, y3), s As New PD(sx, sy)
            If Not ArcFrom3(ps, New PD(x2, y2), pe, c, r, a0, sp) Then Return 0
            If d < 0 OrElse d > r * Math.Abs(sp) + 0.000000001 Then Return 0
            Dim da = d / r * Math.Sign(sp)
            Dim p As PD
            If Dist(s, pe) < Dist(s, ps) Then
                p = OnCircle(c, r, a0 + sp - da)
            Else
                p = OnCircle(c, r, a0 + da)
            End If
            rx = p.X : ry = p.Y
            Return 1
        End Function

        ''' <summary>Intersections of the line through (x1,y1)-(x2,y2) with the three-point arc. Returns how many (0, 1, 2); the second point repeats the first when there is one.</summary>
        Public Shared Function ComputeLineArcIntersection(x1 As Double, y1 As Double, x2 As Double, y2 As Double,
                                                         ax1 As Double, ay1 As Double, ax2 As Double, ay2 As Double, ax3 As Double, ay3 As Double,
                                                         ByRef ix1 As Double, ByRef iy1 As Double, ByRef ix2 As Double, ByRef iy2 As Double) As Long
            Dim c As PD, r, a0, sp As Double
            If Not ArcFrom3(New PD(ax1, ay1), New PD(ax2, ay2), New PD(ax3, ay3), c, r, a0, sp) Then Return 0
            Dim found As New List(Of PD)
            For Each p In LineCircle(New PD(x1, y1), New PD(x2, y2), c, r)
                If OnArc(Math.Atan2(p.Y - c.Y, p.X - c.X), a0, sp) Then found.Add(p)
            Next
            If found.Count = 0 Then Return 0
            ix1 = found(0).X : iy1 = found(0).Y
            Dim p2 = found(found.Count - 1)
            ix2 = p2.X : iy2 = p2.Y
            Return found.Count
        End Function

        ' ================================================================ selection

        Private Function Selectable(e As Ent) As Boolean
            If e.Erased OrElse mLockedLayers.Contains(e.Layer) Then Return False
            If Not mFilterActive Then Return True
            If mFilterKind <> -1 AndAlso e.Kind <> mFilterKind Then Return False
            If mFilterLayer <> -1 AndAlso e.Layer <> mFilterLayer Then Return False
            If mFilterColor.HasValue AndAlso e.Color.ToArgb() <> mFilterColor.Value.ToArgb() Then Return False
            If mFilterLineType <> -1 AndAlso e.LineType <> mFilterLineType Then Return False
            If mFilterWidth <> -1 AndAlso e.LineWidth <> mFilterWidth Then Return False
            Return True
        End Function

        ''' <summary>Selects every selectable entity; True when anything is selected afterwards.</summary>
        Public Function SelectAll() As Boolean
            For Each e In mDwg.Ents
                If Selectable(e) Then e.Selected = True
            Next
            Invalidate()
            Return IsAnythingSelected()
        End Function

        Public Function DeSelectAll() As Boolean
            For Each e In mDwg.Ents
                e.Selected = False
            Next
            Invalidate()
            Return True
        End Function

        Public Sub SelectObject(x As Double, y As Double)
            Dim e = PickAt(New PD(x, y), True)
            If Not mAddToSelection Then DeSelectAll()
            If e IsNot Nothing Then e.Selected = True
            Invalidate()
        End Sub

        ''' <summary>Adds the entities lying wholly inside the window to the selection.</summary>
        Public Sub SelectWindow(x1 As Double, y1 As Double, x2 As Double, y2 As Double)
            Dim mn As New PD(Math.Min(x1, x2), Math.Min(y1, y2)), mx As New PD(Math.Max(x1, x2), Math.Max(y1, y2))
            For Each e In mDwg.Ents
                If Not Selectable(e) Then Continue For
                Dim a, b As PD
                If Extents(Polys(e), a, b) AndAlso a.X >= mn.X AndAlso a.Y >= mn.Y AndAlso b.X <= mx.X AndAlso b.Y <= mx.Y Then e.Selected = True
            Next
            Invalidate()
        End Sub

        ''' <summary>Adds the entities inside or crossing the window to the selection.</summary>
        Public Sub SelectCrossing(x1 As Double, y1 As Double, x2 As Double, y2 As Double)
            Dim mn As New PD(Math.Min(x1, x2), Math.Min(y1, y2)), mx As New PD(Math.Max(x1, x2), Math.Max(y1, y2))
            For Each e In mDwg.Ents
                If Selectable(e) AndAlso Touches(Polys(e), mn, mx) Then e.Selected = True
            Next
            Invalidate()
        End Sub

        Public Sub SetSelected(lHandle As Long, selected As Boolean)
            Dim e = GetEnt(lHandle)
            If e Is Nothing Then Exit Sub
            e.Selected = selected
            Invalidate()
        End Sub

        Public Function GetSelectionCount() As Long
            Return mDwg.Ents.FindAll(Function(e) e.Selected AndAlso Not e.Erased).Count
        End Function

        Public Function IsAnythingSelected() As Boolean
            Return mDwg.Ents.Exists(Function(e) e.Selected AndAlso Not e.Erased)
        End Function

        Public Sub SetAddToSelection(add As Boolean)
            mAddToSelection = add
        End Sub

        ''' <summary>Filter on kind, layer, colour, line type and width; -1 matches anything.</summary>
        Public Function SetSelectionFilter(kind As Integer, layer As Long, color As Color, lineType As Integer, width As Integer) As Boolean
            mFilterKind = kind : mFilterLayer = layer : mFilterColor = color
            mFilterLineType = lineType : mFilterWidth = width
            Return True
        End Function

        ''' <summary>As above with the colour as an OLE colour number, -1 for any.</summary>
        Public Function SetSelectionFilter(kind As Integer, layer As Long, color As Integer, lineType As Integer, width As Integer) As Boolean
            mFilterKind = kind : mFilterLayer = layer
            mFilterColor = If(color = -1, CType(Nothing, Color?), ColorTranslator.FromOle(color))
            mFilterLineType = lineType : mFilterWidth = width
            Return True
        End Function

        Public Sub SetSelectionFilterActive(active As Boolean)
            mFilterActive = active
        End Sub

        Public Sub ClearSelectionFilter()
            mFilterKind = -1 : mFilterLayer = -1 : mFilterColor = Nothing : mFilterLineType = -1 : mFilterWidth = -1
        End Sub

        ' ================================================================ edits

        Private Function SelectedEnts() As List(Of Ent)
            Return mDwg.Ents.FindAll(Function(e) e.Selected AndAlso Not e.Erased)
        End Function

        Private Function TransformSelected(m As Affine) As Boolean
            Dim sel = SelectedEnts()
            If sel.Count = 0 Then Return False
            For Each e In sel
                e.Transform(m)
            Next
            Modified()
            Return True
        End Function

        Private Sub CopySelectedWith(m As Affine)
            For Each e In SelectedEnts()
                Dim c = e.Clone()
                c.Handle = 0
                c.Transform(m)
                mDwg.Add(c)
            Next
        End Sub

        Public Function MoveSelected(x1 As Double, y1 As Double, x2 As Double, y2 As Double) As Boolean
            Return TransformSelected(Affine.Translate(x2 - x1, y2 - y1))
        End Function

        Public Sub RotateSelected(cx As Double, cy As Double, angle As Double)
            TransformSelected(Affine.Rotate(cx, cy, angle))
        End Sub

        ''' <summary>Scales the selection about (rx, ry) by the factors sx, sy.</summary>
        Public Function ScaleSelected(rx As Double, ry As Double, sx As Double, sy As Double) As Boolean
            If sx = 0 OrElse sy = 0 Then Return False
            Return TransformSelected(Affine.Scale(rx, ry, sx, sy))
        End Function

        ''' <summary>Mirrors the selection about the line (x1,y1)-(x2,y2); with makeCopy the originals stay.</summary>
        Public Function MirrorSelected(x1 As Double, y1 As Double, x2 As Double, y2 As Double, makeCopy As Boolean) As Boolean
            If x1 = x2 AndAlso y1 = y2 Then Return False
            Dim m = Affine.Mirror(x1, y1, x2, y2)
            If makeCopy Then
                If Not IsAnythingSelected() Then Return False
                CopySelectedWith(m)
                Modified()
                Return True
            End If
            Return TransformSelected(m)
        End Function

        ''' <summary>Makes n copies of the selection, the k-th moved k times by (x2-x1, y2-y1). The copies are not selected.</summary>
        Public Sub CopySelected(x1 As Double, y1 As Double, x2 As Double, y2 As Double, n As Integer)
            If Not IsAnythingSelected() Then Exit Sub
            For k = 1 To n
                CopySelectedWith(Affine.Translate(k * (x2 - x1), k * (y2 - y1)))
            Next
            Modified()
        End Sub

        ''' <summary>Moves (x1,y1) onto (x3,y3) and turns the direction (x1,y1)-(x2,y2) onto (x3,y3)-(x4,y4).</summary>
        Public Function AlignSelected(x1 As Double, y1 As Double, x2 As Double, y2 As Double, x3 As Double, y3 As Double, x4 As Double, y4 As Double) As Boolean
            Dim a = Math.Atan2(y4 - y3, x4 - x3) - Math.Atan2(y2 - y1, x2 - x1)
            If (x1 = x2 AndAlso y1 = y2) OrElse (x3 = x4 AndAlso y3 = y4) Then a = 0
            Return TransformSelected(Affine.Rotate(x3, y3, a).Compose(Affine.Translate(x3 - x1, y3 - y1)))
        End Function

        ''' <summary>Adds a copy of an entity scaled by (sx, sy) and turned by rot about the origin, then moved by (tx, ty).</summary>
        Public Sub DuplicateEntityWithTransform(lHandle As Long, tx As Double, ty As Double, sx As Double, sy As Double, rot As Double)
            Dim e = GetEnt(lHandle)
            If e Is Nothing Then Exit Sub
            Dim c = e.Clone()
            c.Handle = 0
            c.Transform(Affine.Translate(tx, ty).Compose(Affine.Rotate(0, 0, rot)).Compose(Affine.Scale(0, 0, sx, sy)))
            AddEnt(c)
        End Sub

        ''' <summary>Removes the part of a line, arc or circle between the two points (projected onto it).</summary>
        Public Function BreakEntity(lHandle As Long, x1 As Double, y1 As Double, x2 As Double, y2 As Double) As Boolean
            Dim e = GetEnt(lHandle)
            If e Is Nothing Then Return False
            Select Case e.Kind
                Case KLine
                    Dim a = e.Pts(0), b = e.Pts(1)
                    Dim dx = b.X - a.X, dy = b.Y - a.Y, l2 = dx * dx + dy * dy
                    If l2 = 0 Then Return False
                    Dim t1 = Math.Max(0, Math.Min(1, ((x1 - a.X) * dx + (y1 - a.Y) * dy) / l2))
                    Dim t2 = Math.Max(0, Math.Min(1, ((x2 - a.X) * dx + (y2 - a.Y) * dy) / l2))
                    If t1 > t2 Then Dim t = t1 : t1 = t2 : t2 = t
                    Dim p1 As New PD(a.X + t1 * dx, a.Y + t1 * dy), p2 As New PD(a.X + t2 * dx, a.Y + t2 * dy)
                    e.Pts(1) = p1
                    If t2 < 1 Then
                        Dim c = e.Clone() : c.Handle = 0
                        c.Pts(0) = p2 : c.Pts(1) = b
                        mDwg.Add(c)
                    End If
                    If t1 <= 0 Then e.Erased = True : e.Selected = False
                Case KArc
                    Dim c As PD, r, a0, sp As Double
                    If Not ArcFrom3(e.Pts(0), e.Pts(1), e.Pts(2), c, r, a0, sp) Then Return False
                    Dim f1 = ArcFrac(New PD(x1, y1), c, a0, sp), f2 = ArcFrac(New PD(x2, y2), c, a0, sp)
                    If f1 > f2 Then Dim t = f1 : f1 = f2 : f2 = t
                    If f2 < 1 Then
                        Dim n = e.Clone() : n.Handle = 0
                        n.Pts = ArcPts(c, r, a0 + sp * f2, sp * (1 - f2))
                        mDwg.Add(n)
                    End If
                    If f1 > 0 Then
                        e.Pts = ArcPts(c, r, a0, sp * f1)
                    Else
                        e.Erased = True : e.Selected = False
                    End If
                Case KCircle
                    Dim c = e.Pts(0), r = Dist(e.Pts(0), e.Pts(1))
                    Dim b1 = Math.Atan2(y1 - c.Y, x1 - c.X), b2 = Math.Atan2(y2 - c.Y, x2 - c.X)
                    Dim sp = NormAng(b1 - b2)
                    If sp = 0 Then Return False
                    ' the part kept runs counter-clockwise from the second point to the first
                    e.Kind = KArc
                    e.Pts = ArcPts(c, r, b2, sp)
                Case Else
                    Return False
            End Select
            Modified()
            Return True
        End Function

        Private Shared Function ArcFrac(p As PD, c As PD, a0 As Double, sp As Double) As Double
            Dim a = Math.Atan2(p.Y - c.Y, p.X - c.X)
            Dim t = If(sp >= 0, NormAng(a - a0), NormAng(a0 - a))
            Dim f = t / Math.Abs(sp)
            If f > 1 Then
                ' outside the arc: take the nearer end
                f = If(t - Math.Abs(sp) < TwoPi - t, 1.0, 0.0)
            End If
            Return f
        End Function

        Public Function EraseSelected() As Boolean
            Dim sel = SelectedEnts()
            For Each e In sel
                e.Erased = True
                e.Selected = False
            Next
            If sel.Count > 0 Then Modified()
            Return sel.Count > 0
        End Function

        Public Sub EraseTool()
            EraseSelected()
        End Sub

        ''' <summary>Groups the selection into a new symbol whose reference point is the middle of the selection's extents.</summary>
        Public Function SymbolCreateAutoRefPoint(name As String) As Boolean
            If String.IsNullOrEmpty(name) OrElse mDwg.Blocks.ContainsKey(name) Then Return False
            Dim sel = SelectedEnts()
            If sel.Count = 0 Then Return False
            Dim pls As New List(Of PD())
            For Each e In sel
                pls.AddRange(Polys(e))
            Next
            Dim mn, mx As PD
            If Not Extents(pls, mn, mx) Then Return False
            Dim rp As New PD((mn.X + mx.X) / 2, (mn.Y + mx.Y) / 2)
            Dim b As New BlockDef With {.Name = name}
            mDwg.Blocks(name) = b
            For Each e In sel
                Dim c = e.Clone()
                c.Handle = 0
                c.Transform(Affine.Translate(-rp.X, -rp.Y))
                mDwg.AddToBlock(b, c)
                e.Erased = True
                e.Selected = False
            Next
            Dim ins = NewEnt(KSymbol, rp)
            ins.Text = name : ins.Angle = 0
            ins.Layer = sel(0).Layer : ins.Color = sel(0).Color
            mDwg.PurgeErased()
            mDwg.Add(ins)
            ins.Selected = True
            Modified()
            Return True
        End Function

        ''' <summary>Replaces each selected symbol by the entities of its definition, placed as shown.</summary>
        Public Sub ExplodeTool()
            Dim changed = False
            For Each e In SelectedEnts()
                If e.Kind <> KSymbol Then Continue For
                Dim b As BlockDef = Nothing
                If Not mDwg.Blocks.TryGetValue(e.Text, b) Then Continue For
                Dim m = e.InsertMap()
                For Each se In b.Ents
                    If se.Erased Then Continue For
                    Dim c = se.Clone()
                    c.Handle = 0
                    c.Transform(m)
                    mDwg.Add(c)
                Next
                e.Erased = True
                changed = True
            Next
            ' Like the other tools, explode uses up the selection it worked on.
            DeSelectAll()
            If changed Then Modified()
        End Sub

        Public Sub UnloadUnusedSymbolDefinitions()
            Dim used As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            Dim todo As New Stack(Of Ent)
            For Each e In mDwg.Ents
                If Not e.Erased Then todo.Push(e)
            Next
            Do While todo.Count > 0
                Dim e = todo.Pop()
                If e.Kind = KSymbol AndAlso used.Add(e.Text) Then
                    Dim b As BlockDef = Nothing
                    If mDwg.Blocks.TryGetValue(e.Text, b) Then
                        For Each se In b.Ents
                            todo.Push(se)
                        Next
                    End If
                End If
            Loop
            For Each n In New List(Of String)(mDwg.Blocks.Keys)
                If Not used.Contains(n) Then mDwg.RemoveBlock(n)
            Next
            If mSection IsNot Nothing AndAlso Not mDwg.Blocks.ContainsKey(mSection.Name) Then mSection = Nothing
        End Sub

        ''' <summary>Sets the symbols side by side in a row, gap units apart, from the left of the drawing along its bottom.</summary>
        Public Sub NonOverlapSymbols(gap As Integer)
            Dim syms = mDwg.Ents.FindAll(Function(e) Not e.Erased AndAlso e.Kind = KSymbol)
            If syms.Count = 0 Then Exit Sub
            Dim all As New List(Of PD())
            For Each e In syms
                all.AddRange(Polys(e))
            Next
            Dim amn, amx As PD
            If Not Extents(all, amn, amx) Then Exit Sub
            Dim x = amn.X
            For Each e In syms
                Dim mn, mx As PD
                If Not Extents(Polys(e), mn, mx) Then Continue For
                e.Transform(Affine.Translate(x - mn.X, amn.Y - mn.Y))
                x += (mx.X - mn.X) + gap
            Next
            Modified()
        End Sub

    End Class

End Namespace
