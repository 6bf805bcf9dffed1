' Stand-in for System.Data.SqlServerCe.SqlCeCommand, SqlCeParameter and SqlCeParameterCollection
' (SQL Server Compact), handing on to SQLite (Mono.Data.Sqlite).
Imports System.Collections.Generic
Imports Mono.Data.Sqlite

Namespace System.Data.SqlServerCe

    Public Class SqlCeParameter
        Public Property ParameterName As String
        Public Property Value As Object
    End Class

    Public Class SqlCeParameterCollection
        Friend ReadOnly Items As New List(Of SqlCeParameter)

        Public Function AddWithValue(parameterName As String, value As Object) As SqlCeParameter
            Dim p As New SqlCeParameter With {.ParameterName = parameterName, .Value = value}
            Items.Add(p)
            Return p
        End Function
    End Class

    Public Class SqlCeCommand
        Implements IDisposable

        Public Property CommandText As String = ""
        Public Property Connection As SqlCeConnection
        Public ReadOnly Property Parameters As New SqlCeParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(commandText As String, connection As SqlCeConnection)
            Me.CommandText = commandText
            Me.Connection = connection
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Using c As SqliteCommand = MakeCommand()
                Try
                    Return c.ExecuteNonQuery()
                Catch ex As SqliteException
                    Throw Wrap(ex)
                End Try
            End Using
        End Function

        ' A BLOB comes back as Byte(), NULL as DBNull.Value, no row as Nothing.
        Public Function ExecuteScalar() As Object
            Using c As SqliteCommand = MakeCommand()
                Try
                    Return c.ExecuteScalar()
                Catch ex As SqliteException
                    Throw Wrap(ex)
                End Try
            End Using
        End Function

        ' The SQLite command for this text and parameters on the (open) connection.
        Friend Function MakeCommand() As SqliteCommand
            If Connection Is Nothing OrElse Connection.State <> ConnectionState.Open Then
                Throw New InvalidOperationException("The command needs an open connection.")
            End If
            Dim c As New SqliteCommand(CommandText, Connection.Inner)
            For Each p As SqlCeParameter In Parameters.Items
                c.Parameters.Add(New SqliteParameter(p.ParameterName, If(p.Value, DBNull.Value)))
            Next
            Return c
        End Function

        Friend Shared Function Wrap(ex As SqliteException) As SqlCeException
            Return New SqlCeException(ex.Message, ex)
        End Function

        ''' <summary>
        ''' Empty in this stub, because each Execute call makes and disposes its own SQLite command,
        ''' so nothing stays held between calls; SQL Server Compact's command releases its own
        ''' resources here.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

    End Class

End Namespace
