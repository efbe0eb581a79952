Partial Class デバッグ
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(デバッグ))
        Me.ListView_memory = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox_A_reg = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox_X_reg = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox_Y_reg = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBox_P_reg = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBox_STACK_DATA = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBox_adrres1 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TextBox_data = New System.Windows.Forms.TextBox()
        Me.CBox_N_flag = New System.Windows.Forms.ComboBox()
        Me.CBox_V_flag = New System.Windows.Forms.ComboBox()
        Me.CBox_R_flag = New System.Windows.Forms.ComboBox()
        Me.CBox_B_flag = New System.Windows.Forms.ComboBox()
        Me.CBox_D_flag = New System.Windows.Forms.ComboBox()
        Me.CBox_I_flag = New System.Windows.Forms.ComboBox()
        Me.CBox_Z_flag = New System.Windows.Forms.ComboBox()
        Me.CBox_C_flag = New System.Windows.Forms.ComboBox()
        Me.Button_データ入力 = New System.Windows.Forms.Button()
        Me.TextBox_ジャンプ = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Button_スタック入力 = New System.Windows.Forms.Button()
        Me.Button_移動 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ComboBox_メモリ_ニーモック = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.CBox_連続 = New System.Windows.Forms.CheckBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TextBox_adrres2 = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ComboBox_Y = New System.Windows.Forms.ComboBox()
        Me.ComboBox_X = New System.Windows.Forms.ComboBox()
        Me.ComboBox_A = New System.Windows.Forms.ComboBox()
        Me.Button_Y計算 = New System.Windows.Forms.Button()
        Me.Button_X計算 = New System.Windows.Forms.Button()
        Me.Button_A計算 = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TextBox_PC = New System.Windows.Forms.TextBox()
        Me.TextBox_STACK = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.ListBox_STACK_レビュー = New System.Windows.Forms.ListBox()
        Me.TextBox_STACK_DATA2 = New System.Windows.Forms.TextBox()
        Me.ComboBox_スタック = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ファイルToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.読み込みToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.保存ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_ログ出力 = New System.Windows.Forms.ToolStripMenuItem()
        Me.クリアToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_メモリ = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_レジスタ = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_スタックポインター = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_ステータスレジスタ = New System.Windows.Forms.ToolStripMenuItem()
        Me.ログToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_全クリア = New System.Windows.Forms.ToolStripMenuItem()
        Me.デバッグToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_PPU2002 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Button_デバグ = New System.Windows.Forms.Button()
        Me.Button_ステップ = New System.Windows.Forms.Button()
        Me.Button_スキップ = New System.Windows.Forms.Button()
        Me.Button_終了 = New System.Windows.Forms.Button()
        Me.ListView_デバッグログ = New System.Windows.Forms.ListView()
        Me.ColumnHeader22 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader23 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader24 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader25 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader26 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader27 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader28 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader29 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ComboBox_デバッグ = New System.Windows.Forms.ComboBox()
        Me.Button_割込み = New System.Windows.Forms.Button()
        Me.ComboBox_割込み = New System.Windows.Forms.ComboBox()
        Me.TextBox_ステップ = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListView_memory
        '
        Me.ListView_memory.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16, Me.ColumnHeader17})
        Me.ListView_memory.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListView_memory.FullRowSelect = True
        Me.ListView_memory.GridLines = True
        Me.ListView_memory.HideSelection = False
        Me.ListView_memory.Location = New System.Drawing.Point(0, 29)
        Me.ListView_memory.MultiSelect = False
        Me.ListView_memory.Name = "ListView_memory"
        Me.ListView_memory.Size = New System.Drawing.Size(452, 158)
        Me.ListView_memory.TabIndex = 0
        Me.ListView_memory.UseCompatibleStateImageBehavior = False
        Me.ListView_memory.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "ADDR"
        Me.ColumnHeader1.Width = 36
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "00"
        Me.ColumnHeader2.Width = 24
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "01"
        Me.ColumnHeader3.Width = 24
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "02"
        Me.ColumnHeader4.Width = 24
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "03"
        Me.ColumnHeader5.Width = 24
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "04"
        Me.ColumnHeader6.Width = 24
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "05"
        Me.ColumnHeader7.Width = 24
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "06"
        Me.ColumnHeader8.Width = 24
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "07"
        Me.ColumnHeader9.Width = 24
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "08"
        Me.ColumnHeader10.Width = 24
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "09"
        Me.ColumnHeader11.Width = 24
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "0A"
        Me.ColumnHeader12.Width = 24
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "0B"
        Me.ColumnHeader13.Width = 24
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "0C"
        Me.ColumnHeader14.Width = 24
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "0D"
        Me.ColumnHeader15.Width = 24
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "0E"
        Me.ColumnHeader16.Width = 24
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "0F"
        Me.ColumnHeader17.Width = 24
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(17, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "A:"
        '
        'TextBox_A_reg
        '
        Me.TextBox_A_reg.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_A_reg.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_A_reg.Location = New System.Drawing.Point(27, 20)
        Me.TextBox_A_reg.MaxLength = 2
        Me.TextBox_A_reg.Name = "TextBox_A_reg"
        Me.TextBox_A_reg.Size = New System.Drawing.Size(40, 19)
        Me.TextBox_A_reg.TabIndex = 2
        Me.TextBox_A_reg.Text = "00"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(10, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "X:"
        '
        'TextBox_X_reg
        '
        Me.TextBox_X_reg.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_X_reg.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_X_reg.Location = New System.Drawing.Point(27, 45)
        Me.TextBox_X_reg.MaxLength = 2
        Me.TextBox_X_reg.Name = "TextBox_X_reg"
        Me.TextBox_X_reg.Size = New System.Drawing.Size(40, 19)
        Me.TextBox_X_reg.TabIndex = 2
        Me.TextBox_X_reg.Text = "00"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(10, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(17, 12)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Y:"
        '
        'TextBox_Y_reg
        '
        Me.TextBox_Y_reg.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_Y_reg.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_Y_reg.Location = New System.Drawing.Point(27, 70)
        Me.TextBox_Y_reg.MaxLength = 2
        Me.TextBox_Y_reg.Name = "TextBox_Y_reg"
        Me.TextBox_Y_reg.Size = New System.Drawing.Size(40, 19)
        Me.TextBox_Y_reg.TabIndex = 2
        Me.TextBox_Y_reg.Text = "00"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(78, 12)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(11, 12)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "N"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(112, 12)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(11, 12)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "V"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(145, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(11, 12)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "R"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(178, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(11, 12)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "B"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(210, 12)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(11, 12)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "D"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(276, 12)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(11, 12)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Z"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(243, 12)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(11, 12)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "I"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(308, 12)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(11, 12)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "C"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(10, 30)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(17, 12)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "P:"
        '
        'TextBox_P_reg
        '
        Me.TextBox_P_reg.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_P_reg.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_P_reg.Location = New System.Drawing.Point(27, 27)
        Me.TextBox_P_reg.MaxLength = 2
        Me.TextBox_P_reg.Name = "TextBox_P_reg"
        Me.TextBox_P_reg.Size = New System.Drawing.Size(40, 19)
        Me.TextBox_P_reg.TabIndex = 2
        Me.TextBox_P_reg.Text = "24"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.Location = New System.Drawing.Point(4, 33)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(35, 12)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "S:$01"
        '
        'TextBox_STACK_DATA
        '
        Me.TextBox_STACK_DATA.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_STACK_DATA.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_STACK_DATA.Location = New System.Drawing.Point(108, 30)
        Me.TextBox_STACK_DATA.MaxLength = 2
        Me.TextBox_STACK_DATA.Name = "TextBox_STACK_DATA"
        Me.TextBox_STACK_DATA.ReadOnly = True
        Me.TextBox_STACK_DATA.Size = New System.Drawing.Size(30, 19)
        Me.TextBox_STACK_DATA.TabIndex = 2
        Me.TextBox_STACK_DATA.Text = "00"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.Location = New System.Drawing.Point(11, 18)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(35, 12)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "ADDR1"
        '
        'TextBox_adrres1
        '
        Me.TextBox_adrres1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_adrres1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_adrres1.Location = New System.Drawing.Point(8, 33)
        Me.TextBox_adrres1.MaxLength = 4
        Me.TextBox_adrres1.Name = "TextBox_adrres1"
        Me.TextBox_adrres1.Size = New System.Drawing.Size(40, 19)
        Me.TextBox_adrres1.TabIndex = 2
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.Location = New System.Drawing.Point(111, 18)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(29, 12)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "DATA"
        '
        'TextBox_data
        '
        Me.TextBox_data.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_data.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_data.Location = New System.Drawing.Point(110, 33)
        Me.TextBox_data.MaxLength = 2
        Me.TextBox_data.Name = "TextBox_data"
        Me.TextBox_data.Size = New System.Drawing.Size(30, 19)
        Me.TextBox_data.TabIndex = 2
        '
        'CBox_N_flag
        '
        Me.CBox_N_flag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBox_N_flag.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CBox_N_flag.FormattingEnabled = True
        Me.CBox_N_flag.Location = New System.Drawing.Point(69, 27)
        Me.CBox_N_flag.Name = "CBox_N_flag"
        Me.CBox_N_flag.Size = New System.Drawing.Size(30, 20)
        Me.CBox_N_flag.TabIndex = 3
        '
        'CBox_V_flag
        '
        Me.CBox_V_flag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBox_V_flag.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CBox_V_flag.FormattingEnabled = True
        Me.CBox_V_flag.Location = New System.Drawing.Point(102, 27)
        Me.CBox_V_flag.Name = "CBox_V_flag"
        Me.CBox_V_flag.Size = New System.Drawing.Size(30, 20)
        Me.CBox_V_flag.TabIndex = 3
        '
        'CBox_R_flag
        '
        Me.CBox_R_flag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBox_R_flag.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CBox_R_flag.FormattingEnabled = True
        Me.CBox_R_flag.Location = New System.Drawing.Point(135, 27)
        Me.CBox_R_flag.Name = "CBox_R_flag"
        Me.CBox_R_flag.Size = New System.Drawing.Size(30, 20)
        Me.CBox_R_flag.TabIndex = 3
        '
        'CBox_B_flag
        '
        Me.CBox_B_flag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBox_B_flag.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CBox_B_flag.FormattingEnabled = True
        Me.CBox_B_flag.Location = New System.Drawing.Point(168, 27)
        Me.CBox_B_flag.Name = "CBox_B_flag"
        Me.CBox_B_flag.Size = New System.Drawing.Size(30, 20)
        Me.CBox_B_flag.TabIndex = 3
        '
        'CBox_D_flag
        '
        Me.CBox_D_flag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBox_D_flag.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CBox_D_flag.FormattingEnabled = True
        Me.CBox_D_flag.Location = New System.Drawing.Point(201, 27)
        Me.CBox_D_flag.Name = "CBox_D_flag"
        Me.CBox_D_flag.Size = New System.Drawing.Size(30, 20)
        Me.CBox_D_flag.TabIndex = 3
        '
        'CBox_I_flag
        '
        Me.CBox_I_flag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBox_I_flag.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CBox_I_flag.FormattingEnabled = True
        Me.CBox_I_flag.Location = New System.Drawing.Point(234, 27)
        Me.CBox_I_flag.Name = "CBox_I_flag"
        Me.CBox_I_flag.Size = New System.Drawing.Size(30, 20)
        Me.CBox_I_flag.TabIndex = 3
        '
        'CBox_Z_flag
        '
        Me.CBox_Z_flag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBox_Z_flag.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CBox_Z_flag.FormattingEnabled = True
        Me.CBox_Z_flag.Location = New System.Drawing.Point(267, 27)
        Me.CBox_Z_flag.Name = "CBox_Z_flag"
        Me.CBox_Z_flag.Size = New System.Drawing.Size(30, 20)
        Me.CBox_Z_flag.TabIndex = 3
        '
        'CBox_C_flag
        '
        Me.CBox_C_flag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBox_C_flag.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CBox_C_flag.FormattingEnabled = True
        Me.CBox_C_flag.Location = New System.Drawing.Point(300, 27)
        Me.CBox_C_flag.Name = "CBox_C_flag"
        Me.CBox_C_flag.Size = New System.Drawing.Size(30, 20)
        Me.CBox_C_flag.TabIndex = 3
        '
        'Button_データ入力
        '
        Me.Button_データ入力.Location = New System.Drawing.Point(146, 32)
        Me.Button_データ入力.Name = "Button_データ入力"
        Me.Button_データ入力.Size = New System.Drawing.Size(37, 22)
        Me.Button_データ入力.TabIndex = 4
        Me.Button_データ入力.Text = "転送"
        Me.Button_データ入力.UseVisualStyleBackColor = True
        '
        'TextBox_ジャンプ
        '
        Me.TextBox_ジャンプ.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_ジャンプ.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_ジャンプ.Location = New System.Drawing.Point(356, 33)
        Me.TextBox_ジャンプ.MaxLength = 4
        Me.TextBox_ジャンプ.Name = "TextBox_ジャンプ"
        Me.TextBox_ジャンプ.Size = New System.Drawing.Size(40, 19)
        Me.TextBox_ジャンプ.TabIndex = 5
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.Location = New System.Drawing.Point(362, 18)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(29, 12)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "ADDR"
        '
        'Button_スタック入力
        '
        Me.Button_スタック入力.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_スタック入力.Location = New System.Drawing.Point(75, 73)
        Me.Button_スタック入力.Name = "Button_スタック入力"
        Me.Button_スタック入力.Size = New System.Drawing.Size(63, 22)
        Me.Button_スタック入力.TabIndex = 6
        Me.Button_スタック入力.Text = "A PUSH"
        Me.Button_スタック入力.UseVisualStyleBackColor = True
        '
        'Button_移動
        '
        Me.Button_移動.Location = New System.Drawing.Point(402, 32)
        Me.Button_移動.Name = "Button_移動"
        Me.Button_移動.Size = New System.Drawing.Size(37, 22)
        Me.Button_移動.TabIndex = 8
        Me.Button_移動.Text = "移動"
        Me.Button_移動.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ComboBox_メモリ_ニーモック)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.CBox_連続)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Button_移動)
        Me.GroupBox1.Controls.Add(Me.TextBox_adrres2)
        Me.GroupBox1.Controls.Add(Me.TextBox_adrres1)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.TextBox_ジャンプ)
        Me.GroupBox1.Controls.Add(Me.TextBox_data)
        Me.GroupBox1.Controls.Add(Me.Button_データ入力)
        Me.GroupBox1.Location = New System.Drawing.Point(2, 193)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(448, 60)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "■メモリ"
        '
        'ComboBox_メモリ_ニーモック
        '
        Me.ComboBox_メモリ_ニーモック.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_メモリ_ニーモック.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox_メモリ_ニーモック.FormattingEnabled = True
        Me.ComboBox_メモリ_ニーモック.Location = New System.Drawing.Point(189, 33)
        Me.ComboBox_メモリ_ニーモック.Name = "ComboBox_メモリ_ニーモック"
        Me.ComboBox_メモリ_ニーモック.Size = New System.Drawing.Size(48, 20)
        Me.ComboBox_メモリ_ニーモック.TabIndex = 12
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(50, 37)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(11, 12)
        Me.Label19.TabIndex = 11
        Me.Label19.Text = "-"
        '
        'CBox_連続
        '
        Me.CBox_連続.AutoSize = True
        Me.CBox_連続.Location = New System.Drawing.Point(243, 36)
        Me.CBox_連続.Name = "CBox_連続"
        Me.CBox_連続.Size = New System.Drawing.Size(48, 16)
        Me.CBox_連続.TabIndex = 10
        Me.CBox_連続.Text = "連続"
        Me.CBox_連続.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.Location = New System.Drawing.Point(68, 18)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(35, 12)
        Me.Label20.TabIndex = 1
        Me.Label20.Text = "ADDR2"
        '
        'TextBox_adrres2
        '
        Me.TextBox_adrres2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_adrres2.Enabled = False
        Me.TextBox_adrres2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_adrres2.Location = New System.Drawing.Point(64, 33)
        Me.TextBox_adrres2.MaxLength = 4
        Me.TextBox_adrres2.Name = "TextBox_adrres2"
        Me.TextBox_adrres2.Size = New System.Drawing.Size(40, 19)
        Me.TextBox_adrres2.TabIndex = 2
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ComboBox_Y)
        Me.GroupBox2.Controls.Add(Me.ComboBox_X)
        Me.GroupBox2.Controls.Add(Me.ComboBox_A)
        Me.GroupBox2.Controls.Add(Me.Button_Y計算)
        Me.GroupBox2.Controls.Add(Me.Button_X計算)
        Me.GroupBox2.Controls.Add(Me.Button_A計算)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.TextBox_A_reg)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.TextBox_X_reg)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.TextBox_Y_reg)
        Me.GroupBox2.Location = New System.Drawing.Point(2, 259)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(196, 100)
        Me.GroupBox2.TabIndex = 10
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "■A/X/Y レジスタ"
        '
        'ComboBox_Y
        '
        Me.ComboBox_Y.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Y.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox_Y.FormattingEnabled = True
        Me.ComboBox_Y.Location = New System.Drawing.Point(73, 70)
        Me.ComboBox_Y.Name = "ComboBox_Y"
        Me.ComboBox_Y.Size = New System.Drawing.Size(50, 20)
        Me.ComboBox_Y.TabIndex = 6
        '
        'ComboBox_X
        '
        Me.ComboBox_X.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_X.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox_X.FormattingEnabled = True
        Me.ComboBox_X.Location = New System.Drawing.Point(73, 45)
        Me.ComboBox_X.Name = "ComboBox_X"
        Me.ComboBox_X.Size = New System.Drawing.Size(50, 20)
        Me.ComboBox_X.TabIndex = 6
        '
        'ComboBox_A
        '
        Me.ComboBox_A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_A.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox_A.FormattingEnabled = True
        Me.ComboBox_A.Location = New System.Drawing.Point(73, 20)
        Me.ComboBox_A.Name = "ComboBox_A"
        Me.ComboBox_A.Size = New System.Drawing.Size(50, 20)
        Me.ComboBox_A.TabIndex = 6
        '
        'Button_Y計算
        '
        Me.Button_Y計算.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_Y計算.Location = New System.Drawing.Point(129, 70)
        Me.Button_Y計算.Name = "Button_Y計算"
        Me.Button_Y計算.Size = New System.Drawing.Size(50, 22)
        Me.Button_Y計算.TabIndex = 5
        Me.Button_Y計算.Text = "INPUT"
        Me.Button_Y計算.UseVisualStyleBackColor = True
        '
        'Button_X計算
        '
        Me.Button_X計算.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_X計算.Location = New System.Drawing.Point(129, 44)
        Me.Button_X計算.Name = "Button_X計算"
        Me.Button_X計算.Size = New System.Drawing.Size(50, 22)
        Me.Button_X計算.TabIndex = 5
        Me.Button_X計算.Text = "INPUT"
        Me.Button_X計算.UseVisualStyleBackColor = True
        '
        'Button_A計算
        '
        Me.Button_A計算.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_A計算.Location = New System.Drawing.Point(129, 19)
        Me.Button_A計算.Name = "Button_A計算"
        Me.Button_A計算.Size = New System.Drawing.Size(50, 22)
        Me.Button_A計算.TabIndex = 5
        Me.Button_A計算.Text = "INPUT"
        Me.Button_A計算.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TextBox_P_reg)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.CBox_C_flag)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.CBox_Z_flag)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.CBox_I_flag)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.CBox_D_flag)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.CBox_B_flag)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.CBox_R_flag)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.CBox_V_flag)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.CBox_N_flag)
        Me.GroupBox3.Location = New System.Drawing.Point(2, 367)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(335, 55)
        Me.GroupBox3.TabIndex = 11
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "■P ステータスレジスタ"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.TextBox_PC)
        Me.GroupBox4.Location = New System.Drawing.Point(343, 367)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(107, 55)
        Me.GroupBox4.TabIndex = 12
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "■PC"
        '
        'TextBox_PC
        '
        Me.TextBox_PC.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_PC.Location = New System.Drawing.Point(23, 28)
        Me.TextBox_PC.Name = "TextBox_PC"
        Me.TextBox_PC.ReadOnly = True
        Me.TextBox_PC.Size = New System.Drawing.Size(60, 19)
        Me.TextBox_PC.TabIndex = 0
        '
        'TextBox_STACK
        '
        Me.TextBox_STACK.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_STACK.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_STACK.Location = New System.Drawing.Point(37, 30)
        Me.TextBox_STACK.MaxLength = 2
        Me.TextBox_STACK.Name = "TextBox_STACK"
        Me.TextBox_STACK.ReadOnly = True
        Me.TextBox_STACK.Size = New System.Drawing.Size(30, 19)
        Me.TextBox_STACK.TabIndex = 7
        Me.TextBox_STACK.Text = "FF"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.ListBox_STACK_レビュー)
        Me.GroupBox5.Controls.Add(Me.TextBox_STACK_DATA2)
        Me.GroupBox5.Controls.Add(Me.ComboBox_スタック)
        Me.GroupBox5.Controls.Add(Me.TextBox_STACK)
        Me.GroupBox5.Controls.Add(Me.Label18)
        Me.GroupBox5.Controls.Add(Me.Label22)
        Me.GroupBox5.Controls.Add(Me.Label23)
        Me.GroupBox5.Controls.Add(Me.Label13)
        Me.GroupBox5.Controls.Add(Me.Label21)
        Me.GroupBox5.Controls.Add(Me.Label17)
        Me.GroupBox5.Controls.Add(Me.TextBox_STACK_DATA)
        Me.GroupBox5.Controls.Add(Me.Button_スタック入力)
        Me.GroupBox5.Location = New System.Drawing.Point(204, 259)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(246, 100)
        Me.GroupBox5.TabIndex = 13
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "■S スタックポインター"
        '
        'ListBox_STACK_レビュー
        '
        Me.ListBox_STACK_レビュー.BackColor = System.Drawing.SystemColors.Control
        Me.ListBox_STACK_レビュー.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListBox_STACK_レビュー.FormattingEnabled = True
        Me.ListBox_STACK_レビュー.ItemHeight = 12
        Me.ListBox_STACK_レビュー.Location = New System.Drawing.Point(144, 30)
        Me.ListBox_STACK_レビュー.Name = "ListBox_STACK_レビュー"
        Me.ListBox_STACK_レビュー.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.ListBox_STACK_レビュー.Size = New System.Drawing.Size(95, 64)
        Me.ListBox_STACK_レビュー.TabIndex = 20
        '
        'TextBox_STACK_DATA2
        '
        Me.TextBox_STACK_DATA2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_STACK_DATA2.Location = New System.Drawing.Point(108, 50)
        Me.TextBox_STACK_DATA2.Name = "TextBox_STACK_DATA2"
        Me.TextBox_STACK_DATA2.ReadOnly = True
        Me.TextBox_STACK_DATA2.Size = New System.Drawing.Size(30, 19)
        Me.TextBox_STACK_DATA2.TabIndex = 19
        Me.TextBox_STACK_DATA2.Text = "-"
        '
        'ComboBox_スタック
        '
        Me.ComboBox_スタック.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_スタック.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox_スタック.FormattingEnabled = True
        Me.ComboBox_スタック.Location = New System.Drawing.Point(5, 74)
        Me.ComboBox_スタック.Name = "ComboBox_スタック"
        Me.ComboBox_スタック.Size = New System.Drawing.Size(65, 20)
        Me.ComboBox_スタック.TabIndex = 18
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.Location = New System.Drawing.Point(19, 15)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(29, 12)
        Me.Label18.TabIndex = 1
        Me.Label18.Text = "ADDR"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.Location = New System.Drawing.Point(75, 33)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(29, 12)
        Me.Label22.TabIndex = 1
        Me.Label22.Text = "A/P:"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.Location = New System.Drawing.Point(3, 53)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(101, 12)
        Me.Label23.TabIndex = 1
        Me.Label23.Text = "JSR/BRK/NMI/IRQ:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.Location = New System.Drawing.Point(161, 15)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(59, 12)
        Me.Label21.TabIndex = 1
        Me.Label21.Text = "STACK LOG"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.Location = New System.Drawing.Point(109, 15)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(29, 12)
        Me.Label17.TabIndex = 1
        Me.Label17.Text = "DATA"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ファイルToolStripMenuItem, Me.クリアToolStripMenuItem, Me.デバッグToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(452, 26)
        Me.MenuStrip1.TabIndex = 14
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ファイルToolStripMenuItem
        '
        Me.ファイルToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.読み込みToolStripMenuItem, Me.保存ToolStripMenuItem, Me.ToolStripSeparator2, Me.ToolStripMenuItem_ログ出力})
        Me.ファイルToolStripMenuItem.Name = "ファイルToolStripMenuItem"
        Me.ファイルToolStripMenuItem.Size = New System.Drawing.Size(68, 22)
        Me.ファイルToolStripMenuItem.Text = "ファイル"
        '
        '読み込みToolStripMenuItem
        '
        Me.読み込みToolStripMenuItem.Name = "読み込みToolStripMenuItem"
        Me.読み込みToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.読み込みToolStripMenuItem.Text = "読込み"
        '
        '保存ToolStripMenuItem
        '
        Me.保存ToolStripMenuItem.Name = "保存ToolStripMenuItem"
        Me.保存ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.保存ToolStripMenuItem.Text = "保存"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(121, 6)
        '
        'ToolStripMenuItem_ログ出力
        '
        Me.ToolStripMenuItem_ログ出力.Name = "ToolStripMenuItem_ログ出力"
        Me.ToolStripMenuItem_ログ出力.Size = New System.Drawing.Size(124, 22)
        Me.ToolStripMenuItem_ログ出力.Text = "ログ出力"
        '
        'クリアToolStripMenuItem
        '
        Me.クリアToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_メモリ, Me.ToolStripMenuItem_レジスタ, Me.ToolStripMenuItem_スタックポインター, Me.ToolStripMenuItem_ステータスレジスタ, Me.ログToolStripMenuItem, Me.ToolStripSeparator1, Me.ToolStripMenuItem_全クリア})
        Me.クリアToolStripMenuItem.Name = "クリアToolStripMenuItem"
        Me.クリアToolStripMenuItem.Size = New System.Drawing.Size(56, 22)
        Me.クリアToolStripMenuItem.Text = "クリア"
        '
        'ToolStripMenuItem_メモリ
        '
        Me.ToolStripMenuItem_メモリ.Name = "ToolStripMenuItem_メモリ"
        Me.ToolStripMenuItem_メモリ.Size = New System.Drawing.Size(184, 22)
        Me.ToolStripMenuItem_メモリ.Text = "メモリ"
        '
        'ToolStripMenuItem_レジスタ
        '
        Me.ToolStripMenuItem_レジスタ.Name = "ToolStripMenuItem_レジスタ"
        Me.ToolStripMenuItem_レジスタ.Size = New System.Drawing.Size(184, 22)
        Me.ToolStripMenuItem_レジスタ.Text = "レジスタ"
        '
        'ToolStripMenuItem_スタックポインター
        '
        Me.ToolStripMenuItem_スタックポインター.Name = "ToolStripMenuItem_スタックポインター"
        Me.ToolStripMenuItem_スタックポインター.Size = New System.Drawing.Size(184, 22)
        Me.ToolStripMenuItem_スタックポインター.Text = "スタックポインター"
        '
        'ToolStripMenuItem_ステータスレジスタ
        '
        Me.ToolStripMenuItem_ステータスレジスタ.Name = "ToolStripMenuItem_ステータスレジスタ"
        Me.ToolStripMenuItem_ステータスレジスタ.Size = New System.Drawing.Size(184, 22)
        Me.ToolStripMenuItem_ステータスレジスタ.Text = "ステータスレジスタ"
        '
        'ログToolStripMenuItem
        '
        Me.ログToolStripMenuItem.Name = "ログToolStripMenuItem"
        Me.ログToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.ログToolStripMenuItem.Text = "ログ"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(181, 6)
        '
        'ToolStripMenuItem_全クリア
        '
        Me.ToolStripMenuItem_全クリア.Name = "ToolStripMenuItem_全クリア"
        Me.ToolStripMenuItem_全クリア.Size = New System.Drawing.Size(184, 22)
        Me.ToolStripMenuItem_全クリア.Text = "全クリア"
        '
        'デバッグToolStripMenuItem
        '
        Me.デバッグToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_PPU2002})
        Me.デバッグToolStripMenuItem.Name = "デバッグToolStripMenuItem"
        Me.デバッグToolStripMenuItem.Size = New System.Drawing.Size(80, 22)
        Me.デバッグToolStripMenuItem.Text = "ステータス"
        '
        'ToolStripMenuItem_PPU2002
        '
        Me.ToolStripMenuItem_PPU2002.Name = "ToolStripMenuItem_PPU2002"
        Me.ToolStripMenuItem_PPU2002.Size = New System.Drawing.Size(163, 22)
        Me.ToolStripMenuItem_PPU2002.Text = "$2002 スキップ"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.Location = New System.Drawing.Point(1, 577)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(450, 8)
        Me.ProgressBar1.TabIndex = 15
        '
        'Button_デバグ
        '
        Me.Button_デバグ.Location = New System.Drawing.Point(2, 426)
        Me.Button_デバグ.Name = "Button_デバグ"
        Me.Button_デバグ.Size = New System.Drawing.Size(74, 22)
        Me.Button_デバグ.TabIndex = 16
        Me.Button_デバグ.Text = "デバッグ開始"
        Me.Button_デバグ.UseVisualStyleBackColor = True
        '
        'Button_ステップ
        '
        Me.Button_ステップ.Enabled = False
        Me.Button_ステップ.Location = New System.Drawing.Point(402, 426)
        Me.Button_ステップ.Name = "Button_ステップ"
        Me.Button_ステップ.Size = New System.Drawing.Size(48, 22)
        Me.Button_ステップ.TabIndex = 17
        Me.Button_ステップ.Text = "ステップ"
        Me.Button_ステップ.UseVisualStyleBackColor = True
        '
        'Button_スキップ
        '
        Me.Button_スキップ.Enabled = False
        Me.Button_スキップ.Location = New System.Drawing.Point(321, 426)
        Me.Button_スキップ.Name = "Button_スキップ"
        Me.Button_スキップ.Size = New System.Drawing.Size(48, 22)
        Me.Button_スキップ.TabIndex = 18
        Me.Button_スキップ.Text = "スキップ"
        Me.Button_スキップ.UseVisualStyleBackColor = True
        '
        'Button_終了
        '
        Me.Button_終了.Enabled = False
        Me.Button_終了.Location = New System.Drawing.Point(131, 426)
        Me.Button_終了.Name = "Button_終了"
        Me.Button_終了.Size = New System.Drawing.Size(74, 22)
        Me.Button_終了.TabIndex = 19
        Me.Button_終了.Text = "デバッグ終了"
        Me.Button_終了.UseVisualStyleBackColor = True
        '
        'ListView_デバッグログ
        '
        Me.ListView_デバッグログ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ListView_デバッグログ.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader22, Me.ColumnHeader23, Me.ColumnHeader24, Me.ColumnHeader25, Me.ColumnHeader26, Me.ColumnHeader27, Me.ColumnHeader28, Me.ColumnHeader29})
        Me.ListView_デバッグログ.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListView_デバッグログ.FullRowSelect = True
        Me.ListView_デバッグログ.GridLines = True
        Me.ListView_デバッグログ.HideSelection = False
        Me.ListView_デバッグログ.Location = New System.Drawing.Point(0, 453)
        Me.ListView_デバッグログ.MultiSelect = False
        Me.ListView_デバッグログ.Name = "ListView_デバッグログ"
        Me.ListView_デバッグログ.Size = New System.Drawing.Size(452, 126)
        Me.ListView_デバッグログ.TabIndex = 20
        Me.ListView_デバッグログ.UseCompatibleStateImageBehavior = False
        Me.ListView_デバッグログ.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "ADDR"
        Me.ColumnHeader22.Width = 36
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = "NEM1"
        Me.ColumnHeader23.Width = 78
        '
        'ColumnHeader24
        '
        Me.ColumnHeader24.Text = "NEM2"
        Me.ColumnHeader24.Width = 134
        '
        'ColumnHeader25
        '
        Me.ColumnHeader25.Text = "A"
        Me.ColumnHeader25.Width = 24
        '
        'ColumnHeader26
        '
        Me.ColumnHeader26.Text = "X"
        Me.ColumnHeader26.Width = 24
        '
        'ColumnHeader27
        '
        Me.ColumnHeader27.Text = "Y"
        Me.ColumnHeader27.Width = 24
        '
        'ColumnHeader28
        '
        Me.ColumnHeader28.Text = "S"
        Me.ColumnHeader28.Width = 24
        '
        'ColumnHeader29
        '
        Me.ColumnHeader29.Text = "NVRBDIZC[P ]"
        Me.ColumnHeader29.Width = 84
        '
        'ComboBox_デバッグ
        '
        Me.ComboBox_デバッグ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_デバッグ.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox_デバッグ.FormattingEnabled = True
        Me.ComboBox_デバッグ.Location = New System.Drawing.Point(76, 427)
        Me.ComboBox_デバッグ.Name = "ComboBox_デバッグ"
        Me.ComboBox_デバッグ.Size = New System.Drawing.Size(49, 20)
        Me.ComboBox_デバッグ.TabIndex = 22
        '
        'Button_割込み
        '
        Me.Button_割込み.Enabled = False
        Me.Button_割込み.Location = New System.Drawing.Point(211, 426)
        Me.Button_割込み.Name = "Button_割込み"
        Me.Button_割込み.Size = New System.Drawing.Size(46, 22)
        Me.Button_割込み.TabIndex = 23
        Me.Button_割込み.Text = "割込"
        Me.Button_割込み.UseVisualStyleBackColor = True
        '
        'ComboBox_割込み
        '
        Me.ComboBox_割込み.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_割込み.Enabled = False
        Me.ComboBox_割込み.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox_割込み.FormattingEnabled = True
        Me.ComboBox_割込み.Location = New System.Drawing.Point(257, 427)
        Me.ComboBox_割込み.Name = "ComboBox_割込み"
        Me.ComboBox_割込み.Size = New System.Drawing.Size(51, 20)
        Me.ComboBox_割込み.TabIndex = 24
        '
        'TextBox_ステップ
        '
        Me.TextBox_ステップ.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_ステップ.Location = New System.Drawing.Point(375, 428)
        Me.TextBox_ステップ.MaxLength = 3
        Me.TextBox_ステップ.Name = "TextBox_ステップ"
        Me.TextBox_ステップ.Size = New System.Drawing.Size(28, 19)
        Me.TextBox_ステップ.TabIndex = 14
        Me.TextBox_ステップ.Text = "1"
        '
        'デバッグ
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(452, 589)
        Me.Controls.Add(Me.TextBox_ステップ)
        Me.Controls.Add(Me.ComboBox_割込み)
        Me.Controls.Add(Me.Button_割込み)
        Me.Controls.Add(Me.ComboBox_デバッグ)
        Me.Controls.Add(Me.ListView_デバッグログ)
        Me.Controls.Add(Me.Button_終了)
        Me.Controls.Add(Me.Button_スキップ)
        Me.Controls.Add(Me.Button_ステップ)
        Me.Controls.Add(Me.Button_デバグ)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ListView_memory)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(468, 1000)
        Me.MinimumSize = New System.Drawing.Size(468, 510)
        Me.Name = "デバッグ"
        Me.Text = "デバッグ"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout

End Sub
End Class
