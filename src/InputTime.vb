' A borderless, draggable keypad form for entering four digits, in one of two modes picked by
' Form1.intInputTimerStatus: mode 1 edits a countdown in minutes and seconds held in Form1.tmrown,
' and mode 2 edits an alarm hour and minute held in Form1.strAlarm. Load loads that mode's images,
' splits the current value into intInput(4..1) and starts tmrDisp, whose ticks redraw the label
' with the cursor digit blinking. Mouse clicks and keys both go through ButtonOn, which shows the
' pressed image, stores digits through InputNum and handles submit and clear, and through
' ButtonOff, which restores the normal image. Submit writes the digits back to Form1 and closes;
' disposing the form sets the mode back to 0.
Option Explicit On
Imports System.Drawing

Public Class InputTime

    '電卓用外観変数
    Private CalcflgMove As Boolean
    ''' <summary>
    ''' CalcflgMove is True from a mouse press on the form until release, and MouseMove drags only
    ''' while it is set; these two fields hold the grab point inside the form.
    ''' </summary>
    Private CalcintPointX As Integer
    Private CalcintPointY As Integer
    ''' <summary>
    ''' Background image for the active mode; it is painted at 0,0 and its size limits where MouseUp
    ''' lets the form sit.
    ''' </summary>
    Private InputBmpBase As Bitmap
    ''' <summary>
    ''' Primary screen size, read once when the form is created; declared without a type, so these
    ''' fields are Object.
    ''' </summary>
    Private CalcintDisplayHeight = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height
    Private CalcintDisplayWidth = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width
    '電卓用入力部分変数
    Private intInput(4) As Integer   'これで入力されてた値を記録する
    ''' <summary>
    ''' Slot the next digit goes into; it counts down 4 to 1 and wraps to 4. At 2 (tens of the
    ''' second pair), digits 6 to 9 are refused.
    ''' </summary>
    Private intDigit As Integer = 4    '何桁目かを記録する。
    'キーボードの外観変数
    Private flgLoop As Boolean   '点滅を管理するフラグ
    ''' <summary>
    ''' Index layout shared by these arrays: 0 to 9 digits, 10 and 11 the pair-select buttons, 14
    ''' submit, 15 a back image, 16 clear. imgButton has no PictureBox at 15.
    ''' </summary>
    Private bmpButton(17) As System.Drawing.Bitmap
    Private bmpButtonOn(17) As System.Drawing.Bitmap
    Private imgButton(17) As PictureBox

    'フォーム上のボタンを押して入力された則値を、int配列に格納する関数
    Private Sub InputNum(ByVal intIn As Decimal)

        ' Stores the digit and steps to the next lower slot; for example, pressing 3 at intDigit 4
        ' sets intInput(4) = 3 and leaves intDigit at 3.
        intInput(intDigit) = CInt(intIn)
        intDigit -= 1

        'ボタンの明滅反転をもとに戻す

        If Form1.intInputTimerStatus = 1 Then
            ' In mode 1, once the minute ones digit is in, intDigit is 2 and keys 6 to 9 take
            ' their pressed images to show they are refused; after the next digit (intDigit 1)
            ' they go back to normal. Mode 2 refuses the same digits but leaves their images
            ' alone.
            If intDigit = 2 Then
                '分、秒の46をもとに戻す
                imgButton(6).Image = bmpButtonOn(6)
                imgButton(7).Image = bmpButtonOn(7)
                imgButton(8).Image = bmpButtonOn(8)
                imgButton(9).Image = bmpButtonOn(9)
            ElseIf intDigit = 1 Then
                '秒もとに戻す
                imgButton(6).Image = bmpButton(6)
                imgButton(7).Image = bmpButton(7)
                imgButton(8).Image = bmpButton(8)
                imgButton(9).Image = bmpButton(9)
            End If
        ElseIf Form1.intInputTimerStatus = 2 Then
            '時間設定画面なので、特に何もしない
        End If

        'int変数更新
        If intDigit <= 0 Then
            ' After the fourth digit intDigit reaches 0 and wraps to 4, so a fifth digit
            ' overwrites the first.
            intDigit = 4
        End If
        'ディスプレイに表示
        putDisplay()

    End Sub

    ''' <summary>
    ''' Clears the Form1 message label, sets the mode to 0 so the next open must set it again, and
    ''' puts back the menu button background.
    ''' </summary>
    Private Sub InputTime_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed

        Form1.LabelPropertyList(Form1.mainDispMess, -1)
        Form1.intInputTimerStatus = 0
        bmenu.BmenuPetFreetimer.BackgroundImage = Form1.hasImageResource.Item("bmnu_freetimer").Obj

    End Sub

    ''' <summary>
    ''' Top-row and keypad digits map to indexes 0 to 9 by their offset from D0 or NumPad0; Enter is
    ''' submit (14) and Delete is clear (16). Refused digits are filtered inside ButtonOn.
    ''' </summary>
    Private Sub InputTime_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        '数字入力から
        If e.KeyCode >= Keys.NumPad0 And e.KeyCode <= Keys.NumPad9 Then
            ButtonOn(e.KeyCode - Keys.NumPad0)
        End If

        If e.KeyCode >= Keys.D0 And e.KeyCode <= Keys.D9 Then
            ButtonOn(e.KeyCode - Keys.D0)
        End If

        '記号入力
        Select Case e.KeyCode

            Case Keys.Enter
                '値を決定
                ButtonOn(14)

            Case Keys.Delete
                '値を消去

                ButtonOn(16)

            Case Keys.Escape
                '電卓を閉じる

                Form1.PlaySound(Form1.strSoundWindowClose)
                ' Escape closes without writing the digits back to Form1.
                Me.Close()
                bmenu.BmenuPetFreetimer.BackgroundImage = Form1.hasImageResource.Item("bmnu_freetimer").Obj

        End Select

    End Sub

    ''' <summary>
    ''' By release time, KeyDown has already moved intDigit. For example, typing 6 at intDigit 3
    ''' stores 6 and leaves intDigit at 2, so this check skips ButtonOff and 6 keeps the pressed
    ''' image that InputNum gave keys 6 to 9.
    ''' </summary>
    Private Sub InputTime_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp

        '数字入力から
        If e.KeyCode >= Keys.NumPad0 And e.KeyCode <= Keys.NumPad9 Then
            '時・分・秒入力時、時は0～2までしか押せないようにする
            If intDigit = 2 And e.KeyCode - Keys.NumPad0 >= 6 And e.KeyCode - Keys.NumPad0 <= 9 Then
                Exit Sub
            End If
            ButtonOff(e.KeyCode - Keys.NumPad0)
        End If

        If e.KeyCode >= Keys.D0 And e.KeyCode <= Keys.D9 Then
            '時・分・秒入力時、時は0～2までしか押せないようにする
            If intDigit = 2 And e.KeyCode - Keys.D0 >= 6 And e.KeyCode - Keys.D0 <= 9 Then
                Exit Sub
            End If
            ButtonOff(e.KeyCode - Keys.D0)
        End If

        '記号入力
        Select Case e.KeyCode

            Case Keys.Enter
                '値を決定
                ButtonOff(14)
            Case Keys.Delete
                '値を消去
                ButtonOff(16)
            ' Escape is acted on again at release, with the same sound, close and image reset as
            ' on key down.
            Case Keys.Escape
                Form1.PlaySound(Form1.strSoundWindowClose)
                Me.Close()
                bmenu.BmenuPetFreetimer.BackgroundImage = Form1.hasImageResource.Item("bmnu_freetimer").Obj
        End Select

    End Sub

    Private Sub InputTime_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form stays hidden while images and controls are set up and is shown once the
        ' background can be drawn.
        Me.Visible = False
        'ボタンイメージの読み込み
        '通常時
        bmpButton(0) = Form1.hasImageResource.Item("SealCalc_0").Obj
        bmpButton(1) = Form1.hasImageResource.Item("SealCalc_1").Obj
        bmpButton(2) = Form1.hasImageResource.Item("SealCalc_2").Obj
        bmpButton(3) = Form1.hasImageResource.Item("SealCalc_3").Obj
        bmpButton(4) = Form1.hasImageResource.Item("SealCalc_4").Obj
        bmpButton(5) = Form1.hasImageResource.Item("SealCalc_5").Obj
        bmpButton(6) = Form1.hasImageResource.Item("SealCalc_6").Obj
        bmpButton(7) = Form1.hasImageResource.Item("SealCalc_7").Obj
        bmpButton(8) = Form1.hasImageResource.Item("SealCalc_8").Obj
        bmpButton(9) = Form1.hasImageResource.Item("SealCalc_9").Obj
        bmpButton(14) = Form1.hasImageResource.Item("nini_timer_kettei").Obj
        bmpButton(15) = Form1.hasImageResource.Item("SealCalc_Back").Obj
        bmpButton(16) = Form1.hasImageResource.Item("nini_timer_clear").Obj
        '押したとき
        bmpButtonOn(0) = Form1.hasImageResource.Item("SealCalc_0push").Obj
        bmpButtonOn(1) = Form1.hasImageResource.Item("SealCalc_1push").Obj
        bmpButtonOn(2) = Form1.hasImageResource.Item("SealCalc_2push").Obj
        bmpButtonOn(3) = Form1.hasImageResource.Item("SealCalc_3push").Obj
        bmpButtonOn(4) = Form1.hasImageResource.Item("SealCalc_4push").Obj
        bmpButtonOn(5) = Form1.hasImageResource.Item("SealCalc_5push").Obj
        bmpButtonOn(6) = Form1.hasImageResource.Item("SealCalc_6push").Obj
        bmpButtonOn(7) = Form1.hasImageResource.Item("SealCalc_7push").Obj
        bmpButtonOn(8) = Form1.hasImageResource.Item("SealCalc_8push").Obj
        bmpButtonOn(9) = Form1.hasImageResource.Item("SealCalc_9push").Obj
        bmpButtonOn(14) = Form1.hasImageResource.Item("nini_timer_kettei_push").Obj
        bmpButtonOn(15) = Form1.hasImageResource.Item("SealCalc_Backpush").Obj
        bmpButtonOn(16) = Form1.hasImageResource.Item("nini_timer_clear_push").Obj
        '状況により、黒板背景、分・時の配列を出力する
        If Form1.intInputTimerStatus = 1 Then
            '現在入力中なら
            bmpButton(10) = Form1.hasImageResource.Item("nini_timer_min").Obj
            bmpButton(11) = Form1.hasImageResource.Item("nini_timer_sec").Obj
            bmpButtonOn(10) = Form1.hasImageResource.Item("nini_timer_min_push").Obj
            bmpButtonOn(11) = Form1.hasImageResource.Item("nini_timer_sec_push").Obj
            InputBmpBase = Form1.hasImageResource.Item("nini_timer_base").Obj
        ElseIf Form1.intInputTimerStatus = 2 Then
            bmpButton(10) = Form1.hasImageResource.Item("nini_timer_hour").Obj
            bmpButton(11) = Form1.hasImageResource.Item("nini_timer_min").Obj
            bmpButtonOn(10) = Form1.hasImageResource.Item("nini_timer_hour_push").Obj
            bmpButtonOn(11) = Form1.hasImageResource.Item("nini_timer_min_push").Obj
            InputBmpBase = Form1.hasImageResource.Item("alarm_base").Obj
        End If
        'ピクチャーボックスをボタン名の配列に登録
        imgButton(0) = Button0
        imgButton(1) = Button1
        imgButton(2) = Button2
        imgButton(3) = Button3
        imgButton(4) = Button4
        imgButton(5) = Button5
        imgButton(6) = Button6
        imgButton(7) = Button7
        imgButton(8) = Button8
        imgButton(9) = Button9
        imgButton(10) = ButtonMin
        imgButton(11) = ButtonSec
        imgButton(14) = ButtonSubmit
        imgButton(16) = ButtonClear
        '電卓ボタンの外観
        'ボタンイメージの取得 数字0～9,±,×,÷,-,+　の名前でよろしく
        ButtonPower.Image = Form1.hasImageResource.Item("SealCalc_Power").Obj
        'ループで通常外観で初期化
        Dim i As Integer
        ' Puts the normal images on digit and pair buttons 0 to 11, then on submit and clear;
        ' slots 12, 13 and 15 have no PictureBox.
        For i = 0 To 11
            imgButton(i).Image = bmpButton(i)
        Next
        imgButton(14).Image = bmpButton(14)
        imgButton(16).Image = bmpButton(16)

        '入力時間の初期設定
        If Form1.intInputTimerStatus = 1 Then
            Dim intMinute As Integer
            Dim intSecond As Integer
            ' Splits the stored seconds into four digits; for example, tmrown 125 gives 2 minutes
            ' 5 seconds, so intInput(4..1) = 0, 2, 0, 5. Each slot holds one digit only while
            ' tmrown is under 6000.
            intSecond = Form1.tmrown Mod 60
            intMinute = Form1.tmrown \ 60
            intInput(4) = intMinute \ 10
            intInput(3) = intMinute Mod 10
            intInput(2) = intSecond \ 10
            intInput(1) = intSecond Mod 10
        ElseIf Form1.intInputTimerStatus = 2 Then
            Dim alarmSpliter() As String
            Dim alarmHour
            Dim alarmMin
            Dim alarmSec
            ' strAlarm must have at least three colon-separated numeric parts. Seconds are parsed
            ' but not shown, so "07:30:00" gives intInput(4..1) = 0, 7, 3, 0.
            alarmSpliter = Form1.strAlarm.Split(CChar(":"))
            alarmHour = CInt(alarmSpliter(0))
            alarmMin = CInt(alarmSpliter(1))
            alarmSec = CInt(alarmSpliter(2))
            intInput(4) = alarmHour \ 10
            intInput(3) = alarmHour Mod 10
            intInput(2) = alarmMin \ 10
            intInput(1) = alarmMin Mod 10
        End If

        ' Fills the label once before the blink timer's first tick.
        putDisplay()

        '外観を電卓仕様に
        Me.ShowInTaskbar = False '表示枠をなくそう
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None 'フォームの枠なくしちゃう
        ' TransparencyKey set to the back colour makes form-coloured areas see-through, so only
        ' the painted background and controls show.
        Me.TransparencyKey = Me.BackColor
        Me.Visible = True
        ' DrawLoopImage runs after Visible is True because it draws straight onto the live window;
        ' tmrDisp then starts the blinking cursor.
        DrawLoopImage()

        '点滅を反転
        tmrDisp.Start()

    End Sub

    ''' <summary>
    ''' The grab point is recorded only at the start of a drag, so repeated MouseDown events during
    ''' one drag keep the first point.
    ''' </summary>
    Private Sub InputTime_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        '移動可に状態をセット
        If CalcflgMove = False Then
            'クリック位置を記録
            CalcintPointX = e.X
            CalcintPointY = e.Y
        End If
        CalcflgMove = True
    End Sub

    Private Sub InputTime_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove

        'フォームを移動可能な場合のみ処理
        If CalcflgMove = True Then
            ' e.X and e.Y are relative to the form, so adding their change from the grab point
            ' keeps that point under the cursor; for example, grabbed at (10,5) with the cursor
            ' now at (14,5), Left grows by 4.
            Me.Top = Me.Top + e.Y - CalcintPointY
            Me.Left = Me.Left + e.X - CalcintPointX
        End If

    End Sub

    Private Sub InputTime_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        'はみ出しチェック
        If CalcflgMove = True Then
            ' The bottom and right edges are checked first, using the bitmap size, and top and
            ' left after, so a bitmap larger than the screen ends up pinned at 0,0.
            If Me.Top > (CalcintDisplayHeight - InputBmpBase.Height - 0) Then Me.Top = CalcintDisplayHeight - InputBmpBase.Height - 0          '画面の下端
            If Me.Left > (CalcintDisplayWidth - InputBmpBase.Width - 0) Then Me.Left = CalcintDisplayWidth - InputBmpBase.Width - 0   '画面の右端
            '上端
            If Me.Top < 0 Then Me.Top = 0
            '左端
            If Me.Left < 0 Then Me.Left = 0
        End If

        'フォームの移動終了
        CalcflgMove = False
        ' Clears the drag so the next MouseDown records a fresh grab point.
        CalcintPointY = 0
        CalcintPointX = 0

    End Sub

    ''' <summary>
    ''' Paints the background with CreateGraphics. Such drawing is not kept, so InputTime_Paint draws
    ''' it again on every later repaint. Refresh runs first so a pending repaint does not wipe the
    ''' image straight after.
    ''' </summary>
    Private Sub DrawLoopImage()
        Me.Refresh()
        Dim LoopGra As Graphics = Me.CreateGraphics()
        LoopGra.DrawImage(InputBmpBase, 0, 0)
        LoopGra.Dispose()
    End Sub

    Private Sub InputTime_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Redraws the background on every repaint, which keeps the image DrawLoopImage drew with
        ' CreateGraphics.
        e.Graphics.DrawImage(InputBmpBase, 0, 0)
    End Sub

    Private Sub putDisplay()
        ' Builds the label as two digits, the first unit, two digits, the second unit; the units
        ' come from the mode.
        Dim strBuf As String = ""

        If Form1.intInputTimerStatus = 1 Then
            ' IIf puts "_." in place of the cursor digit while flgLoop is True; for example, in
            ' mode 1 with digits 0, 2, 0, 5 and intDigit 3 it gives "0_.分05秒".
            strBuf += IIf((intDigit = 4) And flgLoop, "_.", intInput(4).ToString)
            strBuf += IIf((intDigit = 3) And flgLoop, "_.", intInput(3).ToString)
            strBuf += "分"
            strBuf += IIf((intDigit = 2) And flgLoop, "_.", intInput(2).ToString)
            strBuf += IIf((intDigit = 1) And flgLoop, "_.", intInput(1).ToString)
            strBuf += "秒"
        ElseIf Form1.intInputTimerStatus = 2 Then
            strBuf += IIf((intDigit = 4) And flgLoop, "_.", intInput(4).ToString)
            strBuf += IIf((intDigit = 3) And flgLoop, "_.", intInput(3).ToString)
            strBuf += "時"
            strBuf += IIf((intDigit = 2) And flgLoop, "_.", intInput(2).ToString)
            strBuf += IIf((intDigit = 1) And flgLoop, "_.", intInput(1).ToString)
            strBuf += "分"
        End If
        lblResult.Text = strBuf

    End Sub

    Private Sub ButtonPower_Mousedown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonPower.MouseDown
        ' Power button shows its pressed image while held; release closes the form.
        ButtonPower.Image = Form1.hasImageResource.Item("SealCalc_Powerpush").Obj
    End Sub

    Private Sub ButtonPower_Mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonPower.MouseUp
        ' Closes without writing the digits back to Form1.
        ButtonPower.Image = Form1.hasImageResource.Item("SealCalc_Power").Obj
        Form1.PlaySound(Form1.strSoundWindowClose)
        Me.Close()
    End Sub

    Private Sub ButtonOn(ByVal intNum As Integer)
        '時・分・秒入力時、時は0～2までしか押せないようにする
        If intDigit = 2 And intNum >= 6 And intNum <= 9 Then
            Exit Sub
        End If

        'ボタン画像をポチっとな状態にする
        imgButton(intNum).Image = bmpButtonOn(intNum)
        ' Digits go to InputNum; 10 and 11 only get their image and sound here, and their own
        ' handlers move intDigit.
        If intNum < 10 Then
            InputNum(intNum)
        Else

            Select Case intNum

                Case 14
                    'entryボタン
                    Dim intBuf As Integer = 0
                    If Form1.intInputTimerStatus = 1 Then
                        ' Mode 1 total is (tens*10 + ones) minutes times 60 plus the seconds pair;
                        ' digits 0, 2, 0, 5 give 2*60 + 5 = 125 seconds in Form1.tmrown.
                        intBuf += intInput(4) * 10
                        intBuf += intInput(3)
                        intBuf *= 60
                        intBuf += intInput(2) * 10
                        intBuf += intInput(1)
                        Form1.tmrown = intBuf
                    ElseIf Form1.intInputTimerStatus = 2 Then
                        ' Mode 2 checks hour under 24 and minute under 60. On failure it shows a
                        ' message and returns without closing or the submit sound, keeping the
                        ' digits for correction.
                        intBuf = 0
                        intBuf += intInput(4) * 10
                        intBuf += intInput(3)
                        '２４時より大きければ返す
                        If intBuf >= 24 Then
                            MsgBox("２４より大きい時間は入力できません")
                            Exit Sub
                        End If
                        intBuf = 0
                        intBuf += intInput(2) * 10
                        intBuf += intInput(1)
                        '分刃０～５９なのではみ出したらやめる
                        If intBuf >= 60 Then
                            MsgBox("６０より大きい分は入力できません")
                            Exit Sub
                        End If
                        ' Clears the alert flag, ticks the alarm menu item and stores "HHMM" as
                        ' "HH:MM:00"; digits 0, 7, 3, 0 become "07:30:00".
                        Form1.flgAlarmAlert = False
                        Form1.mnuTimerAlarmSet.Checked = True
                        Form1.strAlarm = intInput(4).ToString & intInput(3).ToString & ":" _
                        & intInput(2).ToString & intInput(1).ToString & ":00"
                    End If
                    Form1.PlaySound(Form1.strSoundInputSubmit)
                    ' Execution continues after Close, so the general input sound at the end also
                    ' plays after the submit sound.
                    Me.Close()

                Case 16
                    '消去ボタン
                    intInput(4) = 0
                    intInput(3) = 0
                    intInput(2) = 0
                    intInput(1) = 0
                    '入力記録をオールクリアーにする
                    lblResult.Text = intInput(4).ToString & intInput(3).ToString & "分" _
                    & intInput(2).ToString & intInput(1).ToString & "秒"

            End Select
        End If
        ' Input click sound for every press that passed the 6-to-9 check and was not stopped by
        ' alarm validation.
        Form1.PlaySound(Form1.strSoundInput)

    End Sub

    Private Sub ButtonOff(ByVal intNum As Object)
        ' The index arrives as Object and is converted with CInt before both arrays are read.
        imgButton(CInt(intNum)).Image = bmpButton(CInt(intNum))
    End Sub

    Private Sub Button0_Mousedown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button0.MouseDown
        ButtonOn(0)
    End Sub

    Private Sub Button0_Mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button0.MouseUp
        ButtonOff(0)
    End Sub

    Private Sub Button1_Mousedown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button1.MouseDown
        ButtonOn(1)
    End Sub

    Private Sub Button1_Mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button1.MouseUp
        ButtonOff(1)
    End Sub

    Private Sub Button2_Mousedown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button2.MouseDown
        ButtonOn(2)
    End Sub

    Private Sub Button2_Mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button2.MouseUp
        ButtonOff(2)
    End Sub

    Private Sub Button3_Mousedown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button3.MouseDown
        ButtonOn(3)
    End Sub

    Private Sub Button3_Mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button3.MouseUp
        ButtonOff(3)
    End Sub

    Private Sub Button4_Mousedown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button4.MouseDown
        ButtonOn(4)
    End Sub

    Private Sub Button4_Mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button4.MouseUp
        ButtonOff(4)
    End Sub

    Private Sub Button5_Mousedown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button5.MouseDown
        ButtonOn(5)
    End Sub

    Private Sub Button5_Mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button5.MouseUp
        ButtonOff(5)
    End Sub

    ''' <summary>
    ''' At intDigit 2 the 6 to 9 handlers skip both press and release, so a click neither stores the
    ''' digit nor undoes the pressed look InputNum set.
    ''' </summary>
    Private Sub Button6_Mousedown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button6.MouseDown
        '時・分・秒入力時、時は0～2までしか押せないようにする
        If intDigit = 2 Then
            Exit Sub
        End If

        ButtonOn(6)
    End Sub

    Private Sub Button6_Mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button6.MouseUp
        '時・分・秒入力時、時は0～2までしか押せないようにする
        If intDigit = 2 Then
            Exit Sub
        End If

        ButtonOff(6)
    End Sub

    ''' <summary>
    ''' Same intDigit 2 rule as Button6.
    ''' </summary>
    Private Sub Button7_Mousedown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button7.MouseDown
        '時・分・秒入力時、時は0～2までしか押せないようにする
        If intDigit = 2 Then
            Exit Sub
        End If

        ButtonOn(7)
    End Sub

    Private Sub Button7_Mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button7.MouseUp
        '時・分・秒入力時、時は0～2までしか押せないようにする
        If intDigit = 2 Then
            Exit Sub
        End If

        ButtonOff(7)
    End Sub

    ''' <summary>
    ''' Same intDigit 2 rule as Button6.
    ''' </summary>
    Private Sub Button8_Mousedown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button8.MouseDown
        '時・分・秒入力時、時は0～2までしか押せないようにする
        If intDigit = 2 Then
            Exit Sub
        End If

        ButtonOn(8)
    End Sub

    Private Sub Button8_Mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button8.MouseUp
        '時・分・秒入力時、時は0～2までしか押せないようにする
        If intDigit = 2 Then
            Exit Sub
        End If

        ButtonOff(8)
    End Sub

    ''' <summary>
    ''' Same intDigit 2 rule as Button6.
    ''' </summary>
    Private Sub Button9_Mousedown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button9.MouseDown
        '時・分・秒入力時、時は0～2までしか押せないようにする
        If intDigit = 2 Then
            Exit Sub
        End If

        ButtonOn(9)
    End Sub

    Private Sub Button9_Mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button9.MouseUp
        '時・分・秒入力時、時は0～2までしか押せないようにする
        If intDigit = 2 Then
            Exit Sub
        End If

        ButtonOff(9)
    End Sub

    ''' <summary>
    ''' Draws first and toggles second, so each tick shows the flag value left by the previous tick;
    ''' the timer interval sets the blink rate.
    ''' </summary>
    Private Sub tmrDisp_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrDisp.Tick
        putDisplay()
        flgLoop = Not flgLoop
    End Sub

    Private Sub ButtonSubmit_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonSubmit.MouseDown
        ButtonOn(14)
    End Sub

    Private Sub ButtonSubmit_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonSubmit.MouseUp
        ButtonOff(14)
    End Sub

    Private Sub ButtonMin_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonMin.MouseDown
        ' Moves the cursor to the first digit of the first pair, so typing restarts from slot 4.
        ButtonOn(10)
        intDigit = 4
    End Sub

    Private Sub ButtonMin_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonMin.MouseUp
        ButtonOff(10)
    End Sub

    Private Sub ButtonSec_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonSec.MouseDown
        ButtonOn(11)
        ' Moves the cursor to the tens digit of the second pair. Keys 6 to 9 are refused from
        ' here, but their images are changed only by InputNum.
        intDigit = 2
    End Sub

    Private Sub ButtonSec_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonSec.MouseUp
        ButtonOff(11)
    End Sub

    Private Sub ButtonClear_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonClear.MouseDown
        ' Clear button goes through the same path as the Delete key.
        ButtonOn(16)
    End Sub

    Private Sub ButtonClear_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonClear.MouseUp
        ButtonOff(16)
    End Sub
End Class
