<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Imadoko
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtMonsterName = New System.Windows.Forms.TextBox
        Me.lstPlace = New System.Windows.Forms.ListBox
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "バイル名"
        '
        'txtMonsterName
        '
        Me.txtMonsterName.Location = New System.Drawing.Point(67, 9)
        Me.txtMonsterName.Name = "txtMonsterName"
        Me.txtMonsterName.Size = New System.Drawing.Size(150, 19)
        Me.txtMonsterName.TabIndex = 1
        '
        'lstPlace
        '
        Me.lstPlace.FormattingEnabled = True
        Me.lstPlace.ItemHeight = 12
        Me.lstPlace.Location = New System.Drawing.Point(8, 36)
        Me.lstPlace.Name = "lstPlace"
        Me.lstPlace.Size = New System.Drawing.Size(376, 220)
        Me.lstPlace.TabIndex = 2
        '
        'Imadoko
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Moccasin
        Me.ClientSize = New System.Drawing.Size(392, 266)
        Me.Controls.Add(Me.lstPlace)
        Me.Controls.Add(Me.txtMonsterName)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Imadoko"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "いまどこ？ブラウザ(位置検索)"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtMonsterName As System.Windows.Forms.TextBox
    Friend WithEvents lstPlace As System.Windows.Forms.ListBox
End Class
