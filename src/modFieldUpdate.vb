' Brings an existing SQL Server Compact charts database up to the file format and columns the
' program expects. FieldUpdate first runs a trial read of Settings. If that read fails with the
' engine's upgrade error, it upgrades the database files in place. It then probes the Config,
' StyleOptions, StyleText and StyleSettings tables by filling a DataTable with SELECT *, and runs
' ALTER TABLE ADD for each column the result lacks. The module-level Conn is shared by the probes
' and by ExecuteSQLStmt; the probes let the adapter open and close it, and ExecuteSQLStmt closes
' and reopens it around each statement.
Imports System.Data.SqlServerCe

Module modFieldUpdate

    ''' <summary>
    ''' Shared by every probe, ExecuteSQLStmt and CreateLicenseTable. It takes gsChartsData when the
    ''' module's fields are initialized, and ExecuteSQLStmt reassigns the connection string before
    ''' each statement so that a later value is picked up there.
    ''' </summary>
    Private Conn As New SqlCeConnection(gsChartsData)
    Private cmd As New SqlCeCommand
    ''' <summary>
    ''' Holds the last ALTER statement built by the Add...Fields methods. CheckForDBUpgrade,
    ''' UpdateConfigSettings and CheckForLicenseTable use their own local strings instead.
    ''' </summary>
    Private sql As String = Nothing

    ''' <summary>
    ''' The file upgrade runs first because the column probes read through Conn and need a readable
    ''' database. Each step also catches its own errors, so one failing step does not stop the ones
    ''' after it.
    ''' </summary>
    Friend Sub FieldUpdate()

        Try

            CheckForDBUpgrade()
            AddNewConfigSettingsFields()
            AddNewStyleFields()
            AddNewStyleTextFields()
            AddNewStyleSettingsFields()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Detects an outdated file only through failure: the trial fill of Settings succeeds on a
    ''' current database, and an exception whose text mentions SqlCeEngine.Upgrade starts the
    ''' upgrade path. Any other exception is logged without a dialog.
    ''' </summary>
    Private Sub CheckForDBUpgrade()

        Dim sql As String = ""
        Dim dt As New DataTable
        Dim DBPath As String = ""
        Dim ConStr As String = ""
        Dim DBPW As String = ""
        Dim iVal As Integer
        Try
            Dim adp As SqlCeDataAdapter

            sql = "SELECT * FROM Settings"
            adp = New SqlCeDataAdapter(sql, Conn)
            adp.Fill(dt)
        Catch ex As System.Exception
            If InstrCount(ex.ToString, "SqlCeEngine.Upgrade") > 0 Then
                'Upgrade database
                DBPath = GetINIFile()
                GetCodes(DBPW, iVal)
                ' The connection string combines the system folder, the file name from GetINIFile
                ' and the password filled in by GetCodes. The file is upgraded only if it exists,
                ' so a missing file is skipped without any message.
                ConStr = "Data Source=" & gsSystemPath & "\" & DBPath & ";" & "Password=" & DBPW & ";"
                If System.IO.File.Exists(gsSystemPath & "\" & DBPath) Then UpgradeDB(ConStr)

                ' The charts file path is built from udtGlobal.Program. When that file exists, the
                ' upgrade uses gsChartsData, the same connection string every other method here
                ' uses.
                DBPath = gsSystemPath & "\Databases\" & udtGlobal.Program & "Charts.sdf"
                If System.IO.File.Exists(DBPath) Then UpgradeDB(gsChartsData)
            Else
                Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
                GeneralErrorNoDialog(sProcName, ex)
            End If
        Finally
            dt.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Takes a full connection string and passes the same string as the destination, so
    ''' SqlCeEngine.Upgrade converts the database in place. Failures are logged without a dialog.
    ''' </summary>
    Private Sub UpgradeDB(sFileName As String)

        Try
            Using se As New SqlCeEngine(sFileName)

                se.Upgrade(sFileName)
            End Using
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Each Add...Fields method follows one pattern: fill a DataTable with every column of the
    ''' table, then add any column whose name the DataTable lacks. Because the check is by name,
    ''' running it again on an updated database adds nothing.
    ''' </summary>
    Private Sub AddNewStyleSettingsFields()

        Dim selectSQL As String = ""
        Dim dt As New DataTable
        Try
            Dim adp As SqlCeDataAdapter
            selectSQL = "SELECT * FROM StyleSettings"
            adp = New SqlCeDataAdapter(selectSQL, Conn)
            ' Fill opens a closed Conn and closes it again afterward. All rows are fetched, though
            ' only the column names are used.
            adp.Fill(dt)

            If dt.Columns("TorsoCir") Is Nothing Then
                sql = "ALTER TABLE StyleSettings ADD TorsoCir FLOAT NULL"
                ExecuteSQLStmt(sql)
            End If

            If dt.Columns("BodiceGathers") Is Nothing Then
                sql = "ALTER TABLE StyleSettings ADD BodiceGathers FLOAT NULL"
                ExecuteSQLStmt(sql)
            End If
        Catch ex As System.Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            dt.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Applies the same probe-then-alter pattern to StyleOptions. The four checks are independent,
    ''' so a database missing only some of the columns gets just those.
    ''' </summary>
    Private Sub AddNewStyleFields()

        Dim selectSQL As String = ""
        Dim dt As New DataTable
        Try
            Dim adp As SqlCeDataAdapter
            selectSQL = "SELECT * FROM StyleOptions"
            adp = New SqlCeDataAdapter(selectSQL, Conn)
            adp.Fill(dt)

            If dt.Columns("CollectionName") Is Nothing Then
                sql = "ALTER TABLE StyleOptions ADD CollectionName NVARCHAR(100) NULL"
                ExecuteSQLStmt(sql)
            End If
            If dt.Columns("IsCollectionStyle") Is Nothing Then
                sql = "ALTER TABLE StyleOptions ADD IsCollectionStyle BIT"
                ExecuteSQLStmt(sql)
            End If
            If dt.Columns("NeckFinish") Is Nothing Then
                sql = "ALTER TABLE StyleOptions ADD NeckFinish INT"
                ExecuteSQLStmt(sql)
            End If
            If dt.Columns("CorsetTabStyle") Is Nothing Then
                sql = "ALTER TABLE StyleOptions ADD CorsetTabStyle INT"
                ExecuteSQLStmt(sql)
            End If
        Catch ex As System.Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            dt.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Adds two NVARCHAR(20) columns to StyleText by the same pattern; any name already present is
    ''' left untouched.
    ''' </summary>
    Private Sub AddNewStyleTextFields()

        Dim selectSQL As String = ""
        Dim dt As New DataTable
        Try
            Dim adp As SqlCeDataAdapter
            selectSQL = "SELECT * FROM StyleText"
            adp = New SqlCeDataAdapter(selectSQL, Conn)
            adp.Fill(dt)
            If dt.Columns("NeckFinish") Is Nothing Then
                sql = "ALTER TABLE StyleText ADD NeckFinish NVARCHAR(20) NULL"
                ExecuteSQLStmt(sql)
            End If
            If dt.Columns("CorsetTabs") Is Nothing Then
                sql = "ALTER TABLE StyleText ADD CorsetTabs NVARCHAR(20) NULL"
                ExecuteSQLStmt(sql)
            End If
        Catch ex As System.Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            dt.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' For each window-position column it adds, it also sets the matching coordinate in
    ''' udtGlobal.formDockerPt or formTextPt to 200. If no step throws, it then writes all four
    ''' coordinates back through UpdateConfigSettings.
    ''' </summary>
    Private Sub AddNewConfigSettingsFields()

        Dim selectSQL As String = ""
        Dim dt As New DataTable

        Try
            Dim adp As SqlCeDataAdapter

            selectSQL = "SELECT * FROM Config"
            adp = New SqlCeDataAdapter(selectSQL, Conn)
            adp.Fill(dt)

            If dt.Columns("formDockerX") Is Nothing Then
                sql = "ALTER TABLE Config ADD formDockerX INT NULL"
                ' The default is set before the ALTER runs, so it is still in place for the final
                ' write even when ExecuteSQLStmt catches and logs a failed ALTER.
                udtGlobal.formDockerPt.X = 200
                ExecuteSQLStmt(sql)
            End If

            If dt.Columns("formDockerY") Is Nothing Then
                sql = "ALTER TABLE Config ADD formDockerY INT NULL"
                udtGlobal.formDockerPt.Y = 200
                ExecuteSQLStmt(sql)
            End If

            If dt.Columns("formTextX") Is Nothing Then
                sql = "ALTER TABLE Config ADD formTextX INT NULL"
                udtGlobal.formTextPt.X = 200
                ExecuteSQLStmt(sql)
            End If

            If dt.Columns("formTextY") Is Nothing Then
                sql = "ALTER TABLE Config ADD formTextY INT NULL"
                udtGlobal.formTextPt.Y = 200
                ExecuteSQLStmt(sql)
            End If

            ' Runs whether or not a column was added, so the Config row is always rewritten from
            ' udtGlobal. For example, a database that lacked all four columns gets 200 in each,
            ' while an existing one gets whatever udtGlobal already held.
            UpdateConfigSettings()
        Catch ex As System.Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            dt.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Uses its own local connection and command, which shadow the module fields, so Conn is not
    ''' touched. It updates only the row whose ID is 0; if no such row exists, the statement changes
    ''' nothing.
    ''' </summary>
    Private Sub UpdateConfigSettings()

        Dim Conn As New SqlCeConnection(gsChartsData)
        Dim cmd As New SqlCeCommand
        Dim mySQL As String = Nothing

        Try

            cmd.Connection = Conn
            Conn.Open()

            mySQL = "UPDATE Config SET " &
            "formDockerX = '" & udtGlobal.formDockerPt.X & "', " &
            "formDockerY = " & udtGlobal.formDockerPt.Y & ", " &
            "formTextX = " & udtGlobal.formTextPt.X & ", " &
            "formTextY = " & udtGlobal.formTextPt.Y & " WHERE ID = " & 0
            cmd.CommandText = mySQL

            cmd.ExecuteNonQuery()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            Conn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Closes Conn if a previous caller left it open, reloads the connection string and runs one
    ''' statement on a fresh command, closing Conn afterward. Only SqlCeException is caught here. An
    ''' Open failure happens outside the Try, so it propagates to the Add...Fields caller, which
    ''' logs it and skips that method's remaining columns.
    ''' </summary>
    Private Sub ExecuteSQLStmt(ByVal sql As String)

        If (Conn.State = ConnectionState.Open) Then
            Conn.Close()
        End If

        Conn.ConnectionString = gsChartsData
        Conn.Open()

        cmd = New SqlCeCommand(sql, Conn)

        Try
            cmd.ExecuteNonQuery()
        Catch ex As SqlCeException
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            Conn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Reports whether a table named exactly Licenses exists by scanning INFORMATION_SCHEMA.tables
    ''' and reading column index 2 of each row as the table name. It returns False when there is no
    ''' match or on error. On a match, the GoTo leaves the Try block, which still runs the Finally
    ''' before reaching exit_routine.
    ''' </summary>
    Private Function CheckForLicenseTable() As Boolean

        Dim sTableName As String = ""
        Dim sql As String = "SELECT * FROM INFORMATION_SCHEMA.tables"
        Dim adp As New SqlCeDataAdapter(sql, Conn)
        Dim dst As New DataSet

        CheckForLicenseTable = False

        Try
            adp.Fill(dst)

            'Get names of all tables 
            For Each dt As DataTable In dst.Tables
                For Each dr As DataRow In dt.Rows
                    sTableName = dr(2).ToString
                    If sTableName = "Licenses" Then
                        CheckForLicenseTable = True
                        GoTo exit_routine
                    End If
                Next dr
            Next dt
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            dst.Dispose()
            adp.Dispose()
        End Try

exit_routine:

    End Function

    ''' <summary>
    ''' Creates the Licenses table keyed by StyleName, and GeneralError reports a failure such as an
    ''' existing table. Conn must be closed on entry because Open on an open connection throws; the
    ''' Finally closes it again.
    ''' </summary>
    Friend Sub CreateLicenseTable()

        Dim tCommand As New SqlCeCommand
        Dim sTableName As String = ""

        Try
            tCommand.Connection = Conn
            Conn.Open()
            tCommand.CommandText = "CREATE TABLE " &
            "[Licenses]" &
            "([StyleName] [nvarchar](10) PRIMARY KEY" &
            ", [LicenseID] [INT] NOT NULL" &
            ", [Password] [nvarchar](25) NOT NULL" &
            ")"

            tCommand.ExecuteNonQuery()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            Conn.Close()
        End Try

    End Sub

End Module
