''' <summary>
''' Shows a borderless, always-on-top panel where a three-digit bait count is typed on a drawn
''' keypad, then starts, stops and displays a countdown lasting that count times three minutes on
''' Form1's shared timer and stopwatch. Mouse and keyboard input are turned into key numbers (0–9
''' digits, 14 enter, 16 clear, 27 close) and handled by ButtonOn, which fills intInput from the
''' hundreds slot down and commits it to Form1.intPetBag. DrawLoopImage composes every visual off
''' screen and copies it to the form on paint, input and running-timer ticks, while PutDisp writes
''' the count, end-time and remaining-time labels. Run state lives on Form1 (swcPetBag, tmrPetBag,
''' intPetBag, flgPetBag), so a window reopened during a run rebuilds its display from them in Load.
''' </summary>
Public Class PetBag
#Region "変数定義"
    '移動判定フラグ
    Dim PetBagflgMove As Boolean
    '移動開始座標
    Dim PetBagintPointX As Integer
    Dim PetBagintPointY As Integer
    '背景
    Dim PetBagBmpBase As Drawing.Bitmap
    Dim PetBagBmpPallet As Drawing.Bitmap
    Dim PetBagBmpPad As Drawing.Bitmap

    ''' <summary>
    ''' Primary screen size, read once when the form object is created; MouseUp clamps the window
    ''' against it.
    ''' </summary>
    Private PetBagintDisplayHeight = Screen.PrimaryScreen.Bounds.Height
    Private PetBagintDisplayWidth = Screen.PrimaryScreen.Bounds.Width
#End Region

    ''' <summary>
    ''' Digit slots: index 3 is hundreds, 2 tens and 1 ones; the other indexes are not read.
    ''' </summary>
    Dim intInput(4) As Integer
    ''' <summary>
    ''' Slot the next digit key fills; it counts down 3, 2, 1 and then wraps back to 3.
    ''' </summary>
    Dim intDigit As Integer = 3
    ''' <summary>
    ''' Blink phase, flipped by tmrDisp_Tick on each tick while no run is going.
    ''' </summary>
    Dim flgLoop As Boolean
    ''' <summary>
    ''' Whether hovering over Start or Stop shows a hand cursor; the click handlers themselves check
    ''' Form1.swcPetBag.
    ''' </summary>
    Dim flgStartButton As Boolean = True
    Dim flgStopButton As Boolean = True
    ''' <summary>
    ''' Seconds per bait unit, so one unit lasts 180 s.
    ''' </summary>
    Dim intOnesTime As Integer = 180


#Region "pngイメージの定義"
    'ボタンイメージ(四角)
    Dim bmpButton(17) As Drawing.Bitmap
    'ボタンイメージ(四角)　押し
    Dim bmpButtonOn(17) As Drawing.Bitmap
    'ボタンの描画ON/OFF
    Dim imgButton(17) As Boolean

    'ボタンイメージ(メイン)
    Dim bmpMainButton(3) As Drawing.Bitmap
    Dim bmpPetBagShutdown(2) As Drawing.Bitmap
    Dim bmpBaitBar(2) As Drawing.Bitmap
#End Region

    Public Sub New()

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub
    '右クリックメニュー->閉じるを選択すると
    Private Sub PetBag_Disposed(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Disposed
        ' Passing -1 to Form1.LabelPropertyList is also done before each Close in this form.
        Form1.PlaySound(Form1.strSoundWindowClose)
        Form1.LabelPropertyList(Form1.mainDispMess, -1)
    End Sub
    ''' <summary>
    ''' Stores one digit in the slot intDigit points at, moves to the next slot, updates which keys
    ''' look available, then refreshes the label and drawing. Example: keys 2, 5, 7 fill slots 3, 2,
    ''' 1 and the label reads 257個; after the third digit intDigit reaches 0 and wraps to 3, so the
    ''' next key overwrites the hundreds.
    ''' </summary>
    Private Sub InputNum(ByVal intIn As Decimal)
        '数値入力---------------------------
        intInput(intDigit) = intIn
        intDigit -= 1
        '数値の押しボタン制御
        If intDigit = 3 Then
        ElseIf intDigit = 2 And intInput(3) = 3 Then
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
        '数値が0の場合の処理
        If intDigit <= 0 Then
            intDigit = 3
        End If
        Dim strResult As String = ""
        strResult = strResult & intInput(3).ToString
        strResult = strResult & intInput(2).ToString
        strResult = strResult & intInput(1).ToString
        strResult = strResult & "個"
        lblResult.Text = strResult
        Call DrawLoopImage()
    End Sub


    ''' <summary>
    ''' Turns keys into the key numbers the mouse uses: digits 0–9, Enter as 14 (commit), Delete as
    ''' 16 (clear). Escape clears the main message and closes.
    ''' </summary>
    Private Sub PetBag_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode >= Keys.NumPad0 And e.KeyCode <= Keys.NumPad9 Then
            ' The keypad and the number row both map to key numbers 0 to 9.
            Call ButtonOn(e.KeyCode - Keys.NumPad0)
        End If
        If e.KeyCode >= Keys.D0 And e.KeyCode <= Keys.D9 Then
            Call ButtonOn(e.KeyCode - Keys.D0)
        End If
        If e.KeyCode = Keys.Enter Then
            Call ButtonOn(14)
        ElseIf e.KeyCode = Keys.Delete Then
            Call ButtonOn(16)
        ElseIf e.KeyCode = Keys.Escape Then
            Form1.LabelPropertyList(Form1.mainDispMess, -1)
            Me.Close()
        End If

    End Sub
    ''' <summary>
    ''' Mirrors KeyDown with ButtonOff. Digits 4–9 at the hundreds position are dropped before the
    ''' call, which is the same rule ButtonOff checks itself.
    ''' </summary>
    Private Sub PetBag_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode >= Keys.NumPad0 And e.KeyCode <= Keys.NumPad9 Then
            If intDigit = 3 And e.KeyCode - Keys.NumPad0 >= 4 And e.KeyCode - Keys.NumPad0 <= 9 Then
                Exit Sub
            End If
            Call ButtonOff(e.KeyCode - Keys.NumPad0)
        End If
        If e.KeyCode >= Keys.D0 And e.KeyCode <= Keys.D9 Then
            If intDigit = 3 And e.KeyCode - Keys.D0 >= 4 And e.KeyCode - Keys.D0 <= 9 Then
                Exit Sub
            End If
            Call ButtonOff(e.KeyCode - Keys.D0)
        End If
        If e.KeyCode = Keys.Enter Then
            Call ButtonOff(14)
        ElseIf e.KeyCode = Keys.Delete Then
            Call ButtonOff(16)
        ElseIf e.KeyCode = Keys.Escape Then
            Form1.LabelPropertyList(Form1.mainDispMess, -1)
            Me.Close()
        End If
    End Sub
    '画面ロード	
    Private Sub PetBag_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' Kept hidden while images load and state is rebuilt; it is shown again near the end of
        ' this handler.
        Me.Visible = False
        '------------------------------------------------------------------------------------------------------------------------------------------
        '各種、画像の設定---------------------------------------------------------------------------------------------------------------------------
        '数値ボタン
        bmpButton(0) = Form1.hasImageResource("petbag_0").Obj
        bmpButton(1) = Form1.hasImageResource("petbag_1").Obj
        bmpButton(2) = Form1.hasImageResource("petbag_2").Obj
        bmpButton(3) = Form1.hasImageResource("petbag_3").Obj
        bmpButton(4) = Form1.hasImageResource("petbag_4").Obj
        bmpButton(5) = Form1.hasImageResource("petbag_5").Obj
        bmpButton(6) = Form1.hasImageResource("petbag_6").Obj
        bmpButton(7) = Form1.hasImageResource("petbag_7").Obj
        bmpButton(8) = Form1.hasImageResource("petbag_8").Obj
        bmpButton(9) = Form1.hasImageResource("petbag_9").Obj
        bmpButton(14) = Form1.hasImageResource("petbag_kettei").Obj
        bmpButton(16) = Form1.hasImageResource("petbag_clear").Obj

        bmpButtonOn(0) = Form1.hasImageResource("petbag_0_push").Obj
        bmpButtonOn(1) = Form1.hasImageResource("petbag_1_push").Obj
        bmpButtonOn(2) = Form1.hasImageResource("petbag_2_push").Obj
        bmpButtonOn(3) = Form1.hasImageResource("petbag_3_push").Obj
        bmpButtonOn(4) = Form1.hasImageResource("petbag_4_push").Obj
        bmpButtonOn(5) = Form1.hasImageResource("petbag_5_push").Obj
        bmpButtonOn(6) = Form1.hasImageResource("petbag_6_push").Obj
        bmpButtonOn(7) = Form1.hasImageResource("petbag_7_push").Obj
        bmpButtonOn(8) = Form1.hasImageResource("petbag_8_push").Obj
        bmpButtonOn(9) = Form1.hasImageResource("petbag_9_push").Obj
        bmpButtonOn(14) = Form1.hasImageResource("petbag_kettei_push").Obj
        bmpButtonOn(16) = Form1.hasImageResource("petbag_clear_push").Obj

        'シャットダウンボタン
        bmpPetBagShutdown(1) = Form1.hasImageResource("petbag_shutdown").Obj
        bmpPetBagShutdown(2) = Form1.hasImageResource("petbag_shutdown_push").Obj

        'バー
        bmpBaitBar(1) = Form1.hasImageResource("petbag_Meter01").Obj
        bmpBaitBar(2) = Form1.hasImageResource("petbag_Meter02").Obj

        '背景
        PetBagBmpBase = Form1.hasImageResource("petbag_background").Obj
        '各種、画像の設定終わり-----------------------------------------------------------------------------------------------------------------------
        '------------------------------------------------------------------------------------------------------------------------------------------
        intInput(3) = Form1.intPetBag \ 100
        intInput(2) = (Form1.intPetBag - intInput(3) * 100) \ 10
        intInput(1) = Form1.intPetBag Mod 10
        lblResult.Text = intInput(3).ToString & intInput(2).ToString & intInput(1).ToString & "個"

        'ペットボタン
        bmpMainButton(1) = Form1.hasImageResource("petbag_start").Obj
        bmpMainButton(2) = Form1.hasImageResource("petbag_stop").Obj

        ' A run started earlier is still going. Start is disabled, Stop is enabled, and the count
        ' still left is worked out from the timer interval minus elapsed time.
        If Form1.swcPetBag.IsRunning Then
            flgStartButton = False
            flgStopButton = True
            tmrDisp.Interval = 100
            tmrDisp.Start()

            Dim nokoriTime As Integer = 0
            ' Remaining time in hundredths of a second. Example: an interval of 1,800,000 ms with
            ' 400,000 ms elapsed gives 140,000, which is 1400 s; then 1400 \ 180 = 7, plus 1,
            ' stores 8.
            nokoriTime = CInt((Form1.tmrPetBag.Interval - Form1.swcPetBag.ElapsedMilliseconds) \ 10)
            Form1.intPetBag = ((nokoriTime / 100) \ intOnesTime) + 1
            ' PutDisp receives whole units in milliseconds: 8 × 1000 × 180 = 1,440,000.
            PutDisp(Form1.intPetBag * 1000 * intOnesTime)
        Else
            ' Nothing is running, so Stop gets no hand cursor, and the time shown is the full
            ' length of the stored count.
            flgStopButton = False
            PutDisp(Form1.intPetBag * 1000 * intOnesTime)

        End If

        ' Restores the shutdown button image and label from Form1's flag, the same way
        ' btnShutdown_Click does.
        If Form1.flgPetBag = True Then
            bmpMainButton(3) = bmpPetBagShutdown(2)
            lblShutdown.Visible = True
        Else
            bmpMainButton(3) = bmpPetBagShutdown(1)
            lblShutdown.Visible = False
        End If

        ' Entry starts at the hundreds, where only 0–3 are accepted, so 4–9 get the pushed image.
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

        'Form自体の表示------------------------------------------------------------------------------------------------------------
        Me.Visible = True
        ShowInTaskbar = False '最小化しないかとかＡｌｔ＋Ｆ４と

        TopMost = True '最前面表示

        FormBorderStyle = FormBorderStyle.None

        ' Areas left in the form's background colour show through to the windows behind.
        TransparencyKey = Me.BackColor
        DrawLoopImage()
        tmrDisp.Start()

    End Sub
    ''' <summary>
    ''' Hit-tests the client point against fixed rectangles that match where DrawLoopImage draws
    ''' each image. Keys get a key number for ButtonOn, while Start, Stop, Shutdown and the pet-info
    ''' area act at once and return without starting a drag.
    ''' </summary>
    Private Sub PetBag_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        'ボタン描画処理
        Dim p As Point = Control.MousePosition
        Dim mp As Point = PointToClient(p)
        Dim posX, posY, w, h, buttonOn As Integer
        posX = mp.X
        posY = mp.Y
        w = 26
        h = 26
        buttonOn = 999
        ' The 0 key is wide, spanning x 82 to 180 below the 1–3 row; the other digit keys are 26 ×
        ' 26 squares.
        If posX >= 82 And posY >= 241 And posX <= 180 And posY <= 241 + h Then
            buttonOn = 0
        ElseIf posX >= 82 And posY >= 214 And posX <= 82 + w And posY <= 214 + h Then
            buttonOn = 1
        ElseIf posX >= 119 And posY >= 214 And posX <= 119 + w And posY <= 214 + h Then
            buttonOn = 2
        ElseIf posX >= 154 And posY >= 214 And posX <= 154 + w And posY <= 214 + h Then
            buttonOn = 3
        ElseIf posX >= 82 And posY >= 187 And posX <= 82 + w And posY <= 187 + h Then
            buttonOn = 4
        ElseIf posX >= 119 And posY >= 187 And posX <= 119 + w And posY <= 187 + h Then
            buttonOn = 5
        ElseIf posX >= 154 And posY >= 187 And posX <= 154 + w And posY <= 187 + h Then
            buttonOn = 6
        ElseIf posX >= 82 And posY >= 160 And posX <= 82 + w And posY <= 160 + h Then
            buttonOn = 7
        ElseIf posX >= 119 And posY >= 160 And posX <= 119 + w And posY <= 160 + h Then
            buttonOn = 8
        ElseIf posX >= 154 And posY >= 160 And posX <= 154 + w And posY <= 160 + h Then
            buttonOn = 9
        ElseIf posX >= 188 And posY >= 209 And posX <= 275 And posY <= 209 + h Then
            buttonOn = 16
        ElseIf posX >= 188 And posY >= 241 And posX <= 275 And posY <= 241 + h Then
            buttonOn = 14
        ElseIf posX >= 433 And posY >= 56 And posX <= 456 And posY <= 78 Then
            buttonOn = 27
        ElseIf posX >= 310 And posY >= 110 And posX <= 396 And posY <= 136 Then
            Call btnStart_Click()
            Exit Sub
        ElseIf posX >= 310 And posY >= 150 And posX <= 396 And posY <= 176 Then
            Call btnStop_Click()
            Exit Sub
        ElseIf posX >= 310 And posY >= 190 And posX <= 396 And posY <= 216 Then
            Call btnShutdown_Click()
            ' Redraws here so the shutdown image that btnShutdown_Click swapped in shows at once.
            Call DrawLoopImage()
            Exit Sub
        ElseIf posX >= 438 And posY >= 244 And posX <= 488 And posY <= 294 Then
            PetInfo.Show()
            Exit Sub
        End If

        If buttonOn <> 999 Then
            Call Me.ButtonOn(buttonOn)
        End If
        '移動処理---------------------------------------
        If PetBagflgMove = False Then
            PetBagintPointX = e.X
            PetBagintPointY = e.Y
        End If
        PetBagflgMove = True

    End Sub

    ''' <summary>
    ''' Uses the same rectangles as MouseDown, but only to choose the cursor and tooltip. 999 means
    ''' nothing clickable, and 99 marks a clickable area that has no key number.
    ''' </summary>
    Private Sub PetBag_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        'ボタン描画処理-------------------------------
        Dim p As Point = Control.MousePosition
        Dim mp As Point = PointToClient(p)
        Dim posX, posY, w, h, buttonOn As Integer
        posX = mp.X
        posY = mp.Y
        w = 26
        h = 26
        buttonOn = 999

        If posX >= 82 And posY >= 241 And posX <= 180 And posY <= 241 + h Then
            buttonOn = 0
        ElseIf posX >= 82 And posY >= 214 And posX <= 82 + w And posY <= 214 + h Then
            buttonOn = 1
        ElseIf posX >= 119 And posY >= 214 And posX <= 119 + w And posY <= 214 + h Then
            buttonOn = 2
        ElseIf posX >= 154 And posY >= 214 And posX <= 154 + w And posY <= 214 + h Then
            buttonOn = 3
        ElseIf posX >= 82 And posY >= 187 And posX <= 82 + w And posY <= 187 + h Then
            buttonOn = 4
        ElseIf posX >= 119 And posY >= 187 And posX <= 119 + w And posY <= 187 + h Then
            buttonOn = 5
        ElseIf posX >= 154 And posY >= 187 And posX <= 154 + w And posY <= 187 + h Then
            buttonOn = 6
        ElseIf posX >= 82 And posY >= 160 And posX <= 82 + w And posY <= 160 + h Then
            buttonOn = 7
        ElseIf posX >= 119 And posY >= 160 And posX <= 119 + w And posY <= 160 + h Then
            buttonOn = 8
        ElseIf posX >= 154 And posY >= 160 And posX <= 154 + w And posY <= 160 + h Then
            buttonOn = 9
        ElseIf posX >= 188 And posY >= 209 And posX <= 275 And posY <= 209 + h Then
            buttonOn = 16
        ElseIf posX >= 188 And posY >= 241 And posX <= 275 And posY <= 241 + h Then
            buttonOn = 14
        ElseIf posX >= 433 And posY >= 56 And posX <= 456 And posY <= 78 Then
            buttonOn = 27
            PetbagToolTip.SetToolTip(Me, "閉じる時は、ここクリックしてね。ESCキーでも閉じられます。")
        ElseIf posX >= 310 And posY >= 110 And posX <= 396 And posY <= 136 Then
            ' Start and Stop show a hand only while their flags allow it; btnStart_Click,
            ' btnStop_Click, Load and the enter key set those flags.
            If flgStartButton = True Then
                buttonOn = 99
            End If
        ElseIf posX >= 310 And posY >= 150 And posX <= 396 And posY <= 176 Then
            If flgStopButton = True Then
                buttonOn = 99
            End If
        ElseIf posX >= 310 And posY >= 190 And posX <= 396 And posY <= 216 Then

            buttonOn = 99
        ElseIf posX >= 438 And posY >= 244 And posX <= 488 And posY <= 294 Then
            PetbagToolTip.SetToolTip(Me, "ペットデータベースの閲覧が出来ます。" & vbCrLf & "Ctrl+Pでも起動できますよん♪")
            buttonOn = 99
        Else
            PetbagToolTip.SetToolTip(Me, "")
        End If
        If buttonOn <> 999 Then
            Me.Cursor = Cursors.Hand
        Else
            Me.Cursor = Cursors.Arrow
        End If

        ' Moves the form by the pointer's distance from the grab point. Because e is relative to
        ' the form, which moves along with the pointer, the grab offset stays the same throughout
        ' the drag.
        If PetBagflgMove = True Then
            Me.Top = Me.Top + e.Y - PetBagintPointY
            Me.Left = Me.Left + e.X - PetBagintPointX
        End If
    End Sub

    ''' <summary>
    ''' Releases keys through ButtonOff, ends any drag, and pulls the form back so the whole
    ''' background stays inside the primary screen size captured at creation.
    ''' </summary>
    Private Sub PetBag_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        'ボタン描画処理
        Dim p As Point = Control.MousePosition
        Dim mp As Point = PointToClient(p)
        Dim posX, posY, w, h, buttonOn As Integer
        posX = mp.X
        posY = mp.Y
        w = 26
        h = 26
        buttonOn = 999

        If posX >= 82 And posY >= 241 And posX <= 180 And posY <= 241 + h Then
            buttonOn = 0
        ElseIf posX >= 82 And posY >= 214 And posX <= 82 + w And posY <= 214 + h Then
            buttonOn = 1
        ElseIf posX >= 119 And posY >= 214 And posX <= 119 + w And posY <= 214 + h Then
            buttonOn = 2
        ElseIf posX >= 154 And posY >= 214 And posX <= 154 + w And posY <= 214 + h Then
            buttonOn = 3
        ElseIf posX >= 82 And posY >= 187 And posX <= 82 + w And posY <= 187 + h Then
            buttonOn = 4
        ElseIf posX >= 119 And posY >= 187 And posX <= 119 + w And posY <= 187 + h Then
            buttonOn = 5
        ElseIf posX >= 154 And posY >= 187 And posX <= 154 + w And posY <= 187 + h Then
            buttonOn = 6
        ElseIf posX >= 82 And posY >= 160 And posX <= 82 + w And posY <= 160 + h Then
            buttonOn = 7
        ElseIf posX >= 119 And posY >= 160 And posX <= 119 + w And posY <= 160 + h Then
            buttonOn = 8
        ElseIf posX >= 154 And posY >= 160 And posX <= 154 + w And posY <= 160 + h Then
            buttonOn = 9
        ElseIf posX >= 188 And posY >= 209 And posX <= 275 And posY <= 209 + h Then
            buttonOn = 16
        ElseIf posX >= 188 And posY >= 241 And posX <= 275 And posY <= 241 + h Then
            buttonOn = 14
        ElseIf posX >= 433 And posY >= 56 And posX <= 456 And posY <= 78 Then
            buttonOn = 27
        End If
        If buttonOn <> 999 Then
            Call ButtonOff(buttonOn)
        End If

        '画面内に、とどめておくかどうか判定
        If PetBagflgMove = True Then
            ' Example: with a 1080 px high screen and a 300 px high background, Top is clamped to
            ' at most 780.
            If (Me.Top > PetBagintDisplayHeight - PetBagBmpBase.Height - 0) Then
                Me.Top = PetBagintDisplayHeight - PetBagBmpBase.Height - 0
            End If
            If (Me.Left > PetBagintDisplayWidth - PetBagBmpBase.Width - 0) Then
                Me.Left = PetBagintDisplayWidth - PetBagBmpBase.Width - 0
            End If
            If Me.Top < 0 Then
                Me.Top = 0
            End If
            If Me.Left < 0 Then
                Me.Left = 0
            End If
        End If

        ' Clearing the flag makes the next MouseDown take a fresh grab offset.
        PetBagflgMove = False
        PetBagintPointY = 0
        PetBagintPointX = 0

    End Sub
    ''' <summary>
    ''' Composes the whole panel off screen (background, bait meter, digit keys, clear and enter
    ''' keys, and the three main buttons), then copies it to the form in one draw. Callers only
    ''' change state and then call this.
    ''' </summary>
    Private Sub DrawLoopImage()
        Dim g As System.Drawing.Graphics 'かりキャンパス用の
        Dim bmpTmp As Drawing.Bitmap 'かりキャンパス

        bmpTmp = New Drawing.Bitmap(PetBagBmpBase.Width, PetBagBmpBase.Height) 'かりキャンパス用のビットマップ
        g = Drawing.Graphics.FromImage(bmpTmp) 'かりキャンパス用のGraphicsオブジェクト作成
        g.DrawImage(PetBagBmpBase, 0, 0)

        Dim rect As System.Drawing.Rectangle
        rect.X = 0
        rect.Y = 0
        rect.Width = bmpBaitBar(2).Width
        ' The fill grows from 54 px at no elapsed time to 137 px when elapsed time reaches the
        ' interval. Halfway gives 0.5 × 83 + 54 = 95.5, which is stored as a whole number of
        ' pixels.
        rect.Height = ((Form1.swcPetBag.ElapsedMilliseconds / Form1.tmrPetBag.Interval) * 83) + 54

        g.DrawImage(bmpBaitBar(1), 415, 100)
        ' The crop runs only when the height is positive and fits inside the fill bitmap, because
        ' Bitmap.Clone throws for a rectangle outside its source.
        If rect.Height > 0 And bmpBaitBar(2).Height >= rect.Height Then
            ' The cropped copy keeps the fill's top rows and is disposed right after drawing.
            Using bmpBar As Drawing.Bitmap = bmpBaitBar(2).Clone(rect, System.Drawing.Imaging.PixelFormat.DontCare)
                g.DrawImage(bmpBar, 415, 100)
            End Using
        End If

        'Button For Loop
        g.DrawImage(IIf(imgButton(0), bmpButton(0), bmpButtonOn(0)), 82, 241)
        g.DrawImage(IIf(imgButton(1), bmpButton(1), bmpButtonOn(1)), 82, 214)
        g.DrawImage(IIf(imgButton(2), bmpButton(2), bmpButtonOn(2)), 119, 214)
        g.DrawImage(IIf(imgButton(3), bmpButton(3), bmpButtonOn(3)), 154, 214)
        g.DrawImage(IIf(imgButton(4), bmpButton(4), bmpButtonOn(4)), 82, 187)
        g.DrawImage(IIf(imgButton(5), bmpButton(5), bmpButtonOn(5)), 119, 187)
        g.DrawImage(IIf(imgButton(6), bmpButton(6), bmpButtonOn(6)), 154, 187)
        g.DrawImage(IIf(imgButton(7), bmpButton(7), bmpButtonOn(7)), 82, 160)
        g.DrawImage(IIf(imgButton(8), bmpButton(8), bmpButtonOn(8)), 119, 160)
        g.DrawImage(IIf(imgButton(9), bmpButton(9), bmpButtonOn(9)), 154, 160)
        g.DrawImage(bmpButton(16), 188, 209)
        g.DrawImage(bmpButton(14), 188, 241)

        'Main Button 
        g.DrawImage(bmpMainButton(1), 310, 110)
        g.DrawImage(bmpMainButton(2), 310, 150)
        g.DrawImage(bmpMainButton(3), 310, 190)

        '//生成したデータを Form に転写します。
        Dim cg As Drawing.Graphics
        ' Drawn straight onto the form's surface. The Paint handler calls this method again, so
        ' the image comes back whenever Windows repaints.
        cg = Me.CreateGraphics
        cg.DrawImage(bmpTmp, 0, 0)
        cg.Dispose()

        bmpTmp.Dispose()

        g.Dispose()

    End Sub
    ''' <summary>
    ''' Central handler for a key number from the mouse or keyboard. 27 closes, 0–9 enter a digit
    ''' through InputNum, 14 commits the digits to Form1.intPetBag, and 16 clears them; everything
    ''' except close is ignored while a run is going.
    ''' </summary>
    Private Sub ButtonOn(ByVal intNum As Integer)
        '何か、処理してON処理いらないっちゃー

        '閉じる処理
        If intNum = 27 Then
            Form1.LabelPropertyList(Form1.mainDispMess, -1)
            Me.Close()
        End If

        If Form1.swcPetBag.IsRunning = True Then Exit Sub


        ' The hundreds place accepts only 0–3, and after a hundreds 3 only 0 is accepted, so the
        ' highest count that can be entered is 300.
        If intDigit = 3 And intNum >= 4 And intNum <= 9 Then Exit Sub
        If intInput(3) = 3 And intDigit <> 3 And intNum <> 0 And intNum < 10 Then Exit Sub

        If intNum < 10 Then
            Call InputNum(intNum)
        Else
            Select Case intNum
                Case 14
                    '決定ボタン
                    Dim tmp As Integer = 0
                    ' Rebuilds the count from the digit slots: 2, 5, 7 gives 200 + 50 + 7 = 257.
                    tmp += intInput(3) * 100
                    tmp += intInput(2) * 10
                    tmp += intInput(1) * 1
                    Form1.intPetBag = tmp
                    Form1.PlaySound(Form1.strSoundInputSubmit)
                    ' Shows the run length for the new count: 257 × 1000 × 180 = 46,260,000 ms.
                    Call PutDisp(Form1.intPetBag * 1000 * intOnesTime)
                    ' Entry restarts at the hundreds, and Start gets its hand cursor back.
                    intDigit = 3
                    flgStartButton = True
                Case 16
                    'クリアボタン
                    intInput(3) = 0
                    intInput(2) = 0
                    intInput(1) = 0
                    intDigit = 3
                    lblResult.Text = intInput(3).ToString & intInput(2).ToString & intInput(1).ToString & "個"

            End Select
            If intNum = 14 Or intNum = 16 Then
                ' Back at the hundreds place: only 0 to 3 look usable.
                For i As Integer = 1 To 9
                    imgButton(i) = (i <= 3)
                Next
                Call DrawLoopImage()
            End If
        End If
        ' Plays for every key that gets past the checks above, including the enter key after its
        ' own submit sound.
        Form1.PlaySound(Form1.strSoundInput)

    End Sub
    ''' <summary>
    ''' Applies the same rejections as ButtonOn and then returns; releasing a key changes no state
    ''' or image.
    ''' </summary>
    Private Sub ButtonOff(ByVal intNum As Object)
        '何か、処理してOFF処理いらないっちゃー
        If Form1.swcPetBag.IsRunning = True Then Exit Sub

        If intDigit = 3 And intNum >= 4 And intNum <= 9 Then Exit Sub
        If intInput(3) = 3 And intDigit <> 3 And intNum <> 0 Then Exit Sub
    End Sub
    ''' <summary>
    ''' While a run is going, refreshes the countdown labels and the meter on each tick. Otherwise
    ''' it blinks the digit slot the next key will fill.
    ''' </summary>
    Private Sub tmrDisp_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrDisp.Tick
        '入力待ちのとき点滅する処理
        If Form1.swcPetBag.IsRunning = True Then

            '開始している
            '残り時間を表示する
            Call PutDisp(CInt(Form1.tmrPetBag.Interval - Form1.swcPetBag.ElapsedMilliseconds))
            Call DrawLoopImage()

        Else
            '開始していない
            Dim strResult As String = ""
            ' flgLoop flips on each tick, so the current slot alternates between its digit and
            ' "_.". With intDigit = 2 and digits 2, 0, 0, the label reads 2_.0個 and then 200個.
            strResult = strResult & IIf(intDigit = 3 And flgLoop = True, "_.", intInput(3).ToString)
            strResult = strResult & IIf(intDigit = 2 And flgLoop = True, "_.", intInput(2).ToString)
            strResult = strResult & IIf(intDigit = 1 And flgLoop = True, "_.", intInput(1).ToString)
            strResult = strResult & "個"
            lblResult.Text = strResult

            flgLoop = Not (flgLoop)
        End If

    End Sub

    Private Sub PetBag_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Call DrawLoopImage()
    End Sub
    Private Sub btnStart_Click()
        ' A run in progress (also one found on reopening) keeps its timer and stopwatch.
        If Form1.swcPetBag.IsRunning Then Exit Sub
        ' A zero count is refused with a message, because it gives no run length.
        If Form1.intPetBag = 0 Then
            MsgBox("餌がセットされていませんよー")
            Exit Sub
        End If

        flgStartButton = False
        flgStopButton = True
        tmrDisp.Interval = 100
        tmrDisp.Start()

        ' Run length is the count × 180 s in milliseconds, so 10 units give 1,800,000. The
        ' stopwatch measures progress against this interval for the meter and the countdown.
        Form1.tmrPetBag.Interval = Form1.intPetBag * intOnesTime * 1000
        Form1.swcPetBag.Start()
        Form1.tmrPetBag.Start()

        Form1.PlaySound(Form1.strSoundPetBagStart)

    End Sub

    ''' <summary>
    ''' Stops the run and writes the units still left, rounded up, back to Form1.intPetBag.
    ''' </summary>
    Private Sub btnStop_Click()
        Dim nokoriTime As Integer = 0
        ' With no run in progress the timer interval is stale, and the entered count stays.
        If Form1.swcPetBag.IsRunning = False Then Exit Sub

        nokoriTime = CInt((Form1.tmrPetBag.Interval - Form1.swcPetBag.ElapsedMilliseconds) \ 10)
        ' Rounds remaining seconds up to whole units. 1440 s is exactly 8 units, while 1400 s
        ' gives 1400 \ 180 = 7, plus 1, for 8.
        If CInt(nokoriTime / 100) Mod intOnesTime = 0 Then
            Form1.intPetBag = (nokoriTime / 100) \ intOnesTime
        Else
            Form1.intPetBag = ((nokoriTime / 100) \ intOnesTime) + 1
        End If

        Form1.swcPetBag.Stop()
        Form1.tmrPetBag.Stop()
        ' Reset sets elapsed time to zero, so the meter falls back to its 54 px base and IsRunning
        ' checks elsewhere see no run.
        Form1.swcPetBag.Reset()

        flgStartButton = True
        flgStopButton = False

    End Sub
    ''' <summary>
    ''' Flips Form1's shared flag and swaps the third main button image and the label to match; the
    ''' caller does the redraw.
    ''' </summary>
    Private Sub btnShutdown_Click()
        Form1.flgPetBag = Not (Form1.flgPetBag)
        If Form1.flgPetBag Then
            bmpMainButton(3) = bmpPetBagShutdown(2)
            lblShutdown.Visible = True
        Else
            bmpMainButton(3) = bmpPetBagShutdown(1)
            lblShutdown.Visible = False
        End If


        Form1.PlaySound(Form1.strSoundFishingHook)

    End Sub
    ''' <summary>
    ''' Fills the count, end-time and remaining-time labels from a length in milliseconds. For
    ''' 1,400,000 ms during a run it shows a count of 8 (1400 s is 7 full units plus part of one),
    ''' an end time 23 min 20 s from now, and 00:23:20:00.
    ''' </summary>
    Private Sub PutDisp(ByVal intMillisecond As Integer)
        '時間表示------------------------------------
        Dim tmp_hour, tmp_minute, tmp_second As Integer
        Dim date_date As DateTime, date_hour As DateTime
        Dim intOnesNum As Integer

        ' During a run the count comes from the length itself; otherwise it is the stored count.
        If Form1.swcPetBag.IsRunning Then
            intOnesNum = intMillisecond \ 1000 \ intOnesTime
        Else
            intOnesNum = Form1.intPetBag
        End If

        ' \ binds tighter than Mod, so this tests whole seconds Mod 180, and a partial unit counts
        ' as one more.
        If intMillisecond \ 1000 Mod intOnesTime = 0 Or Form1.swcPetBag.IsRunning = False Then
            lblInputBait.Text = "釣りエサ個数：" & CInt(intOnesNum).ToString()
        Else
            lblInputBait.Text = "釣りエサ個数：" & CInt(intOnesNum + 1).ToString()
        End If

        '終了時刻-------------------------------------------------------------------------------------------------
        date_date = DateTime.Now
        ' The end time is now plus the length, shown as day of the month and hh:mm.
        date_hour = date_date.AddMilliseconds(intMillisecond)

        lblEndDate.Text = "終了予定時刻：  " & Format(date_hour.Day, "00") & " 日 " & Format(date_hour.Hour, "00") & ":" & Format(date_hour.Minute, "00")


        ' Splits the length into hours, minutes, seconds and hundredths. 3,725,430 ms gives 3725
        ' s, 62 min and 1 h, then 43 hundredths, 5 s and 2 min, shown as 01:02:05:43.
        tmp_second = intMillisecond \ 1000
        tmp_minute = tmp_second \ 60
        tmp_hour = tmp_minute \ 60

        intMillisecond = (intMillisecond - tmp_second * 1000) \ 10

        tmp_second = tmp_second - tmp_minute * 60
        tmp_minute = tmp_minute - tmp_hour * 60

        lblTime.Text = "終了残り時間：  " & Format(tmp_hour, "00") & ":" & Format(tmp_minute, "00") & _
            ":" & Format(tmp_second, "00") & ":" & Format(intMillisecond, "00")

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Form1.PCShutdown()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Form1.PCShutdown()

    End Sub

    Private Sub Button1_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs)

        PetInfo.Show()

    End Sub
End Class
