''' <summary>
''' Shows a topmost about dialog with the application's major and minor version, two logo images
''' taken from Form1's image resource table, and two link labels that open web pages through
''' xdg-open. Closing it plays Form1's window-close sound, and repeated clicks on Label1 open the
''' staff form.
''' </summary>
Public Class About
    Dim intClickCounter As Integer = 0

    Private Sub About_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Form1.PlaySound(Form1.strSoundWindowClose)
    End Sub

    Private Sub About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TopMost = True
        Dim strVer() As String = My.Application.Info.Version.ToString.Split(".")
        lblVer.Text = "Ver. " & strVer(0) & "." & strVer(1)

        PictureBox1.Image = Form1.hasImageResource("seal_logo").Obj
        PictureBox2.Image = Form1.hasImageResource("SD_logo").Obj

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        LinkLabel1.LinkVisited = True
        System.Diagnostics.Process.Start("xdg-open", "http://sealonline.co.jp")
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        LinkLabel2.LinkVisited = True
        System.Diagnostics.Process.Start("xdg-open", "http://solmetix.example")
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        intClickCounter += 1
        ' The eleventh click opens staff and resets the counter, so every further eleven clicks
        ' open it again.
        If intClickCounter > 10 Then
            staff.Show()
            intClickCounter = 0
        End If
    End Sub
End Class
