Public Class PutLog
    ''' <summary>
    ''' The body is empty, so every call discards strLog and has no effect.
    ''' </summary>
    Public Sub putlog(ByVal strLog As String)
    End Sub
End Class
