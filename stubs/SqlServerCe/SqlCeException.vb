' Stand-in for System.Data.SqlServerCe.SqlCeException (SQL Server Compact), handing on to SQLite
' (Mono.Data.Sqlite): a database error, wrapping the SQLite error that caused it.
Imports System.Data.Common

Namespace System.Data.SqlServerCe

    <Serializable>
    Public Class SqlCeException
        Inherits DbException

        Public Sub New(message As String, Optional inner As Exception = Nothing)
            MyBase.New(message, inner)
        End Sub

    End Class

End Namespace
