''' <summary>
''' A modal pad for entering a bait count of 000 to 300 and running a countdown in which each bait
''' lasts intOnesTime (90) seconds. Keys, mouse hits and the on-screen pad feed ButtonOn, which
''' fills intInput one digit at a time through InputNum and commits the count to Form1.intFishing on
''' Enter. Start sets Form1.tmrFishing.Interval from that count and starts it together with
''' Form1.swcFishing. While the stopwatch runs, tmrDisp drives PutDisp and DrawLoopImage from the
''' remaining time, and every input is ignored. Stop converts the remaining time back into a bait
''' count and resets the stopwatch.
''' </summary>
Public Class Fishing
    Dim FishflgMove As Boolean
    Dim FishintPointX As Integer
    Dim FishintPointY As Integer
    Dim FishBmpBase As Bitmap
    Dim FishBmpPallet As Bitmap
    Dim FishBmpPad As Bitmap
    Dim FishintDisplayHeight = Screen.PrimaryScreen.Bounds.Height
    Dim FishintDisplayWidth = Screen.PrimaryScreen.Bounds.Width

    ''' <summary>
    ''' Digit buffer where index 3 holds hundreds, 2 tens and 1 ones; index 0 is written by no shown
    ''' code.
    ''' </summary>
    Dim intInput(4) As Integer
    ''' <summary>
    ''' Position the next digit goes into, counting down 3, 2, 1 and then wrapping back to 3.
    ''' </summary>
    Dim intDigit As Integer = 3
    ''' <summary>
    ''' Blink phase for the digit under entry, flipped on each idle tmrDisp tick.
    ''' </summary>
    Dim flgLoop As Boolean
    ''' <summary>
    ''' Seconds one bait lasts; every conversion between a bait count and milliseconds multiplies or
    ''' divides by this value and 1000.
    ''' </summary>
    Dim intOnesTime As Integer = 90

    ''' <summary>
    ''' Indexed by button code: 0 to 9 for digits, 14 for Enter and 16 for Clear; the other slots
    ''' stay empty.
    ''' </summary>
    Dim bmpButton(17) As Bitmap
    Dim bmpButtonOn(17) As Bitmap
    ''' <summary>
    ''' Per digit key, True draws the normal image and False draws the pressed image, which marks
    ''' the key as not usable at the current position.
    ''' </summary>
    Dim imgButton(17) As Boolean
    Dim bmpFishhook(2) As Bitmap
    ''' <summary>
    ''' Slot 1 is drawn whole as the meter's base; slot 2 is cropped to the elapsed share and drawn
    ''' over it.
    ''' </summary>
    Dim bmpBaitBar(2) As Bitmap

    ''' <summary>
    ''' Plays the close sound and passes -1 to Form1.LabelPropertyList together with
    ''' Form1.mainDispMess, as Escape also does before it closes the form.
    ''' </summary>
    Private Sub Fishing_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Form1.PlaySound(Form1.strSoundWindowClose)
        Form1.LabelPropertyList(Form1.mainDispMess, -1)
    End Sub

    ''' <summary>
    ''' Stores one digit at the current position, steps to the next one and updates which keys look
    ''' usable. It then rewrites the label and redraws the pad.
    ''' </summary>
    Private Sub InputNum(ByVal intIn As Decimal)
        intInput(intDigit) = CInt(intIn)
        intDigit = intDigit - 1

        ' intDigit is already decremented here, so it names the position that comes next. At 1 no
        ' branch matches, and the key states from position 2 stay as they were.
        If intDigit <> 3 Then
            ' The hundreds digit is 3, so the only possible count is 300, and every key from 1 to
            ' 9 looks unusable.
            If intDigit = 2 And intInput(3) = 3 Then
                imgButton(1) = False
                imgButton(2) = False
                imgButton(3) = False
                imgButton(4) = False
                imgButton(5) = False
                imgButton(6) = False
                imgButton(7) = False
                imgButton(8) = False
                imgButton(9) = False
            ElseIf intDigit = 2 Then
                imgButton(1) = True
                imgButton(2) = True
                imgButton(3) = True
                imgButton(4) = True
                imgButton(5) = True
                imgButton(6) = True
                imgButton(7) = True
                imgButton(8) = True
                imgButton(9) = True
            ElseIf intDigit = 0 Then
                imgButton(1) = True
                imgButton(2) = True
                imgButton(3) = True
                imgButton(4) = False
                imgButton(5) = False
                imgButton(6) = False
                imgButton(7) = False
                imgButton(8) = False
                imgButton(9) = False
            End If
        End If

        ' Entry wraps after the third digit, so a fourth key press overwrites the hundreds digit
        ' without clearing the others.
        If intDigit <= 0 Then
            intDigit = 3
        End If

        Dim DispNum As String = ""
        DispNum += intInput(3).ToString
        DispNum += intInput(2).ToString
        DispNum += intInput(1).ToString
        DispNum += "個"
        lblResult.Text = DispNum

        Call DrawLoopImage()
    End Sub

    ''' <summary>
    ''' The top-row and keypad digits map to codes 0 to 9, Enter to 14 and Delete to 16. The same
    ''' ButtonOn path that mouse clicks use handles them all.
    ''' </summary>
    Private Sub Fishing_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode >= Keys.NumPad0 And e.KeyCode <= Keys.NumPad9 Then
            ButtonOn(e.KeyCode - Keys.NumPad0)
        End If
        If e.KeyCode >= Keys.D0 And e.KeyCode <= Keys.D9 Then
            ButtonOn(e.KeyCode - Keys.D0)
        End If

        Select Case e.KeyCode
            Case Keys.Enter
                ButtonOn(14)
            Case Keys.Delete
                ButtonOn(16)
            Case Keys.Escape
                Form1.LabelPropertyList(Form1.mainDispMess, -1)
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Mirrors KeyDown with ButtonOff. Keys 4 to 9 are skipped at the hundreds position, just as
    ''' ButtonOn rejects them there.
    ''' </summary>
    Private Sub Fishing_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If e.KeyCode >= Keys.NumPad0 And e.KeyCode <= Keys.NumPad9 Then
            If intDigit = 3 And e.KeyCode - Keys.NumPad0 >= 4 And e.KeyCode - Keys.NumPad0 <= 9 Then
            Else
                ButtonOff(e.KeyCode - Keys.NumPad0)
            End If
        End If
        If e.KeyCode >= Keys.D0 And e.KeyCode <= Keys.D9 Then
            If intDigit = 3 And e.KeyCode - Keys.D0 >= 4 And e.KeyCode - Keys.D0 <= 9 Then
            Else
                ButtonOff(e.KeyCode - Keys.D0)
            End If
        End If

        Select Case e.KeyCode
            Case Keys.Enter
                ButtonOff(14)
            Case Keys.Delete
                ButtonOff(16)
            Case Keys.Escape
                Form1.LabelPropertyList(Form1.mainDispMess, -1)
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' The form is hidden while images load and the stored count is split into digits. It becomes
    ''' visible only after the display state matches Form1's running or idle state.
    ''' </summary>
    Private Sub Fishing_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Visible = False

        'ボタン
        bmpButton(0) = Form1.hasImageResource.Item("fish_0").Obj
        bmpButton(1) = Form1.hasImageResource.Item("fish_1").Obj
        bmpButton(2) = Form1.hasImageResource.Item("fish_2").Obj
        bmpButton(3) = Form1.hasImageResource.Item("fish_3").Obj
        bmpButton(4) = Form1.hasImageResource.Item("fish_4").Obj
        bmpButton(5) = Form1.hasImageResource.Item("fish_5").Obj
        bmpButton(6) = Form1.hasImageResource.Item("fish_6").Obj
        bmpButton(7) = Form1.hasImageResource.Item("fish_7").Obj
        bmpButton(8) = Form1.hasImageResource.Item("fish_8").Obj
        bmpButton(9) = Form1.hasImageResource.Item("fish_9").Obj
        bmpButton(14) = Form1.hasImageResource.Item("fish_kettei").Obj
        bmpButton(16) = Form1.hasImageResource.Item("fish_clear").Obj

        bmpButtonOn(0) = Form1.hasImageResource.Item("fish_0_push").Obj
        bmpButtonOn(1) = Form1.hasImageResource.Item("fish_1_push").Obj
        bmpButtonOn(2) = Form1.hasImageResource.Item("fish_2_push").Obj
        bmpButtonOn(3) = Form1.hasImageResource.Item("fish_3_push").Obj
        bmpButtonOn(4) = Form1.hasImageResource.Item("fish_4_push").Obj
        bmpButtonOn(5) = Form1.hasImageResource.Item("fish_5_push").Obj
        bmpButtonOn(6) = Form1.hasImageResource.Item("fish_6_push").Obj
        bmpButtonOn(7) = Form1.hasImageResource.Item("fish_7_push").Obj
        bmpButtonOn(8) = Form1.hasImageResource.Item("fish_8_push").Obj
        bmpButtonOn(9) = Form1.hasImageResource.Item("fish_9_push").Obj
        bmpButtonOn(14) = Form1.hasImageResource.Item("fish_kettei_push").Obj
        bmpButtonOn(16) = Form1.hasImageResource.Item("fish_clear_push").Obj

        bmpFishhook(1) = Form1.hasImageResource.Item("fish_turibari").Obj
        bmpFishhook(2) = Form1.hasImageResource.Item("fish_turibari_push").Obj

        bmpBaitBar(1) = Form1.hasImageResource.Item("fish_Meter01").Obj
        bmpBaitBar(2) = Form1.hasImageResource.Item("fish_Meter02").Obj

        FishBmpBase = Form1.hasImageResource.Item("fish_background").Obj
        FishBmpPallet = Form1.hasImageResource.Item("fish_disp").Obj
        FishBmpPad = Form1.hasImageResource.Item("fish_input_table").Obj

        Dim intLeft As Integer = Form1.intFishing

        ' Splits the stored count into digits, so 125 gives 1, 2 and 5.
        intInput(3) = intLeft \ 100
        intInput(2) = (intLeft - intInput(3) * 100) \ 10
        intInput(1) = intLeft Mod 10

        lblResult.Text = intInput(3).ToString & intInput(2).ToString & intInput(1).ToString & "個"
        btnStart.Image = Form1.hasImageResource.Item("fish_start").Obj
        btnStop.Image = Form1.hasImageResource.Item("fish_stop").Obj

        ' Reopened during a run: Stop is enabled, and Form1.intFishing is recomputed from the time
        ' left.
        If Form1.swcFishing.IsRunning = True Then
            btnStart.Enabled = False
            btnStop.Enabled = True
            tmrDisp.Interval = 100               'ディスプレイの更新間隔を0.01秒にする
            tmrDisp.Start()                    'ディスプレイの更新を開始

            ' Time left in hundredths of a second, and intInterval / 100 gives seconds. For 200000
            ' ms left: 200 s \ 90 = 2, plus 1 gives 3, and the hook doubles that to 6.
            Dim intInterval As Integer = CInt((Form1.tmrFishing.Interval - Form1.swcFishing.ElapsedMilliseconds) \ 10)
            If Form1.flgFishhook = True Then
                Form1.intFishing = (((intInterval / 100) \ intOnesTime) + 1) * 2
            Else
                Form1.intFishing = ((intInterval / 100) \ intOnesTime) + 1
            End If

            PutDisp(Form1.intFishing * 1000 * intOnesTime)
        Else
            btnStop.Enabled = False

            PutDisp(Form1.intFishing * 1000 * intOnesTime)
        End If

        If Form1.flgFishhook = True Then
            btnFishhook.Image = bmpFishhook(2)
            lblTsuribari.Visible = True
        Else
            btnFishhook.Image = bmpFishhook(1)
            lblTsuribari.Visible = False
        End If

        ' Entry starts at the hundreds position, so only 0 to 3 look usable, matching the state
        ' InputNum sets when it wraps.
        imgButton(0) = True
        imgButton(1) = True
        imgButton(2) = True
        imgButton(3) = True
        imgButton(4) = False
        imgButton(5) = False
        imgButton(6) = False
        imgButton(7) = False
        imgButton(8) = False
        imgButton(9) = False

        ' Ten updates a second, since tmrDisp's interval is 100 ms in both places that set it.
        Me.Visible = True
        'アプリケーション実行中でもタスクバーにて表示するか
        Me.ShowInTaskbar = False
        'フォームを他のフォームより前に表示・非表示にするならTrue
        Me.TopMost = True

        DrawLoopImage()

        tmrDisp.Start()                    'ディスプレイの更新を開始
    End Sub

    ''' <summary>
    ''' Hit-tests the pointer in client coordinates against the same rectangles where DrawLoopImage
    ''' draws the keys. 999 means no key was hit.
    ''' </summary>
    Private Sub Fishing_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        Dim p1 As Point
        Dim p2 As Point = Control.MousePosition 'スクリーン座標に変換
        p1 = Me.PointToClient(p2)

        Dim pX As Integer = p1.X
        Dim pY As Integer = p1.Y
        Dim w As Integer = 26
        Dim h As Integer = 26
        Dim button As Integer = 999

        ' The 0 key is wide and spans all three digit columns on the bottom row.
        If pX >= 242 And pY >= 241 And pX <= 340 And pY <= 241 + h Then
            button = 0
        ElseIf pX >= 242 And pY >= 209 And pX <= 242 + w And pY <= 209 + h Then
            button = 1
        ElseIf pX >= 279 And pY >= 209 And pX <= 279 + w And pY <= 209 + h Then
            button = 2
        ElseIf pX >= 314 And pY >= 209 And pX <= 314 + w And pY <= 209 + h Then
            button = 3
        ElseIf pX >= 242 And pY >= 177 And pX <= 242 + w And pY <= 177 + h Then
            button = 4
        ElseIf pX >= 279 And pY >= 177 And pX <= 279 + w And pY <= 177 + h Then
            button = 5
        ElseIf pX >= 314 And pY >= 177 And pX <= 314 + w And pY <= 177 + h Then
            button = 6
        ElseIf pX >= 242 And pY >= 145 And pX <= 242 + w And pY <= 145 + h Then
            button = 7
        ElseIf pX >= 279 And pY >= 145 And pX <= 279 + w And pY <= 145 + h Then
            button = 8
        ElseIf pX >= 314 And pY >= 145 And pX <= 314 + w And pY <= 145 + h Then
            button = 9
        ElseIf pX >= 358 And pY >= 209 And pX <= 445 And pY <= 209 + h Then
            button = 16
        ElseIf pX >= 358 And pY >= 241 And pX <= 445 And pY <= 241 + h Then
            button = 14
        End If

        If button <> 999 Then
            ButtonOn(button)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same hit rectangles as MouseDown to show a hand cursor over any key.
    ''' </summary>
    Private Sub Fishing_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        Dim p1 As Point
        Dim p2 As Point = Control.MousePosition 'スクリーン座標に変換
        p1 = Me.PointToClient(p2)

        Dim pX As Integer = p1.X
        Dim pY As Integer = p1.Y
        Dim w As Integer = 26
        Dim h As Integer = 26
        Dim button As Integer = 999

        If pX >= 242 And pY >= 241 And pX <= 340 And pY <= 241 + h Then
            button = 0
        ElseIf pX >= 242 And pY >= 209 And pX <= 242 + w And pY <= 209 + h Then
            button = 1
        ElseIf pX >= 279 And pY >= 209 And pX <= 279 + w And pY <= 209 + h Then
            button = 2
        ElseIf pX >= 314 And pY >= 209 And pX <= 314 + w And pY <= 209 + h Then
            button = 3
        ElseIf pX >= 242 And pY >= 177 And pX <= 242 + w And pY <= 177 + h Then
            button = 4
        ElseIf pX >= 279 And pY >= 177 And pX <= 279 + w And pY <= 177 + h Then
            button = 5
        ElseIf pX >= 314 And pY >= 177 And pX <= 314 + w And pY <= 177 + h Then
            button = 6
        ElseIf pX >= 242 And pY >= 145 And pX <= 242 + w And pY <= 145 + h Then
            button = 7
        ElseIf pX >= 279 And pY >= 145 And pX <= 279 + w And pY <= 145 + h Then
            button = 8
        ElseIf pX >= 314 And pY >= 145 And pX <= 314 + w And pY <= 145 + h Then
            button = 9
        ElseIf pX >= 358 And pY >= 209 And pX <= 445 And pY <= 209 + h Then
            button = 16
        ElseIf pX >= 358 And pY >= 241 And pX <= 445 And pY <= 241 + h Then
            button = 14
        End If

        If button <> 999 Then
            Me.Cursor = Cursors.Hand
        Else
            Me.Cursor = Cursors.Arrow
        End If
    End Sub

    ''' <summary>
    ''' Uses the same hit rectangles to release a key through ButtonOff.
    ''' </summary>
    Private Sub Fishing_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        Dim p1 As Point
        Dim p2 As Point = Control.MousePosition 'スクリーン座標に変換
        p1 = Me.PointToClient(p2)

        Dim pX As Integer = p1.X
        Dim pY As Integer = p1.Y
        Dim w As Integer = 26
        Dim h As Integer = 26
        Dim button As Integer = 999

        If pX >= 242 And pY >= 241 And pX <= 340 And pY <= 241 + h Then
            button = 0
        ElseIf pX >= 242 And pY >= 209 And pX <= 242 + w And pY <= 209 + h Then
            button = 1
        ElseIf pX >= 279 And pY >= 209 And pX <= 279 + w And pY <= 209 + h Then
            button = 2
        ElseIf pX >= 314 And pY >= 209 And pX <= 314 + w And pY <= 209 + h Then
            button = 3
        ElseIf pX >= 242 And pY >= 177 And pX <= 242 + w And pY <= 177 + h Then
            button = 4
        ElseIf pX >= 279 And pY >= 177 And pX <= 279 + w And pY <= 177 + h Then
            button = 5
        ElseIf pX >= 314 And pY >= 177 And pX <= 314 + w And pY <= 177 + h Then
            button = 6
        ElseIf pX >= 242 And pY >= 145 And pX <= 242 + w And pY <= 145 + h Then
            button = 7
        ElseIf pX >= 279 And pY >= 145 And pX <= 279 + w And pY <= 145 + h Then
            button = 8
        ElseIf pX >= 314 And pY >= 145 And pX <= 314 + w And pY <= 145 + h Then
            button = 9
        ElseIf pX >= 358 And pY >= 209 And pX <= 445 And pY <= 209 + h Then
            button = 16
        ElseIf pX >= 358 And pY >= 241 And pX <= 445 And pY <= 241 + h Then
            button = 14
        End If

        If button <> 999 Then
            ButtonOff(button)
        End If
    End Sub

    ''' <summary>
    ''' Composes the whole face off-screen and copies it to the form in one draw. The meter is drawn
    ''' first, then the background, pad, keys and display panel on top.
    ''' </summary>
    Private Sub DrawLoopImage()
        Dim bmp As New Bitmap(FishBmpBase.Width, FishBmpBase.Height)
        Dim g As Graphics = Graphics.FromImage(bmp)

        Dim MeterAdd As Rectangle

        With MeterAdd
            .X = 0
            .Y = 0

            .Width = bmpBaitBar(2).Width
            ' The filled share of the meter follows elapsed time over the timer interval. With
            ' 45000 ms elapsed of 90000 and a bar 200 px tall, the crop is 100 px from the top of
            ' the full image.
            .Height = (Form1.swcFishing.ElapsedMilliseconds / Form1.tmrFishing.Interval) * bmpBaitBar(2).Height
        End With

        g.DrawImage(bmpBaitBar(1), 10, 3)
        ' Idle means zero elapsed time, so the meter is skipped. The upper bound keeps the crop
        ' rectangle inside the bar image once elapsed time passes the interval.
        If MeterAdd.Height > 0 And bmpBaitBar(2).Height >= MeterAdd.Height Then
            Using bmpMeter As Bitmap = bmpBaitBar(2).Clone(MeterAdd, Imaging.PixelFormat.DontCare)
                g.DrawImage(bmpMeter, 10, 3)
            End Using
        End If

        ' The background covers the whole bitmap after the meter is drawn, so the meter shows only
        ' where the background lets it through.
        g.DrawImage(FishBmpBase, 0, 0)
        g.DrawImage(FishBmpPad, 233, 135)

        'ボタン
        g.DrawImage(IIf(imgButton(0), bmpButton(0), bmpButtonOn(0)), 242, 241)
        g.DrawImage(IIf(imgButton(1), bmpButton(1), bmpButtonOn(1)), 242, 209)
        g.DrawImage(IIf(imgButton(2), bmpButton(2), bmpButtonOn(2)), 279, 209)
        g.DrawImage(IIf(imgButton(3), bmpButton(3), bmpButtonOn(3)), 314, 209)
        g.DrawImage(IIf(imgButton(4), bmpButton(4), bmpButtonOn(4)), 242, 177)
        g.DrawImage(IIf(imgButton(5), bmpButton(5), bmpButtonOn(5)), 279, 177)
        g.DrawImage(IIf(imgButton(6), bmpButton(6), bmpButtonOn(6)), 314, 177)
        g.DrawImage(IIf(imgButton(7), bmpButton(7), bmpButtonOn(7)), 242, 145)
        g.DrawImage(IIf(imgButton(8), bmpButton(8), bmpButtonOn(8)), 279, 145)
        g.DrawImage(IIf(imgButton(9), bmpButton(9), bmpButtonOn(9)), 314, 145)

        ' Clear and Enter are always drawn unpressed; imgButton only covers the digit keys.
        g.DrawImage(bmpButton(16), 358, 209)
        g.DrawImage(bmpButton(14), 358, 241)

        g.DrawImage(FishBmpPallet, 175, 10)

        'DoubleBuffer
        Dim myGraphics As Graphics = Me.CreateGraphics
        myGraphics.DrawImage(bmp, 0, 0)
        myGraphics.Dispose()

        'リソースの解放
        g.Dispose()
        bmp.Dispose()
    End Sub

    '数字ボタンON
    Private Sub ButtonOn(ByVal intNum As Integer)
        If Form1.swcFishing.IsRunning = True Then
            Exit Sub
        End If

        ' Only 0 to 3 are accepted at the hundreds position.
        If intDigit = 3 And intNum >= 4 And intNum <= 9 Then
            Exit Sub
        End If

        ' With 3 in the hundreds place, later digits can only be 0, which keeps the total at or
        ' below 300.
        If intInput(3) = 3 And intDigit <> 3 And intNum <> 0 And intNum < 10 Then
            Exit Sub
        End If

        If intNum < 10 Then
            'key 0-9 と　キーパッド0-9
            InputNum(intNum)
        ElseIf intNum = 14 Then
            'キー Enter
            Dim intLeft As Integer = 0
            ' Rebuilds the count from the digits, so 1, 2 and 5 give 125. Then the count is
            ' committed, shown and the entry point reset.
            intLeft += intInput(3) * 100
            intLeft += intInput(2) * 10
            intLeft += intInput(1) * 1

            Form1.intFishing = intLeft

            Form1.PlaySound(Form1.strSoundInputSubmit)
            'disp現在残り個数
            PutDisp(Form1.intFishing * 1000 * intOnesTime)

            intDigit = 3
            btnStart.Enabled = True
        ElseIf intNum = 16 Then
            'キー Delete
            intInput(3) = 0
            intInput(2) = 0
            intInput(1) = 0
            intDigit = 3

            lblResult.Text = intInput(3).ToString & intInput(2).ToString & intInput(1).ToString & "個"
        End If
        ' Enter and Clear both return entry to the hundreds position, so the key images are reset
        ' to match it.
        If intNum = 14 Or intNum = 16 Then
            ' Back at the hundreds place: only 0 to 3 look usable.
            For i As Integer = 1 To 9
                imgButton(i) = (i <= 3)
            Next
            DrawLoopImage()
        End If

        ' Plays for every accepted press, including after the submit sound on Enter.
        Form1.PlaySound(Form1.strSoundInput)
    End Sub

    '数字ボタンOFF
    Private Sub ButtonOff(ByVal intNum)
        If Form1.swcFishing.IsRunning = True Then
            Exit Sub
        End If

        If intDigit = 3 And intNum >= 4 And intNum <= 9 Then
            Exit Sub
        End If

        If intInput(3) = 3 And intDigit <> 3 And intNum <> 0 Then
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' During a run, shows the time left and regrows the meter. When idle, it blinks the digit
    ''' under entry.
    ''' </summary>
    Private Sub tmrDisp_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrDisp.Tick
        If Form1.swcFishing.IsRunning = True Then
            PutDisp(CInt(Form1.tmrFishing.Interval - Form1.swcFishing.ElapsedMilliseconds))

            DrawLoopImage()
        Else
            Dim DispNum As String = ""

            ' With intDigit 2 and flgLoop True, digits 1, 2 and 5 show as "1_.5個"; on the next
            ' tick they show "125個".
            DispNum += IIf(intDigit = 3 And flgLoop = True, "_.", intInput(3).ToString)
            DispNum += IIf(intDigit = 2 And flgLoop = True, "_.", intInput(2).ToString)
            DispNum += IIf(intDigit = 1 And flgLoop = True, "_.", intInput(1).ToString)
            DispNum += "個"

            lblResult.Text = DispNum

            flgLoop = Not (flgLoop)
        End If
    End Sub

    Private Sub Fishing_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Call DrawLoopImage()
    End Sub

    ''' <summary>
    ''' Refuses a zero count. Otherwise it sets the run length and starts the stopwatch and Form1's
    ''' timer together, so elapsed time tracks the timer.
    ''' </summary>
    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        If Form1.intFishing = 0 Then
            MsgBox("餌がセットされていませんよー")
        Else
            btnStart.Enabled = False
            btnStop.Enabled = True
            tmrDisp.Interval = 100               'ディスプレイの更新間隔を0.01秒にする
            tmrDisp.Start()                    'ディスプレイの更新を開始

            If Form1.flgFishhook = True Then
                ' With the hook, an odd count is rounded up and the time is halved. For 5 baits
                ' that is 6 × 90000 / 2 = 270000 ms, where 5 baits without the hook gives 450000
                ' ms.
                Form1.tmrFishing.Interval = ((Form1.intFishing + IIf((Form1.intFishing Mod 2) = 1, 1, 0)) * intOnesTime * 1000) / 2
            Else
                Form1.tmrFishing.Interval = Form1.intFishing * intOnesTime * 1000
            End If

            Form1.swcFishing.Start()           'ストップウォッチを始動する
            Form1.tmrFishing.Start()           'タイマーを始動する

            Form1.PlaySound(Form1.strSoundFishingStart)
        End If
    End Sub

    ''' <summary>
    ''' Converts the time left back to a whole bait count. Resetting the stopwatch sets IsRunning
    ''' False and elapsed time to zero, which returns the pad and meter to the idle state.
    ''' </summary>
    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        ' After a run has ended the button is still enabled; the timer interval is stale then, and
        ' the entered count stays.
        If Form1.swcFishing.IsRunning = False Then Exit Sub
        ' Time left in hundredths of a second; dividing by 100 gives seconds.
        Dim intInterval As Integer = CInt((Form1.tmrFishing.Interval - Form1.swcFishing.ElapsedMilliseconds) \ 10)

        ' An exact multiple of 90 s is not rounded up: 180 s left gives 2 baits, 181 s gives 3.
        If CInt(intInterval / 100) Mod intOnesTime = 0 Then
            Form1.intFishing = (intInterval / 100) \ intOnesTime
        Else
            Form1.intFishing = ((intInterval / 100) \ intOnesTime) + 1
        End If
        ' With the hook each 90 s block is two baits, so the count can only come back even.
        If Form1.flgFishhook = True Then
            Form1.intFishing = Form1.intFishing * 2
        End If

        ' The timer is stopped as well so it cannot fire for the cancelled run.
        Form1.swcFishing.Stop()            'ストップウォッチを停止する
        Form1.tmrFishing.Stop()            'タイマーを停止する
        Form1.swcFishing.Reset()           'ストップウォッチをリセットする

        btnStart.Enabled = True
        btnStop.Enabled = False
    End Sub

    ''' <summary>
    ''' Fills the bait, end-time and time-left labels from a number of milliseconds. During a run
    ''' that is the time left; when idle it is the full length of the stored count.
    ''' </summary>
    Private Sub PutDisp(ByVal intMillisecond As Integer)
        Dim intBait As Integer

        If Form1.swcFishing.IsRunning = True Then
            ' Whole bait blocks left. For 200000 ms that is 200 s \ 90 = 2.
            intBait = (intMillisecond \ 1000) \ intOnesTime
            If Form1.flgFishhook = True Then
                intBait = intBait * 2
            End If
        Else
            ' When idle, the value passed in is the full duration for the entered count, and the
            ' hook halves it for display, an odd count rounded up to even first as Start does.
            intBait = Form1.intFishing
            If Form1.flgFishhook = True Then
                ' For 5 baits, 450000 ms becomes (450000 + 90000) / 2 = 270000 ms, the same length
                ' Start sets.
                intMillisecond = (intMillisecond + (Form1.intFishing Mod 2) * intOnesTime * 1000) / 2
            End If
        End If

        ' A partly used block counts as one more bait, so 200 s shows 3. Idle always shows the
        ' stored count unchanged.
        If (intMillisecond \ 1000) Mod intOnesTime = 0 Or Form1.swcFishing.IsRunning = False Then
            lblInputBait.Text = "釣りエサ個数：" & intBait.ToString
        Else
            lblInputBait.Text = "釣りエサ個数：" & (intBait + 1).ToString
        End If

        ' The end time is the current clock plus the given time, shown as day, hour and minute.
        Dim nowDay As DateTime = DateTime.Now
        Dim laterTime As DateTime = nowDay.AddMilliseconds(intMillisecond)

        lblEndDate.Text = "終了予定時刻：  " & Format(laterTime.Day, "00") & " 日 " & Format(laterTime.Hour, "00") & ":" & Format(laterTime.Minute, "00")

        ' Splits the time into h:m:s:hundredths. 270000 ms gives 270 s and 4 min, so the label
        ' shows 00:04:30:00.
        Dim intSeconds As Integer = intMillisecond \ 1000
        Dim intMinutes As Integer = intSeconds \ 60
        Dim intHour As Integer = intMinutes \ 60

        intMillisecond = (intMillisecond - intSeconds * 1000) \ 10
        intSeconds = intSeconds - intMinutes * 60
        intMinutes = intMinutes - intHour * 60

        lblTime.Text = "終了残り時間：  " & Format(intHour, "00") & ":" & Format(intMinutes, "00") & ":" & _
                                            Format(intSeconds, "00") & ":" & Format(intMillisecond, "00")

    End Sub

    ''' <summary>
    ''' The hook can only be toggled while idle. Each toggle updates the image and marker and
    ''' redisplays the run length under the new setting.
    ''' </summary>
    Private Sub btnFishhook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFishhook.Click
        If Form1.swcFishing.IsRunning = True Then
            MsgBox("釣り中ですよん")
        Else
            Form1.flgFishhook = Not (Form1.flgFishhook)

            If Form1.flgFishhook = True Then
                btnFishhook.Image = bmpFishhook(2)
                lblTsuribari.Visible = True
            Else
                btnFishhook.Image = bmpFishhook(1)
                lblTsuribari.Visible = False
            End If

            PutDisp(Form1.intFishing * 1000 * intOnesTime)

            Form1.PlaySound(Form1.strSoundFishingHook)
        End If
    End Sub
End Class
