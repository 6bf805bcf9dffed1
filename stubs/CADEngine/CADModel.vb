' Stand-in for the CAD engine control CADEngine.NET.CADControl (not available here): the drawing model
' (entities, symbol definitions, handles) and its plain text file format, written from the callers in src/.
Imports System.Collections.Generic
Imports System.Drawing
Imports System.Globalization
Imports System.IO
Imports System.Text

Namespace CADEngine.NET

    ''' <summary>Entity kind numbers as the program tests them (modConstants.obj*).</summary>
    Friend Module EntKinds
        Public Const KLine As Integer = 1
        Public Const KPoint As Integer = 2
        Public Const KCircle As Integer = 3
        Public Const KText As Integer = 7
        Public Const KArc As Integer = 8
        Public Const KSymbol As Integer = 14
        Public Const KParabola As Integer = 102
        Public Const KImage As Integer = 125
    End Module

    Friend Structure PD
        Public X As Double
        Public Y As Double
        Public Sub New(x As Double, y As Double)
            Me.X = x : Me.Y = y
        End Sub
    End Structure

    ''' <summary>x' = A*x + B*y + E ; y' = C*x + D*y + F</summary>
    Friend Structure Affine
        Public A, B, C, D, E, F As Double
        Public Shared ReadOnly Property Identity As Affine
            Get
                Return New Affine With {.A = 1, .D = 1}
            End Get
        End Property
        Public Shared Function Translate(dx As Double, dy As Double) As Affine
            Return New Affine With {.A = 1, .D = 1, .E = dx, .F = dy}
        End Function
        Public Shared Function Rotate(cx As Double, cy As Double, ang As Double) As Affine
            Dim c = Math.Cos(ang), s = Math.Sin(ang)
            Return New Affine With {.A = c, .B = -s, .C = s, .D = c, .E = cx - c * cx + s * cy, .F = cy - s * cx - c * cy}
        End Function
        Public Shared Function Scale(cx As Double, cy As Double, sx As Double, sy As Double) As Affine
            Return New Affine With {.A = sx, .D = sy, .E = cx - sx * cx, .F = cy - sy * cy}
        End Function
        Public Shared Function Mirror(x0 As Double, y0 As Double, x1 As Double, y1 As Double) As Affine
            Dim dx = x1 - x0, dy = y1 - y0, l2 = dx * dx + dy * dy
            If l2 = 0 Then Return Identity
            Dim a = (dx * dx - dy * dy) / l2, b = 2 * dx * dy / l2
            ' reflection matrix [[a, b],[b, -a]] about the line through (x0, y0)
            Return New Affine With {.A = a, .B = b, .C = b, .D = -a, .E = x0 - a * x0 - b * y0, .F = y0 - b * x0 + a * y0}
        End Function
        ''' <summary>First apply n, then this.</summary>
        Public Function Compose(n As Affine) As Affine
            Return New Affine With {.A = A * n.A + B * n.C, .B = A * n.B + B * n.D, .C = C * n.A + D * n.C, .D = C * n.B + D * n.D,
                                    .E = A * n.E + B * n.F + E, .F = C * n.E + D * n.F + F}
        End Function
        Public Function Apply(p As PD) As PD
            Return New PD(A * p.X + B * p.Y + E, C * p.X + D * p.Y + F)
        End Function
        Public ReadOnly Property Det As Double
            Get
                Return A * D - B * C
            End Get
        End Property
    End Structure

    Friend Class Ent
        Public Handle As Long
        Public Kind As Integer
        Public Pts As New List(Of PD)
        Public Layer As Integer
        Public Color As Color = Color.Black
        Public LineType As Integer
        Public LineWidth As Integer
        ''' <summary>Text string, symbol name or image file.</summary>
        Public Text As String = ""
        Public TextHeight As Double = 1
        Public Angle As Double
        Public ScaleX As Double = 1
        Public ScaleY As Double = 1
        Public XData As New SortedDictionary(Of Integer, Long)
        Public Erased As Boolean
        Public Selected As Boolean

        Public Function Clone() As Ent
            Dim c = DirectCast(MemberwiseClone(), Ent)
            c.Pts = New List(Of PD)(Pts)
            c.XData = New SortedDictionary(Of Integer, Long)(XData)
            c.Selected = False
            Return c
        End Function

        ''' <summary>Moves the entity by an affine map (points; text and symbol angle/scale follow).</summary>
        Public Sub Transform(m As Affine)
            For i = 0 To Pts.Count - 1
                Pts(i) = m.Apply(Pts(i))
            Next
            If m.A = 1 AndAlso m.B = 0 AndAlso m.C = 0 AndAlso m.D = 1 Then Exit Sub
            Select Case Kind
                Case KText
                    Dim vx = m.A * Math.Cos(Angle) + m.B * Math.Sin(Angle)
                    Dim vy = m.C * Math.Cos(Angle) + m.D * Math.Sin(Angle)
                    Angle = Math.Atan2(vy, vx)
                    TextHeight *= Math.Sqrt(Math.Abs(m.Det))
                Case KSymbol
                    ' local map R(angle)*S(sx,sy) followed by the linear part of m
                    Dim c = Math.Cos(Angle), s = Math.Sin(Angle)
                    Dim l11 = c * ScaleX, l12 = -s * ScaleY, l21 = s * ScaleX, l22 = c * ScaleY
                    Dim a11 = m.A * l11 + m.B * l21, a12 = m.A * l12 + m.B * l22
                    Dim a21 = m.C * l11 + m.D * l21, a22 = m.C * l12 + m.D * l22
                    Dim sx = Math.Sqrt(a11 * a11 + a21 * a21)
                    If sx = 0 Then Exit Select
                    Angle = Math.Atan2(a21, a11)
                    ScaleX = sx
                    ScaleY = (a11 * a22 - a12 * a21) / sx
            End Select
        End Sub

        ''' <summary>The symbol's placement map (block coordinates to drawing coordinates).</summary>
        Public Function InsertMap() As Affine
            Dim c = Math.Cos(Angle), s = Math.Sin(Angle)
            Return New Affine With {.A = c * ScaleX, .B = -s * ScaleY, .C = s * ScaleX, .D = c * ScaleY, .E = Pts(0).X, .F = Pts(0).Y}
        End Function
    End Class

    Friend Class BlockDef
        Public Name As String
        Public Ents As New List(Of Ent)
    End Class

    ''' <summary>A drawing: its entities in order, its symbol definitions and the handle counter.</summary>
    Friend Class Drawing
        Public Ents As New List(Of Ent)
        Public Blocks As New Dictionary(Of String, BlockDef)(StringComparer.OrdinalIgnoreCase)
        Public NextHandle As Long = 1
        Private ReadOnly mAll As New Dictionary(Of Long, Ent)

        Public Function NewHandle() As Long
            Do While mAll.ContainsKey(NextHandle)
                NextHandle += 1
            Loop
            NextHandle += 1
            Return NextHandle - 1
        End Function

        Public Sub Register(e As Ent)
            mAll(e.Handle) = e
        End Sub

        Public Sub Unregister(e As Ent)
            mAll.Remove(e.Handle)
        End Sub

        Public Function Find(h As Long) As Ent
            Dim e As Ent = Nothing
            If mAll.TryGetValue(h, e) Then Return e
            Return Nothing
        End Function

        Public Function HandleInUse(h As Long) As Boolean
            Return mAll.ContainsKey(h)
        End Function

        Public Sub Add(e As Ent)
            If e.Handle <= 0 OrElse mAll.ContainsKey(e.Handle) Then e.Handle = NewHandle()
            If e.Handle >= NextHandle Then NextHandle = e.Handle + 1
            Ents.Add(e)
            Register(e)
        End Sub

        Public Sub AddToBlock(b As BlockDef, e As Ent)
            If e.Handle <= 0 OrElse mAll.ContainsKey(e.Handle) Then e.Handle = NewHandle()
            If e.Handle >= NextHandle Then NextHandle = e.Handle + 1
            b.Ents.Add(e)
            Register(e)
        End Sub

        Public Sub Clear()
            For Each e In Ents
                Unregister(e)
            Next
            Ents.Clear()
        End Sub

        Public Sub PurgeErased()
            For Each e In Ents
                If e.Erased Then Unregister(e)
            Next
            Ents.RemoveAll(Function(e) e.Erased)
        End Sub

        Public Sub RemoveBlock(name As String)
            Dim b As BlockDef = Nothing
            If Not Blocks.TryGetValue(name, b) Then Exit Sub
            For Each e In b.Ents
                Unregister(e)
            Next
            Blocks.Remove(name)
        End Sub

        Public Function ValidEnts() As IEnumerable(Of Ent)
            Return Ents.FindAll(Function(e) Not e.Erased)
        End Function

        ' ---------------------------------------------------------------- text file format
        ' Line 1: "ZNLAS<TAB>1". Then, tab separated:
        '   B <name>             starts a symbol definition; its entities follow until "EB"
        '   E <handle> <kind> <layer> <argb> <linetype> <linewidth> <textheight> <angle> <scalex> <scaley>
        '     <text> <n> x1 y1 ... xn yn <xdata as slot:value,slot:value>
        ' Numbers use the invariant culture ("R" for doubles); text escapes \\ \t \n \r.

        Private Shared ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture

        Private Shared Function Esc(s As String) As String
            Return s.Replace("\", "\\").Replace(vbTab, "\t").Replace(vbLf, "\n").Replace(vbCr, "\r")
        End Function

        Private Shared Function Unesc(s As String) As String
            Dim sb As New StringBuilder
            Dim i = 0
            Do While i < s.Length
                Dim ch = s(i)
                If ch = "\"c AndAlso i + 1 < s.Length Then
                    i += 1
                    Select Case s(i)
                        Case "t"c : sb.Append(vbTab)
                        Case "n"c : sb.Append(vbLf)
                        Case "r"c : sb.Append(vbCr)
                        Case Else : sb.Append(s(i))
                    End Select
                Else
                    sb.Append(ch)
                End If
                i += 1
            Loop
            Return sb.ToString()
        End Function

        Private Shared Function D2S(d As Double) As String
            Return d.ToString("R", Inv)
        End Function

        Private Shared Sub WriteEnt(w As TextWriter, e As Ent)
            Dim sb As New StringBuilder
            sb.Append("E").Append(vbTab).Append(e.Handle.ToString(Inv)).Append(vbTab).Append(e.Kind.ToString(Inv))
            sb.Append(vbTab).Append(e.Layer.ToString(Inv)).Append(vbTab).Append(e.Color.ToArgb().ToString(Inv))
            sb.Append(vbTab).Append(e.LineType.ToString(Inv)).Append(vbTab).Append(e.LineWidth.ToString(Inv))
            sb.Append(vbTab).Append(D2S(e.TextHeight)).Append(vbTab).Append(D2S(e.Angle))
            sb.Append(vbTab).Append(D2S(e.ScaleX)).Append(vbTab).Append(D2S(e.ScaleY))
            sb.Append(vbTab).Append(Esc(e.Text)).Append(vbTab).Append(e.Pts.Count.ToString(Inv))
            For Each p In e.Pts
                sb.Append(vbTab).Append(D2S(p.X)).Append(vbTab).Append(D2S(p.Y))
            Next
            Dim xd As New List(Of String)
            For Each kv In e.XData
                xd.Add(kv.Key.ToString(Inv) & ":" & kv.Value.ToString(Inv))
            Next
            sb.Append(vbTab).Append(String.Join(",", xd))
            w.WriteLine(sb.ToString())
        End Sub

        Private Shared Function ReadEnt(f As String()) As Ent
            Dim e As New Ent
            e.Handle = Long.Parse(f(1), Inv)
            e.Kind = Integer.Parse(f(2), Inv)
            e.Layer = Integer.Parse(f(3), Inv)
            e.Color = Color.FromArgb(Integer.Parse(f(4), Inv))
            e.LineType = Integer.Parse(f(5), Inv)
            e.LineWidth = Integer.Parse(f(6), Inv)
            e.TextHeight = Double.Parse(f(7), Inv)
            e.Angle = Double.Parse(f(8), Inv)
            e.ScaleX = Double.Parse(f(9), Inv)
            e.ScaleY = Double.Parse(f(10), Inv)
            e.Text = Unesc(f(11))
            Dim n = Integer.Parse(f(12), Inv)
            For i = 0 To n - 1
                e.Pts.Add(New PD(Double.Parse(f(13 + 2 * i), Inv), Double.Parse(f(14 + 2 * i), Inv)))
            Next
            Dim xi = 13 + 2 * n
            If xi < f.Length AndAlso f(xi) <> "" Then
                For Each part In f(xi).Split(","c)
                    Dim kv = part.Split(":"c)
                    e.XData(Integer.Parse(kv(0), Inv)) = Long.Parse(kv(1), Inv)
                Next
            End If
            Return e
        End Function

        Public Sub Save(path As String)
            Using w As New StreamWriter(path, False, New UTF8Encoding(False))
                w.WriteLine("ZNLAS" & vbTab & "1")
                For Each b In Blocks.Values
                    w.WriteLine("B" & vbTab & Esc(b.Name))
                    For Each e In b.Ents
                        WriteEnt(w, e)
                    Next
                    w.WriteLine("EB")
                Next
                For Each e In Ents
                    If Not e.Erased Then WriteEnt(w, e)
                Next
            End Using
        End Sub

        ''' <summary>Reads a file into separate lists (nothing is added to this drawing).</summary>
        Public Shared Function ReadFile(path As String, outBlocks As List(Of BlockDef), outEnts As List(Of Ent)) As Boolean
            Dim lines = File.ReadAllLines(path)
            If lines.Length = 0 OrElse Not lines(0).StartsWith("ZNLAS" & vbTab) Then Return False
            Dim cur As BlockDef = Nothing
            For i = 1 To lines.Length - 1
                Dim ln = lines(i)
                If ln = "" Then Continue For
                Dim f = ln.Split(ControlChars.Tab)
                Select Case f(0)
                    Case "B"
                        cur = New BlockDef With {.Name = Unesc(f(1))}
                        outBlocks.Add(cur)
                    Case "EB"
                        cur = Nothing
                    Case "E"
                        Dim e = ReadEnt(f)
                        If cur Is Nothing Then outEnts.Add(e) Else cur.Ents.Add(e)
                End Select
            Next
            Return True
        End Function

        ''' <summary>Adds the symbol definitions of a file (existing names are kept). Returns the number read.</summary>
        Public Function MergeBlocks(newBlocks As List(Of BlockDef)) As Integer
            Dim n = 0
            For Each b In newBlocks
                n += 1
                If Blocks.ContainsKey(b.Name) Then Continue For
                Dim nb As New BlockDef With {.Name = b.Name}
                Blocks(b.Name) = nb
                For Each e In b.Ents
                    AddToBlock(nb, e)
                Next
            Next
            Return n
        End Function

        ''' <summary>Adds a file's entities, moved by m; they keep their saved handles where those are free.</summary>
        Public Function MergeEnts(newEnts As List(Of Ent), m As Affine) As List(Of Ent)
            Dim added As New List(Of Ent)
            Dim maxH As Long = 0
            For Each e In Ents
                maxH = Math.Max(maxH, e.Handle)
            Next
            For Each e In newEnts
                e.Transform(m)
                If e.Handle <= maxH Then e.Handle = 0
                Add(e)
                maxH = Math.Max(maxH, e.Handle)
                added.Add(e)
            Next
            Return added
        End Function

        Public Shared Function Load(path As String) As Drawing
            Dim d As New Drawing
            Dim bl As New List(Of BlockDef), el As New List(Of Ent)
            If Not ReadFile(path, bl, el) Then Return Nothing
            d.MergeBlocks(bl)
            d.MergeEnts(el, Affine.Identity)
            Return d
        End Function
    End Class

End Namespace
