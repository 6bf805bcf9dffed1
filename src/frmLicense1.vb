Imports System.IO

''' <summary>
''' Product Activation: the user's name, telephone, e-mail and product key are sent to the licence
''' server (Activate), or saved for support (Email, Telephone); an activation code returned by
''' support is sent the same way. Evaluate continues with the program's evaluation limits.
''' </summary>
Public Class frmLicense1

    ''' <summary>
    ''' Each handler fills in this message text before passing it to CustomBox.
    ''' </summary>
    Dim sMsg As String = ""
    Dim iResponse As Integer = 0

    Private Sub frmLicense1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            ' The computer ID is worked out again on every load. The same value is shown in the
            ' label, sent with Activate and written into Activation.txt.
            udtGlobal.ComputerID = GetComputerID()
            txtName.Text = udtGlobal.Name
            txtTelephone.Text = udtGlobal.Telephone
            txtEmail.Text = udtGlobal.Email
            lblComputerIDValue.Text = CStr(udtGlobal.ComputerID)
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The product key is the licence ID and its password joined by a hyphen, as LockProgram writes it.
    ''' </summary>
    Private Function ReadDetails() As Boolean
        ' The key is split at every hyphen, but only the first two parts are checked. For
        ' "42-ab-cd", sKey(0) is "42" and sKey(1) is "ab".
        Dim sKey() As String = txtProductKey.Text.Trim.Split("-"c)
        Dim iLicenseID As Integer = 0

        ' The contact details are checked before the key. So a user with a bad e-mail address and
        ' no key sees only the contact message first.
        If txtName.Text.Trim = "" Or txtTelephone.Text.Trim = "" Or Not IsValidEmailFormat(txtEmail.Text.Trim) Then
            sMsg = "Please enter your real first and last name, your telephone number and a valid email address."
        ElseIf sKey.Length < 2 OrElse Not Integer.TryParse(sKey(0), iLicenseID) OrElse sKey(1) = "" Then
            sMsg = "Please enter your product key."
        Else
            ' The udtGlobal details are changed only when both checks pass. A failed read leaves
            ' them as they were and shows the message instead.
            udtGlobal.Name = txtName.Text.Trim
            udtGlobal.Telephone = txtTelephone.Text.Trim
            udtGlobal.Email = txtEmail.Text.Trim
            udtGlobal.LicenseID = iLicenseID
            ' The password is everything after the first hyphen of the trimmed key. For
            ' "42-ab-cd", the ID is 42 and the password is "ab-cd".
            udtGlobal.LicensePW = txtProductKey.Text.Trim.Substring(sKey(0).Length + 1)
            Return True
        End If
        iResponse = CustomBox(sMsg, 1)
        Return False
    End Function

    Private Sub btnActivate_Click(sender As Object, e As EventArgs) Handles btnActivate.Click
        Dim sServerMsg As String = ""
        Try
            ' ReadDetails has already shown its own message when it fails, so this handler simply
            ' stops.
            If Not ReadDetails() Then Exit Sub
            ' The activation code may be blank for a first online activation. Whatever message the
            ' call leaves in sServerMsg is shown when it returns False.
            If LicenseServer.LicenseClient.Activate(udtGlobal.Name, udtGlobal.Telephone, udtGlobal.Email, udtGlobal.LicenseID,
                                                    udtGlobal.LicensePW, udtGlobal.ComputerID, txtActivationCode.Text.Trim, sServerMsg) Then
                ' The form is closed before StatusChanged(True) runs, so the new status is applied
                ' after this screen has gone.
                Me.Close()
                StatusChanged(True)
            Else
                lblStatus.Text = sServerMsg
                sMsg = sServerMsg & "  Your program has not been activated."
                iResponse = CustomBox(sMsg, 1)
            End If
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the activation request to Activation.txt in the program folder, to be e-mailed to support.
    ''' </summary>
    Private Sub btnEmail_Click(sender As Object, e As EventArgs) Handles btnEmail.Click
        Dim sForm As String = ""
        Dim sFile As String = gsSystemPath & "\Activation.txt"
        Try
            If Not ReadDetails() Then Exit Sub
            sForm = "Name: " & udtGlobal.Name & vbCrLf
            sForm = sForm & "Telephone: " & udtGlobal.Telephone & vbCrLf
            sForm = sForm & "eMail: " & udtGlobal.Email & vbCrLf & vbCrLf
            sForm = sForm & "Program: " & udtGlobal.ProgramTitle & vbCrLf
            sForm = sForm & "Product Key: " & txtProductKey.Text.Trim & vbCrLf
            sForm = sForm & "Computer ID: " & CStr(udtGlobal.ComputerID) & vbCrLf
            ' WriteAllText replaces any earlier Activation.txt, so the file holds only the latest
            ' request.
            File.WriteAllText(sFile, sForm)

            sMsg = "Your activation request has been saved to the file - ACTIVATION.TXT - in the program folder." & vbCrLf & vbCrLf
            sMsg = sMsg & "Attach this file or copy and paste the text in an email and send to support@contoso.example." & vbCrLf & vbCrLf
            sMsg = sMsg & "Once you receive your activation code, enter it on this screen and press the Activate button."
            iResponse = CustomBox(sMsg, 1)
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnTelephone_Click(sender As Object, e As EventArgs) Handles btnTelephone.Click
        sMsg = "To activate by telephone, call customer service with your product key and the computer ID shown on this screen." & vbCrLf & vbCrLf
        sMsg = sMsg & "Enter the activation code you are given and press the Activate button."
        iResponse = CustomBox(sMsg, 1)
    End Sub

    Private Sub btnEvaluate_Click(sender As Object, e As EventArgs) Handles btnEvaluate.Click
        ' Evaluate turns off retail mode and opens the welcome screen maximised inside the main
        ' window, without reading or saving any details.
        gbRetailMode = False
        Me.Close()
        frmWelcome.MdiParent = frmMain
        frmWelcome.WindowState = FormWindowState.Maximized
        frmWelcome.Show()
    End Sub

End Class
