Imports CADEngine.NET
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon
Imports ZennoNo
Imports ZennoNo.My

''' <summary>
''' Drafting in the designer (Create Patterns): styles, settings, pockets and the summary, with
''' the geometry and markings the pieces are built from.
''' </summary>
Public Class DraftingTests

    Private Const Tol As Double = 0.0001

    ''' <summary>Home on the designer's toolbar closes the designer; Home is closed after it, leaving the main window as it was.</summary>
    Private Shared Sub CloseDesigner(d As frmDesigner)
        If Not d.IsDisposed Then ClickBarItem(d, d.tbHome)
        Pump(50)
        MyProject.Forms.frmWelcome.Dispose()
        Pump(50)
    End Sub

    ''' <summary>Clicks the gallery item with this caption, as the user does.</summary>
    Private Shared Sub ClickGalleryItem(g As GalleryControl, sCaption As String)
        Dim stack As New Stack(Of Control)
        stack.Push(g)
        Do While stack.Count > 0
            Dim c = stack.Pop()
            Dim item = TryCast(c.Tag, GalleryItem)
            If TypeOf c Is CheckBox AndAlso item IsNot Nothing AndAlso item.Caption = sCaption Then
                ClickControl(c)
                Exit Sub
            End If
            For Each ch As Control In c.Controls
                stack.Push(ch)
            Next
        Loop
        Throw New ArgumentException("No gallery item " & sCaption)
    End Sub

    Private Shared Sub SelectComboValue(cmb As DevExpress.XtraEditors.ComboBoxEdit, sValue As String)
        cmb.SelectedIndex = cmb.FindStringExact(sValue)
        Pump(50)
    End Sub

    ''' <summary>Lengths of the lines (or of all entities when iKind is -1) on a layer in a colour (any when Nothing), selected with the program's filter.</summary>
    Private Shared Function Lengths(cad As CADControl, iLayer As Integer, col As Color?, Optional iKind As Integer = 1) As List(Of Double)
        Dim result As New List(Of Double)
        Dim h As Long, d As Double
        cad.DeSelectAll()
        If col.HasValue Then
            cad.SetSelectionFilter(iKind, iLayer, col.Value, -1, -1)
        Else
            cad.SetSelectionFilter(iKind, iLayer, -1, -1, -1)
        End If
        cad.SetSelectionFilterActive(True)
        cad.SelectAll()
        Dim bFound = cad.FirstSelected(h)
        Do While bFound
            cad.EntityLength(h, d)
            result.Add(d)
            bFound = cad.NextSelected(h)
        Loop
        cad.ClearSelectionFilter()
        cad.SetSelectionFilterActive(False)
        cad.DeSelectAll()
        Return result
    End Function

    Private Shared Function Count(cad As CADControl) As Integer
        Dim h As Long, n = 0
        Dim bFound = cad.First(h)
        Do While bFound
            n += 1
            bFound = cad.Next(h)
        Loop
        Return n
    End Function

    Private Shared Sub AssertHasLength(l As List(Of Double), d As Double)
        Assert.True(l.Exists(Function(x) Math.Abs(x - d) < Tol), "no length " & d & " in " & String.Join(", ", l))
    End Sub

    <Fact>
    Public Sub TestGarmentPiecesFollowTheChart()
        StartProgram()
        Dim udtSaved = udtMeas
        Dim d As frmDesigner = Nothing
        Try
            ' A chart of its own: the front body's width and side follow from it.
            udtMeas.BodyCir = 24 : udtMeas.BodyLength = 18 : udtMeas.NeckCir = 14
            udtMeas.FLegCir = 8 : udtMeas.BLegCir = 9 : udtMeas.LegSpan = 5
            d = OpenDesigner(1)
            ClickGalleryItem(d.galleryStyle, "Test Garment")

            ' Length = BodyLength - 2 = 16; hem = (BodyCir + ease 1 + BodyCir / 16) / 2 = 13.25;
            ' side below the neck dart = Length - (0.25 + NeckCir / 16) / 2 = 15.4375.
            Assert.Equal(16, udtSetting.Length)
            Dim front = Lengths(d.CAD1, 100, colUFront)
            AssertHasLength(front, 13.25)
            AssertHasLength(front, 15.4375)
            ' Seams around it, and the sketch on CAD2.
            Assert.NotEmpty(Lengths(d.CAD1, 100, colSeams, -1))
            Dim h As Long
            Assert.True(d.CAD2.First(h))
            Assert.Equal("TestGarment", d.CAD2.GetSymbolName(h))
            Assert.Empty(Messages)

            ClickBarItem(d, d.tbHome)
            Assert.True(d.IsDisposed)
            Assert.True(MyProject.Forms.frmWelcome.Visible)
        Finally
            udtMeas = udtSaved
            If d IsNot Nothing Then CloseDesigner(d)
        End Try
    End Sub

    <Fact>
    Public Sub EveryGalleryStyleReachesItsRoutineAndSketch()
        Dim d = OpenDesigner(1)
        Try
            Dim sTypes = {"Clothing", "Accessories", "Hats", "Applique"}
            Dim iCounts = {udtNumStyles.Clothing, udtNumStyles.Accessories, udtNumStyles.Hats, udtNumStyles.Applique}
            Dim sketches As New Dictionary(Of String, String)
            Dim sTitle = "", sImage = ""
            Dim h As Long
            ' Every style the galleries list, picked as Gallery_ItemClick does, draws pieces and a sketch.
            For iCat = 1 To 4
                For iTag = 1 To iCounts(iCat - 1)
                    FillGalleryControl(sTypes(iCat - 1), iTag, sTitle, sImage)
                    Messages.Clear()
                    giAccessoryType = iCat
                    udtStyle.StyleName = sTitle
                    EnableControls()
                    Assert.True(Count(d.CAD1) > 0, sTitle & " drew nothing")
                    Assert.True(d.CAD2.First(h), sTitle & " has no sketch")
                    sketches(sTitle) = d.CAD2.GetSymbolName(h)
                    Assert.True(Messages.Count = 0, sTitle & ": " & String.Join(" ", Messages))
                Next
            Next
            Assert.Equal(83, sketches.Count)
            Assert.Equal("PointedTie", sketches("Jester Collar"))
            Assert.Equal("BackPack", sketches("Backpack"))
            Assert.Equal("Star5", sketches("5-Pointed Star"))
            Assert.DoesNotContain("", sketches.Values)

            ' Each pocket, with its flap, on the pocket canvas.
            udtStyle.Flap = True
            For iTag = 2 To udtNumStyles.Pockets
                FillPocketGallery(iTag, sTitle, sImage)
                udtStyle.PocketName = sTitle
                gActiveCAD = d.CAD3
                EnablePocketControls()
                gActiveCAD = d.CAD1
                Assert.True(Lengths(d.CAD3, 150, Nothing, -1).Count > 0, sTitle & " drew nothing")
                Assert.True(Lengths(d.CAD3, 166, Nothing, -1).Count > 0, sTitle & " has no flap")
                Assert.True(Messages.Count = 0, sTitle & ": " & String.Join(" ", Messages))
            Next
            udtStyle.Flap = False

            ' The Styles menu switches the gallery to another category and draws its first style.
            ClickBarItem(d, d.btnHats)
            Assert.Equal(3, giAccessoryType)
            Assert.Equal(10, d.galleryStyle.Gallery.Groups(0).Items.Count)
            Assert.Equal("Sun Hat", udtStyle.StyleName)
            Assert.True(Count(d.CAD1) > 0)
        Finally
            CloseDesigner(d)
        End Try
    End Sub

    <Fact>
    Public Sub SettingComboRedrawsInTheProgramUnits()
        Dim d = OpenDesigner(1)
        Dim dDart = 0.25 + udtMeas.NeckCir / 16
        Try
            ClickGalleryItem(d.galleryStyle, "Test Garment")
            SelectComboValue(d.cmbLength, "25")
            Assert.Equal(25.0, udtSetting.Length)
            AssertHasLength(Lengths(d.CAD1, 100, colUFront), 25 - dDart / 2)

            ' In centimetres the chosen value is turned into inches, kept whole: 30 cm gives 12 in.
            udtGlobal.dUnits = 2.54
            SelectComboValue(d.cmbLength, "30")
            Assert.Equal(12, udtSetting.Length)
            AssertHasLength(Lengths(d.CAD1, 100, colUFront), 12 - dDart / 2)
            Assert.Empty(Messages)
        Finally
            udtGlobal.dUnits = 1
            CloseDesigner(d)
        End Try
    End Sub

    <Fact>
    Public Sub PlacematsAndAppliquesScaleFromTheirBaseSizeWithSeams()
        Dim d = OpenDesigner(2)
        Try
            ClickGalleryItem(d.galleryStyle, "Dog Placemat")
            SelectComboValue(d.cmbLength, "15")
            SelectComboValue(d.cmbWidth, "6")
            ' The 10 by 4 outline is scaled to 15 by 6; the seam allowance (0.5) runs round it with
            ' round corners: its lines as long as the sides, and quarter circles at the corners.
            Dim outline = Lengths(d.CAD1, 100, colUFront)
            Assert.Equal({6.0, 6.0, 15.0, 15.0}, outline.Select(Function(x) Math.Round(x, 4)).OrderBy(Function(x) x))
            Assert.Equal(42.0, Lengths(d.CAD1, 100, colSeams).Sum, 4)
            Assert.Equal(Math.PI, Lengths(d.CAD1, 100, colSeams, 8).Sum, 4)

            ' The cat placemat (10 by 6) has mitred corners: the seam line is 2 * (20 + 1) + 2 * (9 + 1) long.
            ClickGalleryItem(d.galleryStyle, "Cat Placemat")
            SelectComboValue(d.cmbLength, "20")
            SelectComboValue(d.cmbWidth, "9")
            AssertHasLength(Lengths(d.CAD1, 100, colUFront), 20.0)
            AssertHasLength(Lengths(d.CAD1, 100, colUFront), 9.0)
            Assert.Equal(62.0, Lengths(d.CAD1, 100, colSeams).Sum, 4)

            ' An appliqué (picked as Gallery_ItemClick does) is drawn 5 high and scaled to the chosen height.
            giAccessoryType = 4
            udtStyle.StyleName = "Heart"
            EnableControls()
            Assert.Equal(5.0, Lengths(d.CAD1, 0, Color.Black).Max, 4)
            SelectComboValue(d.cmbHeight, "8")
            Assert.Equal(8.0, Lengths(d.CAD1, 0, Color.Black).Max, 4)
            Assert.Empty(Messages)
        Finally
            CloseDesigner(d)
        End Try
    End Sub

    <Fact>
    Public Sub PocketAndFlapDrawOnThePocketCanvas()
        Dim d = OpenDesigner(1)
        Try
            d.tabStyles.SelectedTabPage = d.tabStyles.TabPages(1)
            Dim iGarment = Count(d.CAD1)
            ClickGalleryItem(d.galleryPockets, "Patch")
            Assert.True(d.chkFlap.Enabled)
            Dim iPocket = Count(d.CAD3)
            Assert.True(iPocket > 0)
            ' The fold line marking runs across the pocket in the marking colour.
            AssertHasLength(Lengths(d.CAD3, 150, colMarking), udtSetting.PocketWidth)

            d.chkFlap.Checked = True
            Pump(50)
            Assert.True(Count(d.CAD3) > iPocket, "the flap is not on the pocket canvas")
            Assert.Equal(iGarment, Count(d.CAD1))

            SelectComboValue(d.cmbPktHeight, "6")
            Assert.Equal(6.0, udtSetting.PocketHeight)
            AssertHasLength(Lengths(d.CAD3, 150, colPocket1), 7.0)   ' the side: height + 1
            Assert.Equal(iGarment, Count(d.CAD1))
            Assert.Empty(Messages)
            d.chkFlap.Checked = False
        Finally
            CloseDesigner(d)
        End Try
    End Sub

    <Fact>
    Public Sub StyleSummaryListsStyleChartSettingsPocketAndPhoto()
        StartProgram()
        Dim sPhoto = Path.Combine(gsSystemPath, "Charts", "Photos", "DraftTest_Photo.png")
        Using bmp As New Bitmap(120, 90)
            bmp.Save(sPhoto, Imaging.ImageFormat.Png)
        End Using
        Dim sSavedPhoto = udtMeas.Photo
        udtMeas.Photo = "DraftTest_Photo.png"
        Dim d = OpenDesigner(1)
        Try
            ClickGalleryItem(d.galleryStyle, "Shirt")
            ClickGalleryItem(d.galleryPockets, "Round")
            Dim sFile = Path.Combine(gsSystemPath, "Contents", "HTML", "Summary.htm")
            File.Delete(sFile)
            d.tabAll.SelectedTabPage = d.tabAll.TabPages(1)
            Pump(50)
            Dim sHtml = File.ReadAllText(sFile)
            Assert.Contains("Style Summary: Shirt", sHtml)
            Assert.Contains("Pet Name:", sHtml)
            Assert.Contains(">" & udtMeas.BodyCir & "<", sHtml)
            Assert.Contains("Finished Length:", sHtml)
            Assert.Contains("Seam Allowance:", sHtml)
            Assert.Contains(">Round<", sHtml)
            Assert.Contains("DraftTest_Photo.png""alt=""brivomex.com"" width=""" & CStr(120 / 1.12) & """", sHtml)
            d.tabAll.SelectedTabPage = d.tabAll.TabPages(0)

            ' A bag reached through Styles › Accessories has the bag settings and webbing lengths.
            ClickBarItem(d, d.btnAccessories)
            ClickGalleryItem(d.galleryStyle, "Backpack")
            d.tabAll.SelectedTabPage = d.tabAll.TabPages(1)
            Pump(50)
            sHtml = File.ReadAllText(sFile)
            Assert.Contains("Bag Depth:", sHtml)
            Assert.Contains("Over Straps - Cut 2 Webbing:", sHtml)
            d.tabAll.SelectedTabPage = d.tabAll.TabPages(0)
        Finally
            CloseDesigner(d)
            udtMeas.Photo = sSavedPhoto
            File.Delete(sPhoto)
        End Try
    End Sub

    <Fact>
    Public Sub RainHatBrimCirclesShareTheHeadHoleCentreAndItsCuttingLineLiesInside()
        Dim d = DraftStyle(3, "Rain Hat")
        Try
            Dim h As Long, x0, y0, x1, y1 As Double
            Dim radii As New List(Of Double)
            Dim bFound = d.CAD1.First(h)
            Do While bFound
                If d.CAD1.GetLayer(h) = 104 AndAlso d.CAD1.GetKind(h) = modConstants.objCircles Then
                    d.CAD1.GetEntityExtents(h, x0, y0, x1, y1)
                    Assert.Equal(0.0, (x0 + x1) / 2, 6)
                    Assert.Equal(0.0, (y0 + y1) / 2, 6)
                    radii.Add((x1 - x0) / 2)
                End If
                bFound = d.CAD1.Next(h)
            Loop
            Assert.Equal(4, radii.Count)
            Assert.Equal(udtSetting.Circum / (2 * Math.PI) - udtSetting.SeamAll, radii.Min, 6)
        Finally
            CloseDesigner(d)
        End Try
    End Sub

    <Fact>
    Public Sub GeometryOfLinesAndArcs()
        Dim p0, p1, p2, p3, r As Point2d
        ' Half circle of radius 2 through (2,0), (0,2), (-2,0); the long way round through (0,-2) is 3/4.
        p0.X = 2 : p1.Y = 2 : p2.X = -2
        Assert.Equal(2 * Math.PI, LENGTHOFARC(p0, p1, p2), 6)
        p1.X = 0 : p1.Y = -2 : p2.X = 0 : p2.Y = 2
        Assert.Equal(3 * Math.PI, LENGTHOFARC(p0, p1, p2), 6)
        ' Points on a line make no arc.
        p1.X = 1 : p1.Y = 0 : p2.X = 0 : p2.Y = 0
        Assert.Equal(0.0, LENGTHOFARC(p0, p1, p2))

        p0.X = 0 : p0.Y = 0 : p1.X = 3 : p1.Y = 4
        Assert.Equal(5.0, LINELENGTH(p0, p1))
        Locate(p0, p1, 10, r)
        Assert.Equal(6.0, r.X, 9) : Assert.Equal(8.0, r.Y, 9)
        Locate(p0, p1, -5, r)
        Assert.Equal(-3.0, r.X, 9) : Assert.Equal(-4.0, r.Y, 9)

        ' Crossing of a horizontal and a vertical line.
        p0.X = 2 : p0.Y = 0 : p1.X = 0 : p1.Y = 0 : p2.X = 1 : p2.Y = -1 : p3.X = 1 : p3.Y = 1
        FindInt(p0, p1, p2, p3, r)
        Assert.Equal(1.0, r.X, 9) : Assert.Equal(0.0, r.Y, 9)
        FindPoint1(p1, p0, p2, p3, r)
        Assert.Equal(1.0, r.X, 9) : Assert.Equal(0.0, r.Y, 9)

        ' The middle of a quarter arc of radius 1 lies at 45 degrees.
        p0.X = 1 : p0.Y = 0 : p1.X = Math.Cos(Math.PI / 8) : p1.Y = Math.Sin(Math.PI / 8) : p2.X = 0 : p2.Y = 1
        LocateMidArc(p0, p1, p2, r)
        Assert.Equal(Math.Sqrt(0.5), r.X, 6) : Assert.Equal(Math.Sqrt(0.5), r.Y, 6)
    End Sub

End Class
