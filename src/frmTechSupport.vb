Imports System.IO

''' <summary>
''' Support Ticket: the user's name, e-mail, subject and a description of the problem, with the
''' program details the error messages report and, if chosen, the error log (error.txt). Submit
''' writes the ticket to SupportTicket.txt in the program folder, to be sent to support by e-mail.
''' </summary>
Public Class frmTechSupport

    Dim sMsg As String = ""
    Dim iResponse As Integer = 0

    Private Sub frmTechSupport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            txtName.Text = udtGlobal.Name
            txtEmail.Text = udtGlobal.Email
            ' The error log option is ticked and usable only when error.txt exists in the program
            ' folder. With no log it is cleared and greyed out, so the user cannot ask for it.
            chkErrorLog.Checked = File.Exists(gsSystemPath & "\error.txt")
            chkErrorLog.Enabled = chkErrorLog.Checked
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnSubmit_Click(sender As Object, e As EventArgs) Handles btnSubmit.Click
        Dim sForm As String = ""
        ' The ticket always goes to the same file name, so each submit replaces the previous
        ' ticket.
        Dim sFile As String = gsSystemPath & "\SupportTicket.txt"
        Dim sErrorLog As String = gsSystemPath & "\error.txt"

        Try
            ' The name must be non-blank and the e-mail must pass IsValidEmailFormat. Subject and
            ' problem are checked only after both pass, so the user sees one message at a time.
            If txtName.Text.Trim = "" Or Not IsValidEmailFormat(txtEmail.Text.Trim) Then
                sMsg = "Please enter your name and a valid email address."
                iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)
                Exit Sub
            ElseIf txtSubject.Text.Trim = "" Or txtProblem.Text.Trim = "" Then
                sMsg = "Please enter a subject and describe the problem."
                iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)
                Exit Sub
            End If

            ' The ticket is plain text, one labelled field per line. Blank lines separate the
            ' contact details, the program and system details with date and time, the subject, and
            ' the problem text.
            sForm = "Name: " & txtName.Text.Trim & vbCrLf
            sForm = sForm & "eMail: " & txtEmail.Text.Trim & vbCrLf & vbCrLf
            sForm = sForm & "Program: " & udtGlobal.ProgramTitle & vbCrLf
            sForm = sForm & "Update: " & udtGlobal.LastUpdate & vbCrLf
            sForm = sForm & gsWinVer & vbCrLf
            sForm = sForm & "Current Culture: " & gsCurrCulture & vbCrLf
            sForm = sForm & "Units: " & udtGlobal.sUnits & vbCrLf
            sForm = sForm & "Location: " & gsSystemPath & vbCrLf
            sForm = sForm & "Date: " & DateString & " Time: " & TimeString & vbCrLf & vbCrLf
            sForm = sForm & "Subject: " & txtSubject.Text.Trim & vbCrLf & vbCrLf
            sForm = sForm & "Problem:" & vbCrLf & txtProblem.Text.Trim & vbCrLf & vbCrLf
            ' File.Exists is checked again because the log may be gone between loading the form
            ' and submitting. The whole log is appended after the problem.
            If chkErrorLog.Checked And File.Exists(sErrorLog) Then
                sForm = sForm & "Error Log (error.txt):" & vbCrLf
                sForm = sForm & File.ReadAllText(sErrorLog) & vbCrLf
            End If
            ' WriteAllText creates or overwrites the file. If it throws, the catch reports the
            ' error and the form stays open with the entered text.
            File.WriteAllText(sFile, sForm)

            sMsg = "Your support ticket has been saved to the file - SUPPORTTICKET.TXT - in the program folder." & vbCrLf & vbCrLf
            sMsg = sMsg & "Attach this file or copy and paste the text in an email and send to support@contoso.example."
            iResponse = CustomBox(sMsg, modConstants.MsgBoxOk)
            ' The form is disposed only after the user has acknowledged the message.
            Me.Dispose()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Dispose()
    End Sub

End Class
