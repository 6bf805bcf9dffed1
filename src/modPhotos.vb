' Prepares a pet's measurement photo for the measurement picture box and moves photo bytes between
' disk and the Charts table of a SQL Server Compact database. OpenPhoto shows a chosen file, has
' ResizeImage write a copy no wider than 240 pixels into the destination folder, and then shows
' that copy. The database routines each open their own connection on gsChartsData and address the
' row whose Name equals udtMeas.PetName, so that value must be set first; the column comes in as
' sField.
Imports System.Data.SqlServerCe
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms

Module modPhotos

    ''' <summary>
    ''' Full target path, overwritten by each ResizeImage call.
    ''' </summary>
    Dim fName As String
    ''' <summary>
    ''' Bitmap loaded by the latest ResizeImage call, held here until the next call replaces it.
    ''' </summary>
    Private iSourceImage As System.Drawing.Bitmap
    ''' <summary>
    ''' One Photo instance reused for every resize.
    ''' </summary>
    Private newImage As New Photo

    ' *********************************************************************************
    '   Procedure:              OpenPhoto
    '   Description:            Proportionately loads a selected bitmap photo to Measurement picturebox
    ' *********************************************************************************
    Friend Sub OpenPhoto(ByVal destFolder As String, ByVal destFileName As String, ByVal sFileName As String)
        Dim iNewWidth As Integer = 0
        Dim iNewHeight As Integer = 0

        Try
            ' The picture box first shows the full-size original, scaled by Zoom.
            picMeasPhoto.Load(sFileName)
            picMeasPhoto.SizeMode = PictureBoxSizeMode.Zoom
            ' Check image width and keep the aspect ratio
            Dim bmp = LoadImageFile(sFileName)

            ' Only wider images shrink, and the height scales by the same factor, so 600 x 400
            ' becomes 240 x 160. The / operator divides as Double and the result is rounded when
            ' stored as Integer, so 500 x 333 gives 333 * 0.48 = 159.84, stored as 160. Narrower
            ' images keep their size but are still rewritten.
            If bmp.Width > 240 Then
                iNewWidth = 240
                iNewHeight = bmp.Height * (240 / bmp.Width)
                ResizeImage(sFileName, destFolder, destFileName, iNewWidth, iNewHeight)
            Else
                iNewWidth = bmp.Width
                iNewHeight = bmp.Height
                ResizeImage(sFileName, destFolder, destFileName, iNewWidth, iNewHeight)
            End If
            ' The box then shows the resized copy, which is what the chart's save writes back to
            ' the photo file and stores in Image1Data.
            picMeasPhoto.Image = LoadImageFile(destFolder & destFileName)

        Catch ex As Exception
            Dim sMethodName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sMethodName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Nothing is written when destFolder does not exist, when FileInUse reports the target busy,
    ''' or when the extension is not matched. The match is case-sensitive, so only .jpg, .jpeg,
    ''' .JPG, .JPEG, .gif, .bmp and .png count. In those cases any file already at the target path
    ''' stays as it was.
    ''' </summary>
    Private Sub ResizeImage(ByVal sourceFileName As String, ByVal destFolder As String, ByVal destFileName As String, ByVal x As Integer, ByVal y As Integer)
        Try
            If Directory.Exists(destFolder) Then
                ' The two parts are joined without a separator, so destFolder must end with one.
                fName = destFolder & destFileName
                iSourceImage = LoadImageFile(sourceFileName)
                If fName.EndsWith(".jpg") Or fName.EndsWith(".jpeg") Or fName.EndsWith(".JPG") Or fName.EndsWith(".JPEG") Then
                    If Not FileInUse(fName) Then
                        SaveImageFile(newImage.ResizePhoto(iSourceImage, New Size(x, y)), fName, ImageFormat.Jpeg)
                    End If
                ElseIf fName.EndsWith(".gif") Then
                    If Not FileInUse(fName) Then
                        SaveImageFile(newImage.ResizePhoto(iSourceImage, New Size(x, y)), fName, ImageFormat.Gif)
                    End If
                ElseIf fName.EndsWith(".bmp") Then
                    If Not FileInUse(fName) Then
                        SaveImageFile(newImage.ResizePhoto(iSourceImage, New Size(x, y)), fName, ImageFormat.Bmp)
                    End If
                ElseIf fName.EndsWith(".png") Then
                    If Not FileInUse(fName) Then
                        SaveImageFile(newImage.ResizePhoto(iSourceImage, New Size(x, y)), fName, ImageFormat.Png)
                    End If
                End If
            End If

        Catch ex As Exception
            Dim sMethodName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sMethodName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' ExecuteScalar returns the first column of the first matching row. Only SqlCeException is
    ''' caught here, so a NULL column fails the cast, and a missing row makes the MemoryStream
    ''' constructor throw; both exceptions reach the caller.
    ''' </summary>
    Public Sub LoadImageFromDB(ByVal sField As String, ByVal iImage As Integer)
        Try
            Dim connection As New SqlCeConnection(gsChartsData)
            Dim command As New SqlCeCommand("SELECT " & sField & " FROM Charts WHERE Name = @Name", connection)
            command.Parameters.AddWithValue("@Name", udtMeas.PetName)
            connection.Open()
            Dim data As Byte() = DirectCast(command.ExecuteScalar(), Byte())
            connection.Close()
            Using ms As New MemoryStream(data)
                picMeasPhoto.Image = System.Drawing.Image.FromStream(ms)
                picMeasPhoto.SizeMode = PictureBoxSizeMode.Zoom
            End Using

        Catch myerror As SqlCeException
            Dim sMethodName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sMethodName, myerror)
        End Try
    End Sub

    ''' <summary>
    ''' If the file under Charts\Photos is absent, nothing is written and no error is raised.
    ''' </summary>
    Public Sub SaveImageToDB(ByVal sField As String, ByVal sImage As String)
        Try
            Dim sDir As String = gsSystemPath & "\Charts\Photos\"
            Dim sPhotoFile As String = sDir & sImage
            If File.Exists(sPhotoFile) Then
                Dim connection As New SqlCeConnection(gsChartsData)
                Dim command As New SqlCeCommand("UPDATE Charts SET " & sField & " = @Image1Data WHERE Name = @Name", connection)
                ' AddWithValue first gets the DbType value as a placeholder, and the Value
                ' assignment replaces it with the file's bytes. The @Image1Data name is used
                ' whatever column sField names.
                command.Parameters.AddWithValue("@Image1Data", DbType.Binary).Value = File.ReadAllBytes(sPhotoFile)
                command.Parameters.AddWithValue("@Name", udtMeas.PetName)
                connection.Open()
                command.ExecuteNonQuery()
                connection.Close()
            End If

        Catch myerror As SqlCeException
            Dim sMethodName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sMethodName, myerror)
        End Try
    End Sub

    ''' <summary>
    ''' Clears only the photo column of the current pet's row; the row itself remains.
    ''' </summary>
    Public Sub DeleteMeasImageFromDB(ByVal sField As String)
        Try
            Dim connection As New SqlCeConnection(gsChartsData)
            Dim command As New SqlCeCommand("UPDATE Charts SET " & sField & " = @Image1Data WHERE Name = @Name", connection)
            command.Parameters.AddWithValue("@Image1Data", DbType.Binary).Value = DBNull.Value
            command.Parameters.AddWithValue("@Name", udtMeas.PetName)
            connection.Open()
            command.ExecuteNonQuery()
            connection.Close()

        Catch myerror As SqlCeException
            Dim sMethodName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sMethodName, myerror)
        End Try
    End Sub

End Module
