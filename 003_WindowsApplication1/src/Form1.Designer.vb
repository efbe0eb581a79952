Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォームデザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.RadioButton_リスト4_マーキング2 = New System.Windows.Forms.RadioButton()
        Me.GpBox_設定 = New System.Windows.Forms.GroupBox()
        Me.Button_検索表示非表示 = New System.Windows.Forms.Button()
        Me.Button_アセンブラ表示 = New System.Windows.Forms.Button()
        Me.TextBox_リスト4_マーキング2 = New System.Windows.Forms.TextBox()
        Me.Label_リストからリスト3 = New System.Windows.Forms.Label()
        Me.CheckBox_検索毎にクリア = New System.Windows.Forms.CheckBox()
        Me.Label_オペランド = New System.Windows.Forms.Label()
        Me.TextBox_リスト4_マーキング1 = New System.Windows.Forms.TextBox()
        Me.TextBox_リスト4_アドレスジャンプ = New System.Windows.Forms.TextBox()
        Me.Button_リスト4_マーキング戻る2 = New System.Windows.Forms.Button()
        Me.ListView_リスト3_アセンブラ表示 = New System.Windows.Forms.ListView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem_JSR = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_JSR_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_JSR_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_JSR_3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_JMP = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_JMP_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_JMP_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_JMP_3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1_分岐 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_分岐_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_分岐_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_分岐_3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSM_リスト内検索 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.再逆アセToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_再逆アセ1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_再逆アセ2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_M1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_M2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_M1M2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_BM = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_行挿入 = New System.Windows.Forms.ToolStripMenuItem()
        Me.行削除ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.選択行コピーToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.行ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.行数指定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.選択リストコピーToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ニーモニック詳細ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_チェック青 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_チェック赤 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1_チェック黄 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_チェック外す = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label_リスト4_アドレスジャンプ = New System.Windows.Forms.Label()
        Me.Button_リスト4_マーキング戻る1 = New System.Windows.Forms.Button()
        Me.RadioButton_リスト3_マーキング1 = New System.Windows.Forms.RadioButton()
        Me.TextBox_リスト3_マーキング1 = New System.Windows.Forms.TextBox()
        Me.TextBox_リスト3_アドレスジャンプ = New System.Windows.Forms.TextBox()
        Me.Button_リスト3_マーキング戻る2 = New System.Windows.Forms.Button()
        Me.ComboBox_io = New System.Windows.Forms.ComboBox()
        Me.Label_リスト3_アドレスジャンプ = New System.Windows.Forms.Label()
        Me.Button_リスト3_マーキング戻る1 = New System.Windows.Forms.Button()
        Me.RadioButton_リスト3_マーキング2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton_IOポート = New System.Windows.Forms.RadioButton()
        Me.Label_CALL別1000単位_1 = New System.Windows.Forms.Label()
        Me.Label_オペコード = New System.Windows.Forms.Label()
        Me.NumericUpDown_コード3行_2行 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown_コード3行_1行 = New System.Windows.Forms.NumericUpDown()
        Me.TextBox_コード3行_3行 = New System.Windows.Forms.TextBox()
        Me.TextBox_コード3行_2行 = New System.Windows.Forms.TextBox()
        Me.TextBox_コード3行_1行 = New System.Windows.Forms.TextBox()
        Me.RadioButton_コード3行 = New System.Windows.Forms.RadioButton()
        Me.TextBox_オペランド = New System.Windows.Forms.TextBox()
        Me.RadioButton_コードランド = New System.Windows.Forms.RadioButton()
        Me.TextBox_オペコード = New System.Windows.Forms.TextBox()
        Me.ListView_ROMアドレス検索 = New System.Windows.Forms.ListView()
        Me.Button_ROM検索_クリア = New System.Windows.Forms.Button()
        Me.Button_ROM検索 = New System.Windows.Forms.Button()
        Me.CheckBox_コードランド_1000h = New System.Windows.Forms.CheckBox()
        Me.CheckBox_コードランド_ALL = New System.Windows.Forms.CheckBox()
        Me.CheckBox_CALL別1000単位_重複 = New System.Windows.Forms.CheckBox()
        Me.ComboBox_CALL別1000単位 = New System.Windows.Forms.ComboBox()
        Me.Label2_コードランド_1000h = New System.Windows.Forms.Label()
        Me.NumericUpDown_コードランド_1000h = New System.Windows.Forms.NumericUpDown()
        Me.RadioButton_リスト4_マーキング1 = New System.Windows.Forms.RadioButton()
        Me.Label1_コードランド_1000h = New System.Windows.Forms.Label()
        Me.Label_CALL別1000単位_2 = New System.Windows.Forms.Label()
        Me.NumericUpDown_CALL別1000単位 = New System.Windows.Forms.NumericUpDown()
        Me.RadioButton_CALL別1000単位 = New System.Windows.Forms.RadioButton()
        Me.TabPage_リスト1 = New System.Windows.Forms.TabPage()
        Me.Button_リスト1_アドレスクリア = New System.Windows.Forms.Button()
        Me.Button_TCL_BM1 = New System.Windows.Forms.Button()
        Me.Button_JP_BM1 = New System.Windows.Forms.Button()
        Me.Button_CL_BM1 = New System.Windows.Forms.Button()
        Me.Button_BM1 = New System.Windows.Forms.Button()
        Me.ComboBox_BM1 = New System.Windows.Forms.ComboBox()
        Me.TextBox_BM1 = New System.Windows.Forms.TextBox()
        Me.Buttonリスト1_マーキングクリア2 = New System.Windows.Forms.Button()
        Me.Buttonリスト1_マーキングクリア1 = New System.Windows.Forms.Button()
        Me.Button_リスト1_アドレスジャンプ = New System.Windows.Forms.Button()
        Me.Label_リストからリスト1 = New System.Windows.Forms.Label()
        Me.ListView_リスト1_アセンブラ表示 = New System.Windows.Forms.ListView()
        Me.RadioButton_リスト1_マーキング1 = New System.Windows.Forms.RadioButton()
        Me.TextBox_リスト1_マーキング1 = New System.Windows.Forms.TextBox()
        Me.TextBox_リスト1_アドレスジャンプ = New System.Windows.Forms.TextBox()
        Me.Button_リスト1_マーキング戻る2 = New System.Windows.Forms.Button()
        Me.Label_リスト1_アドレスジャンプ = New System.Windows.Forms.Label()
        Me.Button_リスト1_マーキング戻る1 = New System.Windows.Forms.Button()
        Me.RadioButton_リスト1_マーキング2 = New System.Windows.Forms.RadioButton()
        Me.TextBox_リスト1_マーキング2 = New System.Windows.Forms.TextBox()
        Me.ListView_リスト4_アセンブラ表示 = New System.Windows.Forms.ListView()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage_リスト2 = New System.Windows.Forms.TabPage()
        Me.Button_リスト2_アドレスクリア = New System.Windows.Forms.Button()
        Me.Button_TCL_BM2 = New System.Windows.Forms.Button()
        Me.Button_JP_BM2 = New System.Windows.Forms.Button()
        Me.Button_CL_BM2 = New System.Windows.Forms.Button()
        Me.Button_BM2 = New System.Windows.Forms.Button()
        Me.ComboBox_BM2 = New System.Windows.Forms.ComboBox()
        Me.TextBox_BM2 = New System.Windows.Forms.TextBox()
        Me.Buttonリスト2_マーキングクリア2 = New System.Windows.Forms.Button()
        Me.Buttonリスト2_マーキングクリア1 = New System.Windows.Forms.Button()
        Me.Button_リスト2_アドレスジャンプ = New System.Windows.Forms.Button()
        Me.Label_リストからリスト2 = New System.Windows.Forms.Label()
        Me.ListView_リスト2_アセンブラ表示 = New System.Windows.Forms.ListView()
        Me.RadioButton_リスト2_マーキング1 = New System.Windows.Forms.RadioButton()
        Me.TextBox_リスト2_マーキング1 = New System.Windows.Forms.TextBox()
        Me.TextBox_リスト2_アドレスジャンプ = New System.Windows.Forms.TextBox()
        Me.Button_リスト2_マーキング戻る2 = New System.Windows.Forms.Button()
        Me.Label_リスト2_アドレスジャンプ = New System.Windows.Forms.Label()
        Me.Button_リスト2_マーキング戻る1 = New System.Windows.Forms.Button()
        Me.RadioButton_リスト2_マーキング2 = New System.Windows.Forms.RadioButton()
        Me.TextBox_リスト2_マーキング2 = New System.Windows.Forms.TextBox()
        Me.TabPage_リスト3 = New System.Windows.Forms.TabPage()
        Me.Button_リスト3_アドレスクリア = New System.Windows.Forms.Button()
        Me.Button_TCL_BM3 = New System.Windows.Forms.Button()
        Me.Button_JP_BM3 = New System.Windows.Forms.Button()
        Me.Button_CL_BM3 = New System.Windows.Forms.Button()
        Me.Button_BM3 = New System.Windows.Forms.Button()
        Me.ComboBox_BM3 = New System.Windows.Forms.ComboBox()
        Me.TextBox_BM3 = New System.Windows.Forms.TextBox()
        Me.Buttonリスト3_マーキングクリア2 = New System.Windows.Forms.Button()
        Me.Buttonリスト3_マーキングクリア1 = New System.Windows.Forms.Button()
        Me.Button_リスト3_アドレスジャンプ = New System.Windows.Forms.Button()
        Me.TextBox_リスト3_マーキング2 = New System.Windows.Forms.TextBox()
        Me.TabPage_リスト4 = New System.Windows.Forms.TabPage()
        Me.Button_リスト4_アドレスクリア = New System.Windows.Forms.Button()
        Me.Button_TCL_BM4 = New System.Windows.Forms.Button()
        Me.Button_JP_BM4 = New System.Windows.Forms.Button()
        Me.Button_CL_BM4 = New System.Windows.Forms.Button()
        Me.Button_BM4 = New System.Windows.Forms.Button()
        Me.ComboBox_BM4 = New System.Windows.Forms.ComboBox()
        Me.TextBox_BM4 = New System.Windows.Forms.TextBox()
        Me.Buttonリスト4_マーキングクリア2 = New System.Windows.Forms.Button()
        Me.Buttonリスト4_マーキングクリア1 = New System.Windows.Forms.Button()
        Me.Button_リスト4_アドレスジャンプ = New System.Windows.Forms.Button()
        Me.Label_リストからリスト4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox_ROM検索 = New System.Windows.Forms.GroupBox()
        Me.GroupBox_アセンブラ = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ファイルFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ファイルを開くToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem_保存 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem_終了 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem_オプション = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem_オペコード表 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem_論理演算計算 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DSPレジスタToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TMI_ファイル設定 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_大文字 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_小文字 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TxtBox_NESファイル = New System.Windows.Forms.TextBox()
        Me.Lbl_REG_PC = New System.Windows.Forms.Label()
        Me.Lbl_REG_A = New System.Windows.Forms.Label()
        Me.Lbl_REG_X = New System.Windows.Forms.Label()
        Me.Lbl_REG_Y = New System.Windows.Forms.Label()
        Me.Lbl_REG_PSW = New System.Windows.Forms.Label()
        Me.Lbl_REG_SP = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GpBox_設定.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.NumericUpDown_コード3行_2行, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_コード3行_1行, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_コードランド_1000h, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_CALL別1000単位, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_リスト1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage_リスト2.SuspendLayout()
        Me.TabPage_リスト3.SuspendLayout()
        Me.TabPage_リスト4.SuspendLayout()
        Me.GroupBox_ROM検索.SuspendLayout()
        Me.GroupBox_アセンブラ.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'RadioButton_リスト4_マーキング2
        '
        Me.RadioButton_リスト4_マーキング2.AutoSize = True
        Me.RadioButton_リスト4_マーキング2.Enabled = False
        Me.RadioButton_リスト4_マーキング2.Location = New System.Drawing.Point(6, 28)
        Me.RadioButton_リスト4_マーキング2.Name = "RadioButton_リスト4_マーキング2"
        Me.RadioButton_リスト4_マーキング2.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton_リスト4_マーキング2.TabIndex = 4
        Me.RadioButton_リスト4_マーキング2.Text = "M2"
        Me.RadioButton_リスト4_マーキング2.UseVisualStyleBackColor = True
        '
        'GpBox_設定
        '
        Me.GpBox_設定.Controls.Add(Me.Button_検索表示非表示)
        Me.GpBox_設定.Controls.Add(Me.Button_アセンブラ表示)
        Me.GpBox_設定.Location = New System.Drawing.Point(6, 10)
        Me.GpBox_設定.Name = "GpBox_設定"
        Me.GpBox_設定.Size = New System.Drawing.Size(413, 50)
        Me.GpBox_設定.TabIndex = 0
        Me.GpBox_設定.TabStop = False
        '
        'Button_検索表示非表示
        '
        Me.Button_検索表示非表示.Location = New System.Drawing.Point(332, 18)
        Me.Button_検索表示非表示.Name = "Button_検索表示非表示"
        Me.Button_検索表示非表示.Size = New System.Drawing.Size(77, 23)
        Me.Button_検索表示非表示.TabIndex = 19
        Me.Button_検索表示非表示.Text = "検索 >>"
        Me.Button_検索表示非表示.UseVisualStyleBackColor = True
        '
        'Button_アセンブラ表示
        '
        Me.Button_アセンブラ表示.Location = New System.Drawing.Point(5, 18)
        Me.Button_アセンブラ表示.Name = "Button_アセンブラ表示"
        Me.Button_アセンブラ表示.Size = New System.Drawing.Size(325, 23)
        Me.Button_アセンブラ表示.TabIndex = 18
        Me.Button_アセンブラ表示.Text = "逆アセンブル 開始 (リスト1表示)"
        Me.Button_アセンブラ表示.UseVisualStyleBackColor = True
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
        Me.TextBox_リスト4_マーキング2.TabIndex = 5
        '
        'Label_リストからリスト3
        '
        Me.Label_リストからリスト3.AutoSize = True
        Me.Label_リストからリスト3.Enabled = False
        Me.Label_リストからリスト3.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_リストからリスト3.Location = New System.Drawing.Point(268, 8)
        Me.Label_リストからリスト3.Name = "Label_リストからリスト3"
        Me.Label_リストからリスト3.Size = New System.Drawing.Size(131, 11)
        Me.Label_リストからリスト3.TabIndex = 0
        Me.Label_リストからリスト3.Text = "リスト-(----) → ----"
        '
        'CheckBox_検索毎にクリア
        '
        Me.CheckBox_検索毎にクリア.AutoSize = True
        Me.CheckBox_検索毎にクリア.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CheckBox_検索毎にクリア.Location = New System.Drawing.Point(12, 261)
        Me.CheckBox_検索毎にクリア.Name = "CheckBox_検索毎にクリア"
        Me.CheckBox_検索毎にクリア.Size = New System.Drawing.Size(135, 15)
        Me.CheckBox_検索毎にクリア.TabIndex = 34
        Me.CheckBox_検索毎にクリア.Text = "検索毎にリストをクリアする"
        Me.CheckBox_検索毎にクリア.UseVisualStyleBackColor = True
        '
        'Label_オペランド
        '
        Me.Label_オペランド.AutoSize = True
        Me.Label_オペランド.Enabled = False
        Me.Label_オペランド.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_オペランド.Location = New System.Drawing.Point(85, 212)
        Me.Label_オペランド.Name = "Label_オペランド"
        Me.Label_オペランド.Size = New System.Drawing.Size(29, 11)
        Me.Label_オペランド.TabIndex = 27
        Me.Label_オペランド.Text = "rand"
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
        Me.TextBox_リスト4_マーキング1.TabIndex = 2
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
        Me.TextBox_リスト4_アドレスジャンプ.TabIndex = 7
        '
        'Button_リスト4_マーキング戻る2
        '
        Me.Button_リスト4_マーキング戻る2.Enabled = False
        Me.Button_リスト4_マーキング戻る2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_リスト4_マーキング戻る2.Location = New System.Drawing.Point(104, 25)
        Me.Button_リスト4_マーキング戻る2.Name = "Button_リスト4_マーキング戻る2"
        Me.Button_リスト4_マーキング戻る2.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト4_マーキング戻る2.TabIndex = 6
        Me.Button_リスト4_マーキング戻る2.Text = "<<"
        Me.Button_リスト4_マーキング戻る2.UseVisualStyleBackColor = True
        '
        'ListView_リスト3_アセンブラ表示
        '
        Me.ListView_リスト3_アセンブラ表示.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_リスト3_アセンブラ表示.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView_リスト3_アセンブラ表示.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListView_リスト3_アセンブラ表示.FullRowSelect = True
        Me.ListView_リスト3_アセンブラ表示.HideSelection = False
        Me.ListView_リスト3_アセンブラ表示.Location = New System.Drawing.Point(1, 49)
        Me.ListView_リスト3_アセンブラ表示.MultiSelect = False
        Me.ListView_リスト3_アセンブラ表示.Name = "ListView_リスト3_アセンブラ表示"
        Me.ListView_リスト3_アセンブラ表示.Size = New System.Drawing.Size(401, 481)
        Me.ListView_リスト3_アセンブラ表示.TabIndex = 8
        Me.ListView_リスト3_アセンブラ表示.UseCompatibleStateImageBehavior = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.BackColor = System.Drawing.SystemColors.Window
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_JSR, Me.ToolStripMenuItem_JMP, Me.ToolStripMenuItem1_分岐, Me.ToolStripSeparator9, Me.TSM_リスト内検索, Me.ToolStripSeparator7, Me.再逆アセToolStripMenuItem, Me.ToolStripSeparator1, Me.ToolStripMenuItem_M1, Me.ToolStripMenuItem_M2, Me.ToolStripMenuItem_M1M2, Me.ToolStripMenuItem_BM, Me.ToolStripSeparator2, Me.ToolStripMenuItem_行挿入, Me.行削除ToolStripMenuItem, Me.ToolStripSeparator5, Me.選択行コピーToolStripMenuItem, Me.選択リストコピーToolStripMenuItem, Me.ToolStripSeparator6, Me.ニーモニック詳細ToolStripMenuItem, Me.ToolStripSeparator10, Me.ToolStripMenuItem_チェック青, Me.ToolStripMenuItem_チェック赤, Me.ToolStripMenuItem1_チェック黄, Me.ToolStripMenuItem_チェック外す})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.ShowImageMargin = False
        Me.ContextMenuStrip1.ShowItemToolTips = False
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(246, 442)
        '
        'ToolStripMenuItem_JSR
        '
        Me.ToolStripMenuItem_JSR.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_JSR_1, Me.ToolStripMenuItem_JSR_2, Me.ToolStripMenuItem_JSR_3})
        Me.ToolStripMenuItem_JSR.Name = "ToolStripMenuItem_JSR"
        Me.ToolStripMenuItem_JSR.Size = New System.Drawing.Size(245, 22)
        Me.ToolStripMenuItem_JSR.Text = "CALL元を検索"
        '
        'ToolStripMenuItem_JSR_1
        '
        Me.ToolStripMenuItem_JSR_1.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_JSR_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_JSR_1.Name = "ToolStripMenuItem_JSR_1"
        Me.ToolStripMenuItem_JSR_1.ShowShortcutKeys = False
        Me.ToolStripMenuItem_JSR_1.Size = New System.Drawing.Size(83, 22)
        Me.ToolStripMenuItem_JSR_1.Text = "±0"
        '
        'ToolStripMenuItem_JSR_2
        '
        Me.ToolStripMenuItem_JSR_2.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_JSR_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_JSR_2.Name = "ToolStripMenuItem_JSR_2"
        Me.ToolStripMenuItem_JSR_2.ShowShortcutKeys = False
        Me.ToolStripMenuItem_JSR_2.Size = New System.Drawing.Size(83, 22)
        Me.ToolStripMenuItem_JSR_2.Text = "＋1"
        '
        'ToolStripMenuItem_JSR_3
        '
        Me.ToolStripMenuItem_JSR_3.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_JSR_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_JSR_3.Name = "ToolStripMenuItem_JSR_3"
        Me.ToolStripMenuItem_JSR_3.ShowShortcutKeys = False
        Me.ToolStripMenuItem_JSR_3.Size = New System.Drawing.Size(83, 22)
        Me.ToolStripMenuItem_JSR_3.Text = "＋2"
        '
        'ToolStripMenuItem_JMP
        '
        Me.ToolStripMenuItem_JMP.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_JMP_1, Me.ToolStripMenuItem_JMP_2, Me.ToolStripMenuItem_JMP_3})
        Me.ToolStripMenuItem_JMP.Name = "ToolStripMenuItem_JMP"
        Me.ToolStripMenuItem_JMP.Size = New System.Drawing.Size(245, 22)
        Me.ToolStripMenuItem_JMP.Text = "JMP元を検索"
        '
        'ToolStripMenuItem_JMP_1
        '
        Me.ToolStripMenuItem_JMP_1.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_JMP_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_JMP_1.Name = "ToolStripMenuItem_JMP_1"
        Me.ToolStripMenuItem_JMP_1.ShowShortcutKeys = False
        Me.ToolStripMenuItem_JMP_1.Size = New System.Drawing.Size(83, 22)
        Me.ToolStripMenuItem_JMP_1.Text = "±0"
        '
        'ToolStripMenuItem_JMP_2
        '
        Me.ToolStripMenuItem_JMP_2.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_JMP_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_JMP_2.Name = "ToolStripMenuItem_JMP_2"
        Me.ToolStripMenuItem_JMP_2.ShowShortcutKeys = False
        Me.ToolStripMenuItem_JMP_2.Size = New System.Drawing.Size(83, 22)
        Me.ToolStripMenuItem_JMP_2.Text = "＋1"
        '
        'ToolStripMenuItem_JMP_3
        '
        Me.ToolStripMenuItem_JMP_3.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_JMP_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_JMP_3.Name = "ToolStripMenuItem_JMP_3"
        Me.ToolStripMenuItem_JMP_3.ShowShortcutKeys = False
        Me.ToolStripMenuItem_JMP_3.Size = New System.Drawing.Size(83, 22)
        Me.ToolStripMenuItem_JMP_3.Text = "＋2"
        '
        'ToolStripMenuItem1_分岐
        '
        Me.ToolStripMenuItem1_分岐.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_分岐_1, Me.ToolStripMenuItem_分岐_2, Me.ToolStripMenuItem_分岐_3})
        Me.ToolStripMenuItem1_分岐.Name = "ToolStripMenuItem1_分岐"
        Me.ToolStripMenuItem1_分岐.Size = New System.Drawing.Size(245, 22)
        Me.ToolStripMenuItem1_分岐.Text = "分岐元を検索"
        '
        'ToolStripMenuItem_分岐_1
        '
        Me.ToolStripMenuItem_分岐_1.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_分岐_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_分岐_1.Name = "ToolStripMenuItem_分岐_1"
        Me.ToolStripMenuItem_分岐_1.ShowShortcutKeys = False
        Me.ToolStripMenuItem_分岐_1.Size = New System.Drawing.Size(83, 22)
        Me.ToolStripMenuItem_分岐_1.Text = "±0"
        '
        'ToolStripMenuItem_分岐_2
        '
        Me.ToolStripMenuItem_分岐_2.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_分岐_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_分岐_2.Name = "ToolStripMenuItem_分岐_2"
        Me.ToolStripMenuItem_分岐_2.ShowShortcutKeys = False
        Me.ToolStripMenuItem_分岐_2.Size = New System.Drawing.Size(83, 22)
        Me.ToolStripMenuItem_分岐_2.Text = "＋1"
        '
        'ToolStripMenuItem_分岐_3
        '
        Me.ToolStripMenuItem_分岐_3.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_分岐_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_分岐_3.Name = "ToolStripMenuItem_分岐_3"
        Me.ToolStripMenuItem_分岐_3.ShowShortcutKeys = False
        Me.ToolStripMenuItem_分岐_3.Size = New System.Drawing.Size(83, 22)
        Me.ToolStripMenuItem_分岐_3.Text = "＋2"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(242, 6)
        '
        'TSM_リスト内検索
        '
        Me.TSM_リスト内検索.Name = "TSM_リスト内検索"
        Me.TSM_リスト内検索.Size = New System.Drawing.Size(245, 22)
        Me.TSM_リスト内検索.Text = "リスト内検索"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(242, 6)
        '
        '再逆アセToolStripMenuItem
        '
        Me.再逆アセToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_再逆アセ1, Me.ToolStripMenuItem_再逆アセ2})
        Me.再逆アセToolStripMenuItem.Name = "再逆アセToolStripMenuItem"
        Me.再逆アセToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.再逆アセToolStripMenuItem.Text = "再逆アセンブル"
        '
        'ToolStripMenuItem_再逆アセ1
        '
        Me.ToolStripMenuItem_再逆アセ1.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_再逆アセ1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_再逆アセ1.Name = "ToolStripMenuItem_再逆アセ1"
        Me.ToolStripMenuItem_再逆アセ1.Size = New System.Drawing.Size(91, 22)
        Me.ToolStripMenuItem_再逆アセ1.Text = "＋1"
        '
        'ToolStripMenuItem_再逆アセ2
        '
        Me.ToolStripMenuItem_再逆アセ2.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_再逆アセ2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_再逆アセ2.Name = "ToolStripMenuItem_再逆アセ2"
        Me.ToolStripMenuItem_再逆アセ2.Size = New System.Drawing.Size(91, 22)
        Me.ToolStripMenuItem_再逆アセ2.Text = "＋2"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(242, 6)
        '
        'ToolStripMenuItem_M1
        '
        Me.ToolStripMenuItem_M1.Name = "ToolStripMenuItem_M1"
        Me.ToolStripMenuItem_M1.Size = New System.Drawing.Size(245, 22)
        Me.ToolStripMenuItem_M1.Text = "[M1]アドレスをメモリー"
        '
        'ToolStripMenuItem_M2
        '
        Me.ToolStripMenuItem_M2.Name = "ToolStripMenuItem_M2"
        Me.ToolStripMenuItem_M2.Size = New System.Drawing.Size(245, 22)
        Me.ToolStripMenuItem_M2.Text = "[M2]アドレスをメモリー"
        '
        'ToolStripMenuItem_M1M2
        '
        Me.ToolStripMenuItem_M1M2.Name = "ToolStripMenuItem_M1M2"
        Me.ToolStripMenuItem_M1M2.Size = New System.Drawing.Size(245, 22)
        Me.ToolStripMenuItem_M1M2.Text = "[M1]/[M2]を切り替える"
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
        Me.行削除ToolStripMenuItem.Text = "選択行 削除"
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
        Me.TextBox_リスト3_マーキング1.Size = New System.Drawing.Size(33, 19)
        Me.TextBox_リスト3_マーキング1.TabIndex = 2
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
        Me.TextBox_リスト3_アドレスジャンプ.TabIndex = 7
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
        'ComboBox_io
        '
        Me.ComboBox_io.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_io.Enabled = False
        Me.ComboBox_io.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox_io.FormattingEnabled = True
        Me.ComboBox_io.Location = New System.Drawing.Point(10, 32)
        Me.ComboBox_io.MaxDropDownItems = 55
        Me.ComboBox_io.Name = "ComboBox_io"
        Me.ComboBox_io.Size = New System.Drawing.Size(154, 20)
        Me.ComboBox_io.TabIndex = 1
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
        'Label_CALL別1000単位_1
        '
        Me.Label_CALL別1000単位_1.AutoSize = True
        Me.Label_CALL別1000単位_1.Enabled = False
        Me.Label_CALL別1000単位_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_CALL別1000単位_1.Location = New System.Drawing.Point(8, 117)
        Me.Label_CALL別1000単位_1.Name = "Label_CALL別1000単位_1"
        Me.Label_CALL別1000単位_1.Size = New System.Drawing.Size(11, 11)
        Me.Label_CALL別1000単位_1.TabIndex = 15
        Me.Label_CALL別1000単位_1.Text = "$"
        '
        'Label_オペコード
        '
        Me.Label_オペコード.AutoSize = True
        Me.Label_オペコード.Enabled = False
        Me.Label_オペコード.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_オペコード.Location = New System.Drawing.Point(27, 212)
        Me.Label_オペコード.Name = "Label_オペコード"
        Me.Label_オペコード.Size = New System.Drawing.Size(29, 11)
        Me.Label_オペコード.TabIndex = 25
        Me.Label_オペコード.Text = "code"
        '
        'NumericUpDown_コード3行_2行
        '
        Me.NumericUpDown_コード3行_2行.BackColor = System.Drawing.SystemColors.Window
        Me.NumericUpDown_コード3行_2行.Enabled = False
        Me.NumericUpDown_コード3行_2行.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown_コード3行_2行.Location = New System.Drawing.Point(82, 76)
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
        Me.NumericUpDown_コード3行_1行.Location = New System.Drawing.Point(29, 76)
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
        Me.TextBox_コード3行_3行.Location = New System.Drawing.Point(116, 76)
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
        Me.TextBox_コード3行_2行.Location = New System.Drawing.Point(63, 76)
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
        Me.TextBox_コード3行_1行.Location = New System.Drawing.Point(10, 76)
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
        Me.RadioButton_コード3行.Location = New System.Drawing.Point(5, 59)
        Me.RadioButton_コード3行.Name = "RadioButton_コード3行"
        Me.RadioButton_コード3行.Size = New System.Drawing.Size(91, 16)
        Me.RadioButton_コード3行.TabIndex = 7
        Me.RadioButton_コード3行.Text = "オペコード 3行"
        Me.RadioButton_コード3行.UseVisualStyleBackColor = True
        '
        'TextBox_オペランド
        '
        Me.TextBox_オペランド.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_オペランド.Enabled = False
        Me.TextBox_オペランド.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_オペランド.Location = New System.Drawing.Point(116, 208)
        Me.TextBox_オペランド.MaxLength = 4
        Me.TextBox_オペランド.Name = "TextBox_オペランド"
        Me.TextBox_オペランド.Size = New System.Drawing.Size(36, 18)
        Me.TextBox_オペランド.TabIndex = 28
        '
        'RadioButton_コードランド
        '
        Me.RadioButton_コードランド.AutoSize = True
        Me.RadioButton_コードランド.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_コードランド.ForeColor = System.Drawing.Color.Blue
        Me.RadioButton_コードランド.Location = New System.Drawing.Point(5, 154)
        Me.RadioButton_コードランド.Name = "RadioButton_コードランド"
        Me.RadioButton_コードランド.Size = New System.Drawing.Size(120, 16)
        Me.RadioButton_コードランド.TabIndex = 19
        Me.RadioButton_コードランド.Text = "オペコード・オペランド"
        Me.RadioButton_コードランド.UseVisualStyleBackColor = True
        '
        'TextBox_オペコード
        '
        Me.TextBox_オペコード.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_オペコード.Enabled = False
        Me.TextBox_オペコード.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_オペコード.Location = New System.Drawing.Point(59, 208)
        Me.TextBox_オペコード.MaxLength = 2
        Me.TextBox_オペコード.Name = "TextBox_オペコード"
        Me.TextBox_オペコード.Size = New System.Drawing.Size(20, 18)
        Me.TextBox_オペコード.TabIndex = 26
        '
        'ListView_ROMアドレス検索
        '
        Me.ListView_ROMアドレス検索.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ListView_ROMアドレス検索.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListView_ROMアドレス検索.FullRowSelect = True
        Me.ListView_ROMアドレス検索.HideSelection = False
        Me.ListView_ROMアドレス検索.Location = New System.Drawing.Point(8, 282)
        Me.ListView_ROMアドレス検索.MultiSelect = False
        Me.ListView_ROMアドレス検索.Name = "ListView_ROMアドレス検索"
        Me.ListView_ROMアドレス検索.Size = New System.Drawing.Size(156, 351)
        Me.ListView_ROMアドレス検索.TabIndex = 35
        Me.ListView_ROMアドレス検索.UseCompatibleStateImageBehavior = False
        '
        'Button_ROM検索_クリア
        '
        Me.Button_ROM検索_クリア.Location = New System.Drawing.Point(5, 232)
        Me.Button_ROM検索_クリア.Name = "Button_ROM検索_クリア"
        Me.Button_ROM検索_クリア.Size = New System.Drawing.Size(50, 23)
        Me.Button_ROM検索_クリア.TabIndex = 32
        Me.Button_ROM検索_クリア.Text = "クリア↓"
        Me.Button_ROM検索_クリア.UseVisualStyleBackColor = True
        '
        'Button_ROM検索
        '
        Me.Button_ROM検索.Location = New System.Drawing.Point(61, 232)
        Me.Button_ROM検索.Name = "Button_ROM検索"
        Me.Button_ROM検索.Size = New System.Drawing.Size(103, 23)
        Me.Button_ROM検索.TabIndex = 33
        Me.Button_ROM検索.Text = "検索"
        Me.Button_ROM検索.UseVisualStyleBackColor = True
        '
        'CheckBox_コードランド_1000h
        '
        Me.CheckBox_コードランド_1000h.AutoSize = True
        Me.CheckBox_コードランド_1000h.Enabled = False
        Me.CheckBox_コードランド_1000h.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CheckBox_コードランド_1000h.Location = New System.Drawing.Point(52, 171)
        Me.CheckBox_コードランド_1000h.Name = "CheckBox_コードランド_1000h"
        Me.CheckBox_コードランド_1000h.Size = New System.Drawing.Size(78, 15)
        Me.CheckBox_コードランド_1000h.TabIndex = 21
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
        Me.CheckBox_コードランド_ALL.Location = New System.Drawing.Point(10, 171)
        Me.CheckBox_コードランド_ALL.Name = "CheckBox_コードランド_ALL"
        Me.CheckBox_コードランド_ALL.Size = New System.Drawing.Size(42, 15)
        Me.CheckBox_コードランド_ALL.TabIndex = 20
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
        Me.CheckBox_CALL別1000単位_重複.Location = New System.Drawing.Point(10, 136)
        Me.CheckBox_CALL別1000単位_重複.Name = "CheckBox_CALL別1000単位_重複"
        Me.CheckBox_CALL別1000単位_重複.Size = New System.Drawing.Size(48, 15)
        Me.CheckBox_CALL別1000単位_重複.TabIndex = 17
        Me.CheckBox_CALL別1000単位_重複.Text = "重削"
        Me.CheckBox_CALL別1000単位_重複.UseVisualStyleBackColor = True
        '
        'ComboBox_CALL別1000単位
        '
        Me.ComboBox_CALL別1000単位.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_CALL別1000単位.Enabled = False
        Me.ComboBox_CALL別1000単位.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox_CALL別1000単位.FormattingEnabled = True
        Me.ComboBox_CALL別1000単位.Location = New System.Drawing.Point(75, 133)
        Me.ComboBox_CALL別1000単位.Name = "ComboBox_CALL別1000単位"
        Me.ComboBox_CALL別1000単位.Size = New System.Drawing.Size(89, 20)
        Me.ComboBox_CALL別1000単位.TabIndex = 18
        '
        'Label2_コードランド_1000h
        '
        Me.Label2_コードランド_1000h.AutoSize = True
        Me.Label2_コードランド_1000h.Enabled = False
        Me.Label2_コードランド_1000h.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2_コードランド_1000h.Location = New System.Drawing.Point(61, 192)
        Me.Label2_コードランド_1000h.Name = "Label2_コードランド_1000h"
        Me.Label2_コードランド_1000h.Size = New System.Drawing.Size(71, 11)
        Me.Label2_コードランド_1000h.TabIndex = 24
        Me.Label2_コードランド_1000h.Text = "000 - $0FFF"
        '
        'NumericUpDown_コードランド_1000h
        '
        Me.NumericUpDown_コードランド_1000h.BackColor = System.Drawing.SystemColors.Window
        Me.NumericUpDown_コードランド_1000h.Enabled = False
        Me.NumericUpDown_コードランド_1000h.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown_コードランド_1000h.Hexadecimal = True
        Me.NumericUpDown_コードランド_1000h.Location = New System.Drawing.Point(20, 188)
        Me.NumericUpDown_コードランド_1000h.Name = "NumericUpDown_コードランド_1000h"
        Me.NumericUpDown_コードランド_1000h.ReadOnly = True
        Me.NumericUpDown_コードランド_1000h.Size = New System.Drawing.Size(40, 18)
        Me.NumericUpDown_コードランド_1000h.TabIndex = 23
        Me.NumericUpDown_コードランド_1000h.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        'Label1_コードランド_1000h
        '
        Me.Label1_コードランド_1000h.AutoSize = True
        Me.Label1_コードランド_1000h.Enabled = False
        Me.Label1_コードランド_1000h.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1_コードランド_1000h.Location = New System.Drawing.Point(8, 192)
        Me.Label1_コードランド_1000h.Name = "Label1_コードランド_1000h"
        Me.Label1_コードランド_1000h.Size = New System.Drawing.Size(11, 11)
        Me.Label1_コードランド_1000h.TabIndex = 22
        Me.Label1_コードランド_1000h.Text = "$"
        '
        'Label_CALL別1000単位_2
        '
        Me.Label_CALL別1000単位_2.AutoSize = True
        Me.Label_CALL別1000単位_2.Enabled = False
        Me.Label_CALL別1000単位_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_CALL別1000単位_2.Location = New System.Drawing.Point(62, 117)
        Me.Label_CALL別1000単位_2.Name = "Label_CALL別1000単位_2"
        Me.Label_CALL別1000単位_2.Size = New System.Drawing.Size(71, 11)
        Me.Label_CALL別1000単位_2.TabIndex = 16
        Me.Label_CALL別1000単位_2.Text = "000 - $0FFF"
        '
        'NumericUpDown_CALL別1000単位
        '
        Me.NumericUpDown_CALL別1000単位.BackColor = System.Drawing.SystemColors.Window
        Me.NumericUpDown_CALL別1000単位.Enabled = False
        Me.NumericUpDown_CALL別1000単位.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown_CALL別1000単位.Hexadecimal = True
        Me.NumericUpDown_CALL別1000単位.Location = New System.Drawing.Point(20, 113)
        Me.NumericUpDown_CALL別1000単位.Name = "NumericUpDown_CALL別1000単位"
        Me.NumericUpDown_CALL別1000単位.ReadOnly = True
        Me.NumericUpDown_CALL別1000単位.Size = New System.Drawing.Size(40, 18)
        Me.NumericUpDown_CALL別1000単位.TabIndex = 14
        Me.NumericUpDown_CALL別1000単位.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RadioButton_CALL別1000単位
        '
        Me.RadioButton_CALL別1000単位.AutoSize = True
        Me.RadioButton_CALL別1000単位.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_CALL別1000単位.ForeColor = System.Drawing.Color.Blue
        Me.RadioButton_CALL別1000単位.Location = New System.Drawing.Point(5, 96)
        Me.RadioButton_CALL別1000単位.Name = "RadioButton_CALL別1000単位"
        Me.RadioButton_CALL別1000単位.Size = New System.Drawing.Size(132, 16)
        Me.RadioButton_CALL別1000単位.TabIndex = 13
        Me.RadioButton_CALL別1000単位.Text = "JSR/JMP 1000h単位"
        Me.RadioButton_CALL別1000単位.UseVisualStyleBackColor = True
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
        Me.TabPage_リスト1.Size = New System.Drawing.Size(405, 529)
        Me.TabPage_リスト1.TabIndex = 0
        Me.TabPage_リスト1.Text = " MAP:--------- "
        Me.TabPage_リスト1.UseVisualStyleBackColor = True
        '
        'Button_リスト1_アドレスクリア
        '
        Me.Button_リスト1_アドレスクリア.Enabled = False
        Me.Button_リスト1_アドレスクリア.Location = New System.Drawing.Point(349, 25)
        Me.Button_リスト1_アドレスクリア.Name = "Button_リスト1_アドレスクリア"
        Me.Button_リスト1_アドレスクリア.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト1_アドレスクリア.TabIndex = 24
        Me.Button_リスト1_アドレスクリア.Text = "X"
        Me.Button_リスト1_アドレスクリア.UseVisualStyleBackColor = True
        '
        'Button_TCL_BM1
        '
        Me.Button_TCL_BM1.Enabled = False
        Me.Button_TCL_BM1.Location = New System.Drawing.Point(204, 3)
        Me.Button_TCL_BM1.Name = "Button_TCL_BM1"
        Me.Button_TCL_BM1.Size = New System.Drawing.Size(25, 23)
        Me.Button_TCL_BM1.TabIndex = 24
        Me.Button_TCL_BM1.Text = "X"
        Me.Button_TCL_BM1.UseVisualStyleBackColor = True
        '
        'Button_JP_BM1
        '
        Me.Button_JP_BM1.Enabled = False
        Me.Button_JP_BM1.Location = New System.Drawing.Point(230, 25)
        Me.Button_JP_BM1.Name = "Button_JP_BM1"
        Me.Button_JP_BM1.Size = New System.Drawing.Size(25, 23)
        Me.Button_JP_BM1.TabIndex = 23
        Me.Button_JP_BM1.Text = "JP"
        Me.Button_JP_BM1.UseVisualStyleBackColor = True
        '
        'Button_CL_BM1
        '
        Me.Button_CL_BM1.Enabled = False
        Me.Button_CL_BM1.Location = New System.Drawing.Point(204, 25)
        Me.Button_CL_BM1.Name = "Button_CL_BM1"
        Me.Button_CL_BM1.Size = New System.Drawing.Size(25, 23)
        Me.Button_CL_BM1.TabIndex = 22
        Me.Button_CL_BM1.Text = "X"
        Me.Button_CL_BM1.UseVisualStyleBackColor = True
        '
        'Button_BM1
        '
        Me.Button_BM1.Enabled = False
        Me.Button_BM1.Location = New System.Drawing.Point(230, 3)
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
        Me.ComboBox_BM1.Location = New System.Drawing.Point(154, 27)
        Me.ComboBox_BM1.Name = "ComboBox_BM1"
        Me.ComboBox_BM1.Size = New System.Drawing.Size(47, 20)
        Me.ComboBox_BM1.TabIndex = 20
        '
        'TextBox_BM1
        '
        Me.TextBox_BM1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_BM1.Enabled = False
        Me.TextBox_BM1.Location = New System.Drawing.Point(154, 5)
        Me.TextBox_BM1.MaxLength = 4
        Me.TextBox_BM1.Name = "TextBox_BM1"
        Me.TextBox_BM1.Size = New System.Drawing.Size(33, 19)
        Me.TextBox_BM1.TabIndex = 19
        '
        'Buttonリスト1_マーキングクリア2
        '
        Me.Buttonリスト1_マーキングクリア2.Enabled = False
        Me.Buttonリスト1_マーキングクリア2.Location = New System.Drawing.Point(78, 25)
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
        Me.Buttonリスト1_マーキングクリア1.Location = New System.Drawing.Point(78, 3)
        Me.Buttonリスト1_マーキングクリア1.Name = "Buttonリスト1_マーキングクリア1"
        Me.Buttonリスト1_マーキングクリア1.Size = New System.Drawing.Size(25, 23)
        Me.Buttonリスト1_マーキングクリア1.TabIndex = 12
        Me.Buttonリスト1_マーキングクリア1.Text = "X"
        Me.Buttonリスト1_マーキングクリア1.UseVisualStyleBackColor = True
        '
        'Button_リスト1_アドレスジャンプ
        '
        Me.Button_リスト1_アドレスジャンプ.Enabled = False
        Me.Button_リスト1_アドレスジャンプ.Location = New System.Drawing.Point(376, 25)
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
        Me.Label_リストからリスト1.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_リストからリスト1.Location = New System.Drawing.Point(268, 8)
        Me.Label_リストからリスト1.Name = "Label_リストからリスト1"
        Me.Label_リストからリスト1.Size = New System.Drawing.Size(131, 11)
        Me.Label_リストからリスト1.TabIndex = 4
        Me.Label_リストからリスト1.Text = "リスト-(----) → ----"
        '
        'ListView_リスト1_アセンブラ表示
        '
        Me.ListView_リスト1_アセンブラ表示.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_リスト1_アセンブラ表示.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView_リスト1_アセンブラ表示.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListView_リスト1_アセンブラ表示.ForeColor = System.Drawing.Color.Black
        Me.ListView_リスト1_アセンブラ表示.FullRowSelect = True
        Me.ListView_リスト1_アセンブラ表示.HideSelection = False
        Me.ListView_リスト1_アセンブラ表示.Location = New System.Drawing.Point(1, 49)
        Me.ListView_リスト1_アセンブラ表示.MultiSelect = False
        Me.ListView_リスト1_アセンブラ表示.Name = "ListView_リスト1_アセンブラ表示"
        Me.ListView_リスト1_アセンブラ表示.Size = New System.Drawing.Size(401, 480)
        Me.ListView_リスト1_アセンブラ表示.TabIndex = 0
        Me.ListView_リスト1_アセンブラ表示.UseCompatibleStateImageBehavior = False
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
        Me.TextBox_リスト1_マーキング1.Size = New System.Drawing.Size(33, 19)
        Me.TextBox_リスト1_マーキング1.TabIndex = 1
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
        Me.TextBox_リスト1_アドレスジャンプ.TabIndex = 10
        '
        'Button_リスト1_マーキング戻る2
        '
        Me.Button_リスト1_マーキング戻る2.Enabled = False
        Me.Button_リスト1_マーキング戻る2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_リスト1_マーキング戻る2.Location = New System.Drawing.Point(104, 25)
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
        Me.Label_リスト1_アドレスジャンプ.Location = New System.Drawing.Point(278, 30)
        Me.Label_リスト1_アドレスジャンプ.Name = "Label_リスト1_アドレスジャンプ"
        Me.Label_リスト1_アドレスジャンプ.Size = New System.Drawing.Size(29, 12)
        Me.Label_リスト1_アドレスジャンプ.TabIndex = 9
        Me.Label_リスト1_アドレスジャンプ.Text = "ADDR"
        '
        'Button_リスト1_マーキング戻る1
        '
        Me.Button_リスト1_マーキング戻る1.Enabled = False
        Me.Button_リスト1_マーキング戻る1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_リスト1_マーキング戻る1.Location = New System.Drawing.Point(104, 3)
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
        Me.TextBox_リスト1_マーキング2.Size = New System.Drawing.Size(33, 19)
        Me.TextBox_リスト1_マーキング2.TabIndex = 6
        '
        'ListView_リスト4_アセンブラ表示
        '
        Me.ListView_リスト4_アセンブラ表示.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_リスト4_アセンブラ表示.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView_リスト4_アセンブラ表示.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListView_リスト4_アセンブラ表示.FullRowSelect = True
        Me.ListView_リスト4_アセンブラ表示.HideSelection = False
        Me.ListView_リスト4_アセンブラ表示.Location = New System.Drawing.Point(1, 49)
        Me.ListView_リスト4_アセンブラ表示.MultiSelect = False
        Me.ListView_リスト4_アセンブラ表示.Name = "ListView_リスト4_アセンブラ表示"
        Me.ListView_リスト4_アセンブラ表示.Size = New System.Drawing.Size(401, 481)
        Me.ListView_リスト4_アセンブラ表示.TabIndex = 8
        Me.ListView_リスト4_アセンブラ表示.UseCompatibleStateImageBehavior = False
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage_リスト1)
        Me.TabControl1.Controls.Add(Me.TabPage_リスト2)
        Me.TabControl1.Controls.Add(Me.TabPage_リスト3)
        Me.TabControl1.Controls.Add(Me.TabPage_リスト4)
        Me.TabControl1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(6, 78)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(413, 555)
        Me.TabControl1.TabIndex = 0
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
        Me.TabPage_リスト2.Size = New System.Drawing.Size(405, 529)
        Me.TabPage_リスト2.TabIndex = 1
        Me.TabPage_リスト2.Text = " MAP:--------- "
        Me.TabPage_リスト2.UseVisualStyleBackColor = True
        '
        'Button_リスト2_アドレスクリア
        '
        Me.Button_リスト2_アドレスクリア.Enabled = False
        Me.Button_リスト2_アドレスクリア.Location = New System.Drawing.Point(349, 25)
        Me.Button_リスト2_アドレスクリア.Name = "Button_リスト2_アドレスクリア"
        Me.Button_リスト2_アドレスクリア.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト2_アドレスクリア.TabIndex = 25
        Me.Button_リスト2_アドレスクリア.Text = "X"
        Me.Button_リスト2_アドレスクリア.UseVisualStyleBackColor = True
        '
        'Button_TCL_BM2
        '
        Me.Button_TCL_BM2.Enabled = False
        Me.Button_TCL_BM2.Location = New System.Drawing.Point(204, 3)
        Me.Button_TCL_BM2.Name = "Button_TCL_BM2"
        Me.Button_TCL_BM2.Size = New System.Drawing.Size(25, 23)
        Me.Button_TCL_BM2.TabIndex = 25
        Me.Button_TCL_BM2.Text = "X"
        Me.Button_TCL_BM2.UseVisualStyleBackColor = True
        '
        'Button_JP_BM2
        '
        Me.Button_JP_BM2.Enabled = False
        Me.Button_JP_BM2.Location = New System.Drawing.Point(230, 25)
        Me.Button_JP_BM2.Name = "Button_JP_BM2"
        Me.Button_JP_BM2.Size = New System.Drawing.Size(25, 23)
        Me.Button_JP_BM2.TabIndex = 23
        Me.Button_JP_BM2.Text = "JP"
        Me.Button_JP_BM2.UseVisualStyleBackColor = True
        '
        'Button_CL_BM2
        '
        Me.Button_CL_BM2.Enabled = False
        Me.Button_CL_BM2.Location = New System.Drawing.Point(204, 25)
        Me.Button_CL_BM2.Name = "Button_CL_BM2"
        Me.Button_CL_BM2.Size = New System.Drawing.Size(25, 23)
        Me.Button_CL_BM2.TabIndex = 22
        Me.Button_CL_BM2.Text = "X"
        Me.Button_CL_BM2.UseVisualStyleBackColor = True
        '
        'Button_BM2
        '
        Me.Button_BM2.Enabled = False
        Me.Button_BM2.Location = New System.Drawing.Point(230, 3)
        Me.Button_BM2.Name = "Button_BM2"
        Me.Button_BM2.Size = New System.Drawing.Size(25, 23)
        Me.Button_BM2.TabIndex = 21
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
        Me.ComboBox_BM2.TabIndex = 20
        '
        'TextBox_BM2
        '
        Me.TextBox_BM2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_BM2.Enabled = False
        Me.TextBox_BM2.Location = New System.Drawing.Point(154, 5)
        Me.TextBox_BM2.MaxLength = 4
        Me.TextBox_BM2.Name = "TextBox_BM2"
        Me.TextBox_BM2.Size = New System.Drawing.Size(33, 19)
        Me.TextBox_BM2.TabIndex = 19
        '
        'Buttonリスト2_マーキングクリア2
        '
        Me.Buttonリスト2_マーキングクリア2.Enabled = False
        Me.Buttonリスト2_マーキングクリア2.Location = New System.Drawing.Point(78, 25)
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
        Me.Buttonリスト2_マーキングクリア1.Location = New System.Drawing.Point(78, 3)
        Me.Buttonリスト2_マーキングクリア1.Name = "Buttonリスト2_マーキングクリア1"
        Me.Buttonリスト2_マーキングクリア1.Size = New System.Drawing.Size(25, 23)
        Me.Buttonリスト2_マーキングクリア1.TabIndex = 14
        Me.Buttonリスト2_マーキングクリア1.Text = "X"
        Me.Buttonリスト2_マーキングクリア1.UseVisualStyleBackColor = True
        '
        'Button_リスト2_アドレスジャンプ
        '
        Me.Button_リスト2_アドレスジャンプ.Enabled = False
        Me.Button_リスト2_アドレスジャンプ.Location = New System.Drawing.Point(376, 25)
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
        Me.Label_リストからリスト2.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_リストからリスト2.Location = New System.Drawing.Point(268, 8)
        Me.Label_リストからリスト2.Name = "Label_リストからリスト2"
        Me.Label_リストからリスト2.Size = New System.Drawing.Size(131, 11)
        Me.Label_リストからリスト2.TabIndex = 0
        Me.Label_リストからリスト2.Text = "リスト-(----) → ----"
        '
        'ListView_リスト2_アセンブラ表示
        '
        Me.ListView_リスト2_アセンブラ表示.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_リスト2_アセンブラ表示.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView_リスト2_アセンブラ表示.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListView_リスト2_アセンブラ表示.FullRowSelect = True
        Me.ListView_リスト2_アセンブラ表示.HideSelection = False
        Me.ListView_リスト2_アセンブラ表示.Location = New System.Drawing.Point(1, 49)
        Me.ListView_リスト2_アセンブラ表示.MultiSelect = False
        Me.ListView_リスト2_アセンブラ表示.Name = "ListView_リスト2_アセンブラ表示"
        Me.ListView_リスト2_アセンブラ表示.Size = New System.Drawing.Size(401, 481)
        Me.ListView_リスト2_アセンブラ表示.TabIndex = 8
        Me.ListView_リスト2_アセンブラ表示.UseCompatibleStateImageBehavior = False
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
        Me.TextBox_リスト2_マーキング1.Size = New System.Drawing.Size(33, 19)
        Me.TextBox_リスト2_マーキング1.TabIndex = 2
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
        Me.TextBox_リスト2_アドレスジャンプ.TabIndex = 7
        '
        'Button_リスト2_マーキング戻る2
        '
        Me.Button_リスト2_マーキング戻る2.Enabled = False
        Me.Button_リスト2_マーキング戻る2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_リスト2_マーキング戻る2.Location = New System.Drawing.Point(104, 25)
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
        Me.TextBox_リスト2_マーキング2.Size = New System.Drawing.Size(33, 19)
        Me.TextBox_リスト2_マーキング2.TabIndex = 5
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
        Me.TabPage_リスト3.Size = New System.Drawing.Size(405, 529)
        Me.TabPage_リスト3.TabIndex = 2
        Me.TabPage_リスト3.Text = " MAP:--------- "
        Me.TabPage_リスト3.UseVisualStyleBackColor = True
        '
        'Button_リスト3_アドレスクリア
        '
        Me.Button_リスト3_アドレスクリア.Enabled = False
        Me.Button_リスト3_アドレスクリア.Location = New System.Drawing.Point(349, 25)
        Me.Button_リスト3_アドレスクリア.Name = "Button_リスト3_アドレスクリア"
        Me.Button_リスト3_アドレスクリア.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト3_アドレスクリア.TabIndex = 64
        Me.Button_リスト3_アドレスクリア.Text = "X"
        Me.Button_リスト3_アドレスクリア.UseVisualStyleBackColor = True
        '
        'Button_TCL_BM3
        '
        Me.Button_TCL_BM3.Enabled = False
        Me.Button_TCL_BM3.Location = New System.Drawing.Point(204, 3)
        Me.Button_TCL_BM3.Name = "Button_TCL_BM3"
        Me.Button_TCL_BM3.Size = New System.Drawing.Size(25, 23)
        Me.Button_TCL_BM3.TabIndex = 64
        Me.Button_TCL_BM3.Text = "X"
        Me.Button_TCL_BM3.UseVisualStyleBackColor = True
        '
        'Button_JP_BM3
        '
        Me.Button_JP_BM3.Enabled = False
        Me.Button_JP_BM3.Location = New System.Drawing.Point(230, 25)
        Me.Button_JP_BM3.Name = "Button_JP_BM3"
        Me.Button_JP_BM3.Size = New System.Drawing.Size(25, 23)
        Me.Button_JP_BM3.TabIndex = 63
        Me.Button_JP_BM3.Text = "JP"
        Me.Button_JP_BM3.UseVisualStyleBackColor = True
        '
        'Button_CL_BM3
        '
        Me.Button_CL_BM3.Enabled = False
        Me.Button_CL_BM3.Location = New System.Drawing.Point(204, 25)
        Me.Button_CL_BM3.Name = "Button_CL_BM3"
        Me.Button_CL_BM3.Size = New System.Drawing.Size(25, 23)
        Me.Button_CL_BM3.TabIndex = 62
        Me.Button_CL_BM3.Text = "X"
        Me.Button_CL_BM3.UseVisualStyleBackColor = True
        '
        'Button_BM3
        '
        Me.Button_BM3.Enabled = False
        Me.Button_BM3.Location = New System.Drawing.Point(230, 3)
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
        Me.ComboBox_BM3.Location = New System.Drawing.Point(154, 27)
        Me.ComboBox_BM3.Name = "ComboBox_BM3"
        Me.ComboBox_BM3.Size = New System.Drawing.Size(47, 20)
        Me.ComboBox_BM3.TabIndex = 60
        '
        'TextBox_BM3
        '
        Me.TextBox_BM3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_BM3.Enabled = False
        Me.TextBox_BM3.Location = New System.Drawing.Point(154, 5)
        Me.TextBox_BM3.MaxLength = 4
        Me.TextBox_BM3.Name = "TextBox_BM3"
        Me.TextBox_BM3.Size = New System.Drawing.Size(33, 19)
        Me.TextBox_BM3.TabIndex = 59
        '
        'Buttonリスト3_マーキングクリア2
        '
        Me.Buttonリスト3_マーキングクリア2.Enabled = False
        Me.Buttonリスト3_マーキングクリア2.Location = New System.Drawing.Point(78, 25)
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
        Me.Buttonリスト3_マーキングクリア1.Location = New System.Drawing.Point(78, 3)
        Me.Buttonリスト3_マーキングクリア1.Name = "Buttonリスト3_マーキングクリア1"
        Me.Buttonリスト3_マーキングクリア1.Size = New System.Drawing.Size(25, 23)
        Me.Buttonリスト3_マーキングクリア1.TabIndex = 57
        Me.Buttonリスト3_マーキングクリア1.Text = "X"
        Me.Buttonリスト3_マーキングクリア1.UseVisualStyleBackColor = True
        '
        'Button_リスト3_アドレスジャンプ
        '
        Me.Button_リスト3_アドレスジャンプ.Enabled = False
        Me.Button_リスト3_アドレスジャンプ.Location = New System.Drawing.Point(376, 25)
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
        Me.TextBox_リスト3_マーキング2.Size = New System.Drawing.Size(33, 19)
        Me.TextBox_リスト3_マーキング2.TabIndex = 5
        '
        'TabPage_リスト4
        '
        Me.TabPage_リスト4.BackColor = System.Drawing.Color.Transparent
        Me.TabPage_リスト4.Controls.Add(Me.Button_リスト4_アドレスクリア)
        Me.TabPage_リスト4.Controls.Add(Me.Button_TCL_BM4)
        Me.TabPage_リスト4.Controls.Add(Me.Button_JP_BM4)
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
        Me.TabPage_リスト4.Size = New System.Drawing.Size(405, 529)
        Me.TabPage_リスト4.TabIndex = 3
        Me.TabPage_リスト4.Text = " MAP:--------- "
        Me.TabPage_リスト4.UseVisualStyleBackColor = True
        '
        'Button_リスト4_アドレスクリア
        '
        Me.Button_リスト4_アドレスクリア.Enabled = False
        Me.Button_リスト4_アドレスクリア.Location = New System.Drawing.Point(349, 25)
        Me.Button_リスト4_アドレスクリア.Name = "Button_リスト4_アドレスクリア"
        Me.Button_リスト4_アドレスクリア.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト4_アドレスクリア.TabIndex = 25
        Me.Button_リスト4_アドレスクリア.Text = "X"
        Me.Button_リスト4_アドレスクリア.UseVisualStyleBackColor = True
        '
        'Button_TCL_BM4
        '
        Me.Button_TCL_BM4.Enabled = False
        Me.Button_TCL_BM4.Location = New System.Drawing.Point(204, 3)
        Me.Button_TCL_BM4.Name = "Button_TCL_BM4"
        Me.Button_TCL_BM4.Size = New System.Drawing.Size(25, 23)
        Me.Button_TCL_BM4.TabIndex = 25
        Me.Button_TCL_BM4.Text = "X"
        Me.Button_TCL_BM4.UseVisualStyleBackColor = True
        '
        'Button_JP_BM4
        '
        Me.Button_JP_BM4.Enabled = False
        Me.Button_JP_BM4.Location = New System.Drawing.Point(230, 25)
        Me.Button_JP_BM4.Name = "Button_JP_BM4"
        Me.Button_JP_BM4.Size = New System.Drawing.Size(25, 23)
        Me.Button_JP_BM4.TabIndex = 23
        Me.Button_JP_BM4.Text = "JP"
        Me.Button_JP_BM4.UseVisualStyleBackColor = True
        '
        'Button_CL_BM4
        '
        Me.Button_CL_BM4.Enabled = False
        Me.Button_CL_BM4.Location = New System.Drawing.Point(204, 25)
        Me.Button_CL_BM4.Name = "Button_CL_BM4"
        Me.Button_CL_BM4.Size = New System.Drawing.Size(25, 23)
        Me.Button_CL_BM4.TabIndex = 22
        Me.Button_CL_BM4.Text = "X"
        Me.Button_CL_BM4.UseVisualStyleBackColor = True
        '
        'Button_BM4
        '
        Me.Button_BM4.Enabled = False
        Me.Button_BM4.Location = New System.Drawing.Point(230, 3)
        Me.Button_BM4.Name = "Button_BM4"
        Me.Button_BM4.Size = New System.Drawing.Size(25, 23)
        Me.Button_BM4.TabIndex = 21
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
        Me.ComboBox_BM4.TabIndex = 20
        '
        'TextBox_BM4
        '
        Me.TextBox_BM4.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_BM4.Enabled = False
        Me.TextBox_BM4.Location = New System.Drawing.Point(154, 5)
        Me.TextBox_BM4.MaxLength = 4
        Me.TextBox_BM4.Name = "TextBox_BM4"
        Me.TextBox_BM4.Size = New System.Drawing.Size(33, 19)
        Me.TextBox_BM4.TabIndex = 19
        '
        'Buttonリスト4_マーキングクリア2
        '
        Me.Buttonリスト4_マーキングクリア2.Enabled = False
        Me.Buttonリスト4_マーキングクリア2.Location = New System.Drawing.Point(78, 25)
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
        Me.Buttonリスト4_マーキングクリア1.Location = New System.Drawing.Point(78, 3)
        Me.Buttonリスト4_マーキングクリア1.Name = "Buttonリスト4_マーキングクリア1"
        Me.Buttonリスト4_マーキングクリア1.Size = New System.Drawing.Size(25, 23)
        Me.Buttonリスト4_マーキングクリア1.TabIndex = 14
        Me.Buttonリスト4_マーキングクリア1.Text = "X"
        Me.Buttonリスト4_マーキングクリア1.UseVisualStyleBackColor = True
        '
        'Button_リスト4_アドレスジャンプ
        '
        Me.Button_リスト4_アドレスジャンプ.Enabled = False
        Me.Button_リスト4_アドレスジャンプ.Location = New System.Drawing.Point(376, 25)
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
        Me.Label_リストからリスト4.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_リストからリスト4.Location = New System.Drawing.Point(268, 8)
        Me.Label_リストからリスト4.Name = "Label_リストからリスト4"
        Me.Label_リストからリスト4.Size = New System.Drawing.Size(131, 11)
        Me.Label_リストからリスト4.TabIndex = 0
        Me.Label_リストからリスト4.Text = "リスト-(----) → ----"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(575, 687)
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
        Me.GroupBox_ROM検索.Controls.Add(Me.CheckBox_検索毎にクリア)
        Me.GroupBox_ROM検索.Controls.Add(Me.Label_オペランド)
        Me.GroupBox_ROM検索.Controls.Add(Me.ComboBox_io)
        Me.GroupBox_ROM検索.Controls.Add(Me.RadioButton_IOポート)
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
        Me.GroupBox_ROM検索.Controls.Add(Me.Button_ROM検索_クリア)
        Me.GroupBox_ROM検索.Controls.Add(Me.Button_ROM検索)
        Me.GroupBox_ROM検索.Enabled = False
        Me.GroupBox_ROM検索.Location = New System.Drawing.Point(438, 27)
        Me.GroupBox_ROM検索.Name = "GroupBox_ROM検索"
        Me.GroupBox_ROM検索.Size = New System.Drawing.Size(170, 639)
        Me.GroupBox_ROM検索.TabIndex = 3
        Me.GroupBox_ROM検索.TabStop = False
        Me.GroupBox_ROM検索.Text = "アドレス検索"
        '
        'GroupBox_アセンブラ
        '
        Me.GroupBox_アセンブラ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox_アセンブラ.Controls.Add(Me.Label9)
        Me.GroupBox_アセンブラ.Controls.Add(Me.Label8)
        Me.GroupBox_アセンブラ.Controls.Add(Me.Label7)
        Me.GroupBox_アセンブラ.Controls.Add(Me.Label4)
        Me.GroupBox_アセンブラ.Controls.Add(Me.TabControl1)
        Me.GroupBox_アセンブラ.Controls.Add(Me.GpBox_設定)
        Me.GroupBox_アセンブラ.Enabled = False
        Me.GroupBox_アセンブラ.Location = New System.Drawing.Point(5, 27)
        Me.GroupBox_アセンブラ.Name = "GroupBox_アセンブラ"
        Me.GroupBox_アセンブラ.Size = New System.Drawing.Size(424, 639)
        Me.GroupBox_アセンブラ.TabIndex = 2
        Me.GroupBox_アセンブラ.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(314, 63)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(79, 12)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "リスト4(未使用)"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(213, 63)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(79, 12)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "リスト3(未使用)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(110, 63)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(79, 12)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "リスト2(未使用)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 63)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 12)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "リスト1"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.Location = New System.Drawing.Point(30, 687)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(543, 10)
        Me.ProgressBar1.TabIndex = 11
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.MenuStrip1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ファイルFToolStripMenuItem, Me.MenuItem_オプション})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(614, 26)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ファイルFToolStripMenuItem
        '
        Me.ファイルFToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ファイルを開くToolStripMenuItem, Me.ToolStripSeparator3, Me.MenuItem_保存, Me.ToolStripSeparator4, Me.MenuItem_終了})
        Me.ファイルFToolStripMenuItem.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ファイルFToolStripMenuItem.Name = "ファイルFToolStripMenuItem"
        Me.ファイルFToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.ファイルFToolStripMenuItem.Size = New System.Drawing.Size(85, 22)
        Me.ファイルFToolStripMenuItem.Text = "ファイル(&F)"
        '
        'ファイルを開くToolStripMenuItem
        '
        Me.ファイルを開くToolStripMenuItem.Name = "ファイルを開くToolStripMenuItem"
        Me.ファイルを開くToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.ファイルを開くToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.ファイルを開くToolStripMenuItem.Text = "ファイルを開く(&O)"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(219, 6)
        '
        'MenuItem_保存
        '
        Me.MenuItem_保存.Enabled = False
        Me.MenuItem_保存.Name = "MenuItem_保存"
        Me.MenuItem_保存.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.MenuItem_保存.Size = New System.Drawing.Size(222, 22)
        Me.MenuItem_保存.Text = "保存(&S)"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(219, 6)
        '
        'MenuItem_終了
        '
        Me.MenuItem_終了.Name = "MenuItem_終了"
        Me.MenuItem_終了.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.MenuItem_終了.Size = New System.Drawing.Size(222, 22)
        Me.MenuItem_終了.Text = "終了(&X)"
        '
        'MenuItem_オプション
        '
        Me.MenuItem_オプション.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem_オペコード表, Me.MenuItem_論理演算計算, Me.DSPレジスタToolStripMenuItem, Me.TMI_ファイル設定, Me.ToolStripSeparator8, Me.ToolStripMenuItem_大文字, Me.ToolStripMenuItem_小文字})
        Me.MenuItem_オプション.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MenuItem_オプション.Name = "MenuItem_オプション"
        Me.MenuItem_オプション.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.MenuItem_オプション.Size = New System.Drawing.Size(97, 22)
        Me.MenuItem_オプション.Text = "オプション(&P)"
        '
        'MenuItem_オペコード表
        '
        Me.MenuItem_オペコード表.Name = "MenuItem_オペコード表"
        Me.MenuItem_オペコード表.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.MenuItem_オペコード表.Size = New System.Drawing.Size(258, 22)
        Me.MenuItem_オペコード表.Text = "参考資料(&C)"
        '
        'MenuItem_論理演算計算
        '
        Me.MenuItem_論理演算計算.Name = "MenuItem_論理演算計算"
        Me.MenuItem_論理演算計算.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.MenuItem_論理演算計算.Size = New System.Drawing.Size(258, 22)
        Me.MenuItem_論理演算計算.Text = "論理演算(&E)"
        '
        'DSPレジスタToolStripMenuItem
        '
        Me.DSPレジスタToolStripMenuItem.Enabled = False
        Me.DSPレジスタToolStripMenuItem.Name = "DSPレジスタToolStripMenuItem"
        Me.DSPレジスタToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.DSPレジスタToolStripMenuItem.Size = New System.Drawing.Size(258, 22)
        Me.DSPレジスタToolStripMenuItem.Text = "保存直後DSPレジスタ(&D)"
        '
        'TMI_ファイル設定
        '
        Me.TMI_ファイル設定.Name = "TMI_ファイル設定"
        Me.TMI_ファイル設定.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.TMI_ファイル設定.Size = New System.Drawing.Size(258, 22)
        Me.TMI_ファイル設定.Text = "読込み設定(&F)"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(255, 6)
        '
        'ToolStripMenuItem_大文字
        '
        Me.ToolStripMenuItem_大文字.Checked = True
        Me.ToolStripMenuItem_大文字.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripMenuItem_大文字.Name = "ToolStripMenuItem_大文字"
        Me.ToolStripMenuItem_大文字.Size = New System.Drawing.Size(258, 22)
        Me.ToolStripMenuItem_大文字.Text = "大文字"
        '
        'ToolStripMenuItem_小文字
        '
        Me.ToolStripMenuItem_小文字.Name = "ToolStripMenuItem_小文字"
        Me.ToolStripMenuItem_小文字.Size = New System.Drawing.Size(258, 22)
        Me.ToolStripMenuItem_小文字.Text = "小文字"
        '
        'TxtBox_NESファイル
        '
        Me.TxtBox_NESファイル.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtBox_NESファイル.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBox_NESファイル.Location = New System.Drawing.Point(192, 3)
        Me.TxtBox_NESファイル.Name = "TxtBox_NESファイル"
        Me.TxtBox_NESファイル.ReadOnly = True
        Me.TxtBox_NESファイル.Size = New System.Drawing.Size(414, 19)
        Me.TxtBox_NESファイル.TabIndex = 1
        '
        'Lbl_REG_PC
        '
        Me.Lbl_REG_PC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Lbl_REG_PC.AutoSize = True
        Me.Lbl_REG_PC.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_REG_PC.Location = New System.Drawing.Point(104, 669)
        Me.Lbl_REG_PC.Name = "Lbl_REG_PC"
        Me.Lbl_REG_PC.Size = New System.Drawing.Size(53, 12)
        Me.Lbl_REG_PC.TabIndex = 13
        Me.Lbl_REG_PC.Text = "PC:$----"
        '
        'Lbl_REG_A
        '
        Me.Lbl_REG_A.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Lbl_REG_A.AutoSize = True
        Me.Lbl_REG_A.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_REG_A.Location = New System.Drawing.Point(160, 669)
        Me.Lbl_REG_A.Name = "Lbl_REG_A"
        Me.Lbl_REG_A.Size = New System.Drawing.Size(35, 12)
        Me.Lbl_REG_A.TabIndex = 13
        Me.Lbl_REG_A.Text = "A:$--"
        '
        'Lbl_REG_X
        '
        Me.Lbl_REG_X.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Lbl_REG_X.AutoSize = True
        Me.Lbl_REG_X.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_REG_X.Location = New System.Drawing.Point(198, 669)
        Me.Lbl_REG_X.Name = "Lbl_REG_X"
        Me.Lbl_REG_X.Size = New System.Drawing.Size(35, 12)
        Me.Lbl_REG_X.TabIndex = 13
        Me.Lbl_REG_X.Text = "X:$--"
        '
        'Lbl_REG_Y
        '
        Me.Lbl_REG_Y.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Lbl_REG_Y.AutoSize = True
        Me.Lbl_REG_Y.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_REG_Y.Location = New System.Drawing.Point(236, 669)
        Me.Lbl_REG_Y.Name = "Lbl_REG_Y"
        Me.Lbl_REG_Y.Size = New System.Drawing.Size(35, 12)
        Me.Lbl_REG_Y.TabIndex = 13
        Me.Lbl_REG_Y.Text = "Y:$--"
        '
        'Lbl_REG_PSW
        '
        Me.Lbl_REG_PSW.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Lbl_REG_PSW.AutoSize = True
        Me.Lbl_REG_PSW.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_REG_PSW.Location = New System.Drawing.Point(274, 669)
        Me.Lbl_REG_PSW.Name = "Lbl_REG_PSW"
        Me.Lbl_REG_PSW.Size = New System.Drawing.Size(107, 12)
        Me.Lbl_REG_PSW.TabIndex = 13
        Me.Lbl_REG_PSW.Text = "PSW:$--[--------]"
        '
        'Lbl_REG_SP
        '
        Me.Lbl_REG_SP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Lbl_REG_SP.AutoSize = True
        Me.Lbl_REG_SP.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_REG_SP.Location = New System.Drawing.Point(384, 669)
        Me.Lbl_REG_SP.Name = "Lbl_REG_SP"
        Me.Lbl_REG_SP.Size = New System.Drawing.Size(41, 12)
        Me.Lbl_REG_SP.TabIndex = 13
        Me.Lbl_REG_SP.Text = "SP:$--"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 669)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 12)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "保存直前レジスタ"
        '
        'Form1
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(614, 702)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Lbl_REG_SP)
        Me.Controls.Add(Me.Lbl_REG_PSW)
        Me.Controls.Add(Me.Lbl_REG_Y)
        Me.Controls.Add(Me.Lbl_REG_X)
        Me.Controls.Add(Me.Lbl_REG_A)
        Me.Controls.Add(Me.Lbl_REG_PC)
        Me.Controls.Add(Me.TxtBox_NESファイル)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.GroupBox_ROM検索)
        Me.Controls.Add(Me.GroupBox_アセンブラ)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "SNES SPC700逆アセンブラ V0.13"
        Me.GpBox_設定.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.NumericUpDown_コード3行_2行, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_コード3行_1行, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_コードランド_1000h, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_CALL別1000単位, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_リスト1.ResumeLayout(False)
        Me.TabPage_リスト1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage_リスト2.ResumeLayout(False)
        Me.TabPage_リスト2.PerformLayout()
        Me.TabPage_リスト3.ResumeLayout(False)
        Me.TabPage_リスト3.PerformLayout()
        Me.TabPage_リスト4.ResumeLayout(False)
        Me.TabPage_リスト4.PerformLayout()
        Me.GroupBox_ROM検索.ResumeLayout(False)
        Me.GroupBox_ROM検索.PerformLayout()
        Me.GroupBox_アセンブラ.ResumeLayout(False)
        Me.GroupBox_アセンブラ.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
