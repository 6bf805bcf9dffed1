Imports ZennoNo
Imports ZennoNo.My

''' <summary>
''' The program's own routines that rest on the drawing control: the piece transforms of the
''' drafting code and the full-screen copy of a drafted pattern.
''' </summary>
Public Class StandInUseTests

    ''' <summary>Extents of the entities of one layer (or all, layer -1) of the drawing.</summary>
    Private Function LayerExtents(cad As CADEngine.NET.CADControl, lLayer As Long) As Double()
        Dim r = {Double.MaxValue, Double.MaxValue, Double.MinValue, Double.MinValue}
        Dim h As Long
        Dim bFound = cad.First(h)
        Do While bFound
            If lLayer = -1 OrElse cad.GetLayer(h) = lLayer Then
                Dim x0, y0, x1, y1 As Double
                cad.GetEntityExtents(h, x0, y0, x1, y1)
                r = {Math.Min(r(0), x0), Math.Min(r(1), y0), Math.Max(r(2), x1), Math.Max(r(3), y1)}
            End If
            bFound = cad.Next(h)
        Loop
        Return r
    End Function

    ''' <summary>Each entity of the layer (all, layer -1) as kind, layer and extents rounded, sorted; fX maps x.</summary>
    Private Function Entities(cad As CADEngine.NET.CADControl, Optional lLayer As Long = -1, Optional fX As Func(Of Double, Double) = Nothing) As List(Of String)
        Dim lst As New List(Of String)
        Dim h As Long
        Dim bFound = cad.First(h)
        Do While bFound
            If lLayer = -1 OrElse cad.GetLayer(h) = lLayer Then
                Dim x0, y0, x1, y1 As Double
                cad.GetEntityExtents(h, x0, y0, x1, y1)
                If fX IsNot Nothing Then
                    Dim t = fX(x1) : x1 = fX(x0) : x0 = t
                End If
                lst.Add(String.Join(" ", cad.GetKind(h), cad.GetLayer(h), Math.Round(x0, 3), Math.Round(y0, 3), Math.Round(x1, 3), Math.Round(y1, 3)))
            End If
            bFound = cad.Next(h)
        Loop
        lst.Sort()
        Return lst
    End Function

    <Fact>
    Public Sub PieceMoveRotateFlipAndScaleChangeOnlyThatPiece()
        Dim d = OpenDesigner(3)  ' Sun Hat: band, crown and brim on their own layers
        gActiveCAD = d.CAD1
        Dim lLayers = New List(Of Long)
        Dim h As Long
        Dim bFound = d.CAD1.First(h)
        Do While bFound
            If Not lLayers.Contains(d.CAD1.GetLayer(h)) Then lLayers.Add(d.CAD1.GetLayer(h))
            bFound = d.CAD1.Next(h)
        Loop
        Dim lPiece = lLayers.First(Function(l) l >= 100)
        Dim lOther = lLayers.First(Function(l) l <> lPiece)
        Dim other = Entities(d.CAD1, lOther)
        Dim e0 = LayerExtents(d.CAD1, lPiece)
        Dim w = e0(2) - e0(0), ht = e0(3) - e0(1)

        MoveSelectedPiece(CInt(lPiece), New Point2d With {.X = 0, .Y = 0}, New Point2d With {.X = 3, .Y = -2})
        Dim e1 = LayerExtents(d.CAD1, lPiece)
        Assert.Equal(e0(0) + 3, e1(0), 6)
        Assert.Equal(e0(3) - 2, e1(3), 6)

        RotatePieces(lPiece, New Point2d With {.X = e1(0), .Y = e1(1)}, 90)
        Dim e2 = LayerExtents(d.CAD1, lPiece)
        Assert.Equal(ht, e2(2) - e2(0), 3)
        Assert.Equal(w, e2(3) - e2(1), 3)
        Assert.Equal(e1(0), e2(2), 3)   ' turned a quarter to the left about its lower left corner

        ' A flip mirrors the piece about its own vertical centre line: same place, left and right swapped.
        Dim before = Entities(d.CAD1, lPiece)
        Dim cx = (e2(0) + e2(2)) / 2
        Dim flipped = Entities(d.CAD1, lPiece, Function(x) 2 * cx - x)
        modMarkings.FlipSelected(CInt(lPiece))
        Dim e3 = LayerExtents(d.CAD1, lPiece)
        For i = 0 To 3 : Assert.Equal(e2(i), e3(i), 3) : Next
        ' (texts keep reading left to right, so only the drawn lines, arcs, circles and points are compared)
        Dim fGeometry = Function(lst As List(Of String)) lst.Where(Function(x) Not x.StartsWith("7 ")).ToList
        Assert.Equal(fGeometry(flipped), fGeometry(Entities(d.CAD1, lPiece)))
        Assert.NotEqual(fGeometry(before), fGeometry(flipped))

        ScaleSelectedPieces(CInt(lPiece), New Point2d With {.X = e3(0), .Y = e3(1)}, New Point2d With {.X = 2, .Y = 2})
        Dim e4 = LayerExtents(d.CAD1, lPiece)
        Assert.Equal(2 * (e3(2) - e3(0)), e4(2) - e4(0), 3)
        Assert.Equal(e3(0), e4(0), 3)

        ' The other pieces stay as drafted, and nothing is left selected.
        Assert.Equal(other, Entities(d.CAD1, lOther))
        Assert.False(d.CAD1.IsAnythingSelected)
        d.Dispose()
    End Sub

    <Fact>
    Public Sub FullScreenShowsTheDraftedDrawingAsSaved()
        Dim d = OpenDesigner(3)  ' Sun Hat
        Dim drafted = Entities(d.CAD1)
        Assert.NotEmpty(drafted)

        ClickBar(d, "Full Screen")
        Dim fs = MyProject.Forms.frmFullScreen
        Assert.True(fs.Visible)
        Assert.Equal(drafted, Entities(fs.CADAll))

        ClickBar(fs, "Done")
        d.Dispose()
    End Sub

End Class
