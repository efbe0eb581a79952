Partial Class Form1
    Inherits System.Windows.Forms.Form

    '注意: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        '
        'ColumnHeader6
        '
        Me.ListView_リスト2_アセンブラ表示.View = System.Windows.Forms.View.Details
        Me.ColumnHeader6.Text = "Add"
        Me.ColumnHeader6.Width = 55
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "OPC+OPR"
        Me.ColumnHeader7.Width = 80
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Mne1"
        Me.ColumnHeader8.Width = 45
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Mne2"
        Me.ColumnHeader9.Width = 72
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Other"
        Me.ColumnHeader10.Width = 150
        '
        'RadioButton_リスト2_マーキング1
        '
        Me.RadioButton_リスト2_マーキング1.AutoSize = True
        Me.RadioButton_リスト2_マーキング1.Checked = True
        Me.RadioButton_リスト2_マーキング1.Enabled = False
        Me.RadioButton_リスト2_マーキング1.Location = New System.Drawing.Point(6, 6)
        Me.RadioButton_リスト2_マーキング1.Name = "RadioButton_リスト2_マーキング1"
        Me.RadioButton_リスト2_マーキング1.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton_リスト2_マーキング1.TabIndex = 1
        Me.RadioButton_リスト2_マーキング1.TabStop = True
        Me.RadioButton_リスト2_マーキング1.Text = "M1"
        Me.RadioButton_リスト2_マーキング1.UseVisualStyleBackColor = True
        '
        'TextBox_リスト2_マーキング1
        '
        Me.TextBox_リスト2_マーキング1.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox_リスト2_マーキング1.Enabled = False
        Me.TextBox_リスト2_マーキング1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_リスト2_マーキング1.Location = New System.Drawing.Point(42, 5)
        Me.TextBox_リスト2_マーキング1.Name = "TextBox_リスト2_マーキング1"
        Me.TextBox_リスト2_マーキング1.ReadOnly = True
        Me.TextBox_リスト2_マーキング1.Size = New System.Drawing.Size(47, 19)
        Me.TextBox_リスト2_マーキング1.TabIndex = 2
        '
        'TextBox_リスト2_アドレスジャンプ
        '
        Me.TextBox_リスト2_アドレスジャンプ.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_リスト2_アドレスジャンプ.Enabled = False
        Me.TextBox_リスト2_アドレスジャンプ.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_リスト2_アドレスジャンプ.Location = New System.Drawing.Point(324, 27)
        Me.TextBox_リスト2_アドレスジャンプ.MaxLength = 7
        Me.TextBox_リスト2_アドレスジャンプ.Name = "TextBox_リスト2_アドレスジャンプ"
        Me.TextBox_リスト2_アドレスジャンプ.Size = New System.Drawing.Size(48, 19)
        Me.TextBox_リスト2_アドレスジャンプ.TabIndex = 7
        '
        'Button_リスト2_マーキング戻る2
        '
        Me.Button_リスト2_マーキング戻る2.Enabled = False
        Me.Button_リスト2_マーキング戻る2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_リスト2_マーキング戻る2.Location = New System.Drawing.Point(115, 25)
        Me.Button_リスト2_マーキング戻る2.Name = "Button_リスト2_マーキング戻る2"
        Me.Button_リスト2_マーキング戻る2.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト2_マーキング戻る2.TabIndex = 6
        Me.Button_リスト2_マーキング戻る2.Text = "<<"
        Me.Button_リスト2_マーキング戻る2.UseVisualStyleBackColor = True
        '
        'Label_リスト2_アドレスジャンプ
        '
        Me.Label_リスト2_アドレスジャンプ.AutoSize = True
        Me.Label_リスト2_アドレスジャンプ.Enabled = False
        Me.Label_リスト2_アドレスジャンプ.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_リスト2_アドレスジャンプ.Location = New System.Drawing.Point(289, 30)
        Me.Label_リスト2_アドレスジャンプ.Name = "Label_リスト2_アドレスジャンプ"
        Me.Label_リスト2_アドレスジャンプ.Size = New System.Drawing.Size(29, 12)
        Me.Label_リスト2_アドレスジャンプ.TabIndex = 0
        Me.Label_リスト2_アドレスジャンプ.Text = "ADDR"
        '
        'Button_リスト2_マーキング戻る1
        '
        Me.Button_リスト2_マーキング戻る1.Enabled = False
        Me.Button_リスト2_マーキング戻る1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_リスト2_マーキング戻る1.Location = New System.Drawing.Point(115, 3)
        Me.Button_リスト2_マーキング戻る1.Name = "Button_リスト2_マーキング戻る1"
        Me.Button_リスト2_マーキング戻る1.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト2_マーキング戻る1.TabIndex = 3
        Me.Button_リスト2_マーキング戻る1.Text = "<<"
        Me.Button_リスト2_マーキング戻る1.UseVisualStyleBackColor = True
        '
        'RadioButton_リスト2_マーキング2
        '
        Me.RadioButton_リスト2_マーキング2.AutoSize = True
        Me.RadioButton_リスト2_マーキング2.Enabled = False
        Me.RadioButton_リスト2_マーキング2.Location = New System.Drawing.Point(6, 28)
        Me.RadioButton_リスト2_マーキング2.Name = "RadioButton_リスト2_マーキング2"
        Me.RadioButton_リスト2_マーキング2.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton_リスト2_マーキング2.TabIndex = 4
        Me.RadioButton_リスト2_マーキング2.Text = "M2"
        Me.RadioButton_リスト2_マーキング2.UseVisualStyleBackColor = True
        '
        'TextBox_リスト2_マーキング2
        '
        Me.TextBox_リスト2_マーキング2.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox_リスト2_マーキング2.Enabled = False
        Me.TextBox_リスト2_マーキング2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_リスト2_マーキング2.Location = New System.Drawing.Point(42, 27)
        Me.TextBox_リスト2_マーキング2.Name = "TextBox_リスト2_マーキング2"
        Me.TextBox_リスト2_マーキング2.ReadOnly = True
        Me.TextBox_リスト2_マーキング2.Size = New System.Drawing.Size(47, 19)
        Me.TextBox_リスト2_マーキング2.TabIndex = 5
        '
        'TabPage_リスト3
        '
        Me.TabPage_リスト3.BackColor = System.Drawing.Color.Transparent
        Me.TabPage_リスト3.Controls.Add(Me.Button_リスト3_アドレス消去)
        Me.TabPage_リスト3.Controls.Add(Me.Button_JP_BM3)
        Me.TabPage_リスト3.Controls.Add(Me.Button_TCL_BM3)
        Me.TabPage_リスト3.Controls.Add(Me.Button_CL_BM3)
        Me.TabPage_リスト3.Controls.Add(Me.Button_BM3)
        Me.TabPage_リスト3.Controls.Add(Me.ComboBox_BM3)
        Me.TabPage_リスト3.Controls.Add(Me.TextBox_BM3)
        Me.TabPage_リスト3.Controls.Add(Me.Buttonリスト3_マーキングクリア2)
        Me.TabPage_リスト3.Controls.Add(Me.Buttonリスト3_マーキングクリア1)
        Me.TabPage_リスト3.Controls.Add(Me.Button_リスト3_アドレスジャンプ)
        Me.TabPage_リスト3.Controls.Add(Me.Label_リストからリスト3)
        Me.TabPage_リスト3.Controls.Add(Me.ListView_リスト3_アセンブラ表示)
        Me.TabPage_リスト3.Controls.Add(Me.RadioButton_リスト3_マーキング1)
        Me.TabPage_リスト3.Controls.Add(Me.TextBox_リスト3_マーキング1)
        Me.TabPage_リスト3.Controls.Add(Me.TextBox_リスト3_アドレスジャンプ)
        Me.TabPage_リスト3.Controls.Add(Me.Button_リスト3_マーキング戻る2)
        Me.TabPage_リスト3.Controls.Add(Me.Label_リスト3_アドレスジャンプ)
        Me.TabPage_リスト3.Controls.Add(Me.Button_リスト3_マーキング戻る1)
        Me.TabPage_リスト3.Controls.Add(Me.RadioButton_リスト3_マーキング2)
        Me.TabPage_リスト3.Controls.Add(Me.TextBox_リスト3_マーキング2)
        Me.TabPage_リスト3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_リスト3.Name = "TabPage_リスト3"
        Me.TabPage_リスト3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_リスト3.Size = New System.Drawing.Size(429, 433)
        Me.TabPage_リスト3.TabIndex = 2
        Me.TabPage_リスト3.Text = "xx-xx"
        Me.TabPage_リスト3.UseVisualStyleBackColor = True
        '
        'Button_リスト3_アドレス消去
        '
        Me.Button_リスト3_アドレス消去.Enabled = False
        Me.Button_リスト3_アドレス消去.Location = New System.Drawing.Point(373, 25)
        Me.Button_リスト3_アドレス消去.Name = "Button_リスト3_アドレス消去"
        Me.Button_リスト3_アドレス消去.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト3_アドレス消去.TabIndex = 64
        Me.Button_リスト3_アドレス消去.Text = "X"
        Me.Button_リスト3_アドレス消去.UseVisualStyleBackColor = True
        '
        'Button_JP_BM3
        '
        Me.Button_JP_BM3.Enabled = False
        Me.Button_JP_BM3.Location = New System.Drawing.Point(248, 25)
        Me.Button_JP_BM3.Name = "Button_JP_BM3"
        Me.Button_JP_BM3.Size = New System.Drawing.Size(25, 23)
        Me.Button_JP_BM3.TabIndex = 63
        Me.Button_JP_BM3.Text = "JP"
        Me.Button_JP_BM3.UseVisualStyleBackColor = True
        '
        'Button_TCL_BM3
        '
        Me.Button_TCL_BM3.Enabled = False
        Me.Button_TCL_BM3.Location = New System.Drawing.Point(223, 3)
        Me.Button_TCL_BM3.Name = "Button_TCL_BM3"
        Me.Button_TCL_BM3.Size = New System.Drawing.Size(25, 23)
        Me.Button_TCL_BM3.TabIndex = 62
        Me.Button_TCL_BM3.Text = "X"
        Me.Button_TCL_BM3.UseVisualStyleBackColor = True
        '
        'Button_CL_BM3
        '
        Me.Button_CL_BM3.Enabled = False
        Me.Button_CL_BM3.Location = New System.Drawing.Point(223, 25)
        Me.Button_CL_BM3.Name = "Button_CL_BM3"
        Me.Button_CL_BM3.Size = New System.Drawing.Size(25, 23)
        Me.Button_CL_BM3.TabIndex = 62
        Me.Button_CL_BM3.Text = "X"
        Me.Button_CL_BM3.UseVisualStyleBackColor = True
        '
        'Button_BM3
        '
        Me.Button_BM3.Enabled = False
        Me.Button_BM3.Location = New System.Drawing.Point(248, 3)
        Me.Button_BM3.Name = "Button_BM3"
        Me.Button_BM3.Size = New System.Drawing.Size(25, 23)
        Me.Button_BM3.TabIndex = 61
        Me.Button_BM3.Text = "BM"
        Me.Button_BM3.UseVisualStyleBackColor = True
        '
        'ComboBox_BM3
        '
        Me.ComboBox_BM3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_BM3.Enabled = False
        Me.ComboBox_BM3.FormattingEnabled = True
        Me.ComboBox_BM3.Location = New System.Drawing.Point(157, 26)
        Me.ComboBox_BM3.Name = "ComboBox_BM3"
        Me.ComboBox_BM3.Size = New System.Drawing.Size(65, 20)
        Me.ComboBox_BM3.TabIndex = 60
        '
        'TextBox_BM3
        '
        Me.TextBox_BM3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_BM3.Enabled = False
        Me.TextBox_BM3.Location = New System.Drawing.Point(157, 5)
        Me.TextBox_BM3.MaxLength = 7
        Me.TextBox_BM3.Name = "TextBox_BM3"
        Me.TextBox_BM3.Size = New System.Drawing.Size(48, 19)
        Me.TextBox_BM3.TabIndex = 59
        '
        'Buttonリスト3_マーキングクリア2
        '
        Me.Buttonリスト3_マーキングクリア2.Enabled = False
        Me.Buttonリスト3_マーキングクリア2.Location = New System.Drawing.Point(90, 25)
        Me.Buttonリスト3_マーキングクリア2.Name = "Buttonリスト3_マーキングクリア2"
        Me.Buttonリスト3_マーキングクリア2.Size = New System.Drawing.Size(25, 23)
        Me.Buttonリスト3_マーキングクリア2.TabIndex = 58
        Me.Buttonリスト3_マーキングクリア2.Text = "X"
        Me.Buttonリスト3_マーキングクリア2.UseVisualStyleBackColor = True
        '
        'Buttonリスト3_マーキングクリア1
        '
        Me.Buttonリスト3_マーキングクリア1.Enabled = False
        Me.Buttonリスト3_マーキングクリア1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Buttonリスト3_マーキングクリア1.Location = New System.Drawing.Point(90, 3)
        Me.Buttonリスト3_マーキングクリア1.Name = "Buttonリスト3_マーキングクリア1"
        Me.Buttonリスト3_マーキングクリア1.Size = New System.Drawing.Size(25, 23)
        Me.Buttonリスト3_マーキングクリア1.TabIndex = 57
        Me.Buttonリスト3_マーキングクリア1.Text = "X"
        Me.Buttonリスト3_マーキングクリア1.UseVisualStyleBackColor = True
        '
        'Button_リスト3_アドレスジャンプ
        '
        Me.Button_リスト3_アドレスジャンプ.Enabled = False
        Me.Button_リスト3_アドレスジャンプ.Location = New System.Drawing.Point(398, 25)
        Me.Button_リスト3_アドレスジャンプ.Name = "Button_リスト3_アドレスジャンプ"
        Me.Button_リスト3_アドレスジャンプ.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト3_アドレスジャンプ.TabIndex = 56
        Me.Button_リスト3_アドレスジャンプ.Text = "JP"
        Me.Button_リスト3_アドレスジャンプ.UseVisualStyleBackColor = True
        '
        'TextBox_リスト3_マーキング2
        '
        Me.TextBox_リスト3_マーキング2.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox_リスト3_マーキング2.Enabled = False
        Me.TextBox_リスト3_マーキング2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_リスト3_マーキング2.Location = New System.Drawing.Point(42, 27)
        Me.TextBox_リスト3_マーキング2.Name = "TextBox_リスト3_マーキング2"
        Me.TextBox_リスト3_マーキング2.ReadOnly = True
        Me.TextBox_リスト3_マーキング2.Size = New System.Drawing.Size(47, 19)
        Me.TextBox_リスト3_マーキング2.TabIndex = 5
        '
        'TabPage_リスト4
        '
        Me.TabPage_リスト4.BackColor = System.Drawing.Color.Transparent
        Me.TabPage_リスト4.Controls.Add(Me.Button_リスト4_アドレス消去)
        Me.TabPage_リスト4.Controls.Add(Me.Button_JP_BM4)
        Me.TabPage_リスト4.Controls.Add(Me.Button_TCL_BM4)
        Me.TabPage_リスト4.Controls.Add(Me.Button_CL_BM4)
        Me.TabPage_リスト4.Controls.Add(Me.Button_BM4)
        Me.TabPage_リスト4.Controls.Add(Me.ComboBox_BM4)
        Me.TabPage_リスト4.Controls.Add(Me.TextBox_BM4)
        Me.TabPage_リスト4.Controls.Add(Me.Buttonリスト4_マーキングクリア2)
        Me.TabPage_リスト4.Controls.Add(Me.Buttonリスト4_マーキングクリア1)
        Me.TabPage_リスト4.Controls.Add(Me.Button_リスト4_アドレスジャンプ)
        Me.TabPage_リスト4.Controls.Add(Me.Label_リストからリスト4)
        Me.TabPage_リスト4.Controls.Add(Me.ListView_リスト4_アセンブラ表示)
        Me.TabPage_リスト4.Controls.Add(Me.RadioButton_リスト4_マーキング1)
        Me.TabPage_リスト4.Controls.Add(Me.TextBox_リスト4_マーキング1)
        Me.TabPage_リスト4.Controls.Add(Me.TextBox_リスト4_アドレスジャンプ)
        Me.TabPage_リスト4.Controls.Add(Me.Button_リスト4_マーキング戻る2)
        Me.TabPage_リスト4.Controls.Add(Me.Label_リスト4_アドレスジャンプ)
        Me.TabPage_リスト4.Controls.Add(Me.Button_リスト4_マーキング戻る1)
        Me.TabPage_リスト4.Controls.Add(Me.RadioButton_リスト4_マーキング2)
        Me.TabPage_リスト4.Controls.Add(Me.TextBox_リスト4_マーキング2)
        Me.TabPage_リスト4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_リスト4.Name = "TabPage_リスト4"
        Me.TabPage_リスト4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_リスト4.Size = New System.Drawing.Size(429, 433)
        Me.TabPage_リスト4.TabIndex = 3
        Me.TabPage_リスト4.Text = "xx-xx"
        Me.TabPage_リスト4.UseVisualStyleBackColor = True
        '
        'Button_リスト4_アドレス消去
        '
        Me.Button_リスト4_アドレス消去.Enabled = False
        Me.Button_リスト4_アドレス消去.Location = New System.Drawing.Point(373, 25)
        Me.Button_リスト4_アドレス消去.Name = "Button_リスト4_アドレス消去"
        Me.Button_リスト4_アドレス消去.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト4_アドレス消去.TabIndex = 29
        Me.Button_リスト4_アドレス消去.Text = "X"
        Me.Button_リスト4_アドレス消去.UseVisualStyleBackColor = True
        '
        'Button_JP_BM4
        '
        Me.Button_JP_BM4.Enabled = False
        Me.Button_JP_BM4.Location = New System.Drawing.Point(248, 25)
        Me.Button_JP_BM4.Name = "Button_JP_BM4"
        Me.Button_JP_BM4.Size = New System.Drawing.Size(25, 23)
        Me.Button_JP_BM4.TabIndex = 28
        Me.Button_JP_BM4.Text = "JP"
        Me.Button_JP_BM4.UseVisualStyleBackColor = True
        '
        'Button_TCL_BM4
        '
        Me.Button_TCL_BM4.Enabled = False
        Me.Button_TCL_BM4.Location = New System.Drawing.Point(223, 3)
        Me.Button_TCL_BM4.Name = "Button_TCL_BM4"
        Me.Button_TCL_BM4.Size = New System.Drawing.Size(25, 23)
        Me.Button_TCL_BM4.TabIndex = 27
        Me.Button_TCL_BM4.Text = "X"
        Me.Button_TCL_BM4.UseVisualStyleBackColor = True
        '
        'Button_CL_BM4
        '
        Me.Button_CL_BM4.Enabled = False
        Me.Button_CL_BM4.Location = New System.Drawing.Point(223, 25)
        Me.Button_CL_BM4.Name = "Button_CL_BM4"
        Me.Button_CL_BM4.Size = New System.Drawing.Size(25, 23)
        Me.Button_CL_BM4.TabIndex = 27
        Me.Button_CL_BM4.Text = "X"
        Me.Button_CL_BM4.UseVisualStyleBackColor = True
        '
        'Button_BM4
        '
        Me.Button_BM4.Enabled = False
        Me.Button_BM4.Location = New System.Drawing.Point(248, 3)
        Me.Button_BM4.Name = "Button_BM4"
        Me.Button_BM4.Size = New System.Drawing.Size(25, 23)
        Me.Button_BM4.TabIndex = 26
        Me.Button_BM4.Text = "BM"
        Me.Button_BM4.UseVisualStyleBackColor = True
        '
        'ComboBox_BM4
        '
        Me.ComboBox_BM4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_BM4.Enabled = False
        Me.ComboBox_BM4.FormattingEnabled = True
        Me.ComboBox_BM4.Location = New System.Drawing.Point(157, 26)
        Me.ComboBox_BM4.Name = "ComboBox_BM4"
        Me.ComboBox_BM4.Size = New System.Drawing.Size(65, 20)
        Me.ComboBox_BM4.TabIndex = 25
        '
        'TextBox_BM4
        '
        Me.TextBox_BM4.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_BM4.Enabled = False
        Me.TextBox_BM4.Location = New System.Drawing.Point(157, 5)
        Me.TextBox_BM4.MaxLength = 7
        Me.TextBox_BM4.Name = "TextBox_BM4"
        Me.TextBox_BM4.Size = New System.Drawing.Size(48, 19)
        Me.TextBox_BM4.TabIndex = 24
        '
        'Buttonリスト4_マーキングクリア2
        '
        Me.Buttonリスト4_マーキングクリア2.Enabled = False
        Me.Buttonリスト4_マーキングクリア2.Location = New System.Drawing.Point(90, 25)
        Me.Buttonリスト4_マーキングクリア2.Name = "Buttonリスト4_マーキングクリア2"
        Me.Buttonリスト4_マーキングクリア2.Size = New System.Drawing.Size(25, 23)
        Me.Buttonリスト4_マーキングクリア2.TabIndex = 15
        Me.Buttonリスト4_マーキングクリア2.Text = "X"
        Me.Buttonリスト4_マーキングクリア2.UseVisualStyleBackColor = True
        '
        'Buttonリスト4_マーキングクリア1
        '
        Me.Buttonリスト4_マーキングクリア1.Enabled = False
        Me.Buttonリスト4_マーキングクリア1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Buttonリスト4_マーキングクリア1.Location = New System.Drawing.Point(90, 3)
        Me.Buttonリスト4_マーキングクリア1.Name = "Buttonリスト4_マーキングクリア1"
        Me.Buttonリスト4_マーキングクリア1.Size = New System.Drawing.Size(25, 23)
        Me.Buttonリスト4_マーキングクリア1.TabIndex = 14
        Me.Buttonリスト4_マーキングクリア1.Text = "X"
        Me.Buttonリスト4_マーキングクリア1.UseVisualStyleBackColor = True
        '
        'Button_リスト4_アドレスジャンプ
        '
        Me.Button_リスト4_アドレスジャンプ.Enabled = False
        Me.Button_リスト4_アドレスジャンプ.Location = New System.Drawing.Point(398, 25)
        Me.Button_リスト4_アドレスジャンプ.Name = "Button_リスト4_アドレスジャンプ"
        Me.Button_リスト4_アドレスジャンプ.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト4_アドレスジャンプ.TabIndex = 9
        Me.Button_リスト4_アドレスジャンプ.Text = "JP"
        Me.Button_リスト4_アドレスジャンプ.UseVisualStyleBackColor = True
        '
        'Label_リストからリスト4
        '
        Me.Label_リストからリスト4.AutoSize = True
        Me.Label_リストからリスト4.Enabled = False
        Me.Label_リストからリスト4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_リストからリスト4.Location = New System.Drawing.Point(286, 8)
        Me.Label_リストからリスト4.Name = "Label_リストからリスト4"
        Me.Label_リストからリスト4.Size = New System.Drawing.Size(137, 12)
        Me.Label_リストからリスト4.TabIndex = 0
        Me.Label_リストからリスト4.Text = "L-(--:----) → --:----"
        '
        'TabPage_リスト5
        '
        Me.TabPage_リスト5.Controls.Add(Me.Button_リスト5_アドレス消去)
        Me.TabPage_リスト5.Controls.Add(Me.Button_JP_BM5)
        Me.TabPage_リスト5.Controls.Add(Me.Button_TCL_BM5)
        Me.TabPage_リスト5.Controls.Add(Me.Button_CL_BM5)
        Me.TabPage_リスト5.Controls.Add(Me.Button_BM5)
        Me.TabPage_リスト5.Controls.Add(Me.ComboBox_BM5)
        Me.TabPage_リスト5.Controls.Add(Me.TextBox_BM5)
        Me.TabPage_リスト5.Controls.Add(Me.Buttonリスト5_マーキングクリア2)
        Me.TabPage_リスト5.Controls.Add(Me.Buttonリスト5_マーキングクリア1)
        Me.TabPage_リスト5.Controls.Add(Me.Button_リスト5_アドレスジャンプ)
        Me.TabPage_リスト5.Controls.Add(Me.Label_リストからリスト5)
        Me.TabPage_リスト5.Controls.Add(Me.ListView_リスト5_アセンブラ表示)
        Me.TabPage_リスト5.Controls.Add(Me.RadioButton_リスト5_マーキング1)
        Me.TabPage_リスト5.Controls.Add(Me.TextBox_リスト5_マーキング1)
        Me.TabPage_リスト5.Controls.Add(Me.TextBox_リスト5_アドレスジャンプ)
        Me.TabPage_リスト5.Controls.Add(Me.Button_リスト5_マーキング戻る2)
        Me.TabPage_リスト5.Controls.Add(Me.Label_リスト5_アドレスジャンプ)
        Me.TabPage_リスト5.Controls.Add(Me.Button_リスト5_マーキング戻る1)
        Me.TabPage_リスト5.Controls.Add(Me.RadioButton_リスト5_マーキング2)
        Me.TabPage_リスト5.Controls.Add(Me.TextBox_リスト5_マーキング2)
        Me.TabPage_リスト5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_リスト5.Name = "TabPage_リスト5"
        Me.TabPage_リスト5.Size = New System.Drawing.Size(429, 433)
        Me.TabPage_リスト5.TabIndex = 4
        Me.TabPage_リスト5.Text = "xx-xx"
        Me.TabPage_リスト5.UseVisualStyleBackColor = True
        '
        'Button_リスト5_アドレス消去
        '
        Me.Button_リスト5_アドレス消去.Enabled = False
        Me.Button_リスト5_アドレス消去.Location = New System.Drawing.Point(373, 25)
        Me.Button_リスト5_アドレス消去.Name = "Button_リスト5_アドレス消去"
        Me.Button_リスト5_アドレス消去.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト5_アドレス消去.TabIndex = 35
        Me.Button_リスト5_アドレス消去.Text = "X"
        Me.Button_リスト5_アドレス消去.UseVisualStyleBackColor = True
        '
        'Button_JP_BM5
        '
        Me.Button_JP_BM5.Enabled = False
        Me.Button_JP_BM5.Location = New System.Drawing.Point(248, 25)
        Me.Button_JP_BM5.Name = "Button_JP_BM5"
        Me.Button_JP_BM5.Size = New System.Drawing.Size(25, 23)
        Me.Button_JP_BM5.TabIndex = 34
        Me.Button_JP_BM5.Text = "JP"
        Me.Button_JP_BM5.UseVisualStyleBackColor = True
        '
        'Button_TCL_BM5
        '
        Me.Button_TCL_BM5.Enabled = False
        Me.Button_TCL_BM5.Location = New System.Drawing.Point(223, 3)
        Me.Button_TCL_BM5.Name = "Button_TCL_BM5"
        Me.Button_TCL_BM5.Size = New System.Drawing.Size(25, 23)
        Me.Button_TCL_BM5.TabIndex = 33
        Me.Button_TCL_BM5.Text = "X"
        Me.Button_TCL_BM5.UseVisualStyleBackColor = True
        '
        'Button_CL_BM5
        '
        Me.Button_CL_BM5.Enabled = False
        Me.Button_CL_BM5.Location = New System.Drawing.Point(223, 25)
        Me.Button_CL_BM5.Name = "Button_CL_BM5"
        Me.Button_CL_BM5.Size = New System.Drawing.Size(25, 23)
        Me.Button_CL_BM5.TabIndex = 33
        Me.Button_CL_BM5.Text = "X"
        Me.Button_CL_BM5.UseVisualStyleBackColor = True
        '
        'Button_BM5
        '
        Me.Button_BM5.Enabled = False
        Me.Button_BM5.Location = New System.Drawing.Point(248, 3)
        Me.Button_BM5.Name = "Button_BM5"
        Me.Button_BM5.Size = New System.Drawing.Size(25, 23)
        Me.Button_BM5.TabIndex = 32
        Me.Button_BM5.Text = "BM"
        Me.Button_BM5.UseVisualStyleBackColor = True
        '
        'ComboBox_BM5
        '
        Me.ComboBox_BM5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_BM5.Enabled = False
        Me.ComboBox_BM5.FormattingEnabled = True
        Me.ComboBox_BM5.Location = New System.Drawing.Point(157, 26)
        Me.ComboBox_BM5.Name = "ComboBox_BM5"
        Me.ComboBox_BM5.Size = New System.Drawing.Size(65, 20)
        Me.ComboBox_BM5.TabIndex = 31
        '
        'TextBox_BM5
        '
        Me.TextBox_BM5.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_BM5.Enabled = False
        Me.TextBox_BM5.Location = New System.Drawing.Point(157, 5)
        Me.TextBox_BM5.MaxLength = 7
        Me.TextBox_BM5.Name = "TextBox_BM5"
        Me.TextBox_BM5.Size = New System.Drawing.Size(48, 19)
        Me.TextBox_BM5.TabIndex = 30
        '
        'Buttonリスト5_マーキングクリア2
        '
        Me.Buttonリスト5_マーキングクリア2.Enabled = False
        Me.Buttonリスト5_マーキングクリア2.Location = New System.Drawing.Point(90, 25)
        Me.Buttonリスト5_マーキングクリア2.Name = "Buttonリスト5_マーキングクリア2"
        Me.Buttonリスト5_マーキングクリア2.Size = New System.Drawing.Size(25, 23)
        Me.Buttonリスト5_マーキングクリア2.TabIndex = 29
        Me.Buttonリスト5_マーキングクリア2.Text = "X"
        Me.Buttonリスト5_マーキングクリア2.UseVisualStyleBackColor = True
        '
        'Buttonリスト5_マーキングクリア1
        '
        Me.Buttonリスト5_マーキングクリア1.Enabled = False
        Me.Buttonリスト5_マーキングクリア1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Buttonリスト5_マーキングクリア1.Location = New System.Drawing.Point(90, 3)
        Me.Buttonリスト5_マーキングクリア1.Name = "Buttonリスト5_マーキングクリア1"
        Me.Buttonリスト5_マーキングクリア1.Size = New System.Drawing.Size(25, 23)
        Me.Buttonリスト5_マーキングクリア1.TabIndex = 28
        Me.Buttonリスト5_マーキングクリア1.Text = "X"
        Me.Buttonリスト5_マーキングクリア1.UseVisualStyleBackColor = True
        '
        'Button_リスト5_アドレスジャンプ
        '
        Me.Button_リスト5_アドレスジャンプ.Enabled = False
        Me.Button_リスト5_アドレスジャンプ.Location = New System.Drawing.Point(398, 25)
        Me.Button_リスト5_アドレスジャンプ.Name = "Button_リスト5_アドレスジャンプ"
        Me.Button_リスト5_アドレスジャンプ.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト5_アドレスジャンプ.TabIndex = 27
        Me.Button_リスト5_アドレスジャンプ.Text = "JP"
        Me.Button_リスト5_アドレスジャンプ.UseVisualStyleBackColor = True
        '
        'Label_リストからリスト5
        '
        Me.Label_リストからリスト5.AutoSize = True
        Me.Label_リストからリスト5.Enabled = False
        Me.Label_リストからリスト5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_リストからリスト5.Location = New System.Drawing.Point(286, 8)
        Me.Label_リストからリスト5.Name = "Label_リストからリスト5"
        Me.Label_リストからリスト5.Size = New System.Drawing.Size(137, 12)
        Me.Label_リストからリスト5.TabIndex = 20
        Me.Label_リストからリスト5.Text = "L-(--:----) → --:----"
        '
        'ListView_リスト5_アセンブラ表示
        '
        Me.ListView_リスト5_アセンブラ表示.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ListView_リスト5_アセンブラ表示.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader23, Me.ColumnHeader24, Me.ColumnHeader25, Me.ColumnHeader26, Me.ColumnHeader27})
        Me.ListView_リスト5_アセンブラ表示.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView_リスト5_アセンブラ表示.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListView_リスト5_アセンブラ表示.ForeColor = System.Drawing.Color.Black
        Me.ListView_リスト5_アセンブラ表示.FullRowSelect = True
        Me.ListView_リスト5_アセンブラ表示.HideSelection = False
        Me.ListView_リスト5_アセンブラ表示.Location = New System.Drawing.Point(1, 49)
        Me.ListView_リスト5_アセンブラ表示.MultiSelect = False
        Me.ListView_リスト5_アセンブラ表示.Name = "ListView_リスト5_アセンブラ表示"
        Me.ListView_リスト5_アセンブラ表示.Size = New System.Drawing.Size(425, 384)
        Me.ListView_リスト5_アセンブラ表示.TabIndex = 16
        Me.ListView_リスト5_アセンブラ表示.UseCompatibleStateImageBehavior = False
        Me.ListView_リスト5_アセンブラ表示.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = "Add"
        Me.ColumnHeader23.Width = 55
        '
        'ColumnHeader24
        '
        Me.ColumnHeader24.Text = "OPC+OPR"
        Me.ColumnHeader24.Width = 80
        '
        'ColumnHeader25
        '
        Me.ColumnHeader25.Text = "Mne1"
        Me.ColumnHeader25.Width = 45
        '
        'ColumnHeader26
        '
        Me.ColumnHeader26.Text = "Mne2"
        Me.ColumnHeader26.Width = 72
        '
        'ColumnHeader27
        '
        Me.ColumnHeader27.Text = "Other"
        Me.ColumnHeader27.Width = 150
        '
        'RadioButton_リスト5_マーキング1
        '
        Me.RadioButton_リスト5_マーキング1.AutoSize = True
        Me.RadioButton_リスト5_マーキング1.Checked = True
        Me.RadioButton_リスト5_マーキング1.Enabled = False
        Me.RadioButton_リスト5_マーキング1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_リスト5_マーキング1.Location = New System.Drawing.Point(6, 6)
        Me.RadioButton_リスト5_マーキング1.Name = "RadioButton_リスト5_マーキング1"
        Me.RadioButton_リスト5_マーキング1.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton_リスト5_マーキング1.TabIndex = 15
        Me.RadioButton_リスト5_マーキング1.TabStop = True
        Me.RadioButton_リスト5_マーキング1.Text = "M1"
        Me.RadioButton_リスト5_マーキング1.UseVisualStyleBackColor = True
        '
        'TextBox_リスト5_マーキング1
        '
        Me.TextBox_リスト5_マーキング1.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox_リスト5_マーキング1.Enabled = False
        Me.TextBox_リスト5_マーキング1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_リスト5_マーキング1.Location = New System.Drawing.Point(42, 5)
        Me.TextBox_リスト5_マーキング1.Name = "TextBox_リスト5_マーキング1"
        Me.TextBox_リスト5_マーキング1.ReadOnly = True
        Me.TextBox_リスト5_マーキング1.Size = New System.Drawing.Size(47, 19)
        Me.TextBox_リスト5_マーキング1.TabIndex = 17
        '
        'TextBox_リスト5_アドレスジャンプ
        '
        Me.TextBox_リスト5_アドレスジャンプ.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_リスト5_アドレスジャンプ.Enabled = False
        Me.TextBox_リスト5_アドレスジャンプ.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_リスト5_アドレスジャンプ.Location = New System.Drawing.Point(324, 27)
        Me.TextBox_リスト5_アドレスジャンプ.MaxLength = 7
        Me.TextBox_リスト5_アドレスジャンプ.Name = "TextBox_リスト5_アドレスジャンプ"
        Me.TextBox_リスト5_アドレスジャンプ.Size = New System.Drawing.Size(48, 19)
        Me.TextBox_リスト5_アドレスジャンプ.TabIndex = 26
        '
        'Button_リスト5_マーキング戻る2
        '
        Me.Button_リスト5_マーキング戻る2.Enabled = False
        Me.Button_リスト5_マーキング戻る2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_リスト5_マーキング戻る2.Location = New System.Drawing.Point(115, 25)
        Me.Button_リスト5_マーキング戻る2.Name = "Button_リスト5_マーキング戻る2"
        Me.Button_リスト5_マーキング戻る2.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト5_マーキング戻る2.TabIndex = 23
        Me.Button_リスト5_マーキング戻る2.Text = "<<"
        Me.Button_リスト5_マーキング戻る2.UseVisualStyleBackColor = True
        '
        'Label_リスト5_アドレスジャンプ
        '
        Me.Label_リスト5_アドレスジャンプ.AutoSize = True
        Me.Label_リスト5_アドレスジャンプ.Enabled = False
        Me.Label_リスト5_アドレスジャンプ.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_リスト5_アドレスジャンプ.Location = New System.Drawing.Point(289, 30)
        Me.Label_リスト5_アドレスジャンプ.Name = "Label_リスト5_アドレスジャンプ"
        Me.Label_リスト5_アドレスジャンプ.Size = New System.Drawing.Size(29, 12)
        Me.Label_リスト5_アドレスジャンプ.TabIndex = 25
        Me.Label_リスト5_アドレスジャンプ.Text = "ADDR"
        '
        'Button_リスト5_マーキング戻る1
        '
        Me.Button_リスト5_マーキング戻る1.Enabled = False
        Me.Button_リスト5_マーキング戻る1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_リスト5_マーキング戻る1.Location = New System.Drawing.Point(115, 3)
        Me.Button_リスト5_マーキング戻る1.Name = "Button_リスト5_マーキング戻る1"
        Me.Button_リスト5_マーキング戻る1.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト5_マーキング戻る1.TabIndex = 18
        Me.Button_リスト5_マーキング戻る1.Text = "<<"
        Me.Button_リスト5_マーキング戻る1.UseVisualStyleBackColor = True
        '
        'RadioButton_リスト5_マーキング2
        '
        Me.RadioButton_リスト5_マーキング2.AutoSize = True
        Me.RadioButton_リスト5_マーキング2.Enabled = False
        Me.RadioButton_リスト5_マーキング2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_リスト5_マーキング2.Location = New System.Drawing.Point(6, 28)
        Me.RadioButton_リスト5_マーキング2.Name = "RadioButton_リスト5_マーキング2"
        Me.RadioButton_リスト5_マーキング2.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton_リスト5_マーキング2.TabIndex = 21
        Me.RadioButton_リスト5_マーキング2.Text = "M2"
        Me.RadioButton_リスト5_マーキング2.UseVisualStyleBackColor = True
        '
        'TextBox_リスト5_マーキング2
        '
        Me.TextBox_リスト5_マーキング2.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox_リスト5_マーキング2.Enabled = False
        Me.TextBox_リスト5_マーキング2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_リスト5_マーキング2.Location = New System.Drawing.Point(42, 27)
        Me.TextBox_リスト5_マーキング2.Name = "TextBox_リスト5_マーキング2"
        Me.TextBox_リスト5_マーキング2.ReadOnly = True
        Me.TextBox_リスト5_マーキング2.Size = New System.Drawing.Size(47, 19)
        Me.TextBox_リスト5_マーキング2.TabIndex = 22
        '
        'TabPage_リスト6
        '
        Me.TabPage_リスト6.Controls.Add(Me.Button_リスト6_アドレス消去)
        Me.TabPage_リスト6.Controls.Add(Me.Button_JP_BM6)
        Me.TabPage_リスト6.Controls.Add(Me.Button_TCL_BM6)
        Me.TabPage_リスト6.Controls.Add(Me.Button_CL_BM6)
        Me.TabPage_リスト6.Controls.Add(Me.Button_BM6)
        Me.TabPage_リスト6.Controls.Add(Me.ComboBox_BM6)
        Me.TabPage_リスト6.Controls.Add(Me.TextBox_BM6)
        Me.TabPage_リスト6.Controls.Add(Me.Buttonリスト6_マーキングクリア2)
        Me.TabPage_リスト6.Controls.Add(Me.Buttonリスト6_マーキングクリア1)
        Me.TabPage_リスト6.Controls.Add(Me.Button_リスト6_アドレスジャンプ)
        Me.TabPage_リスト6.Controls.Add(Me.Label_リストからリスト6)
        Me.TabPage_リスト6.Controls.Add(Me.ListView_リスト6_アセンブラ表示)
        Me.TabPage_リスト6.Controls.Add(Me.RadioButton_リスト6_マーキング1)
        Me.TabPage_リスト6.Controls.Add(Me.TextBox_リスト6_マーキング1)
        Me.TabPage_リスト6.Controls.Add(Me.TextBox_リスト6_アドレスジャンプ)
        Me.TabPage_リスト6.Controls.Add(Me.Button_リスト6_マーキング戻る2)
        Me.TabPage_リスト6.Controls.Add(Me.Label_リスト6_アドレスジャンプ)
        Me.TabPage_リスト6.Controls.Add(Me.Button_リスト6_マーキング戻る1)
        Me.TabPage_リスト6.Controls.Add(Me.RadioButton_リスト6_マーキング2)
        Me.TabPage_リスト6.Controls.Add(Me.TextBox_リスト6_マーキング2)
        Me.TabPage_リスト6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_リスト6.Name = "TabPage_リスト6"
        Me.TabPage_リスト6.Size = New System.Drawing.Size(429, 433)
        Me.TabPage_リスト6.TabIndex = 5
        Me.TabPage_リスト6.Text = "xx-xx"
        Me.TabPage_リスト6.UseVisualStyleBackColor = True
        '
        'Button_リスト6_アドレス消去
        '
        Me.Button_リスト6_アドレス消去.Enabled = False
        Me.Button_リスト6_アドレス消去.Location = New System.Drawing.Point(373, 25)
        Me.Button_リスト6_アドレス消去.Name = "Button_リスト6_アドレス消去"
        Me.Button_リスト6_アドレス消去.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト6_アドレス消去.TabIndex = 35
        Me.Button_リスト6_アドレス消去.Text = "X"
        Me.Button_リスト6_アドレス消去.UseVisualStyleBackColor = True
        '
        'Button_JP_BM6
        '
        Me.Button_JP_BM6.Enabled = False
        Me.Button_JP_BM6.Location = New System.Drawing.Point(248, 25)
        Me.Button_JP_BM6.Name = "Button_JP_BM6"
        Me.Button_JP_BM6.Size = New System.Drawing.Size(25, 23)
        Me.Button_JP_BM6.TabIndex = 34
        Me.Button_JP_BM6.Text = "JP"
        Me.Button_JP_BM6.UseVisualStyleBackColor = True
        '
        'Button_TCL_BM6
        '
        Me.Button_TCL_BM6.Enabled = False
        Me.Button_TCL_BM6.Location = New System.Drawing.Point(223, 3)
        Me.Button_TCL_BM6.Name = "Button_TCL_BM6"
        Me.Button_TCL_BM6.Size = New System.Drawing.Size(25, 23)
        Me.Button_TCL_BM6.TabIndex = 33
        Me.Button_TCL_BM6.Text = "X"
        Me.Button_TCL_BM6.UseVisualStyleBackColor = True
        '
        'Button_CL_BM6
        '
        Me.Button_CL_BM6.Enabled = False
        Me.Button_CL_BM6.Location = New System.Drawing.Point(223, 25)
        Me.Button_CL_BM6.Name = "Button_CL_BM6"
        Me.Button_CL_BM6.Size = New System.Drawing.Size(25, 23)
        Me.Button_CL_BM6.TabIndex = 33
        Me.Button_CL_BM6.Text = "X"
        Me.Button_CL_BM6.UseVisualStyleBackColor = True
        '
        'Button_BM6
        '
        Me.Button_BM6.Enabled = False
        Me.Button_BM6.Location = New System.Drawing.Point(248, 3)
        Me.Button_BM6.Name = "Button_BM6"
        Me.Button_BM6.Size = New System.Drawing.Size(25, 23)
        Me.Button_BM6.TabIndex = 32
        Me.Button_BM6.Text = "BM"
        Me.Button_BM6.UseVisualStyleBackColor = True
        '
        'ComboBox_BM6
        '
        Me.ComboBox_BM6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_BM6.Enabled = False
        Me.ComboBox_BM6.FormattingEnabled = True
        Me.ComboBox_BM6.Location = New System.Drawing.Point(157, 26)
        Me.ComboBox_BM6.Name = "ComboBox_BM6"
        Me.ComboBox_BM6.Size = New System.Drawing.Size(65, 20)
        Me.ComboBox_BM6.TabIndex = 31
        '
        'TextBox_BM6
        '
        Me.TextBox_BM6.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_BM6.Enabled = False
        Me.TextBox_BM6.Location = New System.Drawing.Point(157, 5)
        Me.TextBox_BM6.MaxLength = 7
        Me.TextBox_BM6.Name = "TextBox_BM6"
        Me.TextBox_BM6.Size = New System.Drawing.Size(48, 19)
        Me.TextBox_BM6.TabIndex = 30
        '
        'Buttonリスト6_マーキングクリア2
        '
        Me.Buttonリスト6_マーキングクリア2.Enabled = False
        Me.Buttonリスト6_マーキングクリア2.Location = New System.Drawing.Point(90, 25)
        Me.Buttonリスト6_マーキングクリア2.Name = "Buttonリスト6_マーキングクリア2"
        Me.Buttonリスト6_マーキングクリア2.Size = New System.Drawing.Size(25, 23)
        Me.Buttonリスト6_マーキングクリア2.TabIndex = 29
        Me.Buttonリスト6_マーキングクリア2.Text = "X"
        Me.Buttonリスト6_マーキングクリア2.UseVisualStyleBackColor = True
        '
        'Buttonリスト6_マーキングクリア1
        '
        Me.Buttonリスト6_マーキングクリア1.Enabled = False
        Me.Buttonリスト6_マーキングクリア1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Buttonリスト6_マーキングクリア1.Location = New System.Drawing.Point(90, 3)
        Me.Buttonリスト6_マーキングクリア1.Name = "Buttonリスト6_マーキングクリア1"
        Me.Buttonリスト6_マーキングクリア1.Size = New System.Drawing.Size(25, 23)
        Me.Buttonリスト6_マーキングクリア1.TabIndex = 28
        Me.Buttonリスト6_マーキングクリア1.Text = "X"
        Me.Buttonリスト6_マーキングクリア1.UseVisualStyleBackColor = True
        '
        'Button_リスト6_アドレスジャンプ
        '
        Me.Button_リスト6_アドレスジャンプ.Enabled = False
        Me.Button_リスト6_アドレスジャンプ.Location = New System.Drawing.Point(398, 25)
        Me.Button_リスト6_アドレスジャンプ.Name = "Button_リスト6_アドレスジャンプ"
        Me.Button_リスト6_アドレスジャンプ.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト6_アドレスジャンプ.TabIndex = 27
        Me.Button_リスト6_アドレスジャンプ.Text = "JP"
        Me.Button_リスト6_アドレスジャンプ.UseVisualStyleBackColor = True
        '
        'Label_リストからリスト6
        '
        Me.Label_リストからリスト6.AutoSize = True
        Me.Label_リストからリスト6.Enabled = False
        Me.Label_リストからリスト6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_リストからリスト6.Location = New System.Drawing.Point(286, 8)
        Me.Label_リストからリスト6.Name = "Label_リストからリスト6"
        Me.Label_リストからリスト6.Size = New System.Drawing.Size(137, 12)
        Me.Label_リストからリスト6.TabIndex = 20
        Me.Label_リストからリスト6.Text = "L-(--:----) → --:----"
        '
        'ListView_リスト6_アセンブラ表示
        '
        Me.ListView_リスト6_アセンブラ表示.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ListView_リスト6_アセンブラ表示.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader28, Me.ColumnHeader29, Me.ColumnHeader30, Me.ColumnHeader31, Me.ColumnHeader32})
        Me.ListView_リスト6_アセンブラ表示.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView_リスト6_アセンブラ表示.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListView_リスト6_アセンブラ表示.ForeColor = System.Drawing.Color.Black
        Me.ListView_リスト6_アセンブラ表示.FullRowSelect = True
        Me.ListView_リスト6_アセンブラ表示.HideSelection = False
        Me.ListView_リスト6_アセンブラ表示.Location = New System.Drawing.Point(1, 49)
        Me.ListView_リスト6_アセンブラ表示.MultiSelect = False
        Me.ListView_リスト6_アセンブラ表示.Name = "ListView_リスト6_アセンブラ表示"
        Me.ListView_リスト6_アセンブラ表示.Size = New System.Drawing.Size(425, 384)
        Me.ListView_リスト6_アセンブラ表示.TabIndex = 16
        Me.ListView_リスト6_アセンブラ表示.UseCompatibleStateImageBehavior = False
        Me.ListView_リスト6_アセンブラ表示.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader28
        '
        Me.ColumnHeader28.Text = "Add"
        Me.ColumnHeader28.Width = 55
        '
        'ColumnHeader29
        '
        Me.ColumnHeader29.Text = "OPC+OPR"
        Me.ColumnHeader29.Width = 80
        '
        'ColumnHeader30
        '
        Me.ColumnHeader30.Text = "Mne1"
        Me.ColumnHeader30.Width = 45
        '
        'ColumnHeader31
        '
        Me.ColumnHeader31.Text = "Mne2"
        Me.ColumnHeader31.Width = 72
        '
        'ColumnHeader32
        '
        Me.ColumnHeader32.Text = "Other"
        Me.ColumnHeader32.Width = 150
        '
        'RadioButton_リスト6_マーキング1
        '
        Me.RadioButton_リスト6_マーキング1.AutoSize = True
        Me.RadioButton_リスト6_マーキング1.Checked = True
        Me.RadioButton_リスト6_マーキング1.Enabled = False
        Me.RadioButton_リスト6_マーキング1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_リスト6_マーキング1.Location = New System.Drawing.Point(6, 6)
        Me.RadioButton_リスト6_マーキング1.Name = "RadioButton_リスト6_マーキング1"
        Me.RadioButton_リスト6_マーキング1.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton_リスト6_マーキング1.TabIndex = 15
        Me.RadioButton_リスト6_マーキング1.TabStop = True
        Me.RadioButton_リスト6_マーキング1.Text = "M1"
        Me.RadioButton_リスト6_マーキング1.UseVisualStyleBackColor = True
        '
        'TextBox_リスト6_マーキング1
        '
        Me.TextBox_リスト6_マーキング1.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox_リスト6_マーキング1.Enabled = False
        Me.TextBox_リスト6_マーキング1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_リスト6_マーキング1.Location = New System.Drawing.Point(42, 5)
        Me.TextBox_リスト6_マーキング1.Name = "TextBox_リスト6_マーキング1"
        Me.TextBox_リスト6_マーキング1.ReadOnly = True
        Me.TextBox_リスト6_マーキング1.Size = New System.Drawing.Size(47, 19)
        Me.TextBox_リスト6_マーキング1.TabIndex = 17
        '
        'TextBox_リスト6_アドレスジャンプ
        '
        Me.TextBox_リスト6_アドレスジャンプ.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_リスト6_アドレスジャンプ.Enabled = False
        Me.TextBox_リスト6_アドレスジャンプ.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_リスト6_アドレスジャンプ.Location = New System.Drawing.Point(324, 27)
        Me.TextBox_リスト6_アドレスジャンプ.MaxLength = 7
        Me.TextBox_リスト6_アドレスジャンプ.Name = "TextBox_リスト6_アドレスジャンプ"
        Me.TextBox_リスト6_アドレスジャンプ.Size = New System.Drawing.Size(48, 19)
        Me.TextBox_リスト6_アドレスジャンプ.TabIndex = 26
        '
        'Button_リスト6_マーキング戻る2
        '
        Me.Button_リスト6_マーキング戻る2.Enabled = False
        Me.Button_リスト6_マーキング戻る2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_リスト6_マーキング戻る2.Location = New System.Drawing.Point(115, 25)
        Me.Button_リスト6_マーキング戻る2.Name = "Button_リスト6_マーキング戻る2"
        Me.Button_リスト6_マーキング戻る2.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト6_マーキング戻る2.TabIndex = 23
        Me.Button_リスト6_マーキング戻る2.Text = "<<"
        Me.Button_リスト6_マーキング戻る2.UseVisualStyleBackColor = True
        '
        'Label_リスト6_アドレスジャンプ
        '
        Me.Label_リスト6_アドレスジャンプ.AutoSize = True
        Me.Label_リスト6_アドレスジャンプ.Enabled = False
        Me.Label_リスト6_アドレスジャンプ.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_リスト6_アドレスジャンプ.Location = New System.Drawing.Point(289, 30)
        Me.Label_リスト6_アドレスジャンプ.Name = "Label_リスト6_アドレスジャンプ"
        Me.Label_リスト6_アドレスジャンプ.Size = New System.Drawing.Size(29, 12)
        Me.Label_リスト6_アドレスジャンプ.TabIndex = 25
        Me.Label_リスト6_アドレスジャンプ.Text = "ADDR"
        '
        'Button_リスト6_マーキング戻る1
        '
        Me.Button_リスト6_マーキング戻る1.Enabled = False
        Me.Button_リスト6_マーキング戻る1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_リスト6_マーキング戻る1.Location = New System.Drawing.Point(115, 3)
        Me.Button_リスト6_マーキング戻る1.Name = "Button_リスト6_マーキング戻る1"
        Me.Button_リスト6_マーキング戻る1.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト6_マーキング戻る1.TabIndex = 18
        Me.Button_リスト6_マーキング戻る1.Text = "<<"
        Me.Button_リスト6_マーキング戻る1.UseVisualStyleBackColor = True
        '
        'RadioButton_リスト6_マーキング2
        '
        Me.RadioButton_リスト6_マーキング2.AutoSize = True
        Me.RadioButton_リスト6_マーキング2.Enabled = False
        Me.RadioButton_リスト6_マーキング2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_リスト6_マーキング2.Location = New System.Drawing.Point(6, 28)
        Me.RadioButton_リスト6_マーキング2.Name = "RadioButton_リスト6_マーキング2"
        Me.RadioButton_リスト6_マーキング2.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton_リスト6_マーキング2.TabIndex = 21
        Me.RadioButton_リスト6_マーキング2.Text = "M2"
        Me.RadioButton_リスト6_マーキング2.UseVisualStyleBackColor = True
        '
        'TextBox_リスト6_マーキング2
        '
        Me.TextBox_リスト6_マーキング2.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox_リスト6_マーキング2.Enabled = False
        Me.TextBox_リスト6_マーキング2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_リスト6_マーキング2.Location = New System.Drawing.Point(42, 27)
        Me.TextBox_リスト6_マーキング2.Name = "TextBox_リスト6_マーキング2"
        Me.TextBox_リスト6_マーキング2.ReadOnly = True
        Me.TextBox_リスト6_マーキング2.Size = New System.Drawing.Size(47, 19)
        Me.TextBox_リスト6_マーキング2.TabIndex = 22
        '
        'TabPage_リスト7
        '
        Me.TabPage_リスト7.Controls.Add(Me.Button_リスト7_アドレス消去)
        Me.TabPage_リスト7.Controls.Add(Me.Button_JP_BM7)
        Me.TabPage_リスト7.Controls.Add(Me.Button_TCL_BM7)
        Me.TabPage_リスト7.Controls.Add(Me.Button_CL_BM7)
        Me.TabPage_リスト7.Controls.Add(Me.Button_BM7)
    End Sub
End Class
