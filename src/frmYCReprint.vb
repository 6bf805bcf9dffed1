Imports System.IO

''' <summary>
''' Reprint Layout: lists the layout reprint copies the CAD print keeps in Contents\Reprint\
''' (the layouts print as &lt;Style&gt;_Layout) and reprints the chosen one through RePrintYCStyle.
''' </summary>
Public Class frmYCReprint

    Dim sMsg As String = ""
    Dim iResponse As Integer = 0
    ''' <summary>
    ''' This is the same folder frmReprint reads; this screen lists only the _Layout copies from it.
    ''' </summary>
    Dim sReprintPath As String = gsSystemPath & "\Contents\Reprint\"

    Private Sub frmYCReprint_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            lstReprintFiles.Items.Clear()
            ' A missing folder leaves the list empty, and the label then says no layouts are
            ' saved.
            If Directory.Exists(sReprintPath) Then
                For Each sFile As String In Directory.GetFiles(sReprintPath, "*.las")
                    Dim sName As String = Path.GetFileName(sFile)
                    ' This is the opposite filter to frmReprint: only base names ending in _Layout
                    ' pass, compared without case. For example, Shirt_Layout.las is listed and
                    ' Shirt.las is not.
                    If Path.GetFileNameWithoutExtension(sName).EndsWith("_Layout", StringComparison.OrdinalIgnoreCase) Then
                        lstReprintFiles.Items.Add(sName)
                    End If
                Next
            End If
            ' Nothing is selected after loading, so Print stays disabled until the user picks a
            ' file.
            lstReprintFiles.SelectedIndex = -1
            btnPrint.Enabled = False
            If lstReprintFiles.Items.Count = 0 Then
                lblInfo.Text = "No printed layouts have been saved for reprinting."
            Else
                lblInfo.Text = "Select the desired file to reprint and press the Print button."
            End If
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub lstReprintFiles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstReprintFiles.SelectedIndexChanged
        btnPrint.Enabled = (lstReprintFiles.SelectedIndex >= 0)
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Try
            If lstReprintFiles.SelectedIndex < 0 Then Exit Sub
            ' In evaluation mode the user gets a message and RePrintYCStyle is never called.
            If Not gbRetailMode Then
                sMsg = "This program is running in evaluation mode.  Printing files has been disabled."
                iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)
                Exit Sub
            End If
            ' The folder path already ends in a backslash, so the listed name completes the full
            ' path.
            RePrintYCStyle(sReprintPath & lstReprintFiles.SelectedItem.ToString())
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' Disposing closes the form, and no other screen is shown afterwards.
        Me.Dispose()
    End Sub

End Class
