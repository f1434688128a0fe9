<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class bmenu
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナによって必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.BmenuSealClockLink = New System.Windows.Forms.PictureBox
        Me.BmenuClose = New System.Windows.Forms.PictureBox
        Me.BmenuSeagle = New System.Windows.Forms.PictureBox
        Me.BmenuSRSS = New System.Windows.Forms.PictureBox
        Me.BmenuSkinBBS = New System.Windows.Forms.PictureBox
        Me.BmenuToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.BmenuSound = New System.Windows.Forms.PictureBox
        Me.BmenuHelp = New System.Windows.Forms.PictureBox
        Me.BmenuPetFreetimer = New System.Windows.Forms.PictureBox
        Me.BmenuPetAuto = New System.Windows.Forms.PictureBox
        Me.BmenuPet8min = New System.Windows.Forms.PictureBox
        Me.BmenuPetbag = New System.Windows.Forms.PictureBox
        Me.BmenuFishing = New System.Windows.Forms.PictureBox
        Me.BmenuSealCalc = New System.Windows.Forms.PictureBox
        Me.BmenuImadoko = New System.Windows.Forms.PictureBox
        Me.BmenuExp = New System.Windows.Forms.PictureBox
        Me.BmenuPetDB = New System.Windows.Forms.PictureBox
        Me.BmenuItemDB = New System.Windows.Forms.PictureBox
        Me.BmenuNextpage = New System.Windows.Forms.PictureBox
        Me.BmenuContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.BmenuMnuEnd = New System.Windows.Forms.ToolStripMenuItem
        CType(Me.BmenuSealClockLink, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BmenuClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BmenuSeagle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BmenuSRSS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BmenuSkinBBS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BmenuSound, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BmenuHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BmenuPetFreetimer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BmenuPetAuto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BmenuPet8min, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BmenuPetbag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BmenuFishing, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BmenuSealCalc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BmenuImadoko, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BmenuExp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BmenuPetDB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BmenuItemDB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BmenuNextpage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BmenuContextMenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'BmenuSealClockLink
        '
        Me.BmenuSealClockLink.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BmenuSealClockLink.Location = New System.Drawing.Point(4, 20)
        Me.BmenuSealClockLink.Margin = New System.Windows.Forms.Padding(0)
        Me.BmenuSealClockLink.Name = "BmenuSealClockLink"
        Me.BmenuSealClockLink.Size = New System.Drawing.Size(58, 22)
        Me.BmenuSealClockLink.TabIndex = 0
        Me.BmenuSealClockLink.TabStop = False
        Me.BmenuToolTip.SetToolTip(Me.BmenuSealClockLink, "SealClock配布ページへ行きます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "最新版をチェックしてみてください！")
        '
        'BmenuClose
        '
        Me.BmenuClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BmenuClose.Location = New System.Drawing.Point(52, 5)
        Me.BmenuClose.Margin = New System.Windows.Forms.Padding(0)
        Me.BmenuClose.Name = "BmenuClose"
        Me.BmenuClose.Size = New System.Drawing.Size(11, 11)
        Me.BmenuClose.TabIndex = 1
        Me.BmenuClose.TabStop = False
        Me.BmenuToolTip.SetToolTip(Me.BmenuClose, "このボタンメニューを閉じます。")
        '
        'BmenuSeagle
        '
        Me.BmenuSeagle.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BmenuSeagle.Location = New System.Drawing.Point(4, 268)
        Me.BmenuSeagle.Margin = New System.Windows.Forms.Padding(0)
        Me.BmenuSeagle.Name = "BmenuSeagle"
        Me.BmenuSeagle.Size = New System.Drawing.Size(58, 18)
        Me.BmenuSeagle.TabIndex = 2
        Me.BmenuSeagle.TabStop = False
        Me.BmenuToolTip.SetToolTip(Me.BmenuSeagle, "Sealのことなら何でも検索OK！な" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Seagleは、ここを押してください。")
        '
        'BmenuSRSS
        '
        Me.BmenuSRSS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BmenuSRSS.Location = New System.Drawing.Point(4, 250)
        Me.BmenuSRSS.Margin = New System.Windows.Forms.Padding(0)
        Me.BmenuSRSS.Name = "BmenuSRSS"
        Me.BmenuSRSS.Size = New System.Drawing.Size(58, 18)
        Me.BmenuSRSS.TabIndex = 3
        Me.BmenuSRSS.TabStop = False
        Me.BmenuToolTip.SetToolTip(Me.BmenuSRSS, "スキルの計算や、詳細を調べたり出来る" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "スキルシミュレータです。")
        '
        'BmenuSkinBBS
        '
        Me.BmenuSkinBBS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BmenuSkinBBS.Location = New System.Drawing.Point(4, 232)
        Me.BmenuSkinBBS.Margin = New System.Windows.Forms.Padding(0)
        Me.BmenuSkinBBS.Name = "BmenuSkinBBS"
        Me.BmenuSkinBBS.Size = New System.Drawing.Size(58, 18)
        Me.BmenuSkinBBS.TabIndex = 4
        Me.BmenuSkinBBS.TabStop = False
        Me.BmenuToolTip.SetToolTip(Me.BmenuSkinBBS, "新しいスキンは、ここでチェック！" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "スキンを描いたら投稿もしてください♪")
        '
        'BmenuSound
        '
        Me.BmenuSound.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BmenuSound.Location = New System.Drawing.Point(4, 210)
        Me.BmenuSound.Margin = New System.Windows.Forms.Padding(0)
        Me.BmenuSound.Name = "BmenuSound"
        Me.BmenuSound.Size = New System.Drawing.Size(29, 16)
        Me.BmenuSound.TabIndex = 5
        Me.BmenuSound.TabStop = False
        Me.BmenuToolTip.SetToolTip(Me.BmenuSound, "効果音の変更が出来ます。")
        '
        'BmenuHelp
        '
        Me.BmenuHelp.Cursor = System.Windows.Forms.Cursors.Help
        Me.BmenuHelp.Location = New System.Drawing.Point(33, 210)
        Me.BmenuHelp.Margin = New System.Windows.Forms.Padding(0)
        Me.BmenuHelp.Name = "BmenuHelp"
        Me.BmenuHelp.Size = New System.Drawing.Size(29, 16)
        Me.BmenuHelp.TabIndex = 6
        Me.BmenuHelp.TabStop = False
        Me.BmenuToolTip.SetToolTip(Me.BmenuHelp, "詳しいヘルプを表示します。使い方でわからないことが" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "あったら開いてね！　")
        '
        'BmenuPetFreetimer
        '
        Me.BmenuPetFreetimer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BmenuPetFreetimer.Location = New System.Drawing.Point(4, 189)
        Me.BmenuPetFreetimer.Margin = New System.Windows.Forms.Padding(0)
        Me.BmenuPetFreetimer.Name = "BmenuPetFreetimer"
        Me.BmenuPetFreetimer.Size = New System.Drawing.Size(58, 15)
        Me.BmenuPetFreetimer.TabIndex = 7
        Me.BmenuPetFreetimer.TabStop = False
        Me.BmenuToolTip.SetToolTip(Me.BmenuPetFreetimer, "ペットのごはんタイマーで、自由な時間を計測させるためのモードです。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "クリックすると時間入力ウィンドウが出ます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "本" & _
                "体側で、Ctrl+Fでも有効になります。")
        '
        'BmenuPetAuto
        '
        Me.BmenuPetAuto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BmenuPetAuto.Location = New System.Drawing.Point(4, 174)
        Me.BmenuPetAuto.Margin = New System.Windows.Forms.Padding(0)
        Me.BmenuPetAuto.Name = "BmenuPetAuto"
        Me.BmenuPetAuto.Size = New System.Drawing.Size(29, 15)
        Me.BmenuPetAuto.TabIndex = 8
        Me.BmenuPetAuto.TabStop = False
        Me.BmenuToolTip.SetToolTip(Me.BmenuPetAuto, "ペットのごはんタイマーで自動的に再計測させるためのモードです。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "本体側で、Ctrl+Sでも有効になります。")
        '
        'BmenuPet8min
        '
        Me.BmenuPet8min.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BmenuPet8min.Location = New System.Drawing.Point(33, 174)
        Me.BmenuPet8min.Margin = New System.Windows.Forms.Padding(0)
        Me.BmenuPet8min.Name = "BmenuPet8min"
        Me.BmenuPet8min.Size = New System.Drawing.Size(29, 15)
        Me.BmenuPet8min.TabIndex = 9
        Me.BmenuPet8min.TabStop = False
        Me.BmenuToolTip.SetToolTip(Me.BmenuPet8min, "ペットのごはんタイマーで、ごはん２回分の8分間隔で計測" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "させるためのモードです。本体側でCtrl+Dでも有効になります。")
        '
        'BmenuPetbag
        '
        Me.BmenuPetbag.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BmenuPetbag.Location = New System.Drawing.Point(4, 48)
        Me.BmenuPetbag.Margin = New System.Windows.Forms.Padding(0)
        Me.BmenuPetbag.Name = "BmenuPetbag"
        Me.BmenuPetbag.Size = New System.Drawing.Size(29, 30)
        Me.BmenuPetbag.TabIndex = 10
        Me.BmenuPetbag.TabStop = False
        Me.BmenuToolTip.SetToolTip(Me.BmenuPetbag, "ペットのお弁当かばん計算機を起動します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ctrl+Shift+O でも起動します。")
        '
        'BmenuFishing
        '
        Me.BmenuFishing.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BmenuFishing.Location = New System.Drawing.Point(33, 48)
        Me.BmenuFishing.Margin = New System.Windows.Forms.Padding(0)
        Me.BmenuFishing.Name = "BmenuFishing"
        Me.BmenuFishing.Size = New System.Drawing.Size(29, 30)
        Me.BmenuFishing.TabIndex = 11
        Me.BmenuFishing.TabStop = False
        Me.BmenuToolTip.SetToolTip(Me.BmenuFishing, "釣りに特化したタイマー、釣りキチタイマーを起動します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ctrl+Shift+F でも起動できます。")
        '
        'BmenuSealCalc
        '
        Me.BmenuSealCalc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BmenuSealCalc.Location = New System.Drawing.Point(4, 78)
        Me.BmenuSealCalc.Margin = New System.Windows.Forms.Padding(0)
        Me.BmenuSealCalc.Name = "BmenuSealCalc"
        Me.BmenuSealCalc.Size = New System.Drawing.Size(29, 30)
        Me.BmenuSealCalc.TabIndex = 12
        Me.BmenuSealCalc.TabStop = False
        Me.BmenuToolTip.SetToolTip(Me.BmenuSealCalc, "簡易電卓 SealCalcを起動します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ctrl+Shift+C でも起動します。")
        '
        'BmenuImadoko
        '
        Me.BmenuImadoko.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BmenuImadoko.Location = New System.Drawing.Point(33, 78)
        Me.BmenuImadoko.Margin = New System.Windows.Forms.Padding(0)
        Me.BmenuImadoko.Name = "BmenuImadoko"
        Me.BmenuImadoko.Size = New System.Drawing.Size(29, 30)
        Me.BmenuImadoko.TabIndex = 13
        Me.BmenuImadoko.TabStop = False
        Me.BmenuToolTip.SetToolTip(Me.BmenuImadoko, "Seal内の位置検索が出来る、いまどこ？ブラウザを起動します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ctrl+Shift+" & _
                "S でも起動しますよ♪")
        '
        'BmenuExp
        '
        Me.BmenuExp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BmenuExp.Location = New System.Drawing.Point(4, 108)
        Me.BmenuExp.Margin = New System.Windows.Forms.Padding(0)
        Me.BmenuExp.Name = "BmenuExp"
        Me.BmenuExp.Size = New System.Drawing.Size(29, 30)
        Me.BmenuExp.TabIndex = 14
        Me.BmenuExp.TabStop = False
        Me.BmenuToolTip.SetToolTip(Me.BmenuExp, "バイルの経験値などの情報を計算するEXPlorer(経験値計算機)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "を起動します。Ctrl+Shift+Z でも起動しますよ！")
        '
        'BmenuPetDB
        '
        Me.BmenuPetDB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BmenuPetDB.Location = New System.Drawing.Point(33, 108)
        Me.BmenuPetDB.Margin = New System.Windows.Forms.Padding(0)
        Me.BmenuPetDB.Name = "BmenuPetDB"
        Me.BmenuPetDB.Size = New System.Drawing.Size(29, 30)
        Me.BmenuPetDB.TabIndex = 15
        Me.BmenuPetDB.TabStop = False
        Me.BmenuToolTip.SetToolTip(Me.BmenuPetDB, "ペットのことなら何でも調べられる？ペットデータベースを起動します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ctrl+Pでも起動しますよ♪")
        '
        'BmenuItemDB
        '
        Me.BmenuItemDB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BmenuItemDB.Location = New System.Drawing.Point(4, 138)
        Me.BmenuItemDB.Margin = New System.Windows.Forms.Padding(0)
        Me.BmenuItemDB.Name = "BmenuItemDB"
        Me.BmenuItemDB.Size = New System.Drawing.Size(29, 30)
        Me.BmenuItemDB.TabIndex = 16
        Me.BmenuItemDB.TabStop = False
        Me.BmenuToolTip.SetToolTip(Me.BmenuItemDB, "アイテムデータベースを起動します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ctrl+I でも起動しますよ♪")
        '
        'BmenuNextpage
        '
        Me.BmenuNextpage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BmenuNextpage.Location = New System.Drawing.Point(33, 138)
        Me.BmenuNextpage.Margin = New System.Windows.Forms.Padding(0)
        Me.BmenuNextpage.Name = "BmenuNextpage"
        Me.BmenuNextpage.Size = New System.Drawing.Size(29, 30)
        Me.BmenuNextpage.TabIndex = 17
        Me.BmenuNextpage.TabStop = False
        Me.BmenuToolTip.SetToolTip(Me.BmenuNextpage, "ボタンメニューのページを切替えます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（現在未実装です。将来的に機能が増えた時のための対策です）")
        '
        'BmenuContextMenuStrip
        '
        Me.BmenuContextMenuStrip.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BmenuContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BmenuMnuEnd})
        Me.BmenuContextMenuStrip.Name = "BmenuContextMenuStrip"
        Me.BmenuContextMenuStrip.Size = New System.Drawing.Size(95, 26)
        '
        'BmenuMnuEnd
        '
        Me.BmenuMnuEnd.Name = "BmenuMnuEnd"
        Me.BmenuMnuEnd.Size = New System.Drawing.Size(152, 22)
        Me.BmenuMnuEnd.Text = "終了"
        '
        'bmenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Lime
        Me.ClientSize = New System.Drawing.Size(108, 295)
        Me.ContextMenuStrip = Me.BmenuContextMenuStrip
        Me.Controls.Add(Me.BmenuNextpage)
        Me.Controls.Add(Me.BmenuItemDB)
        Me.Controls.Add(Me.BmenuPetDB)
        Me.Controls.Add(Me.BmenuExp)
        Me.Controls.Add(Me.BmenuImadoko)
        Me.Controls.Add(Me.BmenuSealCalc)
        Me.Controls.Add(Me.BmenuFishing)
        Me.Controls.Add(Me.BmenuPetbag)
        Me.Controls.Add(Me.BmenuPet8min)
        Me.Controls.Add(Me.BmenuPetAuto)
        Me.Controls.Add(Me.BmenuPetFreetimer)
        Me.Controls.Add(Me.BmenuHelp)
        Me.Controls.Add(Me.BmenuSound)
        Me.Controls.Add(Me.BmenuSkinBBS)
        Me.Controls.Add(Me.BmenuSRSS)
        Me.Controls.Add(Me.BmenuSeagle)
        Me.Controls.Add(Me.BmenuClose)
        Me.Controls.Add(Me.BmenuSealClockLink)
        Me.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "bmenu"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "bmenu"
        CType(Me.BmenuSealClockLink, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BmenuClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BmenuSeagle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BmenuSRSS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BmenuSkinBBS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BmenuSound, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BmenuHelp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BmenuPetFreetimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BmenuPetAuto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BmenuPet8min, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BmenuPetbag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BmenuFishing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BmenuSealCalc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BmenuImadoko, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BmenuExp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BmenuPetDB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BmenuItemDB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BmenuNextpage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BmenuContextMenuStrip.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BmenuSealClockLink As System.Windows.Forms.PictureBox
    Friend WithEvents BmenuClose As System.Windows.Forms.PictureBox
    Friend WithEvents BmenuSeagle As System.Windows.Forms.PictureBox
    Friend WithEvents BmenuSRSS As System.Windows.Forms.PictureBox
    Friend WithEvents BmenuSkinBBS As System.Windows.Forms.PictureBox
    Friend WithEvents BmenuToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents BmenuSound As System.Windows.Forms.PictureBox
    Friend WithEvents BmenuHelp As System.Windows.Forms.PictureBox
    Friend WithEvents BmenuPetFreetimer As System.Windows.Forms.PictureBox
    Friend WithEvents BmenuPetAuto As System.Windows.Forms.PictureBox
    Friend WithEvents BmenuPet8min As System.Windows.Forms.PictureBox
    Friend WithEvents BmenuPetbag As System.Windows.Forms.PictureBox
    Friend WithEvents BmenuFishing As System.Windows.Forms.PictureBox
    Friend WithEvents BmenuSealCalc As System.Windows.Forms.PictureBox
    Friend WithEvents BmenuImadoko As System.Windows.Forms.PictureBox
    Friend WithEvents BmenuExp As System.Windows.Forms.PictureBox
    Friend WithEvents BmenuPetDB As System.Windows.Forms.PictureBox
    Friend WithEvents BmenuItemDB As System.Windows.Forms.PictureBox
    Friend WithEvents BmenuNextpage As System.Windows.Forms.PictureBox
    Friend WithEvents BmenuContextMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents BmenuMnuEnd As System.Windows.Forms.ToolStripMenuItem
End Class
