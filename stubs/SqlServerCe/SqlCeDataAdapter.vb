' Stand-in for System.Data.SqlServerCe.SqlCeDataAdapter (SQL Server Compact), handing on to SQLite
' (Mono.Data.Sqlite). Fill opens a closed connection itself and closes it again afterwards.
Imports Mono.Data.Sqlite

Namespace System.Data.SqlServerCe

    Public Class SqlCeDataAdapter
        Implements IDisposable

        ''' <summary>
        ''' Read-only in this stub and set only by the constructor; SQL Server Compact's
        ''' SelectCommand can also be assigned.
        ''' </summary>
        Public ReadOnly Property SelectCommand As SqlCeCommand

        Public Sub New(selectCommandText As String, selectConnection As SqlCeConnection)
            SelectCommand = New SqlCeCommand(selectCommandText, selectConnection)
        End Sub

        Public Function Fill(dataTable As DataTable) As Integer
            Return Run(Function(a) a.Fill(dataTable))
        End Function

        Public Function Fill(dataSet As DataSet) As Integer
            Return Run(Function(a) a.Fill(dataSet))
        End Function

        Private Function Run(fillWith As Func(Of SqliteDataAdapter, Integer)) As Integer
            Dim conn As SqlCeConnection = SelectCommand.Connection
            Dim bOpened As Boolean = False
            If conn IsNot Nothing AndAlso conn.State = ConnectionState.Closed Then
                conn.Open()
                bOpened = True
            End If
            Try
                Using c As SqliteCommand = SelectCommand.MakeCommand()
                    Using a As New SqliteDataAdapter(c)
                        Return fillWith(a)
                    End Using
                End Using
            Catch ex As SqliteException
                Throw SqlCeCommand.Wrap(ex)
            Finally
                If bOpened Then conn.Close()
            End Try
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

    End Class

End Namespace
