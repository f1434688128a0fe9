<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SoundChange
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SoundChange))
        Me.tagSound = New System.Windows.Forms.TabControl
        Me.tagCommon = New System.Windows.Forms.TabPage
        Me.btnCommonClosePlay = New System.Windows.Forms.Button
        Me.btnCommonSubmitPlay = New System.Windows.Forms.Button
        Me.btnCommonInputPlay = New System.Windows.Forms.Button
        Me.btnCommonCloseReset = New System.Windows.Forms.Button
        Me.btnCommonCloseChange = New System.Windows.Forms.Button
        Me.btnCommonSubmitReset = New System.Windows.Forms.Button
        Me.btnCommonSubmitChange = New System.Windows.Forms.Button
        Me.btnCommonInputReset = New System.Windows.Forms.Button
        Me.btnCommonInputChange = New System.Windows.Forms.Button
        Me.lblCommonClose = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblCommonSubmit = New System.Windows.Forms.Label
        Me.lblCommonInput = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.tagStopWatch = New System.Windows.Forms.TabPage
        Me.btnStopWatchResetPlay = New System.Windows.Forms.Button
        Me.btnStopWatchStopPlay = New System.Windows.Forms.Button
        Me.btnStopWatchStartPlay = New System.Windows.Forms.Button
        Me.btnStopWatchResetReset = New System.Windows.Forms.Button
        Me.btnStopWatchResetChange = New System.Windows.Forms.Button
        Me.btnStopWatchStopReset = New System.Windows.Forms.Button
        Me.btnStopWatchStopChange = New System.Windows.Forms.Button
        Me.btnStopWatchStartReset = New System.Windows.Forms.Button
        Me.btnStopWatchStartChange = New System.Windows.Forms.Button
        Me.lblStopWatchReset = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblStopWatchStop = New System.Windows.Forms.Label
        Me.lblStopWatchStart = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.tagTimerAlarm = New System.Windows.Forms.TabPage
        Me.btnTimerAlarmAlarmPlay = New System.Windows.Forms.Button
        Me.btnTimerAlarmStartStopPlay = New System.Windows.Forms.Button
        Me.btnTimerAlarmAlarmReset = New System.Windows.Forms.Button
        Me.btnTimerAlarmAlarmChange = New System.Windows.Forms.Button
        Me.btnTimerAlarmStartStopReset = New System.Windows.Forms.Button
        Me.btnTimerAlarmStartStopChange = New System.Windows.Forms.Button
        Me.lblTimerAlarmAlarm = New System.Windows.Forms.Label
        Me.lblTimerAlarmStartStop = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.tagFishing = New System.Windows.Forms.TabPage
        Me.btnFishingHookPlay = New System.Windows.Forms.Button
        Me.btnFishingStopPlay = New System.Windows.Forms.Button
        Me.btnFishingStartPlay = New System.Windows.Forms.Button
        Me.btnFishingStopReset = New System.Windows.Forms.Button
        Me.btnFishingStopChange = New System.Windows.Forms.Button
        Me.btnFishingStartReset = New System.Windows.Forms.Button
        Me.btnFishingStartChange = New System.Windows.Forms.Button
        Me.lblFishingStop = New System.Windows.Forms.Label
        Me.lblFishingStart = New System.Windows.Forms.Label
        Me.btnFishingHookReset = New System.Windows.Forms.Button
        Me.btnFishingHookChange = New System.Windows.Forms.Button
        Me.lblFishingHook = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.tagPetBag = New System.Windows.Forms.TabPage
        Me.btnPetBagStopPlay = New System.Windows.Forms.Button
        Me.btnPetBagStartPlay = New System.Windows.Forms.Button
        Me.btnPetBagStopReset = New System.Windows.Forms.Button
        Me.btnPetBagStopChange = New System.Windows.Forms.Button
        Me.btnPetBagStartReset = New System.Windows.Forms.Button
        Me.btnPetBagStartChange = New System.Windows.Forms.Button
        Me.lblPetBagStop = New System.Windows.Forms.Label
        Me.lblPetBagStart = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.ofdSound = New System.Windows.Forms.OpenFileDialog
        Me.btnTimerTimeSignalPlay = New System.Windows.Forms.Button
        Me.btnTimerTimeSignalReset = New System.Windows.Forms.Button
        Me.btnTimerTimeSignalChange = New System.Windows.Forms.Button
        Me.lblTimerTimeSignal = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.tagSound.SuspendLayout()
        Me.tagCommon.SuspendLayout()
        Me.tagStopWatch.SuspendLayout()
        Me.tagTimerAlarm.SuspendLayout()
        Me.tagFishing.SuspendLayout()
        Me.tagPetBag.SuspendLayout()
        Me.SuspendLayout()
        '
        'tagSound
        '
        Me.tagSound.Controls.Add(Me.tagCommon)
        Me.tagSound.Controls.Add(Me.tagStopWatch)
        Me.tagSound.Controls.Add(Me.tagTimerAlarm)
        Me.tagSound.Controls.Add(Me.tagFishing)
        Me.tagSound.Controls.Add(Me.tagPetBag)
        Me.tagSound.Location = New System.Drawing.Point(12, 12)
        Me.tagSound.Name = "tagSound"
        Me.tagSound.SelectedIndex = 0
        Me.tagSound.Size = New System.Drawing.Size(400, 173)
        Me.tagSound.TabIndex = 0
        '
        'tagCommon
        '
        Me.tagCommon.Controls.Add(Me.btnCommonClosePlay)
        Me.tagCommon.Controls.Add(Me.btnCommonSubmitPlay)
        Me.tagCommon.Controls.Add(Me.btnCommonInputPlay)
        Me.tagCommon.Controls.Add(Me.btnCommonCloseReset)
        Me.tagCommon.Controls.Add(Me.btnCommonCloseChange)
        Me.tagCommon.Controls.Add(Me.btnCommonSubmitReset)
        Me.tagCommon.Controls.Add(Me.btnCommonSubmitChange)
        Me.tagCommon.Controls.Add(Me.btnCommonInputReset)
        Me.tagCommon.Controls.Add(Me.btnCommonInputChange)
        Me.tagCommon.Controls.Add(Me.lblCommonClose)
        Me.tagCommon.Controls.Add(Me.Label6)
        Me.tagCommon.Controls.Add(Me.lblCommonSubmit)
        Me.tagCommon.Controls.Add(Me.lblCommonInput)
        Me.tagCommon.Controls.Add(Me.Label2)
        Me.tagCommon.Controls.Add(Me.Label1)
        Me.tagCommon.Location = New System.Drawing.Point(4, 21)
        Me.tagCommon.Name = "tagCommon"
        Me.tagCommon.Padding = New System.Windows.Forms.Padding(3)
        Me.tagCommon.Size = New System.Drawing.Size(392, 148)
        Me.tagCommon.TabIndex = 1
        Me.tagCommon.Text = "共通"
        Me.tagCommon.UseVisualStyleBackColor = True
        '
        'btnCommonClosePlay
        '
        Me.btnCommonClosePlay.Location = New System.Drawing.Point(177, 93)
        Me.btnCommonClosePlay.Name = "btnCommonClosePlay"
        Me.btnCommonClosePlay.Size = New System.Drawing.Size(49, 20)
        Me.btnCommonClosePlay.TabIndex = 15
        Me.btnCommonClosePlay.Text = "再生"
        Me.btnCommonClosePlay.UseVisualStyleBackColor = True
        '
        'btnCommonSubmitPlay
        '
        Me.btnCommonSubmitPlay.Location = New System.Drawing.Point(177, 51)
        Me.btnCommonSubmitPlay.Name = "btnCommonSubmitPlay"
        Me.btnCommonSubmitPlay.Size = New System.Drawing.Size(49, 20)
        Me.btnCommonSubmitPlay.TabIndex = 14
        Me.btnCommonSubmitPlay.Text = "再生"
        Me.btnCommonSubmitPlay.UseVisualStyleBackColor = True
        '
        'btnCommonInputPlay
        '
        Me.btnCommonInputPlay.Location = New System.Drawing.Point(177, 9)
        Me.btnCommonInputPlay.Name = "btnCommonInputPlay"
        Me.btnCommonInputPlay.Size = New System.Drawing.Size(49, 20)
        Me.btnCommonInputPlay.TabIndex = 13
        Me.btnCommonInputPlay.Text = "再生"
        Me.btnCommonInputPlay.UseVisualStyleBackColor = True
        '
        'btnCommonCloseReset
        '
        Me.btnCommonCloseReset.Location = New System.Drawing.Point(232, 93)
        Me.btnCommonCloseReset.Name = "btnCommonCloseReset"
        Me.btnCommonCloseReset.Size = New System.Drawing.Size(49, 20)
        Me.btnCommonCloseReset.TabIndex = 12
        Me.btnCommonCloseReset.Text = "リセット"
        Me.btnCommonCloseReset.UseVisualStyleBackColor = True
        '
        'btnCommonCloseChange
        '
        Me.btnCommonCloseChange.Location = New System.Drawing.Point(287, 93)
        Me.btnCommonCloseChange.Name = "btnCommonCloseChange"
        Me.btnCommonCloseChange.Size = New System.Drawing.Size(49, 20)
        Me.btnCommonCloseChange.TabIndex = 11
        Me.btnCommonCloseChange.Text = "変更"
        Me.btnCommonCloseChange.UseVisualStyleBackColor = True
        '
        'btnCommonSubmitReset
        '
        Me.btnCommonSubmitReset.Location = New System.Drawing.Point(232, 51)
        Me.btnCommonSubmitReset.Name = "btnCommonSubmitReset"
        Me.btnCommonSubmitReset.Size = New System.Drawing.Size(49, 20)
        Me.btnCommonSubmitReset.TabIndex = 10
        Me.btnCommonSubmitReset.Text = "リセット"
        Me.btnCommonSubmitReset.UseVisualStyleBackColor = True
        '
        'btnCommonSubmitChange
        '
        Me.btnCommonSubmitChange.Location = New System.Drawing.Point(287, 51)
        Me.btnCommonSubmitChange.Name = "btnCommonSubmitChange"
        Me.btnCommonSubmitChange.Size = New System.Drawing.Size(49, 20)
        Me.btnCommonSubmitChange.TabIndex = 9
        Me.btnCommonSubmitChange.Text = "変更"
        Me.btnCommonSubmitChange.UseVisualStyleBackColor = True
        '
        'btnCommonInputReset
        '
        Me.btnCommonInputReset.Location = New System.Drawing.Point(232, 9)
        Me.btnCommonInputReset.Name = "btnCommonInputReset"
        Me.btnCommonInputReset.Size = New System.Drawing.Size(49, 20)
        Me.btnCommonInputReset.TabIndex = 8
        Me.btnCommonInputReset.Text = "リセット"
        Me.btnCommonInputReset.UseVisualStyleBackColor = True
        '
        'btnCommonInputChange
        '
        Me.btnCommonInputChange.Location = New System.Drawing.Point(287, 9)
        Me.btnCommonInputChange.Name = "btnCommonInputChange"
        Me.btnCommonInputChange.Size = New System.Drawing.Size(49, 20)
        Me.btnCommonInputChange.TabIndex = 7
        Me.btnCommonInputChange.Text = "変更"
        Me.btnCommonInputChange.UseVisualStyleBackColor = True
        '
        'lblCommonClose
        '
        Me.lblCommonClose.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCommonClose.Location = New System.Drawing.Point(36, 116)
        Me.lblCommonClose.Name = "lblCommonClose"
        Me.lblCommonClose.Size = New System.Drawing.Size(300, 15)
        Me.lblCommonClose.TabIndex = 6
        Me.lblCommonClose.Text = "ウィンドウクローズ"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(3, 99)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(97, 12)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "ウィンドウクローズ"
        '
        'lblCommonSubmit
        '
        Me.lblCommonSubmit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCommonSubmit.Location = New System.Drawing.Point(36, 74)
        Me.lblCommonSubmit.Name = "lblCommonSubmit"
        Me.lblCommonSubmit.Size = New System.Drawing.Size(300, 15)
        Me.lblCommonSubmit.TabIndex = 4
        Me.lblCommonSubmit.Text = "数字入力部　決定"
        '
        'lblCommonInput
        '
        Me.lblCommonInput.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCommonInput.Location = New System.Drawing.Point(36, 32)
        Me.lblCommonInput.Name = "lblCommonInput"
        Me.lblCommonInput.Size = New System.Drawing.Size(300, 15)
        Me.lblCommonInput.TabIndex = 2
        Me.lblCommonInput.Text = "数字入力部　入力"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(3, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(97, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "数字入力部　決定"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(3, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "数字入力部　入力"
        '
        'tagStopWatch
        '
        Me.tagStopWatch.Controls.Add(Me.btnStopWatchResetPlay)
        Me.tagStopWatch.Controls.Add(Me.btnStopWatchStopPlay)
        Me.tagStopWatch.Controls.Add(Me.btnStopWatchStartPlay)
        Me.tagStopWatch.Controls.Add(Me.btnStopWatchResetReset)
        Me.tagStopWatch.Controls.Add(Me.btnStopWatchResetChange)
        Me.tagStopWatch.Controls.Add(Me.btnStopWatchStopReset)
        Me.tagStopWatch.Controls.Add(Me.btnStopWatchStopChange)
        Me.tagStopWatch.Controls.Add(Me.btnStopWatchStartReset)
        Me.tagStopWatch.Controls.Add(Me.btnStopWatchStartChange)
        Me.tagStopWatch.Controls.Add(Me.lblStopWatchReset)
        Me.tagStopWatch.Controls.Add(Me.Label8)
        Me.tagStopWatch.Controls.Add(Me.lblStopWatchStop)
        Me.tagStopWatch.Controls.Add(Me.lblStopWatchStart)
        Me.tagStopWatch.Controls.Add(Me.Label11)
        Me.tagStopWatch.Controls.Add(Me.Label12)
        Me.tagStopWatch.Location = New System.Drawing.Point(4, 21)
        Me.tagStopWatch.Name = "tagStopWatch"
        Me.tagStopWatch.Padding = New System.Windows.Forms.Padding(3)
        Me.tagStopWatch.Size = New System.Drawing.Size(392, 148)
        Me.tagStopWatch.TabIndex = 0
        Me.tagStopWatch.Text = "ストップウォッチ"
        Me.tagStopWatch.UseVisualStyleBackColor = True
        '
        'btnStopWatchResetPlay
        '
        Me.btnStopWatchResetPlay.Location = New System.Drawing.Point(177, 93)
        Me.btnStopWatchResetPlay.Name = "btnStopWatchResetPlay"
        Me.btnStopWatchResetPlay.Size = New System.Drawing.Size(49, 20)
        Me.btnStopWatchResetPlay.TabIndex = 21
        Me.btnStopWatchResetPlay.Text = "再生"
        Me.btnStopWatchResetPlay.UseVisualStyleBackColor = True
        '
        'btnStopWatchStopPlay
        '
        Me.btnStopWatchStopPlay.Location = New System.Drawing.Point(177, 51)
        Me.btnStopWatchStopPlay.Name = "btnStopWatchStopPlay"
        Me.btnStopWatchStopPlay.Size = New System.Drawing.Size(49, 20)
        Me.btnStopWatchStopPlay.TabIndex = 20
        Me.btnStopWatchStopPlay.Text = "再生"
        Me.btnStopWatchStopPlay.UseVisualStyleBackColor = True
        '
        'btnStopWatchStartPlay
        '
        Me.btnStopWatchStartPlay.Location = New System.Drawing.Point(177, 9)
        Me.btnStopWatchStartPlay.Name = "btnStopWatchStartPlay"
        Me.btnStopWatchStartPlay.Size = New System.Drawing.Size(49, 20)
        Me.btnStopWatchStartPlay.TabIndex = 19
        Me.btnStopWatchStartPlay.Text = "再生"
        Me.btnStopWatchStartPlay.UseVisualStyleBackColor = True
        '
        'btnStopWatchResetReset
        '
        Me.btnStopWatchResetReset.Location = New System.Drawing.Point(232, 93)
        Me.btnStopWatchResetReset.Name = "btnStopWatchResetReset"
        Me.btnStopWatchResetReset.Size = New System.Drawing.Size(49, 20)
        Me.btnStopWatchResetReset.TabIndex = 18
        Me.btnStopWatchResetReset.Text = "リセット"
        Me.btnStopWatchResetReset.UseVisualStyleBackColor = True
        '
        'btnStopWatchResetChange
        '
        Me.btnStopWatchResetChange.Location = New System.Drawing.Point(287, 93)
        Me.btnStopWatchResetChange.Name = "btnStopWatchResetChange"
        Me.btnStopWatchResetChange.Size = New System.Drawing.Size(49, 20)
        Me.btnStopWatchResetChange.TabIndex = 17
        Me.btnStopWatchResetChange.Text = "変更"
        Me.btnStopWatchResetChange.UseVisualStyleBackColor = True
        '
        'btnStopWatchStopReset
        '
        Me.btnStopWatchStopReset.Location = New System.Drawing.Point(232, 51)
        Me.btnStopWatchStopReset.Name = "btnStopWatchStopReset"
        Me.btnStopWatchStopReset.Size = New System.Drawing.Size(49, 20)
        Me.btnStopWatchStopReset.TabIndex = 16
        Me.btnStopWatchStopReset.Text = "リセット"
        Me.btnStopWatchStopReset.UseVisualStyleBackColor = True
        '
        'btnStopWatchStopChange
        '
        Me.btnStopWatchStopChange.Location = New System.Drawing.Point(287, 51)
        Me.btnStopWatchStopChange.Name = "btnStopWatchStopChange"
        Me.btnStopWatchStopChange.Size = New System.Drawing.Size(49, 20)
        Me.btnStopWatchStopChange.TabIndex = 15
        Me.btnStopWatchStopChange.Text = "変更"
        Me.btnStopWatchStopChange.UseVisualStyleBackColor = True
        '
        'btnStopWatchStartReset
        '
        Me.btnStopWatchStartReset.Location = New System.Drawing.Point(232, 9)
        Me.btnStopWatchStartReset.Name = "btnStopWatchStartReset"
        Me.btnStopWatchStartReset.Size = New System.Drawing.Size(49, 20)
        Me.btnStopWatchStartReset.TabIndex = 14
        Me.btnStopWatchStartReset.Text = "リセット"
        Me.btnStopWatchStartReset.UseVisualStyleBackColor = True
        '
        'btnStopWatchStartChange
        '
        Me.btnStopWatchStartChange.Location = New System.Drawing.Point(287, 9)
        Me.btnStopWatchStartChange.Name = "btnStopWatchStartChange"
        Me.btnStopWatchStartChange.Size = New System.Drawing.Size(49, 20)
        Me.btnStopWatchStartChange.TabIndex = 13
        Me.btnStopWatchStartChange.Text = "変更"
        Me.btnStopWatchStartChange.UseVisualStyleBackColor = True
        '
        'lblStopWatchReset
        '
        Me.lblStopWatchReset.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblStopWatchReset.Location = New System.Drawing.Point(36, 116)
        Me.lblStopWatchReset.Name = "lblStopWatchReset"
        Me.lblStopWatchReset.Size = New System.Drawing.Size(300, 15)
        Me.lblStopWatchReset.TabIndex = 12
        Me.lblStopWatchReset.Text = "リセット"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(3, 99)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(97, 12)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "リセット"
        '
        'lblStopWatchStop
        '
        Me.lblStopWatchStop.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblStopWatchStop.Location = New System.Drawing.Point(36, 74)
        Me.lblStopWatchStop.Name = "lblStopWatchStop"
        Me.lblStopWatchStop.Size = New System.Drawing.Size(300, 15)
        Me.lblStopWatchStop.TabIndex = 10
        Me.lblStopWatchStop.Text = "ストップ"
        '
        'lblStopWatchStart
        '
        Me.lblStopWatchStart.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblStopWatchStart.Location = New System.Drawing.Point(36, 32)
        Me.lblStopWatchStart.Name = "lblStopWatchStart"
        Me.lblStopWatchStart.Size = New System.Drawing.Size(300, 15)
        Me.lblStopWatchStart.TabIndex = 9
        Me.lblStopWatchStart.Text = "スタート"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(3, 57)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(97, 12)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "ストップ"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(6, 13)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(97, 14)
        Me.Label12.TabIndex = 7
        Me.Label12.Text = "スタート"
        '
        'tagTimerAlarm
        '
        Me.tagTimerAlarm.Controls.Add(Me.btnTimerTimeSignalPlay)
        Me.tagTimerAlarm.Controls.Add(Me.btnTimerTimeSignalReset)
        Me.tagTimerAlarm.Controls.Add(Me.btnTimerTimeSignalChange)
        Me.tagTimerAlarm.Controls.Add(Me.lblTimerTimeSignal)
        Me.tagTimerAlarm.Controls.Add(Me.Label3)
        Me.tagTimerAlarm.Controls.Add(Me.btnTimerAlarmAlarmPlay)
        Me.tagTimerAlarm.Controls.Add(Me.btnTimerAlarmStartStopPlay)
        Me.tagTimerAlarm.Controls.Add(Me.btnTimerAlarmAlarmReset)
        Me.tagTimerAlarm.Controls.Add(Me.btnTimerAlarmAlarmChange)
        Me.tagTimerAlarm.Controls.Add(Me.btnTimerAlarmStartStopReset)
        Me.tagTimerAlarm.Controls.Add(Me.btnTimerAlarmStartStopChange)
        Me.tagTimerAlarm.Controls.Add(Me.lblTimerAlarmAlarm)
        Me.tagTimerAlarm.Controls.Add(Me.lblTimerAlarmStartStop)
        Me.tagTimerAlarm.Controls.Add(Me.Label17)
        Me.tagTimerAlarm.Controls.Add(Me.Label18)
        Me.tagTimerAlarm.Location = New System.Drawing.Point(4, 21)
        Me.tagTimerAlarm.Name = "tagTimerAlarm"
        Me.tagTimerAlarm.Size = New System.Drawing.Size(392, 148)
        Me.tagTimerAlarm.TabIndex = 2
        Me.tagTimerAlarm.Text = "ペットタイマー・アラーム"
        Me.tagTimerAlarm.UseVisualStyleBackColor = True
        '
        'btnTimerAlarmAlarmPlay
        '
        Me.btnTimerAlarmAlarmPlay.Location = New System.Drawing.Point(177, 51)
        Me.btnTimerAlarmAlarmPlay.Name = "btnTimerAlarmAlarmPlay"
        Me.btnTimerAlarmAlarmPlay.Size = New System.Drawing.Size(49, 20)
        Me.btnTimerAlarmAlarmPlay.TabIndex = 22
        Me.btnTimerAlarmAlarmPlay.Text = "再生"
        Me.btnTimerAlarmAlarmPlay.UseVisualStyleBackColor = True
        '
        'btnTimerAlarmStartStopPlay
        '
        Me.btnTimerAlarmStartStopPlay.Location = New System.Drawing.Point(177, 9)
        Me.btnTimerAlarmStartStopPlay.Name = "btnTimerAlarmStartStopPlay"
        Me.btnTimerAlarmStartStopPlay.Size = New System.Drawing.Size(49, 20)
        Me.btnTimerAlarmStartStopPlay.TabIndex = 21
        Me.btnTimerAlarmStartStopPlay.Text = "再生"
        Me.btnTimerAlarmStartStopPlay.UseVisualStyleBackColor = True
        '
        'btnTimerAlarmAlarmReset
        '
        Me.btnTimerAlarmAlarmReset.Location = New System.Drawing.Point(232, 51)
        Me.btnTimerAlarmAlarmReset.Name = "btnTimerAlarmAlarmReset"
        Me.btnTimerAlarmAlarmReset.Size = New System.Drawing.Size(49, 20)
        Me.btnTimerAlarmAlarmReset.TabIndex = 20
        Me.btnTimerAlarmAlarmReset.Text = "リセット"
        Me.btnTimerAlarmAlarmReset.UseVisualStyleBackColor = True
        '
        'btnTimerAlarmAlarmChange
        '
        Me.btnTimerAlarmAlarmChange.Location = New System.Drawing.Point(287, 51)
        Me.btnTimerAlarmAlarmChange.Name = "btnTimerAlarmAlarmChange"
        Me.btnTimerAlarmAlarmChange.Size = New System.Drawing.Size(49, 20)
        Me.btnTimerAlarmAlarmChange.TabIndex = 19
        Me.btnTimerAlarmAlarmChange.Text = "変更"
        Me.btnTimerAlarmAlarmChange.UseVisualStyleBackColor = True
        '
        'btnTimerAlarmStartStopReset
        '
        Me.btnTimerAlarmStartStopReset.Location = New System.Drawing.Point(232, 9)
        Me.btnTimerAlarmStartStopReset.Name = "btnTimerAlarmStartStopReset"
        Me.btnTimerAlarmStartStopReset.Size = New System.Drawing.Size(49, 20)
        Me.btnTimerAlarmStartStopReset.TabIndex = 18
        Me.btnTimerAlarmStartStopReset.Text = "リセット"
        Me.btnTimerAlarmStartStopReset.UseVisualStyleBackColor = True
        '
        'btnTimerAlarmStartStopChange
        '
        Me.btnTimerAlarmStartStopChange.Location = New System.Drawing.Point(287, 9)
        Me.btnTimerAlarmStartStopChange.Name = "btnTimerAlarmStartStopChange"
        Me.btnTimerAlarmStartStopChange.Size = New System.Drawing.Size(49, 20)
        Me.btnTimerAlarmStartStopChange.TabIndex = 17
        Me.btnTimerAlarmStartStopChange.Text = "変更"
        Me.btnTimerAlarmStartStopChange.UseVisualStyleBackColor = True
        '
        'lblTimerAlarmAlarm
        '
        Me.lblTimerAlarmAlarm.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTimerAlarmAlarm.Location = New System.Drawing.Point(36, 74)
        Me.lblTimerAlarmAlarm.Name = "lblTimerAlarmAlarm"
        Me.lblTimerAlarmAlarm.Size = New System.Drawing.Size(300, 15)
        Me.lblTimerAlarmAlarm.TabIndex = 16
        Me.lblTimerAlarmAlarm.Text = "アラーム"
        '
        'lblTimerAlarmStartStop
        '
        Me.lblTimerAlarmStartStop.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTimerAlarmStartStop.Location = New System.Drawing.Point(36, 32)
        Me.lblTimerAlarmStartStop.Name = "lblTimerAlarmStartStop"
        Me.lblTimerAlarmStartStop.Size = New System.Drawing.Size(300, 15)
        Me.lblTimerAlarmStartStop.TabIndex = 15
        Me.lblTimerAlarmStartStop.Text = "スタート・ストップ"
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(3, 57)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(97, 12)
        Me.Label17.TabIndex = 14
        Me.Label17.Text = "アラーム"
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(6, 13)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(97, 14)
        Me.Label18.TabIndex = 13
        Me.Label18.Text = "スタート・ストップ"
        '
        'tagFishing
        '
        Me.tagFishing.Controls.Add(Me.btnFishingHookPlay)
        Me.tagFishing.Controls.Add(Me.btnFishingStopPlay)
        Me.tagFishing.Controls.Add(Me.btnFishingStartPlay)
        Me.tagFishing.Controls.Add(Me.btnFishingStopReset)
        Me.tagFishing.Controls.Add(Me.btnFishingStopChange)
        Me.tagFishing.Controls.Add(Me.btnFishingStartReset)
        Me.tagFishing.Controls.Add(Me.btnFishingStartChange)
        Me.tagFishing.Controls.Add(Me.lblFishingStop)
        Me.tagFishing.Controls.Add(Me.lblFishingStart)
        Me.tagFishing.Controls.Add(Me.btnFishingHookReset)
        Me.tagFishing.Controls.Add(Me.btnFishingHookChange)
        Me.tagFishing.Controls.Add(Me.lblFishingHook)
        Me.tagFishing.Controls.Add(Me.Label14)
        Me.tagFishing.Controls.Add(Me.Label21)
        Me.tagFishing.Controls.Add(Me.Label22)
        Me.tagFishing.Location = New System.Drawing.Point(4, 21)
        Me.tagFishing.Name = "tagFishing"
        Me.tagFishing.Size = New System.Drawing.Size(392, 148)
        Me.tagFishing.TabIndex = 3
        Me.tagFishing.Text = "釣りキチ タイマー"
        Me.tagFishing.UseVisualStyleBackColor = True
        '
        'btnFishingHookPlay
        '
        Me.btnFishingHookPlay.Location = New System.Drawing.Point(177, 93)
        Me.btnFishingHookPlay.Name = "btnFishingHookPlay"
        Me.btnFishingHookPlay.Size = New System.Drawing.Size(49, 20)
        Me.btnFishingHookPlay.TabIndex = 33
        Me.btnFishingHookPlay.Text = "再生"
        Me.btnFishingHookPlay.UseVisualStyleBackColor = True
        '
        'btnFishingStopPlay
        '
        Me.btnFishingStopPlay.Location = New System.Drawing.Point(177, 51)
        Me.btnFishingStopPlay.Name = "btnFishingStopPlay"
        Me.btnFishingStopPlay.Size = New System.Drawing.Size(49, 20)
        Me.btnFishingStopPlay.TabIndex = 32
        Me.btnFishingStopPlay.Text = "再生"
        Me.btnFishingStopPlay.UseVisualStyleBackColor = True
        '
        'btnFishingStartPlay
        '
        Me.btnFishingStartPlay.Location = New System.Drawing.Point(177, 9)
        Me.btnFishingStartPlay.Name = "btnFishingStartPlay"
        Me.btnFishingStartPlay.Size = New System.Drawing.Size(49, 20)
        Me.btnFishingStartPlay.TabIndex = 31
        Me.btnFishingStartPlay.Text = "再生"
        Me.btnFishingStartPlay.UseVisualStyleBackColor = True
        '
        'btnFishingStopReset
        '
        Me.btnFishingStopReset.Location = New System.Drawing.Point(232, 51)
        Me.btnFishingStopReset.Name = "btnFishingStopReset"
        Me.btnFishingStopReset.Size = New System.Drawing.Size(49, 20)
        Me.btnFishingStopReset.TabIndex = 30
        Me.btnFishingStopReset.Text = "リセット"
        Me.btnFishingStopReset.UseVisualStyleBackColor = True
        '
        'btnFishingStopChange
        '
        Me.btnFishingStopChange.Location = New System.Drawing.Point(287, 51)
        Me.btnFishingStopChange.Name = "btnFishingStopChange"
        Me.btnFishingStopChange.Size = New System.Drawing.Size(49, 20)
        Me.btnFishingStopChange.TabIndex = 29
        Me.btnFishingStopChange.Text = "変更"
        Me.btnFishingStopChange.UseVisualStyleBackColor = True
        '
        'btnFishingStartReset
        '
        Me.btnFishingStartReset.Location = New System.Drawing.Point(232, 9)
        Me.btnFishingStartReset.Name = "btnFishingStartReset"
        Me.btnFishingStartReset.Size = New System.Drawing.Size(49, 20)
        Me.btnFishingStartReset.TabIndex = 28
        Me.btnFishingStartReset.Text = "リセット"
        Me.btnFishingStartReset.UseVisualStyleBackColor = True
        '
        'btnFishingStartChange
        '
        Me.btnFishingStartChange.Location = New System.Drawing.Point(287, 9)
        Me.btnFishingStartChange.Name = "btnFishingStartChange"
        Me.btnFishingStartChange.Size = New System.Drawing.Size(49, 20)
        Me.btnFishingStartChange.TabIndex = 27
        Me.btnFishingStartChange.Text = "変更"
        Me.btnFishingStartChange.UseVisualStyleBackColor = True
        '
        'lblFishingStop
        '
        Me.lblFishingStop.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFishingStop.Location = New System.Drawing.Point(36, 74)
        Me.lblFishingStop.Name = "lblFishingStop"
        Me.lblFishingStop.Size = New System.Drawing.Size(300, 15)
        Me.lblFishingStop.TabIndex = 26
        Me.lblFishingStop.Text = "ストップ"
        '
        'lblFishingStart
        '
        Me.lblFishingStart.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFishingStart.Location = New System.Drawing.Point(36, 32)
        Me.lblFishingStart.Name = "lblFishingStart"
        Me.lblFishingStart.Size = New System.Drawing.Size(300, 15)
        Me.lblFishingStart.TabIndex = 25
        Me.lblFishingStart.Text = "スタート"
        '
        'btnFishingHookReset
        '
        Me.btnFishingHookReset.Location = New System.Drawing.Point(232, 93)
        Me.btnFishingHookReset.Name = "btnFishingHookReset"
        Me.btnFishingHookReset.Size = New System.Drawing.Size(49, 20)
        Me.btnFishingHookReset.TabIndex = 24
        Me.btnFishingHookReset.Text = "リセット"
        Me.btnFishingHookReset.UseVisualStyleBackColor = True
        '
        'btnFishingHookChange
        '
        Me.btnFishingHookChange.Location = New System.Drawing.Point(287, 93)
        Me.btnFishingHookChange.Name = "btnFishingHookChange"
        Me.btnFishingHookChange.Size = New System.Drawing.Size(49, 20)
        Me.btnFishingHookChange.TabIndex = 23
        Me.btnFishingHookChange.Text = "変更"
        Me.btnFishingHookChange.UseVisualStyleBackColor = True
        '
        'lblFishingHook
        '
        Me.lblFishingHook.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFishingHook.Location = New System.Drawing.Point(36, 116)
        Me.lblFishingHook.Name = "lblFishingHook"
        Me.lblFishingHook.Size = New System.Drawing.Size(300, 15)
        Me.lblFishingHook.TabIndex = 18
        Me.lblFishingHook.Text = "釣針"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(3, 99)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(97, 12)
        Me.Label14.TabIndex = 17
        Me.Label14.Text = "釣針"
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(3, 57)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(97, 12)
        Me.Label21.TabIndex = 14
        Me.Label21.Text = "ストップ"
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(6, 13)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(97, 14)
        Me.Label22.TabIndex = 13
        Me.Label22.Text = "スタート"
        '
        'tagPetBag
        '
        Me.tagPetBag.Controls.Add(Me.btnPetBagStopPlay)
        Me.tagPetBag.Controls.Add(Me.btnPetBagStartPlay)
        Me.tagPetBag.Controls.Add(Me.btnPetBagStopReset)
        Me.tagPetBag.Controls.Add(Me.btnPetBagStopChange)
        Me.tagPetBag.Controls.Add(Me.btnPetBagStartReset)
        Me.tagPetBag.Controls.Add(Me.btnPetBagStartChange)
        Me.tagPetBag.Controls.Add(Me.lblPetBagStop)
        Me.tagPetBag.Controls.Add(Me.lblPetBagStart)
        Me.tagPetBag.Controls.Add(Me.Label25)
        Me.tagPetBag.Controls.Add(Me.Label26)
        Me.tagPetBag.Location = New System.Drawing.Point(4, 21)
        Me.tagPetBag.Name = "tagPetBag"
        Me.tagPetBag.Size = New System.Drawing.Size(392, 148)
        Me.tagPetBag.TabIndex = 4
        Me.tagPetBag.Text = "ペットかばん"
        Me.tagPetBag.UseVisualStyleBackColor = True
        '
        'btnPetBagStopPlay
        '
        Me.btnPetBagStopPlay.Location = New System.Drawing.Point(177, 51)
        Me.btnPetBagStopPlay.Name = "btnPetBagStopPlay"
        Me.btnPetBagStopPlay.Size = New System.Drawing.Size(49, 20)
        Me.btnPetBagStopPlay.TabIndex = 26
        Me.btnPetBagStopPlay.Text = "再生"
        Me.btnPetBagStopPlay.UseVisualStyleBackColor = True
        '
        'btnPetBagStartPlay
        '
        Me.btnPetBagStartPlay.Location = New System.Drawing.Point(177, 9)
        Me.btnPetBagStartPlay.Name = "btnPetBagStartPlay"
        Me.btnPetBagStartPlay.Size = New System.Drawing.Size(49, 20)
        Me.btnPetBagStartPlay.TabIndex = 25
        Me.btnPetBagStartPlay.Text = "再生"
        Me.btnPetBagStartPlay.UseVisualStyleBackColor = True
        '
        'btnPetBagStopReset
        '
        Me.btnPetBagStopReset.Location = New System.Drawing.Point(232, 51)
        Me.btnPetBagStopReset.Name = "btnPetBagStopReset"
        Me.btnPetBagStopReset.Size = New System.Drawing.Size(49, 20)
        Me.btnPetBagStopReset.TabIndex = 24
        Me.btnPetBagStopReset.Text = "リセット"
        Me.btnPetBagStopReset.UseVisualStyleBackColor = True
        '
        'btnPetBagStopChange
        '
        Me.btnPetBagStopChange.Location = New System.Drawing.Point(287, 51)
        Me.btnPetBagStopChange.Name = "btnPetBagStopChange"
        Me.btnPetBagStopChange.Size = New System.Drawing.Size(49, 20)
        Me.btnPetBagStopChange.TabIndex = 23
        Me.btnPetBagStopChange.Text = "変更"
        Me.btnPetBagStopChange.UseVisualStyleBackColor = True
        '
        'btnPetBagStartReset
        '
        Me.btnPetBagStartReset.Location = New System.Drawing.Point(232, 9)
        Me.btnPetBagStartReset.Name = "btnPetBagStartReset"
        Me.btnPetBagStartReset.Size = New System.Drawing.Size(49, 20)
        Me.btnPetBagStartReset.TabIndex = 22
        Me.btnPetBagStartReset.Text = "リセット"
        Me.btnPetBagStartReset.UseVisualStyleBackColor = True
        '
        'btnPetBagStartChange
        '
        Me.btnPetBagStartChange.Location = New System.Drawing.Point(287, 9)
        Me.btnPetBagStartChange.Name = "btnPetBagStartChange"
        Me.btnPetBagStartChange.Size = New System.Drawing.Size(49, 20)
        Me.btnPetBagStartChange.TabIndex = 21
        Me.btnPetBagStartChange.Text = "変更"
        Me.btnPetBagStartChange.UseVisualStyleBackColor = True
        '
        'lblPetBagStop
        '
        Me.lblPetBagStop.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPetBagStop.Location = New System.Drawing.Point(36, 74)
        Me.lblPetBagStop.Name = "lblPetBagStop"
        Me.lblPetBagStop.Size = New System.Drawing.Size(300, 15)
        Me.lblPetBagStop.TabIndex = 20
        Me.lblPetBagStop.Text = "ストップ"
        '
        'lblPetBagStart
        '
        Me.lblPetBagStart.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPetBagStart.Location = New System.Drawing.Point(36, 32)
        Me.lblPetBagStart.Name = "lblPetBagStart"
        Me.lblPetBagStart.Size = New System.Drawing.Size(300, 15)
        Me.lblPetBagStart.TabIndex = 19
        Me.lblPetBagStart.Text = "スタート"
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(3, 57)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(97, 12)
        Me.Label25.TabIndex = 18
        Me.Label25.Text = "ストップ"
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(6, 13)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(97, 14)
        Me.Label26.TabIndex = 17
        Me.Label26.Text = "スタート"
        '
        'ofdSound
        '
        Me.ofdSound.FileName = "OpenFileDialog1"
        '
        'btnTimerTimeSignalPlay
        '
        Me.btnTimerTimeSignalPlay.Location = New System.Drawing.Point(177, 92)
        Me.btnTimerTimeSignalPlay.Name = "btnTimerTimeSignalPlay"
        Me.btnTimerTimeSignalPlay.Size = New System.Drawing.Size(49, 20)
        Me.btnTimerTimeSignalPlay.TabIndex = 27
        Me.btnTimerTimeSignalPlay.Text = "再生"
        Me.btnTimerTimeSignalPlay.UseVisualStyleBackColor = True
        '
        'btnTimerTimeSignalReset
        '
        Me.btnTimerTimeSignalReset.Location = New System.Drawing.Point(232, 92)
        Me.btnTimerTimeSignalReset.Name = "btnTimerTimeSignalReset"
        Me.btnTimerTimeSignalReset.Size = New System.Drawing.Size(49, 20)
        Me.btnTimerTimeSignalReset.TabIndex = 26
        Me.btnTimerTimeSignalReset.Text = "リセット"
        Me.btnTimerTimeSignalReset.UseVisualStyleBackColor = True
        '
        'btnTimerTimeSignalChange
        '
        Me.btnTimerTimeSignalChange.Location = New System.Drawing.Point(287, 92)
        Me.btnTimerTimeSignalChange.Name = "btnTimerTimeSignalChange"
        Me.btnTimerTimeSignalChange.Size = New System.Drawing.Size(49, 20)
        Me.btnTimerTimeSignalChange.TabIndex = 25
        Me.btnTimerTimeSignalChange.Text = "変更"
        Me.btnTimerTimeSignalChange.UseVisualStyleBackColor = True
        '
        'lblTimerTimeSignal
        '
        Me.lblTimerTimeSignal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTimerTimeSignal.Location = New System.Drawing.Point(36, 115)
        Me.lblTimerTimeSignal.Name = "lblTimerTimeSignal"
        Me.lblTimerTimeSignal.Size = New System.Drawing.Size(300, 15)
        Me.lblTimerTimeSignal.TabIndex = 24
        Me.lblTimerTimeSignal.Text = "時報"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(6, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(97, 14)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "時報"
        '
        'SoundChange
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(424, 195)
        Me.Controls.Add(Me.tagSound)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SoundChange"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "効果音変更"
        Me.TopMost = True
        Me.tagSound.ResumeLayout(False)
        Me.tagCommon.ResumeLayout(False)
        Me.tagStopWatch.ResumeLayout(False)
        Me.tagTimerAlarm.ResumeLayout(False)
        Me.tagFishing.ResumeLayout(False)
        Me.tagPetBag.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tagSound As System.Windows.Forms.TabControl
    Friend WithEvents tagStopWatch As System.Windows.Forms.TabPage
    Friend WithEvents tagCommon As System.Windows.Forms.TabPage
    Friend WithEvents tagTimerAlarm As System.Windows.Forms.TabPage
    Friend WithEvents tagFishing As System.Windows.Forms.TabPage
    Friend WithEvents tagPetBag As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblCommonSubmit As System.Windows.Forms.Label
    Friend WithEvents lblCommonInput As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblCommonClose As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblStopWatchReset As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblStopWatchStop As System.Windows.Forms.Label
    Friend WithEvents lblStopWatchStart As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblTimerAlarmAlarm As System.Windows.Forms.Label
    Friend WithEvents lblTimerAlarmStartStop As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lblFishingHook As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lblPetBagStop As System.Windows.Forms.Label
    Friend WithEvents lblPetBagStart As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents btnCommonInputChange As System.Windows.Forms.Button
    Friend WithEvents btnCommonCloseReset As System.Windows.Forms.Button
    Friend WithEvents btnCommonCloseChange As System.Windows.Forms.Button
    Friend WithEvents btnCommonSubmitReset As System.Windows.Forms.Button
    Friend WithEvents btnCommonSubmitChange As System.Windows.Forms.Button
    Friend WithEvents btnCommonInputReset As System.Windows.Forms.Button
    Friend WithEvents btnStopWatchResetReset As System.Windows.Forms.Button
    Friend WithEvents btnStopWatchResetChange As System.Windows.Forms.Button
    Friend WithEvents btnStopWatchStopReset As System.Windows.Forms.Button
    Friend WithEvents btnStopWatchStopChange As System.Windows.Forms.Button
    Friend WithEvents btnStopWatchStartReset As System.Windows.Forms.Button
    Friend WithEvents btnStopWatchStartChange As System.Windows.Forms.Button
    Friend WithEvents btnTimerAlarmAlarmReset As System.Windows.Forms.Button
    Friend WithEvents btnTimerAlarmAlarmChange As System.Windows.Forms.Button
    Friend WithEvents btnTimerAlarmStartStopReset As System.Windows.Forms.Button
    Friend WithEvents btnTimerAlarmStartStopChange As System.Windows.Forms.Button
    Friend WithEvents btnFishingHookReset As System.Windows.Forms.Button
    Friend WithEvents btnFishingHookChange As System.Windows.Forms.Button
    Friend WithEvents btnPetBagStopReset As System.Windows.Forms.Button
    Friend WithEvents btnPetBagStopChange As System.Windows.Forms.Button
    Friend WithEvents btnPetBagStartReset As System.Windows.Forms.Button
    Friend WithEvents btnPetBagStartChange As System.Windows.Forms.Button
    Friend WithEvents btnFishingStopReset As System.Windows.Forms.Button
    Friend WithEvents btnFishingStopChange As System.Windows.Forms.Button
    Friend WithEvents btnFishingStartReset As System.Windows.Forms.Button
    Friend WithEvents btnFishingStartChange As System.Windows.Forms.Button
    Friend WithEvents lblFishingStop As System.Windows.Forms.Label
    Friend WithEvents lblFishingStart As System.Windows.Forms.Label
    Friend WithEvents ofdSound As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnCommonClosePlay As System.Windows.Forms.Button
    Friend WithEvents btnCommonSubmitPlay As System.Windows.Forms.Button
    Friend WithEvents btnCommonInputPlay As System.Windows.Forms.Button
    Friend WithEvents btnStopWatchResetPlay As System.Windows.Forms.Button
    Friend WithEvents btnStopWatchStopPlay As System.Windows.Forms.Button
    Friend WithEvents btnStopWatchStartPlay As System.Windows.Forms.Button
    Friend WithEvents btnTimerAlarmAlarmPlay As System.Windows.Forms.Button
    Friend WithEvents btnTimerAlarmStartStopPlay As System.Windows.Forms.Button
    Friend WithEvents btnFishingHookPlay As System.Windows.Forms.Button
    Friend WithEvents btnFishingStopPlay As System.Windows.Forms.Button
    Friend WithEvents btnFishingStartPlay As System.Windows.Forms.Button
    Friend WithEvents btnPetBagStopPlay As System.Windows.Forms.Button
    Friend WithEvents btnPetBagStartPlay As System.Windows.Forms.Button
    Friend WithEvents btnTimerTimeSignalPlay As System.Windows.Forms.Button
    Friend WithEvents btnTimerTimeSignalReset As System.Windows.Forms.Button
    Friend WithEvents btnTimerTimeSignalChange As System.Windows.Forms.Button
    Friend WithEvents lblTimerTimeSignal As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
