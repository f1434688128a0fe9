''' <summary>
''' Borderless, see-through launcher window that shows a bitmap face with image buttons, each
''' opening a tool, a web page or a setting of the main form Form1. Load takes every button image,
''' the saved position, the opacity and the topmost state from Form1. MouseUp and Disposed write the
''' position back, so the window reopens where it was left. Ordinary buttons show a pressed image
''' while held, and on click play Form1's input sound and call a Form1 handler. The auto and
''' 8-minute buttons instead mirror Form1 menu check states, and KeyDown maps Ctrl shortcuts onto
''' the same click handlers.
''' </summary>
Public Class bmenu
    ' ボタンメニューに変更する。
    Dim bmenuBmpBase As Bitmap
    ' メンバに使用する。
    ' ＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝
    '  Move Form
    ' ＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝
    Dim bmenuflgMove As Boolean
    ' マウスを押された時、フラグ用にグローバル領域変数を定義する。
    Dim bmenuintPointX As Integer
    ''' <summary>
    ''' Client-area point where a drag began. MouseDown takes it, MouseMove measures the pointer's
    ''' offset from it, and MouseUp resets it to zero.
    ''' </summary>
    Dim bmenuintPointY As Integer
    ' マウスを押された時、座標位置用にグローバル領域変数を定義する。

    Dim bmenuintDisplayHeight = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height
    ''' <summary>
    ''' Primary-screen size is read once, when the form is constructed, and is not refreshed later.
    ''' MouseUp uses it to pull the window back inside the screen.
    ''' </summary>
    Dim bmenuintDisplayWidth = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width
    ' Ｚオーダー現在のディスプレイの大きさを返す為、メンバに用意した。

    Private Sub bmenu_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Raised before anything else so Form1 sees the button menu as open. bmenu_Disposed clears
        ' it again.
        Form1.flgBmenu = True         'ボタンメニューが起動している
        ' Kept hidden while images and window style are being set. It is shown again only after
        ' the transparency key is in place.
        Me.Visible = False            '隠し状態へ
        Me.ShowInTaskbar = False       'タスクバーで非表示にする
        ' These two set the toggle buttons' images from Form1's menu check states rather than from
        ' a fixed image, so the buttons open showing the current on/off state.
        BmenuPetAutoCheck()              'ペットのオートモード判定と画像変換
        BmenuPet8minCheck()　　　　　'ペットの8分周期タイマー判定と画像変換
        ' Base face picture. It must be set here before the first Paint and before any MouseUp,
        ' because both read its Width and Height.
        bmenuBmpBase = Form1.hasImageResource!bmnu_base.Obj '画像をbmp化
        BmenuSealClockLink.BackgroundImage = Form1.hasImageResource!bmnu_SealClock.Obj
        BmenuClose.BackgroundImage = Form1.hasImageResource!bmnu_close.Obj
        BmenuSkinBBS.BackgroundImage = Form1.hasImageResource!bmnu_SkinBBS.Obj
        BmenuSRSS.BackgroundImage = Form1.hasImageResource!bmnu_SRSS.Obj
        BmenuSeagle.BackgroundImage = Form1.hasImageResource!bmnu_Seagle.Obj
        BmenuSound.BackgroundImage = Form1.hasImageResource!bmnu_sound.Obj
        BmenuHelp.BackgroundImage = Form1.hasImageResource!bmnu_help.Obj
        BmenuPetFreetimer.BackgroundImage = Form1.hasImageResource!bmnu_freetimer.Obj
        BmenuPetbag.BackgroundImage = Form1.hasImageResource!bmnu_petbag.Obj
        BmenuFishing.BackgroundImage = Form1.hasImageResource!bmnu_fishtimer.Obj
        BmenuSealCalc.BackgroundImage = Form1.hasImageResource!bmnu_calc.Obj
        BmenuImadoko.BackgroundImage = Form1.hasImageResource!bmnu_imadoko.Obj
        BmenuExp.BackgroundImage = Form1.hasImageResource!bmnu_exep.Obj
        BmenuPetDB.BackgroundImage = Form1.hasImageResource!bmnu_petdb.Obj
        BmenuItemDB.BackgroundImage = Form1.hasImageResource!bmnu_itemdb.Obj
        BmenuNextpage.BackgroundImage = Form1.hasImageResource!bmnu_nextpage.Obj
        ' フォーム枠を非表示にする
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        ' 透過 背景色を透過色としている
        Me.TransparencyKey = BackColor
        Me.Visible = True
        ' Follows Form1's always-on-top setting as it is at load time; this form does not copy
        ' later changes to it.
        If Form1.TopMost Then
            Me.TopMost = True
        Else
            Me.TopMost = False
        End If
        ' Restores the last position saved by MouseUp or Disposed, and the opacity held in
        ' Form1.sukesuke.
        Me.Left = Form1.intbmenuX
        Me.Top = Form1.intbmenuY
        Me.Opacity = Form1.sukesuke
    End Sub

    ''' <summary>
    ''' Hands state back to Form1 when the window goes away. It calls LabelPropertyList with
    ''' mainDispMess and -1, clears the open flag and unchecks mnuBmenu. It also saves the final
    ''' position so the next Load restores it.
    ''' </summary>
    Private Sub bmenu_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Form1.LabelPropertyList(Form1.mainDispMess, -1)
        Form1.flgBmenu = False
        Form1.mnuBmenu.Checked = False
        Form1.intbmenuX = Me.Left
        Form1.intbmenuY = Me.Top
    End Sub

#Region "─ ボタンメニューショートカット ──────────────────────────"
    ''' <summary>
    ''' Shortcuts call the click handlers directly, passing the KeyEventArgs as the EventArgs, so a
    ''' key press behaves like a click, sound included. Ctrl+Alt+S is tested first and on its own.
    ''' The Ctrl+Shift set is then checked whatever Alt is, and plain Ctrl keys are taken only with
    ''' neither Shift nor Alt. Ctrl+Alt+S therefore opens only the sound dialog, while
    ''' Ctrl+Shift+Alt+S runs both the sound handler and the Imadoko handler.
    ''' </summary>
    Private Sub bmenu_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        'ボタンメニューのショートカット設定
        If (e.Control AndAlso e.Alt AndAlso e.KeyCode = Keys.S) Then
            'Ctrl+Alt+Sで効果音変更
            BmenuSound_Click(sender, e)
        End If
        '============================================================================Ctrl
        If (e.Control) Then
            '============================================================================Ctrl+Shift
            If (e.Shift) Then
                ' Alt is not checked in this block, so these keys also fire with Alt held.
                If (e.KeyCode = Keys.F) Then
                    'Ctrl+Shift+Fで釣りキチタイマー起動
                    BmenuFishing_Click(sender, e)

                ElseIf (e.KeyCode = Keys.S) Then
                    'Ctrl+Shift+Sでいまどこ起動
                    BmenuImadoko_Click(sender, e)

                ElseIf (e.KeyCode = Keys.C) Then
                    'Ctrl+Shift+Cで簡易電卓起動
                    BmenuSealCalc_Click(sender, e)

                ElseIf (e.KeyCode = Keys.O) Then
                    'Ctrl+Shift+Oでペットお弁当かばん計算起動
                    BmenuPetbag_Click(sender, e)

                ElseIf (e.KeyCode = Keys.Z) Then
                    'Ctrl+Shift+Zで経験値計算機起動
                    BmenuExp_Click(sender, e)
                End If
            End If
            '============================================================================Ctrl+
            If (Not e.Shift AndAlso Not e.Alt) Then
                ' S here is plain Ctrl+S (auto mode), distinct from Ctrl+Shift+S above and
                ' Ctrl+Alt+S at the top.
                If (e.KeyCode = Keys.B) Then
                    'Ctrl+Bでボタンメニューをとじる
                    BmenuClose_Click(sender, e)

                ElseIf (e.KeyCode = Keys.I) Then
                    'Ctrl+Iでアイテムデータベース起動
                    BmenuItemDB_Click(sender, e)

                ElseIf (e.KeyCode = Keys.P) Then
                    'Ctrl+Pでペットデータベース起動
                    BmenuPetDB_Click(sender, e)

                ElseIf (e.KeyCode = Keys.F) Then
                    'Ctrl+Fでフリータイマーモード
                    BmenuPetFreetimer_Click(sender, e)

                ElseIf (e.KeyCode = Keys.H) Then
                    'Ctrl+Hでヘルプ（対応作業中）
                    BmenuHelp_Click(sender, e)

                ElseIf (e.KeyCode = Keys.S) Then
                    'Ctrl+Sでオートモード
                    BmenuPetAuto_Click(sender, e)

                ElseIf (e.KeyCode = Keys.D) Then
                    'Ctrl+Dで8分周期タイマー
                    BmenuPet8min_Click(sender, e)

                End If
            End If
        End If
    End Sub
#End Region

#Region "─ ボタンメニュー起動時  ──────────────────────────"
    ''' <summary>
    ''' Draws the base bitmap into a buffer of the same size, then copies the buffer onto the form
    ''' through CreateGraphics rather than e.Graphics. The buffer, its Graphics and the form
    ''' Graphics are all created and disposed again on every paint.
    ''' </summary>
    Private Sub bmenu_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        '当たり判定を行うための非表示画面。
        Dim bmenuBuffer As New Bitmap(bmenuBmpBase.Width, bmenuBmpBase.Height)
        Dim bmenuBufferGraphics As Graphics
        bmenuBufferGraphics = Graphics.FromImage(bmenuBuffer)  'イメージをグラフィック化
        bmenuBufferGraphics.DrawImage(bmenuBmpBase, 0, 0)　　　'指定位置にイメージを描画

        Dim bmenuGraph As Graphics
        bmenuGraph = Me.CreateGraphics()        'メインフォームをグラフィック化
        bmenuGraph.DrawImage(bmenuBuffer, 0, 0) '指定位置にイメージを描画

        ' The form Graphics is released first, then the buffer's Graphics, before the bitmap it
        ' draws on.
        bmenuGraph.Dispose()        'イメージの解放
        bmenuBufferGraphics.Dispose()
        bmenuBuffer.Dispose()
    End Sub

#End Region

#Region "─ フォームドラッグ  ──────────────────────────"
    ''' <summary>
    ''' The grip point is recorded only when no drag is active, so a repeat MouseDown during a drag
    ''' keeps the first point.
    ''' </summary>
    Private Sub bmenu_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        ' フォームのドラッグ'
        If Not bmenuflgMove Then
            bmenuintPointX = e.X
            bmenuintPointY = e.Y
        End If
        bmenuflgMove = True
    End Sub

    Private Sub bmenu_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        ' フォームのドラッグ
        If bmenuflgMove Then
            ' Moves the form by the pointer's offset from the grip point, so the pointer stays on
            ' the same spot of the window. Example: with a grip at (10,5), a move reported at
            ' (14,7) gives Left +4 and Top +2. After that move the pointer is again at (10,5) in
            ' client coordinates.
            Me.Top = Me.Top + e.Y - bmenuintPointY
            Me.Left = Me.Left + e.X - bmenuintPointX
        End If

    End Sub

    ''' <summary>
    ''' On release the form is pulled back inside the primary screen, measured with the base
    ''' bitmap's size, not the form's. Example: a screen 1920 wide and a bitmap 300 wide give a
    ''' largest Left of 1620, so 1700 becomes 1620 and -20 becomes 0. The far-edge checks run before
    ''' the zero checks, so a bitmap larger than the screen ends at 0.
    ''' </summary>
    Private Sub bmenu_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        'フォームのドラッグ終了'
        If bmenuflgMove Then
            If Me.Top > bmenuintDisplayHeight - bmenuBmpBase.Height - 0 Then
                Me.Top = bmenuintDisplayHeight - bmenuBmpBase.Height - 0
            End If
            If Me.Left > bmenuintDisplayWidth - bmenuBmpBase.Width - 0 Then
                Me.Left = bmenuintDisplayWidth - bmenuBmpBase.Width - 0
            End If
            If Me.Top < 0 Then Me.Top = 0
            If Me.Left < 0 Then Me.Left = 0
        End If
        ' The drag state is cleared and the position saved on any release over the form, even when
        ' no drag was active.
        bmenuflgMove = False
        bmenuintPointY = 0
        bmenuintPointX = 0
        'フォームの座標、次回起動時の為に保持。
        Form1.intbmenuX = Me.Left
        Form1.intbmenuY = Me.Top
    End Sub
#End Region

#Region "─ 各ボタン処理  ──────────────────────────"
    ''' <summary>
    ''' Link buttons play the input sound and hand an address to the desktop's default opener.
    ''' </summary>
    Private Sub BmenuSealClockLink_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BmenuSealClockLink.Click
        Form1.PlaySound(Form1.strSoundInput)
        ' Mono's Process.Start does not hand a URL to the desktop, so the desktop's opener is started
        ' with it.
        System.Diagnostics.Process.Start("xdg-open", "http://storage.sitehost.example/soft/sealclock.html")
    End Sub
    ''' <summary>
    ''' The pressed image shows only while the mouse button is held, and MouseUp puts the normal one
    ''' back. The other image buttons below that have MouseDown and MouseUp handlers follow the same
    ''' pattern.
    ''' </summary>
    Private Sub BmenuSealClockLink_Mousedown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BmenuSealClockLink.MouseDown
        BmenuSealClockLink.BackgroundImage = Form1.hasImageResource!bmnu_SealClock_push.Obj
    End Sub
    Private Sub BmenuSealClockLink_Mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BmenuSealClockLink.MouseUp
        BmenuSealClockLink.BackgroundImage = Form1.hasImageResource!bmnu_SealClock.Obj
    End Sub

    ''' <summary>
    ''' Also reached through Ctrl+B in KeyDown.
    ''' </summary>
    Private Sub BmenuClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BmenuClose.Click
        Form1.PlaySound(Form1.strSoundWindowClose)
        Me.Close()
    End Sub
    Private Sub BmenuClose_Mousedown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BmenuClose.MouseDown
        BmenuClose.BackgroundImage = Form1.hasImageResource!bmnu_close_push.Obj
    End Sub
    Private Sub BmenuClose_Mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BmenuClose.MouseUp
        BmenuClose.BackgroundImage = Form1.hasImageResource!bmnu_close.Obj
    End Sub

    Private Sub BmenuSRSS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BmenuSRSS.Click
        Form1.PlaySound(Form1.strSoundInput)
        System.Diagnostics.Process.Start("xdg-open", "http://webap.sitehost.example/srss/")
    End Sub
    Private Sub BmenuSRSS_Mousedown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BmenuSRSS.MouseDown
        BmenuSRSS.BackgroundImage = Form1.hasImageResource!bmnu_SRSS_push.Obj
    End Sub
    Private Sub BmenuSRSS_Mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BmenuSRSS.MouseUp
        BmenuSRSS.BackgroundImage = Form1.hasImageResource!bmnu_SRSS.Obj
    End Sub

    Private Sub BmenuSeagle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BmenuSeagle.Click
        Form1.PlaySound(Form1.strSoundInput)
        System.Diagnostics.Process.Start("xdg-open", "http://webap.sitehost.example/seagle/search/")
    End Sub
    Private Sub BmenuSeagle_Mousedown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BmenuSeagle.MouseDown
        BmenuSeagle.BackgroundImage = Form1.hasImageResource!bmnu_Seagle_push.Obj
    End Sub
    Private Sub BmenuSeagle_Mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BmenuSeagle.MouseUp
        BmenuSeagle.BackgroundImage = Form1.hasImageResource!bmnu_Seagle.Obj
    End Sub

    Private Sub BmenuSkinBBS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BmenuSkinBBS.Click
        Form1.PlaySound(Form1.strSoundInput)
        System.Diagnostics.Process.Start("xdg-open", "http://storage.sitehost.example/sealclock/skinup/")
    End Sub
    Private Sub BmenuSkinBBS_Mousedown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BmenuSkinBBS.MouseDown
        BmenuSkinBBS.BackgroundImage = Form1.hasImageResource!bmnu_SkinBBS_push.Obj
    End Sub
    Private Sub BmenuSkinBBS_Mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BmenuSkinBBS.MouseUp
        BmenuSkinBBS.BackgroundImage = Form1.hasImageResource!bmnu_SkinBBS.Obj
    End Sub

    ''' <summary>
    ''' Shows the SoundChange form. Ctrl+Alt+S also reaches it.
    ''' </summary>
    Private Sub BmenuSound_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BmenuSound.Click
        Form1.PlaySound(Form1.strSoundInput)
        SoundChange.Show()
    End Sub
    Private Sub BmenuSound_Mousedown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BmenuSound.MouseDown
        BmenuSound.BackgroundImage = Form1.hasImageResource!bmnu_sound_push.Obj
    End Sub
    Private Sub BmenuSound_Mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BmenuSound.MouseUp
        BmenuSound.BackgroundImage = Form1.hasImageResource!bmnu_sound.Obj
    End Sub

    ''' <summary>
    ''' Unlike the other buttons, Form1's handler runs here before the sound is played.
    ''' </summary>
    Private Sub BmenuHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BmenuHelp.Click
        Form1.mnuHelp_Click(sender, e)
        Form1.PlaySound(Form1.strSoundInput)
    End Sub
    Private Sub BmenuHelp_Mousedown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BmenuHelp.MouseDown
        BmenuHelp.BackgroundImage = Form1.hasImageResource!bmnu_help_push.Obj
    End Sub
    Private Sub BmenuHelp_Mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BmenuHelp.MouseUp
        BmenuHelp.BackgroundImage = Form1.hasImageResource!bmnu_help.Obj
    End Sub

    ''' <summary>
    ''' This toggle button has no pressed-image handlers. After Form1's auto-mode handler runs,
    ''' BmenuPetAutoCheck redraws the button from mnuAutoMode.Checked.
    ''' </summary>
    Private Sub BmenuPetAuto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BmenuPetAuto.Click
        Form1.mnuAutoMode_Click(sender, e)
        BmenuPetAutoCheck()
        Form1.PlaySound(Form1.strSoundInput)
    End Sub
    ''' <summary>
    ''' Public, so it can be called from outside the form to resync the image with mnuAutoMode. The
    ''' pushed image means checked, the plain one unchecked.
    ''' </summary>
    Public Sub BmenuPetAutoCheck()
        If Form1.mnuAutoMode.Checked = True Then
            BmenuPetAuto.BackgroundImage = Form1.hasImageResource!bmnu_autotimer_push.Obj
        Else
            BmenuPetAuto.BackgroundImage = Form1.hasImageResource!bmnu_autotimer.Obj
        End If
    End Sub

    Private Sub BmenuPet8min_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BmenuPet8min.Click
        Form1.mnuTmrPet8_Click(sender, e)
        Form1.PlaySound(Form1.strSoundInput)
        BmenuPet8minCheck()
    End Sub
    ''' <summary>
    ''' Same rule as BmenuPetAutoCheck, keyed on mnuTmrPet8.Checked.
    ''' </summary>
    Public Sub BmenuPet8minCheck()
        If Form1.mnuTmrPet8.Checked = True Then
            BmenuPet8min.BackgroundImage = Form1.hasImageResource!bmnu_8mintimer_push.Obj
        Else
            BmenuPet8min.BackgroundImage = Form1.hasImageResource!bmnu_8mintimer.Obj
        End If
    End Sub

    ''' <summary>
    ''' Sets the pressed image before calling Form1's free-timer handler. Afterwards it refreshes
    ''' the 8-minute button from mnuTmrPet8, so that button shows any change the call made.
    ''' </summary>
    Private Sub BmenuPetFreetimer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BmenuPetFreetimer.Click
        BmenuPetFreetimer.BackgroundImage = Form1.hasImageResource!bmnu_freetimer_push.Obj
        Form1.mnuTimerNini_Click(sender, e)
        BmenuPet8minCheck()
        Form1.PlaySound(Form1.strSoundInput)
    End Sub
   
    ''' <summary>
    ''' The tool buttons from here on open Form1 features by calling its menu handlers first and
    ''' playing the input sound after.
    ''' </summary>
    Private Sub BmenuPetbag_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BmenuPetbag.Click
        Form1.mnuPetBentoCalc_Click(sender, e)
        Form1.PlaySound(Form1.strSoundInput)
    End Sub
    Private Sub BmenuPetbag_Mousedown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BmenuPetbag.MouseDown
        BmenuPetbag.BackgroundImage = Form1.hasImageResource!bmnu_petbag_push.Obj
    End Sub
    Private Sub BmenuPetbag_Mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BmenuPetbag.MouseUp
        BmenuPetbag.BackgroundImage = Form1.hasImageResource!bmnu_petbag.Obj
    End Sub

    ''' <summary>
    ''' Ctrl+Shift+F in KeyDown reaches this handler.
    ''' </summary>
    Private Sub BmenuFishing_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BmenuFishing.Click
        Form1.mnuFish_Click(sender, e)
        Form1.PlaySound(Form1.strSoundInput)
    End Sub
    Private Sub BmenuFishing_Mousedown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BmenuFishing.MouseDown
        BmenuFishing.BackgroundImage = Form1.hasImageResource!bmnu_fishtimer_push.Obj
    End Sub
    Private Sub BmenuFishing_Mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BmenuFishing.MouseUp
        BmenuFishing.BackgroundImage = Form1.hasImageResource!bmnu_fishtimer.Obj
    End Sub

    Private Sub BmenuSealCalc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BmenuSealCalc.Click
        Form1.mnuSealCalc_Click(sender, e)
        Form1.PlaySound(Form1.strSoundInput)
    End Sub
    Private Sub BmenuSealCalc_Mousedown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BmenuSealCalc.MouseDown
        BmenuSealCalc.BackgroundImage = Form1.hasImageResource!bmnu_calc_push.Obj
    End Sub
    Private Sub BmenuSealCalc_Mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BmenuSealCalc.MouseUp
        BmenuSealCalc.BackgroundImage = Form1.hasImageResource!bmnu_calc.Obj
    End Sub

    Private Sub BmenuImadoko_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BmenuImadoko.Click
        Form1.mnuImadoko_Click(sender, e)
        Form1.PlaySound(Form1.strSoundInput)
    End Sub
    Private Sub BmenuImadoko_Mousedown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BmenuImadoko.MouseDown
        BmenuImadoko.BackgroundImage = Form1.hasImageResource!bmnu_imadoko_push.Obj
    End Sub
    Private Sub BmenuImadoko_Mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BmenuImadoko.MouseUp
        BmenuImadoko.BackgroundImage = Form1.hasImageResource!bmnu_imadoko.Obj
    End Sub

    ''' <summary>
    ''' Ctrl+Shift+Z in KeyDown reaches this handler.
    ''' </summary>
    Private Sub BmenuExp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BmenuExp.Click
        Form1.mnuPenaCalc_Click(sender, e)
        Form1.PlaySound(Form1.strSoundInput)
    End Sub
    Private Sub BmenuExp_Mousedown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BmenuExp.MouseDown
        BmenuExp.BackgroundImage = Form1.hasImageResource!bmnu_exep_push.Obj
    End Sub
    Private Sub BmenuExp_Mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BmenuExp.MouseUp
        BmenuExp.BackgroundImage = Form1.hasImageResource!bmnu_exep.Obj
    End Sub

    Private Sub BmenuPetDB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BmenuPetDB.Click
        Form1.mnuPetDB_Click(sender, e)
        Form1.PlaySound(Form1.strSoundInput)
    End Sub
    Private Sub BmenuPetDB_Mousedown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BmenuPetDB.MouseDown
        BmenuPetDB.BackgroundImage = Form1.hasImageResource!bmnu_petdb_push.Obj
    End Sub
    Private Sub BmenuPetDB_Mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BmenuPetDB.MouseUp
        BmenuPetDB.BackgroundImage = Form1.hasImageResource!bmnu_petdb.Obj
    End Sub

    Private Sub BmenuItemDB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BmenuItemDB.Click
        Form1.mnuItemDB_Click(sender, e)
        Form1.PlaySound(Form1.strSoundInput)
    End Sub
    Private Sub BmenuItemDB_Mousedown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BmenuItemDB.MouseDown
        BmenuItemDB.BackgroundImage = Form1.hasImageResource!bmnu_itemdb_push.Obj
    End Sub
    Private Sub BmenuItemDB_Mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BmenuItemDB.MouseUp
        BmenuItemDB.BackgroundImage = Form1.hasImageResource!bmnu_itemdb.Obj
    End Sub

    ''' <summary>
    ''' Only plays the input sound; this handler changes nothing else.
    ''' </summary>
    Private Sub BmenuNextpage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BmenuNextpage.Click
        Form1.PlaySound(Form1.strSoundInput)
    End Sub
    Private Sub BmenuNextpage_Mousedown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BmenuNextpage.MouseDown
        BmenuNextpage.BackgroundImage = Form1.hasImageResource!bmnu_nextpage_push.Obj
    End Sub
    Private Sub BmenuNextpage_Mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BmenuNextpage.MouseUp
        BmenuNextpage.BackgroundImage = Form1.hasImageResource!bmnu_nextpage.Obj
    End Sub

    ''' <summary>
    ''' Delegates to Form1's end handler and, unlike the other buttons, plays no sound.
    ''' </summary>
    Private Sub BmenuMnuEnd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BmenuMnuEnd.Click
        Form1.mnuEnd_Click(sender, e)
    End Sub
#End Region

End Class
