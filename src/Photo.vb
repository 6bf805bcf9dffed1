' Resizes and crops bitmaps, each method drawing the source into a new bitmap through a temporary
' Graphics that is disposed before the new bitmap is returned; the methods share no state.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging

Public Class Photo


    Public Function ResizePhoto(sourcePhoto As Bitmap, newSize As Size) As Bitmap
        ' This constructor already holds a scaled copy; the DrawImage below redraws over it with
        ' bicubic interpolation.
        Dim resizedPhoto As New Bitmap(sourcePhoto, newSize.Width, newSize.Height)
        Dim resizedGraphics As Graphics = Graphics.FromImage(resizedPhoto)
        ' This changes the DPI of the caller's own bitmap.
        sourcePhoto.SetResolution(96, 96)
        resizedGraphics.InterpolationMode = InterpolationMode.HighQualityBicubic
        resizedGraphics.DrawImage(sourcePhoto, 0, 0, newSize.Width, newSize.Height)
        resizedGraphics.Dispose()
        Return resizedPhoto
    End Function

    Public Function CropPhoto(inputPhoto As Bitmap, cropShape As Rectangle) As Bitmap
        ' The output is always 24bpp RGB, so any alpha in the input is dropped.
        Dim outputBitmap As New Bitmap(cropShape.Width, cropShape.Height, PixelFormat.Format24bppRgb)
        Dim outputGraphic As Graphics = Graphics.FromImage(outputBitmap)
        ' A cropShape of (10,20,100,50) gives a 100x50 bitmap of source pixels x 10–109, y 20–69.
        outputGraphic.DrawImage(inputPhoto, New Rectangle(0, 0, cropShape.Width, cropShape.Height), cropShape, GraphicsUnit.Pixel)
        outputGraphic.Dispose()
        Return outputBitmap
    End Function


End Class
