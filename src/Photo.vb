Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging

Public Class Photo


    ''' <summary>
    ''' The caller's bitmap is changed too: its resolution is set to 96 DPI.
    ''' </summary>
    Public Function ResizePhoto(isourcePhoto As Bitmap, newSize As Size) As Bitmap
        Dim sourcePhoto As New Bitmap(isourcePhoto, newSize.Width, newSize.Height)
        Dim sourceGraphics As Graphics = Graphics.FromImage(sourcePhoto)
        isourcePhoto.SetResolution(96, 96)
        sourceGraphics.InterpolationMode = InterpolationMode.HighQualityBicubic
        sourceGraphics.DrawImage(isourcePhoto, 0, 0, newSize.Width, newSize.Height)
        sourceGraphics.Dispose()
        Return sourcePhoto
    End Function

    Public Function CropPhoto(inputPhoto As Bitmap, cropShape As Rectangle) As Bitmap
        ' The 24bpp output drops any alpha, and a zero width or height throws ArgumentException.
        Dim outputBitmap As New Bitmap(cropShape.Width, cropShape.Height, PixelFormat.Format24bppRgb)
        Dim outputGraphic As Graphics = Graphics.FromImage(outputBitmap)
        ' GraphicsUnit.Pixel reads cropShape in source pixels, whatever the source DPI.
        outputGraphic.DrawImage(inputPhoto, New Rectangle(0, 0, cropShape.Width, cropShape.Height), cropShape, GraphicsUnit.Pixel)
        outputGraphic.Dispose()
        Return outputBitmap
    End Function


End Class
