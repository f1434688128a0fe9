''' <summary>
''' Daily version check: reads the latest version from the release feed and compares it with this
''' program's major.minor.
''' </summary>
Public Class VersionCheck
    ''' <summary>
    ''' The release feed, on the distribution page's host.
    ''' </summary>
    Public strFeedUrl As String = "http://storage.sitehost.example/soft/sealclock.rdf"

    Private Sub VersionCheck_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Form1.PlaySound(Form1.strSoundWindowClose)
    End Sub

    Private Sub VersionCheck_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objRSS As New ReadRSS
        Dim strLatest As String = ""
        Dim verLatest As Version = Nothing
        Dim verNow As New Version(My.Application.Info.Version.Major, My.Application.Info.Version.Minor)

        ' A feed with no matching item, or a subject too short to hold a version, gives nothing.
        Try
            strLatest = objRSS.getProjectVersion(strFeedUrl, "SealClock")
        Catch ex As Exception
        End Try

        If Not Version.TryParse(strLatest, verLatest) Then
            lblMessage.Text = "バージョンチェックできませんでした。" & vbCrLf & "ネットにつながってないかも～。"
        ElseIf verLatest > verNow Then
            lblMessage.Text = "新しいバージョン " & strLatest & " が出てますよ♪" & vbCrLf & "ダウンロードページをチェックしてね！"
            lnkDownload.Visible = True
        Else
            lblMessage.Text = "今のバージョン " & verNow.ToString & " が最新です♪"
        End If
    End Sub

    Private Sub lnkDownload_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkDownload.LinkClicked
        lnkDownload.LinkVisited = True
        System.Diagnostics.Process.Start("xdg-open", "http://storage.sitehost.example/soft/sealclock.html")
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
