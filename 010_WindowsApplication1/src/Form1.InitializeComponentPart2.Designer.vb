Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'Label_リスト5_bank
        '
        Me.Label_リスト5_bank.Size = New System.Drawing.Size(35, 12)
        Me.Label_リスト5_bank.TabIndex = 22
        Me.Label_リスト5_bank.Text = "B:---"
        '
        'Label_リスト4_bank
        '
        Me.Label_リスト4_bank.AutoSize = True
        Me.Label_リスト4_bank.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_リスト4_bank.Location = New System.Drawing.Point(208, 153)
        Me.Label_リスト4_bank.Name = "Label_リスト4_bank"
        Me.Label_リスト4_bank.Size = New System.Drawing.Size(35, 12)
        Me.Label_リスト4_bank.TabIndex = 22
        Me.Label_リスト4_bank.Text = "B:---"
        '
        'Label_リスト3_bank
        '
        Me.Label_リスト3_bank.AutoSize = True
        Me.Label_リスト3_bank.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_リスト3_bank.Location = New System.Drawing.Point(142, 153)
        Me.Label_リスト3_bank.Name = "Label_リスト3_bank"
        Me.Label_リスト3_bank.Size = New System.Drawing.Size(35, 12)
        Me.Label_リスト3_bank.TabIndex = 22
        Me.Label_リスト3_bank.Text = "B:---"
        '
        'Label_リスト2_bank
        '
        Me.Label_リスト2_bank.AutoSize = True
        Me.Label_リスト2_bank.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_リスト2_bank.Location = New System.Drawing.Point(77, 153)
        Me.Label_リスト2_bank.Name = "Label_リスト2_bank"
        Me.Label_リスト2_bank.Size = New System.Drawing.Size(35, 12)
        Me.Label_リスト2_bank.TabIndex = 22
        Me.Label_リスト2_bank.Text = "B:---"
        '
        'Label_リスト1_bank
        '
        Me.Label_リスト1_bank.AutoSize = True
        Me.Label_リスト1_bank.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_リスト1_bank.Location = New System.Drawing.Point(9, 153)
        Me.Label_リスト1_bank.Name = "Label_リスト1_bank"
        Me.Label_リスト1_bank.Size = New System.Drawing.Size(35, 12)
        Me.Label_リスト1_bank.TabIndex = 22
        Me.Label_リスト1_bank.Text = "B:---"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label28.Location = New System.Drawing.Point(340, 141)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(35, 12)
        Me.Label28.TabIndex = 21
        Me.Label28.Text = "リスト6"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.Location = New System.Drawing.Point(273, 141)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(35, 12)
        Me.Label25.TabIndex = 21
        Me.Label25.Text = "リスト5"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.Location = New System.Drawing.Point(208, 141)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(35, 12)
        Me.Label22.TabIndex = 21
        Me.Label22.Text = "リスト4"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.Location = New System.Drawing.Point(142, 141)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(35, 12)
        Me.Label19.TabIndex = 21
        Me.Label19.Text = "リスト3"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.Location = New System.Drawing.Point(77, 141)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(35, 12)
        Me.Label16.TabIndex = 21
        Me.Label16.Text = "リスト2"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.Location = New System.Drawing.Point(9, 141)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(35, 12)
        Me.Label13.TabIndex = 21
        Me.Label13.Text = "リスト1"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage_リスト1)
        Me.TabControl1.Controls.Add(Me.TabPage_リスト2)
        Me.TabControl1.Controls.Add(Me.TabPage_リスト3)
        Me.TabControl1.Controls.Add(Me.TabPage_リスト4)
        Me.TabControl1.Controls.Add(Me.TabPage_リスト5)
        Me.TabControl1.Controls.Add(Me.TabPage_リスト6)
        Me.TabControl1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(6, 177)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(413, 451)
        Me.TabControl1.TabIndex = 20
        '
        'TabPage_リスト1
        '
        Me.TabPage_リスト1.BackColor = System.Drawing.Color.Transparent
        Me.TabPage_リスト1.Controls.Add(Me.Button_リスト1_アドレスクリア)
        Me.TabPage_リスト1.Controls.Add(Me.Button_TCL_BM1)
        Me.TabPage_リスト1.Controls.Add(Me.Button_JP_BM1)
        Me.TabPage_リスト1.Controls.Add(Me.Button_CL_BM1)
        Me.TabPage_リスト1.Controls.Add(Me.Button_BM1)
        Me.TabPage_リスト1.Controls.Add(Me.ComboBox_BM1)
        Me.TabPage_リスト1.Controls.Add(Me.TextBox_BM1)
        Me.TabPage_リスト1.Controls.Add(Me.Buttonリスト1_マーキングクリア2)
        Me.TabPage_リスト1.Controls.Add(Me.Buttonリスト1_マーキングクリア1)
        Me.TabPage_リスト1.Controls.Add(Me.Button_リスト1_アドレスジャンプ)
        Me.TabPage_リスト1.Controls.Add(Me.Label_リストからリスト1)
        Me.TabPage_リスト1.Controls.Add(Me.ListView_リスト1_アセンブラ表示)
        Me.TabPage_リスト1.Controls.Add(Me.TextBox_リスト1_マーキング1)
        Me.TabPage_リスト1.Controls.Add(Me.TextBox_リスト1_アドレスジャンプ)
        Me.TabPage_リスト1.Controls.Add(Me.TextBox_リスト1_マーキング2)
        Me.TabPage_リスト1.Controls.Add(Me.RadioButton_リスト1_マーキング1)
        Me.TabPage_リスト1.Controls.Add(Me.Button_リスト1_マーキング戻る2)
        Me.TabPage_リスト1.Controls.Add(Me.Label_リスト1_アドレスジャンプ)
        Me.TabPage_リスト1.Controls.Add(Me.Button_リスト1_マーキング戻る1)
        Me.TabPage_リスト1.Controls.Add(Me.RadioButton_リスト1_マーキング2)
        Me.TabPage_リスト1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_リスト1.Name = "TabPage_リスト1"
        Me.TabPage_リスト1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_リスト1.Size = New System.Drawing.Size(405, 425)
        Me.TabPage_リスト1.TabIndex = 0
        Me.TabPage_リスト1.Text = "MPR2 4000"
        Me.TabPage_リスト1.UseVisualStyleBackColor = True
        '
        'Button_リスト1_アドレスクリア
        '
        Me.Button_リスト1_アドレスクリア.Enabled = False
        Me.Button_リスト1_アドレスクリア.Location = New System.Drawing.Point(349, 25)
        Me.Button_リスト1_アドレスクリア.Name = "Button_リスト1_アドレスクリア"
        Me.Button_リスト1_アドレスクリア.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト1_アドレスクリア.TabIndex = 46
        Me.Button_リスト1_アドレスクリア.Text = "X"
        Me.Button_リスト1_アドレスクリア.UseVisualStyleBackColor = True
        '
        'Button_TCL_BM1
        '
        Me.Button_TCL_BM1.Enabled = False
        Me.Button_TCL_BM1.Location = New System.Drawing.Point(204, 3)
        Me.Button_TCL_BM1.Name = "Button_TCL_BM1"
        Me.Button_TCL_BM1.Size = New System.Drawing.Size(25, 23)
        Me.Button_TCL_BM1.TabIndex = 46
        Me.Button_TCL_BM1.Text = "X"
        Me.Button_TCL_BM1.UseVisualStyleBackColor = True
        '
        'Button_JP_BM1
        '
        Me.Button_JP_BM1.Enabled = False
        Me.Button_JP_BM1.Location = New System.Drawing.Point(230, 25)
        Me.Button_JP_BM1.Name = "Button_JP_BM1"
        Me.Button_JP_BM1.Size = New System.Drawing.Size(25, 23)
        Me.Button_JP_BM1.TabIndex = 45
        Me.Button_JP_BM1.Text = "JP"
        Me.Button_JP_BM1.UseVisualStyleBackColor = True
        '
        'Button_CL_BM1
        '
        Me.Button_CL_BM1.Enabled = False
        Me.Button_CL_BM1.Location = New System.Drawing.Point(204, 25)
        Me.Button_CL_BM1.Name = "Button_CL_BM1"
        Me.Button_CL_BM1.Size = New System.Drawing.Size(25, 23)
        Me.Button_CL_BM1.TabIndex = 44
        Me.Button_CL_BM1.Text = "X"
        Me.Button_CL_BM1.UseVisualStyleBackColor = True
        '
        'Button_BM1
        '
        Me.Button_BM1.Enabled = False
        Me.Button_BM1.Location = New System.Drawing.Point(230, 3)
        Me.Button_BM1.Name = "Button_BM1"
        Me.Button_BM1.Size = New System.Drawing.Size(25, 23)
        Me.Button_BM1.TabIndex = 43
        Me.Button_BM1.Text = "BM"
        Me.Button_BM1.UseVisualStyleBackColor = True
        '
        'ComboBox_BM1
        '
        Me.ComboBox_BM1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_BM1.Enabled = False
        Me.ComboBox_BM1.FormattingEnabled = True
        Me.ComboBox_BM1.Location = New System.Drawing.Point(154, 27)
        Me.ComboBox_BM1.Name = "ComboBox_BM1"
        Me.ComboBox_BM1.Size = New System.Drawing.Size(47, 20)
        Me.ComboBox_BM1.TabIndex = 42
        '
        'TextBox_BM1
        '
        Me.TextBox_BM1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_BM1.Enabled = False
        Me.TextBox_BM1.Location = New System.Drawing.Point(154, 5)
        Me.TextBox_BM1.MaxLength = 4
        Me.TextBox_BM1.Name = "TextBox_BM1"
        Me.TextBox_BM1.Size = New System.Drawing.Size(33, 19)
        Me.TextBox_BM1.TabIndex = 41
        '
        'Buttonリスト1_マーキングクリア2
        '
        Me.Buttonリスト1_マーキングクリア2.Enabled = False
        Me.Buttonリスト1_マーキングクリア2.Location = New System.Drawing.Point(78, 25)
        Me.Buttonリスト1_マーキングクリア2.Name = "Buttonリスト1_マーキングクリア2"
        Me.Buttonリスト1_マーキングクリア2.Size = New System.Drawing.Size(25, 23)
        Me.Buttonリスト1_マーキングクリア2.TabIndex = 40
        Me.Buttonリスト1_マーキングクリア2.Text = "X"
        Me.Buttonリスト1_マーキングクリア2.UseVisualStyleBackColor = True
        '
        'Buttonリスト1_マーキングクリア1
        '
        Me.Buttonリスト1_マーキングクリア1.Enabled = False
        Me.Buttonリスト1_マーキングクリア1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Buttonリスト1_マーキングクリア1.Location = New System.Drawing.Point(78, 3)
        Me.Buttonリスト1_マーキングクリア1.Name = "Buttonリスト1_マーキングクリア1"
        Me.Buttonリスト1_マーキングクリア1.Size = New System.Drawing.Size(25, 23)
        Me.Buttonリスト1_マーキングクリア1.TabIndex = 39
        Me.Buttonリスト1_マーキングクリア1.Text = "X"
        Me.Buttonリスト1_マーキングクリア1.UseVisualStyleBackColor = True
        '
        'Button_リスト1_アドレスジャンプ
        '
        Me.Button_リスト1_アドレスジャンプ.Enabled = False
        Me.Button_リスト1_アドレスジャンプ.Location = New System.Drawing.Point(376, 25)
        Me.Button_リスト1_アドレスジャンプ.Name = "Button_リスト1_アドレスジャンプ"
        Me.Button_リスト1_アドレスジャンプ.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト1_アドレスジャンプ.TabIndex = 38
        Me.Button_リスト1_アドレスジャンプ.Text = "JP"
        Me.Button_リスト1_アドレスジャンプ.UseVisualStyleBackColor = True
        '
        'Label_リストからリスト1
        '
        Me.Label_リストからリスト1.AutoSize = True
        Me.Label_リストからリスト1.Enabled = False
        Me.Label_リストからリスト1.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_リストからリスト1.Location = New System.Drawing.Point(268, 9)
        Me.Label_リストからリスト1.Name = "Label_リストからリスト1"
        Me.Label_リストからリスト1.Size = New System.Drawing.Size(131, 11)
        Me.Label_リストからリスト1.TabIndex = 0
        Me.Label_リストからリスト1.Text = "リスト-(----) → ----"
        '
        'ListView_リスト1_アセンブラ表示
        '
        Me.ListView_リスト1_アセンブラ表示.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ListView_リスト1_アセンブラ表示.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.ListView_リスト1_アセンブラ表示.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView_リスト1_アセンブラ表示.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListView_リスト1_アセンブラ表示.ForeColor = System.Drawing.Color.Black
        Me.ListView_リスト1_アセンブラ表示.FullRowSelect = True
        Me.ListView_リスト1_アセンブラ表示.HideSelection = False
        Me.ListView_リスト1_アセンブラ表示.Location = New System.Drawing.Point(1, 49)
        Me.ListView_リスト1_アセンブラ表示.MultiSelect = False
        Me.ListView_リスト1_アセンブラ表示.Name = "ListView_リスト1_アセンブラ表示"
        Me.ListView_リスト1_アセンブラ表示.Size = New System.Drawing.Size(401, 376)
        Me.ListView_リスト1_アセンブラ表示.TabIndex = 37
        Me.ListView_リスト1_アセンブラ表示.UseCompatibleStateImageBehavior = False
        Me.ListView_リスト1_アセンブラ表示.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Add"
        Me.ColumnHeader1.Width = 42
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "OPC+OPR"
        Me.ColumnHeader2.Width = 75
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Mne1"
        Me.ColumnHeader3.Width = 45
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Mne2"
        Me.ColumnHeader4.Width = 75
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Other"
        Me.ColumnHeader5.Width = 110
        '
        'TextBox_リスト1_マーキング1
        '
        Me.TextBox_リスト1_マーキング1.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox_リスト1_マーキング1.Enabled = False
        Me.TextBox_リスト1_マーキング1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_リスト1_マーキング1.Location = New System.Drawing.Point(42, 5)
        Me.TextBox_リスト1_マーキング1.Name = "TextBox_リスト1_マーキング1"
        Me.TextBox_リスト1_マーキング1.ReadOnly = True
        Me.TextBox_リスト1_マーキング1.Size = New System.Drawing.Size(33, 19)
        Me.TextBox_リスト1_マーキング1.TabIndex = 31
        '
        'TextBox_リスト1_アドレスジャンプ
        '
        Me.TextBox_リスト1_アドレスジャンプ.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_リスト1_アドレスジャンプ.Enabled = False
        Me.TextBox_リスト1_アドレスジャンプ.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_リスト1_アドレスジャンプ.Location = New System.Drawing.Point(313, 27)
        Me.TextBox_リスト1_アドレスジャンプ.MaxLength = 4
        Me.TextBox_リスト1_アドレスジャンプ.Name = "TextBox_リスト1_アドレスジャンプ"
        Me.TextBox_リスト1_アドレスジャンプ.Size = New System.Drawing.Size(33, 19)
        Me.TextBox_リスト1_アドレスジャンプ.TabIndex = 36
        '
        'TextBox_リスト1_マーキング2
        '
        Me.TextBox_リスト1_マーキング2.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox_リスト1_マーキング2.Enabled = False
        Me.TextBox_リスト1_マーキング2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_リスト1_マーキング2.Location = New System.Drawing.Point(42, 27)
        Me.TextBox_リスト1_マーキング2.Name = "TextBox_リスト1_マーキング2"
        Me.TextBox_リスト1_マーキング2.ReadOnly = True
        Me.TextBox_リスト1_マーキング2.Size = New System.Drawing.Size(33, 19)
        Me.TextBox_リスト1_マーキング2.TabIndex = 34
        '
        'RadioButton_リスト1_マーキング1
        '
        Me.RadioButton_リスト1_マーキング1.AutoSize = True
        Me.RadioButton_リスト1_マーキング1.Checked = True
        Me.RadioButton_リスト1_マーキング1.Enabled = False
        Me.RadioButton_リスト1_マーキング1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_リスト1_マーキング1.Location = New System.Drawing.Point(6, 6)
        Me.RadioButton_リスト1_マーキング1.Name = "RadioButton_リスト1_マーキング1"
        Me.RadioButton_リスト1_マーキング1.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton_リスト1_マーキング1.TabIndex = 30
        Me.RadioButton_リスト1_マーキング1.TabStop = True
        Me.RadioButton_リスト1_マーキング1.Text = "M1"
        Me.RadioButton_リスト1_マーキング1.UseVisualStyleBackColor = True
        '
        'Button_リスト1_マーキング戻る2
        '
        Me.Button_リスト1_マーキング戻る2.Enabled = False
        Me.Button_リスト1_マーキング戻る2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_リスト1_マーキング戻る2.Location = New System.Drawing.Point(104, 25)
        Me.Button_リスト1_マーキング戻る2.Name = "Button_リスト1_マーキング戻る2"
        Me.Button_リスト1_マーキング戻る2.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト1_マーキング戻る2.TabIndex = 35
        Me.Button_リスト1_マーキング戻る2.Text = "<<"
        Me.Button_リスト1_マーキング戻る2.UseVisualStyleBackColor = True
        '
        'Label_リスト1_アドレスジャンプ
        '
        Me.Label_リスト1_アドレスジャンプ.AutoSize = True
        Me.Label_リスト1_アドレスジャンプ.Enabled = False
        Me.Label_リスト1_アドレスジャンプ.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_リスト1_アドレスジャンプ.Location = New System.Drawing.Point(278, 30)
        Me.Label_リスト1_アドレスジャンプ.Name = "Label_リスト1_アドレスジャンプ"
        Me.Label_リスト1_アドレスジャンプ.Size = New System.Drawing.Size(29, 12)
        Me.Label_リスト1_アドレスジャンプ.TabIndex = 0
        Me.Label_リスト1_アドレスジャンプ.Text = "ADDR"
        '
        'Button_リスト1_マーキング戻る1
        '
        Me.Button_リスト1_マーキング戻る1.Enabled = False
        Me.Button_リスト1_マーキング戻る1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_リスト1_マーキング戻る1.Location = New System.Drawing.Point(104, 3)
        Me.Button_リスト1_マーキング戻る1.Name = "Button_リスト1_マーキング戻る1"
        Me.Button_リスト1_マーキング戻る1.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト1_マーキング戻る1.TabIndex = 32
        Me.Button_リスト1_マーキング戻る1.Text = "<<"
        Me.Button_リスト1_マーキング戻る1.UseVisualStyleBackColor = True
        '
        'RadioButton_リスト1_マーキング2
        '
        Me.RadioButton_リスト1_マーキング2.AutoSize = True
        Me.RadioButton_リスト1_マーキング2.Enabled = False
        Me.RadioButton_リスト1_マーキング2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_リスト1_マーキング2.Location = New System.Drawing.Point(6, 28)
        Me.RadioButton_リスト1_マーキング2.Name = "RadioButton_リスト1_マーキング2"
        Me.RadioButton_リスト1_マーキング2.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton_リスト1_マーキング2.TabIndex = 33
        Me.RadioButton_リスト1_マーキング2.Text = "M2"
        Me.RadioButton_リスト1_マーキング2.UseVisualStyleBackColor = True
        '
        'TabPage_リスト2
        '
        Me.TabPage_リスト2.BackColor = System.Drawing.Color.Transparent
        Me.TabPage_リスト2.Controls.Add(Me.Button_リスト2_アドレスクリア)
        Me.TabPage_リスト2.Controls.Add(Me.Button_TCL_BM2)
        Me.TabPage_リスト2.Controls.Add(Me.Button_JP_BM2)
        Me.TabPage_リスト2.Controls.Add(Me.Button_CL_BM2)
        Me.TabPage_リスト2.Controls.Add(Me.Button_BM2)
        Me.TabPage_リスト2.Controls.Add(Me.ComboBox_BM2)
        Me.TabPage_リスト2.Controls.Add(Me.TextBox_BM2)
        Me.TabPage_リスト2.Controls.Add(Me.Buttonリスト2_マーキングクリア2)
        Me.TabPage_リスト2.Controls.Add(Me.Buttonリスト2_マーキングクリア1)
        Me.TabPage_リスト2.Controls.Add(Me.Button_リスト2_アドレスジャンプ)
        Me.TabPage_リスト2.Controls.Add(Me.Label_リストからリスト2)
        Me.TabPage_リスト2.Controls.Add(Me.ListView_リスト2_アセンブラ表示)
        Me.TabPage_リスト2.Controls.Add(Me.TextBox_リスト2_マーキング1)
        Me.TabPage_リスト2.Controls.Add(Me.TextBox_リスト2_アドレスジャンプ)
        Me.TabPage_リスト2.Controls.Add(Me.TextBox_リスト2_マーキング2)
        Me.TabPage_リスト2.Controls.Add(Me.RadioButton_リスト2_マーキング1)
        Me.TabPage_リスト2.Controls.Add(Me.Button_リスト2_マーキング戻る2)
        Me.TabPage_リスト2.Controls.Add(Me.Label_リスト2_アドレスジャンプ)
        Me.TabPage_リスト2.Controls.Add(Me.Button_リスト2_マーキング戻る1)
        Me.TabPage_リスト2.Controls.Add(Me.RadioButton_リスト2_マーキング2)
        Me.TabPage_リスト2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_リスト2.Name = "TabPage_リスト2"
        Me.TabPage_リスト2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_リスト2.Size = New System.Drawing.Size(405, 425)
        Me.TabPage_リスト2.TabIndex = 1
        Me.TabPage_リスト2.Text = "MPR3 6000"
        Me.TabPage_リスト2.UseVisualStyleBackColor = True
        '
        'Button_リスト2_アドレスクリア
        '
        Me.Button_リスト2_アドレスクリア.Enabled = False
        Me.Button_リスト2_アドレスクリア.Location = New System.Drawing.Point(349, 25)
        Me.Button_リスト2_アドレスクリア.Name = "Button_リスト2_アドレスクリア"
        Me.Button_リスト2_アドレスクリア.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト2_アドレスクリア.TabIndex = 56
        Me.Button_リスト2_アドレスクリア.Text = "X"
        Me.Button_リスト2_アドレスクリア.UseVisualStyleBackColor = True
        '
        'Button_TCL_BM2
        '
        Me.Button_TCL_BM2.Enabled = False
        Me.Button_TCL_BM2.Location = New System.Drawing.Point(204, 3)
        Me.Button_TCL_BM2.Name = "Button_TCL_BM2"
        Me.Button_TCL_BM2.Size = New System.Drawing.Size(25, 23)
        Me.Button_TCL_BM2.TabIndex = 56
        Me.Button_TCL_BM2.Text = "X"
        Me.Button_TCL_BM2.UseVisualStyleBackColor = True
        '
        'Button_JP_BM2
        '
        Me.Button_JP_BM2.Enabled = False
        Me.Button_JP_BM2.Location = New System.Drawing.Point(230, 25)
        Me.Button_JP_BM2.Name = "Button_JP_BM2"
        Me.Button_JP_BM2.Size = New System.Drawing.Size(25, 23)
        Me.Button_JP_BM2.TabIndex = 55
        Me.Button_JP_BM2.Text = "JP"
        Me.Button_JP_BM2.UseVisualStyleBackColor = True
        '
        'Button_CL_BM2
        '
        Me.Button_CL_BM2.Enabled = False
        Me.Button_CL_BM2.Location = New System.Drawing.Point(204, 25)
        Me.Button_CL_BM2.Name = "Button_CL_BM2"
        Me.Button_CL_BM2.Size = New System.Drawing.Size(25, 23)
        Me.Button_CL_BM2.TabIndex = 54
        Me.Button_CL_BM2.Text = "X"
        Me.Button_CL_BM2.UseVisualStyleBackColor = True
        '
        'Button_BM2
        '
        Me.Button_BM2.Enabled = False
        Me.Button_BM2.Location = New System.Drawing.Point(230, 3)
        Me.Button_BM2.Name = "Button_BM2"
        Me.Button_BM2.Size = New System.Drawing.Size(25, 23)
        Me.Button_BM2.TabIndex = 53
        Me.Button_BM2.Text = "BM"
        Me.Button_BM2.UseVisualStyleBackColor = True
        '
        'ComboBox_BM2
        '
        Me.ComboBox_BM2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_BM2.Enabled = False
        Me.ComboBox_BM2.FormattingEnabled = True
        Me.ComboBox_BM2.Location = New System.Drawing.Point(154, 27)
        Me.ComboBox_BM2.Name = "ComboBox_BM2"
        Me.ComboBox_BM2.Size = New System.Drawing.Size(47, 20)
        Me.ComboBox_BM2.TabIndex = 52
        '
        'TextBox_BM2
        '
        Me.TextBox_BM2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_BM2.Enabled = False
        Me.TextBox_BM2.Location = New System.Drawing.Point(154, 5)
        Me.TextBox_BM2.MaxLength = 4
        Me.TextBox_BM2.Name = "TextBox_BM2"
        Me.TextBox_BM2.Size = New System.Drawing.Size(33, 19)
        Me.TextBox_BM2.TabIndex = 51
        '
        'Buttonリスト2_マーキングクリア2
        '
        Me.Buttonリスト2_マーキングクリア2.Enabled = False
        Me.Buttonリスト2_マーキングクリア2.Location = New System.Drawing.Point(78, 25)
        Me.Buttonリスト2_マーキングクリア2.Name = "Buttonリスト2_マーキングクリア2"
        Me.Buttonリスト2_マーキングクリア2.Size = New System.Drawing.Size(25, 23)
        Me.Buttonリスト2_マーキングクリア2.TabIndex = 50
        Me.Buttonリスト2_マーキングクリア2.Text = "X"
        Me.Buttonリスト2_マーキングクリア2.UseVisualStyleBackColor = True
        '
        'Buttonリスト2_マーキングクリア1
        '
        Me.Buttonリスト2_マーキングクリア1.Enabled = False
        Me.Buttonリスト2_マーキングクリア1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Buttonリスト2_マーキングクリア1.Location = New System.Drawing.Point(78, 3)
        Me.Buttonリスト2_マーキングクリア1.Name = "Buttonリスト2_マーキングクリア1"
        Me.Buttonリスト2_マーキングクリア1.Size = New System.Drawing.Size(25, 23)
        Me.Buttonリスト2_マーキングクリア1.TabIndex = 49
        Me.Buttonリスト2_マーキングクリア1.Text = "X"
        Me.Buttonリスト2_マーキングクリア1.UseVisualStyleBackColor = True
        '
        'Button_リスト2_アドレスジャンプ
        '
        Me.Button_リスト2_アドレスジャンプ.Enabled = False
        Me.Button_リスト2_アドレスジャンプ.Location = New System.Drawing.Point(376, 25)
        Me.Button_リスト2_アドレスジャンプ.Name = "Button_リスト2_アドレスジャンプ"
        Me.Button_リスト2_アドレスジャンプ.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト2_アドレスジャンプ.TabIndex = 48
        Me.Button_リスト2_アドレスジャンプ.Text = "JP"
        Me.Button_リスト2_アドレスジャンプ.UseVisualStyleBackColor = True
        '
        'Label_リストからリスト2
        '
        Me.Label_リストからリスト2.AutoSize = True
        Me.Label_リストからリスト2.Enabled = False
        Me.Label_リストからリスト2.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_リストからリスト2.Location = New System.Drawing.Point(268, 9)
        Me.Label_リストからリスト2.Name = "Label_リストからリスト2"
        Me.Label_リストからリスト2.Size = New System.Drawing.Size(131, 11)
        Me.Label_リストからリスト2.TabIndex = 0
        Me.Label_リストからリスト2.Text = "リスト-(----) → ----"
        '
        'ListView_リスト2_アセンブラ表示
        '
        Me.ListView_リスト2_アセンブラ表示.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ListView_リスト2_アセンブラ表示.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10})
        Me.ListView_リスト2_アセンブラ表示.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView_リスト2_アセンブラ表示.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListView_リスト2_アセンブラ表示.FullRowSelect = True
        Me.ListView_リスト2_アセンブラ表示.HideSelection = False
        Me.ListView_リスト2_アセンブラ表示.Location = New System.Drawing.Point(1, 49)
        Me.ListView_リスト2_アセンブラ表示.MultiSelect = False
        Me.ListView_リスト2_アセンブラ表示.Name = "ListView_リスト2_アセンブラ表示"
        Me.ListView_リスト2_アセンブラ表示.Size = New System.Drawing.Size(401, 376)
        Me.ListView_リスト2_アセンブラ表示.TabIndex = 47
        Me.ListView_リスト2_アセンブラ表示.UseCompatibleStateImageBehavior = False
        Me.ListView_リスト2_アセンブラ表示.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Add"
        Me.ColumnHeader6.Width = 42
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "OPC+OPR"
        Me.ColumnHeader7.Width = 75
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Mne1"
        Me.ColumnHeader8.Width = 45
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Mne2"
        Me.ColumnHeader9.Width = 75
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Other"
        Me.ColumnHeader10.Width = 110
        '
        'TextBox_リスト2_マーキング1
        '
        Me.TextBox_リスト2_マーキング1.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox_リスト2_マーキング1.Enabled = False
        Me.TextBox_リスト2_マーキング1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_リスト2_マーキング1.Location = New System.Drawing.Point(42, 5)
        Me.TextBox_リスト2_マーキング1.Name = "TextBox_リスト2_マーキング1"
        Me.TextBox_リスト2_マーキング1.ReadOnly = True
        Me.TextBox_リスト2_マーキング1.Size = New System.Drawing.Size(33, 19)
        Me.TextBox_リスト2_マーキング1.TabIndex = 41
        '
        'TextBox_リスト2_アドレスジャンプ
        '
        Me.TextBox_リスト2_アドレスジャンプ.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_リスト2_アドレスジャンプ.Enabled = False
        Me.TextBox_リスト2_アドレスジャンプ.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_リスト2_アドレスジャンプ.Location = New System.Drawing.Point(313, 27)
        Me.TextBox_リスト2_アドレスジャンプ.MaxLength = 4
        Me.TextBox_リスト2_アドレスジャンプ.Name = "TextBox_リスト2_アドレスジャンプ"
        Me.TextBox_リスト2_アドレスジャンプ.Size = New System.Drawing.Size(33, 19)
        Me.TextBox_リスト2_アドレスジャンプ.TabIndex = 46
        '
        'TextBox_リスト2_マーキング2
        '
        Me.TextBox_リスト2_マーキング2.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox_リスト2_マーキング2.Enabled = False
        Me.TextBox_リスト2_マーキング2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_リスト2_マーキング2.Location = New System.Drawing.Point(42, 27)
        Me.TextBox_リスト2_マーキング2.Name = "TextBox_リスト2_マーキング2"
        Me.TextBox_リスト2_マーキング2.ReadOnly = True
        Me.TextBox_リスト2_マーキング2.Size = New System.Drawing.Size(33, 19)
        Me.TextBox_リスト2_マーキング2.TabIndex = 44
        '
        'RadioButton_リスト2_マーキング1
        '
        Me.RadioButton_リスト2_マーキング1.AutoSize = True
        Me.RadioButton_リスト2_マーキング1.Checked = True
        Me.RadioButton_リスト2_マーキング1.Enabled = False
        Me.RadioButton_リスト2_マーキング1.Location = New System.Drawing.Point(6, 6)
        Me.RadioButton_リスト2_マーキング1.Name = "RadioButton_リスト2_マーキング1"
        Me.RadioButton_リスト2_マーキング1.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton_リスト2_マーキング1.TabIndex = 40
        Me.RadioButton_リスト2_マーキング1.TabStop = True
        Me.RadioButton_リスト2_マーキング1.Text = "M1"
        Me.RadioButton_リスト2_マーキング1.UseVisualStyleBackColor = True
        '
        'Button_リスト2_マーキング戻る2
        '
        Me.Button_リスト2_マーキング戻る2.Enabled = False
        Me.Button_リスト2_マーキング戻る2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_リスト2_マーキング戻る2.Location = New System.Drawing.Point(104, 25)
        Me.Button_リスト2_マーキング戻る2.Name = "Button_リスト2_マーキング戻る2"
        Me.Button_リスト2_マーキング戻る2.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト2_マーキング戻る2.TabIndex = 45
        Me.Button_リスト2_マーキング戻る2.Text = "<<"
        Me.Button_リスト2_マーキング戻る2.UseVisualStyleBackColor = True
        '
        'Label_リスト2_アドレスジャンプ
        '
        Me.Label_リスト2_アドレスジャンプ.AutoSize = True
        Me.Label_リスト2_アドレスジャンプ.Enabled = False
        Me.Label_リスト2_アドレスジャンプ.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_リスト2_アドレスジャンプ.Location = New System.Drawing.Point(278, 30)
        Me.Label_リスト2_アドレスジャンプ.Name = "Label_リスト2_アドレスジャンプ"
        Me.Label_リスト2_アドレスジャンプ.Size = New System.Drawing.Size(29, 12)
        Me.Label_リスト2_アドレスジャンプ.TabIndex = 0
        Me.Label_リスト2_アドレスジャンプ.Text = "ADDR"
        '
        'Button_リスト2_マーキング戻る1
        '
        Me.Button_リスト2_マーキング戻る1.Enabled = False
        Me.Button_リスト2_マーキング戻る1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_リスト2_マーキング戻る1.Location = New System.Drawing.Point(104, 3)
        Me.Button_リスト2_マーキング戻る1.Name = "Button_リスト2_マーキング戻る1"
        Me.Button_リスト2_マーキング戻る1.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト2_マーキング戻る1.TabIndex = 42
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
        Me.RadioButton_リスト2_マーキング2.TabIndex = 43
        Me.RadioButton_リスト2_マーキング2.Text = "M2"
        Me.RadioButton_リスト2_マーキング2.UseVisualStyleBackColor = True
        '
        'TabPage_リスト3
        '
        Me.TabPage_リスト3.BackColor = System.Drawing.Color.Transparent
        Me.TabPage_リスト3.Controls.Add(Me.Button_リスト3_アドレスクリア)
        Me.TabPage_リスト3.Controls.Add(Me.Button_TCL_BM3)
        Me.TabPage_リスト3.Controls.Add(Me.Button_JP_BM3)
        Me.TabPage_リスト3.Controls.Add(Me.Button_CL_BM3)
        Me.TabPage_リスト3.Controls.Add(Me.Button_BM3)
        Me.TabPage_リスト3.Controls.Add(Me.ComboBox_BM3)
        Me.TabPage_リスト3.Controls.Add(Me.TextBox_BM3)
        Me.TabPage_リスト3.Controls.Add(Me.Buttonリスト3_マーキングクリア2)
        Me.TabPage_リスト3.Controls.Add(Me.Buttonリスト3_マーキングクリア1)
        Me.TabPage_リスト3.Controls.Add(Me.Button_リスト3_アドレスジャンプ)
        Me.TabPage_リスト3.Controls.Add(Me.Label_リストからリスト3)
        Me.TabPage_リスト3.Controls.Add(Me.ListView_リスト3_アセンブラ表示)
        Me.TabPage_リスト3.Controls.Add(Me.TextBox_リスト3_マーキング1)
        Me.TabPage_リスト3.Controls.Add(Me.TextBox_リスト3_アドレスジャンプ)
        Me.TabPage_リスト3.Controls.Add(Me.TextBox_リスト3_マーキング2)
        Me.TabPage_リスト3.Controls.Add(Me.RadioButton_リスト3_マーキング1)
        Me.TabPage_リスト3.Controls.Add(Me.Button_リスト3_マーキング戻る2)
        Me.TabPage_リスト3.Controls.Add(Me.Label_リスト3_アドレスジャンプ)
        Me.TabPage_リスト3.Controls.Add(Me.Button_リスト3_マーキング戻る1)
        Me.TabPage_リスト3.Controls.Add(Me.RadioButton_リスト3_マーキング2)
        Me.TabPage_リスト3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_リスト3.Name = "TabPage_リスト3"
        Me.TabPage_リスト3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_リスト3.Size = New System.Drawing.Size(405, 425)
        Me.TabPage_リスト3.TabIndex = 2
        Me.TabPage_リスト3.Text = "MPR4 8000"
        Me.TabPage_リスト3.UseVisualStyleBackColor = True
        '
        'Button_リスト3_アドレスクリア
        '
        Me.Button_リスト3_アドレスクリア.Enabled = False
        Me.Button_リスト3_アドレスクリア.Location = New System.Drawing.Point(349, 25)
        Me.Button_リスト3_アドレスクリア.Name = "Button_リスト3_アドレスクリア"
        Me.Button_リスト3_アドレスクリア.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト3_アドレスクリア.TabIndex = 66
        Me.Button_リスト3_アドレスクリア.Text = "X"
        Me.Button_リスト3_アドレスクリア.UseVisualStyleBackColor = True
        '
        'Button_TCL_BM3
        '
        Me.Button_TCL_BM3.Enabled = False
        Me.Button_TCL_BM3.Location = New System.Drawing.Point(204, 3)
        Me.Button_TCL_BM3.Name = "Button_TCL_BM3"
        Me.Button_TCL_BM3.Size = New System.Drawing.Size(25, 23)
        Me.Button_TCL_BM3.TabIndex = 66
        Me.Button_TCL_BM3.Text = "X"
        Me.Button_TCL_BM3.UseVisualStyleBackColor = True
        '
        'Button_JP_BM3
        '
        Me.Button_JP_BM3.Enabled = False
        Me.Button_JP_BM3.Location = New System.Drawing.Point(230, 25)
        Me.Button_JP_BM3.Name = "Button_JP_BM3"
        Me.Button_JP_BM3.Size = New System.Drawing.Size(25, 23)
        Me.Button_JP_BM3.TabIndex = 65
        Me.Button_JP_BM3.Text = "JP"
        Me.Button_JP_BM3.UseVisualStyleBackColor = True
        '
        'Button_CL_BM3
        '
        Me.Button_CL_BM3.Enabled = False
        Me.Button_CL_BM3.Location = New System.Drawing.Point(204, 25)
        Me.Button_CL_BM3.Name = "Button_CL_BM3"
        Me.Button_CL_BM3.Size = New System.Drawing.Size(25, 23)
        Me.Button_CL_BM3.TabIndex = 64
        Me.Button_CL_BM3.Text = "X"
        Me.Button_CL_BM3.UseVisualStyleBackColor = True
        '
        'Button_BM3
        '
        Me.Button_BM3.Enabled = False
        Me.Button_BM3.Location = New System.Drawing.Point(230, 3)
        Me.Button_BM3.Name = "Button_BM3"
        Me.Button_BM3.Size = New System.Drawing.Size(25, 23)
        Me.Button_BM3.TabIndex = 63
        Me.Button_BM3.Text = "BM"
        Me.Button_BM3.UseVisualStyleBackColor = True
        '
        'ComboBox_BM3
        '
        Me.ComboBox_BM3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_BM3.Enabled = False
        Me.ComboBox_BM3.FormattingEnabled = True
        Me.ComboBox_BM3.Location = New System.Drawing.Point(154, 27)
        Me.ComboBox_BM3.Name = "ComboBox_BM3"
        Me.ComboBox_BM3.Size = New System.Drawing.Size(47, 20)
        Me.ComboBox_BM3.TabIndex = 62
        '
        'TextBox_BM3
        '
        Me.TextBox_BM3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_BM3.Enabled = False
        Me.TextBox_BM3.Location = New System.Drawing.Point(154, 5)
        Me.TextBox_BM3.MaxLength = 4
        Me.TextBox_BM3.Name = "TextBox_BM3"
        Me.TextBox_BM3.Size = New System.Drawing.Size(33, 19)
        Me.TextBox_BM3.TabIndex = 61
        '
        'Buttonリスト3_マーキングクリア2
        '
        Me.Buttonリスト3_マーキングクリア2.Enabled = False
        Me.Buttonリスト3_マーキングクリア2.Location = New System.Drawing.Point(78, 25)
        Me.Buttonリスト3_マーキングクリア2.Name = "Buttonリスト3_マーキングクリア2"
        Me.Buttonリスト3_マーキングクリア2.Size = New System.Drawing.Size(25, 23)
        Me.Buttonリスト3_マーキングクリア2.TabIndex = 60
        Me.Buttonリスト3_マーキングクリア2.Text = "X"
        Me.Buttonリスト3_マーキングクリア2.UseVisualStyleBackColor = True
        '
        'Buttonリスト3_マーキングクリア1
        '
        Me.Buttonリスト3_マーキングクリア1.Enabled = False
        Me.Buttonリスト3_マーキングクリア1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Buttonリスト3_マーキングクリア1.Location = New System.Drawing.Point(78, 3)
        Me.Buttonリスト3_マーキングクリア1.Name = "Buttonリスト3_マーキングクリア1"
        Me.Buttonリスト3_マーキングクリア1.Size = New System.Drawing.Size(25, 23)
        Me.Buttonリスト3_マーキングクリア1.TabIndex = 59
        Me.Buttonリスト3_マーキングクリア1.Text = "X"
        Me.Buttonリスト3_マーキングクリア1.UseVisualStyleBackColor = True
        '
        'Button_リスト3_アドレスジャンプ
        '
        Me.Button_リスト3_アドレスジャンプ.Enabled = False
        Me.Button_リスト3_アドレスジャンプ.Location = New System.Drawing.Point(376, 25)
        Me.Button_リスト3_アドレスジャンプ.Name = "Button_リスト3_アドレスジャンプ"
        Me.Button_リスト3_アドレスジャンプ.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト3_アドレスジャンプ.TabIndex = 58
        Me.Button_リスト3_アドレスジャンプ.Text = "JP"
        Me.Button_リスト3_アドレスジャンプ.UseVisualStyleBackColor = True
        '
        'Label_リストからリスト3
        '
        Me.Label_リストからリスト3.AutoSize = True
        Me.Label_リストからリスト3.Enabled = False
        Me.Label_リストからリスト3.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_リストからリスト3.Location = New System.Drawing.Point(268, 9)
        Me.Label_リストからリスト3.Name = "Label_リストからリスト3"
        Me.Label_リストからリスト3.Size = New System.Drawing.Size(131, 11)
        Me.Label_リストからリスト3.TabIndex = 0
        Me.Label_リストからリスト3.Text = "リスト-(----) → ----"
        '
        'ListView_リスト3_アセンブラ表示
        '
        Me.ListView_リスト3_アセンブラ表示.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ListView_リスト3_アセンブラ表示.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15})
        Me.ListView_リスト3_アセンブラ表示.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView_リスト3_アセンブラ表示.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListView_リスト3_アセンブラ表示.FullRowSelect = True
        Me.ListView_リスト3_アセンブラ表示.HideSelection = False
        Me.ListView_リスト3_アセンブラ表示.Location = New System.Drawing.Point(1, 49)
        Me.ListView_リスト3_アセンブラ表示.MultiSelect = False
        Me.ListView_リスト3_アセンブラ表示.Name = "ListView_リスト3_アセンブラ表示"
        Me.ListView_リスト3_アセンブラ表示.Size = New System.Drawing.Size(401, 376)
        Me.ListView_リスト3_アセンブラ表示.TabIndex = 57
        Me.ListView_リスト3_アセンブラ表示.UseCompatibleStateImageBehavior = False
        Me.ListView_リスト3_アセンブラ表示.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Add"
        Me.ColumnHeader11.Width = 42
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "OPC+OPR"
        Me.ColumnHeader12.Width = 75
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Mne1"
        Me.ColumnHeader13.Width = 45
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Mne2"
        Me.ColumnHeader14.Width = 75
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "Other"
        Me.ColumnHeader15.Width = 110
        '
        'TextBox_リスト3_マーキング1
        '
        Me.TextBox_リスト3_マーキング1.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox_リスト3_マーキング1.Enabled = False
        Me.TextBox_リスト3_マーキング1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_リスト3_マーキング1.Location = New System.Drawing.Point(42, 5)
        Me.TextBox_リスト3_マーキング1.Name = "TextBox_リスト3_マーキング1"
        Me.TextBox_リスト3_マーキング1.ReadOnly = True
        Me.TextBox_リスト3_マーキング1.Size = New System.Drawing.Size(33, 19)
        Me.TextBox_リスト3_マーキング1.TabIndex = 51
        '
        'TextBox_リスト3_アドレスジャンプ
        '
        Me.TextBox_リスト3_アドレスジャンプ.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_リスト3_アドレスジャンプ.Enabled = False
        Me.TextBox_リスト3_アドレスジャンプ.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_リスト3_アドレスジャンプ.Location = New System.Drawing.Point(313, 27)
        Me.TextBox_リスト3_アドレスジャンプ.MaxLength = 4
        Me.TextBox_リスト3_アドレスジャンプ.Name = "TextBox_リスト3_アドレスジャンプ"
        Me.TextBox_リスト3_アドレスジャンプ.Size = New System.Drawing.Size(33, 19)
        Me.TextBox_リスト3_アドレスジャンプ.TabIndex = 56
        '
        'TextBox_リスト3_マーキング2
        '
        Me.TextBox_リスト3_マーキング2.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox_リスト3_マーキング2.Enabled = False
        Me.TextBox_リスト3_マーキング2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_リスト3_マーキング2.Location = New System.Drawing.Point(42, 27)
        Me.TextBox_リスト3_マーキング2.Name = "TextBox_リスト3_マーキング2"
        Me.TextBox_リスト3_マーキング2.ReadOnly = True
        Me.TextBox_リスト3_マーキング2.Size = New System.Drawing.Size(33, 19)
        Me.TextBox_リスト3_マーキング2.TabIndex = 54
        '
        'RadioButton_リスト3_マーキング1
        '
        Me.RadioButton_リスト3_マーキング1.AutoSize = True
        Me.RadioButton_リスト3_マーキング1.Checked = True
        Me.RadioButton_リスト3_マーキング1.Enabled = False
        Me.RadioButton_リスト3_マーキング1.Location = New System.Drawing.Point(6, 6)
        Me.RadioButton_リスト3_マーキング1.Name = "RadioButton_リスト3_マーキング1"
        Me.RadioButton_リスト3_マーキング1.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton_リスト3_マーキング1.TabIndex = 50
        Me.RadioButton_リスト3_マーキング1.TabStop = True
        Me.RadioButton_リスト3_マーキング1.Text = "M1"
        Me.RadioButton_リスト3_マーキング1.UseVisualStyleBackColor = True
        '
        'Button_リスト3_マーキング戻る2
        '
        Me.Button_リスト3_マーキング戻る2.Enabled = False
        Me.Button_リスト3_マーキング戻る2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_リスト3_マーキング戻る2.Location = New System.Drawing.Point(104, 25)
        Me.Button_リスト3_マーキング戻る2.Name = "Button_リスト3_マーキング戻る2"
        Me.Button_リスト3_マーキング戻る2.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト3_マーキング戻る2.TabIndex = 55
        Me.Button_リスト3_マーキング戻る2.Text = "<<"
        Me.Button_リスト3_マーキング戻る2.UseVisualStyleBackColor = True
        '
        'Label_リスト3_アドレスジャンプ
        '
        Me.Label_リスト3_アドレスジャンプ.AutoSize = True
        Me.Label_リスト3_アドレスジャンプ.Enabled = False
        Me.Label_リスト3_アドレスジャンプ.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_リスト3_アドレスジャンプ.Location = New System.Drawing.Point(278, 30)
        Me.Label_リスト3_アドレスジャンプ.Name = "Label_リスト3_アドレスジャンプ"
        Me.Label_リスト3_アドレスジャンプ.Size = New System.Drawing.Size(29, 12)
        Me.Label_リスト3_アドレスジャンプ.TabIndex = 0
        Me.Label_リスト3_アドレスジャンプ.Text = "ADDR"
        '
        'Button_リスト3_マーキング戻る1
        '
        Me.Button_リスト3_マーキング戻る1.Enabled = False
        Me.Button_リスト3_マーキング戻る1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_リスト3_マーキング戻る1.Location = New System.Drawing.Point(104, 3)
        Me.Button_リスト3_マーキング戻る1.Name = "Button_リスト3_マーキング戻る1"
        Me.Button_リスト3_マーキング戻る1.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト3_マーキング戻る1.TabIndex = 52
        Me.Button_リスト3_マーキング戻る1.Text = "<<"
        Me.Button_リスト3_マーキング戻る1.UseVisualStyleBackColor = True
        '
        'RadioButton_リスト3_マーキング2
        '
        Me.RadioButton_リスト3_マーキング2.AutoSize = True
        Me.RadioButton_リスト3_マーキング2.Enabled = False
        Me.RadioButton_リスト3_マーキング2.Location = New System.Drawing.Point(6, 28)
        Me.RadioButton_リスト3_マーキング2.Name = "RadioButton_リスト3_マーキング2"
        Me.RadioButton_リスト3_マーキング2.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton_リスト3_マーキング2.TabIndex = 53
        Me.RadioButton_リスト3_マーキング2.Text = "M2"
        Me.RadioButton_リスト3_マーキング2.UseVisualStyleBackColor = True
        '
        'TabPage_リスト4
        '
        Me.TabPage_リスト4.BackColor = System.Drawing.Color.Transparent
        Me.TabPage_リスト4.Controls.Add(Me.Button_リスト4_アドレスクリア)
        Me.TabPage_リスト4.Controls.Add(Me.Button_TCL_BM4)
        Me.TabPage_リスト4.Controls.Add(Me.Button_JP_BM4)
        Me.TabPage_リスト4.Controls.Add(Me.Button_CL_BM4)
    End Sub
End Class
