Imports System.Net
Imports System.IO

Module modVersion
    Private sMsg As String = ""
    Private iResponse As Integer = 0
    ''' <summary>
    ''' Fetches the version text from GetUpdateLink, saves it as version.txt under gsSystemPath and
    ''' compares it with Application.ProductVersion; it returns True only when the remote version is
    ''' strictly newer.
    ''' </summary>
    Friend Function CheckForUpdate() As Boolean

        Dim updateLink As String = GetUpdateLink()
        Dim vThisVer As Version = Nothing
        Dim sFileName As String = gsSystemPath & "/version.txt"

        Try
            Dim myRequest As HttpWebRequest

            myRequest = WebRequest.Create(updateLink.ToString)
            Dim myResponse As HttpWebResponse = myRequest.GetResponse
            Dim myStream As Stream = myResponse.GetResponseStream
            ' The buffer holds 100001 bytes. Anything past that is not read.
            Dim data(100000) As Byte
            Dim bytesToRead As Integer = data.Length
            Dim totalBytesRead As Integer = 0
            ' Read may return fewer bytes than asked for, so the offset advances and the remaining
            ' count shrinks until the buffer is full or Read returns 0 at end of stream.
            Do While bytesToRead > 0
                Dim bytesRead As Integer = myStream.Read(data, totalBytesRead, bytesToRead)
                If bytesRead = 0 Then
                    Exit Do
                End If
                totalBytesRead += bytesRead
                bytesToRead -= bytesRead
            Loop
            ' FileMode.Create overwrites any version.txt left by an earlier check.
            Dim myFileStream As New FileStream(sFileName, FileMode.Create, FileAccess.Write)
            myFileStream.Write(data, 0, totalBytesRead)
            myStream.Close()
            myFileStream.Close()

            Dim objReader As New StreamReader(sFileName)
            ' Trim strips a trailing newline; the text must be two to four numeric parts such as
            ' 2.1.0, or the constructor throws and the Catch below returns False.
            Dim vLatestVersion As New Version(objReader.ReadToEnd.Trim)
            objReader.Close()

            vThisVer = New Version(Application.ProductVersion)
            ' Version compares part by part as numbers, so 1.10 counts as newer than 1.9.
            If vLatestVersion > vThisVer Then

                Return True

            Else

                Return False

            End If

        Catch ex As Exception
            ' Only a name-resolution failure is shown to the user. Every exception makes the
            ' function return False.
            sMsg = "The remote name could not be resolved"
            ' The failure is recognised by searching the exception text for the message, not by
            ' exception type.
            If InstrCount(ex.ToString, sMsg) > 0 Then
                sMsg = "This program requires an active internet connection. An active internet connection could not be found."
                iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)

            Else
                Call GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)

            End If

        End Try

    End Function

    ''' <summary>
    ''' The web links all lie in the folder named by the UpdateSite setting.
    ''' </summary>
    Friend Function GetUpdateLink() As String
        Return My.Settings.UpdateSite & "version.txt"
    End Function

    ''' <summary>
    ''' UpdateSite is joined without a separator, so it must end with one.
    ''' </summary>
    Friend Function GetDownloadLink() As String
        Return My.Settings.UpdateSite & "download.htm"
    End Function

    Friend Function GetReleaseNotesLink() As String
        Return My.Settings.UpdateSite & "releasenotes.htm"
    End Function

    ''' <summary>
    ''' The licence agreement ships in the Help folder.
    ''' </summary>
    Friend Function GetEULALink() As String
        ' Unlike the other links, this is a local file path.
        Return gsSystemPath & "\Help\EULA.htm"
    End Function

End Module
