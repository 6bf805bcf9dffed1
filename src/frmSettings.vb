' A settings window that edits the shared records udtGlobal, udtText and udtPrint (units, text
' font and height, print line width and marks) and also hosts update, backup and deactivation
' tabs. Load copies the stored values into the controls while bIsLoading is set, so the change
' handlers, which write straight back into those records, ignore the form's own changes. Changing
' tabs enables the one toolbar button that fits the page and fills that page on demand: update
' status, the folder tree, or license details. Save turns the unit choice into the multiplier
' dUnits and persists through UpdateSettings, while the download and deactivation actions end the
' process.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Imports ZennoNo.ModErrorCodes
Imports System.IO
Imports DevExpress.XtraTab
Imports DevExpress.XtraBars

Public Class frmSettings
    ''' <summary>
    ''' sMsg and iResponse are scratch values for message boxes; the license and contact fields are
    ''' filled only when the deactivation tab is opened.
    ''' </summary>
    Private sMsg As String = "", iResponse As Integer = 0, iLicenseID As Integer = 0, sPassword As String = ""
    Private sFirstName As String = "", sLastName As String = "", sAddress1 As String = "", sAddress2 As String = ""
    Private sTelephone As String = "", sEmail As String = "", sComputerID As String = ""
    ''' <summary>
    ''' Folder chosen in the tree, set by folderTree_AfterSelect and read by the backup button; it
    ''' stays empty until a node is selected.
    ''' </summary>
    Private sBackUpPath As String = ""
    ''' <summary>
    ''' Output slot of SearchForNode; it holds the matched node, or Nothing when no node matched.
    ''' </summary>
    Private SearchNode As TreeNode
    ''' <summary>
    ''' Tag of the last node reached while LoadBackUp walks the saved folder path.
    ''' </summary>
    Private varDirectory As String
    ''' <summary>
    ''' Starts True so that events raised while controls are initialised and filled in Load do not
    ''' overwrite the stored settings.
    ''' </summary>
    Private bIsLoading As Boolean = True


    ''' <summary>
    ''' Pushes the stored settings into the controls and sets the toolbar buttons for whichever tab
    ''' is showing at startup.
    ''' </summary>
    Private Sub frmSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            bIsLoading = True
            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            ' Lists are filled before any Text is assigned, and the height list depends on iUnits,
            ' so the unit setting must already be loaded.
            FillFontCombo()
            FillHeightCombo()

            If udtGlobal.iUnits = modConstants.unInch Then
                optUnits0.Checked = True
            Else
                optUnits1.Checked = True
            End If

            If udtText.FontName <> "" Then
                cboFont.Text = udtText.FontName
            Else
                ' An empty font name is replaced by Verdana in the shared record as well as in the
                ' combo.
                udtText.FontName = "Verdana"
                cboFont.Text = "Verdana"
            End If

            ' TextHeight is kept in inches and scaled for display, so 0.2 with dUnits 2.54 shows
            ' 0.508; with no height stored, 0.2 inches is saved and ".5" is shown for centimeters.
            If udtText.TextHeight <> 0 Then
                cboHeight.Text = (udtText.TextHeight * udtGlobal.dUnits).ToString
            Else
                Select Case udtGlobal.iUnits
                    Case modConstants.unInch
                        cboHeight.Text = ".2"
                    Case modConstants.unCM
                        cboHeight.Text = ".5"
                End Select
                udtText.TextHeight = .2
            End If

            ' LineWidth codes 0 to 2 map to the three width options; any other value leaves all
            ' three unchecked.
            Select Case udtPrint.LineWidth
                Case 0
                    optLineWidth1.Checked = True
                Case 1
                    optLineWidth2.Checked = True
                Case 2
                    optLineWidth3.Checked = True
            End Select

            chkAllToBlack.Checked = udtPrint.AllToBlack
            ' With PrintMarks off, both mark-style options are disabled and left unchecked.
            If udtPrint.PrintMarks = False Then
                optMarks0.Enabled = False
                optMarks1.Enabled = False
            Else
                Select Case udtPrint.PrintMarkStyle
                    Case 0
                        optMarks0.Checked = True
                    Case 1
                        optMarks1.Checked = True
                End Select
            End If

            If udtText.FontName <> "" Then
                cboFont.Text = udtText.FontName
            Else
                udtText.FontName = "Verdana"
                cboFont.Text = "Verdana"
            End If

            If udtText.TextHeight <> 0 Then
                cboHeight.Text = (udtText.TextHeight * udtGlobal.dUnits).ToString
            Else
                Select Case udtGlobal.iUnits
                    Case modConstants.unInch
                        cboHeight.Text = ".2"
                    Case modConstants.unCM
                        cboHeight.Text = ".5"
                End Select
                udtText.TextHeight = .2
            End If

            ' The form opens on the update tab only when an update notice is pending and the
            ' program is in retail mode.
            If gbShowUpdate And gbRetailMode Then
                tabAll.SelectedTabPage = tabAll.TabPages(1)
            End If

            If gbRetailMode Then lnkUpdate.Enabled = True

            ' Same button mapping as tabAll_SelectedPageChanged, but without that handler's page
            ' work, such as refreshing the update labels.
            If tabAll.SelectedTabPage Is tabAll.TabPages(0) Then
                btnSave.Enabled = True
                btnDownload.Enabled = False
                btnBackUp.Enabled = False
                btnLock.Enabled = False
            ElseIf tabAll.SelectedTabPage Is tabAll.TabPages(1) Then
                btnSave.Enabled = False
                ' Download is enabled only when online and in retail mode; offline, the button
                ' keeps whatever state it had.
                If gbInternetConnection Then btnDownload.Enabled = gbRetailMode
                btnBackUp.Enabled = False
                btnLock.Enabled = False
            ElseIf tabAll.SelectedTabPage Is tabAll.TabPages(2) Then
                btnSave.Enabled = False
                btnDownload.Enabled = False
                btnBackUp.Enabled = True
                btnLock.Enabled = False
            ElseIf tabAll.SelectedTabPage Is tabAll.TabPages(3) Then
                btnSave.Enabled = False
                btnDownload.Enabled = False
                btnBackUp.Enabled = False
                btnLock.Enabled = True
            End If


        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            ' Runs even after an error, so the handlers always become active and both cursors are
            ' reset.
            bIsLoading = False
            frmMain.Cursor = Cursors.Default
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Inch heights run from 0.1 upward in 0.05 steps until the value passes 1; centimeter heights
    ''' are 0.5, 1, 1.5, 2 and 2.5. Any other unit code leaves the list empty.
    ''' </summary>
    Private Sub FillHeightCombo()

        Dim dH As Double
        cboHeight.Properties.Items.Clear()

        Select Case udtGlobal.iUnits
            Case modConstants.unInch
                dH = .1
                Do Until dH > 1
                    cboHeight.Properties.Items.Add(dH)
                    dH += .05
                Loop
            Case modConstants.unCM
                dH = .5
                Do Until dH > 2.5
                    cboHeight.Properties.Items.Add(dH)
                    dH += .5
                Loop
        End Select
    End Sub

    ''' <summary>
    ''' Fills the font combo with the name of every font family installed on the system.
    ''' </summary>
    Private Sub FillFontCombo()

        ' Enumerate system fonts and add names to the list box.
        Dim objFont As System.Drawing.FontFamily
        Dim objFontFamilies() As System.Drawing.FontFamily
        cboFont.Properties.Items.Clear()

        objFontFamilies = System.Drawing.FontFamily.Families
        For Each objFont In objFontFamilies
            cboFont.Properties.Items.Add(objFont.Name)
        Next

    End Sub


    ''' <summary>
    ''' Handlers change only the in-memory records; nothing is written to disk until Save runs
    ''' UpdateSettings.
    ''' </summary>
    Private Sub chkAllToBlack_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkAllToBlack.CheckedChanged
        If bIsLoading Then Exit Sub
        udtPrint.AllToBlack = CBool(chkAllToBlack.Checked)
    End Sub

    ''' <summary>
    ''' Unchecking restores the mark style from whichever option is checked and re-enables both
    ''' options; checking stores -1 and disables them.
    ''' </summary>
    Private Sub chkSuppressPrint_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkSuppressPrint.CheckedChanged
        If bIsLoading Then Exit Sub
        Select Case chkSuppressPrint.Checked
            Case False
                If optMarks0.Checked Then
                    udtPrint.PrintMarkStyle = 0
                ElseIf optMarks1.Checked Then
                    udtPrint.PrintMarkStyle = 1
                End If
                optMarks0.Enabled = True
                optMarks1.Enabled = True
            Case True
                udtPrint.PrintMarkStyle = -1
                optMarks0.Enabled = False
                optMarks1.Enabled = False
        End Select
    End Sub

    Private Sub optUnits_Click(sender As Object, e As System.EventArgs) Handles optUnits0.Click, optUnits1.Click
        If bIsLoading Then Exit Sub
        ' The clicked option's Tag holds the unit code. Inches round to 3 decimals; centimeters
        ' round to 1 and show a notice. dUnits itself changes only on Save.
        udtGlobal.iUnits = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        If udtGlobal.iUnits = modConstants.unInch Then
            udtGlobal.RoundUnits = 3
        ElseIf udtGlobal.iUnits = modConstants.unCM Then
            sMsg = "This program uses inches to calculate and draft patterns.  " & vbCrLf & vbCrLf
            sMsg = sMsg & "Use of centimeters is for display purposes only." & vbCrLf & vbCrLf
            sMsg = sMsg & "There will be some rounding  and measuring differences when using centimeters."
            iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)
            udtGlobal.RoundUnits = 1
            optUnits1.Checked = True
        End If
    End Sub

    Private Sub optLineWidth_Click(sender As Object, e As System.EventArgs) Handles optLineWidth1.Click, optLineWidth2.Click, optLineWidth3.Click
        If bIsLoading Then Exit Sub
        ' The option's Tag is assigned as is and converted implicitly, which Option Strict Off
        ' allows.
        udtPrint.LineWidth = CType(sender, DevExpress.XtraEditors.CheckEdit).Tag
    End Sub

    Private Sub cboFont_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFont.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtText.FontName = cboFont.Text.ToString
    End Sub

    Private Sub cboHeight_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboHeight.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        ' Converts the displayed height back to inches, e.g. 1.27 with dUnits 2.54 stores 0.5. The
        ' divisor is the dUnits from the last Save, not the option currently checked.
        udtText.TextHeight = CDbl(cboHeight.Text) / udtGlobal.dUnits
    End Sub

    ''' <summary>
    ''' Adds one level of child nodes under the selected node, one per subfolder of Path, each
    ''' tagged with its full path. An error such as denied access is logged without a dialog and
    ''' keeps any children already added.
    ''' </summary>
    Private Sub subDirs(ByVal Path As String)

        Try

            Dim strDirs() As String
            Dim intIndex As Integer
            strDirs = Directory.GetDirectories(Path)

            intIndex = tvFolders.SelectedNode.Index
            Dim Child As TreeNode
            ' For each sub-folder
            For Each str As String In strDirs
                Dim di As DirectoryInfo = New DirectoryInfo(str)
                Dim strFolder As String = di.Name
                ' Create node for each sub-folder
                Child = tvFolders.SelectedNode.Nodes.Add(strFolder)
                Child.ImageIndex = 5
                Child.Tag = str
            Next

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the folder tree with Desktop, Documents and Computer roots, lists the drives under
    ''' Computer, selects C:\ and then tries to reopen a saved folder path.
    ''' </summary>
    Private Sub LoadBackUp()

        Dim sDrives As String()
        Dim i As Integer = 0, j As Integer = 0
        LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

        Try

            sDrives = Directory.GetLogicalDrives()
            tvFolders.Nodes.Clear()
            Dim nod As TreeNode = tvFolders.Nodes.Add("Desktop")
            nod.Tag = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
            nod.ImageIndex = 8
            nod.SelectedImageIndex = 8

            nod = tvFolders.Nodes.Add("Documents")
            nod.Tag = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            nod.ImageIndex = 5
            nod.SelectedImageIndex = 6

            Dim nodComputer As TreeNode = tvFolders.Nodes.Add("Computer")
            nodComputer.Tag = "Computer"
            nodComputer.ImageIndex = 9
            nodComputer.SelectedImageIndex = 9

            ' Add each drive.
            With sDrives
                For i = .GetLowerBound(0) To .GetUpperBound(0)
                    nod = nodComputer.Nodes.Add(sDrives(i))
                    nod.Tag = sDrives(i)
                    SetTVIcon(nod)
                    ' Case-insensitive match, so "C:\" is found however the drive letter is cased.
                    ' Selecting it raises AfterSelect, which loads its subfolders.
                    If LCase(CStr(nod.Tag)) = "c:\" Then
                        tvFolders.SelectedNode = nod
                        tvFolders.SelectedNode.EnsureVisible()
                        tvFolders.SelectedNode.Expand()
                    End If
                Next
            End With

            ' lFNum bounds the walk over FileNodes. sFPath starts as the first two entries joined
            ' by a backslash, e.g. "C:" and "Users" give "C:\Users". That matches the full-path
            ' Tag subDirs gives the child node.
            Dim lFNum As Integer = modUtilities.GetSubNodes
            Static sFPath As String = ""
            sFPath = FileNodes(j) & "\" & FileNodes(j + 1)

            For j = 0 To lFNum - 1
                ' Each match is selected, which raises AfterSelect and loads the next level, so
                ' the path extended by the next FileNodes entry can be found on the following
                ' pass.
                If SearchForNode(sFPath) Then
                    tvFolders.SelectedNode = SearchNode
                    tvFolders.SelectedNode.Expand()
                    tvFolders.SelectedNode.EnsureVisible()
                    If tvFolders.SelectedNode Is Nothing Then Exit Sub
                    varDirectory = tvFolders.SelectedNode.Tag
                    sFPath = sFPath & "\" & FileNodes(j + 2)
                End If
            Next

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Clearing the children before reloading keeps repeated selections of the same node from
    ''' adding duplicate subfolder nodes.
    ''' </summary>
    Private Sub folderTree_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvFolders.AfterSelect

        sBackUpPath = tvFolders.SelectedNode.Tag
        tvFolders.SelectedNode.Nodes.Clear()
        If sBackUpPath IsNot Nothing Then
            subDirs(sBackUpPath)
        End If
        ' Sets the image the tree uses for every selected node that has no image of its own.
        tvFolders.SelectedImageIndex = 6
    End Sub

    ''' <summary>
    ''' A Tag longer than 4 characters is treated as a folder and gets images 5 and 6; a short Tag
    ''' like "C:\" gets the drive image.
    ''' </summary>
    Private Sub SetTVIcon(ByVal Nodx As TreeNode)
        If Len(Nodx.Tag) > 4 Then
            Nodx.ImageIndex = 5
            Nodx.SelectedImageIndex = 6
        Else
            Nodx.ImageIndex = DriveImageIndex(Nodx.Tag)
            Nodx.SelectedImageIndex = Nodx.ImageIndex
        End If
    End Sub

    ''' <summary>
    ''' Returns 3 for every drive name.
    ''' </summary>
    Private Function DriveImageIndex(ByVal driveName As String) As Integer
        Dim driveType As Integer = 3
        Return driveType
    End Function

    ''' <summary>
    ''' Looks up a node by Tag through FindNode and leaves the result in SearchNode for the caller
    ''' to use.
    ''' </summary>
    Function SearchForNode(ByVal strNodeTag As String) As Boolean

        ' Returns TRUE if a tree node with the specified Tag property value is found;
        ' the node found is pointed to by "SearchNode."

        Dim bFound As Boolean = False
        SearchNode = FindNode(strNodeTag)
        If SearchNode IsNot Nothing Then
            bFound = True
        End If
        Return bFound

    End Function


    ''' <summary>
    ''' Depth-first search over the whole tree that returns the first node whose Tag text exactly
    ''' equals strNodeTag, case included, or Nothing.
    ''' </summary>
    Private Function FindNode(ByVal strNodeTag As String) As TreeNode

        For Each nod As TreeNode In Me.tvFolders.Nodes
            If nod.Tag.ToString() = strNodeTag Then
                FindNode = nod
                Exit Function
            Else
                FindNode = FindNodeRecursive(nod, strNodeTag)
                If FindNode IsNot Nothing Then Exit Function

            End If
        Next

        FindNode = Nothing

    End Function

    ''' <summary>
    ''' Searches below n in the same order as FindNode: each child is checked before that child's
    ''' own descendants.
    ''' </summary>
    Private Function FindNodeRecursive(ByVal n As TreeNode, ByVal strNodeTag As String) As TreeNode

        For Each nod As TreeNode In n.Nodes
            If nod.Tag.ToString() = strNodeTag Then

                FindNodeRecursive = nod
                Exit Function

            Else

                FindNodeRecursive = FindNodeRecursive(nod, strNodeTag)
                If Not FindNodeRecursive Is Nothing Then Exit Function

            End If
        Next

        FindNodeRecursive = Nothing

    End Function


    Private Sub btnLock_Click(sender As Object, e As EventArgs) Handles btnLock.ItemClick
        LockProgram()
    End Sub


    ''' <summary>
    ''' Sets the toolbar buttons for the newly shown page and fills that page with current data each
    ''' time it is entered.
    ''' </summary>
    Private Sub tabAll_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabAll.SelectedPageChanged

        If e.Page Is tabAll.TabPages(0) Then
            btnSave.Enabled = True
            btnDownload.Enabled = False
            btnBackUp.Enabled = False
            btnLock.Enabled = False

        ElseIf e.Page Is tabAll.TabPages(1) Then
            ' The update status is checked only when online; offline, the labels keep their
            ' previous text.
            If gbInternetConnection Then
                lblLastUpdate.Text = "This program was last updated on " & udtGlobal.LastUpdate

                If CheckForUpdate() Then
                    lblUpdates.Text = "There is an update available."
                Else
                    lblUpdates.Text = "You are using the latest version of " & udtGlobal.ProgramTitle
                End If
                If gbInternetConnection Then btnDownload.Enabled = gbRetailMode
            End If
            btnSave.Enabled = False
            btnBackUp.Enabled = False
            btnLock.Enabled = False
            ' Clears the pending-update flag, so later openings of the form start on the first tab
            ' again.
            gbShowUpdate = False

        ElseIf e.Page Is tabAll.TabPages(2) Then
            ' The folder tree is rebuilt on every visit, so its expansion and selection are reset.
            LoadBackUp()
            btnSave.Enabled = False
            btnDownload.Enabled = False
            btnBackUp.Enabled = True
            btnLock.Enabled = False

        ElseIf e.Page Is tabAll.TabPages(3) Then
            ' De-activate'
            sFirstName = udtGlobal.Name
            sTelephone = udtGlobal.Telephone
            sEmail = udtGlobal.Email
            iLicenseID = udtGlobal.LicenseID
            sPassword = udtGlobal.LicensePW

            lblDeactivate1.Text = iLicenseID.ToString
            lblDeactivate2.Text = sPassword

            ' sLastName keeps its empty initial value in this class, so the name box shows the
            ' first name followed by a space.
            txtName.Text = sFirstName & " " & sLastName
            txtEmail.Text = sEmail

            If Not gbInternetConnection Then
                sMsg = "An internet connection was not found. If this computer can be connected to " & _
                       "the internet, we recommend you do so before deactivating your program.  " & _
                       "If not, you will need to telephone or fax your deactivation information Contoso Pattern Works."
                iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)
            End If

            btnSave.Enabled = False
            btnDownload.Enabled = False
            btnBackUp.Enabled = False
            btnLock.Enabled = True
        End If

    End Sub

    Private Sub optMarks(sender As Object, e As EventArgs) Handles optMarks1.Click, optMarks0.Click
        ' Stores the clicked option's Tag as the mark style, using the same Tag convention as the
        ' unit and width options.
        udtPrint.PrintMarkStyle = CType(sender, DevExpress.XtraEditors.CheckEdit).Tag
    End Sub

    ''' <summary>
    ''' Copies the Databases, Patterns and Summaries folders into same-named folders under the
    ''' chosen backup folder, e.g. "D:\Backup\Databases". Each target folder is created even when
    ''' its source folder is missing.
    ''' </summary>
    Private Sub btnBackUp_Click(sender As Object, e As EventArgs) Handles btnBackUp.ItemClick

        Try

            Dim sSysPath As String = "", sBkupPath As String = "", nodSys As DirectoryInfo
            sSysPath = gsSystemPath & "\Databases\"
            sBkupPath = sBackUpPath

            'back up databases'
            nodSys = Directory.CreateDirectory(sBkupPath & "\" & New DirectoryInfo(sSysPath).Name)
            ' Any exception skips the remaining folders and the success message, and is logged
            ' without a dialog.
            If Directory.Exists(sSysPath) Then
                CopyFiles(New DirectoryInfo(sSysPath), nodSys)
            End If

            'back up patterns'
            sSysPath = gsSystemPath & "\Patterns\"
            sBkupPath = sBackUpPath
            nodSys = Directory.CreateDirectory(sBkupPath & "\" & New DirectoryInfo(sSysPath).Name)
            If Directory.Exists(sSysPath) Then
                CopyFiles(New DirectoryInfo(sSysPath), nodSys)
            End If

            'back up summaries'
            sSysPath = gsSystemPath & "\Summaries\"
            sBkupPath = sBackUpPath
            nodSys = Directory.CreateDirectory(sBkupPath & "\" & New DirectoryInfo(sSysPath).Name)
            If Directory.Exists(sSysPath) Then
                CopyFiles(New DirectoryInfo(sSysPath), nodSys)
            End If

            sMsg = "Files and folders have been successfully backed up."
            iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try

    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.ItemClick

        ' Centimeters use 2.54 and inches use 1, which converts stored inch values for display.
        If udtGlobal.iUnits = modConstants.unCM Then udtGlobal.dUnits = 2.54 Else udtGlobal.dUnits = 1
        udtGlobal.LaunchInstance = True
        UpdateSettings()
        sMsg = "Settings have been saved."
        iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)

    End Sub

    ''' <summary>
    ''' Disposes this form before showing the welcome form maximized inside the main window.
    ''' </summary>
    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnDone.ItemClick
        Me.Dispose()
        frmWelcome.MdiParent = frmMain
        frmWelcome.WindowState = FormWindowState.Maximized
        frmWelcome.Show()
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
    End Sub

    ''' <summary>
    ''' Opens the download link, saves the window state and settings, removes temp files, and then
    ''' ends the program in Finally even if a step fails. Offline, the click does nothing.
    ''' </summary>
    Private Sub btnDownload_Click(sender As Object, e As EventArgs) Handles btnDownload.ItemClick

        Dim sLink As String = GetDownloadLink()
        If gbInternetConnection Then
            Try
                Process.Start(sLink)
                udtGlobal.WindowState = CInt(Me.WindowState)
                If gbShowHelp Then frmHelp.Close()
                UpdateSettings()
                KillTempFiles()
            Catch ex As Exception
                Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
                GeneralErrorNoDialog(sProcName, ex)
            Finally
                End
            End Try
        End If
    End Sub


    ''' <summary>
    ''' Release notes open in the default browser only when online; otherwise a message explains why
    ''' they cannot open.
    ''' </summary>
    Private Sub lnkUpdate_Click(sender As Object, e As EventArgs) Handles lnkUpdate.Click
        Dim sLink As String = GetReleaseNotesLink()
        If gbInternetConnection Then
            Process.Start(sLink)
        Else
            sMsg = "An internet connection is required to access release notes.  Please connect to the internet and try again."
            iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)
        End If
    End Sub

    ''' <summary>
    ''' Called from the lock button. After a Yes answer it deletes the INI file, writes a
    ''' deactivation form to Deactivation.txt, shows the code, opens the file, and ends the program.
    ''' A No answer leaves everything unchanged.
    ''' </summary>
    Friend Sub LockProgram()


        '***************************************************************************************
        '** This command will deactivate your program so that it can be moved to a new computer
        '** and CANNOT be undone. Do you wish to continue?
        '***************************************************************************************

        Dim sActivationID As String = ""
        Dim sForm As String = ""
        Dim sINIFile As String = ""
        Dim sMsg As String = ""
        Dim iResult As Integer = 0
        Dim sFile As String = gsSystemPath & "\Deactivation.txt"


        sMsg = "This command will deactivate your program so that it can be moved to a new computer and CANNOT be undone. " & _
                                "Do you wish to continue?"
        iResult = CustomBox(sMsg, modConstants.MsgBoxYesNo)

        If iResult = modConstants.MsgYes Then

            sINIFile = gsSystemPath & "\" & GetINIFile()

            If File.Exists(sINIFile) Then
                Kill(sINIFile)
            End If

            ' The code is LicenseID, ComputerID and today's date joined by hyphens; the date uses
            ' the current culture's short format.
            sActivationID = CStr(udtGlobal.LicenseID) & "-" & CStr(udtGlobal.ComputerID) & "-" & Today.ToShortDateString
            sForm = "Name: " + udtGlobal.Name & vbCrLf
            sForm = sForm + "Telephone: " & udtGlobal.Telephone & vbCrLf
            sForm = sForm + "eMail: " & udtGlobal.Email & vbCrLf & vbCrLf
            sForm = sForm + "Program: " & udtGlobal.ProgramTitle & vbCrLf
            sForm = sForm + "Product Key: " & CStr(udtGlobal.LicenseID) & "-" & udtGlobal.LicensePW & vbCrLf
            sForm = sForm + "De-activation Code: " & sActivationID & vbCrLf & vbCrLf
            sForm = sForm + "Your program has been successfully de-activated." & vbCrLf & vbCrLf
            sForm = sForm + "Please send the De-activation Code to support@contoso.example so " & _
                     "that we can reset your license record." & vbCrLf & vbCrLf
            sForm = sForm + "Once we have reset your license record, you can install and activate " & _
                     "your program on your new computer." & vbCrLf & vbCrLf
            sForm = sForm + "Please note your Product Key.  You will need it for activation " & _
                     "on the new computer." & vbCrLf & vbCrLf
            sForm = sForm + "Please review the Move Program articles in our Wiki at contoso.example " & _
                     "for details on moving your program to a new computer." & vbCrLf & vbCrLf


            ' The old file is deleted first, so even though the writer appends, the file holds
            ' only this form.
            If File.Exists(sFile) Then
                System.IO.File.Delete(sFile)
            End If

            Using sw As StreamWriter = New StreamWriter(sFile, True)
                sw.WriteLine(sForm)
                sw.Close()
            End Using


            sMsg = "Your program has been successfully deactivated.  Your Deactivation Code is " & _
                   sActivationID & "." & vbCrLf & vbCrLf
            sMsg = sMsg & "This form has been saved to the file - DEACTIVATION.TXT - and can be " & _
                   "found in the program folder." & vbCrLf & vbCrLf
            sMsg = sMsg & "Attach this file or copy and paste the text in an email and send to " & _
                    "support@contoso.example." & vbCrLf & vbCrLf
            sMsg = sMsg & "Once we receive your de-activation code, we will reset your license record." & vbCrLf & vbCrLf
            sMsg = sMsg & "Please note your Product Key.  You will need it for activation on the new computer." & vbCrLf & vbCrLf
            iResult = CustomBox(sMsg, modConstants.MsgBoxOk)

            ' Opens the saved form with its associated application just before the program
            ' terminates.
            If File.Exists(sFile) Then
                Process.Start(sFile)
            End If

            End
        End If


    End Sub

End Class
