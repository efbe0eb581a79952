Partial Class Form1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()

        '
        'TabPage_リスト7
        '
        Me.TabPage_リスト7.Controls.Add(Me.ComboBox_BM7)
        Me.TabPage_リスト7.Controls.Add(Me.TextBox_BM7)
        Me.TabPage_リスト7.Controls.Add(Me.Buttonリスト7_マーキングクリア2)
        Me.TabPage_リスト7.Controls.Add(Me.Buttonリスト7_マーキングクリア1)
        Me.TabPage_リスト7.Controls.Add(Me.Button_リスト7_アドレスジャンプ)
        Me.TabPage_リスト7.Controls.Add(Me.Label_リストからリスト7)
        Me.TabPage_リスト7.Controls.Add(Me.ListView_リスト7_アセンブラ表示)
        Me.TabPage_リスト7.Controls.Add(Me.RadioButton_リスト7_マーキング1)
        Me.TabPage_リスト7.Controls.Add(Me.TextBox_リスト7_マーキング1)
        Me.TabPage_リスト7.Controls.Add(Me.TextBox_リスト7_アドレスジャンプ)
        Me.TabPage_リスト7.Controls.Add(Me.Button_リスト7_マーキング戻る2)
        Me.TabPage_リスト7.Controls.Add(Me.Label_リスト7_アドレスジャンプ)
        Me.TabPage_リスト7.Controls.Add(Me.Button_リスト7_マーキング戻る1)
        Me.TabPage_リスト7.Controls.Add(Me.RadioButton_リスト7_マーキング2)
        Me.TabPage_リスト7.Controls.Add(Me.TextBox_リスト7_マーキング2)
        Me.TabPage_リスト7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_リスト7.Name = "TabPage_リスト7"
        Me.TabPage_リスト7.Size = New System.Drawing.Size(429, 433)
        Me.TabPage_リスト7.TabIndex = 6
        Me.TabPage_リスト7.Text = "xx-xx"
        Me.TabPage_リスト7.UseVisualStyleBackColor = True
        '
        'Button_リスト7_アドレス消去
        '
        Me.Button_リスト7_アドレス消去.Enabled = False
        Me.Button_リスト7_アドレス消去.Location = New System.Drawing.Point(373, 25)
        Me.Button_リスト7_アドレス消去.Name = "Button_リスト7_アドレス消去"
        Me.Button_リスト7_アドレス消去.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト7_アドレス消去.TabIndex = 35
        Me.Button_リスト7_アドレス消去.Text = "X"
        Me.Button_リスト7_アドレス消去.UseVisualStyleBackColor = True
        '
        'Button_JP_BM7
        '
        Me.Button_JP_BM7.Enabled = False
        Me.Button_JP_BM7.Location = New System.Drawing.Point(248, 25)
        Me.Button_JP_BM7.Name = "Button_JP_BM7"
        Me.Button_JP_BM7.Size = New System.Drawing.Size(25, 23)
        Me.Button_JP_BM7.TabIndex = 34
        Me.Button_JP_BM7.Text = "JP"
        Me.Button_JP_BM7.UseVisualStyleBackColor = True
        '
        'Button_TCL_BM7
        '
        Me.Button_TCL_BM7.Enabled = False
        Me.Button_TCL_BM7.Location = New System.Drawing.Point(223, 3)
        Me.Button_TCL_BM7.Name = "Button_TCL_BM7"
        Me.Button_TCL_BM7.Size = New System.Drawing.Size(25, 23)
        Me.Button_TCL_BM7.TabIndex = 33
        Me.Button_TCL_BM7.Text = "X"
        Me.Button_TCL_BM7.UseVisualStyleBackColor = True
        '
        'Button_CL_BM7
        '
        Me.Button_CL_BM7.Enabled = False
        Me.Button_CL_BM7.Location = New System.Drawing.Point(223, 25)
        Me.Button_CL_BM7.Name = "Button_CL_BM7"
        Me.Button_CL_BM7.Size = New System.Drawing.Size(25, 23)
        Me.Button_CL_BM7.TabIndex = 33
        Me.Button_CL_BM7.Text = "X"
        Me.Button_CL_BM7.UseVisualStyleBackColor = True
        '
        'Button_BM7
        '
        Me.Button_BM7.Enabled = False
        Me.Button_BM7.Location = New System.Drawing.Point(248, 3)
        Me.Button_BM7.Name = "Button_BM7"
        Me.Button_BM7.Size = New System.Drawing.Size(25, 23)
        Me.Button_BM7.TabIndex = 32
        Me.Button_BM7.Text = "BM"
        Me.Button_BM7.UseVisualStyleBackColor = True
        '
        'ComboBox_BM7
        '
        Me.ComboBox_BM7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_BM7.Enabled = False
        Me.ComboBox_BM7.FormattingEnabled = True
        Me.ComboBox_BM7.Location = New System.Drawing.Point(157, 26)
        Me.ComboBox_BM7.Name = "ComboBox_BM7"
        Me.ComboBox_BM7.Size = New System.Drawing.Size(65, 20)
        Me.ComboBox_BM7.TabIndex = 31
        '
        'TextBox_BM7
        '
        Me.TextBox_BM7.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_BM7.Enabled = False
        Me.TextBox_BM7.Location = New System.Drawing.Point(157, 5)
        Me.TextBox_BM7.MaxLength = 7
        Me.TextBox_BM7.Name = "TextBox_BM7"
        Me.TextBox_BM7.Size = New System.Drawing.Size(48, 19)
        Me.TextBox_BM7.TabIndex = 30
        '
        'Buttonリスト7_マーキングクリア2
        '
        Me.Buttonリスト7_マーキングクリア2.Enabled = False
        Me.Buttonリスト7_マーキングクリア2.Location = New System.Drawing.Point(90, 25)
        Me.Buttonリスト7_マーキングクリア2.Name = "Buttonリスト7_マーキングクリア2"
        Me.Buttonリスト7_マーキングクリア2.Size = New System.Drawing.Size(25, 23)
        Me.Buttonリスト7_マーキングクリア2.TabIndex = 29
        Me.Buttonリスト7_マーキングクリア2.Text = "X"
        Me.Buttonリスト7_マーキングクリア2.UseVisualStyleBackColor = True
        '
        'Buttonリスト7_マーキングクリア1
        '
        Me.Buttonリスト7_マーキングクリア1.Enabled = False
        Me.Buttonリスト7_マーキングクリア1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Buttonリスト7_マーキングクリア1.Location = New System.Drawing.Point(90, 3)
        Me.Buttonリスト7_マーキングクリア1.Name = "Buttonリスト7_マーキングクリア1"
        Me.Buttonリスト7_マーキングクリア1.Size = New System.Drawing.Size(25, 23)
        Me.Buttonリスト7_マーキングクリア1.TabIndex = 28
        Me.Buttonリスト7_マーキングクリア1.Text = "X"
        Me.Buttonリスト7_マーキングクリア1.UseVisualStyleBackColor = True
        '
        'Button_リスト7_アドレスジャンプ
        '
        Me.Button_リスト7_アドレスジャンプ.Enabled = False
        Me.Button_リスト7_アドレスジャンプ.Location = New System.Drawing.Point(398, 25)
        Me.Button_リスト7_アドレスジャンプ.Name = "Button_リスト7_アドレスジャンプ"
        Me.Button_リスト7_アドレスジャンプ.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト7_アドレスジャンプ.TabIndex = 27
        Me.Button_リスト7_アドレスジャンプ.Text = "JP"
        Me.Button_リスト7_アドレスジャンプ.UseVisualStyleBackColor = True
        '
        'Label_リストからリスト7
        '
        Me.Label_リストからリスト7.AutoSize = True
        Me.Label_リストからリスト7.Enabled = False
        Me.Label_リストからリスト7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_リストからリスト7.Location = New System.Drawing.Point(286, 8)
        Me.Label_リストからリスト7.Name = "Label_リストからリスト7"
        Me.Label_リストからリスト7.Size = New System.Drawing.Size(137, 12)
        Me.Label_リストからリスト7.TabIndex = 20
        Me.Label_リストからリスト7.Text = "L-(--:----) → --:----"
        '
        'ListView_リスト7_アセンブラ表示
        '
        Me.ListView_リスト7_アセンブラ表示.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_リスト7_アセンブラ表示.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader33, Me.ColumnHeader34, Me.ColumnHeader35, Me.ColumnHeader36, Me.ColumnHeader37})
        Me.ListView_リスト7_アセンブラ表示.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView_リスト7_アセンブラ表示.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListView_リスト7_アセンブラ表示.ForeColor = System.Drawing.Color.Black
        Me.ListView_リスト7_アセンブラ表示.FullRowSelect = True
        Me.ListView_リスト7_アセンブラ表示.HideSelection = False
        Me.ListView_リスト7_アセンブラ表示.Location = New System.Drawing.Point(1, 49)
        Me.ListView_リスト7_アセンブラ表示.MultiSelect = False
        Me.ListView_リスト7_アセンブラ表示.Name = "ListView_リスト7_アセンブラ表示"
        Me.ListView_リスト7_アセンブラ表示.Size = New System.Drawing.Size(425, 384)
        Me.ListView_リスト7_アセンブラ表示.TabIndex = 16
        Me.ListView_リスト7_アセンブラ表示.UseCompatibleStateImageBehavior = False
        Me.ListView_リスト7_アセンブラ表示.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader33
        '
        Me.ColumnHeader33.Text = "Add"
        Me.ColumnHeader33.Width = 55
        '
        'ColumnHeader34
        '
        Me.ColumnHeader34.Text = "OPC+OPR"
        Me.ColumnHeader34.Width = 80
        '
        'ColumnHeader35
        '
        Me.ColumnHeader35.Text = "Mne1"
        Me.ColumnHeader35.Width = 45
        '
        'ColumnHeader36
        '
        Me.ColumnHeader36.Text = "Mne2"
        Me.ColumnHeader36.Width = 72
        '
        'ColumnHeader37
        '
        Me.ColumnHeader37.Text = "Other"
        Me.ColumnHeader37.Width = 150
        '
        'RadioButton_リスト7_マーキング1
        '
        Me.RadioButton_リスト7_マーキング1.AutoSize = True
        Me.RadioButton_リスト7_マーキング1.Checked = True
        Me.RadioButton_リスト7_マーキング1.Enabled = False
        Me.RadioButton_リスト7_マーキング1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_リスト7_マーキング1.Location = New System.Drawing.Point(6, 6)
        Me.RadioButton_リスト7_マーキング1.Name = "RadioButton_リスト7_マーキング1"
        Me.RadioButton_リスト7_マーキング1.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton_リスト7_マーキング1.TabIndex = 15
        Me.RadioButton_リスト7_マーキング1.TabStop = True
        Me.RadioButton_リスト7_マーキング1.Text = "M1"
        Me.RadioButton_リスト7_マーキング1.UseVisualStyleBackColor = True
        '
        'TextBox_リスト7_マーキング1
        '
        Me.TextBox_リスト7_マーキング1.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox_リスト7_マーキング1.Enabled = False
        Me.TextBox_リスト7_マーキング1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_リスト7_マーキング1.Location = New System.Drawing.Point(42, 5)
        Me.TextBox_リスト7_マーキング1.Name = "TextBox_リスト7_マーキング1"
        Me.TextBox_リスト7_マーキング1.ReadOnly = True
        Me.TextBox_リスト7_マーキング1.Size = New System.Drawing.Size(47, 19)
        Me.TextBox_リスト7_マーキング1.TabIndex = 17
        '
        'TextBox_リスト7_アドレスジャンプ
        '
        Me.TextBox_リスト7_アドレスジャンプ.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_リスト7_アドレスジャンプ.Enabled = False
        Me.TextBox_リスト7_アドレスジャンプ.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_リスト7_アドレスジャンプ.Location = New System.Drawing.Point(324, 27)
        Me.TextBox_リスト7_アドレスジャンプ.MaxLength = 7
        Me.TextBox_リスト7_アドレスジャンプ.Name = "TextBox_リスト7_アドレスジャンプ"
        Me.TextBox_リスト7_アドレスジャンプ.Size = New System.Drawing.Size(48, 19)
        Me.TextBox_リスト7_アドレスジャンプ.TabIndex = 26
        '
        'Button_リスト7_マーキング戻る2
        '
        Me.Button_リスト7_マーキング戻る2.Enabled = False
        Me.Button_リスト7_マーキング戻る2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_リスト7_マーキング戻る2.Location = New System.Drawing.Point(115, 25)
        Me.Button_リスト7_マーキング戻る2.Name = "Button_リスト7_マーキング戻る2"
        Me.Button_リスト7_マーキング戻る2.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト7_マーキング戻る2.TabIndex = 23
        Me.Button_リスト7_マーキング戻る2.Text = "<<"
        Me.Button_リスト7_マーキング戻る2.UseVisualStyleBackColor = True
        '
        'Label_リスト7_アドレスジャンプ
        '
        Me.Label_リスト7_アドレスジャンプ.AutoSize = True
        Me.Label_リスト7_アドレスジャンプ.Enabled = False
        Me.Label_リスト7_アドレスジャンプ.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_リスト7_アドレスジャンプ.Location = New System.Drawing.Point(289, 30)
        Me.Label_リスト7_アドレスジャンプ.Name = "Label_リスト7_アドレスジャンプ"
        Me.Label_リスト7_アドレスジャンプ.Size = New System.Drawing.Size(29, 12)
        Me.Label_リスト7_アドレスジャンプ.TabIndex = 25
        Me.Label_リスト7_アドレスジャンプ.Text = "ADDR"
        '
        'Button_リスト7_マーキング戻る1
        '
        Me.Button_リスト7_マーキング戻る1.Enabled = False
        Me.Button_リスト7_マーキング戻る1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_リスト7_マーキング戻る1.Location = New System.Drawing.Point(115, 3)
        Me.Button_リスト7_マーキング戻る1.Name = "Button_リスト7_マーキング戻る1"
        Me.Button_リスト7_マーキング戻る1.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト7_マーキング戻る1.TabIndex = 18
        Me.Button_リスト7_マーキング戻る1.Text = "<<"
        Me.Button_リスト7_マーキング戻る1.UseVisualStyleBackColor = True
        '
        'RadioButton_リスト7_マーキング2
        '
        Me.RadioButton_リスト7_マーキング2.AutoSize = True
        Me.RadioButton_リスト7_マーキング2.Enabled = False
        Me.RadioButton_リスト7_マーキング2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_リスト7_マーキング2.Location = New System.Drawing.Point(6, 28)
        Me.RadioButton_リスト7_マーキング2.Name = "RadioButton_リスト7_マーキング2"
        Me.RadioButton_リスト7_マーキング2.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton_リスト7_マーキング2.TabIndex = 21
        Me.RadioButton_リスト7_マーキング2.Text = "M2"
        Me.RadioButton_リスト7_マーキング2.UseVisualStyleBackColor = True
        '
        'TextBox_リスト7_マーキング2
        '
        Me.TextBox_リスト7_マーキング2.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox_リスト7_マーキング2.Enabled = False
        Me.TextBox_リスト7_マーキング2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_リスト7_マーキング2.Location = New System.Drawing.Point(42, 27)
        Me.TextBox_リスト7_マーキング2.Name = "TextBox_リスト7_マーキング2"
        Me.TextBox_リスト7_マーキング2.ReadOnly = True
        Me.TextBox_リスト7_マーキング2.Size = New System.Drawing.Size(47, 19)
        Me.TextBox_リスト7_マーキング2.TabIndex = 22
        '
        'TabPage_リスト8
        '
        Me.TabPage_リスト8.Controls.Add(Me.Button_リスト8_アドレス消去)
        Me.TabPage_リスト8.Controls.Add(Me.Button_JP_BM8)
        Me.TabPage_リスト8.Controls.Add(Me.Button_TCL_BM8)
        Me.TabPage_リスト8.Controls.Add(Me.Button_CL_BM8)
        Me.TabPage_リスト8.Controls.Add(Me.Button_BM8)
        Me.TabPage_リスト8.Controls.Add(Me.ComboBox_BM8)
        Me.TabPage_リスト8.Controls.Add(Me.TextBox_BM8)
        Me.TabPage_リスト8.Controls.Add(Me.Buttonリスト8_マーキングクリア2)
        Me.TabPage_リスト8.Controls.Add(Me.Buttonリスト8_マーキングクリア1)
        Me.TabPage_リスト8.Controls.Add(Me.Button_リスト8_アドレスジャンプ)
        Me.TabPage_リスト8.Controls.Add(Me.Label_リストからリスト8)
        Me.TabPage_リスト8.Controls.Add(Me.ListView_リスト8_アセンブラ表示)
        Me.TabPage_リスト8.Controls.Add(Me.RadioButton_リスト8_マーキング1)
        Me.TabPage_リスト8.Controls.Add(Me.TextBox_リスト8_マーキング1)
        Me.TabPage_リスト8.Controls.Add(Me.TextBox_リスト8_アドレスジャンプ)
        Me.TabPage_リスト8.Controls.Add(Me.Button_リスト8_マーキング戻る2)
        Me.TabPage_リスト8.Controls.Add(Me.Label_リスト8_アドレスジャンプ)
        Me.TabPage_リスト8.Controls.Add(Me.Button_リスト8_マーキング戻る1)
        Me.TabPage_リスト8.Controls.Add(Me.RadioButton_リスト8_マーキング2)
        Me.TabPage_リスト8.Controls.Add(Me.TextBox_リスト8_マーキング2)
        Me.TabPage_リスト8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_リスト8.Name = "TabPage_リスト8"
        Me.TabPage_リスト8.Size = New System.Drawing.Size(429, 433)
        Me.TabPage_リスト8.TabIndex = 7
        Me.TabPage_リスト8.Text = "xx-xx"
        Me.TabPage_リスト8.UseVisualStyleBackColor = True
        '
        'Button_リスト8_アドレス消去
        '
        Me.Button_リスト8_アドレス消去.Enabled = False
        Me.Button_リスト8_アドレス消去.Location = New System.Drawing.Point(373, 25)
        Me.Button_リスト8_アドレス消去.Name = "Button_リスト8_アドレス消去"
        Me.Button_リスト8_アドレス消去.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト8_アドレス消去.TabIndex = 35
        Me.Button_リスト8_アドレス消去.Text = "X"
        Me.Button_リスト8_アドレス消去.UseVisualStyleBackColor = True
        '
        'Button_JP_BM8
        '
        Me.Button_JP_BM8.Enabled = False
        Me.Button_JP_BM8.Location = New System.Drawing.Point(248, 25)
        Me.Button_JP_BM8.Name = "Button_JP_BM8"
        Me.Button_JP_BM8.Size = New System.Drawing.Size(25, 23)
        Me.Button_JP_BM8.TabIndex = 34
        Me.Button_JP_BM8.Text = "JP"
        Me.Button_JP_BM8.UseVisualStyleBackColor = True
        '
        'Button_TCL_BM8
        '
        Me.Button_TCL_BM8.Enabled = False
        Me.Button_TCL_BM8.Location = New System.Drawing.Point(223, 3)
        Me.Button_TCL_BM8.Name = "Button_TCL_BM8"
        Me.Button_TCL_BM8.Size = New System.Drawing.Size(25, 23)
        Me.Button_TCL_BM8.TabIndex = 33
        Me.Button_TCL_BM8.Text = "X"
        Me.Button_TCL_BM8.UseVisualStyleBackColor = True
        '
        'Button_CL_BM8
        '
        Me.Button_CL_BM8.Enabled = False
        Me.Button_CL_BM8.Location = New System.Drawing.Point(223, 25)
        Me.Button_CL_BM8.Name = "Button_CL_BM8"
        Me.Button_CL_BM8.Size = New System.Drawing.Size(25, 23)
        Me.Button_CL_BM8.TabIndex = 33
        Me.Button_CL_BM8.Text = "X"
        Me.Button_CL_BM8.UseVisualStyleBackColor = True
        '
        'Button_BM8
        '
        Me.Button_BM8.Enabled = False
        Me.Button_BM8.Location = New System.Drawing.Point(248, 3)
        Me.Button_BM8.Name = "Button_BM8"
        Me.Button_BM8.Size = New System.Drawing.Size(25, 23)
        Me.Button_BM8.TabIndex = 32
        Me.Button_BM8.Text = "BM"
        Me.Button_BM8.UseVisualStyleBackColor = True
        '
        'ComboBox_BM8
        '
        Me.ComboBox_BM8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_BM8.Enabled = False
        Me.ComboBox_BM8.FormattingEnabled = True
        Me.ComboBox_BM8.Location = New System.Drawing.Point(157, 26)
        Me.ComboBox_BM8.Name = "ComboBox_BM8"
        Me.ComboBox_BM8.Size = New System.Drawing.Size(65, 20)
        Me.ComboBox_BM8.TabIndex = 31
        '
        'TextBox_BM8
        '
        Me.TextBox_BM8.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_BM8.Enabled = False
        Me.TextBox_BM8.Location = New System.Drawing.Point(157, 5)
        Me.TextBox_BM8.MaxLength = 7
        Me.TextBox_BM8.Name = "TextBox_BM8"
        Me.TextBox_BM8.Size = New System.Drawing.Size(48, 19)
        Me.TextBox_BM8.TabIndex = 30
        '
        'Buttonリスト8_マーキングクリア2
        '
        Me.Buttonリスト8_マーキングクリア2.Enabled = False
        Me.Buttonリスト8_マーキングクリア2.Location = New System.Drawing.Point(90, 25)
        Me.Buttonリスト8_マーキングクリア2.Name = "Buttonリスト8_マーキングクリア2"
        Me.Buttonリスト8_マーキングクリア2.Size = New System.Drawing.Size(25, 23)
        Me.Buttonリスト8_マーキングクリア2.TabIndex = 29
        Me.Buttonリスト8_マーキングクリア2.Text = "X"
        Me.Buttonリスト8_マーキングクリア2.UseVisualStyleBackColor = True
        '
        'Buttonリスト8_マーキングクリア1
        '
        Me.Buttonリスト8_マーキングクリア1.Enabled = False
        Me.Buttonリスト8_マーキングクリア1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Buttonリスト8_マーキングクリア1.Location = New System.Drawing.Point(90, 3)
        Me.Buttonリスト8_マーキングクリア1.Name = "Buttonリスト8_マーキングクリア1"
        Me.Buttonリスト8_マーキングクリア1.Size = New System.Drawing.Size(25, 23)
        Me.Buttonリスト8_マーキングクリア1.TabIndex = 28
        Me.Buttonリスト8_マーキングクリア1.Text = "X"
        Me.Buttonリスト8_マーキングクリア1.UseVisualStyleBackColor = True
        '
        'Button_リスト8_アドレスジャンプ
        '
        Me.Button_リスト8_アドレスジャンプ.Enabled = False
        Me.Button_リスト8_アドレスジャンプ.Location = New System.Drawing.Point(398, 25)
        Me.Button_リスト8_アドレスジャンプ.Name = "Button_リスト8_アドレスジャンプ"
        Me.Button_リスト8_アドレスジャンプ.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト8_アドレスジャンプ.TabIndex = 27
        Me.Button_リスト8_アドレスジャンプ.Text = "JP"
        Me.Button_リスト8_アドレスジャンプ.UseVisualStyleBackColor = True
        '
        'Label_リストからリスト8
        '
        Me.Label_リストからリスト8.AutoSize = True
        Me.Label_リストからリスト8.Enabled = False
        Me.Label_リストからリスト8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_リストからリスト8.Location = New System.Drawing.Point(286, 8)
        Me.Label_リストからリスト8.Name = "Label_リストからリスト8"
        Me.Label_リストからリスト8.Size = New System.Drawing.Size(137, 12)
        Me.Label_リストからリスト8.TabIndex = 20
        Me.Label_リストからリスト8.Text = "L-(--:----) → --:----"
        '
        'ListView_リスト8_アセンブラ表示
        '
        Me.ListView_リスト8_アセンブラ表示.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_リスト8_アセンブラ表示.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader38, Me.ColumnHeader39, Me.ColumnHeader40, Me.ColumnHeader41, Me.ColumnHeader42})
        Me.ListView_リスト8_アセンブラ表示.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView_リスト8_アセンブラ表示.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListView_リスト8_アセンブラ表示.ForeColor = System.Drawing.Color.Black
        Me.ListView_リスト8_アセンブラ表示.FullRowSelect = True
        Me.ListView_リスト8_アセンブラ表示.HideSelection = False
        Me.ListView_リスト8_アセンブラ表示.Location = New System.Drawing.Point(1, 49)
        Me.ListView_リスト8_アセンブラ表示.MultiSelect = False
        Me.ListView_リスト8_アセンブラ表示.Name = "ListView_リスト8_アセンブラ表示"
        Me.ListView_リスト8_アセンブラ表示.Size = New System.Drawing.Size(425, 384)
        Me.ListView_リスト8_アセンブラ表示.TabIndex = 16
        Me.ListView_リスト8_アセンブラ表示.UseCompatibleStateImageBehavior = False
        Me.ListView_リスト8_アセンブラ表示.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader38
        '
        Me.ColumnHeader38.Text = "Add"
        Me.ColumnHeader38.Width = 55
        '
        'ColumnHeader39
        '
        Me.ColumnHeader39.Text = "OPC+OPR"
        Me.ColumnHeader39.Width = 80
        '
        'ColumnHeader40
        '
        Me.ColumnHeader40.Text = "Mne1"
        Me.ColumnHeader40.Width = 45
        '
        'ColumnHeader41
        '
        Me.ColumnHeader41.Text = "Mne2"
        Me.ColumnHeader41.Width = 72
        '
        'ColumnHeader42
        '
        Me.ColumnHeader42.Text = "Other"
        Me.ColumnHeader42.Width = 150
        '
        'RadioButton_リスト8_マーキング1
        '
        Me.RadioButton_リスト8_マーキング1.AutoSize = True
        Me.RadioButton_リスト8_マーキング1.Checked = True
        Me.RadioButton_リスト8_マーキング1.Enabled = False
        Me.RadioButton_リスト8_マーキング1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_リスト8_マーキング1.Location = New System.Drawing.Point(6, 6)
        Me.RadioButton_リスト8_マーキング1.Name = "RadioButton_リスト8_マーキング1"
        Me.RadioButton_リスト8_マーキング1.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton_リスト8_マーキング1.TabIndex = 15
        Me.RadioButton_リスト8_マーキング1.TabStop = True
        Me.RadioButton_リスト8_マーキング1.Text = "M1"
        Me.RadioButton_リスト8_マーキング1.UseVisualStyleBackColor = True
        '
        'TextBox_リスト8_マーキング1
        '
        Me.TextBox_リスト8_マーキング1.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox_リスト8_マーキング1.Enabled = False
        Me.TextBox_リスト8_マーキング1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_リスト8_マーキング1.Location = New System.Drawing.Point(42, 5)
        Me.TextBox_リスト8_マーキング1.Name = "TextBox_リスト8_マーキング1"
        Me.TextBox_リスト8_マーキング1.ReadOnly = True
        Me.TextBox_リスト8_マーキング1.Size = New System.Drawing.Size(47, 19)
        Me.TextBox_リスト8_マーキング1.TabIndex = 17
        '
        'TextBox_リスト8_アドレスジャンプ
        '
        Me.TextBox_リスト8_アドレスジャンプ.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_リスト8_アドレスジャンプ.Enabled = False
        Me.TextBox_リスト8_アドレスジャンプ.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_リスト8_アドレスジャンプ.Location = New System.Drawing.Point(324, 27)
        Me.TextBox_リスト8_アドレスジャンプ.MaxLength = 7
        Me.TextBox_リスト8_アドレスジャンプ.Name = "TextBox_リスト8_アドレスジャンプ"
        Me.TextBox_リスト8_アドレスジャンプ.Size = New System.Drawing.Size(48, 19)
        Me.TextBox_リスト8_アドレスジャンプ.TabIndex = 26
        '
        'Button_リスト8_マーキング戻る2
        '
        Me.Button_リスト8_マーキング戻る2.Enabled = False
        Me.Button_リスト8_マーキング戻る2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_リスト8_マーキング戻る2.Location = New System.Drawing.Point(115, 25)
        Me.Button_リスト8_マーキング戻る2.Name = "Button_リスト8_マーキング戻る2"
        Me.Button_リスト8_マーキング戻る2.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト8_マーキング戻る2.TabIndex = 23
        Me.Button_リスト8_マーキング戻る2.Text = "<<"
        Me.Button_リスト8_マーキング戻る2.UseVisualStyleBackColor = True
        '
        'Label_リスト8_アドレスジャンプ
        '
        Me.Label_リスト8_アドレスジャンプ.AutoSize = True
        Me.Label_リスト8_アドレスジャンプ.Enabled = False
        Me.Label_リスト8_アドレスジャンプ.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_リスト8_アドレスジャンプ.Location = New System.Drawing.Point(289, 30)
        Me.Label_リスト8_アドレスジャンプ.Name = "Label_リスト8_アドレスジャンプ"
        Me.Label_リスト8_アドレスジャンプ.Size = New System.Drawing.Size(29, 12)
        Me.Label_リスト8_アドレスジャンプ.TabIndex = 25
        Me.Label_リスト8_アドレスジャンプ.Text = "ADDR"
        '
        'Button_リスト8_マーキング戻る1
        '
        Me.Button_リスト8_マーキング戻る1.Enabled = False
        Me.Button_リスト8_マーキング戻る1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_リスト8_マーキング戻る1.Location = New System.Drawing.Point(115, 3)
        Me.Button_リスト8_マーキング戻る1.Name = "Button_リスト8_マーキング戻る1"
        Me.Button_リスト8_マーキング戻る1.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト8_マーキング戻る1.TabIndex = 18
        Me.Button_リスト8_マーキング戻る1.Text = "<<"
        Me.Button_リスト8_マーキング戻る1.UseVisualStyleBackColor = True
        '
        'RadioButton_リスト8_マーキング2
        '
        Me.RadioButton_リスト8_マーキング2.AutoSize = True
        Me.RadioButton_リスト8_マーキング2.Enabled = False
        Me.RadioButton_リスト8_マーキング2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_リスト8_マーキング2.Location = New System.Drawing.Point(6, 28)
        Me.RadioButton_リスト8_マーキング2.Name = "RadioButton_リスト8_マーキング2"
        Me.RadioButton_リスト8_マーキング2.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton_リスト8_マーキング2.TabIndex = 21
        Me.RadioButton_リスト8_マーキング2.Text = "M2"
        Me.RadioButton_リスト8_マーキング2.UseVisualStyleBackColor = True
        '
        'TextBox_リスト8_マーキング2
        '
        Me.TextBox_リスト8_マーキング2.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox_リスト8_マーキング2.Enabled = False
        Me.TextBox_リスト8_マーキング2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_リスト8_マーキング2.Location = New System.Drawing.Point(42, 27)
        Me.TextBox_リスト8_マーキング2.Name = "TextBox_リスト8_マーキング2"
        Me.TextBox_リスト8_マーキング2.ReadOnly = True
        Me.TextBox_リスト8_マーキング2.Size = New System.Drawing.Size(47, 19)
        Me.TextBox_リスト8_マーキング2.TabIndex = 22
        '
        'TabPage_リスト9
        '
        Me.TabPage_リスト9.Controls.Add(Me.Button_リスト9_アドレス消去)
        Me.TabPage_リスト9.Controls.Add(Me.Button_JP_BM9)
        Me.TabPage_リスト9.Controls.Add(Me.Button_TCL_BM9)
        Me.TabPage_リスト9.Controls.Add(Me.Button_CL_BM9)
        Me.TabPage_リスト9.Controls.Add(Me.Button_BM9)
        Me.TabPage_リスト9.Controls.Add(Me.ComboBox_BM9)
        Me.TabPage_リスト9.Controls.Add(Me.TextBox_BM9)
        Me.TabPage_リスト9.Controls.Add(Me.Buttonリスト9_マーキングクリア2)
        Me.TabPage_リスト9.Controls.Add(Me.Buttonリスト9_マーキングクリア1)
        Me.TabPage_リスト9.Controls.Add(Me.Button_リスト9_アドレスジャンプ)
        Me.TabPage_リスト9.Controls.Add(Me.Label_リストからリスト9)
        Me.TabPage_リスト9.Controls.Add(Me.ListView_リスト9_アセンブラ表示)
        Me.TabPage_リスト9.Controls.Add(Me.RadioButton_リスト9_マーキング1)
        Me.TabPage_リスト9.Controls.Add(Me.TextBox_リスト9_マーキング1)
        Me.TabPage_リスト9.Controls.Add(Me.TextBox_リスト9_アドレスジャンプ)
        Me.TabPage_リスト9.Controls.Add(Me.Button_リスト9_マーキング戻る2)
        Me.TabPage_リスト9.Controls.Add(Me.Label_リスト9_アドレスジャンプ)
        Me.TabPage_リスト9.Controls.Add(Me.Button_リスト9_マーキング戻る1)
        Me.TabPage_リスト9.Controls.Add(Me.RadioButton_リスト9_マーキング2)
        Me.TabPage_リスト9.Controls.Add(Me.TextBox_リスト9_マーキング2)
        Me.TabPage_リスト9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_リスト9.Name = "TabPage_リスト9"
        Me.TabPage_リスト9.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_リスト9.Size = New System.Drawing.Size(429, 433)
        Me.TabPage_リスト9.TabIndex = 8
        Me.TabPage_リスト9.Text = "xx-xx"
        Me.TabPage_リスト9.UseVisualStyleBackColor = True
        '
        'Button_リスト9_アドレス消去
        '
        Me.Button_リスト9_アドレス消去.Enabled = False
        Me.Button_リスト9_アドレス消去.Location = New System.Drawing.Point(373, 25)
        Me.Button_リスト9_アドレス消去.Name = "Button_リスト9_アドレス消去"
        Me.Button_リスト9_アドレス消去.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト9_アドレス消去.TabIndex = 51
        Me.Button_リスト9_アドレス消去.Text = "X"
        Me.Button_リスト9_アドレス消去.UseVisualStyleBackColor = True
        '
        'Button_JP_BM9
        '
        Me.Button_JP_BM9.Enabled = False
        Me.Button_JP_BM9.Location = New System.Drawing.Point(248, 25)
        Me.Button_JP_BM9.Name = "Button_JP_BM9"
        Me.Button_JP_BM9.Size = New System.Drawing.Size(25, 23)
        Me.Button_JP_BM9.TabIndex = 50
        Me.Button_JP_BM9.Text = "JP"
        Me.Button_JP_BM9.UseVisualStyleBackColor = True
        '
        'Button_TCL_BM9
        '
        Me.Button_TCL_BM9.Enabled = False
        Me.Button_TCL_BM9.Location = New System.Drawing.Point(223, 3)
        Me.Button_TCL_BM9.Name = "Button_TCL_BM9"
        Me.Button_TCL_BM9.Size = New System.Drawing.Size(25, 23)
        Me.Button_TCL_BM9.TabIndex = 49
        Me.Button_TCL_BM9.Text = "X"
        Me.Button_TCL_BM9.UseVisualStyleBackColor = True
        '
        'Button_CL_BM9
        '
        Me.Button_CL_BM9.Enabled = False
        Me.Button_CL_BM9.Location = New System.Drawing.Point(223, 25)
        Me.Button_CL_BM9.Name = "Button_CL_BM9"
        Me.Button_CL_BM9.Size = New System.Drawing.Size(25, 23)
        Me.Button_CL_BM9.TabIndex = 49
        Me.Button_CL_BM9.Text = "X"
        Me.Button_CL_BM9.UseVisualStyleBackColor = True
        '
        'Button_BM9
        '
        Me.Button_BM9.Enabled = False
        Me.Button_BM9.Location = New System.Drawing.Point(248, 3)
        Me.Button_BM9.Name = "Button_BM9"
        Me.Button_BM9.Size = New System.Drawing.Size(25, 23)
        Me.Button_BM9.TabIndex = 48
        Me.Button_BM9.Text = "BM"
        Me.Button_BM9.UseVisualStyleBackColor = True
        '
        'ComboBox_BM9
        '
        Me.ComboBox_BM9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_BM9.Enabled = False
        Me.ComboBox_BM9.FormattingEnabled = True
        Me.ComboBox_BM9.Location = New System.Drawing.Point(157, 26)
        Me.ComboBox_BM9.Name = "ComboBox_BM9"
        Me.ComboBox_BM9.Size = New System.Drawing.Size(65, 20)
        Me.ComboBox_BM9.TabIndex = 47
        '
        'TextBox_BM9
        '
        Me.TextBox_BM9.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_BM9.Enabled = False
        Me.TextBox_BM9.Location = New System.Drawing.Point(157, 5)
        Me.TextBox_BM9.MaxLength = 7
        Me.TextBox_BM9.Name = "TextBox_BM9"
        Me.TextBox_BM9.Size = New System.Drawing.Size(48, 19)
        Me.TextBox_BM9.TabIndex = 46
        '
        'Buttonリスト9_マーキングクリア2
        '
        Me.Buttonリスト9_マーキングクリア2.Enabled = False
        Me.Buttonリスト9_マーキングクリア2.Location = New System.Drawing.Point(90, 25)
        Me.Buttonリスト9_マーキングクリア2.Name = "Buttonリスト9_マーキングクリア2"
        Me.Buttonリスト9_マーキングクリア2.Size = New System.Drawing.Size(25, 23)
        Me.Buttonリスト9_マーキングクリア2.TabIndex = 45
        Me.Buttonリスト9_マーキングクリア2.Text = "X"
        Me.Buttonリスト9_マーキングクリア2.UseVisualStyleBackColor = True
        '
        'Buttonリスト9_マーキングクリア1
        '
        Me.Buttonリスト9_マーキングクリア1.Enabled = False
        Me.Buttonリスト9_マーキングクリア1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Buttonリスト9_マーキングクリア1.Location = New System.Drawing.Point(90, 3)
        Me.Buttonリスト9_マーキングクリア1.Name = "Buttonリスト9_マーキングクリア1"
        Me.Buttonリスト9_マーキングクリア1.Size = New System.Drawing.Size(25, 23)
        Me.Buttonリスト9_マーキングクリア1.TabIndex = 44
        Me.Buttonリスト9_マーキングクリア1.Text = "X"
        Me.Buttonリスト9_マーキングクリア1.UseVisualStyleBackColor = True
        '
        'Button_リスト9_アドレスジャンプ
        '
        Me.Button_リスト9_アドレスジャンプ.Enabled = False
        Me.Button_リスト9_アドレスジャンプ.Location = New System.Drawing.Point(398, 25)
        Me.Button_リスト9_アドレスジャンプ.Name = "Button_リスト9_アドレスジャンプ"
        Me.Button_リスト9_アドレスジャンプ.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト9_アドレスジャンプ.TabIndex = 43
        Me.Button_リスト9_アドレスジャンプ.Text = "JP"
        Me.Button_リスト9_アドレスジャンプ.UseVisualStyleBackColor = True
        '
        'Label_リストからリスト9
        '
        Me.Label_リストからリスト9.AutoSize = True
        Me.Label_リストからリスト9.Enabled = False
        Me.Label_リストからリスト9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_リストからリスト9.Location = New System.Drawing.Point(286, 8)
        Me.Label_リストからリスト9.Name = "Label_リストからリスト9"
        Me.Label_リストからリスト9.Size = New System.Drawing.Size(137, 12)
        Me.Label_リストからリスト9.TabIndex = 36
        Me.Label_リストからリスト9.Text = "L-(--:----) → --:----"
        '
        'ListView_リスト9_アセンブラ表示
        '
        Me.ListView_リスト9_アセンブラ表示.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_リスト9_アセンブラ表示.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader43, Me.ColumnHeader44, Me.ColumnHeader45, Me.ColumnHeader46, Me.ColumnHeader47})
        Me.ListView_リスト9_アセンブラ表示.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView_リスト9_アセンブラ表示.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListView_リスト9_アセンブラ表示.ForeColor = System.Drawing.Color.Black
        Me.ListView_リスト9_アセンブラ表示.FullRowSelect = True
        Me.ListView_リスト9_アセンブラ表示.HideSelection = False
        Me.ListView_リスト9_アセンブラ表示.Location = New System.Drawing.Point(1, 49)
        Me.ListView_リスト9_アセンブラ表示.MultiSelect = False
        Me.ListView_リスト9_アセンブラ表示.Name = "ListView_リスト9_アセンブラ表示"
        Me.ListView_リスト9_アセンブラ表示.Size = New System.Drawing.Size(425, 384)
        Me.ListView_リスト9_アセンブラ表示.TabIndex = 32
        Me.ListView_リスト9_アセンブラ表示.UseCompatibleStateImageBehavior = False
        Me.ListView_リスト9_アセンブラ表示.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader43
        '
        Me.ColumnHeader43.Text = "Add"
        Me.ColumnHeader43.Width = 55
        '
        'ColumnHeader44
        '
        Me.ColumnHeader44.Text = "OPC+OPR"
        Me.ColumnHeader44.Width = 80
        '
        'ColumnHeader45
        '
        Me.ColumnHeader45.Text = "Mne1"
        Me.ColumnHeader45.Width = 45
        '
        'ColumnHeader46
        '
        Me.ColumnHeader46.Text = "Mne2"
        Me.ColumnHeader46.Width = 72
        '
        'ColumnHeader47
        '
        Me.ColumnHeader47.Text = "Other"
        Me.ColumnHeader47.Width = 150
        '
        'RadioButton_リスト9_マーキング1
        '
        Me.RadioButton_リスト9_マーキング1.AutoSize = True
        Me.RadioButton_リスト9_マーキング1.Checked = True
        Me.RadioButton_リスト9_マーキング1.Enabled = False
        Me.RadioButton_リスト9_マーキング1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_リスト9_マーキング1.Location = New System.Drawing.Point(6, 6)
        Me.RadioButton_リスト9_マーキング1.Name = "RadioButton_リスト9_マーキング1"
        Me.RadioButton_リスト9_マーキング1.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton_リスト9_マーキング1.TabIndex = 31
        Me.RadioButton_リスト9_マーキング1.TabStop = True
        Me.RadioButton_リスト9_マーキング1.Text = "M1"
        Me.RadioButton_リスト9_マーキング1.UseVisualStyleBackColor = True
        '
        'TextBox_リスト9_マーキング1
        '
        Me.TextBox_リスト9_マーキング1.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox_リスト9_マーキング1.Enabled = False
        Me.TextBox_リスト9_マーキング1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_リスト9_マーキング1.Location = New System.Drawing.Point(42, 5)
        Me.TextBox_リスト9_マーキング1.Name = "TextBox_リスト9_マーキング1"
        Me.TextBox_リスト9_マーキング1.ReadOnly = True
        Me.TextBox_リスト9_マーキング1.Size = New System.Drawing.Size(47, 19)
        Me.TextBox_リスト9_マーキング1.TabIndex = 33
        '
        'TextBox_リスト9_アドレスジャンプ
        '
        Me.TextBox_リスト9_アドレスジャンプ.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_リスト9_アドレスジャンプ.Enabled = False
        Me.TextBox_リスト9_アドレスジャンプ.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_リスト9_アドレスジャンプ.Location = New System.Drawing.Point(324, 27)
        Me.TextBox_リスト9_アドレスジャンプ.MaxLength = 7
        Me.TextBox_リスト9_アドレスジャンプ.Name = "TextBox_リスト9_アドレスジャンプ"
        Me.TextBox_リスト9_アドレスジャンプ.Size = New System.Drawing.Size(48, 19)
        Me.TextBox_リスト9_アドレスジャンプ.TabIndex = 42
        '
        'Button_リスト9_マーキング戻る2
        '
        Me.Button_リスト9_マーキング戻る2.Enabled = False
        Me.Button_リスト9_マーキング戻る2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_リスト9_マーキング戻る2.Location = New System.Drawing.Point(115, 25)
        Me.Button_リスト9_マーキング戻る2.Name = "Button_リスト9_マーキング戻る2"
        Me.Button_リスト9_マーキング戻る2.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト9_マーキング戻る2.TabIndex = 39
        Me.Button_リスト9_マーキング戻る2.Text = "<<"
        Me.Button_リスト9_マーキング戻る2.UseVisualStyleBackColor = True
        '
        'Label_リスト9_アドレスジャンプ
        '
        Me.Label_リスト9_アドレスジャンプ.AutoSize = True
        Me.Label_リスト9_アドレスジャンプ.Enabled = False
        Me.Label_リスト9_アドレスジャンプ.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_リスト9_アドレスジャンプ.Location = New System.Drawing.Point(289, 30)
        Me.Label_リスト9_アドレスジャンプ.Name = "Label_リスト9_アドレスジャンプ"
        Me.Label_リスト9_アドレスジャンプ.Size = New System.Drawing.Size(29, 12)
        Me.Label_リスト9_アドレスジャンプ.TabIndex = 41
        Me.Label_リスト9_アドレスジャンプ.Text = "ADDR"
        '
        'Button_リスト9_マーキング戻る1
        '
        Me.Button_リスト9_マーキング戻る1.Enabled = False
        Me.Button_リスト9_マーキング戻る1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_リスト9_マーキング戻る1.Location = New System.Drawing.Point(115, 3)
        Me.Button_リスト9_マーキング戻る1.Name = "Button_リスト9_マーキング戻る1"
        Me.Button_リスト9_マーキング戻る1.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト9_マーキング戻る1.TabIndex = 34
        Me.Button_リスト9_マーキング戻る1.Text = "<<"
        Me.Button_リスト9_マーキング戻る1.UseVisualStyleBackColor = True
        '
        'RadioButton_リスト9_マーキング2
        '
        Me.RadioButton_リスト9_マーキング2.AutoSize = True
        Me.RadioButton_リスト9_マーキング2.Enabled = False
        Me.RadioButton_リスト9_マーキング2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_リスト9_マーキング2.Location = New System.Drawing.Point(6, 28)
        Me.RadioButton_リスト9_マーキング2.Name = "RadioButton_リスト9_マーキング2"
        Me.RadioButton_リスト9_マーキング2.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton_リスト9_マーキング2.TabIndex = 37
        Me.RadioButton_リスト9_マーキング2.Text = "M2"
        Me.RadioButton_リスト9_マーキング2.UseVisualStyleBackColor = True
        '
        'TextBox_リスト9_マーキング2
        '
        Me.TextBox_リスト9_マーキング2.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox_リスト9_マーキング2.Enabled = False
        Me.TextBox_リスト9_マーキング2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_リスト9_マーキング2.Location = New System.Drawing.Point(42, 27)
        Me.TextBox_リスト9_マーキング2.Name = "TextBox_リスト9_マーキング2"
        Me.TextBox_リスト9_マーキング2.ReadOnly = True
        Me.TextBox_リスト9_マーキング2.Size = New System.Drawing.Size(47, 19)
        Me.TextBox_リスト9_マーキング2.TabIndex = 38
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(546, 687)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 12)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "100%"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 687)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(17, 12)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "0%"
        '
        'GroupBox_ROM検索
        '
        Me.GroupBox_ROM検索.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox_ROM検索.Controls.Add(Me.Label34)
        Me.GroupBox_ROM検索.Controls.Add(Me.Label33)
        Me.GroupBox_ROM検索.Controls.Add(Me.Label32)
        Me.GroupBox_ROM検索.Controls.Add(Me.Label31)
        Me.GroupBox_ROM検索.Controls.Add(Me.Label30)
        Me.GroupBox_ROM検索.Controls.Add(Me.Label27)
        Me.GroupBox_ROM検索.Controls.Add(Me.ComboBox_OPCR_4)
        Me.GroupBox_ROM検索.Controls.Add(Me.ComboBox_JSRバンク単位_2)
        Me.GroupBox_ROM検索.Controls.Add(Me.CheckBox_検索毎にクリア)
        Me.GroupBox_ROM検索.Controls.Add(Me.Label_RAND_OPCR_8)
        Me.GroupBox_ROM検索.Controls.Add(Me.ComboBox_io)
        Me.GroupBox_ROM検索.Controls.Add(Me.RadioButton_IOポート)
        Me.GroupBox_ROM検索.Controls.Add(Me.Label_CODE_OPCR_6)
        Me.GroupBox_ROM検索.Controls.Add(Me.CheckBox_バンク_OPCR_2)
        Me.GroupBox_ROM検索.Controls.Add(Me.CheckBox_ALL_OPCR_1)
        Me.GroupBox_ROM検索.Controls.Add(Me.CheckBox_JSRバンク単位_5)
        Me.GroupBox_ROM検索.Controls.Add(Me.ComboBox_OPOR_ROM検索)
        Me.GroupBox_ROM検索.Controls.Add(Me.ComboBox_JSRバンク単位_4)
        Me.GroupBox_ROM検索.Controls.Add(Me.RadioButton_JSRバンク単位)
        Me.GroupBox_ROM検索.Controls.Add(Me.NumericUpDown_コード3行_2行)
        Me.GroupBox_ROM検索.Controls.Add(Me.NumericUpDown_コード3行_1行)
        Me.GroupBox_ROM検索.Controls.Add(Me.TextBox_コード3行_3行)
        Me.GroupBox_ROM検索.Controls.Add(Me.TextBox_コード3行_2行)
        Me.GroupBox_ROM検索.Controls.Add(Me.TextBox_コード3行_1行)
        Me.GroupBox_ROM検索.Controls.Add(Me.RadioButton_コード3行)
        Me.GroupBox_ROM検索.Controls.Add(Me.TextBox_RAND_OPCR_9)
        Me.GroupBox_ROM検索.Controls.Add(Me.RadioButton_コードランド)
        Me.GroupBox_ROM検索.Controls.Add(Me.ListView_ROMアドレス検索)
        Me.GroupBox_ROM検索.Controls.Add(Me.Button_ROM検索_クリア)
        Me.GroupBox_ROM検索.Controls.Add(Me.Button_ROM検索)
        Me.GroupBox_ROM検索.Enabled = False
        Me.GroupBox_ROM検索.Location = New System.Drawing.Point(459, 27)
        Me.GroupBox_ROM検索.Name = "GroupBox_ROM検索"
        Me.GroupBox_ROM検索.Size = New System.Drawing.Size(170, 627)
        Me.GroupBox_ROM検索.TabIndex = 3
        Me.GroupBox_ROM検索.TabStop = False
        Me.GroupBox_ROM検索.Text = "アドレス検索 (メモリマップ)"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(3, 280)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(161, 12)
        Me.Label34.TabIndex = 39
        Me.Label34.Text = "--------------------------"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(5, 190)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(161, 12)
        Me.Label33.TabIndex = 39
        Me.Label33.Text = "--------------------------"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(5, 110)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(161, 12)
        Me.Label32.TabIndex = 39
        Me.Label32.Text = "--------------------------"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(5, 54)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(161, 12)
        Me.Label31.TabIndex = 39
        Me.Label31.Text = "--------------------------"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label30.Location = New System.Drawing.Point(60, 172)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(29, 11)
        Me.Label30.TabIndex = 38
        Me.Label30.Text = "CODE"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.Location = New System.Drawing.Point(60, 149)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(29, 11)
        Me.Label27.TabIndex = 38
        Me.Label27.Text = "BANK"
        '
        'ComboBox_OPCR_4
        '
        Me.ComboBox_OPCR_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_OPCR_4.Enabled = False
        Me.ComboBox_OPCR_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox_OPCR_4.FormattingEnabled = True
        Me.ComboBox_OPCR_4.Location = New System.Drawing.Point(89, 224)
        Me.ComboBox_OPCR_4.MaxDropDownItems = 50
    End Sub

End Class
