''' <summary>
''' A small borderless window with a slider that reads and sets Form1's sukesuke value and draws the
''' "obake_back" image as its background. Areas painted in the form's back colour become
''' see-through. The window can be dragged by mouse: MouseDown records the grab point, MouseMove
''' shifts the form, and MouseUp clamps it inside the primary screen using the background bitmap's
''' size. Escape on the form or the slider, or a click on the close image, plays the close sound,
''' resets Form1's label, then closes.
''' </summary>
Public Class Obake
    'どろろんする部分
    Dim ObakeBmpBase As Bitmap
    Dim ObakeflgMove As Boolean
    Dim ObakeintPointX As Integer
    Dim ObakeintPointY As Integer
    ''' <summary>
    ''' Screen size is read once when the form is created, so later resolution changes are not seen
    ''' by the MouseUp clamp.
    ''' </summary>
    Dim ObakeintDisplayHeight = Screen.PrimaryScreen.Bounds.Height
    Dim ObakeintDisplayWidth = Screen.PrimaryScreen.Bounds.Width

    'TrackBar_KeyDown, Call from KeyDown and TrackBar 判定
    Private Sub Obake_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If (e.KeyCode = System.Windows.Forms.Keys.Escape) Then
            'SEをならす
            Form1.PlaySound(Form1.strSoundWindowClose)
            'MainフォームのラベルとLV値を変更
            Form1.LabelPropertyList(Form1.mainDispMess, -1)
            'SubFormを閉じる
            Me.Close()
        End If
    End Sub
    Private Sub TrackBar1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TrackBar1.KeyDown
        ' Handled separately because the slider keeps keyboard focus, so Escape pressed there does
        ' not reach Obake_KeyDown.
        If (e.KeyCode = System.Windows.Forms.Keys.Escape) Then
            'SEをならす
            Form1.PlaySound(Form1.strSoundWindowClose)
            'MainフォームのラベルとLV値を変更
            Form1.LabelPropertyList(Form1.mainDispMess, -1)
            'SubFormを閉じる
            Me.Close()
        End If
    End Sub

    Private Sub Obake_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '透明化
        Me.Visible = False
        Me.ShowInTaskbar = False
        '初期設定
        TrackBar1.Maximum = 100
        TrackBar1.Minimum = 1
        ' Maps the stored fraction to the 1–100 range: a sukesuke of 0.5 gives 50.
        TrackBar1.Value = Form1.sukesuke * 100
        picImage.Image = Form1.hasImageResource.Item("obake_scale").Obj
        picClose.Image = Form1.hasImageResource.Item("obake_off").Obj
        ObakeBmpBase = Form1.hasImageResource.Item("obake_back").Obj
        'タイトルバー無し
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        '透明色を指定
        Me.TransparencyKey = Me.BackColor
        '透明化終了
        Me.Visible = True
    End Sub

    '透明度のゲージを変更する
    Public Sub TrackBar1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll
        ' VB's / gives a fractional result: a value of 37 sends 0.37, which reverses the mapping
        ' done in Obake_Load.
        Form1.setSukesuke(TrackBar1.Value / 100)
    End Sub

    '描画イベントにあわせて描画処理
    Private Sub Obake_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Copies the background into a new bitmap and draws it at the client origin on every
        ' paint. All three GDI objects are disposed afterwards.
        Dim bmp As New Bitmap(ObakeBmpBase.Width, ObakeBmpBase.Height)
        Dim g As Graphics = Graphics.FromImage(bmp)
        g.DrawImage(ObakeBmpBase, 0, 0)
        Dim myGraphics As Graphics = Me.CreateGraphics
        myGraphics.DrawImage(bmp, 0, 0)
        myGraphics.Dispose()
        g.Dispose()
        bmp.Dispose()
    End Sub
    Private Sub picClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picClose.Click
        'SEをならす
        Form1.PlaySound(Form1.strSoundWindowClose)
        'MainフォームのラベルとLV値を変更
        Form1.LabelPropertyList(Form1.mainDispMess, -1)
        '閉じる
        Me.Close()
    End Sub

    '動かす！
    Private Sub Obake_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        ' The grab offset is taken only at the start of a drag, so a repeated MouseDown does not
        ' reset it.
        If (Not ObakeflgMove) Then
            ObakeintPointX = e.X
            ObakeintPointY = e.Y
        End If
        ObakeflgMove = True
    End Sub
    Private Sub Obake_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If (ObakeflgMove) Then
            ' Moves by the cursor's offset from the grab point, which keeps that point under the
            ' cursor. A grab at (10,20) with the cursor now at (15,18) gives Left +5 and Top −2.
            Me.Top = Me.Top + e.Y - ObakeintPointY
            Me.Left = Me.Left + e.X - ObakeintPointX
        End If
    End Sub
    Private Sub Obake_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        '場所の整理
        If (ObakeflgMove) Then
            ' The limits use the bitmap size, not the form size. On a screen 1080 high with a
            ' bitmap 200 high, Top is capped at 880.
            If (Me.Top > (ObakeintDisplayHeight - ObakeBmpBase.Height - 0)) Then
                Me.Top = (ObakeintDisplayHeight - ObakeBmpBase.Height - 0)
            End If
            If (Me.Left > (ObakeintDisplayWidth - ObakeBmpBase.Width - 0)) Then
                Me.Left = (ObakeintDisplayWidth - ObakeBmpBase.Width - 0)
            End If
            If (Me.Top < 0) Then
                Me.Top = 0
            End If
            If (Me.Left < 0) Then
                Me.Left = 0
            End If
        End If
        ObakeflgMove = False
        ObakeintPointY = 0
        ObakeintPointX = 0
    End Sub

End Class
