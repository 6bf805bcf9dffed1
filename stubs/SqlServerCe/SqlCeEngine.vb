' Stand-in for System.Data.SqlServerCe.SqlCeEngine (SQL Server Compact), beside the SQLite
' (Mono.Data.Sqlite) hand-on of the other SqlCe classes.
Namespace System.Data.SqlServerCe

    Public Class SqlCeEngine
        Implements IDisposable

        Private ReadOnly msConnectionString As String

        Public Sub New(connectionString As String)
            msConnectionString = connectionString
        End Sub

        ' SQL Server Compact upgrades a file made by an older version of itself. The files here
        ' are SQLite files, which any SQLite version opens as they are: there is nothing to
        ' upgrade, so this does nothing (and the stand-in never raises the error that leads here).
        Public Sub Upgrade(destConnectionString As String)
        End Sub

        ' Nothing is held open between calls, so there is nothing to release.
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

    End Class

End Namespace
