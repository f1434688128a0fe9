<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PetBag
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
        Me.components = New System.ComponentModel.Container
        Me.lblResult = New System.Windows.Forms.Label
        Me.tmrDisp = New System.Windows.Forms.Timer(Me.components)
        Me.PetbagToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblInputBait = New System.Windows.Forms.Label
        Me.lblTime = New System.Windows.Forms.Label
        Me.lblEndDate = New System.Windows.Forms.Label
        Me.lblShutdown = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblResult
        '
        Me.lblResult.BackColor = System.Drawing.Color.White
        Me.lblResult.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblResult.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblResult.Location = New System.Drawing.Point(204, 185)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResult.Size = New System.Drawing.Size(50, 14)
        Me.lblResult.TabIndex = 39
        Me.lblResult.Text = "0"
        Me.lblResult.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tmrDisp
        '
        Me.tmrDisp.Interval = 500
        '
        'lblInputBait
        '
        Me.lblInputBait.AutoSize = True
        Me.lblInputBait.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.lblInputBait.Location = New System.Drawing.Point(81, 82)
        Me.lblInputBait.Name = "lblInputBait"
        Me.lblInputBait.Size = New System.Drawing.Size(48, 12)
        Me.lblInputBait.TabIndex = 46
        Me.lblInputBait.Text = "エサ個数"
        '
        'lblTime
        '
        Me.lblTime.AutoSize = True
        Me.lblTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.lblTime.Location = New System.Drawing.Point(81, 99)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(73, 12)
        Me.lblTime.TabIndex = 47
        Me.lblTime.Text = "終了残り時間"
        '
        'lblEndDate
        '
        Me.lblEndDate.AutoSize = True
        Me.lblEndDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.lblEndDate.Location = New System.Drawing.Point(81, 116)
        Me.lblEndDate.Name = "lblEndDate"
        Me.lblEndDate.Size = New System.Drawing.Size(77, 12)
        Me.lblEndDate.TabIndex = 53
        Me.lblEndDate.Text = "終了予定時刻"
        '
        'lblShutdown
        '
        Me.lblShutdown.AutoSize = True
        Me.lblShutdown.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.lblShutdown.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShutdown.ForeColor = System.Drawing.Color.Red
        Me.lblShutdown.Location = New System.Drawing.Point(180, 82)
        Me.lblShutdown.Name = "lblShutdown"
        Me.lblShutdown.Size = New System.Drawing.Size(103, 12)
        Me.lblShutdown.TabIndex = 57
        Me.lblShutdown.Text = "シャットダウンします"
        '
        'PetBag
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(508, 305)
        Me.Controls.Add(Me.lblShutdown)
        Me.Controls.Add(Me.lblEndDate)
        Me.Controls.Add(Me.lblTime)
        Me.Controls.Add(Me.lblInputBait)
        Me.Controls.Add(Me.lblResult)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "PetBag"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ペットかばんタイマー"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblResult As System.Windows.Forms.Label
    Friend WithEvents tmrDisp As System.Windows.Forms.Timer
    Friend WithEvents PetbagToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents lblInputBait As System.Windows.Forms.Label
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents lblEndDate As System.Windows.Forms.Label
    Friend WithEvents lblShutdown As System.Windows.Forms.Label
End Class
