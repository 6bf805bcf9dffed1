Imports System.IO

Public Class frmMain

    ''' <summary>
    ''' The startup sequence: culture, program names, the charts database, its field update, the
    ''' saved settings and window place, then the licence check that opens the first screen.
    ''' </summary>
    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.Cursor = Cursors.WaitCursor
            GetCurrentCulture()
            GetNumberDecimalSeparator()

            udtGlobal.Program = "WTPets"
            udtGlobal.ProgramTitle = "ObveBex"
            udtGlobal.LastUpdate = File.GetLastWriteTime(Application.ExecutablePath).ToShortDateString
            gsChartsData = "Data Source=" & gsSystemPath & "\Databases\" & udtGlobal.Program & "Charts.sdf"

            FieldUpdate()
            LoadSettings()

            If udtGlobal.formMainSize.Width > 0 And udtGlobal.formMainSize.Height > 0 Then
                Me.Size = udtGlobal.formMainSize
                Me.Location = udtGlobal.formMainPt
            End If
            If udtGlobal.WindowState <> FormWindowState.Minimized Then Me.WindowState = CType(udtGlobal.WindowState, FormWindowState)

            StartProgram()
            Me.Text = udtGlobal.ProgramTitle
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub frmMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        UpdateSettings()
        KillTempFiles()
    End Sub

End Class
