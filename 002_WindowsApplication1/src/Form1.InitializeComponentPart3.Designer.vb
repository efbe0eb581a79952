Partial Class Form1
    Inherits System.Windows.Forms.Form

    '注意: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'ToolStripMenuItem_BM
        '
        Me.ToolStripMenuItem_BM.Name = "ToolStripMenuItem_BM"
        Me.ToolStripMenuItem_BM.Size = New System.Drawing.Size(245, 22)
        Me.ToolStripMenuItem_BM.Text = "アドレス ブックマーク"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(242, 6)
        '
        'ToolStripMenuItem_行挿入
        '
        Me.ToolStripMenuItem_行挿入.Name = "ToolStripMenuItem_行挿入"
        Me.ToolStripMenuItem_行挿入.Size = New System.Drawing.Size(245, 22)
        Me.ToolStripMenuItem_行挿入.Text = "挿入/編集"
        '
        '行削除ToolStripMenuItem
        '
        Me.行削除ToolStripMenuItem.Name = "行削除ToolStripMenuItem"
        Me.行削除ToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.行削除ToolStripMenuItem.Text = "削除"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(242, 6)
        '
        '選択行コピーToolStripMenuItem
        '
        Me.選択行コピーToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.行ToolStripMenuItem, Me.行数指定ToolStripMenuItem})
        Me.選択行コピーToolStripMenuItem.Name = "選択行コピーToolStripMenuItem"
        Me.選択行コピーToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.選択行コピーToolStripMenuItem.Text = "選択行 コピー(クリップボード)"
        '
        '行ToolStripMenuItem
        '
        Me.行ToolStripMenuItem.BackColor = System.Drawing.SystemColors.Window
        Me.行ToolStripMenuItem.Name = "行ToolStripMenuItem"
        Me.行ToolStripMenuItem.ShowShortcutKeys = False
        Me.行ToolStripMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.行ToolStripMenuItem.Text = "1行"
        '
        '行数指定ToolStripMenuItem
        '
        Me.行数指定ToolStripMenuItem.BackColor = System.Drawing.SystemColors.Window
        Me.行数指定ToolStripMenuItem.Name = "行数指定ToolStripMenuItem"
        Me.行数指定ToolStripMenuItem.ShowShortcutKeys = False
        Me.行数指定ToolStripMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.行数指定ToolStripMenuItem.Text = "行数指定"
        '
        '選択リストコピーToolStripMenuItem
        '
        Me.選択リストコピーToolStripMenuItem.Name = "選択リストコピーToolStripMenuItem"
        Me.選択リストコピーToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.選択リストコピーToolStripMenuItem.Text = "選択リスト コピー(クリップボード)"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(242, 6)
        '
        'ニーモニック詳細ToolStripMenuItem
        '
        Me.ニーモニック詳細ToolStripMenuItem.Name = "ニーモニック詳細ToolStripMenuItem"
        Me.ニーモニック詳細ToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.ニーモニック詳細ToolStripMenuItem.Text = "ニーモニック詳細"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(242, 6)
        '
        'ToolStripMenuItem_チェック青
        '
        Me.ToolStripMenuItem_チェック青.Name = "ToolStripMenuItem_チェック青"
        Me.ToolStripMenuItem_チェック青.Size = New System.Drawing.Size(245, 22)
        Me.ToolStripMenuItem_チェック青.Text = "カラーチェック 青"
        '
        'ToolStripMenuItem_チェック赤
        '
        Me.ToolStripMenuItem_チェック赤.Name = "ToolStripMenuItem_チェック赤"
        Me.ToolStripMenuItem_チェック赤.Size = New System.Drawing.Size(245, 22)
        Me.ToolStripMenuItem_チェック赤.Text = "カラーチェック 赤"
        '
        'ToolStripMenuItem1_チェック黄
        '
        Me.ToolStripMenuItem1_チェック黄.Name = "ToolStripMenuItem1_チェック黄"
        Me.ToolStripMenuItem1_チェック黄.Size = New System.Drawing.Size(245, 22)
        Me.ToolStripMenuItem1_チェック黄.Text = "カラーチェック 黄"
        '
        'ToolStripMenuItem_チェック外す
        '
        Me.ToolStripMenuItem_チェック外す.Name = "ToolStripMenuItem_チェック外す"
        Me.ToolStripMenuItem_チェック外す.Size = New System.Drawing.Size(245, 22)
        Me.ToolStripMenuItem_チェック外す.Text = "カラーチェック外す"
        '
        'Label_リスト4_アドレスジャンプ
        '
        Me.Label_リスト4_アドレスジャンプ.AutoSize = True
        Me.Label_リスト4_アドレスジャンプ.Enabled = False
        Me.Label_リスト4_アドレスジャンプ.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_リスト4_アドレスジャンプ.Location = New System.Drawing.Point(289, 30)
        Me.Label_リスト4_アドレスジャンプ.Name = "Label_リスト4_アドレスジャンプ"
        Me.Label_リスト4_アドレスジャンプ.Size = New System.Drawing.Size(29, 12)
        Me.Label_リスト4_アドレスジャンプ.TabIndex = 0
        Me.Label_リスト4_アドレスジャンプ.Text = "ADDR"
        '
        'Button_リスト4_マーキング戻る1
        '
        Me.Button_リスト4_マーキング戻る1.Enabled = False
        Me.Button_リスト4_マーキング戻る1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_リスト4_マーキング戻る1.Location = New System.Drawing.Point(115, 3)
        Me.Button_リスト4_マーキング戻る1.Name = "Button_リスト4_マーキング戻る1"
        Me.Button_リスト4_マーキング戻る1.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト4_マーキング戻る1.TabIndex = 3
        Me.Button_リスト4_マーキング戻る1.Text = "<<"
        Me.Button_リスト4_マーキング戻る1.UseVisualStyleBackColor = True
        '
        'RadioButton_リスト3_マーキング1
        '
        Me.RadioButton_リスト3_マーキング1.AutoSize = True
        Me.RadioButton_リスト3_マーキング1.Checked = True
        Me.RadioButton_リスト3_マーキング1.Enabled = False
        Me.RadioButton_リスト3_マーキング1.Location = New System.Drawing.Point(6, 6)
        Me.RadioButton_リスト3_マーキング1.Name = "RadioButton_リスト3_マーキング1"
        Me.RadioButton_リスト3_マーキング1.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton_リスト3_マーキング1.TabIndex = 1
        Me.RadioButton_リスト3_マーキング1.TabStop = True
        Me.RadioButton_リスト3_マーキング1.Text = "M1"
        Me.RadioButton_リスト3_マーキング1.UseVisualStyleBackColor = True
        '
        'TextBox_リスト3_マーキング1
        '
        Me.TextBox_リスト3_マーキング1.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox_リスト3_マーキング1.Enabled = False
        Me.TextBox_リスト3_マーキング1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_リスト3_マーキング1.Location = New System.Drawing.Point(42, 5)
        Me.TextBox_リスト3_マーキング1.Name = "TextBox_リスト3_マーキング1"
        Me.TextBox_リスト3_マーキング1.ReadOnly = True
        Me.TextBox_リスト3_マーキング1.Size = New System.Drawing.Size(47, 19)
        Me.TextBox_リスト3_マーキング1.TabIndex = 2
        '
        'TextBox_リスト3_アドレスジャンプ
        '
        Me.TextBox_リスト3_アドレスジャンプ.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_リスト3_アドレスジャンプ.Enabled = False
        Me.TextBox_リスト3_アドレスジャンプ.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_リスト3_アドレスジャンプ.Location = New System.Drawing.Point(324, 27)
        Me.TextBox_リスト3_アドレスジャンプ.MaxLength = 7
        Me.TextBox_リスト3_アドレスジャンプ.Name = "TextBox_リスト3_アドレスジャンプ"
        Me.TextBox_リスト3_アドレスジャンプ.Size = New System.Drawing.Size(48, 19)
        Me.TextBox_リスト3_アドレスジャンプ.TabIndex = 7
        '
        'Button_リスト3_マーキング戻る2
        '
        Me.Button_リスト3_マーキング戻る2.Enabled = False
        Me.Button_リスト3_マーキング戻る2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_リスト3_マーキング戻る2.Location = New System.Drawing.Point(115, 25)
        Me.Button_リスト3_マーキング戻る2.Name = "Button_リスト3_マーキング戻る2"
        Me.Button_リスト3_マーキング戻る2.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト3_マーキング戻る2.TabIndex = 55
        Me.Button_リスト3_マーキング戻る2.Text = "<<"
        Me.Button_リスト3_マーキング戻る2.UseVisualStyleBackColor = True
        '
        'ComboBox_io
        '
        Me.ComboBox_io.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_io.Enabled = False
        Me.ComboBox_io.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox_io.FormattingEnabled = True
        Me.ComboBox_io.Location = New System.Drawing.Point(5, 32)
        Me.ComboBox_io.MaxDropDownItems = 55
        Me.ComboBox_io.Name = "ComboBox_io"
        Me.ComboBox_io.Size = New System.Drawing.Size(159, 20)
        Me.ComboBox_io.TabIndex = 1
        '
        'Label_リスト3_アドレスジャンプ
        '
        Me.Label_リスト3_アドレスジャンプ.AutoSize = True
        Me.Label_リスト3_アドレスジャンプ.Enabled = False
        Me.Label_リスト3_アドレスジャンプ.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_リスト3_アドレスジャンプ.Location = New System.Drawing.Point(289, 30)
        Me.Label_リスト3_アドレスジャンプ.Name = "Label_リスト3_アドレスジャンプ"
        Me.Label_リスト3_アドレスジャンプ.Size = New System.Drawing.Size(29, 12)
        Me.Label_リスト3_アドレスジャンプ.TabIndex = 0
        Me.Label_リスト3_アドレスジャンプ.Text = "ADDR"
        '
        'Button_リスト3_マーキング戻る1
        '
        Me.Button_リスト3_マーキング戻る1.Enabled = False
        Me.Button_リスト3_マーキング戻る1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_リスト3_マーキング戻る1.Location = New System.Drawing.Point(115, 3)
        Me.Button_リスト3_マーキング戻る1.Name = "Button_リスト3_マーキング戻る1"
        Me.Button_リスト3_マーキング戻る1.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト3_マーキング戻る1.TabIndex = 3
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
        Me.RadioButton_リスト3_マーキング2.TabIndex = 4
        Me.RadioButton_リスト3_マーキング2.Text = "M2"
        Me.RadioButton_リスト3_マーキング2.UseVisualStyleBackColor = True
        '
        'RadioButton_IOポート
        '
        Me.RadioButton_IOポート.AutoSize = True
        Me.RadioButton_IOポート.Checked = True
        Me.RadioButton_IOポート.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_IOポート.ForeColor = System.Drawing.Color.Blue
        Me.RadioButton_IOポート.Location = New System.Drawing.Point(5, 15)
        Me.RadioButton_IOポート.Name = "RadioButton_IOポート"
        Me.RadioButton_IOポート.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton_IOポート.TabIndex = 0
        Me.RadioButton_IOポート.TabStop = True
        Me.RadioButton_IOポート.Text = "I/Oレジスタ"
        Me.RadioButton_IOポート.UseVisualStyleBackColor = True
        '
        'Label_CODE_OPCR_6
        '
        Me.Label_CODE_OPCR_6.AutoSize = True
        Me.Label_CODE_OPCR_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_CODE_OPCR_6.Location = New System.Drawing.Point(8, 246)
        Me.Label_CODE_OPCR_6.Name = "Label_CODE_OPCR_6"
        Me.Label_CODE_OPCR_6.Size = New System.Drawing.Size(29, 11)
        Me.Label_CODE_OPCR_6.TabIndex = 25
        Me.Label_CODE_OPCR_6.Text = "CODE"
        '
        'NumericUpDown_コード3行_2行
        '
        Me.NumericUpDown_コード3行_2行.BackColor = System.Drawing.SystemColors.Window
        Me.NumericUpDown_コード3行_2行.Enabled = False
        Me.NumericUpDown_コード3行_2行.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown_コード3行_2行.Location = New System.Drawing.Point(82, 90)
        Me.NumericUpDown_コード3行_2行.Name = "NumericUpDown_コード3行_2行"
        Me.NumericUpDown_コード3行_2行.ReadOnly = True
        Me.NumericUpDown_コード3行_2行.Size = New System.Drawing.Size(28, 18)
        Me.NumericUpDown_コード3行_2行.TabIndex = 11
        '
        'NumericUpDown_コード3行_1行
        '
        Me.NumericUpDown_コード3行_1行.BackColor = System.Drawing.SystemColors.Window
        Me.NumericUpDown_コード3行_1行.Enabled = False
        Me.NumericUpDown_コード3行_1行.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown_コード3行_1行.Location = New System.Drawing.Point(29, 90)
        Me.NumericUpDown_コード3行_1行.Name = "NumericUpDown_コード3行_1行"
        Me.NumericUpDown_コード3行_1行.ReadOnly = True
        Me.NumericUpDown_コード3行_1行.Size = New System.Drawing.Size(28, 18)
        Me.NumericUpDown_コード3行_1行.TabIndex = 9
        '
        'TextBox_コード3行_3行
        '
        Me.TextBox_コード3行_3行.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_コード3行_3行.Enabled = False
        Me.TextBox_コード3行_3行.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_コード3行_3行.Location = New System.Drawing.Point(116, 90)
        Me.TextBox_コード3行_3行.MaxLength = 2
        Me.TextBox_コード3行_3行.Name = "TextBox_コード3行_3行"
        Me.TextBox_コード3行_3行.Size = New System.Drawing.Size(20, 18)
        Me.TextBox_コード3行_3行.TabIndex = 12
        '
        'TextBox_コード3行_2行
        '
        Me.TextBox_コード3行_2行.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_コード3行_2行.Enabled = False
        Me.TextBox_コード3行_2行.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_コード3行_2行.Location = New System.Drawing.Point(63, 90)
        Me.TextBox_コード3行_2行.MaxLength = 2
        Me.TextBox_コード3行_2行.Name = "TextBox_コード3行_2行"
        Me.TextBox_コード3行_2行.Size = New System.Drawing.Size(20, 18)
        Me.TextBox_コード3行_2行.TabIndex = 10
        '
        'TextBox_コード3行_1行
        '
        Me.TextBox_コード3行_1行.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_コード3行_1行.Enabled = False
        Me.TextBox_コード3行_1行.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_コード3行_1行.Location = New System.Drawing.Point(10, 90)
        Me.TextBox_コード3行_1行.MaxLength = 2
        Me.TextBox_コード3行_1行.Name = "TextBox_コード3行_1行"
        Me.TextBox_コード3行_1行.Size = New System.Drawing.Size(20, 18)
        Me.TextBox_コード3行_1行.TabIndex = 8
        '
        'RadioButton_コード3行
        '
        Me.RadioButton_コード3行.AutoSize = True
        Me.RadioButton_コード3行.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_コード3行.ForeColor = System.Drawing.Color.Blue
        Me.RadioButton_コード3行.Location = New System.Drawing.Point(5, 68)
        Me.RadioButton_コード3行.Name = "RadioButton_コード3行"
        Me.RadioButton_コード3行.Size = New System.Drawing.Size(91, 16)
        Me.RadioButton_コード3行.TabIndex = 7
        Me.RadioButton_コード3行.Text = "オペコード 3行"
        Me.RadioButton_コード3行.UseVisualStyleBackColor = True
        '
        'TextBox_RAND_OPCR_9
        '
        Me.TextBox_RAND_OPCR_9.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_RAND_OPCR_9.Enabled = False
        Me.TextBox_RAND_OPCR_9.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_RAND_OPCR_9.Location = New System.Drawing.Point(89, 258)
        Me.TextBox_RAND_OPCR_9.MaxLength = 6
        Me.TextBox_RAND_OPCR_9.Name = "TextBox_RAND_OPCR_9"
        Me.TextBox_RAND_OPCR_9.Size = New System.Drawing.Size(75, 18)
        Me.TextBox_RAND_OPCR_9.TabIndex = 28
        '
        'RadioButton_コードランド
        '
        Me.RadioButton_コードランド.AutoSize = True
        Me.RadioButton_コードランド.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_コードランド.ForeColor = System.Drawing.Color.Blue
        Me.RadioButton_コードランド.Location = New System.Drawing.Point(5, 205)
        Me.RadioButton_コードランド.Name = "RadioButton_コードランド"
        Me.RadioButton_コードランド.Size = New System.Drawing.Size(120, 16)
        Me.RadioButton_コードランド.TabIndex = 19
        Me.RadioButton_コードランド.Text = "オペコード・オペランド"
        Me.RadioButton_コードランド.UseVisualStyleBackColor = True
        '
        'ListView_ROMアドレス検索
        '
        Me.ListView_ROMアドレス検索.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ListView_ROMアドレス検索.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader21, Me.ColumnHeader22})
        Me.ListView_ROMアドレス検索.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListView_ROMアドレス検索.FullRowSelect = True
        Me.ListView_ROMアドレス検索.HideSelection = False
        Me.ListView_ROMアドレス検索.Location = New System.Drawing.Point(3, 345)
        Me.ListView_ROMアドレス検索.MultiSelect = False
        Me.ListView_ROMアドレス検索.Name = "ListView_ROMアドレス検索"
        Me.ListView_ROMアドレス検索.Size = New System.Drawing.Size(165, 275)
        Me.ListView_ROMアドレス検索.TabIndex = 35
        Me.ListView_ROMアドレス検索.UseCompatibleStateImageBehavior = False
        Me.ListView_ROMアドレス検索.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "Add"
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "備考"
        Me.ColumnHeader22.Width = 80
        '
        'Button_ROM検索_クリア
        '
        Me.Button_ROM検索_クリア.Location = New System.Drawing.Point(5, 295)
        Me.Button_ROM検索_クリア.Name = "Button_ROM検索_クリア"
        Me.Button_ROM検索_クリア.Size = New System.Drawing.Size(50, 23)
        Me.Button_ROM検索_クリア.TabIndex = 32
        Me.Button_ROM検索_クリア.Text = "クリア↓"
        Me.Button_ROM検索_クリア.UseVisualStyleBackColor = True
        '
        'Button_ROM検索
        '
        Me.Button_ROM検索.Location = New System.Drawing.Point(61, 295)
        Me.Button_ROM検索.Name = "Button_ROM検索"
        Me.Button_ROM検索.Size = New System.Drawing.Size(103, 23)
        Me.Button_ROM検索.TabIndex = 33
        Me.Button_ROM検索.Text = "検索"
        Me.Button_ROM検索.UseVisualStyleBackColor = True
        '
        'CheckBox_バンク_OPCR_2
        '
        Me.CheckBox_バンク_OPCR_2.AutoSize = True
        Me.CheckBox_バンク_OPCR_2.Enabled = False
        Me.CheckBox_バンク_OPCR_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CheckBox_バンク_OPCR_2.Location = New System.Drawing.Point(45, 227)
        Me.CheckBox_バンク_OPCR_2.Name = "CheckBox_バンク_OPCR_2"
        Me.CheckBox_バンク_OPCR_2.Size = New System.Drawing.Size(48, 15)
        Me.CheckBox_バンク_OPCR_2.TabIndex = 21
        Me.CheckBox_バンク_OPCR_2.Text = "BANK"
        Me.CheckBox_バンク_OPCR_2.UseVisualStyleBackColor = True
        '
        'CheckBox_ALL_OPCR_1
        '
        Me.CheckBox_ALL_OPCR_1.AutoSize = True
        Me.CheckBox_ALL_OPCR_1.Checked = True
        Me.CheckBox_ALL_OPCR_1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_ALL_OPCR_1.Enabled = False
        Me.CheckBox_ALL_OPCR_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CheckBox_ALL_OPCR_1.Location = New System.Drawing.Point(5, 227)
        Me.CheckBox_ALL_OPCR_1.Name = "CheckBox_ALL_OPCR_1"
        Me.CheckBox_ALL_OPCR_1.Size = New System.Drawing.Size(42, 15)
        Me.CheckBox_ALL_OPCR_1.TabIndex = 20
        Me.CheckBox_ALL_OPCR_1.Text = "ALL"
        Me.CheckBox_ALL_OPCR_1.UseVisualStyleBackColor = True
        '
        'CheckBox_JSRバンク単位_5
        '
        Me.CheckBox_JSRバンク単位_5.AutoSize = True
        Me.CheckBox_JSRバンク単位_5.Checked = True
        Me.CheckBox_JSRバンク単位_5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_JSRバンク単位_5.Enabled = False
        Me.CheckBox_JSRバンク単位_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CheckBox_JSRバンク単位_5.Location = New System.Drawing.Point(10, 153)
        Me.CheckBox_JSRバンク単位_5.Name = "CheckBox_JSRバンク単位_5"
        Me.CheckBox_JSRバンク単位_5.Size = New System.Drawing.Size(48, 26)
        Me.CheckBox_JSRバンク単位_5.TabIndex = 17
        Me.CheckBox_JSRバンク単位_5.Text = "重複" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "削除"
        Me.CheckBox_JSRバンク単位_5.UseVisualStyleBackColor = True
        '
        'ComboBox_JSRバンク単位_4
        '
        Me.ComboBox_JSRバンク単位_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_JSRバンク単位_4.Enabled = False
        Me.ComboBox_JSRバンク単位_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox_JSRバンク単位_4.FormattingEnabled = True
        Me.ComboBox_JSRバンク単位_4.Location = New System.Drawing.Point(89, 167)
        Me.ComboBox_JSRバンク単位_4.MaxDropDownItems = 50
        Me.ComboBox_JSRバンク単位_4.Name = "ComboBox_JSRバンク単位_4"
        Me.ComboBox_JSRバンク単位_4.Size = New System.Drawing.Size(75, 20)
        Me.ComboBox_JSRバンク単位_4.TabIndex = 18
        '
        'RadioButton_リスト4_マーキング1
        '
        Me.RadioButton_リスト4_マーキング1.AutoSize = True
        Me.RadioButton_リスト4_マーキング1.Checked = True
        Me.RadioButton_リスト4_マーキング1.Enabled = False
        Me.RadioButton_リスト4_マーキング1.Location = New System.Drawing.Point(6, 6)
        Me.RadioButton_リスト4_マーキング1.Name = "RadioButton_リスト4_マーキング1"
        Me.RadioButton_リスト4_マーキング1.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton_リスト4_マーキング1.TabIndex = 1
        Me.RadioButton_リスト4_マーキング1.TabStop = True
        Me.RadioButton_リスト4_マーキング1.Text = "M1"
        Me.RadioButton_リスト4_マーキング1.UseVisualStyleBackColor = True
        '
        'RadioButton_JSRバンク単位
        '
        Me.RadioButton_JSRバンク単位.AutoSize = True
        Me.RadioButton_JSRバンク単位.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_JSRバンク単位.ForeColor = System.Drawing.Color.Blue
        Me.RadioButton_JSRバンク単位.Location = New System.Drawing.Point(5, 124)
        Me.RadioButton_JSRバンク単位.Name = "RadioButton_JSRバンク単位"
        Me.RadioButton_JSRバンク単位.Size = New System.Drawing.Size(124, 16)
        Me.RadioButton_JSRバンク単位.TabIndex = 13
        Me.RadioButton_JSRバンク単位.Text = "オペコード バンク単位"
        Me.RadioButton_JSRバンク単位.UseVisualStyleBackColor = True
        '
        'TabPage_リスト1
        '
        Me.TabPage_リスト1.BackColor = System.Drawing.Color.Transparent
        Me.TabPage_リスト1.Controls.Add(Me.Button_リスト1_アドレス消去)
        Me.TabPage_リスト1.Controls.Add(Me.Button_JP_BM1)
        Me.TabPage_リスト1.Controls.Add(Me.Button_TCL_BM1)
        Me.TabPage_リスト1.Controls.Add(Me.Button_CL_BM1)
        Me.TabPage_リスト1.Controls.Add(Me.Button_BM1)
        Me.TabPage_リスト1.Controls.Add(Me.ComboBox_BM1)
        Me.TabPage_リスト1.Controls.Add(Me.TextBox_BM1)
        Me.TabPage_リスト1.Controls.Add(Me.Buttonリスト1_マーキングクリア2)
        Me.TabPage_リスト1.Controls.Add(Me.Buttonリスト1_マーキングクリア1)
        Me.TabPage_リスト1.Controls.Add(Me.Button_リスト1_アドレスジャンプ)
        Me.TabPage_リスト1.Controls.Add(Me.Label_リストからリスト1)
        Me.TabPage_リスト1.Controls.Add(Me.ListView_リスト1_アセンブラ表示)
        Me.TabPage_リスト1.Controls.Add(Me.RadioButton_リスト1_マーキング1)
        Me.TabPage_リスト1.Controls.Add(Me.TextBox_リスト1_マーキング1)
        Me.TabPage_リスト1.Controls.Add(Me.TextBox_リスト1_アドレスジャンプ)
        Me.TabPage_リスト1.Controls.Add(Me.Button_リスト1_マーキング戻る2)
        Me.TabPage_リスト1.Controls.Add(Me.Label_リスト1_アドレスジャンプ)
        Me.TabPage_リスト1.Controls.Add(Me.Button_リスト1_マーキング戻る1)
        Me.TabPage_リスト1.Controls.Add(Me.RadioButton_リスト1_マーキング2)
        Me.TabPage_リスト1.Controls.Add(Me.TextBox_リスト1_マーキング2)
        Me.TabPage_リスト1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_リスト1.Name = "TabPage_リスト1"
        Me.TabPage_リスト1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_リスト1.Size = New System.Drawing.Size(429, 433)
        Me.TabPage_リスト1.TabIndex = 0
        Me.TabPage_リスト1.Text = "xx-xx"
        Me.TabPage_リスト1.UseVisualStyleBackColor = True
        '
        'Button_リスト1_アドレス消去
        '
        Me.Button_リスト1_アドレス消去.Enabled = False
        Me.Button_リスト1_アドレス消去.Location = New System.Drawing.Point(373, 25)
        Me.Button_リスト1_アドレス消去.Name = "Button_リスト1_アドレス消去"
        Me.Button_リスト1_アドレス消去.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト1_アドレス消去.TabIndex = 24
        Me.Button_リスト1_アドレス消去.Text = "X"
        Me.Button_リスト1_アドレス消去.UseVisualStyleBackColor = True
        '
        'Button_JP_BM1
        '
        Me.Button_JP_BM1.Enabled = False
        Me.Button_JP_BM1.Location = New System.Drawing.Point(248, 25)
        Me.Button_JP_BM1.Name = "Button_JP_BM1"
        Me.Button_JP_BM1.Size = New System.Drawing.Size(25, 23)
        Me.Button_JP_BM1.TabIndex = 23
        Me.Button_JP_BM1.Text = "JP"
        Me.Button_JP_BM1.UseVisualStyleBackColor = True
        '
        'Button_TCL_BM1
        '
        Me.Button_TCL_BM1.Enabled = False
        Me.Button_TCL_BM1.Location = New System.Drawing.Point(223, 3)
        Me.Button_TCL_BM1.Name = "Button_TCL_BM1"
        Me.Button_TCL_BM1.Size = New System.Drawing.Size(25, 23)
        Me.Button_TCL_BM1.TabIndex = 22
        Me.Button_TCL_BM1.Text = "X"
        Me.Button_TCL_BM1.UseVisualStyleBackColor = True
        '
        'Button_CL_BM1
        '
        Me.Button_CL_BM1.Enabled = False
        Me.Button_CL_BM1.Location = New System.Drawing.Point(223, 25)
        Me.Button_CL_BM1.Name = "Button_CL_BM1"
        Me.Button_CL_BM1.Size = New System.Drawing.Size(25, 23)
        Me.Button_CL_BM1.TabIndex = 22
        Me.Button_CL_BM1.Text = "X"
        Me.Button_CL_BM1.UseVisualStyleBackColor = True
        '
        'Button_BM1
        '
        Me.Button_BM1.Enabled = False
        Me.Button_BM1.Location = New System.Drawing.Point(248, 3)
        Me.Button_BM1.Name = "Button_BM1"
        Me.Button_BM1.Size = New System.Drawing.Size(25, 23)
        Me.Button_BM1.TabIndex = 21
        Me.Button_BM1.Text = "BM"
        Me.Button_BM1.UseVisualStyleBackColor = True
        '
        'ComboBox_BM1
        '
        Me.ComboBox_BM1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_BM1.Enabled = False
        Me.ComboBox_BM1.FormattingEnabled = True
        Me.ComboBox_BM1.Location = New System.Drawing.Point(157, 26)
        Me.ComboBox_BM1.Name = "ComboBox_BM1"
        Me.ComboBox_BM1.Size = New System.Drawing.Size(65, 20)
        Me.ComboBox_BM1.TabIndex = 20
        '
        'TextBox_BM1
        '
        Me.TextBox_BM1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_BM1.Enabled = False
        Me.TextBox_BM1.Location = New System.Drawing.Point(157, 5)
        Me.TextBox_BM1.MaxLength = 7
        Me.TextBox_BM1.Name = "TextBox_BM1"
        Me.TextBox_BM1.Size = New System.Drawing.Size(48, 19)
        Me.TextBox_BM1.TabIndex = 19
        '
        'Buttonリスト1_マーキングクリア2
        '
        Me.Buttonリスト1_マーキングクリア2.Enabled = False
        Me.Buttonリスト1_マーキングクリア2.Location = New System.Drawing.Point(90, 25)
        Me.Buttonリスト1_マーキングクリア2.Name = "Buttonリスト1_マーキングクリア2"
        Me.Buttonリスト1_マーキングクリア2.Size = New System.Drawing.Size(25, 23)
        Me.Buttonリスト1_マーキングクリア2.TabIndex = 13
        Me.Buttonリスト1_マーキングクリア2.Text = "X"
        Me.Buttonリスト1_マーキングクリア2.UseVisualStyleBackColor = True
        '
        'Buttonリスト1_マーキングクリア1
        '
        Me.Buttonリスト1_マーキングクリア1.Enabled = False
        Me.Buttonリスト1_マーキングクリア1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Buttonリスト1_マーキングクリア1.Location = New System.Drawing.Point(90, 3)
        Me.Buttonリスト1_マーキングクリア1.Name = "Buttonリスト1_マーキングクリア1"
        Me.Buttonリスト1_マーキングクリア1.Size = New System.Drawing.Size(25, 23)
        Me.Buttonリスト1_マーキングクリア1.TabIndex = 12
        Me.Buttonリスト1_マーキングクリア1.Text = "X"
        Me.Buttonリスト1_マーキングクリア1.UseVisualStyleBackColor = True
        '
        'Button_リスト1_アドレスジャンプ
        '
        Me.Button_リスト1_アドレスジャンプ.Enabled = False
        Me.Button_リスト1_アドレスジャンプ.Location = New System.Drawing.Point(398, 25)
        Me.Button_リスト1_アドレスジャンプ.Name = "Button_リスト1_アドレスジャンプ"
        Me.Button_リスト1_アドレスジャンプ.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト1_アドレスジャンプ.TabIndex = 11
        Me.Button_リスト1_アドレスジャンプ.Text = "JP"
        Me.Button_リスト1_アドレスジャンプ.UseVisualStyleBackColor = True
        '
        'Label_リストからリスト1
        '
        Me.Label_リストからリスト1.AutoSize = True
        Me.Label_リストからリスト1.Enabled = False
        Me.Label_リストからリスト1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_リストからリスト1.Location = New System.Drawing.Point(286, 8)
        Me.Label_リストからリスト1.Name = "Label_リストからリスト1"
        Me.Label_リストからリスト1.Size = New System.Drawing.Size(137, 12)
        Me.Label_リストからリスト1.TabIndex = 4
        Me.Label_リストからリスト1.Text = "L-(--:----) → --:----"
        '
        'ListView_リスト1_アセンブラ表示
        '
        Me.ListView_リスト1_アセンブラ表示.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_リスト1_アセンブラ表示.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.ListView_リスト1_アセンブラ表示.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView_リスト1_アセンブラ表示.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListView_リスト1_アセンブラ表示.ForeColor = System.Drawing.Color.Black
        Me.ListView_リスト1_アセンブラ表示.FullRowSelect = True
        Me.ListView_リスト1_アセンブラ表示.HideSelection = False
        Me.ListView_リスト1_アセンブラ表示.Location = New System.Drawing.Point(1, 49)
        Me.ListView_リスト1_アセンブラ表示.MultiSelect = False
        Me.ListView_リスト1_アセンブラ表示.Name = "ListView_リスト1_アセンブラ表示"
        Me.ListView_リスト1_アセンブラ表示.Size = New System.Drawing.Size(425, 384)
        Me.ListView_リスト1_アセンブラ表示.TabIndex = 0
        Me.ListView_リスト1_アセンブラ表示.UseCompatibleStateImageBehavior = False
        Me.ListView_リスト1_アセンブラ表示.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Add"
        Me.ColumnHeader1.Width = 55
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "OPC+OPR"
        Me.ColumnHeader2.Width = 80
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Mne1"
        Me.ColumnHeader3.Width = 45
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Mne2"
        Me.ColumnHeader4.Width = 72
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Other"
        Me.ColumnHeader5.Width = 150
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
        Me.RadioButton_リスト1_マーキング1.TabIndex = 0
        Me.RadioButton_リスト1_マーキング1.TabStop = True
        Me.RadioButton_リスト1_マーキング1.Text = "M1"
        Me.RadioButton_リスト1_マーキング1.UseVisualStyleBackColor = True
        '
        'TextBox_リスト1_マーキング1
        '
        Me.TextBox_リスト1_マーキング1.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox_リスト1_マーキング1.Enabled = False
        Me.TextBox_リスト1_マーキング1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_リスト1_マーキング1.Location = New System.Drawing.Point(42, 5)
        Me.TextBox_リスト1_マーキング1.Name = "TextBox_リスト1_マーキング1"
        Me.TextBox_リスト1_マーキング1.ReadOnly = True
        Me.TextBox_リスト1_マーキング1.Size = New System.Drawing.Size(47, 19)
        Me.TextBox_リスト1_マーキング1.TabIndex = 1
        '
        'TextBox_リスト1_アドレスジャンプ
        '
        Me.TextBox_リスト1_アドレスジャンプ.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_リスト1_アドレスジャンプ.Enabled = False
        Me.TextBox_リスト1_アドレスジャンプ.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_リスト1_アドレスジャンプ.Location = New System.Drawing.Point(324, 27)
        Me.TextBox_リスト1_アドレスジャンプ.MaxLength = 7
        Me.TextBox_リスト1_アドレスジャンプ.Name = "TextBox_リスト1_アドレスジャンプ"
        Me.TextBox_リスト1_アドレスジャンプ.Size = New System.Drawing.Size(48, 19)
        Me.TextBox_リスト1_アドレスジャンプ.TabIndex = 10
        '
        'Button_リスト1_マーキング戻る2
        '
        Me.Button_リスト1_マーキング戻る2.Enabled = False
        Me.Button_リスト1_マーキング戻る2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_リスト1_マーキング戻る2.Location = New System.Drawing.Point(115, 25)
        Me.Button_リスト1_マーキング戻る2.Name = "Button_リスト1_マーキング戻る2"
        Me.Button_リスト1_マーキング戻る2.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト1_マーキング戻る2.TabIndex = 7
        Me.Button_リスト1_マーキング戻る2.Text = "<<"
        Me.Button_リスト1_マーキング戻る2.UseVisualStyleBackColor = True
        '
        'Label_リスト1_アドレスジャンプ
        '
        Me.Label_リスト1_アドレスジャンプ.AutoSize = True
        Me.Label_リスト1_アドレスジャンプ.Enabled = False
        Me.Label_リスト1_アドレスジャンプ.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_リスト1_アドレスジャンプ.Location = New System.Drawing.Point(289, 30)
        Me.Label_リスト1_アドレスジャンプ.Name = "Label_リスト1_アドレスジャンプ"
        Me.Label_リスト1_アドレスジャンプ.Size = New System.Drawing.Size(29, 12)
        Me.Label_リスト1_アドレスジャンプ.TabIndex = 9
        Me.Label_リスト1_アドレスジャンプ.Text = "ADDR"
        '
        'Button_リスト1_マーキング戻る1
        '
        Me.Button_リスト1_マーキング戻る1.Enabled = False
        Me.Button_リスト1_マーキング戻る1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_リスト1_マーキング戻る1.Location = New System.Drawing.Point(115, 3)
        Me.Button_リスト1_マーキング戻る1.Name = "Button_リスト1_マーキング戻る1"
        Me.Button_リスト1_マーキング戻る1.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト1_マーキング戻る1.TabIndex = 2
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
        Me.RadioButton_リスト1_マーキング2.TabIndex = 5
        Me.RadioButton_リスト1_マーキング2.Text = "M2"
        Me.RadioButton_リスト1_マーキング2.UseVisualStyleBackColor = True
        '
        'TextBox_リスト1_マーキング2
        '
        Me.TextBox_リスト1_マーキング2.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox_リスト1_マーキング2.Enabled = False
        Me.TextBox_リスト1_マーキング2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_リスト1_マーキング2.Location = New System.Drawing.Point(42, 27)
        Me.TextBox_リスト1_マーキング2.Name = "TextBox_リスト1_マーキング2"
        Me.TextBox_リスト1_マーキング2.ReadOnly = True
        Me.TextBox_リスト1_マーキング2.Size = New System.Drawing.Size(47, 19)
        Me.TextBox_リスト1_マーキング2.TabIndex = 6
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
        Me.ListView_リスト4_アセンブラ表示.Size = New System.Drawing.Size(425, 384)
        Me.ListView_リスト4_アセンブラ表示.TabIndex = 8
        Me.ListView_リスト4_アセンブラ表示.UseCompatibleStateImageBehavior = False
        Me.ListView_リスト4_アセンブラ表示.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "Add"
        Me.ColumnHeader16.Width = 55
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "OPC+OPR"
        Me.ColumnHeader17.Width = 80
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "Mne1"
        Me.ColumnHeader18.Width = 45
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "Mne2"
        Me.ColumnHeader19.Width = 72
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "Other"
        Me.ColumnHeader20.Width = 150
        '
        'タブリスト
        '
        Me.タブリスト.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.タブリスト.Controls.Add(Me.TabPage_リスト1)
        Me.タブリスト.Controls.Add(Me.TabPage_リスト2)
        Me.タブリスト.Controls.Add(Me.TabPage_リスト3)
        Me.タブリスト.Controls.Add(Me.TabPage_リスト4)
        Me.タブリスト.Controls.Add(Me.TabPage_リスト5)
        Me.タブリスト.Controls.Add(Me.TabPage_リスト6)
        Me.タブリスト.Controls.Add(Me.TabPage_リスト7)
        Me.タブリスト.Controls.Add(Me.TabPage_リスト8)
        Me.タブリスト.Controls.Add(Me.TabPage_リスト9)
        Me.タブリスト.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.タブリスト.Location = New System.Drawing.Point(6, 163)
        Me.タブリスト.Multiline = True
        Me.タブリスト.Name = "タブリスト"
        Me.タブリスト.SelectedIndex = 0
        Me.タブリスト.Size = New System.Drawing.Size(437, 459)
        Me.タブリスト.TabIndex = 0
        '
        'TabPage_リスト2
        '
        Me.TabPage_リスト2.BackColor = System.Drawing.Color.Transparent
        Me.TabPage_リスト2.Controls.Add(Me.Button_リスト2_アドレス消去)
        Me.TabPage_リスト2.Controls.Add(Me.Button_JP_BM2)
        Me.TabPage_リスト2.Controls.Add(Me.Button_TCL_BM2)
        Me.TabPage_リスト2.Controls.Add(Me.Button_CL_BM2)
        Me.TabPage_リスト2.Controls.Add(Me.Button_BM2)
        Me.TabPage_リスト2.Controls.Add(Me.ComboBox_BM2)
        Me.TabPage_リスト2.Controls.Add(Me.TextBox_BM2)
        Me.TabPage_リスト2.Controls.Add(Me.Buttonリスト2_マーキングクリア2)
        Me.TabPage_リスト2.Controls.Add(Me.Buttonリスト2_マーキングクリア1)
        Me.TabPage_リスト2.Controls.Add(Me.Button_リスト2_アドレスジャンプ)
        Me.TabPage_リスト2.Controls.Add(Me.Label_リストからリスト2)
        Me.TabPage_リスト2.Controls.Add(Me.ListView_リスト2_アセンブラ表示)
        Me.TabPage_リスト2.Controls.Add(Me.RadioButton_リスト2_マーキング1)
        Me.TabPage_リスト2.Controls.Add(Me.TextBox_リスト2_マーキング1)
        Me.TabPage_リスト2.Controls.Add(Me.TextBox_リスト2_アドレスジャンプ)
        Me.TabPage_リスト2.Controls.Add(Me.Button_リスト2_マーキング戻る2)
        Me.TabPage_リスト2.Controls.Add(Me.Label_リスト2_アドレスジャンプ)
        Me.TabPage_リスト2.Controls.Add(Me.Button_リスト2_マーキング戻る1)
        Me.TabPage_リスト2.Controls.Add(Me.RadioButton_リスト2_マーキング2)
        Me.TabPage_リスト2.Controls.Add(Me.TextBox_リスト2_マーキング2)
        Me.TabPage_リスト2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_リスト2.Name = "TabPage_リスト2"
        Me.TabPage_リスト2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_リスト2.Size = New System.Drawing.Size(429, 433)
        Me.TabPage_リスト2.TabIndex = 1
        Me.TabPage_リスト2.Text = "xx-xx"
        Me.TabPage_リスト2.UseVisualStyleBackColor = True
        '
        'Button_リスト2_アドレス消去
        '
        Me.Button_リスト2_アドレス消去.Enabled = False
        Me.Button_リスト2_アドレス消去.Location = New System.Drawing.Point(373, 25)
        Me.Button_リスト2_アドレス消去.Name = "Button_リスト2_アドレス消去"
        Me.Button_リスト2_アドレス消去.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト2_アドレス消去.TabIndex = 29
        Me.Button_リスト2_アドレス消去.Text = "X"
        Me.Button_リスト2_アドレス消去.UseVisualStyleBackColor = True
        '
        'Button_JP_BM2
        '
        Me.Button_JP_BM2.Enabled = False
        Me.Button_JP_BM2.Location = New System.Drawing.Point(248, 25)
        Me.Button_JP_BM2.Name = "Button_JP_BM2"
        Me.Button_JP_BM2.Size = New System.Drawing.Size(25, 23)
        Me.Button_JP_BM2.TabIndex = 28
        Me.Button_JP_BM2.Text = "JP"
        Me.Button_JP_BM2.UseVisualStyleBackColor = True
        '
        'Button_TCL_BM2
        '
        Me.Button_TCL_BM2.Enabled = False
        Me.Button_TCL_BM2.Location = New System.Drawing.Point(223, 3)
        Me.Button_TCL_BM2.Name = "Button_TCL_BM2"
        Me.Button_TCL_BM2.Size = New System.Drawing.Size(25, 23)
        Me.Button_TCL_BM2.TabIndex = 27
        Me.Button_TCL_BM2.Text = "X"
        Me.Button_TCL_BM2.UseVisualStyleBackColor = True
        '
        'Button_CL_BM2
        '
        Me.Button_CL_BM2.Enabled = False
        Me.Button_CL_BM2.Location = New System.Drawing.Point(223, 25)
        Me.Button_CL_BM2.Name = "Button_CL_BM2"
        Me.Button_CL_BM2.Size = New System.Drawing.Size(25, 23)
        Me.Button_CL_BM2.TabIndex = 27
        Me.Button_CL_BM2.Text = "X"
        Me.Button_CL_BM2.UseVisualStyleBackColor = True
        '
        'Button_BM2
        '
        Me.Button_BM2.Enabled = False
        Me.Button_BM2.Location = New System.Drawing.Point(248, 3)
        Me.Button_BM2.Name = "Button_BM2"
        Me.Button_BM2.Size = New System.Drawing.Size(25, 23)
        Me.Button_BM2.TabIndex = 26
        Me.Button_BM2.Text = "BM"
        Me.Button_BM2.UseVisualStyleBackColor = True
        '
        'ComboBox_BM2
        '
        Me.ComboBox_BM2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_BM2.Enabled = False
        Me.ComboBox_BM2.FormattingEnabled = True
        Me.ComboBox_BM2.Location = New System.Drawing.Point(157, 26)
        Me.ComboBox_BM2.Name = "ComboBox_BM2"
        Me.ComboBox_BM2.Size = New System.Drawing.Size(65, 20)
        Me.ComboBox_BM2.TabIndex = 25
        '
        'TextBox_BM2
        '
        Me.TextBox_BM2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_BM2.Enabled = False
        Me.TextBox_BM2.Location = New System.Drawing.Point(157, 5)
        Me.TextBox_BM2.MaxLength = 7
        Me.TextBox_BM2.Name = "TextBox_BM2"
        Me.TextBox_BM2.Size = New System.Drawing.Size(48, 19)
        Me.TextBox_BM2.TabIndex = 24
        '
        'Buttonリスト2_マーキングクリア2
        '
        Me.Buttonリスト2_マーキングクリア2.Enabled = False
        Me.Buttonリスト2_マーキングクリア2.Location = New System.Drawing.Point(90, 25)
        Me.Buttonリスト2_マーキングクリア2.Name = "Buttonリスト2_マーキングクリア2"
        Me.Buttonリスト2_マーキングクリア2.Size = New System.Drawing.Size(25, 23)
        Me.Buttonリスト2_マーキングクリア2.TabIndex = 15
        Me.Buttonリスト2_マーキングクリア2.Text = "X"
        Me.Buttonリスト2_マーキングクリア2.UseVisualStyleBackColor = True
        '
        'Buttonリスト2_マーキングクリア1
        '
        Me.Buttonリスト2_マーキングクリア1.Enabled = False
        Me.Buttonリスト2_マーキングクリア1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Buttonリスト2_マーキングクリア1.Location = New System.Drawing.Point(90, 3)
        Me.Buttonリスト2_マーキングクリア1.Name = "Buttonリスト2_マーキングクリア1"
        Me.Buttonリスト2_マーキングクリア1.Size = New System.Drawing.Size(25, 23)
        Me.Buttonリスト2_マーキングクリア1.TabIndex = 14
        Me.Buttonリスト2_マーキングクリア1.Text = "X"
        Me.Buttonリスト2_マーキングクリア1.UseVisualStyleBackColor = True
        '
        'Button_リスト2_アドレスジャンプ
        '
        Me.Button_リスト2_アドレスジャンプ.Enabled = False
        Me.Button_リスト2_アドレスジャンプ.Location = New System.Drawing.Point(398, 25)
        Me.Button_リスト2_アドレスジャンプ.Name = "Button_リスト2_アドレスジャンプ"
        Me.Button_リスト2_アドレスジャンプ.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト2_アドレスジャンプ.TabIndex = 9
        Me.Button_リスト2_アドレスジャンプ.Text = "JP"
        Me.Button_リスト2_アドレスジャンプ.UseVisualStyleBackColor = True
        '
        'Label_リストからリスト2
        '
        Me.Label_リストからリスト2.AutoSize = True
        Me.Label_リストからリスト2.Enabled = False
        Me.Label_リストからリスト2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_リストからリスト2.Location = New System.Drawing.Point(286, 8)
        Me.Label_リストからリスト2.Name = "Label_リストからリスト2"
        Me.Label_リストからリスト2.Size = New System.Drawing.Size(137, 12)
        Me.Label_リストからリスト2.TabIndex = 0
        Me.Label_リストからリスト2.Text = "L-(--:----) → --:----"
        '
        'ListView_リスト2_アセンブラ表示
        '
        Me.ListView_リスト2_アセンブラ表示.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_リスト2_アセンブラ表示.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10})
        Me.ListView_リスト2_アセンブラ表示.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView_リスト2_アセンブラ表示.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListView_リスト2_アセンブラ表示.FullRowSelect = True
        Me.ListView_リスト2_アセンブラ表示.HideSelection = False
        Me.ListView_リスト2_アセンブラ表示.Location = New System.Drawing.Point(1, 49)
        Me.ListView_リスト2_アセンブラ表示.MultiSelect = False
        Me.ListView_リスト2_アセンブラ表示.Name = "ListView_リスト2_アセンブラ表示"
        Me.ListView_リスト2_アセンブラ表示.Size = New System.Drawing.Size(425, 384)
        Me.ListView_リスト2_アセンブラ表示.TabIndex = 8
        Me.ListView_リスト2_アセンブラ表示.UseCompatibleStateImageBehavior = False
    End Sub
End Class
