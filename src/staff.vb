''' <summary>
''' Credits, opened from About after more than 10 clicks on its title. A click or Esc closes it.
''' </summary>
Public Class staff

    Private Sub staff_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Form1.PlaySound(Form1.strSoundWindowClose)
    End Sub

    Private Sub staff_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TopMost = True
        Dim strVer() As String = My.Application.Info.Version.ToString.Split(".")
        lblVer.Text = "Ver. " & strVer(0) & "." & strVer(1)
    End Sub

    Private Sub staff_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click, lblTitle.Click, lblVer.Click, Label5.Click, lblMaker.Click
        Me.Close()
    End Sub

    Private Sub staff_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
End Class
