' Stand-in for the CAD engine control CADEngine.NET.CADControl (not available here): geometry of the
' stored entities (three-point arcs, lengths, extents, points along entities, intersections, offsets).
Imports System.Collections.Generic
Imports System.Drawing

Namespace CADEngine.NET

    Friend Module Geo
        Public Const TwoPi As Double = 2 * Math.PI

        Public Function Dist(a As PD, b As PD) As Double
            Return Math.Sqrt((a.X - b.X) ^ 2 + (a.Y - b.Y) ^ 2)
        End Function

        Public Function NormAng(a As Double) As Double
            a = a Mod TwoPi
            If a < 0 Then a += TwoPi
            Return a
        End Function

        ''' <summary>Circle through start, middle and end; span is signed (negative = clockwise).</summary>
        Public Function ArcFrom3(s As PD, m As PD, e As PD, ByRef c As PD, ByRef r As Double, ByRef a0 As Double, ByRef span As Double) As Boolean
            Dim d = 2 * (s.X * (m.Y - e.Y) + m.X * (e.Y - s.Y) + e.X * (s.Y - m.Y))
            If Math.Abs(d) < 1.0E-12 Then Return False
            Dim s2 = s.X * s.X + s.Y * s.Y, m2 = m.X * m.X + m.Y * m.Y, e2 = e.X * e.X + e.Y * e.Y
            c = New PD((s2 * (m.Y - e.Y) + m2 * (e.Y - s.Y) + e2 * (s.Y - m.Y)) / d,
                       (s2 * (e.X - m.X) + m2 * (s.X - e.X) + e2 * (m.X - s.X)) / d)
            r = Dist(c, s)
            a0 = Math.Atan2(s.Y - c.Y, s.X - c.X)
            Dim am = NormAng(Math.Atan2(m.Y - c.Y, m.X - c.X) - a0)
            Dim ae = NormAng(Math.Atan2(e.Y - c.Y, e.X - c.X) - a0)
            If am <= ae Then span = ae Else span = ae - TwoPi
            If Dist(s, e) < 1.0E-12 Then span = If(am > 0, TwoPi, -TwoPi)
            Return True
        End Function

        Public Function OnCircle(c As PD, r As Double, a As Double) As PD
            Return New PD(c.X + r * Math.Cos(a), c.Y + r * Math.Sin(a))
        End Function

        ''' <summary>The three defining points of an arc from centre, radius and angles.</summary>
        Public Function ArcPts(c As PD, r As Double, a0 As Double, span As Double) As List(Of PD)
            Return New List(Of PD) From {OnCircle(c, r, a0), OnCircle(c, r, a0 + span / 2), OnCircle(c, r, a0 + span)}
        End Function

        Public Function ArcSteps(span As Double) As Integer
            Return Math.Max(2, CInt(Math.Ceiling(Math.Abs(span) / (Math.PI / 90))))
        End Function

        Public Function BezierPt(p0 As PD, p1 As PD, p2 As PD, t As Double) As PD
            Dim u = 1 - t
            Return New PD(u * u * p0.X + 2 * u * t * p1.X + t * t * p2.X, u * u * p0.Y + 2 * u * t * p1.Y + t * t * p2.Y)
        End Function

        Private mMeasure As Graphics
        Private mMeasureFont As Font

        ''' <summary>Width of a text string for a text height of 1 (same font as painting).</summary>
        Public Function TextWidthRatio(s As String) As Double
            If String.IsNullOrEmpty(s) Then Return 0
            If mMeasure Is Nothing Then
                mMeasure = Graphics.FromImage(New Bitmap(1, 1))
                mMeasureFont = New Font(FontFamily.GenericSansSerif, 100.0F, GraphicsUnit.Pixel)
            End If
            SyncLock mMeasure
                Dim sz = mMeasure.MeasureString(s, mMeasureFont, PointF.Empty, StringFormat.GenericTypographic)
                Return sz.Width / 100.0
            End SyncLock
        End Function

        ''' <summary>Corners of a text entity: insertion point (left end of the base line), right, top right, top left.</summary>
        Public Function TextBox(e As Ent) As PD()
            Dim w = TextWidthRatio(e.Text) * e.TextHeight, h = e.TextHeight
            Dim ux = Math.Cos(e.Angle), uy = Math.Sin(e.Angle)
            Dim p = e.Pts(0)
            Return {p, New PD(p.X + w * ux, p.Y + w * uy), New PD(p.X + w * ux - h * uy, p.Y + w * uy + h * ux), New PD(p.X - h * uy, p.Y + h * ux)}
        End Function

        Public Function ImageBox(e As Ent) As PD()
            Dim p0 = e.Pts(0), p1 = e.Pts(1), p2 = e.Pts(2)
            Return {p0, p1, New PD(p1.X + p2.X - p0.X, p1.Y + p2.Y - p0.Y), p2}
        End Function

        ''' <summary>The entity as polylines in drawing coordinates (m maps the entity's coordinates).</summary>
        Public Sub Flatten(e As Ent, m As Affine, blocks As Dictionary(Of String, BlockDef), out As List(Of PD()), Optional depth As Integer = 0)
            Select Case e.Kind
                Case KLine
                    out.Add({m.Apply(e.Pts(0)), m.Apply(e.Pts(1))})
                Case KPoint
                    out.Add({m.Apply(e.Pts(0))})
                Case KCircle
                    Dim r = Dist(e.Pts(0), e.Pts(1)), n = 180
                    Dim pl(n) As PD
                    For i = 0 To n
                        pl(i) = m.Apply(OnCircle(e.Pts(0), r, TwoPi * i / n))
                    Next
                    out.Add(pl)
                Case KArc
                    Dim c As PD, r, a0, sp As Double
                    If ArcFrom3(e.Pts(0), e.Pts(1), e.Pts(2), c, r, a0, sp) Then
                        Dim n = ArcSteps(sp)
                        Dim pl(n) As PD
                        For i = 0 To n
                            pl(i) = m.Apply(OnCircle(c, r, a0 + sp * i / n))
                        Next
                        out.Add(pl)
                    Else
                        out.Add({m.Apply(e.Pts(0)), m.Apply(e.Pts(2))})
                    End If
                Case KParabola
                    Dim n = 64
                    Dim pl(n) As PD
                    For i = 0 To n
                        pl(i) = m.Apply(BezierPt(e.Pts(0), e.Pts(1), e.Pts(2), i / n))
                    Next
                    out.Add(pl)
                Case KText
                    Dim b = TextBox(e)
                    out.Add({m.Apply(b(0)), m.Apply(b(1)), m.Apply(b(2)), m.Apply(b(3)), m.Apply(b(0))})
                Case KImage
                    Dim b = ImageBox(e)
                    out.Add({m.Apply(b(0)), m.Apply(b(1)), m.Apply(b(2)), m.Apply(b(3)), m.Apply(b(0))})
                Case KSymbol
                    Dim bd As BlockDef = Nothing
                    If depth < 16 AndAlso blocks.TryGetValue(e.Text, bd) Then
                        Dim mm = m.Compose(e.InsertMap())
                        For Each se In bd.Ents
                            If Not se.Erased Then Flatten(se, mm, blocks, out, depth + 1)
                        Next
                    End If
            End Select
        End Sub

        Public Function PolyLength(pl As PD()) As Double
            Dim l = 0.0
            For i = 1 To pl.Length - 1
                l += Dist(pl(i - 1), pl(i))
            Next
            Return l
        End Function

        Public Function EntLength(e As Ent, blocks As Dictionary(Of String, BlockDef)) As Double
            Select Case e.Kind
                Case KLine
                    Return Dist(e.Pts(0), e.Pts(1))
                Case KCircle
                    Return TwoPi * Dist(e.Pts(0), e.Pts(1))
                Case KArc
                    Dim c As PD, r, a0, sp As Double
                    If ArcFrom3(e.Pts(0), e.Pts(1), e.Pts(2), c, r, a0, sp) Then Return r * Math.Abs(sp)
                    Return Dist(e.Pts(0), e.Pts(2))
                Case KPoint, KText, KImage
                    Return 0
                Case Else
                    Dim pls As New List(Of PD())
                    Flatten(e, Affine.Identity, blocks, pls)
                    Dim l = 0.0
                    For Each pl In pls
                        l += PolyLength(pl)
                    Next
                    Return l
            End Select
        End Function

        Public Function Extents(pls As List(Of PD()), ByRef mn As PD, ByRef mx As PD) As Boolean
            Dim any = False
            mn = New PD(Double.MaxValue, Double.MaxValue) : mx = New PD(Double.MinValue, Double.MinValue)
            For Each pl In pls
                For Each p In pl
                    any = True
                    mn.X = Math.Min(mn.X, p.X) : mn.Y = Math.Min(mn.Y, p.Y)
                    mx.X = Math.Max(mx.X, p.X) : mx.Y = Math.Max(mx.Y, p.Y)
                Next
            Next
            Return any
        End Function

        Public Function SegDist(p As PD, a As PD, b As PD) As Double
            Dim dx = b.X - a.X, dy = b.Y - a.Y, l2 = dx * dx + dy * dy
            If l2 = 0 Then Return Dist(p, a)
            Dim t = Math.Max(0, Math.Min(1, ((p.X - a.X) * dx + (p.Y - a.Y) * dy) / l2))
            Return Dist(p, New PD(a.X + t * dx, a.Y + t * dy))
        End Function

        Public Function PolyDist(p As PD, pls As List(Of PD())) As Double
            Dim best = Double.MaxValue
            For Each pl In pls
                If pl.Length = 1 Then best = Math.Min(best, Dist(p, pl(0)))
                For i = 1 To pl.Length - 1
                    best = Math.Min(best, SegDist(p, pl(i - 1), pl(i)))
                Next
            Next
            Return best
        End Function

        Private Function SegsCross(a As PD, b As PD, c As PD, d As PD) As Boolean
            Dim d1 = (b.X - a.X) * (c.Y - a.Y) - (b.Y - a.Y) * (c.X - a.X)
            Dim d2 = (b.X - a.X) * (d.Y - a.Y) - (b.Y - a.Y) * (d.X - a.X)
            Dim d3 = (d.X - c.X) * (a.Y - c.Y) - (d.Y - c.Y) * (a.X - c.X)
            Dim d4 = (d.X - c.X) * (b.Y - c.Y) - (d.Y - c.Y) * (b.X - c.X)
            Return ((d1 > 0) <> (d2 > 0)) AndAlso ((d3 > 0) <> (d4 > 0))
        End Function

        ''' <summary>True when any part of the polylines lies inside or crosses the rectangle.</summary>
        Public Function Touches(pls As List(Of PD()), mn As PD, mx As PD) As Boolean
            Dim r = {mn, New PD(mx.X, mn.Y), mx, New PD(mn.X, mx.Y)}
            For Each pl In pls
                For Each p In pl
                    If p.X >= mn.X AndAlso p.X <= mx.X AndAlso p.Y >= mn.Y AndAlso p.Y <= mx.Y Then Return True
                Next
                For i = 1 To pl.Length - 1
                    For k = 0 To 3
                        If SegsCross(pl(i - 1), pl(i), r(k), r((k + 1) Mod 4)) Then Return True
                    Next
                Next
            Next
            Return False
        End Function

        ''' <summary>Point at distance d along a polyline from its first point (clamped to its end).</summary>
        Public Function AlongPoly(pl As PD(), d As Double, ByRef res As PD) As Boolean
            If d < 0 Then Return False
            For i = 1 To pl.Length - 1
                Dim l = Dist(pl(i - 1), pl(i))
                If d <= l AndAlso l > 0 Then
                    res = New PD(pl(i - 1).X + (pl(i).X - pl(i - 1).X) * d / l, pl(i - 1).Y + (pl(i).Y - pl(i - 1).Y) * d / l)
                    Return True
                End If
                d -= l
            Next
            Return False
        End Function

        ''' <summary>Intersections of the infinite line a-b with the circle (c, r).</summary>
        Public Function LineCircle(a As PD, b As PD, c As PD, r As Double) As List(Of PD)
            Dim res As New List(Of PD)
            Dim dx = b.X - a.X, dy = b.Y - a.Y
            Dim qa = dx * dx + dy * dy
            If qa = 0 Then Return res
            Dim fx = a.X - c.X, fy = a.Y - c.Y
            Dim qb = 2 * (fx * dx + fy * dy), qc = fx * fx + fy * fy - r * r
            Dim disc = qb * qb - 4 * qa * qc
            If disc < -1.0E-12 * qa Then Return res
            disc = Math.Sqrt(Math.Max(0, disc))
            Dim t1 = (-qb - disc) / (2 * qa), t2 = (-qb + disc) / (2 * qa)
            res.Add(New PD(a.X + t1 * dx, a.Y + t1 * dy))
            If disc > 0 Then res.Add(New PD(a.X + t2 * dx, a.Y + t2 * dy))
            Return res
        End Function

        ''' <summary>True when angle a lies on the arc starting at a0 with signed span sp.</summary>
        Public Function OnArc(a As Double, a0 As Double, sp As Double) As Boolean
            Dim t = If(sp >= 0, NormAng(a - a0), NormAng(a0 - a))
            Return t <= Math.Abs(sp) + 0.000001 OrElse t >= TwoPi - 0.000001
        End Function

        Public Function CircleCircle(c1 As PD, r1 As Double, c2 As PD, r2 As Double) As List(Of PD)
            Dim res As New List(Of PD)
            Dim d = Dist(c1, c2)
            If d = 0 OrElse d > r1 + r2 + 0.000000001 OrElse d < Math.Abs(r1 - r2) - 0.000000001 Then Return res
            Dim a = (r1 * r1 - r2 * r2 + d * d) / (2 * d)
            Dim h = Math.Sqrt(Math.Max(0, r1 * r1 - a * a))
            Dim px = c1.X + a * (c2.X - c1.X) / d, py = c1.Y + a * (c2.Y - c1.Y) / d
            res.Add(New PD(px + h * (c2.Y - c1.Y) / d, py - h * (c2.X - c1.X) / d))
            If h > 0 Then res.Add(New PD(px - h * (c2.Y - c1.Y) / d, py + h * (c2.X - c1.X) / d))
            Return res
        End Function

        Public Function PolyArea(pl As List(Of PD)) As Double
            Dim a = 0.0
            For i = 0 To pl.Count - 1
                Dim p = pl(i), q = pl((i + 1) Mod pl.Count)
                a += p.X * q.Y - q.X * p.Y
            Next
            Return a / 2
        End Function
    End Module

End Namespace
