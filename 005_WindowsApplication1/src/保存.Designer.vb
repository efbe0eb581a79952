<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 保存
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(保存))
        Me.CBox_リスト3 = New System.Windows.Forms.CheckBox()
        Me.CBox_リスト2 = New System.Windows.Forms.CheckBox()
        Me.RB_BIN形式 = New System.Windows.Forms.RadioButton()
        Me.Label_PLAY = New System.Windows.Forms.Label()
        Me.Label_INIT = New System.Windows.Forms.Label()
        Me.Label_LOAD = New System.Windows.Forms.Label()
        Me.Label_曲数 = New System.Windows.Forms.Label()
        Me.TextBox_PLAY = New System.Windows.Forms.TextBox()
        Me.TextBox_INIT = New System.Windows.Forms.TextBox()
        Me.TextBox_LOAD = New System.Windows.Forms.TextBox()
        Me.TextBox_曲数 = New System.Windows.Forms.TextBox()
        Me.RB_NSF_BIN形式 = New System.Windows.Forms.RadioButton()
        Me.CmbBox_BIN = New System.Windows.Forms.ComboBox()
        Me.RB_BIN_BLOCK4形式 = New System.Windows.Forms.RadioButton()
        Me.RB_テキスト形式 = New System.Windows.Forms.RadioButton()
        Me.Btn_出力 = New System.Windows.Forms.Button()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Lbl_プログレス = New System.Windows.Forms.Label()
        Me.CBox_リスト1 = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CBox_リスト3
        '
        Me.CBox_リスト3.AutoSize = True
        Me.CBox_リスト3.Checked = True
        Me.CBox_リスト3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBox_リスト3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CBox_リスト3.Location = New System.Drawing.Point(170, 49)
        Me.CBox_リスト3.Name = "CBox_リスト3"
        Me.CBox_リスト3.Size = New System.Drawing.Size(126, 16)
        Me.CBox_リスト3.TabIndex = 7
        Me.CBox_リスト3.Text = "LIST3 $E000-$FFFF"
        Me.CBox_リスト3.UseVisualStyleBackColor = True
        '
        'CBox_リスト2
        '
        Me.CBox_リスト2.AutoSize = True
        Me.CBox_リスト2.Checked = True
        Me.CBox_リスト2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBox_リスト2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CBox_リスト2.Location = New System.Drawing.Point(170, 33)
        Me.CBox_リスト2.Name = "CBox_リスト2"
        Me.CBox_リスト2.Size = New System.Drawing.Size(126, 16)
        Me.CBox_リスト2.TabIndex = 6
        Me.CBox_リスト2.Text = "LIST2 $6000-$DFFF"
        Me.CBox_リスト2.UseVisualStyleBackColor = True
        '
        'RB_BIN形式
        '
        Me.RB_BIN形式.AutoSize = True
        Me.RB_BIN形式.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_BIN形式.Location = New System.Drawing.Point(6, 81)
        Me.RB_BIN形式.Name = "RB_BIN形式"
        Me.RB_BIN形式.Size = New System.Drawing.Size(275, 16)
        Me.RB_BIN形式.TabIndex = 23
        Me.RB_BIN形式.TabStop = True
        Me.RB_BIN形式.Text = "BIN形式で保存する (LIST2 $6000-$DFFF のみ)"
        Me.RB_BIN形式.UseVisualStyleBackColor = True
        '
        'Label_PLAY
        '
        Me.Label_PLAY.AutoSize = True
        Me.Label_PLAY.Enabled = False
        Me.Label_PLAY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_PLAY.Location = New System.Drawing.Point(217, 208)
        Me.Label_PLAY.Name = "Label_PLAY"
        Me.Label_PLAY.Size = New System.Drawing.Size(29, 12)
        Me.Label_PLAY.TabIndex = 22
        Me.Label_PLAY.Text = "PLAY"
        '
        'Label_INIT
        '
        Me.Label_INIT.AutoSize = True
        Me.Label_INIT.Enabled = False
        Me.Label_INIT.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_INIT.Location = New System.Drawing.Point(146, 208)
        Me.Label_INIT.Name = "Label_INIT"
        Me.Label_INIT.Size = New System.Drawing.Size(29, 12)
        Me.Label_INIT.TabIndex = 21
        Me.Label_INIT.Text = "INIT"
        '
        'Label_LOAD
        '
        Me.Label_LOAD.AutoSize = True
        Me.Label_LOAD.Enabled = False
        Me.Label_LOAD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_LOAD.Location = New System.Drawing.Point(75, 208)
        Me.Label_LOAD.Name = "Label_LOAD"
        Me.Label_LOAD.Size = New System.Drawing.Size(29, 12)
        Me.Label_LOAD.TabIndex = 20
        Me.Label_LOAD.Text = "LOAD"
        '
        'Label_曲数
        '
        Me.Label_曲数.AutoSize = True
        Me.Label_曲数.Enabled = False
        Me.Label_曲数.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_曲数.Location = New System.Drawing.Point(15, 208)
        Me.Label_曲数.Name = "Label_曲数"
        Me.Label_曲数.Size = New System.Drawing.Size(29, 12)
        Me.Label_曲数.TabIndex = 19
        Me.Label_曲数.Text = "曲数"
        '
        'TextBox_PLAY
        '
        Me.TextBox_PLAY.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_PLAY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_PLAY.Location = New System.Drawing.Point(252, 205)
        Me.TextBox_PLAY.MaxLength = 4
        Me.TextBox_PLAY.Name = "TextBox_PLAY"
        Me.TextBox_PLAY.Size = New System.Drawing.Size(30, 19)
        Me.TextBox_PLAY.TabIndex = 18
        Me.TextBox_PLAY.Text = "6000"
        '
        'TextBox_INIT
        '
        Me.TextBox_INIT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_INIT.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_INIT.Location = New System.Drawing.Point(181, 205)
        Me.TextBox_INIT.MaxLength = 4
        Me.TextBox_INIT.Name = "TextBox_INIT"
        Me.TextBox_INIT.Size = New System.Drawing.Size(30, 19)
        Me.TextBox_INIT.TabIndex = 17
        Me.TextBox_INIT.Text = "6000"
        '
        'TextBox_LOAD
        '
        Me.TextBox_LOAD.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_LOAD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_LOAD.Location = New System.Drawing.Point(110, 205)
        Me.TextBox_LOAD.MaxLength = 4
        Me.TextBox_LOAD.Name = "TextBox_LOAD"
        Me.TextBox_LOAD.Size = New System.Drawing.Size(30, 19)
        Me.TextBox_LOAD.TabIndex = 16
        Me.TextBox_LOAD.Text = "6000"
        '
        'TextBox_曲数
        '
        Me.TextBox_曲数.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_曲数.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_曲数.Location = New System.Drawing.Point(49, 205)
        Me.TextBox_曲数.MaxLength = 2
        Me.TextBox_曲数.Name = "TextBox_曲数"
        Me.TextBox_曲数.Size = New System.Drawing.Size(20, 19)
        Me.TextBox_曲数.TabIndex = 15
        Me.TextBox_曲数.Text = "FF"
        '
        'RB_NSF_BIN形式
        '
        Me.RB_NSF_BIN形式.AutoSize = True
        Me.RB_NSF_BIN形式.Enabled = False
        Me.RB_NSF_BIN形式.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_NSF_BIN形式.Location = New System.Drawing.Point(6, 183)
        Me.RB_NSF_BIN形式.Name = "RB_NSF_BIN形式"
        Me.RB_NSF_BIN形式.Size = New System.Drawing.Size(365, 16)
        Me.RB_NSF_BIN形式.TabIndex = 14
        Me.RB_NSF_BIN形式.TabStop = True
        Me.RB_NSF_BIN形式.Text = "NSF簡易ヘッダ付NSF形式で保存する (LIST2 $6000-$DFFF のみ)"
        Me.RB_NSF_BIN形式.UseVisualStyleBackColor = True
        '
        'CmbBox_BIN
        '
        Me.CmbBox_BIN.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBox_BIN.Enabled = False
        Me.CmbBox_BIN.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmbBox_BIN.FormattingEnabled = True
        Me.CmbBox_BIN.Location = New System.Drawing.Point(27, 143)
        Me.CmbBox_BIN.MaxDropDownItems = 9
        Me.CmbBox_BIN.Name = "CmbBox_BIN"
        Me.CmbBox_BIN.Size = New System.Drawing.Size(299, 20)
        Me.CmbBox_BIN.TabIndex = 13
        '
        'RB_BIN_BLOCK4形式
        '
        Me.RB_BIN_BLOCK4形式.AutoSize = True
        Me.RB_BIN_BLOCK4形式.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_BIN_BLOCK4形式.Location = New System.Drawing.Point(6, 121)
        Me.RB_BIN_BLOCK4形式.Name = "RB_BIN_BLOCK4形式"
        Me.RB_BIN_BLOCK4形式.Size = New System.Drawing.Size(395, 16)
        Me.RB_BIN_BLOCK4形式.TabIndex = 12
        Me.RB_BIN_BLOCK4形式.TabStop = True
        Me.RB_BIN_BLOCK4形式.Text = "ブロックコード$04をBIN形式で保存する(CHR：*.chr　その他:*.bin)"
        Me.RB_BIN_BLOCK4形式.UseVisualStyleBackColor = True
        '
        'RB_テキスト形式
        '
        Me.RB_テキスト形式.AutoSize = True
        Me.RB_テキスト形式.Checked = True
        Me.RB_テキスト形式.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_テキスト形式.Location = New System.Drawing.Point(6, 18)
        Me.RB_テキスト形式.Name = "RB_テキスト形式"
        Me.RB_テキスト形式.Size = New System.Drawing.Size(155, 16)
        Me.RB_テキスト形式.TabIndex = 1
        Me.RB_テキスト形式.TabStop = True
        Me.RB_テキスト形式.Text = "テキスト形式で保存する"
        Me.RB_テキスト形式.UseVisualStyleBackColor = True
        '
        'Btn_出力
        '
        Me.Btn_出力.Location = New System.Drawing.Point(314, 261)
        Me.Btn_出力.Name = "Btn_出力"
        Me.Btn_出力.Size = New System.Drawing.Size(103, 23)
        Me.Btn_出力.TabIndex = 3
        Me.Btn_出力.Text = "保存"
        Me.Btn_出力.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(5, 261)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(257, 19)
        Me.ProgressBar1.TabIndex = 0
        '
        'Lbl_プログレス
        '
        Me.Lbl_プログレス.AutoSize = True
        Me.Lbl_プログレス.Location = New System.Drawing.Point(269, 266)
        Me.Lbl_プログレス.Name = "Lbl_プログレス"
        Me.Lbl_プログレス.Size = New System.Drawing.Size(17, 12)
        Me.Lbl_プログレス.TabIndex = 5
        Me.Lbl_プログレス.Text = "0%"
        '
        'CBox_リスト1
        '
        Me.CBox_リスト1.AutoSize = True
        Me.CBox_リスト1.Checked = True
        Me.CBox_リスト1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBox_リスト1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CBox_リスト1.Location = New System.Drawing.Point(170, 18)
        Me.CBox_リスト1.Name = "CBox_リスト1"
        Me.CBox_リスト1.Size = New System.Drawing.Size(126, 16)
        Me.CBox_リスト1.TabIndex = 7
        Me.CBox_リスト1.Text = "LIST1 $0000-$07FF"
        Me.CBox_リスト1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RB_テキスト形式)
        Me.GroupBox1.Controls.Add(Me.RB_BIN形式)
        Me.GroupBox1.Controls.Add(Me.TextBox_LOAD)
        Me.GroupBox1.Controls.Add(Me.TextBox_INIT)
        Me.GroupBox1.Controls.Add(Me.CBox_リスト1)
        Me.GroupBox1.Controls.Add(Me.TextBox_曲数)
        Me.GroupBox1.Controls.Add(Me.TextBox_PLAY)
        Me.GroupBox1.Controls.Add(Me.CBox_リスト3)
        Me.GroupBox1.Controls.Add(Me.RB_NSF_BIN形式)
        Me.GroupBox1.Controls.Add(Me.Label_曲数)
        Me.GroupBox1.Controls.Add(Me.Label_PLAY)
        Me.GroupBox1.Controls.Add(Me.CmbBox_BIN)
        Me.GroupBox1.Controls.Add(Me.CBox_リスト2)
        Me.GroupBox1.Controls.Add(Me.Label_LOAD)
        Me.GroupBox1.Controls.Add(Me.RB_BIN_BLOCK4形式)
        Me.GroupBox1.Controls.Add(Me.Label_INIT)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(412, 240)
        Me.GroupBox1.TabIndex = 24
        Me.GroupBox1.TabStop = False
        '
        '保存
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(424, 296)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Lbl_プログレス)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Btn_出力)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "保存"
        Me.Text = "保存"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn_出力 As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Lbl_プログレス As System.Windows.Forms.Label
    Friend WithEvents RB_テキスト形式 As System.Windows.Forms.RadioButton
    Friend WithEvents RB_BIN_BLOCK4形式 As System.Windows.Forms.RadioButton
    Friend WithEvents CmbBox_BIN As System.Windows.Forms.ComboBox
    Friend WithEvents Label_PLAY As System.Windows.Forms.Label
    Friend WithEvents Label_INIT As System.Windows.Forms.Label
    Friend WithEvents Label_LOAD As System.Windows.Forms.Label
    Friend WithEvents Label_曲数 As System.Windows.Forms.Label
    Friend WithEvents TextBox_PLAY As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_INIT As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_LOAD As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_曲数 As System.Windows.Forms.TextBox
    Friend WithEvents RB_NSF_BIN形式 As System.Windows.Forms.RadioButton
    Friend WithEvents CBox_リスト3 As System.Windows.Forms.CheckBox
    Friend WithEvents CBox_リスト2 As System.Windows.Forms.CheckBox
    Friend WithEvents RB_BIN形式 As System.Windows.Forms.RadioButton
    Friend WithEvents CBox_リスト1 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox

End Class
