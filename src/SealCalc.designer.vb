<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SealCalc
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
        Me.ToolTipCalc = New System.Windows.Forms.ToolTip(Me.components)
        Me.ButtonKeisan = New System.Windows.Forms.PictureBox
        Me.ButtonBack = New System.Windows.Forms.PictureBox
        Me.ButtonC = New System.Windows.Forms.PictureBox
        Me.ButtonPower = New System.Windows.Forms.PictureBox
        Me.Button0 = New System.Windows.Forms.PictureBox
        Me.ButtonSlash = New System.Windows.Forms.PictureBox
        Me.Button1 = New System.Windows.Forms.PictureBox
        Me.Button2 = New System.Windows.Forms.PictureBox
        Me.Button3 = New System.Windows.Forms.PictureBox
        Me.Button4 = New System.Windows.Forms.PictureBox
        Me.Button5 = New System.Windows.Forms.PictureBox
        Me.Button6 = New System.Windows.Forms.PictureBox
        Me.ButtonKakeru = New System.Windows.Forms.PictureBox
        Me.ButtonMinus = New System.Windows.Forms.PictureBox
        Me.Button7 = New System.Windows.Forms.PictureBox
        Me.Button8 = New System.Windows.Forms.PictureBox
        Me.Button9 = New System.Windows.Forms.PictureBox
        Me.ButtonPlus = New System.Windows.Forms.PictureBox
        Me.segelscale = New System.Windows.Forms.Label
        Me.lblResult = New System.Windows.Forms.Label
        CType(Me.ButtonKeisan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonBack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonPower, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Button0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonSlash, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Button1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Button2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Button3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Button4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Button5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Button6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonKakeru, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonMinus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Button7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Button8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Button9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonPlus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonKeisan
        '
        Me.ButtonKeisan.BackColor = System.Drawing.Color.Transparent
        Me.ButtonKeisan.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonKeisan.Location = New System.Drawing.Point(12, 217)
        Me.ButtonKeisan.Name = "ButtonKeisan"
        Me.ButtonKeisan.Size = New System.Drawing.Size(92, 26)
        Me.ButtonKeisan.TabIndex = 3
        Me.ButtonKeisan.TabStop = False
        Me.ToolTipCalc.SetToolTip(Me.ButtonKeisan, "計算しますよ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Enterキーでもだいじょぶ！")
        '
        'ButtonBack
        '
        Me.ButtonBack.BackColor = System.Drawing.Color.Transparent
        Me.ButtonBack.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonBack.Location = New System.Drawing.Point(120, 217)
        Me.ButtonBack.Name = "ButtonBack"
        Me.ButtonBack.Size = New System.Drawing.Size(41, 26)
        Me.ButtonBack.TabIndex = 5
        Me.ButtonBack.TabStop = False
        Me.ToolTipCalc.SetToolTip(Me.ButtonBack, "入力した数字を1桁消します" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "BackSpaceキーでも入力できます")
        '
        'ButtonC
        '
        Me.ButtonC.BackColor = System.Drawing.Color.Transparent
        Me.ButtonC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonC.Location = New System.Drawing.Point(165, 217)
        Me.ButtonC.Name = "ButtonC"
        Me.ButtonC.Size = New System.Drawing.Size(41, 26)
        Me.ButtonC.TabIndex = 6
        Me.ButtonC.TabStop = False
        Me.ToolTipCalc.SetToolTip(Me.ButtonC, "表示をクリアしまふ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Deleteキーでもおっけ")
        '
        'ButtonPower
        '
        Me.ButtonPower.BackColor = System.Drawing.Color.Transparent
        Me.ButtonPower.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonPower.Location = New System.Drawing.Point(197, 4)
        Me.ButtonPower.Name = "ButtonPower"
        Me.ButtonPower.Size = New System.Drawing.Size(17, 19)
        Me.ButtonPower.TabIndex = 38
        Me.ButtonPower.TabStop = False
        Me.ToolTipCalc.SetToolTip(Me.ButtonPower, "SealCalcを終了しますよ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Escキーでも終了なのです")
        '
        'Button0
        '
        Me.Button0.BackColor = System.Drawing.Color.Transparent
        Me.Button0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button0.Location = New System.Drawing.Point(9, 185)
        Me.Button0.Name = "Button0"
        Me.Button0.Size = New System.Drawing.Size(98, 26)
        Me.Button0.TabIndex = 7
        Me.Button0.TabStop = False
        '
        'ButtonSlash
        '
        Me.ButtonSlash.BackColor = System.Drawing.Color.Transparent
        Me.ButtonSlash.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonSlash.Location = New System.Drawing.Point(120, 185)
        Me.ButtonSlash.Name = "ButtonSlash"
        Me.ButtonSlash.Size = New System.Drawing.Size(86, 26)
        Me.ButtonSlash.TabIndex = 8
        Me.ButtonSlash.TabStop = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Location = New System.Drawing.Point(9, 151)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(26, 26)
        Me.Button1.TabIndex = 23
        Me.Button1.TabStop = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Transparent
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.Location = New System.Drawing.Point(45, 151)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(26, 26)
        Me.Button2.TabIndex = 24
        Me.Button2.TabStop = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Transparent
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.Location = New System.Drawing.Point(81, 151)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(26, 26)
        Me.Button3.TabIndex = 25
        Me.Button3.TabStop = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Transparent
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button4.Location = New System.Drawing.Point(9, 118)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(26, 26)
        Me.Button4.TabIndex = 26
        Me.Button4.TabStop = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Transparent
        Me.Button5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button5.Location = New System.Drawing.Point(45, 118)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(26, 26)
        Me.Button5.TabIndex = 28
        Me.Button5.TabStop = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Transparent
        Me.Button6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button6.Location = New System.Drawing.Point(81, 118)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(26, 26)
        Me.Button6.TabIndex = 29
        Me.Button6.TabStop = False
        '
        'ButtonKakeru
        '
        Me.ButtonKakeru.BackColor = System.Drawing.Color.Transparent
        Me.ButtonKakeru.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonKakeru.Location = New System.Drawing.Point(120, 151)
        Me.ButtonKakeru.Name = "ButtonKakeru"
        Me.ButtonKakeru.Size = New System.Drawing.Size(86, 26)
        Me.ButtonKakeru.TabIndex = 30
        Me.ButtonKakeru.TabStop = False
        '
        'ButtonMinus
        '
        Me.ButtonMinus.BackColor = System.Drawing.Color.Transparent
        Me.ButtonMinus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonMinus.Location = New System.Drawing.Point(120, 118)
        Me.ButtonMinus.Name = "ButtonMinus"
        Me.ButtonMinus.Size = New System.Drawing.Size(86, 26)
        Me.ButtonMinus.TabIndex = 31
        Me.ButtonMinus.TabStop = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.Transparent
        Me.Button7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button7.Location = New System.Drawing.Point(9, 83)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(26, 26)
        Me.Button7.TabIndex = 32
        Me.Button7.TabStop = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.Transparent
        Me.Button8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button8.Location = New System.Drawing.Point(45, 83)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(26, 26)
        Me.Button8.TabIndex = 33
        Me.Button8.TabStop = False
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.Transparent
        Me.Button9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button9.Location = New System.Drawing.Point(81, 83)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(26, 26)
        Me.Button9.TabIndex = 34
        Me.Button9.TabStop = False
        '
        'ButtonPlus
        '
        Me.ButtonPlus.BackColor = System.Drawing.Color.Transparent
        Me.ButtonPlus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonPlus.Location = New System.Drawing.Point(120, 83)
        Me.ButtonPlus.Name = "ButtonPlus"
        Me.ButtonPlus.Size = New System.Drawing.Size(86, 26)
        Me.ButtonPlus.TabIndex = 35
        Me.ButtonPlus.TabStop = False
        '
        'segelscale
        '
        Me.segelscale.AutoSize = True
        Me.segelscale.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.segelscale.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.segelscale.Location = New System.Drawing.Point(88, 56)
        Me.segelscale.Name = "segelscale"
        Me.segelscale.Size = New System.Drawing.Size(77, 12)
        Me.segelscale.TabIndex = 36
        Me.segelscale.Text = "G N   M      K"
        '
        'lblResult
        '
        Me.lblResult.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblResult.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResult.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblResult.Location = New System.Drawing.Point(38, 39)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResult.Size = New System.Drawing.Size(158, 16)
        Me.lblResult.TabIndex = 37
        Me.lblResult.Text = "0"
        Me.lblResult.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SealCalc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(219, 252)
        Me.Controls.Add(Me.ButtonPower)
        Me.Controls.Add(Me.lblResult)
        Me.Controls.Add(Me.segelscale)
        Me.Controls.Add(Me.ButtonPlus)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.ButtonMinus)
        Me.Controls.Add(Me.ButtonKakeru)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ButtonSlash)
        Me.Controls.Add(Me.Button0)
        Me.Controls.Add(Me.ButtonC)
        Me.Controls.Add(Me.ButtonBack)
        Me.Controls.Add(Me.ButtonKeisan)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "SealCalc"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SealCalc"
        Me.ToolTipCalc.SetToolTip(Me, "簡易電卓です。小数点の計算はしません。")
        Me.TopMost = True
        CType(Me.ButtonKeisan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonBack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonPower, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Button0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonSlash, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Button1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Button2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Button3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Button4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Button5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Button6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonKakeru, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonMinus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Button7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Button8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Button9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonPlus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTipCalc As System.Windows.Forms.ToolTip
    Friend WithEvents ButtonKeisan As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonBack As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonC As System.Windows.Forms.PictureBox
    Friend WithEvents Button0 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonSlash As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.PictureBox
    Friend WithEvents Button2 As System.Windows.Forms.PictureBox
    Friend WithEvents Button3 As System.Windows.Forms.PictureBox
    Friend WithEvents Button4 As System.Windows.Forms.PictureBox
    Friend WithEvents Button5 As System.Windows.Forms.PictureBox
    Friend WithEvents Button6 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonKakeru As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonMinus As System.Windows.Forms.PictureBox
    Friend WithEvents Button7 As System.Windows.Forms.PictureBox
    Friend WithEvents Button8 As System.Windows.Forms.PictureBox
    Friend WithEvents Button9 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonPlus As System.Windows.Forms.PictureBox
    Friend WithEvents segelscale As System.Windows.Forms.Label
    Friend WithEvents lblResult As System.Windows.Forms.Label
    Friend WithEvents ButtonPower As System.Windows.Forms.PictureBox

End Class
