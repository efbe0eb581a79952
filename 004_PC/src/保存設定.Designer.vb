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
        Me.RadioButton_語尾追加 = New System.Windows.Forms.RadioButton()
        Me.RadioButton_語尾追加しない = New System.Windows.Forms.RadioButton()
        Me.TextBox_語尾文字 = New System.Windows.Forms.TextBox()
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
        Me.RadioButton_song.Size = New System.Drawing.Size(99, 16)
        Me.RadioButton_song.TabIndex = 0
        Me.RadioButton_song.Text = "タイトル名と同じ"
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
        Me.GroupBox1.Text = "ファイル作成時のファイル名"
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
        Me.RadioButton_ファルダ作成時.Size = New System.Drawing.Size(188, 16)
        Me.RadioButton_ファルダ作成時.TabIndex = 0
        Me.RadioButton_ファルダ作成時.TabStop = True
        Me.RadioButton_ファルダ作成時.Text = "ファイル作成時にファルダを選択する"
        Me.RadioButton_ファルダ作成時.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TextBox_語尾文字)
        Me.GroupBox3.Controls.Add(Me.RadioButton_語尾追加しない)
        Me.GroupBox3.Controls.Add(Me.RadioButton_語尾追加)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 178)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(437, 68)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "PCEフォーマットのファイル名"
        '
        'RadioButton_語尾追加
        '
        Me.RadioButton_語尾追加.AutoSize = True
        Me.RadioButton_語尾追加.Checked = True
        Me.RadioButton_語尾追加.Location = New System.Drawing.Point(17, 18)
        Me.RadioButton_語尾追加.Name = "RadioButton_語尾追加"
        Me.RadioButton_語尾追加.Size = New System.Drawing.Size(196, 16)
        Me.RadioButton_語尾追加.TabIndex = 0
        Me.RadioButton_語尾追加.TabStop = True
        Me.RadioButton_語尾追加.Text = "ファイル名の語尾に文字を追加する。"
        Me.RadioButton_語尾追加.UseVisualStyleBackColor = True
        '
        'RadioButton_語尾追加しない
        '
        Me.RadioButton_語尾追加しない.AutoSize = True
        Me.RadioButton_語尾追加しない.Location = New System.Drawing.Point(17, 42)
        Me.RadioButton_語尾追加しない.Name = "RadioButton_語尾追加しない"
        Me.RadioButton_語尾追加しない.Size = New System.Drawing.Size(206, 16)
        Me.RadioButton_語尾追加しない.TabIndex = 0
        Me.RadioButton_語尾追加しない.Text = "ファイル名の語尾に文字を追加しない。"
        Me.RadioButton_語尾追加しない.UseVisualStyleBackColor = True
        '
        'TextBox_語尾文字
        '
        Me.TextBox_語尾文字.Location = New System.Drawing.Point(219, 17)
        Me.TextBox_語尾文字.Name = "TextBox_語尾文字"
        Me.TextBox_語尾文字.Size = New System.Drawing.Size(208, 19)
        Me.TextBox_語尾文字.TabIndex = 2
        Me.TextBox_語尾文字.Text = "[music]"
        '
        '保存設定
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(461, 254)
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
    Friend WithEvents RadioButton_file As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_song As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_フォルダ名 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button_フォルダ As System.Windows.Forms.Button
    Friend WithEvents RadioButton_フォルダ指定 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_ファルダ作成時 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_語尾文字 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton_語尾追加しない As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_語尾追加 As System.Windows.Forms.RadioButton
End Class
