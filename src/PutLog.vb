Public Class PutLog
    ''' <summary>
    ''' Appends the time and strLog as one line to log.txt in the working folder.
    ''' </summary>
    Public Sub putlog(ByVal strLog As String)
        System.IO.File.AppendAllText("log.txt", Format(Date.Now, "yyyy/MM/dd HH:mm:ss") & vbTab & strLog & vbCrLf)
    End Sub
End Class
