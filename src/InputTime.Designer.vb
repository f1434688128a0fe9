<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InputTime
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer
    Friend WithEvents lblResult As System.Windows.Forms.Label
    Friend WithEvents ButtonPower As System.Windows.Forms.PictureBox
    Friend WithEvents Button9 As System.Windows.Forms.PictureBox
    Friend WithEvents Button8 As System.Windows.Forms.PictureBox
    Friend WithEvents Button6 As System.Windows.Forms.PictureBox
    Friend WithEvents Button7 As System.Windows.Forms.PictureBox
    Friend WithEvents Button5 As System.Windows.Forms.PictureBox
    Friend WithEvents Button3 As System.Windows.Forms.PictureBox
    Friend WithEvents Button4 As System.Windows.Forms.PictureBox
    Friend WithEvents Button2 As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.PictureBox
    Friend WithEvents Button0 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonMin As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonSec As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonClear As System.Windows.Forms.PictureBox
    Friend WithEvents tmrDisp As System.Windows.Forms.Timer
    Friend WithEvents ButtonSubmit As System.Windows.Forms.PictureBox
    Friend WithEvents InputToolTip As System.Windows.Forms.ToolTip

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblResult = New System.Windows.Forms.Label()
        Me.tmrDisp = New System.Windows.Forms.Timer(Me.components)
        Me.ButtonSubmit = New System.Windows.Forms.PictureBox()
        Me.ButtonClear = New System.Windows.Forms.PictureBox()
        Me.ButtonSec = New System.Windows.Forms.PictureBox()
        Me.ButtonMin = New System.Windows.Forms.PictureBox()
        Me.ButtonPower = New System.Windows.Forms.PictureBox()
        Me.Button9 = New System.Windows.Forms.PictureBox()
        Me.Button8 = New System.Windows.Forms.PictureBox()
        Me.Button6 = New System.Windows.Forms.PictureBox()
        Me.Button7 = New System.Windows.Forms.PictureBox()
        Me.Button5 = New System.Windows.Forms.PictureBox()
        Me.Button3 = New System.Windows.Forms.PictureBox()
        Me.Button4 = New System.Windows.Forms.PictureBox()
        Me.Button2 = New System.Windows.Forms.PictureBox()
        Me.Button1 = New System.Windows.Forms.PictureBox()
        Me.Button0 = New System.Windows.Forms.PictureBox()
        Me.InputToolTip = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.ButtonSubmit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonClear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonSec, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonMin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonPower, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Button9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Button8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Button6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Button7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Button5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Button3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Button4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Button2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Button1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Button0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblResult
        '
        Me.lblResult.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblResult.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblResult.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblResult.Location = New System.Drawing.Point(66, 37)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResult.Size = New System.Drawing.Size(129, 16)
        Me.lblResult.TabIndex = 39
        Me.lblResult.Text = "0"
        Me.lblResult.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tmrDisp
        '
        Me.tmrDisp.Interval = 500
        '
        'ButtonSubmit
        '
        Me.ButtonSubmit.BackColor = System.Drawing.Color.Transparent
        Me.ButtonSubmit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonSubmit.Location = New System.Drawing.Point(120, 178)
        Me.ButtonSubmit.Name = "ButtonSubmit"
        Me.ButtonSubmit.Size = New System.Drawing.Size(87, 26)
        Me.ButtonSubmit.TabIndex = 43
        Me.ButtonSubmit.TabStop = False
        Me.InputToolTip.SetToolTip(Me.ButtonSubmit, "このボタンを押さないと、時間が決定されませんよ。" & vbCrLf & "Enterキーで入力することも出来ます。")
        '
        'ButtonClear
        '
        Me.ButtonClear.BackColor = System.Drawing.Color.Transparent
        Me.ButtonClear.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonClear.Location = New System.Drawing.Point(120, 146)
        Me.ButtonClear.Name = "ButtonClear"
        Me.ButtonClear.Size = New System.Drawing.Size(87, 26)
        Me.ButtonClear.TabIndex = 42
        Me.ButtonClear.TabStop = False
        Me.InputToolTip.SetToolTip(Me.ButtonClear, "表示部をクリアします。" & vbCrLf & "Deleteキーでもおっけ。")
        '
        'ButtonSec
        '
        Me.ButtonSec.BackColor = System.Drawing.Color.Transparent
        Me.ButtonSec.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonSec.Location = New System.Drawing.Point(121, 116)
        Me.ButtonSec.Name = "ButtonSec"
        Me.ButtonSec.Size = New System.Drawing.Size(86, 26)
        Me.ButtonSec.TabIndex = 41
        Me.ButtonSec.TabStop = False
        Me.InputToolTip.SetToolTip(Me.ButtonSec, "ディスプレイの時間の入力フォーカスを" & vbCrLf & "切り替えます。")
        '
        'ButtonMin
        '
        Me.ButtonMin.BackColor = System.Drawing.Color.Transparent
        Me.ButtonMin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonMin.Location = New System.Drawing.Point(121, 84)
        Me.ButtonMin.Name = "ButtonMin"
        Me.ButtonMin.Size = New System.Drawing.Size(86, 26)
        Me.ButtonMin.TabIndex = 40
        Me.ButtonMin.TabStop = False
        Me.InputToolTip.SetToolTip(Me.ButtonMin, "ディスプレイ時間の入力フォーカスを" & vbCrLf & "切り替えます。")
        '
        'ButtonPower
        '
        Me.ButtonPower.BackColor = System.Drawing.Color.Transparent
        Me.ButtonPower.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonPower.Location = New System.Drawing.Point(196, 5)
        Me.ButtonPower.Name = "ButtonPower"
        Me.ButtonPower.Size = New System.Drawing.Size(17, 19)
        Me.ButtonPower.TabIndex = 38
        Me.ButtonPower.TabStop = False
        Me.InputToolTip.SetToolTip(Me.ButtonPower, "入力ウィンドウを閉じます。Escキーでもおっけ。" & vbCrLf & "ただし、時間入力して決定を押してないと、時間は" & vbCrLf & "セットされません。")
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.Transparent
        Me.Button9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button9.Location = New System.Drawing.Point(80, 84)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(26, 26)
        Me.Button9.TabIndex = 37
        Me.Button9.TabStop = False
        Me.InputToolTip.SetToolTip(Me.Button9, "キーボードのテンキーからでも入力出来ます。")
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.Transparent
        Me.Button8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button8.Location = New System.Drawing.Point(44, 84)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(26, 26)
        Me.Button8.TabIndex = 36
        Me.Button8.TabStop = False
        Me.InputToolTip.SetToolTip(Me.Button8, "キーボードのテンキーからでも入力出来ます。")
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Transparent
        Me.Button6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button6.Location = New System.Drawing.Point(80, 116)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(26, 26)
        Me.Button6.TabIndex = 34
        Me.Button6.TabStop = False
        Me.InputToolTip.SetToolTip(Me.Button6, "キーボードのテンキーからでも入力出来ます。")
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.Transparent
        Me.Button7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button7.Location = New System.Drawing.Point(8, 84)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(26, 26)
        Me.Button7.TabIndex = 35
        Me.Button7.TabStop = False
        Me.InputToolTip.SetToolTip(Me.Button7, "キーボードのテンキーからでも入力出来ます。")
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Transparent
        Me.Button5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button5.Location = New System.Drawing.Point(44, 116)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(26, 26)
        Me.Button5.TabIndex = 33
        Me.Button5.TabStop = False
        Me.InputToolTip.SetToolTip(Me.Button5, "キーボードのテンキーからでも入力出来ます。")
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Transparent
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.Location = New System.Drawing.Point(80, 146)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(26, 26)
        Me.Button3.TabIndex = 31
        Me.Button3.TabStop = False
        Me.InputToolTip.SetToolTip(Me.Button3, "キーボードのテンキーからでも入力出来ます。")
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Transparent
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button4.Location = New System.Drawing.Point(8, 116)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(26, 26)
        Me.Button4.TabIndex = 32
        Me.Button4.TabStop = False
        Me.InputToolTip.SetToolTip(Me.Button4, "キーボードのテンキーからでも入力出来ます。")
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Transparent
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.Location = New System.Drawing.Point(44, 146)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(26, 26)
        Me.Button2.TabIndex = 30
        Me.Button2.TabStop = False
        Me.InputToolTip.SetToolTip(Me.Button2, "キーボードのテンキーからでも入力出来ます。")
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Location = New System.Drawing.Point(8, 146)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(26, 26)
        Me.Button1.TabIndex = 29
        Me.Button1.TabStop = False
        Me.InputToolTip.SetToolTip(Me.Button1, "キーボードのテンキーからでも入力出来ます。")
        '
        'Button0
        '
        Me.Button0.BackColor = System.Drawing.Color.Transparent
        Me.Button0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button0.Location = New System.Drawing.Point(8, 177)
        Me.Button0.Name = "Button0"
        Me.Button0.Size = New System.Drawing.Size(98, 26)
        Me.Button0.TabIndex = 21
        Me.Button0.TabStop = False
        Me.InputToolTip.SetToolTip(Me.Button0, "キーボードのテンキーからでも入力出来ます。")
        '
        'InputTime
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(219, 223)
        Me.Controls.Add(Me.ButtonSubmit)
        Me.Controls.Add(Me.ButtonClear)
        Me.Controls.Add(Me.ButtonSec)
        Me.Controls.Add(Me.ButtonMin)
        Me.Controls.Add(Me.lblResult)
        Me.Controls.Add(Me.ButtonPower)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button0)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "InputTime"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        Me.InputToolTip.SetToolTip(Me, "時間を入力するためのウィンドウです。" & vbCrLf & "一部キーは、キーボードからも入力できます。")
        CType(Me.ButtonSubmit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonClear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonSec, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonMin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonPower, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Button9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Button8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Button6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Button7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Button5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Button3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Button4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Button2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Button1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Button0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
