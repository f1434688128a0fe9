' Stand-in for Finisar.SQLite's SQLiteCommand: runs its CommandText through Mono.Data.Sqlite and
' turns that provider's errors into SQLiteException.
Namespace Finisar.SQLite
    Public Class SQLiteCommand
        Private ReadOnly _inner As Mono.Data.Sqlite.SqliteCommand

        Public Sub New()
            _inner = New Mono.Data.Sqlite.SqliteCommand()
        End Sub

        Friend Sub New(ByVal inner As Mono.Data.Sqlite.SqliteCommand)
            _inner = inner
        End Sub

        Public Property CommandText() As String
            Get
                Return _inner.CommandText
            End Get
            Set(ByVal value As String)
                _inner.CommandText = value
            End Set
        End Property

        ' Imadoko passes the typed name through here rather than into the SQL text.
        Public ReadOnly Property Parameters() As Mono.Data.Sqlite.SqliteParameterCollection
            Get
                Return _inner.Parameters
            End Get
        End Property

        Public Function ExecuteReader() As SQLiteDataReader
            Try
                Return New SQLiteDataReader(_inner.ExecuteReader())
            Catch ex As Mono.Data.Sqlite.SqliteException
                Throw New SQLiteException(ex.Message, ex)
            End Try
        End Function
    End Class
End Namespace
