<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PenaCalc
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.txtPlayerLevel = New System.Windows.Forms.TextBox
        Me.txtMonsterName = New System.Windows.Forms.TextBox
        Me.grdMain = New System.Windows.Forms.DataGridView
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.CboMonsterPlace = New System.Windows.Forms.ComboBox
        Me.CboMonsterAttribute = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.CboMonsterLvStart = New System.Windows.Forms.ComboBox
        Me.CboMonsterLvEnd = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.btnPTInput = New System.Windows.Forms.Button
        Me.chkTitle = New System.Windows.Forms.CheckBox
        Me.chk07 = New System.Windows.Forms.CheckBox
        Me.chk03 = New System.Windows.Forms.CheckBox
        Me.chk04 = New System.Windows.Forms.CheckBox
        Me.chk06 = New System.Windows.Forms.CheckBox
        Me.chk05 = New System.Windows.Forms.CheckBox
        Me.chk08 = New System.Windows.Forms.CheckBox
        Me.chk09 = New System.Windows.Forms.CheckBox
        CType(Me.grdMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtPlayerLevel
        '
        Me.txtPlayerLevel.Location = New System.Drawing.Point(12, 34)
        Me.txtPlayerLevel.Name = "txtPlayerLevel"
        Me.txtPlayerLevel.Size = New System.Drawing.Size(65, 19)
        Me.txtPlayerLevel.TabIndex = 2
        '
        'txtMonsterName
        '
        Me.txtMonsterName.Location = New System.Drawing.Point(496, 34)
        Me.txtMonsterName.Name = "txtMonsterName"
        Me.txtMonsterName.Size = New System.Drawing.Size(100, 19)
        Me.txtMonsterName.TabIndex = 3
        '
        'grdMain
        '
        Me.grdMain.AllowUserToAddRows = False
        Me.grdMain.AllowUserToDeleteRows = False
        Me.grdMain.AllowUserToOrderColumns = True
        Me.grdMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdMain.BackgroundColor = System.Drawing.Color.BurlyWood
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Khaki
        DataGridViewCellStyle1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.ControlLightLight
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdMain.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdMain.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdMain.GridColor = System.Drawing.Color.MediumPurple
        Me.grdMain.Location = New System.Drawing.Point(12, 82)
        Me.grdMain.Name = "grdMain"
        Me.grdMain.ReadOnly = True
        Me.grdMain.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Khaki
        DataGridViewCellStyle2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdMain.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdMain.RowHeadersVisible = False
        Me.grdMain.RowTemplate.Height = 21
        Me.grdMain.Size = New System.Drawing.Size(708, 227)
        Me.grdMain.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(506, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 12)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "バイル名で検索"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 12)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "あなたのLV"
        '
        'CboMonsterPlace
        '
        Me.CboMonsterPlace.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboMonsterPlace.FormattingEnabled = True
        Me.CboMonsterPlace.Items.AddRange(New Object() {"指定無し", "ミミル川上流", "グラシス川上流", "シロンの森", "シロンダンジョン", "トレビアの谷", "ライム郊外", "アデル修道院", "クルド山脈", "クルドダンジョン", "レイウークの森東部", "レイウークの森西部", "トレビア山脈", "クレメンツダンジョン", "世界の果て", "十字湖", "ヘルカスの森", "封印された島東部", "封印された島西部", "封印された洞窟", "グラシス平原", "グラシス川下流", "アレフダンジョン", "ネレイス", "レインボーゾーン", "十字森", "地下墓地", "死せる森", "レッドソイル東部", "レッドソイル西部", "ポイブス山脈", "エステロンダンジョン"})
        Me.CboMonsterPlace.Location = New System.Drawing.Point(83, 34)
        Me.CboMonsterPlace.Name = "CboMonsterPlace"
        Me.CboMonsterPlace.Size = New System.Drawing.Size(126, 20)
        Me.CboMonsterPlace.TabIndex = 7
        '
        'CboMonsterAttribute
        '
        Me.CboMonsterAttribute.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboMonsterAttribute.FormattingEnabled = True
        Me.CboMonsterAttribute.Items.AddRange(New Object() {"指定無し", "光", "闇", "火", "水", "木", "金", "土", "物理耐性", "魔法耐性", "無"})
        Me.CboMonsterAttribute.Location = New System.Drawing.Point(215, 34)
        Me.CboMonsterAttribute.Name = "CboMonsterAttribute"
        Me.CboMonsterAttribute.Size = New System.Drawing.Size(94, 20)
        Me.CboMonsterAttribute.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(90, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(114, 12)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "バイルの生息地で検索"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(212, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(102, 12)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "バイルの属性で検索"
        '
        'CboMonsterLvStart
        '
        Me.CboMonsterLvStart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboMonsterLvStart.FormattingEnabled = True
        Me.CboMonsterLvStart.Items.AddRange(New Object() {"", "1", "10", "20", "30", "40", "50", "60", "70", "80", "90", "100", "110", "120", "130", "140", "150", "160", "170", "180"})
        Me.CboMonsterLvStart.Location = New System.Drawing.Point(315, 34)
        Me.CboMonsterLvStart.Name = "CboMonsterLvStart"
        Me.CboMonsterLvStart.Size = New System.Drawing.Size(70, 20)
        Me.CboMonsterLvStart.TabIndex = 11
        '
        'CboMonsterLvEnd
        '
        Me.CboMonsterLvEnd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboMonsterLvEnd.FormattingEnabled = True
        Me.CboMonsterLvEnd.Items.AddRange(New Object() {"", "10", "20", "30", "40", "50", "60", "70", "80", "90", "100", "110", "120", "130", "140", "150", "160", "170", "180", "190", "200"})
        Me.CboMonsterLvEnd.Location = New System.Drawing.Point(420, 34)
        Me.CboMonsterLvEnd.Name = "CboMonsterLvEnd"
        Me.CboMonsterLvEnd.Size = New System.Drawing.Size(70, 20)
        Me.CboMonsterLvEnd.TabIndex = 12
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(345, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(112, 12)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "バイルのLV帯から検索"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(391, 39)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(23, 12)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "から"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label7.Location = New System.Drawing.Point(5, 3)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(306, 11)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "このウィンドウは見やすいように、自由に引き伸ばしたりとか出来ますよ！"
        '
        'btnPTInput
        '
        Me.btnPTInput.Location = New System.Drawing.Point(602, 28)
        Me.btnPTInput.Name = "btnPTInput"
        Me.btnPTInput.Size = New System.Drawing.Size(120, 25)
        Me.btnPTInput.TabIndex = 16
        Me.btnPTInput.Text = "PT情報入力"
        Me.btnPTInput.UseVisualStyleBackColor = True
        '
        'chkTitle
        '
        Me.chkTitle.AutoSize = True
        Me.chkTitle.Location = New System.Drawing.Point(12, 60)
        Me.chkTitle.Name = "chkTitle"
        Me.chkTitle.Size = New System.Drawing.Size(90, 16)
        Me.chkTitle.TabIndex = 17
        Me.chkTitle.Text = "タイトルを消す"
        Me.chkTitle.UseVisualStyleBackColor = True
        '
        'chk07
        '
        Me.chk07.AutoSize = True
        Me.chk07.Location = New System.Drawing.Point(480, 60)
        Me.chk07.Name = "chk07"
        Me.chk07.Size = New System.Drawing.Size(91, 16)
        Me.chk07.TabIndex = 18
        Me.chk07.Text = "経験値を消す"
        Me.chk07.UseVisualStyleBackColor = True
        '
        'chk03
        '
        Me.chk03.AutoSize = True
        Me.chk03.Location = New System.Drawing.Point(98, 60)
        Me.chk03.Name = "chk03"
        Me.chk03.Size = New System.Drawing.Size(79, 16)
        Me.chk03.TabIndex = 18
        Me.chk03.Text = "属性を消す"
        Me.chk03.UseVisualStyleBackColor = True
        '
        'chk04
        '
        Me.chk04.AutoSize = True
        Me.chk04.Location = New System.Drawing.Point(175, 60)
        Me.chk04.Name = "chk04"
        Me.chk04.Size = New System.Drawing.Size(91, 16)
        Me.chk04.TabIndex = 18
        Me.chk04.Text = "生息地を消す"
        Me.chk04.UseVisualStyleBackColor = True
        '
        'chk06
        '
        Me.chk06.AutoSize = True
        Me.chk06.Location = New System.Drawing.Point(354, 60)
        Me.chk06.Name = "chk06"
        Me.chk06.Size = New System.Drawing.Size(127, 16)
        Me.chk06.TabIndex = 18
        Me.chk06.Text = "経験値取得率を消す"
        Me.chk06.UseVisualStyleBackColor = True
        '
        'chk05
        '
        Me.chk05.AutoSize = True
        Me.chk05.Location = New System.Drawing.Point(263, 60)
        Me.chk05.Name = "chk05"
        Me.chk05.Size = New System.Drawing.Size(93, 16)
        Me.chk05.TabIndex = 18
        Me.chk05.Text = "ドロペナを消す"
        Me.chk05.UseVisualStyleBackColor = True
        '
        'chk08
        '
        Me.chk08.AutoSize = True
        Me.chk08.Location = New System.Drawing.Point(568, 60)
        Me.chk08.Name = "chk08"
        Me.chk08.Size = New System.Drawing.Size(79, 16)
        Me.chk08.TabIndex = 19
        Me.chk08.Text = "均等を消す"
        Me.chk08.UseVisualStyleBackColor = True
        '
        'chk09
        '
        Me.chk09.AutoSize = True
        Me.chk09.Location = New System.Drawing.Point(643, 60)
        Me.chk09.Name = "chk09"
        Me.chk09.Size = New System.Drawing.Size(79, 16)
        Me.chk09.TabIndex = 20
        Me.chk09.Text = "各自を消す"
        Me.chk09.UseVisualStyleBackColor = True
        '
        'PenaCalc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Moccasin
        Me.ClientSize = New System.Drawing.Size(732, 321)
        Me.Controls.Add(Me.chk09)
        Me.Controls.Add(Me.chk08)
        Me.Controls.Add(Me.chk05)
        Me.Controls.Add(Me.chk06)
        Me.Controls.Add(Me.chk04)
        Me.Controls.Add(Me.chk03)
        Me.Controls.Add(Me.chk07)
        Me.Controls.Add(Me.chkTitle)
        Me.Controls.Add(Me.btnPTInput)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.CboMonsterLvEnd)
        Me.Controls.Add(Me.CboMonsterLvStart)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.CboMonsterAttribute)
        Me.Controls.Add(Me.CboMonsterPlace)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.grdMain)
        Me.Controls.Add(Me.txtMonsterName)
        Me.Controls.Add(Me.txtPlayerLevel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.KeyPreview = True
        Me.Name = "PenaCalc"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EXPlorer(経験値計算機)"
        CType(Me.grdMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtPlayerLevel As System.Windows.Forms.TextBox
    Friend WithEvents txtMonsterName As System.Windows.Forms.TextBox
    Friend WithEvents grdMain As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CboMonsterPlace As System.Windows.Forms.ComboBox
    Friend WithEvents CboMonsterAttribute As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CboMonsterLvStart As System.Windows.Forms.ComboBox
    Friend WithEvents CboMonsterLvEnd As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnPTInput As System.Windows.Forms.Button
    Friend WithEvents chkTitle As System.Windows.Forms.CheckBox
    Friend WithEvents chk07 As System.Windows.Forms.CheckBox
    Friend WithEvents chk03 As System.Windows.Forms.CheckBox
    Friend WithEvents chk04 As System.Windows.Forms.CheckBox
    Friend WithEvents chk06 As System.Windows.Forms.CheckBox
    Friend WithEvents chk05 As System.Windows.Forms.CheckBox
    Friend WithEvents chk08 As System.Windows.Forms.CheckBox
    Friend WithEvents chk09 As System.Windows.Forms.CheckBox
End Class
