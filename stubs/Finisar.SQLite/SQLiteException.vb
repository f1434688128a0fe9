' Stand-in for Finisar.SQLite's SQLiteException: what the provider's SQL errors reach the callers as.
Namespace Finisar.SQLite
    Public Class SQLiteException
        Inherits System.Exception

        Public Sub New(ByVal message As String, ByVal inner As System.Exception)
            MyBase.New(message, inner)
        End Sub
    End Class
End Namespace
