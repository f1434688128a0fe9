' Stand-in for Finisar.SQLite's SQLiteDataReader: reads rows of a Mono.Data.Sqlite reader by
' column name.
Namespace Finisar.SQLite
    Public Class SQLiteDataReader
        Private ReadOnly _inner As Mono.Data.Sqlite.SqliteDataReader

        Friend Sub New(ByVal inner As Mono.Data.Sqlite.SqliteDataReader)
            _inner = inner
        End Sub

        Public Function Read() As Boolean
            Try
                Return _inner.Read()
            Catch ex As Mono.Data.Sqlite.SqliteException
                Throw New SQLiteException(ex.Message, ex)
            End Try
        End Function

        Public Sub Close()
            _inner.Close()
        End Sub

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return _inner(name)
            End Get
        End Property
    End Class
End Namespace
