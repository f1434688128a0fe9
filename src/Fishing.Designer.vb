<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Fishing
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
        Me.components = New System.ComponentModel.Container
        Me.lblResult = New System.Windows.Forms.Label
        Me.tmrDisp = New System.Windows.Forms.Timer(Me.components)
        Me.FishToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnStart = New System.Windows.Forms.PictureBox
        Me.btnStop = New System.Windows.Forms.PictureBox
        Me.btnFishhook = New System.Windows.Forms.PictureBox
        Me.lblInputBait = New System.Windows.Forms.Label
        Me.lblTime = New System.Windows.Forms.Label
        Me.lblEndDate = New System.Windows.Forms.Label
        Me.lblTsuribari = New System.Windows.Forms.Label
        CType(Me.btnStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnStop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnFishhook, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblResult
        '
        Me.lblResult.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.lblResult.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblResult.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblResult.Location = New System.Drawing.Point(358, 177)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResult.Size = New System.Drawing.Size(84, 16)
        Me.lblResult.TabIndex = 39
        Me.lblResult.Text = "0"
        Me.lblResult.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tmrDisp
        '
        Me.tmrDisp.Interval = 500
        '
        'btnStart
        '
        Me.btnStart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStart.Location = New System.Drawing.Point(383, 107)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(86, 25)
        Me.btnStart.TabIndex = 55
        Me.btnStart.TabStop = False
        Me.FishToolTip.SetToolTip(Me.btnStart, "タイマーを開始する時、押してください。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "釣りエサ個数を入力してないと、押せません。")
        '
        'btnStop
        '
        Me.btnStop.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStop.Location = New System.Drawing.Point(291, 107)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(86, 25)
        Me.btnStop.TabIndex = 54
        Me.btnStop.TabStop = False
        Me.FishToolTip.SetToolTip(Me.btnStop, "タイマーを停止する時、押してください。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "タイマー稼動前は押せませんよ。")
        '
        'btnFishhook
        '
        Me.btnFishhook.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFishhook.Location = New System.Drawing.Point(199, 107)
        Me.btnFishhook.Name = "btnFishhook"
        Me.btnFishhook.Size = New System.Drawing.Size(86, 25)
        Me.btnFishhook.TabIndex = 52
        Me.btnFishhook.TabStop = False
        Me.FishToolTip.SetToolTip(Me.btnFishhook, "アイテムモールの黄金の釣り針を使用する場合、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "このボタンをクリックしてください。")
        '
        'lblInputBait
        '
        Me.lblInputBait.AutoSize = True
        Me.lblInputBait.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.lblInputBait.Location = New System.Drawing.Point(208, 22)
        Me.lblInputBait.Name = "lblInputBait"
        Me.lblInputBait.Size = New System.Drawing.Size(68, 12)
        Me.lblInputBait.TabIndex = 46
        Me.lblInputBait.Text = "釣りエサ個数"
        '
        'lblTime
        '
        Me.lblTime.AutoSize = True
        Me.lblTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.lblTime.Location = New System.Drawing.Point(208, 44)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(73, 12)
        Me.lblTime.TabIndex = 47
        Me.lblTime.Text = "終了残り時間"
        '
        'lblEndDate
        '
        Me.lblEndDate.AutoSize = True
        Me.lblEndDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.lblEndDate.Location = New System.Drawing.Point(208, 66)
        Me.lblEndDate.Name = "lblEndDate"
        Me.lblEndDate.Size = New System.Drawing.Size(77, 12)
        Me.lblEndDate.TabIndex = 53
        Me.lblEndDate.Text = "終了予定時刻"
        '
        'lblTsuribari
        '
        Me.lblTsuribari.AutoSize = True
        Me.lblTsuribari.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.lblTsuribari.Location = New System.Drawing.Point(359, 22)
        Me.lblTsuribari.Name = "lblTsuribari"
        Me.lblTsuribari.Size = New System.Drawing.Size(107, 12)
        Me.lblTsuribari.TabIndex = 56
        Me.lblTsuribari.Text = "黄金の釣り針使用中"
        '
        'Fishing
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(484, 279)
        Me.Controls.Add(Me.lblTsuribari)
        Me.Controls.Add(Me.btnStart)
        Me.Controls.Add(Me.btnStop)
        Me.Controls.Add(Me.lblEndDate)
        Me.Controls.Add(Me.btnFishhook)
        Me.Controls.Add(Me.lblTime)
        Me.Controls.Add(Me.lblInputBait)
        Me.Controls.Add(Me.lblResult)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Fishing"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "釣りキチ タイマー"
        CType(Me.btnStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnStop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnFishhook, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblResult As System.Windows.Forms.Label
    Friend WithEvents tmrDisp As System.Windows.Forms.Timer
    Friend WithEvents FishToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents lblInputBait As System.Windows.Forms.Label
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents btnFishhook As System.Windows.Forms.PictureBox
    Friend WithEvents lblEndDate As System.Windows.Forms.Label
    Friend WithEvents btnStop As System.Windows.Forms.PictureBox
    Friend WithEvents btnStart As System.Windows.Forms.PictureBox
    Friend WithEvents lblTsuribari As System.Windows.Forms.Label
End Class
