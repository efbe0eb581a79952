<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 保存設定
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(保存設定))
        Me.RadioButton_file = New System.Windows.Forms.RadioButton()
        Me.RadioButton_song = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TextBox_フォルダ名 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Button_フォルダ = New System.Windows.Forms.Button()
        Me.RadioButton_フォルダ指定 = New System.Windows.Forms.RadioButton()
        Me.RadioButton_ファルダ作成時 = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.RadioButton_CR2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton_CR3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton_CR1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton_CR0 = New System.Windows.Forms.RadioButton()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'RadioButton_file
        '
        Me.RadioButton_file.AutoSize = True
        Me.RadioButton_file.Checked = True
        Me.RadioButton_file.Location = New System.Drawing.Point(17, 18)
        Me.RadioButton_file.Name = "RadioButton_file"
        Me.RadioButton_file.Size = New System.Drawing.Size(123, 16)
        Me.RadioButton_file.TabIndex = 0
        Me.RadioButton_file.TabStop = True
        Me.RadioButton_file.Text = "ROMファイル名と同じ"
        Me.RadioButton_file.UseVisualStyleBackColor = True
        '
        'RadioButton_song
        '
        Me.RadioButton_song.AutoSize = True
        Me.RadioButton_song.Location = New System.Drawing.Point(17, 40)
        Me.RadioButton_song.Name = "RadioButton_song"
        Me.RadioButton_song.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton_song.TabIndex = 0
        Me.RadioButton_song.Text = "曲名と同じ"
        Me.RadioButton_song.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton_file)
        Me.GroupBox1.Controls.Add(Me.RadioButton_song)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 108)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(437, 64)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "NSF作成時のファイル名"
        '
        'TextBox_フォルダ名
        '
        Me.TextBox_フォルダ名.Enabled = False
        Me.TextBox_フォルダ名.Location = New System.Drawing.Point(85, 62)
        Me.TextBox_フォルダ名.Name = "TextBox_フォルダ名"
        Me.TextBox_フォルダ名.Size = New System.Drawing.Size(261, 19)
        Me.TextBox_フォルダ名.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 65)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 12)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "保存フォルダ"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Button_フォルダ)
        Me.GroupBox2.Controls.Add(Me.RadioButton_フォルダ指定)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.RadioButton_ファルダ作成時)
        Me.GroupBox2.Controls.Add(Me.TextBox_フォルダ名)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(437, 90)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "保存フォルダ"
        '
        'Button_フォルダ
        '
        Me.Button_フォルダ.Enabled = False
        Me.Button_フォルダ.Location = New System.Drawing.Point(352, 60)
        Me.Button_フォルダ.Name = "Button_フォルダ"
        Me.Button_フォルダ.Size = New System.Drawing.Size(75, 23)
        Me.Button_フォルダ.TabIndex = 4
        Me.Button_フォルダ.Text = "フォルダ参照"
        Me.Button_フォルダ.UseVisualStyleBackColor = True
        '
        'RadioButton_フォルダ指定
        '
        Me.RadioButton_フォルダ指定.AutoSize = True
        Me.RadioButton_フォルダ指定.Location = New System.Drawing.Point(18, 40)
        Me.RadioButton_フォルダ指定.Name = "RadioButton_フォルダ指定"
        Me.RadioButton_フォルダ指定.Size = New System.Drawing.Size(409, 16)
        Me.RadioButton_フォルダ指定.TabIndex = 1
        Me.RadioButton_フォルダ指定.Text = "フォルダを指定する (注意：同じファイルが存在する場合は自動的に上書きをします)"
        Me.RadioButton_フォルダ指定.UseVisualStyleBackColor = True
        '
        'RadioButton_ファルダ作成時
        '
        Me.RadioButton_ファルダ作成時.AutoSize = True
        Me.RadioButton_ファルダ作成時.Checked = True
        Me.RadioButton_ファルダ作成時.Location = New System.Drawing.Point(18, 18)
        Me.RadioButton_ファルダ作成時.Name = "RadioButton_ファルダ作成時"
        Me.RadioButton_ファルダ作成時.Size = New System.Drawing.Size(176, 16)
        Me.RadioButton_ファルダ作成時.TabIndex = 0
        Me.RadioButton_ファルダ作成時.TabStop = True
        Me.RadioButton_ファルダ作成時.Text = "NSF作成時にファルダを選択する"
        Me.RadioButton_ファルダ作成時.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RadioButton_CR2)
        Me.GroupBox3.Controls.Add(Me.RadioButton_CR3)
        Me.GroupBox3.Controls.Add(Me.RadioButton_CR1)
        Me.GroupBox3.Controls.Add(Me.RadioButton_CR0)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 178)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(437, 105)
        Me.GroupBox3.TabIndex = 6
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "コピーライト表示"
        '
        'RadioButton_CR2
        '
        Me.RadioButton_CR2.AutoSize = True
        Me.RadioButton_CR2.Location = New System.Drawing.Point(18, 62)
        Me.RadioButton_CR2.Name = "RadioButton_CR2"
        Me.RadioButton_CR2.Size = New System.Drawing.Size(158, 16)
        Me.RadioButton_CR2.TabIndex = 0
        Me.RadioButton_CR2.Text = "(C) YYYY/MM/DD メーカー"
        Me.RadioButton_CR2.UseVisualStyleBackColor = True
        '
        'RadioButton_CR3
        '
        Me.RadioButton_CR3.AutoSize = True
        Me.RadioButton_CR3.Location = New System.Drawing.Point(18, 84)
        Me.RadioButton_CR3.Name = "RadioButton_CR3"
        Me.RadioButton_CR3.Size = New System.Drawing.Size(112, 16)
        Me.RadioButton_CR3.TabIndex = 0
        Me.RadioButton_CR3.Text = "(C) YYYY メーカー"
        Me.RadioButton_CR3.UseVisualStyleBackColor = True
        '
        'RadioButton_CR1
        '
        Me.RadioButton_CR1.AutoSize = True
        Me.RadioButton_CR1.Location = New System.Drawing.Point(18, 40)
        Me.RadioButton_CR1.Name = "RadioButton_CR1"
        Me.RadioButton_CR1.Size = New System.Drawing.Size(92, 16)
        Me.RadioButton_CR1.TabIndex = 0
        Me.RadioButton_CR1.Text = "YYYY メーカー"
        Me.RadioButton_CR1.UseVisualStyleBackColor = True
        '
        'RadioButton_CR0
        '
        Me.RadioButton_CR0.AutoSize = True
        Me.RadioButton_CR0.Checked = True
        Me.RadioButton_CR0.Location = New System.Drawing.Point(18, 18)
        Me.RadioButton_CR0.Name = "RadioButton_CR0"
        Me.RadioButton_CR0.Size = New System.Drawing.Size(138, 16)
        Me.RadioButton_CR0.TabIndex = 0
        Me.RadioButton_CR0.TabStop = True
        Me.RadioButton_CR0.Text = "YYYY/MM/DD メーカー"
        Me.RadioButton_CR0.UseVisualStyleBackColor = True
        '
        '保存設定
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(461, 293)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "保存設定"
        Me.Text = "保存設定"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RadioButton_file As RadioButton
    Friend WithEvents RadioButton_song As RadioButton
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents TextBox_フォルダ名 As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Button_フォルダ As Button
    Friend WithEvents RadioButton_フォルダ指定 As RadioButton
    Friend WithEvents RadioButton_ファルダ作成時 As RadioButton
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents RadioButton_CR2 As RadioButton
    Friend WithEvents RadioButton_CR3 As RadioButton
    Friend WithEvents RadioButton_CR1 As RadioButton
    Friend WithEvents RadioButton_CR0 As RadioButton
End Class
