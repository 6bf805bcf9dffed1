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

    ''' <summary>
    ''' Set by GetCurrentLicenseStatus when the licence server accepts the record for this computer.
    ''' </summary>
    Private bServerAccepted As Boolean = False

    ''' <summary>
    ''' The licence file, relative to gsSystemPath: a database holding the Licenses record.
    ''' </summary>
    Friend Function GetINIFile() As String
        Return udtGlobal.Program & ".ini"
    End Function

    ''' <summary>
    ''' The licence file's database password and its code value. This build's licence file carries
    ''' no password, so both are empty.
    ''' </summary>
    Friend Sub GetCodes(ByRef sPassword As String, ByRef iValue As Integer)
        sPassword = ""
        iValue = 0
    End Sub

    ''' <summary>
    ''' A number for this computer, from its name, shown on the activation screen.
    ''' </summary>
    Friend Function GetComputerID() As Integer
        Dim lID As Long = 0
        For Each c As Char In Environment.MachineName.ToUpperInvariant
            lID = (lID * 31 + AscW(c)) Mod 99999989
        Next
        Return CInt(lID)
    End Function

    ''' <summary>
    ''' Reads the licence ID and password from the Licenses table of the licence file.
    ''' </summary>
    Friend Sub GetLicenseID()
        Dim oConn As New SqlServerCe.SqlCeConnection("Data Source=" & gsSystemPath & "\" & GetINIFile())
        Dim dt As New DataTable
        Try
            udtGlobal.ComputerID = GetComputerID()
            Dim oAdapter As New SqlServerCe.SqlCeDataAdapter("SELECT * FROM Licenses", oConn)
            oAdapter.Fill(dt)
            If dt.Rows.Count > 0 Then
                udtGlobal.LicenseID = CInt(dt.Rows(0)("LicenseID"))
                udtGlobal.LicensePW = CStr(dt.Rows(0)("Password"))
            End If
        Catch ex As Exception
            GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            oConn.Dispose()
            dt.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Asks the licence server whether the record read by GetLicenseID is valid for this computer.
    ''' </summary>
    Friend Sub GetCurrentLicenseStatus()
        bServerAccepted = LicenseServer.LicenseClient.Verify(udtGlobal.LicenseID, udtGlobal.LicensePW, udtGlobal.ComputerID)
    End Sub

    ''' <summary>
    ''' True only for a complete licence record that the licence server accepted.
    ''' </summary>
    Friend Function LoadLicenseRecord() As Boolean
        Return udtGlobal.LicenseID <> 0 And udtGlobal.LicensePW <> "" And bServerAccepted
    End Function

End Module
