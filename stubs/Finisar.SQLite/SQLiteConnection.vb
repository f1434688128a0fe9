' Stand-in for Finisar.SQLite's SQLiteConnection: opens the database named by the connection
' string through Mono.Data.Sqlite.
Namespace Finisar.SQLite
    Public Class SQLiteConnection
        Friend ReadOnly Inner As Mono.Data.Sqlite.SqliteConnection

        Public Sub New(ByVal connectionString As String)
            Inner = New Mono.Data.Sqlite.SqliteConnection(connectionString)
        End Sub

        Public Sub Open()
            Try
                Inner.Open()
            Catch ex As Mono.Data.Sqlite.SqliteException
                Throw New SQLiteException(ex.Message, ex)
            End Try
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub

        Public Function CreateCommand() As SQLiteCommand
            Return New SQLiteCommand(Inner.CreateCommand())
        End Function
    End Class
End Namespace
