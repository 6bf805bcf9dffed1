' Stand-in for the CAD engine control CADEngine.NET.CADControl (not available here): seam allowance
' outlines offset from the selected pattern outline.
Imports System.Collections.Generic
Imports System.Drawing

Namespace CADEngine.NET

    Partial Public Class CADControl

        ''' <summary>A line or arc piece of an outline (arcs: centre, radius, start angle, signed span).</summary>
        Private Class OSeg
            Public IsArc As Boolean
            Public A, B As PD
            Public C As PD
            Public R, A0, Sp As Double

            Public Function P0() As PD
                Return If(IsArc, OnCircle(C, R, A0), A)
            End Function
            Public Function P1() As PD
                Return If(IsArc, OnCircle(C, R, A0 + Sp), B)
            End Function
            Public Sub Reverse()
                If IsArc Then
                    A0 += Sp : Sp = -Sp
                Else
                    Dim t = A : A = B : B = t
                End If
            End Sub
            ''' <summary>Unit tangent in the direction of travel at the start (atEnd False) or end.</summary>
            Public Function Tangent(atEnd As Boolean) As PD
                If IsArc Then
                    Dim a = If(atEnd, A0 + Sp, A0), s = Math.Sign(Sp)
                    Return New PD(-s * Math.Sin(a), s * Math.Cos(a))
                End If
                Dim l = Dist(A, B)
                If l = 0 Then Return New PD(1, 0)
                Return New PD((B.X - A.X) / l, (B.Y - A.Y) / l)
            End Function
            Public Sub AddPolyTo(pl As List(Of PD))
                If IsArc Then
                    Dim n = ArcSteps(Sp)
                    For i = 0 To n - 1
                        pl.Add(OnCircle(C, R, A0 + Sp * i / n))
                    Next
                Else
                    pl.Add(A)
                End If
            End Sub
        End Class

        ''' <summary>Adds the seam allowance outline at the given distance outside the selected outline(s) (lines, arcs,
        ''' parabolas, circles), on the seam allowance layer and colour; mitred corners when mitre, else rounded.
        ''' Returns the area enclosed by the new outline(s).</summary>
        Public Function CreateSeamAllowanceWithAreaFromSelected(distance As Double, mitre As Boolean) As Double
            Const tol As Double = 0.001
            Dim segs As New List(Of OSeg)
            Dim total = 0.0
            Dim made As New List(Of Ent)
            Dim circles As New List(Of Ent)
            Dim chains As New List(Of List(Of OSeg))
            For Each e In SelectedEnts()
                Select Case e.Kind
                    Case KLine
                        If Dist(e.Pts(0), e.Pts(1)) > tol Then segs.Add(New OSeg With {.A = e.Pts(0), .B = e.Pts(1)})
                    Case KArc
                        Dim c As PD, r, a0, sp As Double
                        If ArcFrom3(e.Pts(0), e.Pts(1), e.Pts(2), c, r, a0, sp) Then
                            segs.Add(New OSeg With {.IsArc = True, .C = c, .R = r, .A0 = a0, .Sp = sp})
                        Else
                            segs.Add(New OSeg With {.A = e.Pts(0), .B = e.Pts(2)})
                        End If
                    Case KParabola
                        Dim prev = e.Pts(0)
                        For i = 1 To 16
                            Dim p = BezierPt(e.Pts(0), e.Pts(1), e.Pts(2), i / 16)
                            segs.Add(New OSeg With {.A = prev, .B = p})
                            prev = p
                        Next
                    Case KCircle
                        circles.Add(e)
                End Select
            Next

            ' chain the pieces end to end
            Dim unused As New List(Of OSeg)(segs)
            Do While unused.Count > 0
                Dim chain As New List(Of OSeg) From {unused(0)}
                unused.RemoveAt(0)
                Dim grew = True
                Do While grew
                    grew = False
                    For Each s In unused
                        Dim tail = chain(chain.Count - 1).P1(), head = chain(0).P0()
                        If Dist(s.P0(), tail) < tol Then
                            chain.Add(s)
                        ElseIf Dist(s.P1(), tail) < tol Then
                            s.Reverse() : chain.Add(s)
                        ElseIf Dist(s.P1(), head) < tol Then
                            chain.Insert(0, s)
                        ElseIf Dist(s.P0(), head) < tol Then
                            s.Reverse() : chain.Insert(0, s)
                        Else
                            Continue For
                        End If
                        unused.Remove(s)
                        grew = True
                        Exit For
                    Next
                    If chain.Count > 1 AndAlso Dist(chain(0).P0(), chain(chain.Count - 1).P1()) < tol Then Exit Do
                Loop
                chains.Add(chain)
            Loop

            ' closed outlines lying inside another one are holes: their allowance goes inwards
            Dim rings As New List(Of List(Of PD))
            For Each ch In chains
                If IsClosed(ch, tol) Then rings.Add(ChainPoly(ch))
            Next
            For Each c In circles
                Dim ring As New List(Of PD)
                Dim r = Dist(c.Pts(0), c.Pts(1))
                For i = 0 To 179
                    ring.Add(OnCircle(c.Pts(0), r, TwoPi * i / 180))
                Next
                rings.Add(ring)
            Next
            For Each ch In chains
                Dim hole = IsClosed(ch, tol) AndAlso IsHole(ch(0).P0(), rings)
                Dim a = OffsetChain(ch, distance, mitre, tol, made, hole)
                total += If(hole, -a, a)
            Next
            For Each c In circles
                Dim hole = IsHole(c.Pts(1), rings)
                Dim r = Dist(c.Pts(0), c.Pts(1)) + If(hole, -distance, distance)
                If r > 0 Then
                    made.Add(NewEnt(KCircle, c.Pts(0), New PD(c.Pts(0).X + r, c.Pts(0).Y)))
                    total += If(hole, -1, 1) * Math.PI * r * r
                End If
            Next

            For Each ne In made
                ne.Layer = mSeamLayer
                ne.Color = mSeamColor
                mDwg.Add(ne)
            Next
            If made.Count > 0 Then Modified()
            Return total
        End Function

        Private Shared Function IsClosed(chain As List(Of OSeg), tol As Double) As Boolean
            Return Dist(chain(0).P0(), chain(chain.Count - 1).P1()) < tol AndAlso
                   (chain.Count > 1 OrElse (chain(0).IsArc AndAlso Math.Abs(chain(0).Sp) > Math.PI))
        End Function

        Private Shared Function ChainPoly(chain As List(Of OSeg)) As List(Of PD)
            Dim poly As New List(Of PD)
            For Each s In chain
                s.AddPolyTo(poly)
            Next
            poly.Add(chain(chain.Count - 1).P1())
            Return poly
        End Function

        ''' <summary>True when p lies inside an odd number of the other rings.</summary>
        Private Shared Function IsHole(p As PD, rings As List(Of List(Of PD))) As Boolean
            Dim n = 0
            For Each ring In rings
                Dim onIt = False, inside = False
                For i = 0 To ring.Count - 1
                    Dim a = ring(i), b = ring((i + 1) Mod ring.Count)
                    If SegDist(p, a, b) < 0.0001 Then onIt = True : Exit For
                    If (a.Y > p.Y) <> (b.Y > p.Y) AndAlso p.X < a.X + (p.Y - a.Y) * (b.X - a.X) / (b.Y - a.Y) Then inside = Not inside
                Next
                If inside AndAlso Not onIt Then n += 1
            Next
            Return n Mod 2 = 1
        End Function

        Private Function OffsetChain(chain As List(Of OSeg), d As Double, mitre As Boolean, tol As Double, made As List(Of Ent), hole As Boolean) As Double
            Dim closed = IsClosed(chain, tol)
            Dim side = If(PolyArea(ChainPoly(chain)) >= 0, 1, -1) ' 1: outside is on the right of the direction of travel
            If hole Then side = -side

            ' offset each piece
            Dim offs As New List(Of OSeg)
            Dim verts As New List(Of PD) ' original vertex at the end of each piece
            For Each s In chain
                If s.IsArc Then
                    Dim nr = s.R + side * Math.Sign(s.Sp) * d
                    If nr <= tol Then Continue For
                    offs.Add(New OSeg With {.IsArc = True, .C = s.C, .R = nr, .A0 = s.A0, .Sp = s.Sp})
                Else
                    Dim t = s.Tangent(False)
                    Dim n As New PD(side * t.Y * d, -side * t.X * d)
                    offs.Add(New OSeg With {.A = New PD(s.A.X + n.X, s.A.Y + n.Y), .B = New PD(s.B.X + n.X, s.B.Y + n.Y)})
                End If
                verts.Add(s.P1())
            Next
            If offs.Count = 0 Then Return 0

            ' corners between consecutive pieces
            Dim pieces As New List(Of OSeg)
            Dim joins As New List(Of List(Of OSeg))
            Dim last = If(closed, offs.Count - 1, offs.Count - 2)
            For i = 0 To offs.Count - 1
                joins.Add(New List(Of OSeg))
            Next
            For i = 0 To last
                Dim s1 = offs(i), s2 = offs((i + 1) Mod offs.Count)
                Dim v = verts(i)
                Dim e1 = s1.P1(), b2 = s2.P0()
                If Dist(e1, b2) < tol Then Continue For
                Dim t1 = s1.Tangent(True), t2 = s2.Tangent(False)
                Dim cross = t1.X * t2.Y - t1.Y * t2.X
                If cross * side > 0 Then
                    ' outside corner: the offsets leave a gap
                    Dim x As PD
                    If mitre Then
                        If LineLine(e1, t1, b2, t2, x) AndAlso Dist(x, v) <= 4 * d Then
                            joins(i).Add(New OSeg With {.A = e1, .B = x})
                            joins(i).Add(New OSeg With {.A = x, .B = b2})
                        Else
                            joins(i).Add(New OSeg With {.A = e1, .B = b2})
                        End If
                    Else
                        Dim a1 = Math.Atan2(e1.Y - v.Y, e1.X - v.X), a2 = Math.Atan2(b2.Y - v.Y, b2.X - v.X)
                        ' a counter-clockwise outline (side 1) rounds its outside corners counter-clockwise
                        Dim sp = If(side > 0, NormAng(a2 - a1), -NormAng(a1 - a2))
                        joins(i).Add(New OSeg With {.IsArc = True, .C = v, .R = Dist(e1, v), .A0 = a1, .Sp = sp})
                    End If
                Else
                    ' inside corner: the offsets overlap; trim both to where they cross
                    If Not TrimPair(s1, s2, v, d) Then joins(i).Add(New OSeg With {.A = s1.P1(), .B = s2.P0()})
                End If
            Next
            For i = 0 To offs.Count - 1
                pieces.Add(offs(i))
                pieces.AddRange(joins(i))
            Next

            Dim area = 0.0
            For Each s In pieces
                area += PieceArea(s)
                If s.IsArc Then
                    Dim ne = NewEnt(KArc)
                    ne.Pts = ArcPts(s.C, s.R, s.A0, s.Sp)
                    made.Add(ne)
                ElseIf Dist(s.A, s.B) > 0.000000001 Then
                    made.Add(NewEnt(KLine, s.A, s.B))
                End If
            Next
            If Not closed Then
                Dim a = pieces(pieces.Count - 1).P1(), b = pieces(0).P0()
                area += (a.X * b.Y - b.X * a.Y) / 2
            End If
            Return Math.Abs(area)
        End Function

        ''' <summary>The piece's share of the enclosed area (half the integral of x dy - y dx along it).</summary>
        Private Shared Function PieceArea(s As OSeg) As Double
            If Not s.IsArc Then Return (s.A.X * s.B.Y - s.B.X * s.A.Y) / 2
            Dim a1 = s.A0 + s.Sp
            Return (s.R * s.C.X * (Math.Sin(a1) - Math.Sin(s.A0)) - s.R * s.C.Y * (Math.Cos(a1) - Math.Cos(s.A0)) + s.R * s.R * s.Sp) / 2
        End Function

        Private Shared Function LineLine(p As PD, t As PD, q As PD, u As PD, ByRef x As PD) As Boolean
            Dim den = t.X * u.Y - t.Y * u.X
            If Math.Abs(den) < 0.000000001 Then Return False
            Dim k = ((q.X - p.X) * u.Y - (q.Y - p.Y) * u.X) / den
            x = New PD(p.X + k * t.X, p.Y + k * t.Y)
            Return True
        End Function

        ''' <summary>Cuts the end of s1 and the start of s2 back to their crossing nearest v.</summary>
        Private Shared Function TrimPair(s1 As OSeg, s2 As OSeg, v As PD, d As Double) As Boolean
            Dim cands As New List(Of PD)
            If Not s1.IsArc AndAlso Not s2.IsArc Then
                Dim x As PD
                If LineLine(s1.A, s1.Tangent(False), s2.A, s2.Tangent(False), x) Then cands.Add(x)
            ElseIf s1.IsArc AndAlso s2.IsArc Then
                cands.AddRange(CircleCircle(s1.C, s1.R, s2.C, s2.R))
            ElseIf s1.IsArc Then
                cands.AddRange(LineCircle(s2.A, s2.B, s1.C, s1.R))
            Else
                cands.AddRange(LineCircle(s1.A, s1.B, s2.C, s2.R))
            End If
            Dim best As PD, bestD = Double.MaxValue
            For Each c In cands
                If Dist(c, v) < bestD Then best = c : bestD = Dist(c, v)
            Next
            If bestD > 4 * d + 0.000001 Then Return False
            SetEnd(s1, best)
            SetStart(s2, best)
            Return True
        End Function

        Private Shared Function AlongArc(a0 As Double, sp As Double, a As Double) As Double
            Dim m = If(sp >= 0, NormAng(a - a0), NormAng(a0 - a))
            If m > Math.Abs(sp) + (TwoPi - Math.Abs(sp)) / 2 Then m -= TwoPi
            Return m
        End Function

        Private Shared Sub SetEnd(s As OSeg, p As PD)
            If s.IsArc Then
                s.Sp = Math.Sign(s.Sp) * AlongArc(s.A0, s.Sp, Math.Atan2(p.Y - s.C.Y, p.X - s.C.X))
            Else
                s.B = p
            End If
        End Sub

        Private Shared Sub SetStart(s As OSeg, p As PD)
            If s.IsArc Then
                Dim sg = Math.Sign(s.Sp)
                Dim delta = AlongArc(s.A0, s.Sp, Math.Atan2(p.Y - s.C.Y, p.X - s.C.X))
                s.A0 = Math.Atan2(p.Y - s.C.Y, p.X - s.C.X)
                s.Sp = sg * (Math.Abs(s.Sp) - delta)
            Else
                s.A = p
            End If
        End Sub

    End Class

End Namespace
