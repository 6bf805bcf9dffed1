' Shared helpers for the designer application: string and path parsing, file and folder checks,
' thread culture switching, a shared message dialog, temp file cleanup, image loading and saving,
' and the dispatcher that runs the main navigation commands. The module fields are state shared
' with other code. GetSubNodes fills FileNodes from udtGlobal.LastOpenPath. GetCurrentCulture
' records the start-up culture name in gsCurrCulture, which SetCurrentCulture(False) later reads
' back, so it must run first. Several helpers route exceptions to GeneralError or
' GeneralErrorNoDialog and then return their default value.
Imports System.Globalization
Imports System.IO

Module modUtilities
    ''' <summary>
    ''' Path segments written by GetSubNodes; its ReDim replaces this array and drops earlier
    ''' contents.
    ''' </summary>
    Friend FileNodes(20) As String
    ''' <summary>
    ''' Read only by GetNumberDecimalSeparator; it allows the switch to en-US only when the local
    ''' decimal separator is a comma.
    ''' </summary>
    Friend gbUseUSCulture As Boolean = False
    ''' <summary>
    ''' Set to True by GetCurrentCulture or GetNumberDecimalSeparator when the current decimal
    ''' separator is a comma; nothing here sets it back to False.
    ''' </summary>
    Friend gbCommaSep As Boolean = False

    Friend Function RemoveSpaces(sString As String) As String
        ' Nothing and the empty string both give "", because VB treats Nothing as equal to "".
        If IsNothing(sString) Or sString = "" Then

            RemoveSpaces = ""
        Else

            RemoveSpaces = sString.Replace(" ", "")
        End If
    End Function
    Friend Function CheckIfRunning(sProcess As String) As Boolean

        Dim myProcess() As Process
        ' GetProcessesByName matches the process name without its ".exe" extension and returns an
        ' empty array when nothing matches.
        myProcess = Process.GetProcessesByName(sProcess)

        If myProcess.Length > 0 Then
            CheckIfRunning = True
        Else
            CheckIfRunning = False
        End If
    End Function
    Friend Function GetFileNameWithoutExtension(ByVal FileSpec As String) As String

        Return System.IO.Path.GetFileNameWithoutExtension(FileSpec)

    End Function
    Friend Function FileExists(FileFullPath As String) As Boolean
        Dim fi As FileInfo
        fi = New FileInfo(FileFullPath)
        ' FileInfo.Exists is False for a directory path, so a folder never counts as a file here.
        FileExists = fi.Exists
    End Function
    Friend Function FolderExists(FolderPath As String) As Boolean
        Dim fi As DirectoryInfo
        fi = New DirectoryInfo(FolderPath)
        FolderExists = fi.Exists
    End Function
    Friend Function ReplaceSpace(sOldText As String, sNewChar As String) As String
        Dim sChar As String = ""
        Dim i As Integer = 0
        Dim iInstr As Integer = 0
        Dim iSpaceCnt As Integer = 0
        Dim sSpace As String = " "
        ReplaceSpace = ""
        Try
            ' The per-character loop runs only when at least one space is present.
            iSpaceCnt = InstrCount(sOldText, sSpace)

            If iSpaceCnt > 0 Then
                For i = 1 To Len(sOldText)
                    sChar = Mid(sOldText, i, 1)
                    If sChar = sSpace Then
                        ' The search starts at i, where the space was just found, so iInstr equals
                        ' i and the Mid statement overwrites that one character with the first
                        ' character of sNewChar. For example "a b c" with "_" gives "a_b_c".
                        iInstr = InStr(i, sOldText, sSpace, vbTextCompare)
                        Mid(sOldText, iInstr, 1) = sNewChar
                    End If
                Next
            End If

            ReplaceSpace = sOldText
        Catch ex As Exception
            ' After the error is reported the function returns "", because that was assigned
            ' before the Try.
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Function
    Friend Function IsValidEmailFormat(s As String) As Boolean
        ' The local part must begin and end with a letter or digit. Each domain label must begin
        ' and end with one, and the final label must be 2 to 9 letters.
        Return Text.RegularExpressions.Regex.IsMatch(s, "^([0-9a-zA-Z]([-\.\w]*[0-9a-zA-Z])*@([0-9a-zA-Z][-\w]*[0-9a-zA-Z]\.)+[a-zA-Z]{2,9})$")
    End Function
    Friend Function IsEvenNum(ByRef iInput As Integer) As Boolean

            ' Only the last decimal digit is tested, so a negative value works as well: -3 becomes
            ' "-3", whose last character "3" is odd.
            Select Case CInt(Right(CStr(iInput), 1))
                Case 1, 3, 5, 7, 9
                    IsEvenNum = False
                Case Else
                    IsEvenNum = True
            End Select

    End Function
    Friend Function IsConnectionAvailable() As Boolean
        Try

            ' The host is taken from the UpdateSite setting's URL. If the ping fails, the general
            ' network-availability flag is checked next.
            If My.Computer.Network.Ping(New Uri(My.Settings.UpdateSite).Host) Then

                IsConnectionAvailable = True

            ElseIf My.Computer.Network.IsAvailable Then

                IsConnectionAvailable = True

            Else

                IsConnectionAvailable = False

            End If
        Catch ex As Exception
            ' An exception from Uri or Ping, such as an unresolvable host, is logged without a
            ' dialog, and the function returns its default False.
            Call GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Function
    Friend Sub GetCurrentCulture()
        If Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator = "," Then
            gbCommaSep = True
        End If
        ' Recorded so that SetCurrentCulture(False) can restore this culture after a switch to
        ' en-US.
        gsCurrCulture = Globalization.CultureInfo.CurrentCulture.Name

    End Sub
    Friend Sub SetCurrentCulture(ByVal bSetUS As Boolean)
        If bSetUS Then
            Dim uscult As New Globalization.CultureInfo("en-US")
            System.Threading.Thread.CurrentThread.CurrentCulture = uscult
            System.Threading.Thread.CurrentThread.CurrentUICulture = uscult
        Else
            ' gsCurrCulture must already be set by GetCurrentCulture, or the CultureInfo
            ' constructor has no valid name to use.
            Dim defcult As New Globalization.CultureInfo(gsCurrCulture)
            System.Threading.Thread.CurrentThread.CurrentCulture = defcult
            System.Threading.Thread.CurrentThread.CurrentUICulture = defcult
        End If
    End Sub
    Friend Sub MainNavigation(sID As String)
        Dim sMsg As String = Nothing
        Dim bVeto As Boolean = False
        Dim sInfo As String = Nothing
        Dim iResponse As Integer = Nothing
        ' Dispatches on the command text. "About" is a no-op. Unmatched IDs fall through and
        ' nothing happens.
        Select Case sID
            Case "About"
            Case "Exit"
                ' Temp drawings are removed before End, which stops the process at once without
                ' further form events.
                KillTempFiles()
                End
            Case "Full Screen"
                ' Only non-empty drawings are written to their temp files. The pocket flag tells
                ' the full-screen form whether a pocket drawing exists.
                If gActiveCAD.IsDrawingEmpty() = False Then bVeto = gActiveCAD.SaveLAS(gsTempPatterns)
                If gPocketCAD.IsDrawingEmpty() = False Then
                    bVeto = gPocketCAD.SaveLAS(gsTempPocket)
                    gbPocketExistsFlag = True
                Else
                    gbPocketExistsFlag = False
                End If

                frmFullScreen.MdiParent = frmMain
                frmFullScreen.Show()
                frmDesigner.Hide()

            Case "Help"
                frmHelp.Show()

            Case "Next"

                Dim x As Long = 0
                Dim y As Long = 0
                If gActiveCAD.IsDrawingEmpty() = False Then
                    gbPatternsExistFlag = True
                    ' The bitmap is skipped when the picture file is locked, so a held file does
                    ' not raise an error here.
                    If FileInUse(gsStylePic) = False Then CAD2.SaveBitmap(gsStylePic, x, y)

                Else
                    gbPatternsExistFlag = False
                End If
                If gPocketCAD.IsDrawingEmpty() = False Then
                    gbPocketExistsFlag = True

                Else
                    gbPocketExistsFlag = False
                End If
                If gbPatternsExistFlag = True Then
                    CAD2 = gActiveCAD
                    If CAD2.IsDrawingEmpty() = False Then

                        ' Blocks are built for the pattern drawing unless the style is "Booties".
                        ' The pocket drawing always gets blocks when it is non-empty.
                        If udtStyle.StyleName <> "Booties" Then CreateBlocks(gActiveCAD)
                    End If
                    bVeto = CAD2.SaveLAS(gsTempPatterns)
                End If
                If gbPocketExistsFlag = True Then
                    CreateBlocks(gPocketCAD)

                    bVeto = gPocketCAD.SaveLAS(gsTempPocket)

                End If

                ' The print form opens only when at least one drawing exists. Otherwise the shared
                ' dialog shows a single OK button.
                If gbPatternsExistFlag = False And gbPocketExistsFlag = False Then
                    'No item exists, display an error message.
                    sInfo = "Please select an item."
                    iResponse = CustomBox(sInfo, modConstants.MsgBoxOk)
                Else
                    frmDesigner.Hide()
                    frmPrint.MdiParent = frmMain
                    frmPrint.Show()
                End If

            Case "Units"
                ' Toggles between inches and centimetres, with dUnits set to 2.54 per inch or 1.0.
                ' The combo boxes are then refilled so their values match the new unit.
                Select Case udtGlobal.iUnits
                    Case modConstants.unInch
                        udtGlobal.iUnits = modConstants.unCM
                        udtGlobal.dUnits = 2.54
                    Case modConstants.unCM
                        udtGlobal.iUnits = modConstants.unInch
                        udtGlobal.dUnits = 1.0
                End Select
                FillComboBoxes()

            Case "Zoom All"
                gActiveCAD.ZoomAllTool()
            Case "Zoom Window"
                ' Preview mode is turned off before the window-zoom tool starts.
                gActiveCAD.SetPreviewMode(False)
                gActiveCAD.ZoomWindowTool()
        End Select

    End Sub
    Friend Sub GetNumberDecimalSeparator()
        Dim ci As New Globalization.NumberFormatInfo

        If Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator = "," Then
            gbCommaSep = True
        End If

        ' The thread switches to en-US only when the local culture uses a comma separator and the
        ' US override is enabled; otherwise the culture is left unchanged.
        If gbCommaSep = True And gbUseUSCulture = True Then
            Dim uscult As New Globalization.CultureInfo("en-US")
            System.Threading.Thread.CurrentThread.CurrentCulture = uscult
            System.Threading.Thread.CurrentThread.CurrentUICulture = uscult
        End If
    End Sub
    Friend Function CustomBox(sInfo As String, iStyle As Integer) As Integer
        ' Styles 1 to 3 set which buttons are visible: 1 shows btn0 only, 2 shows btn1 and btn2,
        ' and 3 shows btn1, btn2 and btn3. Any other value keeps the visibility from the previous
        ' call.
        Select Case iStyle

            Case 1
                frmDialog.btn0.Visible = True
                frmDialog.btn1.Visible = False
                frmDialog.btn2.Visible = False
                frmDialog.btn3.Visible = False
            Case 2
                frmDialog.btn0.Visible = False
                frmDialog.btn1.Visible = True
                frmDialog.btn2.Visible = True
                frmDialog.btn3.Visible = False

            Case 3
                frmDialog.btn0.Visible = False
                frmDialog.btn1.Visible = True
                frmDialog.btn2.Visible = True
                frmDialog.btn3.Visible = True

        End Select
        frmDialog.lblInfo.Text = sInfo
        ' A form that is already visible cannot be shown modally, so it is hidden first.
        If frmDialog.Visible = True Then frmDialog.Visible = False
        ' While the main form is hidden the dialog opens modeless and the call returns at once.
        ' Otherwise ShowDialog blocks until the dialog closes.
        If frmMain.Visible = False Then
            frmDialog.Show()
        Else
            frmDialog.ShowDialog()
        End If

        ' The result is the shared intMsgReturn value as it stands when the dialog call returns.
        Return intMsgReturn

    End Function

    Public Function EncryptDate() As Integer
        Dim iLicoderesult As Integer = 0
        Dim iIndex1 As Integer = 0
        Dim iIndex2 As Integer = 0
        Dim sBadDate As String = DateTime.Today.ToShortDateString
        Dim iMonth As Integer = 0
        Dim iDay As Integer = 0
        Dim iYear As Integer = 0
        ' Pads a slash-separated short date to the fixed form of two-digit month, two-digit day
        ' and four-digit year. Both slash positions are taken before any insertion.
        If sBadDate.Length <> 10 Then

            iIndex1 = sBadDate.IndexOf("/")
            iIndex2 = sBadDate.LastIndexOf("/")
            ' A slash at index 1 means a one-digit first field, so a leading zero is added. A gap
            ' of 2 between the slashes means a one-digit middle field, and a zero is inserted at
            ' index 3, which is correct once the first field has two digits.
            If iIndex1 = 1 Then
                sBadDate = sBadDate.Insert(0, "0")
            End If
            If iIndex2 - iIndex1 = 2 Then
                sBadDate = sBadDate.Insert(3, "0")
            End If
            If sBadDate.Length <> 10 Then
                sBadDate = sBadDate.Insert(sBadDate.Length - (iIndex2 + 1), "20")
            End If

        End If

        Dim outcharmonth(1) As Char
        Dim outcharday(1) As Char
        Dim outcharyear(3) As Char
        ' Fixed offsets 0, 3 and 6 assume the padded ten-character layout.
        sBadDate.CopyTo(0, outcharmonth, 0, 2) 'Pull the month off
        sBadDate.CopyTo(3, outcharday, 0, 2) 'Pull the day off
        sBadDate.CopyTo(6, outcharyear, 0, 4) 'Pull the year off
        iDay = CInt(New String(outcharday))
        iMonth = CInt(New String(outcharmonth))
        iYear = CInt(New String(outcharyear))
        ' The three numbers are added, and then "20" is appended as text before conversion. For
        ' example, a sum of 1234 becomes "123420", which is 123420.
        iLicoderesult = CInt(iDay + iMonth + iYear & 20)
        EncryptDate = iLicoderesult

    End Function
    Friend Sub CopyFiles(ByVal FolderFrom As DirectoryInfo, ByVal FolderTo As DirectoryInfo)
        ' Gets files and subdirectory names from the source folder
        Dim FileNames() As String = Directory.GetFiles(FolderFrom.FullName)
        Dim FolderNames() As String = Directory.GetDirectories(FolderFrom.FullName)
        ' Copy all files and folders to the destination folder
        ' File and Directory class is located at System.IO
        Dim i As Integer
        Dim intLBound As Integer = FileNames.GetLowerBound(0)
        ' With no files the upper bound is -1, so the loop body does not run.
        Dim intUBound As Integer = FileNames.GetUpperBound(0)
        ' Copies the files to the destination folder
        For i = intLBound To intUBound
            ' The final True overwrites any file of the same name already in the destination.
            File.Copy(FileNames(i), FolderTo.FullName & "\" & New FileInfo(FileNames(i)).Name, True)
        Next
        intLBound = FolderNames.GetLowerBound(0)
        intUBound = FolderNames.GetUpperBound(0)
        ' Copies the subfolders to the destination folder
        Dim strFolder As String
        For i = intLBound To intUBound
            strFolder = New DirectoryInfo(FolderNames(i)).Name
            Dim subFolder As DirectoryInfo = New DirectoryInfo(FolderTo.FullName & "\" & strFolder)
            ' DirectoryInfo.Create does nothing when the folder already exists, so copying into an
            ' existing tree merges into it.
            subFolder.Create()
            CopyFiles(New DirectoryInfo(FolderFrom.FullName & "\" & strFolder), subFolder)
        Next
    End Sub
    Friend Function GetSubNodes() As Integer
        Dim iStart As Integer = 0
        Dim iInst As Integer = 0
        Dim sPath As String = Nothing
        Dim sresult As String = Nothing
        Dim i As Integer = 0
        Dim iBslashCnt As Integer = Nothing
        If udtGlobal.LastOpenPath.ToLower.EndsWith("\") = False Then

            ' The trailing backslash makes every segment, including the last, end at a backslash,
            ' so the loop below can cut each one out.
            udtGlobal.LastOpenPath = udtGlobal.LastOpenPath & "\"

        End If
        iBslashCnt = InstrCount(udtGlobal.LastOpenPath, "\")
        sPath = udtGlobal.LastOpenPath
        sresult = ""
        i = 0

        ' Sized to the backslash count plus one. Only indexes 0 to count-1 are filled, and the
        ' last entry is left empty.
        ReDim FileNodes(iBslashCnt)
        For i = 0 To iBslashCnt - 1
            If iStart = 0 Then
                iStart = 1
            Else
                iStart = iInst + 1
            End If
            ' Each search starts just past the previous backslash. For example "C:\Data\" has 2
            ' backslashes and gives "C:" and "Data", and the function returns 2.
            iInst = InStr(iStart, sPath, "\", CompareMethod.Binary)


            If iInst > 0 Then
                sresult = Mid(sPath, iStart, iInst - iStart)
            End If
            FileNodes(i) = sresult
        Next i
        GetSubNodes = iBslashCnt
    End Function
    Friend Function FileInUse(ByVal sFile As String) As Boolean
        FileInUse = False

        If File.Exists(sFile) Then
            Try
                Dim intFile As Short = FreeFile()
                ' Opening with LockReadWrite fails when another handle holds the file, and that
                ' failure is what marks it as in use. A missing file is reported as not in use.
                FileOpen(intFile, sFile, OpenMode.Binary, OpenAccess.ReadWrite, OpenShare.LockReadWrite, -1)
                FileClose(intFile)
            Catch
                FileInUse = True
            End Try
        End If
    End Function
    Public Function NumberMask(sInput As String) As Boolean
        Dim sMask As String = "0123456789.,-"
        Dim i As Integer = 0
        NumberMask = False
        ' Returns True when any character is outside digits, period, comma and minus, so True
        ' means the input is rejected. Empty input returns False.
        For i = 1 To Len(sInput)
            If InStr(1, sMask, Mid(sInput, i, 1), CompareMethod.Binary) = 0 Then
                NumberMask = True

            End If
        Next
    End Function
    Friend Function CharMask(sChar As String) As Boolean
        ' Letters leave the result at its default False, and any other character returns True.
        If (sChar >= "A" And sChar <= "Z") Or (sChar >= "a" And sChar <= "z") Then

        Else
            CharMask = True
        End If
    End Function
    Friend Sub KillTempFiles()
        Dim sTempFile As String = "'"
        Dim sTempPath As String = gsSystemPath & "\Contents\"
        sTempFile = sTempPath & "Patterns.las"


        ' Each fixed temp file under Contents is deleted only if it exists and is not locked, so
        ' an open file is skipped instead of raising an error.
        If File.Exists(sTempFile) And FileInUse(sTempFile) = False Then Kill(sTempFile)
        sTempFile = sTempPath & "Pocket.las"
        If File.Exists(sTempFile) And FileInUse(sTempFile) = False Then Kill(sTempFile)
        sTempFile = sTempPath & "print.las"
        If File.Exists(sTempFile) And FileInUse(sTempFile) = False Then Kill(sTempFile)
        sTempFile = sTempPath & "Temp.las"
        If File.Exists(sTempFile) And FileInUse(sTempFile) = False Then Kill(sTempFile)
        sTempFile = sTempPath & "Sketch.png"
        If File.Exists(sTempFile) And FileInUse(sTempFile) = False Then Kill(sTempFile)
    End Sub
    Friend Function GetFileName(ByVal FileSpec As String) As String
        Dim sResult As String = ""
        Dim sTemp As String = ""
        Try
            If Len(FileSpec) > 0 Then
                ' Reversing the string makes the last backslash the first match, so the text
                ' before it, reversed back, is the name. With no backslash the length is -1, Left
                ' raises an error, and after it is reported "" is returned.
                sTemp = StrReverse(FileSpec)
                sResult = StrReverse(Left(sTemp, InStr(1, sTemp, "\") - 1))
                Return sResult
            End If
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

        Return sResult
    End Function
    Friend Function GetFileExtension(ByVal FileSpec As String) As String
        Return System.IO.Path.GetExtension(FileSpec)

    End Function
    Friend Function InstrCount(ByVal source As String, ByVal Search As String) As Integer
        ' Replacing each match with the match minus its first character shortens the string by one
        ' per non-overlapping match. For example "abab" with "ab" becomes "bb", so 4 - 2 = 2.
        Return Len(source) - Len(Replace(source, Search, Mid(Search, 2)))
    End Function
    Friend Function IsFileExtensionValid(ByVal FileName As String) As Boolean
        ' The test is case-insensitive on the trailing letters of the name.
        If FileName.ToLower.EndsWith("bmp") Then
            Return True
        ElseIf FileName.ToLower.EndsWith("jpg") Then
            Return True
        ElseIf FileName.ToLower.EndsWith("jpeg") Then
            Return True
        ElseIf FileName.ToLower.EndsWith("png") Then
            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' Image files are read and written through the file system rather than by GDI+ itself, so the
    ''' program's backslash paths are found on every platform. The file is not kept open.
    ''' </summary>
    Friend Function LoadImageFile(sFileName As String) As Bitmap
        ' The Bitmap keeps the MemoryStream as its source, so the stream is left open for the
        ' bitmap's lifetime.
        Return New Bitmap(New MemoryStream(File.ReadAllBytes(sFileName)))
    End Function

    Friend Sub SaveImageFile(oImage As Image, sFileName As String, oFormat As Imaging.ImageFormat)
        ' FileMode.Create truncates an existing file, and Using closes the stream after the save
        ' even if the save fails.
        Using oStream As New FileStream(sFileName, FileMode.Create)
            oImage.Save(oStream, oFormat)
        End Using
    End Sub

End Module
