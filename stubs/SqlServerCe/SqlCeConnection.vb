' Stand-in for System.Data.SqlServerCe.SqlCeConnection (SQL Server Compact), handing on to SQLite
' (Mono.Data.Sqlite). Only "Data Source" of the connection string is passed on; Password and the
' other SQL Server Compact keywords are ignored (the .sdf file is a plain SQLite file).
Imports System.Data.Common
Imports System.IO
Imports Mono.Data.Sqlite

Namespace System.Data.SqlServerCe

    Public Class SqlCeConnection
        Implements IDisposable

        Private msConnectionString As String = ""
        Friend Inner As SqliteConnection

        ' Accepts "" without throwing, as SQL Server Compact does; Open then fails.
        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Property ConnectionString As String
            Get
                Return msConnectionString
            End Get
            Set(value As String)
                If State <> ConnectionState.Closed Then Throw New InvalidOperationException("The connection is open.")
                msConnectionString = If(value, "")
            End Set
        End Property

        Public ReadOnly Property State As ConnectionState
            Get
                If Inner Is Nothing Then Return ConnectionState.Closed
                Return Inner.State
            End Get
        End Property

        ' The "Data Source" value, with Windows backslashes turned into this system's separator.
        Friend Function DataSource() As String
            Dim b As New DbConnectionStringBuilder()
            b.ConnectionString = msConnectionString
            Dim o As Object = Nothing
            If Not b.TryGetValue("Data Source", o) Then b.TryGetValue("DataSource", o)
            Dim s As String = If(o Is Nothing, "", o.ToString().Trim())
            If Path.DirectorySeparatorChar <> "\"c Then s = s.Replace("\"c, Path.DirectorySeparatorChar)
            Return s
        End Function

        Public Sub Open()
            If State = ConnectionState.Open Then Throw New InvalidOperationException("The connection is already open.")
            Dim sFile As String = DataSource()
            If sFile = "" Then Throw New SqlCeException("The connection string has no Data Source.")
            ' A missing file is an error (SQL Server Compact does not create one on Open).
            Dim b As New SqliteConnectionStringBuilder()
            b.DataSource = sFile
            b.FailIfMissing = True
            Dim c As New SqliteConnection(b.ToString())
            Try
                c.Open()
            Catch ex As SqliteException
                c.Dispose()
                Throw New SqlCeException("The database file cannot be opened: " & sFile & ". " & ex.Message, ex)
            End Try
            Inner = c
        End Sub

        ' Does nothing when already closed (the callers close in Finally blocks after a failed Open).
        Public Sub Close()
            If Inner IsNot Nothing Then
                Inner.Dispose()
                Inner = Nothing
            End If
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub

    End Class

End Namespace
