Imports System.IO

''' <summary>
''' Open Image: the user chooses a .png, .bmp or .jpg embroidery image, sees it, and Open places it
''' on the Finish Patterns drawing (gActiveCAD, the print form's CADAll) as an image entity (kind
''' objJPEG, 125), centred in the current view at its own size (pixels over resolution, in inches).
''' </summary>
Public Class frmOpen

    Dim sMsg As String = ""
    Dim iResponse As Integer = 0

    Private Sub frmOpen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            btnOpen.Enabled = False
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The File Open dialog appears as soon as the screen does, as the help describes.
    ''' </summary>
    Private Sub frmOpen_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        btnBrowse.PerformClick()
    End Sub

    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        Try
            dlgOpen.Filter = "Image Files (*.png;*.bmp;*.jpg)|*.png;*.bmp;*.jpg;*.jpeg"
            dlgOpen.Title = "Open Image"
            If dlgOpen.ShowDialog(Me) <> DialogResult.OK Then Exit Sub

            If Not IsFileExtensionValid(dlgOpen.FileName) Then
                sMsg = "Supported image formats are .png, .bmp, and .jpg."
                iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)
                Exit Sub
            End If
            txtFileName.Text = dlgOpen.FileName
            ' The preview is read from a copy in memory, so the file is not held open.
            If picPreview.Image IsNot Nothing Then picPreview.Image.Dispose()
            Using oImage As Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(txtFileName.Text)))
                picPreview.Image = New Bitmap(oImage)
            End Using
            btnOpen.Enabled = True
        Catch ex As Exception
            btnOpen.Enabled = False
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click
        Dim dpMin As Point2d, dpMax As Point2d
        Dim dWidth As Double = 0, dHeight As Double = 0
        Dim bReturnVal As Boolean = False

        Try
            If Not File.Exists(txtFileName.Text) Or Not IsFileExtensionValid(txtFileName.Text) Then
                sMsg = "Please select an image to open."
                iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)
                Exit Sub
            End If

            Using oImage As Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(txtFileName.Text)))
                ' An image that records no resolution is taken at 96 pixels per inch.
                dWidth = oImage.Width / If(oImage.HorizontalResolution > 0, oImage.HorizontalResolution, 96.0!)
                dHeight = oImage.Height / If(oImage.VerticalResolution > 0, oImage.VerticalResolution, 96.0!)
            End Using

            GetCurrentZoomBP(dpMin, dpMax)
            bReturnVal = gActiveCAD.DeSelectAll()
            bReturnVal = gActiveCAD.AddImage(txtFileName.Text, (dpMin.X + dpMax.X - dWidth) / 2.0#, (dpMin.Y + dpMax.Y - dHeight) / 2.0#, dWidth, dHeight)
            If Not bReturnVal Then
                sMsg = "The image could not be opened."
                iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)
                Exit Sub
            End If
            gActiveCAD.RedrawTool()
            Me.Dispose()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Dispose()
    End Sub

End Class
