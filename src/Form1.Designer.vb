<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.mnuPopup = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuBmenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSkin = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSkinCheck = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSkin01 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSkin02 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSkin03 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSkin04 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSkin05 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSkin06 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSkin07 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSkin08 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSkin09 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSkin10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTokeikinou = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPettmrmode = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPetoff = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAutoMode = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTmrPet8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTimerNini = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTmrPetChange = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTmrPetPiyo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTmrPetSuzaku = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPetBentoCalc = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFish = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAlarm = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTimerAlarm = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTimerAlarmSet = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTimerAlarmEveryday = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTimeSignal = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBenri = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGetNTP = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSealCalc = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuImadoko = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLaunch = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPenaCalc = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPetDB = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuItemDB = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuVisible = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStpwOff = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDateshow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOverTop = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMini = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMainOff = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuObake = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOption = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSoundChange = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNtpServer = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEnd = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.tmrPet = New System.Windows.Forms.Timer(Me.components)
        Me.tmrStopwatch = New System.Windows.Forms.Timer(Me.components)
        Me.tmrClock = New System.Windows.Forms.Timer(Me.components)
        Me.timeDisp = New System.Windows.Forms.Label()
        Me.timeDispSTW = New System.Windows.Forms.Label()
        Me.mainDispMess = New System.Windows.Forms.Label()
        Me.DateDisp = New System.Windows.Forms.Label()
        Me.tmrFishing = New System.Windows.Forms.Timer(Me.components)
        Me.tmrPetBag = New System.Windows.Forms.Timer(Me.components)
        Me.mnuPopup.SuspendLayout()
        Me.SuspendLayout()
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenuStrip = Me.mnuPopup
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "SealClock"
        Me.NotifyIcon1.Visible = True
        '
        'mnuPopup
        '
        Me.mnuPopup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAbout, Me.ToolStripSeparator1, Me.mnuBmenu, Me.mnuSkin, Me.mnuTokeikinou, Me.mnuBenri, Me.mnuVisible, Me.mnuOption, Me.mnuHelp, Me.mnuEnd})
        Me.mnuPopup.Name = "mnuPopup"
        Me.mnuPopup.Size = New System.Drawing.Size(186, 208)
        '
        'mnuAbout
        '
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Size = New System.Drawing.Size(185, 22)
        Me.mnuAbout.Text = "SealClock について"
        Me.mnuAbout.ToolTipText = "ご要望などの連絡先もこちらでチェック！"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(182, 6)
        '
        'mnuBmenu
        '
        Me.mnuBmenu.Name = "mnuBmenu"
        Me.mnuBmenu.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.mnuBmenu.ShowShortcutKeys = False
        Me.mnuBmenu.Size = New System.Drawing.Size(185, 22)
        Me.mnuBmenu.Text = "ボタンメニュー"
        Me.mnuBmenu.ToolTipText = "マウスクリックだけで操作が出来るようになるボタンメニューを" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "表示させます。Ctrl+B でも表示おっけです！"
        '
        'mnuSkin
        '
        Me.mnuSkin.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSkinCheck, Me.ToolStripSeparator2, Me.mnuSkin01, Me.mnuSkin02, Me.mnuSkin03, Me.mnuSkin04, Me.mnuSkin05, Me.mnuSkin06, Me.mnuSkin07, Me.mnuSkin08, Me.mnuSkin09, Me.mnuSkin10})
        Me.mnuSkin.Name = "mnuSkin"
        Me.mnuSkin.Size = New System.Drawing.Size(185, 22)
        Me.mnuSkin.Text = "スキンチェンジ"
        Me.mnuSkin.ToolTipText = "skinファイルで見た目を変更することが出来ます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "詳しくはHELPファイルをご覧になってください。"
        '
        'mnuSkinCheck
        '
        Me.mnuSkinCheck.Name = "mnuSkinCheck"
        Me.mnuSkinCheck.Size = New System.Drawing.Size(175, 22)
        Me.mnuSkinCheck.Text = "最新スキンのチェック！"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(172, 6)
        '
        'mnuSkin01
        '
        Me.mnuSkin01.Name = "mnuSkin01"
        Me.mnuSkin01.Size = New System.Drawing.Size(175, 22)
        Me.mnuSkin01.Text = "スキン01"
        '
        'mnuSkin02
        '
        Me.mnuSkin02.Name = "mnuSkin02"
        Me.mnuSkin02.Size = New System.Drawing.Size(175, 22)
        Me.mnuSkin02.Text = "スキン02"
        '
        'mnuSkin03
        '
        Me.mnuSkin03.Name = "mnuSkin03"
        Me.mnuSkin03.Size = New System.Drawing.Size(175, 22)
        Me.mnuSkin03.Text = "スキン03"
        '
        'mnuSkin04
        '
        Me.mnuSkin04.Name = "mnuSkin04"
        Me.mnuSkin04.Size = New System.Drawing.Size(175, 22)
        Me.mnuSkin04.Text = "スキン04"
        '
        'mnuSkin05
        '
        Me.mnuSkin05.Name = "mnuSkin05"
        Me.mnuSkin05.Size = New System.Drawing.Size(175, 22)
        Me.mnuSkin05.Text = "スキン05"
        '
        'mnuSkin06
        '
        Me.mnuSkin06.Name = "mnuSkin06"
        Me.mnuSkin06.Size = New System.Drawing.Size(175, 22)
        Me.mnuSkin06.Text = "スキン06"
        '
        'mnuSkin07
        '
        Me.mnuSkin07.Name = "mnuSkin07"
        Me.mnuSkin07.Size = New System.Drawing.Size(175, 22)
        Me.mnuSkin07.Text = "スキン07"
        '
        'mnuSkin08
        '
        Me.mnuSkin08.Name = "mnuSkin08"
        Me.mnuSkin08.Size = New System.Drawing.Size(175, 22)
        Me.mnuSkin08.Text = "スキン08"
        '
        'mnuSkin09
        '
        Me.mnuSkin09.Name = "mnuSkin09"
        Me.mnuSkin09.Size = New System.Drawing.Size(175, 22)
        Me.mnuSkin09.Text = "スキン09"
        '
        'mnuSkin10
        '
        Me.mnuSkin10.Name = "mnuSkin10"
        Me.mnuSkin10.Size = New System.Drawing.Size(175, 22)
        Me.mnuSkin10.Text = "スキン10"
        '
        'mnuTokeikinou
        '
        Me.mnuTokeikinou.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPettmrmode, Me.mnuPetBentoCalc, Me.mnuFish, Me.mnuAlarm, Me.mnuTimeSignal})
        Me.mnuTokeikinou.Name = "mnuTokeikinou"
        Me.mnuTokeikinou.Size = New System.Drawing.Size(185, 22)
        Me.mnuTokeikinou.Text = "タイマー・アラーム機能"
        '
        'mnuPettmrmode
        '
        Me.mnuPettmrmode.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPetoff, Me.mnuAutoMode, Me.mnuTmrPet8, Me.mnuTimerNini, Me.mnuTmrPetChange})
        Me.mnuPettmrmode.Name = "mnuPettmrmode"
        Me.mnuPettmrmode.Size = New System.Drawing.Size(200, 22)
        Me.mnuPettmrmode.Text = "ペットのごはんタイマー"
        '
        'mnuPetoff
        '
        Me.mnuPetoff.Name = "mnuPetoff"
        Me.mnuPetoff.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuPetoff.ShowShortcutKeys = False
        Me.mnuPetoff.Size = New System.Drawing.Size(178, 22)
        Me.mnuPetoff.Text = "タイマースイッチのオフ"
        Me.mnuPetoff.ToolTipText = "タイマー使わないなら、これ押してね。Ctrl+A"
        '
        'mnuAutoMode
        '
        Me.mnuAutoMode.Name = "mnuAutoMode"
        Me.mnuAutoMode.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuAutoMode.ShowShortcutKeys = False
        Me.mnuAutoMode.Size = New System.Drawing.Size(178, 22)
        Me.mnuAutoMode.Text = "オートモード"
        Me.mnuAutoMode.ToolTipText = "自動再計測ができます。Ctrl+S"
        '
        'mnuTmrPet8
        '
        Me.mnuTmrPet8.Name = "mnuTmrPet8"
        Me.mnuTmrPet8.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.mnuTmrPet8.ShowShortcutKeys = False
        Me.mnuTmrPet8.Size = New System.Drawing.Size(178, 22)
        Me.mnuTmrPet8.Text = "8分モード(ごはん2回分)"
        Me.mnuTmrPet8.ToolTipText = "ものぐささん用。Ctrl+D"
        '
        'mnuTimerNini
        '
        Me.mnuTimerNini.Name = "mnuTimerNini"
        Me.mnuTimerNini.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.mnuTimerNini.ShowShortcutKeys = False
        Me.mnuTimerNini.Size = New System.Drawing.Size(178, 22)
        Me.mnuTimerNini.Text = "任意タイマー"
        Me.mnuTimerNini.ToolTipText = "好きな時間で計測できます。Ctrl+F"
        '
        'mnuTmrPetChange
        '
        Me.mnuTmrPetChange.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTmrPetPiyo, Me.mnuTmrPetSuzaku})
        Me.mnuTmrPetChange.Name = "mnuTmrPetChange"
        Me.mnuTmrPetChange.Size = New System.Drawing.Size(178, 22)
        Me.mnuTmrPetChange.Text = "ペット変更"
        Me.mnuTmrPetChange.ToolTipText = "ペットを変えることが出来るよ"
        Me.mnuTmrPetChange.Visible = False
        '
        'mnuTmrPetPiyo
        '
        Me.mnuTmrPetPiyo.Name = "mnuTmrPetPiyo"
        Me.mnuTmrPetPiyo.Size = New System.Drawing.Size(94, 22)
        Me.mnuTmrPetPiyo.Text = "ピヨ"
        '
        'mnuTmrPetSuzaku
        '
        Me.mnuTmrPetSuzaku.Name = "mnuTmrPetSuzaku"
        Me.mnuTmrPetSuzaku.Size = New System.Drawing.Size(94, 22)
        Me.mnuTmrPetSuzaku.Text = "朱雀"
        '
        'mnuPetBentoCalc
        '
        Me.mnuPetBentoCalc.Name = "mnuPetBentoCalc"
        Me.mnuPetBentoCalc.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.mnuPetBentoCalc.ShowShortcutKeys = False
        Me.mnuPetBentoCalc.Size = New System.Drawing.Size(200, 22)
        Me.mnuPetBentoCalc.Text = "ペットのお弁当かばん計算機"
        Me.mnuPetBentoCalc.ToolTipText = "ペットのお弁当かばんを使用した時に" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "餌がなくなるまでの時間を計測したり、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "餌が" & _
            "なくなった時にアラームを鳴らしたり出来ます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "終了時にはPC電源を落とすことも出来ます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ctrl+" & _
            "Shift+O"
        '
        'mnuFish
        '
        Me.mnuFish.Name = "mnuFish"
        Me.mnuFish.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.mnuFish.ShowShortcutKeys = False
        Me.mnuFish.Size = New System.Drawing.Size(200, 22)
        Me.mnuFish.Text = "釣りキチ タイマー"
        Me.mnuFish.ToolTipText = "釣り放置に便利な釣り用タイマーです。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ctrl+Shift+Fでも呼び出せますよん♪"
        '
        'mnuAlarm
        '
        Me.mnuAlarm.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTimerAlarm, Me.mnuTimerAlarmSet, Me.mnuTimerAlarmEveryday})
        Me.mnuAlarm.Name = "mnuAlarm"
        Me.mnuAlarm.Size = New System.Drawing.Size(200, 22)
        Me.mnuAlarm.Text = "アラーム"
        '
        'mnuTimerAlarm
        '
        Me.mnuTimerAlarm.Name = "mnuTimerAlarm"
        Me.mnuTimerAlarm.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuTimerAlarm.ShowShortcutKeys = False
        Me.mnuTimerAlarm.Size = New System.Drawing.Size(191, 22)
        Me.mnuTimerAlarm.Text = "時間入力"
        Me.mnuTimerAlarm.ToolTipText = "アラームの時間入力をする時押してください。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ctrl+Shift+Aでも呼び出せます！"
        '
        'mnuTimerAlarmSet
        '
        Me.mnuTimerAlarmSet.Name = "mnuTimerAlarmSet"
        Me.mnuTimerAlarmSet.Size = New System.Drawing.Size(191, 22)
        Me.mnuTimerAlarmSet.Text = "アラームをセット"
        Me.mnuTimerAlarmSet.ToolTipText = "アラームモードになってると、このメニューに" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "チェックがつきます。"
        '
        'mnuTimerAlarmEveryday
        '
        Me.mnuTimerAlarmEveryday.Name = "mnuTimerAlarmEveryday"
        Me.mnuTimerAlarmEveryday.Size = New System.Drawing.Size(191, 22)
        Me.mnuTimerAlarmEveryday.Text = "指定時刻に毎日お知らせ"
        Me.mnuTimerAlarmEveryday.ToolTipText = "ここをクリックしてチェック入れると、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "指定時間に毎日アラームを鳴らしますよん♪"
        '
        'mnuTimeSignal
        '
        Me.mnuTimeSignal.Name = "mnuTimeSignal"
        Me.mnuTimeSignal.Size = New System.Drawing.Size(200, 22)
        Me.mnuTimeSignal.Text = "時報"
        '
        'mnuBenri
        '
        Me.mnuBenri.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGetNTP, Me.mnuSealCalc, Me.mnuImadoko, Me.mnuLaunch, Me.mnuPenaCalc, Me.mnuPetDB, Me.mnuItemDB})
        Me.mnuBenri.Name = "mnuBenri"
        Me.mnuBenri.Size = New System.Drawing.Size(185, 22)
        Me.mnuBenri.Text = "その他便利機能"
        '
        'mnuGetNTP
        '
        Me.mnuGetNTP.Name = "mnuGetNTP"
        Me.mnuGetNTP.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.mnuGetNTP.ShowShortcutKeys = False
        Me.mnuGetNTP.Size = New System.Drawing.Size(205, 22)
        Me.mnuGetNTP.Text = "ネットde時間あわせ"
        Me.mnuGetNTP.ToolTipText = "インターネットのNTPサーバに接続して、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "正しい時間に修正します♪ Ctrl+Shift+T"
        '
        'mnuSealCalc
        '
        Me.mnuSealCalc.Name = "mnuSealCalc"
        Me.mnuSealCalc.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.mnuSealCalc.ShowShortcutKeys = False
        Me.mnuSealCalc.Size = New System.Drawing.Size(205, 22)
        Me.mnuSealCalc.Text = "SealCalc (簡易電卓)"
        Me.mnuSealCalc.ToolTipText = "電卓起動！Ctrl+Shift+C"
        '
        'mnuImadoko
        '
        Me.mnuImadoko.Name = "mnuImadoko"
        Me.mnuImadoko.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuImadoko.ShowShortcutKeys = False
        Me.mnuImadoko.Size = New System.Drawing.Size(205, 22)
        Me.mnuImadoko.Text = "いまどこ？ブラウザ(位置検索)"
        Me.mnuImadoko.ToolTipText = "場所検索できますよ。Ctrl+Shift+S"
        '
        'mnuLaunch
        '
        Me.mnuLaunch.Name = "mnuLaunch"
        Me.mnuLaunch.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.mnuLaunch.ShowShortcutKeys = False
        Me.mnuLaunch.Size = New System.Drawing.Size(205, 22)
        Me.mnuLaunch.Text = "ランチャー"
        Me.mnuLaunch.ToolTipText = "3個まで登録できる簡易ランチャーです。Ctrl+Shift+D"
        '
        'mnuPenaCalc
        '
        Me.mnuPenaCalc.Name = "mnuPenaCalc"
        Me.mnuPenaCalc.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.mnuPenaCalc.ShowShortcutKeys = False
        Me.mnuPenaCalc.Size = New System.Drawing.Size(205, 22)
        Me.mnuPenaCalc.Text = "EXPlorer(経験値計算機)"
        Me.mnuPenaCalc.ToolTipText = "ドロップペナルティと経験値ペナルティの計算をします。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "簡易バイルデータベースにもなってますよ。Ctrl+Shift+Z"
        '
        'mnuPetDB
        '
        Me.mnuPetDB.Name = "mnuPetDB"
        Me.mnuPetDB.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuPetDB.ShowShortcutKeys = False
        Me.mnuPetDB.Size = New System.Drawing.Size(205, 22)
        Me.mnuPetDB.Text = "ペットデータベース"
        Me.mnuPetDB.ToolTipText = "進化のヒント、成功例、ペットの能力など" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "全ペットの情報を調べることが出来ます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ct" & _
            "rl+Pでも呼び出せます。"
        '
        'mnuItemDB
        '
        Me.mnuItemDB.Name = "mnuItemDB"
        Me.mnuItemDB.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.mnuItemDB.ShowShortcutKeys = False
        Me.mnuItemDB.Size = New System.Drawing.Size(205, 22)
        Me.mnuItemDB.Text = "アイテムデータベース"
        Me.mnuItemDB.ToolTipText = "Seal のアイテムに関する総合データベースです。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ctrl+I でも起動しますよ♪"
        '
        'mnuVisible
        '
        Me.mnuVisible.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuStpwOff, Me.mnuDateshow, Me.mnuOverTop, Me.mnuMini, Me.mnuMainOff, Me.mnuObake})
        Me.mnuVisible.Name = "mnuVisible"
        Me.mnuVisible.Size = New System.Drawing.Size(185, 22)
        Me.mnuVisible.Text = "各種機能・ボタンの表示"
        '
        'mnuStpwOff
        '
        Me.mnuStpwOff.Name = "mnuStpwOff"
        Me.mnuStpwOff.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.mnuStpwOff.ShowShortcutKeys = False
        Me.mnuStpwOff.Size = New System.Drawing.Size(256, 22)
        Me.mnuStpwOff.Text = "ストップウォッチは使いません！"
        Me.mnuStpwOff.ToolTipText = "ボタンを消します。Ctrl+R"
        '
        'mnuDateshow
        '
        Me.mnuDateshow.Name = "mnuDateshow"
        Me.mnuDateshow.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.mnuDateshow.ShowShortcutKeys = False
        Me.mnuDateshow.Size = New System.Drawing.Size(256, 22)
        Me.mnuDateshow.Text = "日付を表示します！"
        Me.mnuDateshow.ToolTipText = "日付を表示しますよ！ Ctrl+G"
        '
        'mnuOverTop
        '
        Me.mnuOverTop.Name = "mnuOverTop"
        Me.mnuOverTop.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.mnuOverTop.ShowShortcutKeys = False
        Me.mnuOverTop.Size = New System.Drawing.Size(256, 22)
        Me.mnuOverTop.Text = "常に最前面に！"
        Me.mnuOverTop.ToolTipText = "シールの上でもOKだよ。Ctrl+T"
        '
        'mnuMini
        '
        Me.mnuMini.Name = "mnuMini"
        Me.mnuMini.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.mnuMini.ShowShortcutKeys = False
        Me.mnuMini.Size = New System.Drawing.Size(256, 22)
        Me.mnuMini.Text = "お出かけします♪"
        Me.mnuMini.ToolTipText = "最小化です。Ctrl+C"
        '
        'mnuMainOff
        '
        Me.mnuMainOff.Name = "mnuMainOff"
        Me.mnuMainOff.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.mnuMainOff.ShowShortcutKeys = False
        Me.mnuMainOff.Size = New System.Drawing.Size(256, 22)
        Me.mnuMainOff.Text = "メイン表示部を消します（キャラのみに！）"
        Me.mnuMainOff.ToolTipText = "キャラのみにしたい時とかに！Ctrl+M"
        '
        'mnuObake
        '
        Me.mnuObake.Name = "mnuObake"
        Me.mnuObake.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.mnuObake.ShowShortcutKeys = False
        Me.mnuObake.Size = New System.Drawing.Size(256, 22)
        Me.mnuObake.Text = "どろろんおばけ機能(透明化)"
        Me.mnuObake.ToolTipText = "SealClockの透明度を調節します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ctrl+Oでも設定画面を呼び出せますよ。"
        '
        'mnuOption
        '
        Me.mnuOption.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSoundChange, Me.mnuNtpServer})
        Me.mnuOption.Name = "mnuOption"
        Me.mnuOption.Size = New System.Drawing.Size(185, 22)
        Me.mnuOption.Text = "オプション"
        '
        'mnuSoundChange
        '
        Me.mnuSoundChange.Name = "mnuSoundChange"
        Me.mnuSoundChange.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
                    Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuSoundChange.ShowShortcutKeys = False
        Me.mnuSoundChange.Size = New System.Drawing.Size(142, 22)
        Me.mnuSoundChange.Text = "好きな音へ変更"
        Me.mnuSoundChange.ToolTipText = "全ての効果音を変更できますよ。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ctrl+Alt+S"
        '
        'mnuNtpServer
        '
        Me.mnuNtpServer.Name = "mnuNtpServer"
        Me.mnuNtpServer.Size = New System.Drawing.Size(142, 22)
        Me.mnuNtpServer.Text = "NTPサーバー変更"
        '
        'mnuHelp
        '
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.mnuHelp.ShowShortcutKeys = False
        Me.mnuHelp.Size = New System.Drawing.Size(185, 22)
        Me.mnuHelp.Text = "ヘルプ表示"
        Me.mnuHelp.ToolTipText = "詳細な説明書を表示します。Ctrl+H"
        '
        'mnuEnd
        '
        Me.mnuEnd.Name = "mnuEnd"
        Me.mnuEnd.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.mnuEnd.ShowShortcutKeys = False
        Me.mnuEnd.Size = New System.Drawing.Size(185, 22)
        Me.mnuEnd.Text = "終了"
        Me.mnuEnd.ToolTipText = "ばいばい！また呼んでね！Ctrl+X"
        '
        'tmrPet
        '
        Me.tmrPet.Interval = 10000
        '
        'tmrStopwatch
        '
        Me.tmrStopwatch.Interval = 10
        '
        'tmrClock
        '
        Me.tmrClock.Interval = 1000
        '
        'timeDisp
        '
        Me.timeDisp.BackColor = System.Drawing.Color.White
        Me.timeDisp.Font = New System.Drawing.Font("Lucida Sans Unicode", 18.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.timeDisp.ForeColor = System.Drawing.Color.Salmon
        Me.timeDisp.Location = New System.Drawing.Point(32, 185)
        Me.timeDisp.Name = "timeDisp"
        Me.timeDisp.Size = New System.Drawing.Size(134, 28)
        Me.timeDisp.TabIndex = 5
        Me.timeDisp.Text = "time"
        '
        'timeDispSTW
        '
        Me.timeDispSTW.BackColor = System.Drawing.Color.White
        Me.timeDispSTW.Location = New System.Drawing.Point(71, 230)
        Me.timeDispSTW.Name = "timeDispSTW"
        Me.timeDispSTW.Size = New System.Drawing.Size(60, 12)
        Me.timeDispSTW.TabIndex = 9
        '
        'mainDispMess
        '
        Me.mainDispMess.AutoSize = True
        Me.mainDispMess.BackColor = System.Drawing.Color.White
        Me.mainDispMess.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.mainDispMess.Location = New System.Drawing.Point(45, 180)
        Me.mainDispMess.Name = "mainDispMess"
        Me.mainDispMess.Size = New System.Drawing.Size(17, 11)
        Me.mainDispMess.TabIndex = 10
        Me.mainDispMess.Text = "   "
        Me.mainDispMess.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DateDisp
        '
        Me.DateDisp.AutoSize = True
        Me.DateDisp.BackColor = System.Drawing.Color.White
        Me.DateDisp.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateDisp.ForeColor = System.Drawing.Color.Salmon
        Me.DateDisp.Location = New System.Drawing.Point(41, 211)
        Me.DateDisp.Name = "DateDisp"
        Me.DateDisp.Size = New System.Drawing.Size(15, 15)
        Me.DateDisp.TabIndex = 11
        Me.DateDisp.Text = "  "
        '
        'tmrFishing
        '
        '
        'tmrPetBag
        '
        '
        'Form1
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Lime
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(372, 326)
        Me.ContextMenuStrip = Me.mnuPopup
        Me.Controls.Add(Me.mainDispMess)
        Me.Controls.Add(Me.DateDisp)
        Me.Controls.Add(Me.timeDispSTW)
        Me.Controls.Add(Me.timeDisp)
        Me.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "SealClock 3.7"
        Me.mnuPopup.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents mnuPopup As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents tmrPet As System.Windows.Forms.Timer
    Friend WithEvents tmrStopwatch As System.Windows.Forms.Timer
    Friend WithEvents tmrClock As System.Windows.Forms.Timer
    Friend WithEvents timeDisp As System.Windows.Forms.Label
    Friend WithEvents timeDispSTW As System.Windows.Forms.Label
    Friend WithEvents mainDispMess As System.Windows.Forms.Label
    Friend WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuBenri As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEnd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSealCalc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuImadoko As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DateDisp As System.Windows.Forms.Label
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLaunch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuVisible As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStpwOff As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDateshow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOverTop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMini As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMainOff As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmrFishing As System.Windows.Forms.Timer
    Friend WithEvents mnuObake As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTokeikinou As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAlarm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTimerAlarm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTimerAlarmSet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFish As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPettmrmode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPetoff As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAutoMode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTmrPet8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTimerNini As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPenaCalc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTimerAlarmEveryday As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTmrPetChange As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTmrPetPiyo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTmrPetSuzaku As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSkin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSkin01 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSkin02 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSkin03 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSkin04 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSkin05 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSkin06 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSkin07 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSkin08 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSkin09 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSkin10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPetBentoCalc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOption As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSoundChange As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNtpServer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmrPetBag As System.Windows.Forms.Timer
    Friend WithEvents mnuSkinCheck As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuPetDB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBmenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuItemDB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTimeSignal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGetNTP As System.Windows.Forms.ToolStripMenuItem

End Class
