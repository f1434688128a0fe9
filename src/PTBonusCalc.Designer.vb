<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PTBonusCalc
    Inherits System.Windows.Forms.Form

    'Form は Dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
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
        Me.txtPT01Level = New System.Windows.Forms.TextBox
        Me.cboPT01Job = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtPT02Level = New System.Windows.Forms.TextBox
        Me.cboPT02Job = New System.Windows.Forms.ComboBox
        Me.txtPT03Level = New System.Windows.Forms.TextBox
        Me.cboPT03Job = New System.Windows.Forms.ComboBox
        Me.txtPT04Level = New System.Windows.Forms.TextBox
        Me.cboPT04Job = New System.Windows.Forms.ComboBox
        Me.txtPT05Level = New System.Windows.Forms.TextBox
        Me.cboPT05Job = New System.Windows.Forms.ComboBox
        Me.txtPT06Level = New System.Windows.Forms.TextBox
        Me.cboPT06Job = New System.Windows.Forms.ComboBox
        Me.txtPT02Name = New System.Windows.Forms.TextBox
        Me.txtPT03Name = New System.Windows.Forms.TextBox
        Me.txtPT04Name = New System.Windows.Forms.TextBox
        Me.txtPT05Name = New System.Windows.Forms.TextBox
        Me.txtPT06Name = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.radPT06Leader = New System.Windows.Forms.RadioButton
        Me.radPT05Leader = New System.Windows.Forms.RadioButton
        Me.radPT04Leader = New System.Windows.Forms.RadioButton
        Me.radPT03Leader = New System.Windows.Forms.RadioButton
        Me.radPT02Leader = New System.Windows.Forms.RadioButton
        Me.radPT01Leader = New System.Windows.Forms.RadioButton
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnSubmit = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblPTRange = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblPTRange2 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'txtPT01Level
        '
        Me.txtPT01Level.Location = New System.Drawing.Point(221, 25)
        Me.txtPT01Level.Name = "txtPT01Level"
        Me.txtPT01Level.Size = New System.Drawing.Size(43, 19)
        Me.txtPT01Level.TabIndex = 3
        '
        'cboPT01Job
        '
        Me.cboPT01Job.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPT01Job.FormattingEnabled = True
        Me.cboPT01Job.Items.AddRange(New Object() {"その他", "僧侶", "鍛冶師"})
        Me.cboPT01Job.Location = New System.Drawing.Point(140, 24)
        Me.cboPT01Job.Name = "cboPT01Job"
        Me.cboPT01Job.Size = New System.Drawing.Size(75, 20)
        Me.cboPT01Job.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(105, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 12)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "自分"
        '
        'txtPT02Level
        '
        Me.txtPT02Level.Location = New System.Drawing.Point(221, 50)
        Me.txtPT02Level.Name = "txtPT02Level"
        Me.txtPT02Level.Size = New System.Drawing.Size(43, 19)
        Me.txtPT02Level.TabIndex = 6
        '
        'cboPT02Job
        '
        Me.cboPT02Job.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPT02Job.Enabled = False
        Me.cboPT02Job.FormattingEnabled = True
        Me.cboPT02Job.Items.AddRange(New Object() {"その他", "僧侶", "鍛冶師"})
        Me.cboPT02Job.Location = New System.Drawing.Point(140, 50)
        Me.cboPT02Job.Name = "cboPT02Job"
        Me.cboPT02Job.Size = New System.Drawing.Size(75, 20)
        Me.cboPT02Job.TabIndex = 5
        '
        'txtPT03Level
        '
        Me.txtPT03Level.Location = New System.Drawing.Point(221, 75)
        Me.txtPT03Level.Name = "txtPT03Level"
        Me.txtPT03Level.Size = New System.Drawing.Size(43, 19)
        Me.txtPT03Level.TabIndex = 9
        '
        'cboPT03Job
        '
        Me.cboPT03Job.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPT03Job.Enabled = False
        Me.cboPT03Job.FormattingEnabled = True
        Me.cboPT03Job.Items.AddRange(New Object() {"その他", "僧侶", "鍛冶師"})
        Me.cboPT03Job.Location = New System.Drawing.Point(140, 76)
        Me.cboPT03Job.Name = "cboPT03Job"
        Me.cboPT03Job.Size = New System.Drawing.Size(75, 20)
        Me.cboPT03Job.TabIndex = 8
        '
        'txtPT04Level
        '
        Me.txtPT04Level.Location = New System.Drawing.Point(221, 102)
        Me.txtPT04Level.Name = "txtPT04Level"
        Me.txtPT04Level.Size = New System.Drawing.Size(43, 19)
        Me.txtPT04Level.TabIndex = 12
        '
        'cboPT04Job
        '
        Me.cboPT04Job.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPT04Job.Enabled = False
        Me.cboPT04Job.FormattingEnabled = True
        Me.cboPT04Job.Items.AddRange(New Object() {"その他", "僧侶", "鍛冶師"})
        Me.cboPT04Job.Location = New System.Drawing.Point(140, 102)
        Me.cboPT04Job.Name = "cboPT04Job"
        Me.cboPT04Job.Size = New System.Drawing.Size(75, 20)
        Me.cboPT04Job.TabIndex = 11
        '
        'txtPT05Level
        '
        Me.txtPT05Level.Location = New System.Drawing.Point(221, 127)
        Me.txtPT05Level.Name = "txtPT05Level"
        Me.txtPT05Level.Size = New System.Drawing.Size(43, 19)
        Me.txtPT05Level.TabIndex = 15
        '
        'cboPT05Job
        '
        Me.cboPT05Job.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPT05Job.Enabled = False
        Me.cboPT05Job.FormattingEnabled = True
        Me.cboPT05Job.Items.AddRange(New Object() {"その他", "僧侶", "鍛冶師"})
        Me.cboPT05Job.Location = New System.Drawing.Point(140, 128)
        Me.cboPT05Job.Name = "cboPT05Job"
        Me.cboPT05Job.Size = New System.Drawing.Size(75, 20)
        Me.cboPT05Job.TabIndex = 14
        '
        'txtPT06Level
        '
        Me.txtPT06Level.Location = New System.Drawing.Point(221, 154)
        Me.txtPT06Level.Name = "txtPT06Level"
        Me.txtPT06Level.Size = New System.Drawing.Size(43, 19)
        Me.txtPT06Level.TabIndex = 18
        '
        'cboPT06Job
        '
        Me.cboPT06Job.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPT06Job.Enabled = False
        Me.cboPT06Job.FormattingEnabled = True
        Me.cboPT06Job.Items.AddRange(New Object() {"その他", "僧侶", "鍛冶師"})
        Me.cboPT06Job.Location = New System.Drawing.Point(140, 154)
        Me.cboPT06Job.Name = "cboPT06Job"
        Me.cboPT06Job.Size = New System.Drawing.Size(75, 20)
        Me.cboPT06Job.TabIndex = 17
        '
        'txtPT02Name
        '
        Me.txtPT02Name.Location = New System.Drawing.Point(34, 50)
        Me.txtPT02Name.Name = "txtPT02Name"
        Me.txtPT02Name.Size = New System.Drawing.Size(100, 19)
        Me.txtPT02Name.TabIndex = 19
        Me.txtPT02Name.Text = "２人目"
        '
        'txtPT03Name
        '
        Me.txtPT03Name.Location = New System.Drawing.Point(34, 75)
        Me.txtPT03Name.Name = "txtPT03Name"
        Me.txtPT03Name.Size = New System.Drawing.Size(100, 19)
        Me.txtPT03Name.TabIndex = 20
        Me.txtPT03Name.Text = "３人目"
        '
        'txtPT04Name
        '
        Me.txtPT04Name.Location = New System.Drawing.Point(34, 102)
        Me.txtPT04Name.Name = "txtPT04Name"
        Me.txtPT04Name.Size = New System.Drawing.Size(100, 19)
        Me.txtPT04Name.TabIndex = 21
        Me.txtPT04Name.Text = "４人目"
        '
        'txtPT05Name
        '
        Me.txtPT05Name.Location = New System.Drawing.Point(34, 127)
        Me.txtPT05Name.Name = "txtPT05Name"
        Me.txtPT05Name.Size = New System.Drawing.Size(100, 19)
        Me.txtPT05Name.TabIndex = 22
        Me.txtPT05Name.Text = "５人目"
        '
        'txtPT06Name
        '
        Me.txtPT06Name.Location = New System.Drawing.Point(34, 154)
        Me.txtPT06Name.Name = "txtPT06Name"
        Me.txtPT06Name.Size = New System.Drawing.Size(100, 19)
        Me.txtPT06Name.TabIndex = 23
        Me.txtPT06Name.Text = "６人目"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(92, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 12)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "メンバー"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(186, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "職業"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(230, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(34, 12)
        Me.Label4.TabIndex = 26
        Me.Label4.Text = "レベル"
        '
        'radPT06Leader
        '
        Me.radPT06Leader.AutoSize = True
        Me.radPT06Leader.Location = New System.Drawing.Point(14, 158)
        Me.radPT06Leader.Name = "radPT06Leader"
        Me.radPT06Leader.Size = New System.Drawing.Size(14, 13)
        Me.radPT06Leader.TabIndex = 27
        Me.radPT06Leader.UseVisualStyleBackColor = True
        '
        'radPT05Leader
        '
        Me.radPT05Leader.AutoSize = True
        Me.radPT05Leader.Location = New System.Drawing.Point(14, 131)
        Me.radPT05Leader.Name = "radPT05Leader"
        Me.radPT05Leader.Size = New System.Drawing.Size(14, 13)
        Me.radPT05Leader.TabIndex = 28
        Me.radPT05Leader.UseVisualStyleBackColor = True
        '
        'radPT04Leader
        '
        Me.radPT04Leader.AutoSize = True
        Me.radPT04Leader.Location = New System.Drawing.Point(14, 106)
        Me.radPT04Leader.Name = "radPT04Leader"
        Me.radPT04Leader.Size = New System.Drawing.Size(14, 13)
        Me.radPT04Leader.TabIndex = 29
        Me.radPT04Leader.UseVisualStyleBackColor = True
        '
        'radPT03Leader
        '
        Me.radPT03Leader.AutoSize = True
        Me.radPT03Leader.Location = New System.Drawing.Point(14, 79)
        Me.radPT03Leader.Name = "radPT03Leader"
        Me.radPT03Leader.Size = New System.Drawing.Size(14, 13)
        Me.radPT03Leader.TabIndex = 30
        Me.radPT03Leader.UseVisualStyleBackColor = True
        '
        'radPT02Leader
        '
        Me.radPT02Leader.AutoSize = True
        Me.radPT02Leader.Location = New System.Drawing.Point(14, 53)
        Me.radPT02Leader.Name = "radPT02Leader"
        Me.radPT02Leader.Size = New System.Drawing.Size(14, 13)
        Me.radPT02Leader.TabIndex = 31
        Me.radPT02Leader.UseVisualStyleBackColor = True
        '
        'radPT01Leader
        '
        Me.radPT01Leader.AutoSize = True
        Me.radPT01Leader.Checked = True
        Me.radPT01Leader.Location = New System.Drawing.Point(14, 28)
        Me.radPT01Leader.Name = "radPT01Leader"
        Me.radPT01Leader.Size = New System.Drawing.Size(14, 13)
        Me.radPT01Leader.TabIndex = 32
        Me.radPT01Leader.TabStop = True
        Me.radPT01Leader.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 12)
        Me.Label5.TabIndex = 33
        Me.Label5.Text = "リーダー"
        '
        'btnSubmit
        '
        Me.btnSubmit.Location = New System.Drawing.Point(164, 224)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(100, 25)
        Me.btnSubmit.TabIndex = 34
        Me.btnSubmit.Text = "決定"
        Me.btnSubmit.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(58, 224)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(100, 25)
        Me.btnCancel.TabIndex = 35
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lblPTRange
        '
        Me.lblPTRange.AutoSize = True
        Me.lblPTRange.Location = New System.Drawing.Point(198, 181)
        Me.lblPTRange.Name = "lblPTRange"
        Me.lblPTRange.Size = New System.Drawing.Size(17, 12)
        Me.lblPTRange.TabIndex = 37
        Me.lblPTRange.Text = "～"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 181)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(176, 12)
        Me.Label8.TabIndex = 36
        Me.Label8.Text = "PT結成可能レベル範囲(リーダー時)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 201)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(188, 12)
        Me.Label6.TabIndex = 38
        Me.Label6.Text = "PT結成可能レベル範囲(非リーダー時)"
        '
        'lblPTRange2
        '
        Me.lblPTRange2.AutoSize = True
        Me.lblPTRange2.Location = New System.Drawing.Point(198, 201)
        Me.lblPTRange2.Name = "lblPTRange2"
        Me.lblPTRange2.Size = New System.Drawing.Size(17, 12)
        Me.lblPTRange2.TabIndex = 39
        Me.lblPTRange2.Text = "～"
        '
        'PTBonusCalc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.NavajoWhite
        Me.ClientSize = New System.Drawing.Size(276, 261)
        Me.Controls.Add(Me.lblPTRange2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblPTRange)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSubmit)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.radPT01Leader)
        Me.Controls.Add(Me.radPT02Leader)
        Me.Controls.Add(Me.radPT03Leader)
        Me.Controls.Add(Me.radPT04Leader)
        Me.Controls.Add(Me.radPT05Leader)
        Me.Controls.Add(Me.radPT06Leader)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtPT06Name)
        Me.Controls.Add(Me.txtPT05Name)
        Me.Controls.Add(Me.txtPT04Name)
        Me.Controls.Add(Me.txtPT03Name)
        Me.Controls.Add(Me.txtPT02Name)
        Me.Controls.Add(Me.txtPT06Level)
        Me.Controls.Add(Me.cboPT06Job)
        Me.Controls.Add(Me.txtPT05Level)
        Me.Controls.Add(Me.cboPT05Job)
        Me.Controls.Add(Me.txtPT04Level)
        Me.Controls.Add(Me.cboPT04Job)
        Me.Controls.Add(Me.txtPT03Level)
        Me.Controls.Add(Me.cboPT03Job)
        Me.Controls.Add(Me.txtPT02Level)
        Me.Controls.Add(Me.cboPT02Job)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtPT01Level)
        Me.Controls.Add(Me.cboPT01Job)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "PTBonusCalc"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "PT情報入力"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtPT01Level As System.Windows.Forms.TextBox
    Friend WithEvents cboPT01Job As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPT02Level As System.Windows.Forms.TextBox
    Friend WithEvents cboPT02Job As System.Windows.Forms.ComboBox
    Friend WithEvents txtPT03Level As System.Windows.Forms.TextBox
    Friend WithEvents cboPT03Job As System.Windows.Forms.ComboBox
    Friend WithEvents txtPT04Level As System.Windows.Forms.TextBox
    Friend WithEvents cboPT04Job As System.Windows.Forms.ComboBox
    Friend WithEvents txtPT05Level As System.Windows.Forms.TextBox
    Friend WithEvents cboPT05Job As System.Windows.Forms.ComboBox
    Friend WithEvents txtPT06Level As System.Windows.Forms.TextBox
    Friend WithEvents cboPT06Job As System.Windows.Forms.ComboBox
    Friend WithEvents txtPT02Name As System.Windows.Forms.TextBox
    Friend WithEvents txtPT03Name As System.Windows.Forms.TextBox
    Friend WithEvents txtPT04Name As System.Windows.Forms.TextBox
    Friend WithEvents txtPT05Name As System.Windows.Forms.TextBox
    Friend WithEvents txtPT06Name As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents radPT06Leader As System.Windows.Forms.RadioButton
    Friend WithEvents radPT05Leader As System.Windows.Forms.RadioButton
    Friend WithEvents radPT04Leader As System.Windows.Forms.RadioButton
    Friend WithEvents radPT03Leader As System.Windows.Forms.RadioButton
    Friend WithEvents radPT02Leader As System.Windows.Forms.RadioButton
    Friend WithEvents radPT01Leader As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnSubmit As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblPTRange As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblPTRange2 As System.Windows.Forms.Label
End Class
