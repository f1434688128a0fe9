Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' Asks an NTP server for the time with one SNTP request over UDP port 123.
''' </summary>
Public Class GetNTP

    ''' <summary>
    ''' Returns the server's transmit time as local time. Throws when no answer comes within
    ''' 5 seconds or the host cannot be found.
    ''' </summary>
    Public Function DoSocketNTPTime(ByVal strHost As String) As Date
        Dim bytData(47) As Byte
        ' LI = 0, VN = 3, Mode = 3 (client)
        bytData(0) = &H1B

        Using udp As New UdpClient()
            udp.Client.ReceiveTimeout = 5000
            udp.Connect(strHost, 123)
            udp.Send(bytData, bytData.Length)
            Dim ep As New IPEndPoint(IPAddress.Any, 0)
            bytData = udp.Receive(ep)
        End Using

        ' Transmit Timestamp: seconds and fraction since 1900-01-01 UTC, big-endian, at byte 40.
        Dim lngSec As Long = 0
        Dim lngFrac As Long = 0
        For i As Integer = 0 To 3
            lngSec = lngSec * 256 + bytData(40 + i)
            lngFrac = lngFrac * 256 + bytData(44 + i)
        Next
        Dim dtUtc As New Date(1900, 1, 1, 0, 0, 0, DateTimeKind.Utc)
        dtUtc = dtUtc.AddSeconds(lngSec).AddMilliseconds(lngFrac * 1000.0 / 4294967296.0)
        Return dtUtc.ToLocalTime()
    End Function
End Class
