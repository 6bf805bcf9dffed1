Imports System.IO

''' <summary>
''' Reprint Patterns: lists the reprint copies the CAD print keeps in Contents\Reprint\ (the .las
''' files printed, under their own names; the yardage layout copies, named ..._Layout, are
''' reprinted from the Yardage screen) and reprints the chosen one through RePrintStyle.
''' </summary>
Public Class frmReprint

    Dim sMsg As String = ""
    Dim iResponse As Integer = 0
    ''' <summary>
    ''' Folder holding the reprint copies. It ends in a backslash, so btnPrint_Click can append a
    ''' bare file name from the list. The path is built from gsSystemPath when the form is created.
    ''' </summary>
    Dim sReprintPath As String = gsSystemPath & "\Contents\Reprint\"

    Private Sub frmReprint_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            ' The list is filled on each load, so it shows the folder as it is whenever the screen
            ' opens.
            GetReprintFiles()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the list from scratch. Only .las files whose base name does not end in _Layout are
    ''' kept, compared without case, so Shirt.las is listed while Shirt_LAYOUT.las is left to the
    ''' layout screen. A missing folder gives an empty list. The items hold file names without their
    ''' folder.
    ''' </summary>
    Private Sub GetReprintFiles()
        lstReprintFiles.Items.Clear()
        If Directory.Exists(sReprintPath) Then
            For Each sFile As String In Directory.GetFiles(sReprintPath, "*.las")
                Dim sName As String = Path.GetFileName(sFile)
                If Not Path.GetFileNameWithoutExtension(sName).EndsWith("_Layout", StringComparison.OrdinalIgnoreCase) Then
                    lstReprintFiles.Items.Add(sName)
                End If
            Next
        End If
        ' Nothing is selected after a refill, so Print starts disabled and only the
        ' SelectedIndexChanged handler turns it on.
        lstReprintFiles.SelectedIndex = -1
        btnPrint.Enabled = False
        If lstReprintFiles.Items.Count = 0 Then
            lblInfo.Text = "No printed patterns have been saved for reprinting."
        Else
            lblInfo.Text = "Select the desired file to reprint and press the Print button."
        End If
    End Sub

    Private Sub lstReprintFiles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstReprintFiles.SelectedIndexChanged
        ' Print is usable exactly while an item is selected; an index of -1 disables it.
        btnPrint.Enabled = (lstReprintFiles.SelectedIndex >= 0)
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Try
            ' With no selection there is no name to build a path from, so nothing happens.
            If lstReprintFiles.SelectedIndex < 0 Then Exit Sub
            ' In evaluation mode the user gets a message and RePrintStyle is never reached.
            If Not gbRetailMode Then
                sMsg = "This program is running in evaluation mode.  Printing patterns has been disabled."
                iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)
                Exit Sub
            End If
            ' The folder path and the listed name together give the full path of the chosen copy.
            RePrintStyle(sReprintPath & lstReprintFiles.SelectedItem.ToString())
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The home screen was disposed when this form opened, so a new one is shown.
    ''' </summary>
    Private Sub frmReprint_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' When the main window is closing or the application is exiting, no home screen is opened
        ' into a parent that is going away.
        If e.CloseReason = CloseReason.MdiFormClosing OrElse e.CloseReason = CloseReason.ApplicationExitCall Then Exit Sub
        Try
            frmWelcome.MdiParent = frmMain
            frmWelcome.WindowState = FormWindowState.Maximized
            frmWelcome.Show()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

End Class
