Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        '
        'CmbBox_リスト5_ROM範囲
        '
        Me.CmbBox_リスト5_ROM範囲.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBox_リスト5_ROM範囲.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmbBox_リスト5_ROM範囲.FormattingEnabled = True
        Me.CmbBox_リスト5_ROM範囲.Location = New System.Drawing.Point(38, 97)
        Me.CmbBox_リスト5_ROM範囲.MaxDropDownItems = 48
        Me.CmbBox_リスト5_ROM範囲.Name = "CmbBox_リスト5_ROM範囲"
        Me.CmbBox_リスト5_ROM範囲.Size = New System.Drawing.Size(92, 20)
        Me.CmbBox_リスト5_ROM範囲.TabIndex = 14
        '
        'CmbBox_リスト4_ROM範囲
        '
        Me.CmbBox_リスト4_ROM範囲.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBox_リスト4_ROM範囲.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmbBox_リスト4_ROM範囲.FormattingEnabled = True
        Me.CmbBox_リスト4_ROM範囲.Location = New System.Drawing.Point(317, 43)
        Me.CmbBox_リスト4_ROM範囲.MaxDropDownItems = 48
        Me.CmbBox_リスト4_ROM範囲.Name = "CmbBox_リスト4_ROM範囲"
        Me.CmbBox_リスト4_ROM範囲.Size = New System.Drawing.Size(92, 20)
        Me.CmbBox_リスト4_ROM範囲.TabIndex = 8
        '
        'CmbBox_リスト3_ROM範囲
        '
        Me.CmbBox_リスト3_ROM範囲.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBox_リスト3_ROM範囲.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmbBox_リスト3_ROM範囲.FormattingEnabled = True
        Me.CmbBox_リスト3_ROM範囲.Location = New System.Drawing.Point(224, 43)
        Me.CmbBox_リスト3_ROM範囲.MaxDropDownItems = 48
        Me.CmbBox_リスト3_ROM範囲.Name = "CmbBox_リスト3_ROM範囲"
        Me.CmbBox_リスト3_ROM範囲.Size = New System.Drawing.Size(92, 20)
        Me.CmbBox_リスト3_ROM範囲.TabIndex = 7
        '
        'CmbBox_リスト2_ROM範囲
        '
        Me.CmbBox_リスト2_ROM範囲.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBox_リスト2_ROM範囲.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmbBox_リスト2_ROM範囲.FormattingEnabled = True
        Me.CmbBox_リスト2_ROM範囲.Location = New System.Drawing.Point(131, 43)
        Me.CmbBox_リスト2_ROM範囲.MaxDropDownItems = 48
        Me.CmbBox_リスト2_ROM範囲.Name = "CmbBox_リスト2_ROM範囲"
        Me.CmbBox_リスト2_ROM範囲.Size = New System.Drawing.Size(92, 20)
        Me.CmbBox_リスト2_ROM範囲.TabIndex = 6
        '
        'Button_検索表示非表示
        '
        Me.Button_検索表示非表示.Location = New System.Drawing.Point(223, 69)
        Me.Button_検索表示非表示.Name = "Button_検索表示非表示"
        Me.Button_検索表示非表示.Size = New System.Drawing.Size(186, 23)
        Me.Button_検索表示非表示.TabIndex = 13
        Me.Button_検索表示非表示.Text = "検索 >>>"
        Me.Button_検索表示非表示.UseVisualStyleBackColor = True
        '
        'GroupBox_ROM検索
        '
        Me.GroupBox_ROM検索.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox_ROM検索.Controls.Add(Me.CmbBox_MPR)
        Me.GroupBox_ROM検索.Controls.Add(Me.CheckBox_検索毎にクリア)
        Me.GroupBox_ROM検索.Controls.Add(Me.Label_オペランド)
        Me.GroupBox_ROM検索.Controls.Add(Me.ComboBox_PSG等)
        Me.GroupBox_ROM検索.Controls.Add(Me.RadioButton_PSG等)
        Me.GroupBox_ROM検索.Controls.Add(Me.Label_CALL別1000単位_1)
        Me.GroupBox_ROM検索.Controls.Add(Me.Label_オペコード)
        Me.GroupBox_ROM検索.Controls.Add(Me.Label1_コードランド_1000h)
        Me.GroupBox_ROM検索.Controls.Add(Me.CheckBox_コードランド_1000h)
        Me.GroupBox_ROM検索.Controls.Add(Me.CheckBox_コードランド_ALL)
        Me.GroupBox_ROM検索.Controls.Add(Me.CheckBox_CALL別1000単位_重複)
        Me.GroupBox_ROM検索.Controls.Add(Me.ComboBox_CALL別1000単位)
        Me.GroupBox_ROM検索.Controls.Add(Me.Label2_コードランド_1000h)
        Me.GroupBox_ROM検索.Controls.Add(Me.NumericUpDown_コードランド_1000h)
        Me.GroupBox_ROM検索.Controls.Add(Me.Label_CALL別1000単位_2)
        Me.GroupBox_ROM検索.Controls.Add(Me.NumericUpDown_CALL別1000単位)
        Me.GroupBox_ROM検索.Controls.Add(Me.RadioButton_CALL別1000単位)
        Me.GroupBox_ROM検索.Controls.Add(Me.NumericUpDown_コード3行_2行)
        Me.GroupBox_ROM検索.Controls.Add(Me.NumericUpDown_コード3行_1行)
        Me.GroupBox_ROM検索.Controls.Add(Me.TextBox_コード3行_3行)
        Me.GroupBox_ROM検索.Controls.Add(Me.TextBox_コード3行_2行)
        Me.GroupBox_ROM検索.Controls.Add(Me.TextBox_コード3行_1行)
        Me.GroupBox_ROM検索.Controls.Add(Me.RadioButton_コード3行)
        Me.GroupBox_ROM検索.Controls.Add(Me.TextBox_オペランド)
        Me.GroupBox_ROM検索.Controls.Add(Me.RadioButton_コードランド)
        Me.GroupBox_ROM検索.Controls.Add(Me.TextBox_オペコード)
        Me.GroupBox_ROM検索.Controls.Add(Me.ListView_ROMアドレス検索)
        Me.GroupBox_ROM検索.Controls.Add(Me.RadioButton_MPR)
        Me.GroupBox_ROM検索.Controls.Add(Me.Button_ROM検索_クリア)
        Me.GroupBox_ROM検索.Controls.Add(Me.Button_ROM検索)
        Me.GroupBox_ROM検索.Enabled = False
        Me.GroupBox_ROM検索.Location = New System.Drawing.Point(438, 27)
        Me.GroupBox_ROM検索.Name = "GroupBox_ROM検索"
        Me.GroupBox_ROM検索.Size = New System.Drawing.Size(170, 634)
        Me.GroupBox_ROM検索.TabIndex = 5
        Me.GroupBox_ROM検索.TabStop = False
        Me.GroupBox_ROM検索.Text = "ROM アドレス検索"
        '
        'CmbBox_MPR
        '
        Me.CmbBox_MPR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBox_MPR.Enabled = False
        Me.CmbBox_MPR.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmbBox_MPR.FormattingEnabled = True
        Me.CmbBox_MPR.Location = New System.Drawing.Point(6, 76)
        Me.CmbBox_MPR.MaxDropDownItems = 20
        Me.CmbBox_MPR.Name = "CmbBox_MPR"
        Me.CmbBox_MPR.Size = New System.Drawing.Size(158, 20)
        Me.CmbBox_MPR.TabIndex = 4
        '
        'CheckBox_検索毎にクリア
        '
        Me.CheckBox_検索毎にクリア.AutoSize = True
        Me.CheckBox_検索毎にクリア.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CheckBox_検索毎にクリア.Location = New System.Drawing.Point(15, 305)
        Me.CheckBox_検索毎にクリア.Name = "CheckBox_検索毎にクリア"
        Me.CheckBox_検索毎にクリア.Size = New System.Drawing.Size(135, 15)
        Me.CheckBox_検索毎にクリア.TabIndex = 23
        Me.CheckBox_検索毎にクリア.Text = "検索毎にリストをクリアする"
        Me.CheckBox_検索毎にクリア.UseVisualStyleBackColor = True
        '
        'Label_オペランド
        '
        Me.Label_オペランド.AutoSize = True
        Me.Label_オペランド.Enabled = False
        Me.Label_オペランド.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_オペランド.Location = New System.Drawing.Point(90, 256)
        Me.Label_オペランド.Name = "Label_オペランド"
        Me.Label_オペランド.Size = New System.Drawing.Size(29, 11)
        Me.Label_オペランド.TabIndex = 0
        Me.Label_オペランド.Text = "rand"
        '
        'ComboBox_PSG等
        '
        Me.ComboBox_PSG等.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_PSG等.Enabled = False
        Me.ComboBox_PSG等.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox_PSG等.FormattingEnabled = True
        Me.ComboBox_PSG等.Location = New System.Drawing.Point(6, 33)
        Me.ComboBox_PSG等.MaxDropDownItems = 30
        Me.ComboBox_PSG等.Name = "ComboBox_PSG等"
        Me.ComboBox_PSG等.Size = New System.Drawing.Size(158, 20)
        Me.ComboBox_PSG等.TabIndex = 2
        '
        'RadioButton_PSG等
        '
        Me.RadioButton_PSG等.AutoSize = True
        Me.RadioButton_PSG等.Checked = True
        Me.RadioButton_PSG等.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_PSG等.ForeColor = System.Drawing.Color.Blue
        Me.RadioButton_PSG等.Location = New System.Drawing.Point(6, 15)
        Me.RadioButton_PSG等.Name = "RadioButton_PSG等"
        Me.RadioButton_PSG等.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton_PSG等.TabIndex = 1
        Me.RadioButton_PSG等.TabStop = True
        Me.RadioButton_PSG等.Text = "レジスタ"
        Me.RadioButton_PSG等.UseVisualStyleBackColor = True
        '
        'Label_CALL別1000単位_1
        '
        Me.Label_CALL別1000単位_1.AutoSize = True
        Me.Label_CALL別1000単位_1.Enabled = False
        Me.Label_CALL別1000単位_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_CALL別1000単位_1.Location = New System.Drawing.Point(24, 158)
        Me.Label_CALL別1000単位_1.Name = "Label_CALL別1000単位_1"
        Me.Label_CALL別1000単位_1.Size = New System.Drawing.Size(11, 11)
        Me.Label_CALL別1000単位_1.TabIndex = 0
        Me.Label_CALL別1000単位_1.Text = "$"
        '
        'Label_オペコード
        '
        Me.Label_オペコード.AutoSize = True
        Me.Label_オペコード.Enabled = False
        Me.Label_オペコード.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_オペコード.Location = New System.Drawing.Point(28, 256)
        Me.Label_オペコード.Name = "Label_オペコード"
        Me.Label_オペコード.Size = New System.Drawing.Size(29, 11)
        Me.Label_オペコード.TabIndex = 0
        Me.Label_オペコード.Text = "code"
        '
        'Label1_コードランド_1000h
        '
        Me.Label1_コードランド_1000h.AutoSize = True
        Me.Label1_コードランド_1000h.Enabled = False
        Me.Label1_コードランド_1000h.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1_コードランド_1000h.Location = New System.Drawing.Point(22, 235)
        Me.Label1_コードランド_1000h.Name = "Label1_コードランド_1000h"
        Me.Label1_コードランド_1000h.Size = New System.Drawing.Size(11, 11)
        Me.Label1_コードランド_1000h.TabIndex = 0
        Me.Label1_コードランド_1000h.Text = "$"
        '
        'CheckBox_コードランド_1000h
        '
        Me.CheckBox_コードランド_1000h.AutoSize = True
        Me.CheckBox_コードランド_1000h.Enabled = False
        Me.CheckBox_コードランド_1000h.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CheckBox_コードランド_1000h.Location = New System.Drawing.Point(64, 215)
        Me.CheckBox_コードランド_1000h.Name = "CheckBox_コードランド_1000h"
        Me.CheckBox_コードランド_1000h.Size = New System.Drawing.Size(78, 15)
        Me.CheckBox_コードランド_1000h.TabIndex = 17
        Me.CheckBox_コードランド_1000h.Text = "1000h単位"
        Me.CheckBox_コードランド_1000h.UseVisualStyleBackColor = True
        '
        'CheckBox_コードランド_ALL
        '
        Me.CheckBox_コードランド_ALL.AutoSize = True
        Me.CheckBox_コードランド_ALL.Checked = True
        Me.CheckBox_コードランド_ALL.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_コードランド_ALL.Enabled = False
        Me.CheckBox_コードランド_ALL.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CheckBox_コードランド_ALL.Location = New System.Drawing.Point(15, 215)
        Me.CheckBox_コードランド_ALL.Name = "CheckBox_コードランド_ALL"
        Me.CheckBox_コードランド_ALL.Size = New System.Drawing.Size(42, 15)
        Me.CheckBox_コードランド_ALL.TabIndex = 16
        Me.CheckBox_コードランド_ALL.Text = "ALL"
        Me.CheckBox_コードランド_ALL.UseVisualStyleBackColor = True
        '
        'CheckBox_CALL別1000単位_重複
        '
        Me.CheckBox_CALL別1000単位_重複.AutoSize = True
        Me.CheckBox_CALL別1000単位_重複.Checked = True
        Me.CheckBox_CALL別1000単位_重複.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_CALL別1000単位_重複.Enabled = False
        Me.CheckBox_CALL別1000単位_重複.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CheckBox_CALL別1000単位_重複.Location = New System.Drawing.Point(15, 177)
        Me.CheckBox_CALL別1000単位_重複.Name = "CheckBox_CALL別1000単位_重複"
        Me.CheckBox_CALL別1000単位_重複.Size = New System.Drawing.Size(48, 15)
        Me.CheckBox_CALL別1000単位_重複.TabIndex = 13
        Me.CheckBox_CALL別1000単位_重複.Text = "重削"
        Me.CheckBox_CALL別1000単位_重複.UseVisualStyleBackColor = True
        '
        'ComboBox_CALL別1000単位
        '
        Me.ComboBox_CALL別1000単位.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_CALL別1000単位.Enabled = False
        Me.ComboBox_CALL別1000単位.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox_CALL別1000単位.FormattingEnabled = True
        Me.ComboBox_CALL別1000単位.Location = New System.Drawing.Point(75, 175)
        Me.ComboBox_CALL別1000単位.Name = "ComboBox_CALL別1000単位"
        Me.ComboBox_CALL別1000単位.Size = New System.Drawing.Size(89, 20)
        Me.ComboBox_CALL別1000単位.TabIndex = 14
        '
        'Label2_コードランド_1000h
        '
        Me.Label2_コードランド_1000h.AutoSize = True
        Me.Label2_コードランド_1000h.Enabled = False
        Me.Label2_コードランド_1000h.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2_コードランド_1000h.Location = New System.Drawing.Point(77, 235)
        Me.Label2_コードランド_1000h.Name = "Label2_コードランド_1000h"
        Me.Label2_コードランド_1000h.Size = New System.Drawing.Size(71, 11)
        Me.Label2_コードランド_1000h.TabIndex = 0
        Me.Label2_コードランド_1000h.Text = "000 - $0FFF"
        '
        'NumericUpDown_コードランド_1000h
        '
        Me.NumericUpDown_コードランド_1000h.BackColor = System.Drawing.SystemColors.Window
        Me.NumericUpDown_コードランド_1000h.Enabled = False
        Me.NumericUpDown_コードランド_1000h.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown_コードランド_1000h.Hexadecimal = True
        Me.NumericUpDown_コードランド_1000h.Location = New System.Drawing.Point(35, 232)
        Me.NumericUpDown_コードランド_1000h.Name = "NumericUpDown_コードランド_1000h"
        Me.NumericUpDown_コードランド_1000h.ReadOnly = True
        Me.NumericUpDown_コードランド_1000h.Size = New System.Drawing.Size(40, 18)
        Me.NumericUpDown_コードランド_1000h.TabIndex = 18
        Me.NumericUpDown_コードランド_1000h.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label_CALL別1000単位_2
        '
        Me.Label_CALL別1000単位_2.AutoSize = True
        Me.Label_CALL別1000単位_2.Enabled = False
        Me.Label_CALL別1000単位_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_CALL別1000単位_2.Location = New System.Drawing.Point(80, 158)
        Me.Label_CALL別1000単位_2.Name = "Label_CALL別1000単位_2"
        Me.Label_CALL別1000単位_2.Size = New System.Drawing.Size(71, 11)
        Me.Label_CALL別1000単位_2.TabIndex = 0
        Me.Label_CALL別1000単位_2.Text = "000 - $0FFF"
        '
        'NumericUpDown_CALL別1000単位
        '
        Me.NumericUpDown_CALL別1000単位.BackColor = System.Drawing.SystemColors.Window
        Me.NumericUpDown_CALL別1000単位.Enabled = False
        Me.NumericUpDown_CALL別1000単位.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown_CALL別1000単位.Hexadecimal = True
        Me.NumericUpDown_CALL別1000単位.Location = New System.Drawing.Point(37, 155)
        Me.NumericUpDown_CALL別1000単位.Name = "NumericUpDown_CALL別1000単位"
        Me.NumericUpDown_CALL別1000単位.ReadOnly = True
        Me.NumericUpDown_CALL別1000単位.Size = New System.Drawing.Size(40, 18)
        Me.NumericUpDown_CALL別1000単位.TabIndex = 12
        Me.NumericUpDown_CALL別1000単位.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RadioButton_CALL別1000単位
        '
        Me.RadioButton_CALL別1000単位.AutoSize = True
        Me.RadioButton_CALL別1000単位.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_CALL別1000単位.ForeColor = System.Drawing.Color.Blue
        Me.RadioButton_CALL別1000単位.Location = New System.Drawing.Point(6, 137)
        Me.RadioButton_CALL別1000単位.Name = "RadioButton_CALL別1000単位"
        Me.RadioButton_CALL別1000単位.Size = New System.Drawing.Size(132, 16)
        Me.RadioButton_CALL別1000単位.TabIndex = 11
        Me.RadioButton_CALL別1000単位.Text = "JSR/JMP 1000h単位"
        Me.RadioButton_CALL別1000単位.UseVisualStyleBackColor = True
        '
        'NumericUpDown_コード3行_2行
        '
        Me.NumericUpDown_コード3行_2行.BackColor = System.Drawing.SystemColors.Window
        Me.NumericUpDown_コード3行_2行.Enabled = False
        Me.NumericUpDown_コード3行_2行.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown_コード3行_2行.Location = New System.Drawing.Point(92, 117)
        Me.NumericUpDown_コード3行_2行.Name = "NumericUpDown_コード3行_2行"
        Me.NumericUpDown_コード3行_2行.ReadOnly = True
        Me.NumericUpDown_コード3行_2行.Size = New System.Drawing.Size(28, 18)
        Me.NumericUpDown_コード3行_2行.TabIndex = 9
        '
        'NumericUpDown_コード3行_1行
        '
        Me.NumericUpDown_コード3行_1行.BackColor = System.Drawing.SystemColors.Window
        Me.NumericUpDown_コード3行_1行.Enabled = False
        Me.NumericUpDown_コード3行_1行.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown_コード3行_1行.Location = New System.Drawing.Point(39, 117)
        Me.NumericUpDown_コード3行_1行.Name = "NumericUpDown_コード3行_1行"
        Me.NumericUpDown_コード3行_1行.ReadOnly = True
        Me.NumericUpDown_コード3行_1行.Size = New System.Drawing.Size(28, 18)
        Me.NumericUpDown_コード3行_1行.TabIndex = 7
        '
        'TextBox_コード3行_3行
        '
        Me.TextBox_コード3行_3行.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_コード3行_3行.Enabled = False
        Me.TextBox_コード3行_3行.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_コード3行_3行.Location = New System.Drawing.Point(126, 117)
        Me.TextBox_コード3行_3行.MaxLength = 2
        Me.TextBox_コード3行_3行.Name = "TextBox_コード3行_3行"
        Me.TextBox_コード3行_3行.Size = New System.Drawing.Size(20, 18)
        Me.TextBox_コード3行_3行.TabIndex = 10
        '
        'TextBox_コード3行_2行
        '
        Me.TextBox_コード3行_2行.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_コード3行_2行.Enabled = False
        Me.TextBox_コード3行_2行.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_コード3行_2行.Location = New System.Drawing.Point(73, 117)
        Me.TextBox_コード3行_2行.MaxLength = 2
        Me.TextBox_コード3行_2行.Name = "TextBox_コード3行_2行"
        Me.TextBox_コード3行_2行.Size = New System.Drawing.Size(20, 18)
        Me.TextBox_コード3行_2行.TabIndex = 8
        '
        'TextBox_コード3行_1行
        '
        Me.TextBox_コード3行_1行.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_コード3行_1行.Enabled = False
        Me.TextBox_コード3行_1行.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_コード3行_1行.Location = New System.Drawing.Point(20, 117)
        Me.TextBox_コード3行_1行.MaxLength = 2
        Me.TextBox_コード3行_1行.Name = "TextBox_コード3行_1行"
        Me.TextBox_コード3行_1行.Size = New System.Drawing.Size(20, 18)
        Me.TextBox_コード3行_1行.TabIndex = 6
        '
        'RadioButton_コード3行
        '
        Me.RadioButton_コード3行.AutoSize = True
        Me.RadioButton_コード3行.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_コード3行.ForeColor = System.Drawing.Color.Blue
        Me.RadioButton_コード3行.Location = New System.Drawing.Point(6, 99)
        Me.RadioButton_コード3行.Name = "RadioButton_コード3行"
        Me.RadioButton_コード3行.Size = New System.Drawing.Size(91, 16)
        Me.RadioButton_コード3行.TabIndex = 5
        Me.RadioButton_コード3行.Text = "オペコード 3行"
        Me.RadioButton_コード3行.UseVisualStyleBackColor = True
        '
        'TextBox_オペランド
        '
        Me.TextBox_オペランド.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_オペランド.Enabled = False
        Me.TextBox_オペランド.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_オペランド.Location = New System.Drawing.Point(120, 253)
        Me.TextBox_オペランド.MaxLength = 4
        Me.TextBox_オペランド.Name = "TextBox_オペランド"
        Me.TextBox_オペランド.Size = New System.Drawing.Size(36, 18)
        Me.TextBox_オペランド.TabIndex = 20
        '
        'RadioButton_コードランド
        '
        Me.RadioButton_コードランド.AutoSize = True
        Me.RadioButton_コードランド.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_コードランド.ForeColor = System.Drawing.Color.Blue
        Me.RadioButton_コードランド.Location = New System.Drawing.Point(6, 196)
        Me.RadioButton_コードランド.Name = "RadioButton_コードランド"
        Me.RadioButton_コードランド.Size = New System.Drawing.Size(120, 16)
        Me.RadioButton_コードランド.TabIndex = 15
        Me.RadioButton_コードランド.Text = "オペコード・オペランド"
        Me.RadioButton_コードランド.UseVisualStyleBackColor = True
        '
        'TextBox_オペコード
        '
        Me.TextBox_オペコード.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_オペコード.Enabled = False
        Me.TextBox_オペコード.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_オペコード.Location = New System.Drawing.Point(60, 253)
        Me.TextBox_オペコード.MaxLength = 2
        Me.TextBox_オペコード.Name = "TextBox_オペコード"
        Me.TextBox_オペコード.Size = New System.Drawing.Size(20, 18)
        Me.TextBox_オペコード.TabIndex = 19
        '
        'ListView_ROMアドレス検索
        '
        Me.ListView_ROMアドレス検索.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ListView_ROMアドレス検索.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader21, Me.ColumnHeader22})
        Me.ListView_ROMアドレス検索.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListView_ROMアドレス検索.FullRowSelect = True
        Me.ListView_ROMアドレス検索.HideSelection = False
        Me.ListView_ROMアドレス検索.Location = New System.Drawing.Point(8, 326)
        Me.ListView_ROMアドレス検索.MultiSelect = False
        Me.ListView_ROMアドレス検索.Name = "ListView_ROMアドレス検索"
        Me.ListView_ROMアドレス検索.Size = New System.Drawing.Size(156, 301)
        Me.ListView_ROMアドレス検索.TabIndex = 24
        Me.ListView_ROMアドレス検索.UseCompatibleStateImageBehavior = False
        Me.ListView_ROMアドレス検索.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "ROM-Add"
        Me.ColumnHeader21.Width = 54
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "備考"
        Me.ColumnHeader22.Width = 80
        '
        'RadioButton_MPR
        '
        Me.RadioButton_MPR.AutoSize = True
        Me.RadioButton_MPR.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_MPR.ForeColor = System.Drawing.Color.Blue
        Me.RadioButton_MPR.Location = New System.Drawing.Point(6, 58)
        Me.RadioButton_MPR.Name = "RadioButton_MPR"
        Me.RadioButton_MPR.Size = New System.Drawing.Size(86, 16)
        Me.RadioButton_MPR.TabIndex = 3
        Me.RadioButton_MPR.Text = "MPR (バンク)"
        Me.RadioButton_MPR.UseVisualStyleBackColor = True
        '
        'Button_ROM検索_クリア
        '
        Me.Button_ROM検索_クリア.Location = New System.Drawing.Point(8, 277)
        Me.Button_ROM検索_クリア.Name = "Button_ROM検索_クリア"
        Me.Button_ROM検索_クリア.Size = New System.Drawing.Size(50, 23)
        Me.Button_ROM検索_クリア.TabIndex = 21
        Me.Button_ROM検索_クリア.Text = "クリア↓"
        Me.Button_ROM検索_クリア.UseVisualStyleBackColor = True
        '
        'Button_ROM検索
        '
        Me.Button_ROM検索.Location = New System.Drawing.Point(64, 277)
        Me.Button_ROM検索.Name = "Button_ROM検索"
        Me.Button_ROM検索.Size = New System.Drawing.Size(100, 23)
        Me.Button_ROM検索.TabIndex = 22
        Me.Button_ROM検索.Text = "検索"
        Me.Button_ROM検索.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.Location = New System.Drawing.Point(30, 687)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(541, 10)
        Me.ProgressBar1.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 687)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(17, 12)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "0%"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(573, 687)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 12)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "100%"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PCEファイルを開くOToolStripMenuItem, Me.オプションOToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(614, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'PCEファイルを開くOToolStripMenuItem
        '
        Me.PCEファイルを開くOToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem_PCEファイル, Me.ToolStripSeparator3, Me.MenuItem_保存, Me.ToolStripSeparator4, Me.MenuItem_終了})
        Me.PCEファイルを開くOToolStripMenuItem.Name = "PCEファイルを開くOToolStripMenuItem"
        Me.PCEファイルを開くOToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.PCEファイルを開くOToolStripMenuItem.Size = New System.Drawing.Size(66, 20)
        Me.PCEファイルを開くOToolStripMenuItem.Text = "ファイル(&F)"
        '
        'MenuItem_PCEファイル
        '
        Me.MenuItem_PCEファイル.Name = "MenuItem_PCEファイル"
        Me.MenuItem_PCEファイル.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.MenuItem_PCEファイル.Size = New System.Drawing.Size(191, 22)
        Me.MenuItem_PCEファイル.Text = "ファイルを開く(&O)"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(188, 6)
        '
        'MenuItem_保存
        '
        Me.MenuItem_保存.Enabled = False
        Me.MenuItem_保存.Name = "MenuItem_保存"
        Me.MenuItem_保存.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.MenuItem_保存.Size = New System.Drawing.Size(191, 22)
        Me.MenuItem_保存.Text = "保存(&S)"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(188, 6)
        '
        'MenuItem_終了
        '
        Me.MenuItem_終了.Name = "MenuItem_終了"
        Me.MenuItem_終了.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.MenuItem_終了.Size = New System.Drawing.Size(191, 22)
        Me.MenuItem_終了.Text = "終了(&X)"
        '
        'オプションOToolStripMenuItem
        '
        Me.オプションOToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem_オペコード表, Me.MenuItem_論理演算, Me.MenuItem_メモリマップ推測, Me.TMI_ファイル設定, Me.ToolStripSeparator7, Me.ToolStripMenuItem_大文字, Me.ToolStripMenuItem_小文字})
        Me.オプションOToolStripMenuItem.Name = "オプションOToolStripMenuItem"
        Me.オプションOToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.オプションOToolStripMenuItem.Size = New System.Drawing.Size(77, 20)
        Me.オプションOToolStripMenuItem.Text = "オプション(&P)"
        '
        'MenuItem_オペコード表
        '
        Me.MenuItem_オペコード表.Name = "MenuItem_オペコード表"
        Me.MenuItem_オペコード表.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.MenuItem_オペコード表.Size = New System.Drawing.Size(209, 22)
        Me.MenuItem_オペコード表.Text = "参考資料(&D)"
        '
        'MenuItem_論理演算
        '
        Me.MenuItem_論理演算.Name = "MenuItem_論理演算"
        Me.MenuItem_論理演算.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.MenuItem_論理演算.Size = New System.Drawing.Size(209, 22)
        Me.MenuItem_論理演算.Text = "論理演算(&E)"
        '
        'MenuItem_メモリマップ推測
        '
        Me.MenuItem_メモリマップ推測.Enabled = False
        Me.MenuItem_メモリマップ推測.Name = "MenuItem_メモリマップ推測"
        Me.MenuItem_メモリマップ推測.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.MenuItem_メモリマップ推測.Size = New System.Drawing.Size(209, 22)
        Me.MenuItem_メモリマップ推測.Text = "メモリマップ解析(&M)"
        '
        'TMI_ファイル設定
        '
        Me.TMI_ファイル設定.Name = "TMI_ファイル設定"
        Me.TMI_ファイル設定.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.TMI_ファイル設定.Size = New System.Drawing.Size(209, 22)
        Me.TMI_ファイル設定.Text = "読込み設定(&F)"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(206, 6)
        '
        'ToolStripMenuItem_大文字
        '
        Me.ToolStripMenuItem_大文字.Checked = True
        Me.ToolStripMenuItem_大文字.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripMenuItem_大文字.Name = "ToolStripMenuItem_大文字"
        Me.ToolStripMenuItem_大文字.Size = New System.Drawing.Size(209, 22)
        Me.ToolStripMenuItem_大文字.Text = "大文字"
        '
        'ToolStripMenuItem_小文字
        '
        Me.ToolStripMenuItem_小文字.Name = "ToolStripMenuItem_小文字"
        Me.ToolStripMenuItem_小文字.Size = New System.Drawing.Size(209, 22)
        Me.ToolStripMenuItem_小文字.Text = "小文字"
        '
        'TextBox_ファイル名
        '
        Me.TextBox_ファイル名.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_ファイル名.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox_ファイル名.Location = New System.Drawing.Point(192, 3)
        Me.TextBox_ファイル名.Name = "TextBox_ファイル名"
        Me.TextBox_ファイル名.ReadOnly = True
        Me.TextBox_ファイル名.Size = New System.Drawing.Size(414, 19)
        Me.TextBox_ファイル名.TabIndex = 2
        '
        'LinkLabel_IRQ2
        '
        Me.LinkLabel_IRQ2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel_IRQ2.AutoSize = True
        Me.LinkLabel_IRQ2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LinkLabel_IRQ2.LinkColor = System.Drawing.Color.Black
        Me.LinkLabel_IRQ2.Location = New System.Drawing.Point(34, 667)
        Me.LinkLabel_IRQ2.Name = "LinkLabel_IRQ2"
        Me.LinkLabel_IRQ2.Size = New System.Drawing.Size(89, 12)
        Me.LinkLabel_IRQ2.TabIndex = 12
        Me.LinkLabel_IRQ2.TabStop = True
        Me.LinkLabel_IRQ2.Text = "IRQ2/BRK:$----"
        Me.LinkLabel_IRQ2.VisitedLinkColor = System.Drawing.Color.Black
        '
        'LinkLabel_IRQ1
        '
        Me.LinkLabel_IRQ1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel_IRQ1.AutoSize = True
        Me.LinkLabel_IRQ1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LinkLabel_IRQ1.LinkColor = System.Drawing.Color.Black
        Me.LinkLabel_IRQ1.Location = New System.Drawing.Point(129, 667)
        Me.LinkLabel_IRQ1.Name = "LinkLabel_IRQ1"
        Me.LinkLabel_IRQ1.Size = New System.Drawing.Size(65, 12)
        Me.LinkLabel_IRQ1.TabIndex = 13
        Me.LinkLabel_IRQ1.TabStop = True
        Me.LinkLabel_IRQ1.Text = "IRQ1:$----"
        Me.LinkLabel_IRQ1.VisitedLinkColor = System.Drawing.Color.Black
        '
        'LinkLabel_TIRQ
        '
        Me.LinkLabel_TIRQ.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel_TIRQ.AutoSize = True
        Me.LinkLabel_TIRQ.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LinkLabel_TIRQ.LinkColor = System.Drawing.Color.Black
        Me.LinkLabel_TIRQ.Location = New System.Drawing.Point(200, 667)
        Me.LinkLabel_TIRQ.Name = "LinkLabel_TIRQ"
        Me.LinkLabel_TIRQ.Size = New System.Drawing.Size(65, 12)
        Me.LinkLabel_TIRQ.TabIndex = 14
        Me.LinkLabel_TIRQ.TabStop = True
        Me.LinkLabel_TIRQ.Text = "TIRQ:$----"
        Me.LinkLabel_TIRQ.VisitedLinkColor = System.Drawing.Color.Black
        '
        'LinkLabel_NMI
        '
        Me.LinkLabel_NMI.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel_NMI.AutoSize = True
        Me.LinkLabel_NMI.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LinkLabel_NMI.LinkColor = System.Drawing.Color.Black
        Me.LinkLabel_NMI.Location = New System.Drawing.Point(273, 667)
        Me.LinkLabel_NMI.Name = "LinkLabel_NMI"
        Me.LinkLabel_NMI.Size = New System.Drawing.Size(59, 12)
        Me.LinkLabel_NMI.TabIndex = 15
        Me.LinkLabel_NMI.TabStop = True
        Me.LinkLabel_NMI.Text = "NMI:$----"
        Me.LinkLabel_NMI.VisitedLinkColor = System.Drawing.Color.Black
        '
        'LinkLabel_RST
        '
        Me.LinkLabel_RST.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel_RST.AutoSize = True
        Me.LinkLabel_RST.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LinkLabel_RST.LinkColor = System.Drawing.Color.Black
        Me.LinkLabel_RST.Location = New System.Drawing.Point(336, 667)
        Me.LinkLabel_RST.Name = "LinkLabel_RST"
        Me.LinkLabel_RST.Size = New System.Drawing.Size(59, 12)
        Me.LinkLabel_RST.TabIndex = 16
        Me.LinkLabel_RST.TabStop = True
        Me.LinkLabel_RST.Text = "RST:$----"
        Me.LinkLabel_RST.VisitedLinkColor = System.Drawing.Color.Black
        '
        'Form1
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(614, 702)
        Me.Controls.Add(Me.LinkLabel_IRQ2)
        Me.Controls.Add(Me.TextBox_ファイル名)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.LinkLabel_RST)
        Me.Controls.Add(Me.LinkLabel_NMI)
        Me.Controls.Add(Me.LinkLabel_TIRQ)
        Me.Controls.Add(Me.LinkLabel_IRQ1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.GroupBox_ROM検索)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.GroupBox_アセンブラ)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "PCE 6280逆アセンブラ V0.36"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.GroupBox_アセンブラ.ResumeLayout(False)
        Me.GroupBox_アセンブラ.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage_リスト1.ResumeLayout(False)
        Me.TabPage_リスト1.PerformLayout()
        Me.TabPage_リスト2.ResumeLayout(False)
        Me.TabPage_リスト2.PerformLayout()
        Me.TabPage_リスト3.ResumeLayout(False)
        Me.TabPage_リスト3.PerformLayout()
        Me.TabPage_リスト4.ResumeLayout(False)
        Me.TabPage_リスト4.PerformLayout()
        Me.TabPage_リスト5.ResumeLayout(False)
        Me.TabPage_リスト5.PerformLayout()
        Me.TabPage_リスト6.ResumeLayout(False)
        Me.TabPage_リスト6.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox_ROM検索.ResumeLayout(False)
        Me.GroupBox_ROM検索.PerformLayout()
        CType(Me.NumericUpDown_コードランド_1000h, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_CALL別1000単位, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_コード3行_2行, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_コード3行_1行, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
