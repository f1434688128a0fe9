''' <summary>
''' Runs a borderless, drag-movable calculator window whose keys are PictureBoxes showing bitmaps,
''' driven by both mouse presses and keyboard keys. Every press ends in ButtonOn with a code from 0
''' to 16, and each release ends in ButtonOff with the same code. ButtonOn swaps in the pressed
''' image and routes digits to InputNum and operators to Calc. Those two methods share intInput,
''' intResult, intCalc and flgNum, so operators are applied left to right, one at a time, as each
''' next operator or the compute key arrives. The form paints its base bitmap itself, and after a
''' drag it keeps itself within the primary screen using that bitmap's size.
''' </summary>
Public Class SealCalc
    'ドラッグ座標・電卓座標
    Private CalcflgMove As Boolean
    ''' <summary>
    ''' Point inside the form where the drag began, used as the fixed grab offset while the mouse
    ''' moves.
    ''' </summary>
    Private CalcintPointX, CalcintPointY As Integer
    ''' <summary>
    ''' Base bitmap drawn as the window face; its width and height are also the size used to keep
    ''' the form on screen.
    ''' </summary>
    Private CalcBmpBase As Bitmap
    'ディプレイ座標
    Dim CalcintDisplayHeight = (Screen.PrimaryScreen.Bounds.Height)
    Dim CalcintDisplayWidth = (Screen.PrimaryScreen.Bounds.Width)

    'Button印刷用
    Dim intInput As Decimal = 0                    '入力数値
    ''' <summary>
    ''' Running total; it becomes the left operand of the next pending operator.
    ''' </summary>
    Dim intResult As Decimal = 0                   '結果数値
    ''' <summary>
    ''' Pending operator code: 0 none (first operand, or after compute), 1 add, 2 subtract, 3
    ''' multiply, 4 divide, as set by ButtonOn.
    ''' </summary>
    Dim intCalc As Decimal = 0                     '+,-,*,/,=を数値化したもの
    ''' <summary>
    ''' Set by InputNum and cleared by Calc, so Calc can tell whether a new operand was typed since
    ''' the last operator.
    ''' </summary>
    Dim flgNum As Boolean                          '数字か演算子かを判定するフラグ
    ''' <summary>
    ''' Indexes 0–16 follow the ButtonOn codes: 0–9 digits, 10–13 operators, 14 compute, 15 back, 16
    ''' clear.
    ''' </summary>
    Dim bmpButton(17) As System.Drawing.Bitmap     'それぞれの数字の画像データ
    Dim bmpButtonOn(17) As System.Drawing.Bitmap   '押されたときの数字画像データ
    Dim imgButton(17) As PictureBox                'それが埋められるPictureBoxの配列
#Region "---------------------------------------------------    InputNum"
    ''' <summary>
    ''' Appends one digit to the operand being typed and shows it; ButtonOn only passes values 0–9
    ''' here.
    ''' </summary>
    Private Sub InputNum(ByVal intIn As Decimal)
        'フォントの変更(計算結果が大きくなるので一旦デフォルトフォントに戻す)
        Me.lblResult.Font = New Font("MS UI Gothic", 11.25, FontStyle.Bold)
        '追加による入力数値計算
        intInput = (intInput * 10) + intIn
        '入力数値が12桁を超えたときは最大値の999999999999に設定
        If (intInput > 999999999999D) Then
            intInput = 999999999999D
        End If
        ' Right-aligns in 13 characters with thousands separators, e.g. 1234567 shows as "
        ' 1,234,567".
        Me.lblResult.Text = String.Format("{0,13:#,##0}", intInput)
        flgNum = True
    End Sub
#End Region

#Region "---------------------------------------------------    Calc"
    ''' <summary>
    ''' Applies the pending operator to the running total and the typed operand. Example: 2 + 3 * 4
    ''' = gives 5 when * is pressed and then 20 at =, because evaluation is strictly left to right.
    ''' </summary>
    Private Sub Calc()
        '入力された数字がある場合
        If flgNum Then
            Select Case intCalc
                '最初
                Case 0
                    ' With no pending operator, the typed number replaces the total, so a new
                    ' calculation after compute starts fresh instead of reusing the old result.
                    intResult = intInput
                '+とか
                Case 1
                    intResult = intResult + intInput
                Case 2
                    intResult = intResult - intInput
                Case 3
                    intResult = intResult * intInput
                Case 4
                    ' Decimal division keeps the fraction in intResult. Only the whole-number
                    ' display format hides it. Dividing by zero has no result and shows the error
                    ' below.
                    If intInput = 0 Then intResult = Decimal.MaxValue Else intResult = intResult / intInput
            End Select
            '入力数値は初期化
            intInput = 0
        End If
        '演算結果が15桁超えてたらエラー表示
        If (Math.Abs(intResult) > 999999999999999D) Then
            ' A smaller font lets the message fit the 158-pixel label. InputNum restores the bold
            ' font on the next digit. The result is cleared, so the next operation cannot overflow.
            Me.lblResult.Font = New Font("ＭＳ Ｐゴシック", 8.25, FontStyle.Regular)
            ' Decimal.MaxValue from a division by zero is far above the limit, so it also lands in
            ' this branch.
            Me.lblResult.Text = "エラー:計算結果が15桁以上"
            intResult = 0
        Else
            'ラベルに結果表示
            Me.lblResult.Text = String.Format("{0,13:#,##0}", intResult)
        End If
        '入力数字フラグ初期化
        flgNum = False

    End Sub
#End Region

#Region "---------------------------------------------------    Disposed"
'***************************************************************************************    Sub_SealCalc_Disposed
    '-------------------------------
    '  閉じる直前 
    '-------------------------------
    Private Sub SealCalc_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        'ラベルプロパティリスト に一文字消す
        Form1.LabelPropertyList(Form1.mainDispMess, -1)
    End Sub
#End Region

#Region "---------------------------------------------------    keyDown"
    '---------------------------------------
    '   キーにより計算機能呼び出し
    '--------------------------------------
    Private Sub SealCalc_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        '0～9
        If e.KeyCode >= Keys.NumPad0 And e.KeyCode <= Keys.NumPad9 Then ButtonOn(e.KeyCode - Keys.NumPad0)
        ' Subtracting NumPad0 or D0 gives the digit index 0–9.
        If e.KeyCode >= Keys.D0 And e.KeyCode <= Keys.D9 Then ButtonOn(e.KeyCode - Keys.D0)

        ' Keys are mapped to the same codes the on-screen buttons use, so keyboard and mouse share
        ' one path; only the numeric keypad gives divide.
        Select Case e.KeyCode
            Case Keys.Add : ButtonOn(10)    '+
            Case Keys.Subtract : ButtonOn(11)   '-
            Case Keys.Multiply : ButtonOn(12)   '*
            Case Keys.Divide : ButtonOn(13) 'Num/
            Case Keys.Return : ButtonOn(14)  '計算
            Case Keys.Back : ButtonOn(15)   'Back
            Case Keys.Delete : ButtonOn(16) 'Delete
            ' Escape closes the calculator with the same sound the power button uses.
            Case Keys.Escape
                Form1.PlaySound(Form1.strSoundWindowClose)
                Me.Close()
        End Select
    End Sub
#End Region

#Region "---------------------------------------------------    KeyUp"
    '-----------------------------------------
    '  キーをあげたときの動き 
    '-----------------------------------------

    Private Sub SealCalc_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        '0～9
        If e.KeyCode >= Keys.NumPad0 And e.KeyCode <= Keys.NumPad9 Then ButtonOff(e.KeyCode - Keys.NumPad0)
        ' Releasing a key restores the normal image for the same code ButtonOn used on the press;
        ' held keys auto-repeat KeyDown, entering the digit again each time.
        If e.KeyCode >= Keys.D0 And e.KeyCode <= Keys.D9 Then ButtonOff(e.KeyCode - Keys.D0)

        Select Case e.KeyCode
            Case Keys.Add : ButtonOff(10)   '+
            Case Keys.Subtract : ButtonOff(11)  '-
            Case Keys.Multiply : ButtonOff(12)  '*
            Case Keys.Divide : ButtonOff(13)  'num/
            Case Keys.Return : ButtonOff(14)  'Enter
            Case Keys.Back : ButtonOff(15)  'Back
            Case Keys.Delete : ButtonOff(16)    'Delete
            Case Keys.Escape    'ESC
                Form1.PlaySound(Form1.strSoundWindowClose)
                Me.Close()
        End Select

    End Sub

#End Region


#Region "--------------------------------------------------- SealCalc_Load"
    '***************************************************************************************   Sub_SealCalc_Load
    '-------------------------------
    '  電卓画面呼び出し 
    '-------------------------------
    Private Sub SealCalc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Kept hidden while images load and the border is removed, then shown at the end of this
        ' handler.
        Me.Visible = False
        'ボタンイメージの読み込み
        bmpButton(0) = Form1.hasImageResource("SealCalc_0").Obj
        bmpButton(1) = Form1.hasImageResource("SealCalc_1").Obj
        bmpButton(2) = Form1.hasImageResource("SealCalc_2").Obj
        bmpButton(3) = Form1.hasImageResource("SealCalc_3").Obj
        bmpButton(4) = Form1.hasImageResource("SealCalc_4").Obj
        bmpButton(5) = Form1.hasImageResource("SealCalc_5").Obj
        bmpButton(6) = Form1.hasImageResource("SealCalc_6").Obj
        bmpButton(7) = Form1.hasImageResource("SealCalc_7").Obj
        bmpButton(8) = Form1.hasImageResource("SealCalc_8").Obj
        bmpButton(9) = Form1.hasImageResource("SealCalc_9").Obj
        bmpButton(10) = Form1.hasImageResource("SealCalc_Plus").Obj
        bmpButton(11) = Form1.hasImageResource("SealCalc_Minus").Obj
        bmpButton(12) = Form1.hasImageResource("SealCalc_Kakeru").Obj
        bmpButton(13) = Form1.hasImageResource("SealCalc_Slash").Obj
        bmpButton(14) = Form1.hasImageResource("SealCalc_Keisan").Obj
        bmpButton(15) = Form1.hasImageResource("SealCalc_Back").Obj
        bmpButton(16) = Form1.hasImageResource("SealCalc_C").Obj
        '押されたときのボタンイメージの読み込み
        bmpButtonOn(0) = Form1.hasImageResource("SealCalc_0push").Obj
        bmpButtonOn(1) = Form1.hasImageResource("SealCalc_1push").Obj
        bmpButtonOn(2) = Form1.hasImageResource("SealCalc_2push").Obj
        bmpButtonOn(3) = Form1.hasImageResource("SealCalc_3push").Obj
        bmpButtonOn(4) = Form1.hasImageResource("SealCalc_4push").Obj
        bmpButtonOn(5) = Form1.hasImageResource("SealCalc_5push").Obj
        bmpButtonOn(6) = Form1.hasImageResource("SealCalc_6push").Obj
        bmpButtonOn(7) = Form1.hasImageResource("SealCalc_7push").Obj
        bmpButtonOn(8) = Form1.hasImageResource("SealCalc_8push").Obj
        bmpButtonOn(9) = Form1.hasImageResource("SealCalc_9push").Obj
        bmpButtonOn(10) = Form1.hasImageResource("SealCalc_Pluspush").Obj
        bmpButtonOn(11) = Form1.hasImageResource("SealCalc_Minuspush").Obj
        bmpButtonOn(12) = Form1.hasImageResource("SealCalc_Kakerupush").Obj
        bmpButtonOn(13) = Form1.hasImageResource("SealCalc_Slashpush").Obj
        bmpButtonOn(14) = Form1.hasImageResource("SealCalc_Keisanpush").Obj
        bmpButtonOn(15) = Form1.hasImageResource("SealCalc_Backpush").Obj
        bmpButtonOn(16) = Form1.hasImageResource("SealCalc_Cpush").Obj

        'PictureBoxの割り当て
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
        imgButton(10) = ButtonPlus
        imgButton(11) = ButtonMinus
        imgButton(12) = ButtonKakeru
        imgButton(13) = ButtonSlash
        imgButton(14) = ButtonKeisan
        imgButton(15) = ButtonBack
        imgButton(16) = ButtonC

        'ベース背景の設定
        CalcBmpBase = Form1.hasImageResource("SealCalc_base").Obj

        ' The power button is not part of the indexed set; its own MouseDown and MouseUp handlers
        ' swap its image.
        ButtonPower.Image = Form1.hasImageResource("SealCalc_Power").Obj
        Dim i As Integer
        ' Every indexed key starts showing its normal image.
        For i = 0 To 16
            'それぞれの数字の画像を埋める
            imgButton(i).Image = bmpButton(i)
        Next
        'ラベルの初期化
        Me.lblResult.Text = 0

        'ヘッダー消去 
        Me.ShowInTaskbar = False

        ' Without the window frame, the form is moved only by the drag handlers below.
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        ' Pixels in the form's back color become see-through, so only the drawn calculator shape
        ' shows.
        Me.TransparencyKey = Me.BackColor
        Me.Visible = True

        ' Draws the base at once, after the form becomes visible.
        Call DrawLoopImage()        '背景の描写

    End Sub
#End Region

    '-------------------------------------------------------------------------------------------
    '
    '　　　　　ドラッグして、電卓の入ったフォームを動かす
    '
    '-------------------------------------------------------------------------------------------

#Region "---------------------------------------------------    MouseDown"
    '***************************************************************************************    Sub_SealCalc_MouseDown
    '---------------------------
    ' おんマウスが下押されたとき 
    '---------------------------

    Private Sub SealCalc_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        ' 座標を指定
        If Not Me.CalcflgMove Then
            ' The grab point is recorded only on the first press of a drag, so a second button
            ' pressed mid-drag does not shift the offset.
            Me.CalcintPointX = e.X
            Me.CalcintPointY = e.Y
        End If
        Me.CalcflgMove = True
    End Sub
#End Region

#Region "---------------------------------------------------    MouseMove"

    '***************************************************************************************    Sub_SealCalc_MouseMove
    '---------------------------
    ' マウスが動いているとき 
    '---------------------------
    Private Sub SealCalc_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If Me.CalcflgMove Then
            ' e.X and e.Y are relative to the form, so the form moves by how far the cursor has
            ' left the grab point: grabbed at (40,20) and moved to (45,18), the form moves 5 right
            ' and 2 up.
            Me.Top = Me.Top + e.Y - Me.CalcintPointY
            Me.Left = Me.Left + e.X - Me.CalcintPointX
        End If
    End Sub

#End Region

#Region "---------------------------------------------------    Mouse_Up"
    '***************************************************************************************    Sub_MouseUp
    '---------------------------
    '   マウスを離した 
    '---------------------------
    Private Sub SealCalc_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        If Me.CalcflgMove Then
            ' Clamping happens only on release; while dragging, the form can go past the screen
            ' edge. With a 1080-pixel screen and a 300-pixel base, Top is limited to 780.
            If Me.Top > (CalcintDisplayHeight - CalcBmpBase.Height) - 0 Then
                Me.Top = (CalcintDisplayHeight - CalcBmpBase.Height) - 0
            End If
            If Me.Left > (CalcintDisplayWidth - CalcBmpBase.Width) - 0 Then
                Me.Left = (CalcintDisplayWidth - CalcBmpBase.Width) - 0
            End If
            ' The bottom and right checks run first, so if the base is larger than the screen, the
            ' top and left edges win and stay at 0.
            If Me.Top < 0 Then
                Me.Top = 0
            End If
            If Me.Left < 0 Then
                Me.Left = 0
            End If
        End If
        ' Clearing the flag stops MouseMove from moving the form until the next press.
        Me.CalcflgMove = False
        Me.CalcintPointY = 0
        Me.CalcintPointX = 0
    End Sub
#End Region


#Region "---------------------------------------------------    DrawLoopImage"
    '***************************************************************************************    Sub_DrawLoopImage
    '-----------------------------
    '  背景描写サブルーチン 
    '----------------------------
    Private Sub DrawLoopImage()
        ' Refresh repaints at once (the Paint handler draws the base), then the base is drawn
        ' again directly.
        Refresh()                                    'リフレッシュ
        ' A drawing made through CreateGraphics is not kept, which is why the Paint handler also
        ' draws the base.
        Dim g As Graphics = Me.CreateGraphics()
        g.DrawImage(CalcBmpBase, 0, 0)                   'background seted

        g.Dispose()
    End Sub

    Private Sub SealCalc_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' A repaint (the window uncovered or moved) would clear the base image, so it is drawn again.
        e.Graphics.DrawImage(CalcBmpBase, 0, 0)
    End Sub
#End Region

#Region "---------------------------------------------------    Power"
    Private Sub ButtonPower_Mousedown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonPower.MouseDown
        ' The pressed image stays in place because the release closes the form.
        ButtonPower.Image = Form1.hasImageResource("SealCalc_Powerpush").Obj
    End Sub

    ''' <summary>
    ''' Closing happens on release, not on press.
    ''' </summary>
    Private Sub ButtonPower_Mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonPower.MouseUp
        Form1.PlaySound(Form1.strSoundWindowClose)
        Me.Close()
    End Sub
#End Region

#Region "---------------------------------------------------    ButtonOutput"
    '数字ボタン
    Private Sub ButtonOn(ByVal intNum As Integer)
        ' The input sound plays for every code, including back and clear, whether it came from the
        ' mouse or a key.
        Form1.PlaySound(Form1.strSoundInput)
        ' The pressed image stays until ButtonOff for the same code runs on release.
        imgButton(intNum).Image = bmpButtonOn(intNum)
        Select Case intNum
            ' Case order matters: codes under 10 are digits, so "Is < 14" catches only the
            ' operators 10–13.
            Case Is < 10
                InputNum(intNum)   '数字が押された場合は追加入力
                '演算子ボタン
            Case Is < 14  'Plus-Minus-Kakeru-Slash
                ' Calc first settles the previous operator, and only then is the new one stored as
                ' pending.
                Calc()
                ' Converts button codes to operator codes: 10 gives 1 (add), 11 gives 2, 12 gives
                ' 3, 13 gives 4 (divide).
                intCalc = intNum - 9
                '計算ボタン
            Case 14  'Keisan
                Calc()
                ' After compute, no operator is pending, so the next typed number starts a new
                ' calculation in Calc.
                intCalc = 0
                '消す一桁ボタン
            Case 15  'Back 
                ' Drops the last typed digit, e.g. 1234 becomes 123; the running total is left as
                ' it is.
                intInput = Convert.ToInt64(intInput) \ 10
                Me.lblResult.Text = String.Format("{0,13:#,##0}", intInput)
                '消す全部ボタン
            Case 16    'C
                ' Clears the operand, the total and the pending operator, so the next number
                ' starts a new calculation.
                intInput = 0
                intResult = 0
                intCalc = 0
                Me.lblResult.Text = 0
        End Select
    End Sub


    ''' <summary>
    ''' Restores the normal image for a code, called on mouse release or key release.
    ''' </summary>
    Private Sub ButtonOff(ByVal intNum As Object)
        imgButton(CInt(intNum)).Image = bmpButton(CInt(intNum))
    End Sub

    ''' <summary>
    ''' Each key PictureBox has a MouseDown and MouseUp pair that passes its fixed code, so pressed
    ''' images show only while the button is held.
    ''' </summary>
    Private Sub Button0_Mousedown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button0.MouseDown
        Call ButtonOn(0)
    End Sub
    Private Sub Button0_Mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button0.MouseUp
        Call ButtonOff(0)
    End Sub

    Private Sub Button1_Mousedown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button1.MouseDown
        Call ButtonOn(1)
    End Sub
    Private Sub Button1_Mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button1.MouseUp
        Call ButtonOff(1)
    End Sub

    Private Sub Button2_Mousedown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button2.MouseDown
        Call ButtonOn(2)
    End Sub
    Private Sub Button2_Mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button2.MouseUp
        Call ButtonOff(2)
    End Sub

    Private Sub Button3_Mousedown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button3.MouseDown
        Call ButtonOn(3)
    End Sub
    Private Sub Button3_Mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button3.MouseUp
        Call ButtonOff(3)
    End Sub

    Private Sub Button4_Mousedown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button4.MouseDown
        Call ButtonOn(4)
    End Sub
    Private Sub Button4_Mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button4.MouseUp
        Call ButtonOff(4)
    End Sub

    Private Sub Button5_Mousedown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button5.MouseDown
        Call ButtonOn(5)
    End Sub
    Private Sub Button5_Mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button5.MouseUp
        Call ButtonOff(5)
    End Sub

    Private Sub Button6_Mousedown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button6.MouseDown
        Call ButtonOn(6)
    End Sub
    Private Sub Button6_Mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button6.MouseUp
        Call ButtonOff(6)
    End Sub

    Private Sub Button7_Mousedown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button7.MouseDown
        Call ButtonOn(7)
    End Sub
    Private Sub Button7_Mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button7.MouseUp
        Call ButtonOff(7)
    End Sub

    Private Sub Button8_Mousedown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button8.MouseDown
        Call ButtonOn(8)
    End Sub
    Private Sub Button8_Mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button8.MouseUp
        Call ButtonOff(8)
    End Sub

    Private Sub Button9_Mousedown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button9.MouseDown
        Call ButtonOn(9)
    End Sub
    Private Sub Button9_Mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button9.MouseUp
        Call ButtonOff(9)
    End Sub

    ''' <summary>
    ''' Codes 10–13 are operators; ButtonOn turns them into pending-operator codes 1–4.
    ''' </summary>
    Private Sub ButtonPlus_Mousedown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonPlus.MouseDown
        Call ButtonOn(10)
    End Sub
    Private Sub ButtonPlus_Mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonPlus.MouseUp
        Call ButtonOff(10)
    End Sub

    Private Sub ButtonMinus_Mousedown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonMinus.MouseDown
        Call ButtonOn(11)
    End Sub
    Private Sub ButtonMinus_Mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonMinus.MouseUp
        Call ButtonOff(11)
    End Sub

    Private Sub ButtonKakeru_Mousedown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonKakeru.MouseDown
        Call ButtonOn(12)
    End Sub
    Private Sub ButtonKakeru_Mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonKakeru.MouseUp
        Call ButtonOff(12)
    End Sub

    Private Sub ButtonSlash_Mousedown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonSlash.MouseDown
        Call ButtonOn(13)
    End Sub
    Private Sub ButtonSlash_Mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonSlash.MouseUp
        Call ButtonOff(13)
    End Sub

    ''' <summary>
    ''' Code 14 evaluates the pending operator and leaves none pending.
    ''' </summary>
    Private Sub ButtonKeisan_Mousedown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonKeisan.MouseDown
        Call ButtonOn(14)
    End Sub
    Private Sub ButtonKeisan_Mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonKeisan.MouseUp
        Call ButtonOff(14)
    End Sub

    ''' <summary>
    ''' Code 15 removes one digit from the typed operand only.
    ''' </summary>
    Private Sub ButtonBack_Mousedown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonBack.MouseDown
        Call ButtonOn(15)
    End Sub
    Private Sub ButtonBack_Mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonBack.MouseUp
        Call ButtonOff(15)
    End Sub

    ''' <summary>
    ''' Code 16 resets all calculation state and shows 0.
    ''' </summary>
    Private Sub ButtonC_Mousedown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonC.MouseDown
        Call ButtonOn(16)
    End Sub
    Private Sub ButtonC_Mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonC.MouseUp
        Call ButtonOff(16)
    End Sub


    Private Sub ButtonPower_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPower.Click

    End Sub
#End Region

End Class
