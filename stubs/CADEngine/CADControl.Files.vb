' Stand-in for the CAD engine control CADEngine.NET.CADControl (not available here): drawing files
' (.las / .lyt in this stand-in's own text format), symbol definitions, bitmaps and printing.
' Printing renders the pages to PNG files (see PrintFile).
Imports System.Collections.Generic
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO

Namespace CADEngine.NET

    Partial Public Class CADControl

        Private mPrintScale As Integer
        Private mPrintAllToBlack As Boolean
        Private mPrintLineWidth As Integer = 1
        Private mPrintMarkStyle As Integer = -1
        Private mPrintSetup As Boolean
        Private mPrintHelpFile As String = ""
        Private mRestoreFolder As String = ""
        Private mReprint As Boolean
        Private mEnablePrintScale As Boolean
        Private mEnableTileSelect As Boolean
        Private mEnablePieceSelect As Boolean

        ''' <summary>The program writes Windows paths; elsewhere the backslashes become the system's separator.</summary>
        Friend Shared Function FixPath(p As String) As String
            If p Is Nothing Then Return ""
            If Path.DirectorySeparatorChar <> "\"c Then p = p.Replace("\"c, Path.DirectorySeparatorChar)
            Return p
        End Function

        Public Function SaveLAS(fileName As String) As Boolean
            Try
                Dim p = FixPath(fileName)
                Dim dir = Path.GetDirectoryName(p)
                If dir <> "" AndAlso Not Directory.Exists(dir) Then Return False
                mDwg.Save(p)
                Return True
            Catch ex As IOException
                Return False
            Catch ex As UnauthorizedAccessException
                Return False
            End Try
        End Function

        ''' <summary>Adds the drawing and symbol definitions of a file to this drawing (callers clear it first).</summary>
        Public Function LoadLAS(fileName As String) As Boolean
            Return MergeFile(fileName, 0, 0)
        End Function

        Private Function MergeFile(fileName As String, dx As Double, dy As Double) As Boolean
            Dim p = FixPath(fileName)
            If Not File.Exists(p) Then Return False
            Dim bl As New List(Of BlockDef), el As New List(Of Ent)
            Try
                If Not Drawing.ReadFile(p, bl, el) Then Return False
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is FormatException OrElse TypeOf ex Is IndexOutOfRangeException
                Return False
            End Try
            mDwg.MergeBlocks(bl)
            For Each e In el
                e.Selected = False
            Next
            mDwg.MergeEnts(el, Affine.Translate(dx, dy))
            Invalidate()
            Return True
        End Function

        ''' <summary>Loads the symbol definitions kept in a drawing file; True when the file has any.</summary>
        Public Function LoadDXFDefs(fileName As String) As Boolean
            Dim p = FixPath(fileName)
            If Not File.Exists(p) Then Return False
            Dim bl As New List(Of BlockDef), el As New List(Of Ent)
            Try
                If Not Drawing.ReadFile(p, bl, el) Then Return False
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is FormatException OrElse TypeOf ex Is IndexOutOfRangeException
                Return False
            End Try
            Return mDwg.MergeBlocks(bl) > 0
        End Function

        ''' <summary>Adds a drawing file with its origin placed at (x, y).</summary>
        Public Sub MergeDXFWithPoint(fileName As String, x As Double, y As Double)
            MergeFile(fileName, x, y)
        End Sub

        ''' <summary>Writes a PNG of the whole drawing. A width or height of 0 takes the control's size (640 x 480 when it has none).</summary>
        Public Sub SaveBitmap(fileName As String, width As Long, height As Long)
            Dim w = CInt(If(width > 0, width, ClientSize.Width)), h = CInt(If(height > 0, height, ClientSize.Height))
            If w <= 0 OrElse h <= 0 Then w = 640 : h = 480
            Dim p = FixPath(fileName)
            Using bmp As New Bitmap(w, h)
                Using g = Graphics.FromImage(bmp)
                    g.Clear(BackColor)
                    g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                    Dim mn, mx As PD
                    If DrawingExtents(False, mn, mx) Then
                        RenderDrawing(g, mDwg, FitMap(New RectangleF(0, 0, w, h), mn, mx, 0.03), False, 1, False, False, False)
                    End If
                End Using
                bmp.Save(p, ImageFormat.Png)
            End Using
        End Sub

        ' ---------------------------------------------------------------- print settings

        ''' <summary>0 prints at full size (1 drawing unit = 1 inch); n &gt; 0 prints at n percent.</summary>
        Public Sub SetPrintScale(scale As Integer)
            mPrintScale = scale
        End Sub

        Public Sub SetPrintAllToBlack(allBlack As Boolean)
            mPrintAllToBlack = allBlack
        End Sub

        ''' <summary>Line width on the printed pages, in hundredths of an inch.</summary>
        Public Sub SetPrintLineWidth(width As Integer)
            mPrintLineWidth = width
        End Sub

        ''' <summary>-1: no reference marks; 0 and up: crosses at the page corners and tile labels.</summary>
        Public Sub SetPrintReferenceMarkStyle(style As Integer)
            mPrintMarkStyle = style
        End Sub

        Public Sub SetPrintSetup(setup As Boolean)
            mPrintSetup = setup
        End Sub

        Public Sub SetPrintHelpFile(helpFile As String)
            mPrintHelpFile = helpFile
        End Sub

        ''' <summary>Folder where each printed drawing is kept for reprinting.</summary>
        Public Sub SetRestorePrintFolder(folder As String)
            mRestoreFolder = folder
        End Sub

        ''' <summary>The next PrintFile prints a kept copy and keeps no new one.</summary>
        Public Sub SetReprint(reprint As Boolean)
            mReprint = reprint
        End Sub

        Public Sub EnablePrintScale(enable As Boolean)
            mEnablePrintScale = enable
        End Sub

        Public Sub EnableTileSelect(enable As Boolean)
            mEnableTileSelect = enable
        End Sub

        Public Sub EnablePieceSelect(enable As Boolean)
            mEnablePieceSelect = enable
        End Sub

        ''' <summary>Folder the printed pages of a drawing go to: "Printed" beside the restore folder
        ''' (Contents\Printed for Contents\Reprint\), or beside the printed file when no restore folder is set.</summary>
        Friend Function PrintOutputFolder(printedFile As String) As String
            Dim baseDir As String
            If mRestoreFolder <> "" Then
                baseDir = Path.GetDirectoryName(FixPath(mRestoreFolder).TrimEnd(Path.DirectorySeparatorChar))
            Else
                baseDir = Path.GetDirectoryName(Path.GetFullPath(printedFile))
            End If
            Return Path.Combine(baseDir, "Printed")
        End Function

        ''' <summary>Prints a drawing file at full scale on tiled Letter pages (8.5 x 11 in, 0.5 in margins), each page
        ''' rendered at 100 dpi to "&lt;name&gt;_page&lt;row&gt;-&lt;column&gt;.png" in the Printed folder. Unless reprinting, a copy of the
        ''' file is kept in the restore folder.</summary>
        Public Sub PrintFile(fileName As String)
            Dim p = FixPath(fileName)
            Dim d = Drawing.Load(p)
            If d Is Nothing Then Throw New FileNotFoundException("The drawing to print could not be read.", p)
            If Not mReprint AndAlso mRestoreFolder <> "" Then
                Dim rf = FixPath(mRestoreFolder)
                Directory.CreateDirectory(rf)
                Dim target = Path.Combine(rf, Path.GetFileName(p))
                If Not String.Equals(Path.GetFullPath(target), Path.GetFullPath(p), StringComparison.Ordinal) Then File.Copy(p, target, True)
            End If
            mReprint = False

            Dim pls As New List(Of PD())
            For Each e In d.Ents
                Flatten(e, Affine.Identity, d.Blocks, pls)
            Next
            Dim mn, mx As PD
            If Not Extents(pls, mn, mx) Then Exit Sub
            Const dpi As Integer = 100
            Const pageW As Double = 8.5, pageH As Double = 11, margin As Double = 0.5
            Dim f = If(mPrintScale > 0, mPrintScale / 100.0, 1.0)
            Dim areaW = pageW - 2 * margin, areaH = pageH - 2 * margin
            Dim cols = Math.Max(1, CInt(Math.Ceiling((mx.X - mn.X) * f / areaW - 0.000001)))
            Dim rows = Math.Max(1, CInt(Math.Ceiling((mx.Y - mn.Y) * f / areaH - 0.000001)))
            Dim outDir = PrintOutputFolder(p)
            Directory.CreateDirectory(outDir)
            Dim name = Path.GetFileNameWithoutExtension(p)
            For r = 1 To rows
                For c = 1 To cols
                    ' the page's printable area shows the drawing window starting at (x0, y1) top left
                    Dim x0 = mn.X + (c - 1) * areaW / f
                    Dim y1 = mx.Y - (r - 1) * areaH / f
                    Dim s = dpi * f
                    Dim map As New Affine With {.A = s, .D = -s, .E = margin * dpi - s * x0, .F = margin * dpi + s * y1}
                    Using bmp As New Bitmap(CInt(pageW * dpi), CInt(pageH * dpi))
                        bmp.SetResolution(dpi, dpi)
                        Using g = Graphics.FromImage(bmp)
                            g.Clear(Color.White)
                            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                            Dim clip As New RectangleF(CSng(margin * dpi), CSng(margin * dpi), CSng(areaW * dpi), CSng(areaH * dpi))
                            g.SetClip(clip)
                            RenderDrawing(g, d, map, mPrintAllToBlack, Math.Max(1, mPrintLineWidth), False, False, False)
                            g.ResetClip()
                            If mPrintMarkStyle >= 0 Then DrawReferenceMarks(g, clip, name, r, c, rows, cols)
                        End Using
                        bmp.Save(Path.Combine(outDir, String.Format("{0}_page{1}-{2}.png", name, r, c)), ImageFormat.Png)
                    End Using
                Next
            Next
        End Sub

        Private Shared Sub DrawReferenceMarks(g As Graphics, area As RectangleF, name As String, r As Integer, c As Integer, rows As Integer, cols As Integer)
            Dim k = 12.0F
            For Each pt In {New PointF(area.Left, area.Top), New PointF(area.Right, area.Top), New PointF(area.Left, area.Bottom), New PointF(area.Right, area.Bottom)}
                g.DrawLine(Pens.Black, pt.X - k, pt.Y, pt.X + k, pt.Y)
                g.DrawLine(Pens.Black, pt.X, pt.Y - k, pt.X, pt.Y + k)
            Next
            Using f As New Font(FontFamily.GenericSansSerif, 9.0F, GraphicsUnit.Point)
                g.DrawString(String.Format("{0}  row {1} of {2}, column {3} of {4}", name, r, rows, c, cols), f, Brushes.Black, area.Left, area.Bottom + 4)
            End Using
        End Sub

    End Class

End Namespace
