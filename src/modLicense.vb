Imports System.IO
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Module modLicense

    Dim sFileName As String = ""

    Friend Sub StartProgram()
        Dim bResult As Boolean = False

        Try
            gbReleaseMode = True
            udtGlobal.WindowState = FormWindowState.Normal

            ' Checked once here; StatusChanged reuses this flag to decide whether to look for
            ' updates.
            gbInternetConnection = IsConnectionAvailable()
            sFileName = gsSystemPath & "\" & GetINIFile()


            If File.Exists(sFileName) Then
                GetLicenseID()
                'look for online data
                If gbInternetConnection = True Then
                    GetCurrentLicenseStatus()
                End If

                bResult = LoadLicenseRecord()
            Else
                bResult = False
            End If

            StatusChanged(bResult)
        Catch ex As Exception
            Dim ExceptionString As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ExceptionString, ex)
        End Try
    End Sub

    Public Sub StatusChanged(result As Boolean)
        Dim bResult As Boolean = True
        Dim sDownloadLink As String = GetDownloadLink()
        ' A zero license ID or an empty password overrides the file and online checks and always
        ' sends the user to the license screen.
        If udtGlobal.LicenseID = 0 Or udtGlobal.LicensePW = "" Then
            result = False
        End If
        Try


            'If your own License Check Code goes here
            gbRetailMode = result


            Select Case gbRetailMode
                Case False
                    frmLicense1.MdiParent = frmMain
                    frmLicense1.Show()
                Case True
                    Select Case gbRetailMode
                        Case False
                            udtGlobal.ProgramTitle = udtGlobal.ProgramTitle & " - Evaluation"
                        ' gbRetailMode is True inside this case and bResult is always True, so
                        ' this branch is the one taken and the title gets the last update.
                        Case bResult
                            udtGlobal.ProgramTitle = udtGlobal.ProgramTitle & " - " & udtGlobal.LastUpdate
                    End Select

                    If gbInternetConnection Then
                        Dim bCheck As Boolean = CheckForUpdate()
                        If bCheck = True Then
                            ' Set before Show, so the flag is already in place when the settings
                            ' form loads.
                            gbShowUpdate = True
                            frmSettings.MdiParent = frmMain
                            frmSettings.Show()
                        Else
                            frmWelcome.MdiParent = frmMain
                            frmWelcome.Show()
                        End If
                    Else
                        frmWelcome.MdiParent = frmMain
                        frmWelcome.Show()
                    End If

            End Select
        Catch ex As Exception
            Dim ExceptionString As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ExceptionString, ex)
        Finally
            ' Runs even when showing a form fails, so the cursor is always reset.
            frmMain.Cursor = Cursors.Default
        End Try

    End Sub


End Module
