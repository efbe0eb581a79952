Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()

        Me.TabPage_リスト4.Controls.Add(Me.Button_BM4)
        Me.TabPage_リスト4.Controls.Add(Me.ComboBox_BM4)
        Me.TabPage_リスト4.Controls.Add(Me.TextBox_BM4)
        Me.TabPage_リスト4.Controls.Add(Me.Buttonリスト4_マーキングクリア2)
        Me.TabPage_リスト4.Controls.Add(Me.Buttonリスト4_マーキングクリア1)
        Me.TabPage_リスト4.Controls.Add(Me.Button_リスト4_アドレスジャンプ)
        Me.TabPage_リスト4.Controls.Add(Me.Label_リストからリスト4)
        Me.TabPage_リスト4.Controls.Add(Me.ListView_リスト4_アセンブラ表示)
        Me.TabPage_リスト4.Controls.Add(Me.TextBox_リスト4_マーキング1)
        Me.TabPage_リスト4.Controls.Add(Me.TextBox_リスト4_アドレスジャンプ)
        Me.TabPage_リスト4.Controls.Add(Me.TextBox_リスト4_マーキング2)
        Me.TabPage_リスト4.Controls.Add(Me.RadioButton_リスト4_マーキング1)
        Me.TabPage_リスト4.Controls.Add(Me.Button_リスト4_マーキング戻る2)
        Me.TabPage_リスト4.Controls.Add(Me.Label_リスト4_アドレスジャンプ)
        Me.TabPage_リスト4.Controls.Add(Me.Button_リスト4_マーキング戻る1)
        Me.TabPage_リスト4.Controls.Add(Me.RadioButton_リスト4_マーキング2)
        Me.TabPage_リスト4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_リスト4.Name = "TabPage_リスト4"
        Me.TabPage_リスト4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_リスト4.Size = New System.Drawing.Size(405, 425)
        Me.TabPage_リスト4.TabIndex = 3
        Me.TabPage_リスト4.Text = "MPR5 A000"
        Me.TabPage_リスト4.UseVisualStyleBackColor = True
        '
        'Button_リスト4_アドレスクリア
        '
        Me.Button_リスト4_アドレスクリア.Enabled = False
        Me.Button_リスト4_アドレスクリア.Location = New System.Drawing.Point(349, 25)
        Me.Button_リスト4_アドレスクリア.Name = "Button_リスト4_アドレスクリア"
        Me.Button_リスト4_アドレスクリア.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト4_アドレスクリア.TabIndex = 76
        Me.Button_リスト4_アドレスクリア.Text = "X"
        Me.Button_リスト4_アドレスクリア.UseVisualStyleBackColor = True
        '
        'Button_TCL_BM4
        '
        Me.Button_TCL_BM4.Enabled = False
        Me.Button_TCL_BM4.Location = New System.Drawing.Point(204, 3)
        Me.Button_TCL_BM4.Name = "Button_TCL_BM4"
        Me.Button_TCL_BM4.Size = New System.Drawing.Size(25, 23)
        Me.Button_TCL_BM4.TabIndex = 76
        Me.Button_TCL_BM4.Text = "X"
        Me.Button_TCL_BM4.UseVisualStyleBackColor = True
        '
        'Button_JP_BM4
        '
        Me.Button_JP_BM4.Enabled = False
        Me.Button_JP_BM4.Location = New System.Drawing.Point(230, 25)
        Me.Button_JP_BM4.Name = "Button_JP_BM4"
        Me.Button_JP_BM4.Size = New System.Drawing.Size(25, 23)
        Me.Button_JP_BM4.TabIndex = 75
        Me.Button_JP_BM4.Text = "JP"
        Me.Button_JP_BM4.UseVisualStyleBackColor = True
        '
        'Button_CL_BM4
        '
        Me.Button_CL_BM4.Enabled = False
        Me.Button_CL_BM4.Location = New System.Drawing.Point(204, 25)
        Me.Button_CL_BM4.Name = "Button_CL_BM4"
        Me.Button_CL_BM4.Size = New System.Drawing.Size(25, 23)
        Me.Button_CL_BM4.TabIndex = 74
        Me.Button_CL_BM4.Text = "X"
        Me.Button_CL_BM4.UseVisualStyleBackColor = True
        '
        'Button_BM4
        '
        Me.Button_BM4.Enabled = False
        Me.Button_BM4.Location = New System.Drawing.Point(230, 3)
        Me.Button_BM4.Name = "Button_BM4"
        Me.Button_BM4.Size = New System.Drawing.Size(25, 23)
        Me.Button_BM4.TabIndex = 73
        Me.Button_BM4.Text = "BM"
        Me.Button_BM4.UseVisualStyleBackColor = True
        '
        'ComboBox_BM4
        '
        Me.ComboBox_BM4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_BM4.Enabled = False
        Me.ComboBox_BM4.FormattingEnabled = True
        Me.ComboBox_BM4.Location = New System.Drawing.Point(154, 27)
        Me.ComboBox_BM4.Name = "ComboBox_BM4"
        Me.ComboBox_BM4.Size = New System.Drawing.Size(47, 20)
        Me.ComboBox_BM4.TabIndex = 72
        '
        'TextBox_BM4
        '
        Me.TextBox_BM4.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_BM4.Enabled = False
        Me.TextBox_BM4.Location = New System.Drawing.Point(154, 5)
        Me.TextBox_BM4.MaxLength = 4
        Me.TextBox_BM4.Name = "TextBox_BM4"
        Me.TextBox_BM4.Size = New System.Drawing.Size(33, 19)
        Me.TextBox_BM4.TabIndex = 71
        '
        'Buttonリスト4_マーキングクリア2
        '
        Me.Buttonリスト4_マーキングクリア2.Enabled = False
        Me.Buttonリスト4_マーキングクリア2.Location = New System.Drawing.Point(78, 25)
        Me.Buttonリスト4_マーキングクリア2.Name = "Buttonリスト4_マーキングクリア2"
        Me.Buttonリスト4_マーキングクリア2.Size = New System.Drawing.Size(25, 23)
        Me.Buttonリスト4_マーキングクリア2.TabIndex = 70
        Me.Buttonリスト4_マーキングクリア2.Text = "X"
        Me.Buttonリスト4_マーキングクリア2.UseVisualStyleBackColor = True
        '
        'Buttonリスト4_マーキングクリア1
        '
        Me.Buttonリスト4_マーキングクリア1.Enabled = False
        Me.Buttonリスト4_マーキングクリア1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Buttonリスト4_マーキングクリア1.Location = New System.Drawing.Point(78, 3)
        Me.Buttonリスト4_マーキングクリア1.Name = "Buttonリスト4_マーキングクリア1"
        Me.Buttonリスト4_マーキングクリア1.Size = New System.Drawing.Size(25, 23)
        Me.Buttonリスト4_マーキングクリア1.TabIndex = 69
        Me.Buttonリスト4_マーキングクリア1.Text = "X"
        Me.Buttonリスト4_マーキングクリア1.UseVisualStyleBackColor = True
        '
        'Button_リスト4_アドレスジャンプ
        '
        Me.Button_リスト4_アドレスジャンプ.Enabled = False
        Me.Button_リスト4_アドレスジャンプ.Location = New System.Drawing.Point(376, 25)
        Me.Button_リスト4_アドレスジャンプ.Name = "Button_リスト4_アドレスジャンプ"
        Me.Button_リスト4_アドレスジャンプ.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト4_アドレスジャンプ.TabIndex = 68
        Me.Button_リスト4_アドレスジャンプ.Text = "JP"
        Me.Button_リスト4_アドレスジャンプ.UseVisualStyleBackColor = True
        '
        'Label_リストからリスト4
        '
        Me.Label_リストからリスト4.AutoSize = True
        Me.Label_リストからリスト4.Enabled = False
        Me.Label_リストからリスト4.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_リストからリスト4.Location = New System.Drawing.Point(268, 9)
        Me.Label_リストからリスト4.Name = "Label_リストからリスト4"
        Me.Label_リストからリスト4.Size = New System.Drawing.Size(131, 11)
        Me.Label_リストからリスト4.TabIndex = 0
        Me.Label_リストからリスト4.Text = "リスト-(----) → ----"
        '
        'ListView_リスト4_アセンブラ表示
        '
        Me.ListView_リスト4_アセンブラ表示.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_リスト4_アセンブラ表示.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader19, Me.ColumnHeader20})
        Me.ListView_リスト4_アセンブラ表示.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView_リスト4_アセンブラ表示.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListView_リスト4_アセンブラ表示.FullRowSelect = True
        Me.ListView_リスト4_アセンブラ表示.HideSelection = False
        Me.ListView_リスト4_アセンブラ表示.Location = New System.Drawing.Point(1, 49)
        Me.ListView_リスト4_アセンブラ表示.MultiSelect = False
        Me.ListView_リスト4_アセンブラ表示.Name = "ListView_リスト4_アセンブラ表示"
        Me.ListView_リスト4_アセンブラ表示.Size = New System.Drawing.Size(401, 376)
        Me.ListView_リスト4_アセンブラ表示.TabIndex = 67
        Me.ListView_リスト4_アセンブラ表示.UseCompatibleStateImageBehavior = False
        Me.ListView_リスト4_アセンブラ表示.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "Add"
        Me.ColumnHeader16.Width = 42
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "OPC+OPR"
        Me.ColumnHeader17.Width = 75
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "Mne1"
        Me.ColumnHeader18.Width = 45
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "Mne2"
        Me.ColumnHeader19.Width = 75
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "Other"
        Me.ColumnHeader20.Width = 110
        '
        'TextBox_リスト4_マーキング1
        '
        Me.TextBox_リスト4_マーキング1.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox_リスト4_マーキング1.Enabled = False
        Me.TextBox_リスト4_マーキング1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_リスト4_マーキング1.Location = New System.Drawing.Point(42, 5)
        Me.TextBox_リスト4_マーキング1.Name = "TextBox_リスト4_マーキング1"
        Me.TextBox_リスト4_マーキング1.ReadOnly = True
        Me.TextBox_リスト4_マーキング1.Size = New System.Drawing.Size(33, 19)
        Me.TextBox_リスト4_マーキング1.TabIndex = 61
        '
        'TextBox_リスト4_アドレスジャンプ
        '
        Me.TextBox_リスト4_アドレスジャンプ.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_リスト4_アドレスジャンプ.Enabled = False
        Me.TextBox_リスト4_アドレスジャンプ.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_リスト4_アドレスジャンプ.Location = New System.Drawing.Point(313, 27)
        Me.TextBox_リスト4_アドレスジャンプ.MaxLength = 4
        Me.TextBox_リスト4_アドレスジャンプ.Name = "TextBox_リスト4_アドレスジャンプ"
        Me.TextBox_リスト4_アドレスジャンプ.Size = New System.Drawing.Size(33, 19)
        Me.TextBox_リスト4_アドレスジャンプ.TabIndex = 66
        '
        'TextBox_リスト4_マーキング2
        '
        Me.TextBox_リスト4_マーキング2.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox_リスト4_マーキング2.Enabled = False
        Me.TextBox_リスト4_マーキング2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_リスト4_マーキング2.Location = New System.Drawing.Point(42, 27)
        Me.TextBox_リスト4_マーキング2.Name = "TextBox_リスト4_マーキング2"
        Me.TextBox_リスト4_マーキング2.ReadOnly = True
        Me.TextBox_リスト4_マーキング2.Size = New System.Drawing.Size(33, 19)
        Me.TextBox_リスト4_マーキング2.TabIndex = 64
        '
        'RadioButton_リスト4_マーキング1
        '
        Me.RadioButton_リスト4_マーキング1.AutoSize = True
        Me.RadioButton_リスト4_マーキング1.Checked = True
        Me.RadioButton_リスト4_マーキング1.Enabled = False
        Me.RadioButton_リスト4_マーキング1.Location = New System.Drawing.Point(6, 6)
        Me.RadioButton_リスト4_マーキング1.Name = "RadioButton_リスト4_マーキング1"
        Me.RadioButton_リスト4_マーキング1.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton_リスト4_マーキング1.TabIndex = 60
        Me.RadioButton_リスト4_マーキング1.TabStop = True
        Me.RadioButton_リスト4_マーキング1.Text = "M1"
        Me.RadioButton_リスト4_マーキング1.UseVisualStyleBackColor = True
        '
        'Button_リスト4_マーキング戻る2
        '
        Me.Button_リスト4_マーキング戻る2.Enabled = False
        Me.Button_リスト4_マーキング戻る2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_リスト4_マーキング戻る2.Location = New System.Drawing.Point(104, 25)
        Me.Button_リスト4_マーキング戻る2.Name = "Button_リスト4_マーキング戻る2"
        Me.Button_リスト4_マーキング戻る2.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト4_マーキング戻る2.TabIndex = 65
        Me.Button_リスト4_マーキング戻る2.Text = "<<"
        Me.Button_リスト4_マーキング戻る2.UseVisualStyleBackColor = True
        '
        'Label_リスト4_アドレスジャンプ
        '
        Me.Label_リスト4_アドレスジャンプ.AutoSize = True
        Me.Label_リスト4_アドレスジャンプ.Enabled = False
        Me.Label_リスト4_アドレスジャンプ.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_リスト4_アドレスジャンプ.Location = New System.Drawing.Point(278, 30)
        Me.Label_リスト4_アドレスジャンプ.Name = "Label_リスト4_アドレスジャンプ"
        Me.Label_リスト4_アドレスジャンプ.Size = New System.Drawing.Size(29, 12)
        Me.Label_リスト4_アドレスジャンプ.TabIndex = 0
        Me.Label_リスト4_アドレスジャンプ.Text = "ADDR"
        '
        'Button_リスト4_マーキング戻る1
        '
        Me.Button_リスト4_マーキング戻る1.Enabled = False
        Me.Button_リスト4_マーキング戻る1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_リスト4_マーキング戻る1.Location = New System.Drawing.Point(104, 3)
        Me.Button_リスト4_マーキング戻る1.Name = "Button_リスト4_マーキング戻る1"
        Me.Button_リスト4_マーキング戻る1.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト4_マーキング戻る1.TabIndex = 62
        Me.Button_リスト4_マーキング戻る1.Text = "<<"
        Me.Button_リスト4_マーキング戻る1.UseVisualStyleBackColor = True
        '
        'RadioButton_リスト4_マーキング2
        '
        Me.RadioButton_リスト4_マーキング2.AutoSize = True
        Me.RadioButton_リスト4_マーキング2.Enabled = False
        Me.RadioButton_リスト4_マーキング2.Location = New System.Drawing.Point(6, 28)
        Me.RadioButton_リスト4_マーキング2.Name = "RadioButton_リスト4_マーキング2"
        Me.RadioButton_リスト4_マーキング2.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton_リスト4_マーキング2.TabIndex = 63
        Me.RadioButton_リスト4_マーキング2.Text = "M2"
        Me.RadioButton_リスト4_マーキング2.UseVisualStyleBackColor = True
        '
        'TabPage_リスト5
        '
        Me.TabPage_リスト5.Controls.Add(Me.Button_リスト5_アドレスクリア)
        Me.TabPage_リスト5.Controls.Add(Me.Button_TCL_BM5)
        Me.TabPage_リスト5.Controls.Add(Me.Button_JP_BM5)
        Me.TabPage_リスト5.Controls.Add(Me.Button_CL_BM5)
        Me.TabPage_リスト5.Controls.Add(Me.Button_BM5)
        Me.TabPage_リスト5.Controls.Add(Me.ComboBox_BM5)
        Me.TabPage_リスト5.Controls.Add(Me.TextBox_BM5)
        Me.TabPage_リスト5.Controls.Add(Me.Buttonリスト5_マーキングクリア2)
        Me.TabPage_リスト5.Controls.Add(Me.Buttonリスト5_マーキングクリア1)
        Me.TabPage_リスト5.Controls.Add(Me.Button_リスト5_アドレスジャンプ)
        Me.TabPage_リスト5.Controls.Add(Me.TextBox_リスト5_アドレスジャンプ)
        Me.TabPage_リスト5.Controls.Add(Me.Label_リスト5_アドレスジャンプ)
        Me.TabPage_リスト5.Controls.Add(Me.Label_リストからリスト5)
        Me.TabPage_リスト5.Controls.Add(Me.Button_リスト5_マーキング戻る2)
        Me.TabPage_リスト5.Controls.Add(Me.Button_リスト5_マーキング戻る1)
        Me.TabPage_リスト5.Controls.Add(Me.TextBox_リスト5_マーキング2)
        Me.TabPage_リスト5.Controls.Add(Me.TextBox_リスト5_マーキング1)
        Me.TabPage_リスト5.Controls.Add(Me.RadioButton_リスト5_マーキング2)
        Me.TabPage_リスト5.Controls.Add(Me.RadioButton_リスト5_マーキング1)
        Me.TabPage_リスト5.Controls.Add(Me.ListView_リスト5_アセンブラ表示)
        Me.TabPage_リスト5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_リスト5.Name = "TabPage_リスト5"
        Me.TabPage_リスト5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_リスト5.Size = New System.Drawing.Size(405, 425)
        Me.TabPage_リスト5.TabIndex = 4
        Me.TabPage_リスト5.Text = "MPR6 C000"
        Me.TabPage_リスト5.UseVisualStyleBackColor = True
        '
        'Button_リスト5_アドレスクリア
        '
        Me.Button_リスト5_アドレスクリア.Enabled = False
        Me.Button_リスト5_アドレスクリア.Location = New System.Drawing.Point(349, 25)
        Me.Button_リスト5_アドレスクリア.Name = "Button_リスト5_アドレスクリア"
        Me.Button_リスト5_アドレスクリア.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト5_アドレスクリア.TabIndex = 81
        Me.Button_リスト5_アドレスクリア.Text = "X"
        Me.Button_リスト5_アドレスクリア.UseVisualStyleBackColor = True
        '
        'Button_TCL_BM5
        '
        Me.Button_TCL_BM5.Enabled = False
        Me.Button_TCL_BM5.Location = New System.Drawing.Point(204, 3)
        Me.Button_TCL_BM5.Name = "Button_TCL_BM5"
        Me.Button_TCL_BM5.Size = New System.Drawing.Size(25, 23)
        Me.Button_TCL_BM5.TabIndex = 81
        Me.Button_TCL_BM5.Text = "X"
        Me.Button_TCL_BM5.UseVisualStyleBackColor = True
        '
        'Button_JP_BM5
        '
        Me.Button_JP_BM5.Enabled = False
        Me.Button_JP_BM5.Location = New System.Drawing.Point(230, 25)
        Me.Button_JP_BM5.Name = "Button_JP_BM5"
        Me.Button_JP_BM5.Size = New System.Drawing.Size(25, 23)
        Me.Button_JP_BM5.TabIndex = 80
        Me.Button_JP_BM5.Text = "JP"
        Me.Button_JP_BM5.UseVisualStyleBackColor = True
        '
        'Button_CL_BM5
        '
        Me.Button_CL_BM5.Enabled = False
        Me.Button_CL_BM5.Location = New System.Drawing.Point(204, 25)
        Me.Button_CL_BM5.Name = "Button_CL_BM5"
        Me.Button_CL_BM5.Size = New System.Drawing.Size(25, 23)
        Me.Button_CL_BM5.TabIndex = 79
        Me.Button_CL_BM5.Text = "X"
        Me.Button_CL_BM5.UseVisualStyleBackColor = True
        '
        'Button_BM5
        '
        Me.Button_BM5.Enabled = False
        Me.Button_BM5.Location = New System.Drawing.Point(230, 3)
        Me.Button_BM5.Name = "Button_BM5"
        Me.Button_BM5.Size = New System.Drawing.Size(25, 23)
        Me.Button_BM5.TabIndex = 78
        Me.Button_BM5.Text = "BM"
        Me.Button_BM5.UseVisualStyleBackColor = True
        '
        'ComboBox_BM5
        '
        Me.ComboBox_BM5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_BM5.Enabled = False
        Me.ComboBox_BM5.FormattingEnabled = True
        Me.ComboBox_BM5.Location = New System.Drawing.Point(154, 27)
        Me.ComboBox_BM5.Name = "ComboBox_BM5"
        Me.ComboBox_BM5.Size = New System.Drawing.Size(47, 20)
        Me.ComboBox_BM5.TabIndex = 77
        '
        'TextBox_BM5
        '
        Me.TextBox_BM5.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_BM5.Enabled = False
        Me.TextBox_BM5.Location = New System.Drawing.Point(154, 5)
        Me.TextBox_BM5.MaxLength = 4
        Me.TextBox_BM5.Name = "TextBox_BM5"
        Me.TextBox_BM5.Size = New System.Drawing.Size(33, 19)
        Me.TextBox_BM5.TabIndex = 76
        '
        'Buttonリスト5_マーキングクリア2
        '
        Me.Buttonリスト5_マーキングクリア2.Enabled = False
        Me.Buttonリスト5_マーキングクリア2.Location = New System.Drawing.Point(78, 25)
        Me.Buttonリスト5_マーキングクリア2.Name = "Buttonリスト5_マーキングクリア2"
        Me.Buttonリスト5_マーキングクリア2.Size = New System.Drawing.Size(25, 23)
        Me.Buttonリスト5_マーキングクリア2.TabIndex = 26
        Me.Buttonリスト5_マーキングクリア2.Text = "X"
        Me.Buttonリスト5_マーキングクリア2.UseVisualStyleBackColor = True
        '
        'Buttonリスト5_マーキングクリア1
        '
        Me.Buttonリスト5_マーキングクリア1.Enabled = False
        Me.Buttonリスト5_マーキングクリア1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Buttonリスト5_マーキングクリア1.Location = New System.Drawing.Point(78, 3)
        Me.Buttonリスト5_マーキングクリア1.Name = "Buttonリスト5_マーキングクリア1"
        Me.Buttonリスト5_マーキングクリア1.Size = New System.Drawing.Size(25, 23)
        Me.Buttonリスト5_マーキングクリア1.TabIndex = 25
        Me.Buttonリスト5_マーキングクリア1.Text = "X"
        Me.Buttonリスト5_マーキングクリア1.UseVisualStyleBackColor = True
        '
        'Button_リスト5_アドレスジャンプ
        '
        Me.Button_リスト5_アドレスジャンプ.Location = New System.Drawing.Point(376, 25)
        Me.Button_リスト5_アドレスジャンプ.Name = "Button_リスト5_アドレスジャンプ"
        Me.Button_リスト5_アドレスジャンプ.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト5_アドレスジャンプ.TabIndex = 24
        Me.Button_リスト5_アドレスジャンプ.Text = "JP"
        Me.Button_リスト5_アドレスジャンプ.UseVisualStyleBackColor = True
        '
        'TextBox_リスト5_アドレスジャンプ
        '
        Me.TextBox_リスト5_アドレスジャンプ.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_リスト5_アドレスジャンプ.Location = New System.Drawing.Point(313, 27)
        Me.TextBox_リスト5_アドレスジャンプ.Name = "TextBox_リスト5_アドレスジャンプ"
        Me.TextBox_リスト5_アドレスジャンプ.Size = New System.Drawing.Size(33, 19)
        Me.TextBox_リスト5_アドレスジャンプ.TabIndex = 23
        '
        'Label_リスト5_アドレスジャンプ
        '
        Me.Label_リスト5_アドレスジャンプ.AutoSize = True
        Me.Label_リスト5_アドレスジャンプ.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_リスト5_アドレスジャンプ.Location = New System.Drawing.Point(278, 30)
        Me.Label_リスト5_アドレスジャンプ.Name = "Label_リスト5_アドレスジャンプ"
        Me.Label_リスト5_アドレスジャンプ.Size = New System.Drawing.Size(29, 12)
        Me.Label_リスト5_アドレスジャンプ.TabIndex = 22
        Me.Label_リスト5_アドレスジャンプ.Text = "ADDR"
        '
        'Label_リストからリスト5
        '
        Me.Label_リストからリスト5.AutoSize = True
        Me.Label_リストからリスト5.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_リストからリスト5.Location = New System.Drawing.Point(268, 9)
        Me.Label_リストからリスト5.Name = "Label_リストからリスト5"
        Me.Label_リストからリスト5.Size = New System.Drawing.Size(131, 11)
        Me.Label_リストからリスト5.TabIndex = 21
        Me.Label_リストからリスト5.Text = "リスト-(----) → ----"
        '
        'Button_リスト5_マーキング戻る2
        '
        Me.Button_リスト5_マーキング戻る2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_リスト5_マーキング戻る2.Location = New System.Drawing.Point(104, 25)
        Me.Button_リスト5_マーキング戻る2.Name = "Button_リスト5_マーキング戻る2"
        Me.Button_リスト5_マーキング戻る2.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト5_マーキング戻る2.TabIndex = 18
        Me.Button_リスト5_マーキング戻る2.Text = "<<"
        Me.Button_リスト5_マーキング戻る2.UseVisualStyleBackColor = True
        '
        'Button_リスト5_マーキング戻る1
        '
        Me.Button_リスト5_マーキング戻る1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_リスト5_マーキング戻る1.Location = New System.Drawing.Point(104, 3)
        Me.Button_リスト5_マーキング戻る1.Name = "Button_リスト5_マーキング戻る1"
        Me.Button_リスト5_マーキング戻る1.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト5_マーキング戻る1.TabIndex = 17
        Me.Button_リスト5_マーキング戻る1.Text = "<<"
        Me.Button_リスト5_マーキング戻る1.UseVisualStyleBackColor = True
        '
        'TextBox_リスト5_マーキング2
        '
        Me.TextBox_リスト5_マーキング2.Location = New System.Drawing.Point(42, 27)
        Me.TextBox_リスト5_マーキング2.Name = "TextBox_リスト5_マーキング2"
        Me.TextBox_リスト5_マーキング2.ReadOnly = True
        Me.TextBox_リスト5_マーキング2.Size = New System.Drawing.Size(33, 19)
        Me.TextBox_リスト5_マーキング2.TabIndex = 16
        '
        'TextBox_リスト5_マーキング1
        '
        Me.TextBox_リスト5_マーキング1.Location = New System.Drawing.Point(42, 5)
        Me.TextBox_リスト5_マーキング1.Name = "TextBox_リスト5_マーキング1"
        Me.TextBox_リスト5_マーキング1.ReadOnly = True
        Me.TextBox_リスト5_マーキング1.Size = New System.Drawing.Size(33, 19)
        Me.TextBox_リスト5_マーキング1.TabIndex = 15
        '
        'RadioButton_リスト5_マーキング2
        '
        Me.RadioButton_リスト5_マーキング2.AutoSize = True
        Me.RadioButton_リスト5_マーキング2.Location = New System.Drawing.Point(6, 28)
        Me.RadioButton_リスト5_マーキング2.Name = "RadioButton_リスト5_マーキング2"
        Me.RadioButton_リスト5_マーキング2.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton_リスト5_マーキング2.TabIndex = 14
        Me.RadioButton_リスト5_マーキング2.Text = "M2"
        Me.RadioButton_リスト5_マーキング2.UseVisualStyleBackColor = True
        '
        'RadioButton_リスト5_マーキング1
        '
        Me.RadioButton_リスト5_マーキング1.AutoSize = True
        Me.RadioButton_リスト5_マーキング1.Checked = True
        Me.RadioButton_リスト5_マーキング1.Location = New System.Drawing.Point(6, 6)
        Me.RadioButton_リスト5_マーキング1.Name = "RadioButton_リスト5_マーキング1"
        Me.RadioButton_リスト5_マーキング1.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton_リスト5_マーキング1.TabIndex = 13
        Me.RadioButton_リスト5_マーキング1.TabStop = True
        Me.RadioButton_リスト5_マーキング1.Text = "M1"
        Me.RadioButton_リスト5_マーキング1.UseVisualStyleBackColor = True
        '
        'ListView_リスト5_アセンブラ表示
        '
        Me.ListView_リスト5_アセンブラ表示.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_リスト5_アセンブラ表示.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader23, Me.ColumnHeader24, Me.ColumnHeader25, Me.ColumnHeader26, Me.ColumnHeader27})
        Me.ListView_リスト5_アセンブラ表示.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView_リスト5_アセンブラ表示.FullRowSelect = True
        Me.ListView_リスト5_アセンブラ表示.HideSelection = False
        Me.ListView_リスト5_アセンブラ表示.Location = New System.Drawing.Point(1, 49)
        Me.ListView_リスト5_アセンブラ表示.MultiSelect = False
        Me.ListView_リスト5_アセンブラ表示.Name = "ListView_リスト5_アセンブラ表示"
        Me.ListView_リスト5_アセンブラ表示.Size = New System.Drawing.Size(401, 376)
        Me.ListView_リスト5_アセンブラ表示.TabIndex = 0
        Me.ListView_リスト5_アセンブラ表示.UseCompatibleStateImageBehavior = False
        Me.ListView_リスト5_アセンブラ表示.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = "add"
        Me.ColumnHeader23.Width = 42
        '
        'ColumnHeader24
        '
        Me.ColumnHeader24.Text = "OPC+OPR"
        Me.ColumnHeader24.Width = 75
        '
        'ColumnHeader25
        '
        Me.ColumnHeader25.Text = "Mne1"
        Me.ColumnHeader25.Width = 45
        '
        'ColumnHeader26
        '
        Me.ColumnHeader26.Text = "Mne2"
        Me.ColumnHeader26.Width = 75
        '
        'ColumnHeader27
        '
        Me.ColumnHeader27.Text = "Other"
        Me.ColumnHeader27.Width = 110
        '
        'TabPage_リスト6
        '
        Me.TabPage_リスト6.Controls.Add(Me.Button_リスト6_アドレスクリア)
        Me.TabPage_リスト6.Controls.Add(Me.Button_TCL_BM6)
        Me.TabPage_リスト6.Controls.Add(Me.Button_JP_BM6)
        Me.TabPage_リスト6.Controls.Add(Me.Button_CL_BM6)
        Me.TabPage_リスト6.Controls.Add(Me.Button_BM6)
        Me.TabPage_リスト6.Controls.Add(Me.ComboBox_BM6)
        Me.TabPage_リスト6.Controls.Add(Me.TextBox_BM6)
        Me.TabPage_リスト6.Controls.Add(Me.Buttonリスト6_マーキングクリア2)
        Me.TabPage_リスト6.Controls.Add(Me.Buttonリスト6_マーキングクリア1)
        Me.TabPage_リスト6.Controls.Add(Me.Button_リスト6_アドレスジャンプ)
        Me.TabPage_リスト6.Controls.Add(Me.TextBox_リスト6_アドレスジャンプ)
        Me.TabPage_リスト6.Controls.Add(Me.Label_リスト6_アドレスジャンプ)
        Me.TabPage_リスト6.Controls.Add(Me.Label_リストからリスト6)
        Me.TabPage_リスト6.Controls.Add(Me.Button_リスト6_マーキング戻る2)
        Me.TabPage_リスト6.Controls.Add(Me.Button_リスト6_マーキング戻る1)
        Me.TabPage_リスト6.Controls.Add(Me.TextBox_リスト6_マーキング2)
        Me.TabPage_リスト6.Controls.Add(Me.TextBox_リスト6_マーキング1)
        Me.TabPage_リスト6.Controls.Add(Me.RadioButton_リスト6_マーキング2)
        Me.TabPage_リスト6.Controls.Add(Me.RadioButton_リスト6_マーキング1)
        Me.TabPage_リスト6.Controls.Add(Me.ListView_リスト6_アセンブラ表示)
        Me.TabPage_リスト6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_リスト6.Name = "TabPage_リスト6"
        Me.TabPage_リスト6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_リスト6.Size = New System.Drawing.Size(405, 425)
        Me.TabPage_リスト6.TabIndex = 5
        Me.TabPage_リスト6.Text = "MPR7 E000"
        Me.TabPage_リスト6.UseVisualStyleBackColor = True
        '
        'Button_リスト6_アドレスクリア
        '
        Me.Button_リスト6_アドレスクリア.Enabled = False
        Me.Button_リスト6_アドレスクリア.Location = New System.Drawing.Point(349, 25)
        Me.Button_リスト6_アドレスクリア.Name = "Button_リスト6_アドレスクリア"
        Me.Button_リスト6_アドレスクリア.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト6_アドレスクリア.TabIndex = 86
        Me.Button_リスト6_アドレスクリア.Text = "X"
        Me.Button_リスト6_アドレスクリア.UseVisualStyleBackColor = True
        '
        'Button_TCL_BM6
        '
        Me.Button_TCL_BM6.Enabled = False
        Me.Button_TCL_BM6.Location = New System.Drawing.Point(204, 3)
        Me.Button_TCL_BM6.Name = "Button_TCL_BM6"
        Me.Button_TCL_BM6.Size = New System.Drawing.Size(25, 23)
        Me.Button_TCL_BM6.TabIndex = 86
        Me.Button_TCL_BM6.Text = "X"
        Me.Button_TCL_BM6.UseVisualStyleBackColor = True
        '
        'Button_JP_BM6
        '
        Me.Button_JP_BM6.Enabled = False
        Me.Button_JP_BM6.Location = New System.Drawing.Point(230, 25)
        Me.Button_JP_BM6.Name = "Button_JP_BM6"
        Me.Button_JP_BM6.Size = New System.Drawing.Size(25, 23)
        Me.Button_JP_BM6.TabIndex = 85
        Me.Button_JP_BM6.Text = "JP"
        Me.Button_JP_BM6.UseVisualStyleBackColor = True
        '
        'Button_CL_BM6
        '
        Me.Button_CL_BM6.Enabled = False
        Me.Button_CL_BM6.Location = New System.Drawing.Point(204, 25)
        Me.Button_CL_BM6.Name = "Button_CL_BM6"
        Me.Button_CL_BM6.Size = New System.Drawing.Size(25, 23)
        Me.Button_CL_BM6.TabIndex = 84
        Me.Button_CL_BM6.Text = "X"
        Me.Button_CL_BM6.UseVisualStyleBackColor = True
        '
        'Button_BM6
        '
        Me.Button_BM6.Enabled = False
        Me.Button_BM6.Location = New System.Drawing.Point(230, 3)
        Me.Button_BM6.Name = "Button_BM6"
        Me.Button_BM6.Size = New System.Drawing.Size(25, 23)
        Me.Button_BM6.TabIndex = 83
        Me.Button_BM6.Text = "BM"
        Me.Button_BM6.UseVisualStyleBackColor = True
        '
        'ComboBox_BM6
        '
        Me.ComboBox_BM6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_BM6.Enabled = False
        Me.ComboBox_BM6.FormattingEnabled = True
        Me.ComboBox_BM6.Location = New System.Drawing.Point(154, 27)
        Me.ComboBox_BM6.Name = "ComboBox_BM6"
        Me.ComboBox_BM6.Size = New System.Drawing.Size(47, 20)
        Me.ComboBox_BM6.TabIndex = 82
        '
        'TextBox_BM6
        '
        Me.TextBox_BM6.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_BM6.Enabled = False
        Me.TextBox_BM6.Location = New System.Drawing.Point(154, 5)
        Me.TextBox_BM6.MaxLength = 4
        Me.TextBox_BM6.Name = "TextBox_BM6"
        Me.TextBox_BM6.Size = New System.Drawing.Size(33, 19)
        Me.TextBox_BM6.TabIndex = 81
        '
        'Buttonリスト6_マーキングクリア2
        '
        Me.Buttonリスト6_マーキングクリア2.Enabled = False
        Me.Buttonリスト6_マーキングクリア2.Location = New System.Drawing.Point(78, 25)
        Me.Buttonリスト6_マーキングクリア2.Name = "Buttonリスト6_マーキングクリア2"
        Me.Buttonリスト6_マーキングクリア2.Size = New System.Drawing.Size(25, 23)
        Me.Buttonリスト6_マーキングクリア2.TabIndex = 17
        Me.Buttonリスト6_マーキングクリア2.Text = "X"
        Me.Buttonリスト6_マーキングクリア2.UseVisualStyleBackColor = True
        '
        'Buttonリスト6_マーキングクリア1
        '
        Me.Buttonリスト6_マーキングクリア1.Enabled = False
        Me.Buttonリスト6_マーキングクリア1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Buttonリスト6_マーキングクリア1.Location = New System.Drawing.Point(78, 3)
        Me.Buttonリスト6_マーキングクリア1.Name = "Buttonリスト6_マーキングクリア1"
        Me.Buttonリスト6_マーキングクリア1.Size = New System.Drawing.Size(25, 23)
        Me.Buttonリスト6_マーキングクリア1.TabIndex = 16
        Me.Buttonリスト6_マーキングクリア1.Text = "X"
        Me.Buttonリスト6_マーキングクリア1.UseVisualStyleBackColor = True
        '
        'Button_リスト6_アドレスジャンプ
        '
        Me.Button_リスト6_アドレスジャンプ.Location = New System.Drawing.Point(376, 25)
        Me.Button_リスト6_アドレスジャンプ.Name = "Button_リスト6_アドレスジャンプ"
        Me.Button_リスト6_アドレスジャンプ.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト6_アドレスジャンプ.TabIndex = 12
        Me.Button_リスト6_アドレスジャンプ.Text = "JP"
        Me.Button_リスト6_アドレスジャンプ.UseVisualStyleBackColor = True
        '
        'TextBox_リスト6_アドレスジャンプ
        '
        Me.TextBox_リスト6_アドレスジャンプ.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_リスト6_アドレスジャンプ.Location = New System.Drawing.Point(313, 27)
        Me.TextBox_リスト6_アドレスジャンプ.Name = "TextBox_リスト6_アドレスジャンプ"
        Me.TextBox_リスト6_アドレスジャンプ.Size = New System.Drawing.Size(33, 19)
        Me.TextBox_リスト6_アドレスジャンプ.TabIndex = 11
        '
        'Label_リスト6_アドレスジャンプ
        '
        Me.Label_リスト6_アドレスジャンプ.AutoSize = True
        Me.Label_リスト6_アドレスジャンプ.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_リスト6_アドレスジャンプ.Location = New System.Drawing.Point(278, 30)
        Me.Label_リスト6_アドレスジャンプ.Name = "Label_リスト6_アドレスジャンプ"
        Me.Label_リスト6_アドレスジャンプ.Size = New System.Drawing.Size(29, 12)
        Me.Label_リスト6_アドレスジャンプ.TabIndex = 10
        Me.Label_リスト6_アドレスジャンプ.Text = "ADDR"
        '
        'Label_リストからリスト6
        '
        Me.Label_リストからリスト6.AutoSize = True
        Me.Label_リストからリスト6.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_リストからリスト6.Location = New System.Drawing.Point(268, 9)
        Me.Label_リストからリスト6.Name = "Label_リストからリスト6"
        Me.Label_リストからリスト6.Size = New System.Drawing.Size(131, 11)
        Me.Label_リストからリスト6.TabIndex = 9
        Me.Label_リストからリスト6.Text = "リスト-(----) → ----"
        '
        'Button_リスト6_マーキング戻る2
        '
        Me.Button_リスト6_マーキング戻る2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_リスト6_マーキング戻る2.Location = New System.Drawing.Point(104, 25)
        Me.Button_リスト6_マーキング戻る2.Name = "Button_リスト6_マーキング戻る2"
        Me.Button_リスト6_マーキング戻る2.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト6_マーキング戻る2.TabIndex = 6
        Me.Button_リスト6_マーキング戻る2.Text = "<<"
        Me.Button_リスト6_マーキング戻る2.UseVisualStyleBackColor = True
        '
        'Button_リスト6_マーキング戻る1
        '
        Me.Button_リスト6_マーキング戻る1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_リスト6_マーキング戻る1.Location = New System.Drawing.Point(104, 3)
        Me.Button_リスト6_マーキング戻る1.Name = "Button_リスト6_マーキング戻る1"
        Me.Button_リスト6_マーキング戻る1.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト6_マーキング戻る1.TabIndex = 5
        Me.Button_リスト6_マーキング戻る1.Text = "<<"
        Me.Button_リスト6_マーキング戻る1.UseVisualStyleBackColor = True
        '
        'TextBox_リスト6_マーキング2
        '
        Me.TextBox_リスト6_マーキング2.Location = New System.Drawing.Point(42, 27)
        Me.TextBox_リスト6_マーキング2.Name = "TextBox_リスト6_マーキング2"
        Me.TextBox_リスト6_マーキング2.ReadOnly = True
        Me.TextBox_リスト6_マーキング2.Size = New System.Drawing.Size(33, 19)
        Me.TextBox_リスト6_マーキング2.TabIndex = 4
        '
        'TextBox_リスト6_マーキング1
        '
        Me.TextBox_リスト6_マーキング1.Location = New System.Drawing.Point(42, 5)
        Me.TextBox_リスト6_マーキング1.Name = "TextBox_リスト6_マーキング1"
        Me.TextBox_リスト6_マーキング1.ReadOnly = True
        Me.TextBox_リスト6_マーキング1.Size = New System.Drawing.Size(33, 19)
        Me.TextBox_リスト6_マーキング1.TabIndex = 3
        '
        'RadioButton_リスト6_マーキング2
        '
        Me.RadioButton_リスト6_マーキング2.AutoSize = True
        Me.RadioButton_リスト6_マーキング2.Location = New System.Drawing.Point(6, 28)
        Me.RadioButton_リスト6_マーキング2.Name = "RadioButton_リスト6_マーキング2"
        Me.RadioButton_リスト6_マーキング2.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton_リスト6_マーキング2.TabIndex = 2
        Me.RadioButton_リスト6_マーキング2.Text = "M2"
        Me.RadioButton_リスト6_マーキング2.UseVisualStyleBackColor = True
        '
        'RadioButton_リスト6_マーキング1
        '
        Me.RadioButton_リスト6_マーキング1.AutoSize = True
        Me.RadioButton_リスト6_マーキング1.Checked = True
        Me.RadioButton_リスト6_マーキング1.Location = New System.Drawing.Point(6, 6)
        Me.RadioButton_リスト6_マーキング1.Name = "RadioButton_リスト6_マーキング1"
        Me.RadioButton_リスト6_マーキング1.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton_リスト6_マーキング1.TabIndex = 1
        Me.RadioButton_リスト6_マーキング1.TabStop = True
        Me.RadioButton_リスト6_マーキング1.Text = "M1"
        Me.RadioButton_リスト6_マーキング1.UseVisualStyleBackColor = True
        '
        'ListView_リスト6_アセンブラ表示
        '
        Me.ListView_リスト6_アセンブラ表示.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_リスト6_アセンブラ表示.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader28, Me.ColumnHeader29, Me.ColumnHeader30, Me.ColumnHeader31, Me.ColumnHeader32})
        Me.ListView_リスト6_アセンブラ表示.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView_リスト6_アセンブラ表示.FullRowSelect = True
        Me.ListView_リスト6_アセンブラ表示.HideSelection = False
        Me.ListView_リスト6_アセンブラ表示.Location = New System.Drawing.Point(1, 49)
        Me.ListView_リスト6_アセンブラ表示.MultiSelect = False
        Me.ListView_リスト6_アセンブラ表示.Name = "ListView_リスト6_アセンブラ表示"
        Me.ListView_リスト6_アセンブラ表示.Size = New System.Drawing.Size(401, 376)
        Me.ListView_リスト6_アセンブラ表示.TabIndex = 0
        Me.ListView_リスト6_アセンブラ表示.UseCompatibleStateImageBehavior = False
        Me.ListView_リスト6_アセンブラ表示.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader28
        '
        Me.ColumnHeader28.Text = "add"
        Me.ColumnHeader28.Width = 42
        '
        'ColumnHeader29
        '
        Me.ColumnHeader29.Text = "OPC+OPR"
        Me.ColumnHeader29.Width = 75
        '
        'ColumnHeader30
        '
        Me.ColumnHeader30.Text = "Mne1"
        Me.ColumnHeader30.Width = 45
        '
        'ColumnHeader31
        '
        Me.ColumnHeader31.Text = "Mne2"
        Me.ColumnHeader31.Width = 75
        '
        'ColumnHeader32
        '
        Me.ColumnHeader32.Text = "Other"
        Me.ColumnHeader32.Width = 110
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.CkBox_リスト6)
        Me.GroupBox2.Controls.Add(Me.CkBox_リスト5)
        Me.GroupBox2.Controls.Add(Me.CkBox_リスト4)
        Me.GroupBox2.Controls.Add(Me.CkBox_リスト3)
        Me.GroupBox2.Controls.Add(Me.CkBox_リスト2)
        Me.GroupBox2.Controls.Add(Me.CkBox_リスト1)
        Me.GroupBox2.Controls.Add(Me.CmbBox_リスト6_ROM範囲)
        Me.GroupBox2.Controls.Add(Me.CmbBox_リスト5_ROM範囲)
        Me.GroupBox2.Controls.Add(Me.CmbBox_リスト4_ROM範囲)
        Me.GroupBox2.Controls.Add(Me.CmbBox_リスト3_ROM範囲)
        Me.GroupBox2.Controls.Add(Me.CmbBox_リスト2_ROM範囲)
        Me.GroupBox2.Controls.Add(Me.Button_検索表示非表示)
        Me.GroupBox2.Controls.Add(Me.CmbBox_リスト1_ROM範囲)
        Me.GroupBox2.Controls.Add(Me.Button_アセンブラ表示)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(413, 125)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "設定"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(3, 82)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(35, 12)
        Me.Label12.TabIndex = 27
        Me.Label12.Text = "MAP："
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(3, 29)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(35, 12)
        Me.Label10.TabIndex = 27
        Me.Label10.Text = "MAP："
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(3, 100)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(35, 12)
        Me.Label11.TabIndex = 26
        Me.Label11.Text = "ROM："
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(3, 46)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(35, 12)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = "ROM："
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(129, 82)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(95, 12)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = "[MPR7]E000-FFFF"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(36, 82)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(95, 12)
        Me.Label7.TabIndex = 24
        Me.Label7.Text = "[MPR6]C000-DFFF"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(317, 29)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(95, 12)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "[MPR5]A000-BFFF"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(222, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(95, 12)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "[MPR4]8000-9FFF"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(129, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 12)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "[MPR3]6000-7FFF"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(36, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 12)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "[MPR2]4000-5FFF"
        '
        'CkBox_リスト6
        '
        Me.CkBox_リスト6.AutoSize = True
        Me.CkBox_リスト6.Location = New System.Drawing.Point(134, 66)
        Me.CkBox_リスト6.Name = "CkBox_リスト6"
        Me.CkBox_リスト6.Size = New System.Drawing.Size(54, 16)
        Me.CkBox_リスト6.TabIndex = 10
        Me.CkBox_リスト6.Text = "リスト6"
        Me.CkBox_リスト6.UseVisualStyleBackColor = True
        '
        'CkBox_リスト5
        '
        Me.CkBox_リスト5.AutoSize = True
        Me.CkBox_リスト5.Location = New System.Drawing.Point(42, 66)
        Me.CkBox_リスト5.Name = "CkBox_リスト5"
        Me.CkBox_リスト5.Size = New System.Drawing.Size(54, 16)
        Me.CkBox_リスト5.TabIndex = 9
        Me.CkBox_リスト5.Text = "リスト5"
        Me.CkBox_リスト5.UseVisualStyleBackColor = True
        '
        'CkBox_リスト4
        '
        Me.CkBox_リスト4.AutoSize = True
        Me.CkBox_リスト4.Location = New System.Drawing.Point(317, 12)
        Me.CkBox_リスト4.Name = "CkBox_リスト4"
        Me.CkBox_リスト4.Size = New System.Drawing.Size(54, 16)
        Me.CkBox_リスト4.TabIndex = 4
        Me.CkBox_リスト4.Text = "リスト4"
        Me.CkBox_リスト4.UseVisualStyleBackColor = True
        '
        'CkBox_リスト3
        '
        Me.CkBox_リスト3.AutoSize = True
        Me.CkBox_リスト3.Location = New System.Drawing.Point(226, 12)
        Me.CkBox_リスト3.Name = "CkBox_リスト3"
        Me.CkBox_リスト3.Size = New System.Drawing.Size(54, 16)
        Me.CkBox_リスト3.TabIndex = 3
        Me.CkBox_リスト3.Text = "リスト3"
        Me.CkBox_リスト3.UseVisualStyleBackColor = True
        '
        'CkBox_リスト2
        '
        Me.CkBox_リスト2.AutoSize = True
        Me.CkBox_リスト2.Location = New System.Drawing.Point(134, 12)
        Me.CkBox_リスト2.Name = "CkBox_リスト2"
        Me.CkBox_リスト2.Size = New System.Drawing.Size(54, 16)
        Me.CkBox_リスト2.TabIndex = 2
        Me.CkBox_リスト2.Text = "リスト2"
        Me.CkBox_リスト2.UseVisualStyleBackColor = True
        '
        'CkBox_リスト1
        '
        Me.CkBox_リスト1.AutoSize = True
        Me.CkBox_リスト1.Location = New System.Drawing.Point(42, 12)
        Me.CkBox_リスト1.Name = "CkBox_リスト1"
        Me.CkBox_リスト1.Size = New System.Drawing.Size(54, 16)
        Me.CkBox_リスト1.TabIndex = 1
        Me.CkBox_リスト1.Text = "リスト1"
        Me.CkBox_リスト1.UseVisualStyleBackColor = True
        '
        'CmbBox_リスト6_ROM範囲
        '
        Me.CmbBox_リスト6_ROM範囲.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBox_リスト6_ROM範囲.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmbBox_リスト6_ROM範囲.FormattingEnabled = True
        Me.CmbBox_リスト6_ROM範囲.Location = New System.Drawing.Point(131, 97)
        Me.CmbBox_リスト6_ROM範囲.MaxDropDownItems = 48
        Me.CmbBox_リスト6_ROM範囲.Name = "CmbBox_リスト6_ROM範囲"
        Me.CmbBox_リスト6_ROM範囲.Size = New System.Drawing.Size(92, 20)
        Me.CmbBox_リスト6_ROM範囲.TabIndex = 15
    End Sub

End Class
