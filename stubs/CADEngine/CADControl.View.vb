' Stand-in for the CAD engine control CADEngine.NET.CADControl (not available here): painting with GDI+
' (y up), zooming, scroll bars, and the mouse and keyboard tools with their events.
Imports System.Collections.Generic
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Namespace CADEngine.NET

    Partial Public Class CADControl

        Private Const ZoomWindowId As Integer = 2273
        Private mWinMin As PD
        Private mWinMax As PD
        Private ReadOnly mZoomStack As New List(Of PD())
        Private mShowConstruction As Boolean
        Private mShowHandles As Boolean
        Private mAutoFocus As Boolean
        Private mPreview As Boolean = True
        Private mIntercept As Boolean
        Private mToolId As Integer
        Private mZoomWindowActive As Boolean
        Private mDragStart As Point?
        Private mDragNow As Point
        Private mMoving As Boolean
        Private mDelayTimer As Timer
        Private mHS As HScrollBar
        Private mVS As VScrollBar
        Private mScrolling As Boolean
        Private ReadOnly Shared mImages As New Dictionary(Of String, Image)(StringComparer.OrdinalIgnoreCase)

        Private Sub InitView()
            mWinMin = New PD(0, 0)
            mWinMax = New PD(10, 10)
        End Sub

        ' ---------------------------------------------------------------- transforms

        Private Function DrawArea() As Rectangle
            Dim r = ClientRectangle
            If mVS IsNot Nothing AndAlso mVS.Visible Then r.Width -= mVS.Width
            If mHS IsNot Nothing AndAlso mHS.Visible Then r.Height -= mHS.Height
            If r.Width <= 0 OrElse r.Height <= 0 Then r = New Rectangle(0, 0, 500, 500)
            Return r
        End Function

        ''' <summary>Drawing-to-pixel map that fits the window mn-mx into the area (y up).</summary>
        Friend Shared Function FitMap(area As RectangleF, mn As PD, mx As PD, margin As Double) As Affine
            Dim w = Math.Max(mx.X - mn.X, 0.000001), h = Math.Max(mx.Y - mn.Y, 0.000001)
            Dim s = Math.Min(area.Width * (1 - 2 * margin) / w, area.Height * (1 - 2 * margin) / h)
            Dim cx = (mn.X + mx.X) / 2, cy = (mn.Y + mx.Y) / 2
            Return New Affine With {.A = s, .D = -s, .E = area.X + area.Width / 2 - s * cx, .F = area.Y + area.Height / 2 + s * cy}
        End Function

        Private Function ViewMap() As Affine
            Return FitMap(DrawArea(), mWinMin, mWinMax, 0.03)
        End Function

        Private Function ToWorld(p As Point) As PD
            Dim m = ViewMap()
            Return New PD((p.X - m.E) / m.A, (p.Y - m.F) / m.D)
        End Function

        Private Function PickTolerance() As Double
            Return 5 / ViewMap().A
        End Function

        ' ---------------------------------------------------------------- zoom

        Private Sub SetWindow(mn As PD, mx As PD, Optional remember As Boolean = True)
            If remember Then mZoomStack.Add({mWinMin, mWinMax})
            If mZoomStack.Count > 50 Then mZoomStack.RemoveAt(0)
            mWinMin = mn : mWinMax = mx
            UpdateScrollBars()
            Invalidate()
        End Sub

        Friend Function DrawingExtents(onlySelected As Boolean, ByRef mn As PD, ByRef mx As PD) As Boolean
            Dim pls As New List(Of PD())
            For Each e In mDwg.Ents
                If e.Erased OrElse (onlySelected AndAlso Not e.Selected) Then Continue For
                Flatten(e, Affine.Identity, mDwg.Blocks, pls)
            Next
            Return Extents(pls, mn, mx)
        End Function

        Public Sub ZoomAllTool()
            Dim mn, mx As PD
            If DrawingExtents(False, mn, mx) Then SetWindow(mn, mx)
        End Sub

        ''' <summary>Zooms to everything now and again after the given milliseconds (when the form has its size).</summary>
        Public Sub DelayZoomAllTool(ms As Integer)
            ZoomAllTool()
            If mDelayTimer Is Nothing Then
                mDelayTimer = New Timer()
                AddHandler mDelayTimer.Tick, Sub()
                                                 mDelayTimer.Stop()
                                                 ZoomAllTool()
                                             End Sub
            End If
            mDelayTimer.Stop()
            mDelayTimer.Interval = Math.Max(1, ms)
            mDelayTimer.Start()
        End Sub

        Public Sub ZoomSelectedTool()
            Dim mn, mx As PD
            If DrawingExtents(True, mn, mx) Then SetWindow(mn, mx)
        End Sub

        Private Sub ZoomBy(f As Double)
            Dim cx = (mWinMin.X + mWinMax.X) / 2, cy = (mWinMin.Y + mWinMax.Y) / 2
            Dim hw = (mWinMax.X - mWinMin.X) / 2 * f, hh = (mWinMax.Y - mWinMin.Y) / 2 * f
            SetWindow(New PD(cx - hw, cy - hh), New PD(cx + hw, cy + hh))
        End Sub

        Public Sub ZoomInTool()
            ZoomBy(0.5)
        End Sub

        Public Sub ZoomOutTool()
            ZoomBy(2)
        End Sub

        Public Sub ZoomPreviousTool()
            If mZoomStack.Count = 0 Then Exit Sub
            Dim w = mZoomStack(mZoomStack.Count - 1)
            mZoomStack.RemoveAt(mZoomStack.Count - 1)
            SetWindow(w(0), w(1), False)
        End Sub

        ''' <summary>Starts the zoom window tool: the next rectangle dragged with the left button becomes the view.</summary>
        Public Sub ZoomWindowTool()
            mZoomWindowActive = True
            mToolId = ZoomWindowId
            Cursor = Cursors.Cross
        End Sub

        ''' <summary>The window last zoomed to (drawing coordinates).</summary>
        Public Sub GetCurrentZoom(ByRef minX As Double, ByRef minY As Double, ByRef maxX As Double, ByRef maxY As Double)
            minX = mWinMin.X : minY = mWinMin.Y : maxX = mWinMax.X : maxY = mWinMax.Y
        End Sub

        Public Sub RedrawTool()
            Invalidate()
        End Sub

        ''' <summary>Whether the rubber band of a window being dragged is shown.</summary>
        Public Sub SetPreviewMode(preview As Boolean)
            mPreview = preview
            Invalidate()
        End Sub

        Public Sub SetConstructionPoint(show As Boolean)
            mShowConstruction = show
            Invalidate()
        End Sub

        Public Function GetConstructionPoint() As Boolean
            Return mShowConstruction
        End Function

        Public Sub SetHandlePoint(show As Boolean)
            mShowHandles = show
            Invalidate()
        End Sub

        ''' <summary>With auto focus the control takes the keyboard focus when the mouse enters it.</summary>
        Public Sub SetAutoFocus(auto As Boolean)
            mAutoFocus = auto
        End Sub

        Public Sub ShowScrollBars(show As Boolean)
            If show AndAlso mHS Is Nothing Then
                mHS = New HScrollBar With {.Dock = DockStyle.Bottom, .Minimum = 0, .Maximum = 1000, .LargeChange = 100, .SmallChange = 10}
                mVS = New VScrollBar With {.Dock = DockStyle.Right, .Minimum = 0, .Maximum = 1000, .LargeChange = 100, .SmallChange = 10}
                AddHandler mHS.Scroll, AddressOf ScrollBarMoved
                AddHandler mVS.Scroll, AddressOf ScrollBarMoved
                Controls.Add(mHS)
                Controls.Add(mVS)
            End If
            If mHS IsNot Nothing Then
                mHS.Visible = show
                mVS.Visible = show
            End If
            UpdateScrollBars()
            Invalidate()
        End Sub

        ' the scroll range is the drawing's extents together with the view, widened by one view size each way
        Private Function ScrollRange(ByRef mn As PD, ByRef mx As PD) As Boolean
            Dim dmn, dmx As PD
            If Not DrawingExtents(False, dmn, dmx) Then
                dmn = mWinMin : dmx = mWinMax
            End If
            Dim w = mWinMax.X - mWinMin.X, h = mWinMax.Y - mWinMin.Y
            mn = New PD(Math.Min(dmn.X, mWinMin.X) - w, Math.Min(dmn.Y, mWinMin.Y) - h)
            mx = New PD(Math.Max(dmx.X, mWinMax.X) + w, Math.Max(dmx.Y, mWinMax.Y) + h)
            Return mx.X > mn.X AndAlso mx.Y > mn.Y
        End Function

        Private Sub UpdateScrollBars()
            If mHS Is Nothing OrElse Not mHS.Visible OrElse mScrolling Then Exit Sub
            Dim mn, mx As PD
            If Not ScrollRange(mn, mx) Then Exit Sub
            Dim cx = (mWinMin.X + mWinMax.X) / 2, cy = (mWinMin.Y + mWinMax.Y) / 2
            mHS.Value = Math.Max(0, Math.Min(900, CInt((cx - mn.X) / (mx.X - mn.X) * 900)))
            mVS.Value = Math.Max(0, Math.Min(900, CInt((mx.Y - cy) / (mx.Y - mn.Y) * 900)))
        End Sub

        Private Sub ScrollBarMoved(sender As Object, e As ScrollEventArgs)
            Dim mn, mx As PD
            If Not ScrollRange(mn, mx) Then Exit Sub
            Dim cx = mn.X + mHS.Value / 900.0 * (mx.X - mn.X)
            Dim cy = mx.Y - mVS.Value / 900.0 * (mx.Y - mn.Y)
            Dim hw = (mWinMax.X - mWinMin.X) / 2, hh = (mWinMax.Y - mWinMin.Y) / 2
            mScrolling = True
            SetWindow(New PD(cx - hw, cy - hh), New PD(cx + hw, cy + hh), False)
            mScrolling = False
        End Sub

        ' ---------------------------------------------------------------- tools and commands

        ''' <summary>Starts user tool n: left clicks are then reported by UserToolLButtonDown.</summary>
        Public Sub UserTool(n As Integer)
            mToolId = n
            mZoomWindowActive = False
        End Sub

        ''' <summary>With interception on, the context menu commands are reported by NewCommand instead of run here,
        ''' and every left click is reported by UserToolLButtonDown.</summary>
        Public Sub InterceptCommand(intercept As Boolean)
            mIntercept = intercept
        End Sub

        Public Function GetCurrentToolId() As Long
            Return mToolId
        End Function

        Public Sub AbortTool()
            EndTool()
            mDragStart = Nothing
            Invalidate()
        End Sub

        ''' <summary>Ends the tool in use (zoom window or user tool) without reporting it.</summary>
        Public Sub ClearCommand()
            EndTool()
        End Sub

        Public Sub AbortOperation()
            mDragStart = Nothing
            Invalidate()
        End Sub

        ''' <summary>Finishes the tool in use and reports it with ToolComplete.</summary>
        Public Sub ProcessEnterKey()
            Dim id = mToolId
            If id = 0 Then Exit Sub
            EndTool()
            RaiseEvent ToolComplete(id)
        End Sub

        Private Sub EndTool()
            mToolId = 0
            mZoomWindowActive = False
            Cursor = Cursors.Default
        End Sub

        Private Sub RunCommand(id As Integer)
            If mIntercept Then
                RaiseEvent NewCommand(id)
                Exit Sub
            End If
            Select Case id
                Case 2270 : ZoomAllTool()
                Case 2271 : ZoomInTool()
                Case 2272 : ZoomOutTool()
                Case 2273 : ZoomWindowTool()
                Case 2274 : ZoomPreviousTool()
                Case 2277 : ZoomSelectedTool()
                Case 2210 : SelectAll()
                Case 2070 : EraseTool()
            End Select
        End Sub

        Private Sub ShowCommandMenu(p As Point)
            Dim cm As New ContextMenuStrip
            For Each it In {New Object() {"Zoom All", 2270}, New Object() {"Zoom Window", 2273}, New Object() {"Zoom In", 2271},
                            New Object() {"Zoom Out", 2272}, New Object() {"Zoom Previous", 2274}, New Object() {"Zoom Selected", 2277},
                            New Object() {"Select All", 2210}, New Object() {"Erase", 2070}}
                Dim id = CInt(it(1))
                cm.Items.Add(CStr(it(0)), Nothing, Sub() RunCommand(id))
            Next
            cm.Show(Me, p)
        End Sub

        ' ---------------------------------------------------------------- mouse and keyboard

        Protected Overrides Sub OnMouseEnter(e As EventArgs)
            MyBase.OnMouseEnter(e)
            If mAutoFocus AndAlso CanFocus Then Focus()
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If CanFocus Then Focus()
            If e.Button = MouseButtons.Left Then
                mDragStart = e.Location
                mDragNow = e.Location
                ' a drag that starts on a selected entity moves the selection
                Dim hit = If(mZoomWindowActive OrElse mToolId <> 0, Nothing, PickAt(ToWorld(e.Location), True))
                mMoving = hit IsNot Nothing AndAlso hit.Selected
                If Not mZoomWindowActive AndAlso (mToolId <> 0 OrElse mIntercept) Then
                    Dim w = ToWorld(e.Location)
                    RaiseEvent UserToolLButtonDown(w.X, w.Y)
                End If
            End If
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If mDragStart.HasValue Then
                mDragNow = e.Location
                If mPreview Then Invalidate()
            End If
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            If e.Button = MouseButtons.Right Then
                ShowCommandMenu(e.Location)
                Exit Sub
            End If
            If e.Button <> MouseButtons.Left OrElse Not mDragStart.HasValue Then Exit Sub
            Dim s = mDragStart.Value
            mDragStart = Nothing
            Dim a = ToWorld(s), b = ToWorld(e.Location)
            Dim dragged = Math.Abs(e.X - s.X) > 4 OrElse Math.Abs(e.Y - s.Y) > 4
            If mZoomWindowActive Then
                If dragged Then
                    SetWindow(New PD(Math.Min(a.X, b.X), Math.Min(a.Y, b.Y)), New PD(Math.Max(a.X, b.X), Math.Max(a.Y, b.Y)))
                    EndTool()
                    RaiseEvent ToolComplete(ZoomWindowId)
                End If
                Invalidate()
                Exit Sub
            End If
            If mToolId <> 0 Then
                Invalidate()
                Exit Sub
            End If
            If mMoving AndAlso dragged Then
                mMoving = False
                MoveSelected(a.X, a.Y, b.X, b.Y)
                Invalidate()
                Exit Sub
            End If
            mMoving = False
            If dragged Then
                If Not mAddToSelection Then DeSelectAll()
                ' left to right: window; right to left: crossing
                If e.X >= s.X Then SelectWindow(a.X, a.Y, b.X, b.Y) Else SelectCrossing(a.X, a.Y, b.X, b.Y)
                If IsAnythingSelected() Then RaiseEvent SelectObjectEvent()
            Else
                Dim hit = PickAt(a, True)
                If hit Is Nothing Then
                    If Not mAddToSelection Then DeSelectAll()
                Else
                    If mAddToSelection Then
                        hit.Selected = Not hit.Selected
                    Else
                        DeSelectAll()
                        hit.Selected = True
                    End If
                    RaiseEvent SelectObjectEvent()
                End If
            End If
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            Dim p = ToWorld(e.Location)
            Dim f = If(e.Delta > 0, 0.8, 1.25)
            SetWindow(New PD(p.X + (mWinMin.X - p.X) * f, p.Y + (mWinMin.Y - p.Y) * f), New PD(p.X + (mWinMax.X - p.X) * f, p.Y + (mWinMax.Y - p.Y) * f))
        End Sub

        Protected Overrides Function IsInputKey(keyData As Keys) As Boolean
            Select Case keyData And Keys.KeyCode
                Case Keys.Enter, Keys.Escape, Keys.Delete, Keys.Space
                    Return True
            End Select
            Return MyBase.IsInputKey(keyData)
        End Function

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            Select Case e.KeyCode
                Case Keys.Escape
                    AbortOperation()
                    RaiseEvent EscapeKey()
                Case Keys.Enter
                    RaiseEvent EnterKey()
                Case Keys.Delete
                    RaiseEvent DeleteKey()
                Case Keys.Space
                    RaiseEvent SpaceBar()
            End Select
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            Invalidate()
        End Sub

        ' ---------------------------------------------------------------- painting

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            g.SmoothingMode = SmoothingMode.AntiAlias
            Dim area = DrawArea()
            g.SetClip(area)
            RenderDrawing(g, mDwg, ViewMap(), False, 1, True, mShowConstruction, mShowHandles)
            If mDragStart.HasValue AndAlso mPreview AndAlso Not mMoving Then
                Dim s = mDragStart.Value
                Dim r = Rectangle.FromLTRB(Math.Min(s.X, mDragNow.X), Math.Min(s.Y, mDragNow.Y), Math.Max(s.X, mDragNow.X), Math.Max(s.Y, mDragNow.Y))
                Using p As New Pen(Color.Gray) With {.DashStyle = If(mDragNow.X < s.X, DashStyle.Dash, DashStyle.Solid)}
                    g.DrawRectangle(p, r)
                End Using
            End If
            g.ResetClip()
            Select Case mBorderStyle
                Case BorderStyle.FixedSingle
                    ControlPaint.DrawBorder(g, ClientRectangle, Color.Black, ButtonBorderStyle.Solid)
                Case BorderStyle.Fixed3D
                    ControlPaint.DrawBorder3D(g, ClientRectangle, Border3DStyle.Sunken)
            End Select
        End Sub

        Private Shared Function LoadImageFile(path As String) As Image
            Dim img As Image = Nothing
            SyncLock mImages
                If mImages.TryGetValue(path, img) Then Return img
                Try
                    Dim p = FixPath(path)
                    If IO.File.Exists(p) Then
                        Using fs As New IO.FileStream(p, IO.FileMode.Open, IO.FileAccess.Read)
                            img = New Bitmap(Image.FromStream(fs))
                        End Using
                    End If
                Catch ex As Exception
                    img = Nothing
                End Try
                mImages(path) = img
            End SyncLock
            Return img
        End Function

        ''' <summary>Draws a drawing through the map (drawing to pixels). widthScale multiplies line widths.</summary>
        Friend Shared Sub RenderDrawing(g As Graphics, d As Drawing, map As Affine, allBlack As Boolean, widthScale As Single,
                                        showSelection As Boolean, showConstruction As Boolean, showHandles As Boolean)
            For Each e In d.Ents
                If e.Erased Then Continue For
                RenderEnt(g, d, e, map, allBlack, widthScale, showSelection AndAlso e.Selected, 0)
            Next
            If showConstruction OrElse showHandles Then
                For Each e In d.Ents
                    If e.Erased Then Continue For
                    For Each p In e.Pts
                        Dim s = map.Apply(p)
                        If showConstruction Then
                            g.DrawLine(Pens.Gray, CSng(s.X - 2), CSng(s.Y - 2), CSng(s.X + 2), CSng(s.Y + 2))
                            g.DrawLine(Pens.Gray, CSng(s.X - 2), CSng(s.Y + 2), CSng(s.X + 2), CSng(s.Y - 2))
                        End If
                        If showHandles AndAlso e.Selected Then g.FillRectangle(Brushes.Blue, CSng(s.X - 2.5), CSng(s.Y - 2.5), 5.0F, 5.0F)
                    Next
                Next
            End If
        End Sub

        Private Shared Sub RenderEnt(g As Graphics, d As Drawing, e As Ent, map As Affine, allBlack As Boolean, widthScale As Single, selected As Boolean, depth As Integer)
            Dim col = If(allBlack, Color.Black, e.Color)
            Select Case e.Kind
                Case KSymbol
                    Dim b As BlockDef = Nothing
                    If depth > 16 OrElse Not d.Blocks.TryGetValue(e.Text, b) Then Exit Sub
                    Dim m = map.Compose(e.InsertMap())
                    For Each se In b.Ents
                        If Not se.Erased Then RenderEnt(g, d, se, m, allBlack, widthScale, selected, depth + 1)
                    Next
                Case KText
                    If String.IsNullOrEmpty(e.Text) Then Exit Sub
                    Dim p = map.Apply(e.Pts(0))
                    Dim vx = map.A * Math.Cos(e.Angle) + map.B * Math.Sin(e.Angle)
                    Dim vy = map.C * Math.Cos(e.Angle) + map.D * Math.Sin(e.Angle)
                    Dim hpx = e.TextHeight * Math.Sqrt(Math.Abs(map.Det))
                    If hpx < 0.5 OrElse hpx > 20000 Then Exit Sub
                    Dim st = g.Save()
                    g.TranslateTransform(CSng(p.X), CSng(p.Y))
                    g.RotateTransform(CSng(Math.Atan2(vy, vx) * 180 / Math.PI))
                    Using f As New Font(FontFamily.GenericSansSerif, CSng(hpx), GraphicsUnit.Pixel)
                        Dim asc = hpx * f.FontFamily.GetCellAscent(FontStyle.Regular) / f.FontFamily.GetEmHeight(FontStyle.Regular)
                        Using br As New SolidBrush(If(selected, Color.FromArgb(160, col), col))
                            g.DrawString(e.Text, f, br, 0, CSng(-asc), StringFormat.GenericTypographic)
                        End Using
                    End Using
                    g.Restore(st)
                Case KImage
                    Dim img = LoadImageFile(e.Text)
                    Dim bx = ImageBox(e)
                    Dim ul = map.Apply(bx(3)), ur = map.Apply(bx(2)), ll = map.Apply(bx(0))
                    If img IsNot Nothing Then
                        g.DrawImage(img, {New PointF(CSng(ul.X), CSng(ul.Y)), New PointF(CSng(ur.X), CSng(ur.Y)), New PointF(CSng(ll.X), CSng(ll.Y))})
                    End If
                    If selected OrElse img Is Nothing Then
                        Using pen As New Pen(col) With {.DashStyle = DashStyle.Dash}
                            DrawPolys(g, pen, e, map, d)
                        End Using
                    End If
                Case Else
                    Dim w = Math.Max(1.0F, e.LineWidth) * widthScale
                    If selected Then w += 1
                    Using pen As New Pen(col, w)
                        If e.LineType <> 0 OrElse selected Then pen.DashStyle = DashStyle.Dash
                        If e.Kind = KPoint Then
                            Dim p = map.Apply(e.Pts(0))
                            g.DrawLine(pen, CSng(p.X - 3), CSng(p.Y), CSng(p.X + 3), CSng(p.Y))
                            g.DrawLine(pen, CSng(p.X), CSng(p.Y - 3), CSng(p.X), CSng(p.Y + 3))
                        Else
                            DrawPolys(g, pen, e, map, d)
                        End If
                    End Using
            End Select
        End Sub

        Private Shared Sub DrawPolys(g As Graphics, pen As Pen, e As Ent, map As Affine, d As Drawing)
            Dim pls As New List(Of PD())
            Flatten(e, map, d.Blocks, pls)
            For Each pl In pls
                If pl.Length < 2 Then Continue For
                Dim pts(pl.Length - 1) As PointF
                For i = 0 To pl.Length - 1
                    pts(i) = New PointF(CSng(Math.Max(-1000000.0, Math.Min(1000000.0, pl(i).X))), CSng(Math.Max(-1000000.0, Math.Min(1000000.0, pl(i).Y))))
                Next
                g.DrawLines(pen, pts)
            Next
        End Sub

    End Class

End Namespace
