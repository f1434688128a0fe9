''' <summary>
''' Dialog for editing the NTP server address kept in Form1.strNtpUrl. On load it shows the current
''' address; the confirmation button queries the typed server and shows the reply; OK queries it
''' again and stores the address only if that succeeds. On failure a message appears, and OK closes
''' the dialog either way.
''' </summary>
Public Class ChangeNTPServer

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim tempNtp As New GetNTP

        Try

            ' The returned value is discarded; this call only tests whether the typed server
            ' answers.
            tempNtp.DoSocketNTPTime(txtNtpServerUrl.Text)
            ' Assigned only after the fetch returns without throwing, so a failing server keeps
            ' the old address.
            Form1.strNtpUrl = txtNtpServerUrl.Text
        Catch ex As Exception
            MsgBox("時刻データが取得できませんでした。" & vbCrLf & "URLを更新しませんでした。")
        End Try

        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub

    Private Sub btnConfirmation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfirmation.Click
        Dim tempNtp As New GetNTP

        Try
            ' Shows the result directly without touching Form1.strNtpUrl, so the stored address is
            ' unchanged.
            MsgBox(tempNtp.DoSocketNTPTime(txtNtpServerUrl.Text))
        Catch ex As Exception
            MsgBox("時刻データが取得できませんでした。" & vbCrLf & "URLを確認してください。")

        End Try

    End Sub

    Private Sub ChangeNTPServer_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        txtNtpServerUrl.Text = Form1.strNtpUrl
    End Sub
End Class
