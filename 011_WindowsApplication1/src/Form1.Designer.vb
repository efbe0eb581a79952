Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox_アセンブラ = New System.Windows.Forms.GroupBox()
        Me.Label_リスト3_B_ROM = New System.Windows.Forms.Label()
        Me.Label_リスト2_B_ROM = New System.Windows.Forms.Label()
        Me.Label_リスト1_B_ROM = New System.Windows.Forms.Label()
        Me.Label_リスト3 = New System.Windows.Forms.Label()
        Me.Label_リスト2 = New System.Windows.Forms.Label()
        Me.Label_リスト1 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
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
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem_JSR = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_JSR_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_JSR_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_JSR_3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_JSR_4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_JMP = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_JMP_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_JMP_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_JMP_3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_JMP_4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1_分岐 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_分岐_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_分岐_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_分岐_3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_分岐_4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSM_リスト内検索 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.再逆アセンブルToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_再逆アセ1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_再逆アセ2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_再逆アセ3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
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
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_チェック青 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_チェック赤 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1_チェック黄 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_チェック外す = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_チェック緑 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_チェックオレンジ = New System.Windows.Forms.ToolStripMenuItem()
        Me.RadioButton_リスト1_マーキング1 = New System.Windows.Forms.RadioButton()
        Me.TextBox_リスト1_マーキング1 = New System.Windows.Forms.TextBox()
        Me.TextBox_リスト1_アドレスジャンプ = New System.Windows.Forms.TextBox()
        Me.Button_リスト1_マーキング戻る2 = New System.Windows.Forms.Button()
        Me.Label_リスト1_アドレスジャンプ = New System.Windows.Forms.Label()
        Me.Button_リスト1_マーキング戻る1 = New System.Windows.Forms.Button()
        Me.RadioButton_リスト1_マーキング2 = New System.Windows.Forms.RadioButton()
        Me.TextBox_リスト1_マーキング2 = New System.Windows.Forms.TextBox()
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
        Me.Label_リストからリスト3 = New System.Windows.Forms.Label()
        Me.ListView_リスト3_アセンブラ表示 = New System.Windows.Forms.ListView()
        Me.RadioButton_リスト3_マーキング1 = New System.Windows.Forms.RadioButton()
        Me.TextBox_リスト3_マーキング1 = New System.Windows.Forms.TextBox()
        Me.TextBox_リスト3_アドレスジャンプ = New System.Windows.Forms.TextBox()
        Me.Button_リスト3_マーキング戻る2 = New System.Windows.Forms.Button()
        Me.Label_リスト3_アドレスジャンプ = New System.Windows.Forms.Label()
        Me.Button_リスト3_マーキング戻る1 = New System.Windows.Forms.Button()
        Me.RadioButton_リスト3_マーキング2 = New System.Windows.Forms.RadioButton()
        Me.TextBox_リスト3_マーキング2 = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CmbBox_リスト3_ROM = New System.Windows.Forms.ComboBox()
        Me.CmbBox_リスト2_ROM = New System.Windows.Forms.ComboBox()
        Me.CmbBox_リスト1_ROM = New System.Windows.Forms.ComboBox()
        Me.Lbl_8000 = New System.Windows.Forms.Label()
        Me.Lbl_4000 = New System.Windows.Forms.Label()
        Me.Lbl_0000 = New System.Windows.Forms.Label()
        Me.CkBox_リスト3 = New System.Windows.Forms.CheckBox()
        Me.CkBox_リスト2 = New System.Windows.Forms.CheckBox()
        Me.CkBox_リスト1 = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button_検索表示非表示 = New System.Windows.Forms.Button()
        Me.Button_アセンブラ表示 = New System.Windows.Forms.Button()
        Me.TextBox_コードデータ_OP = New System.Windows.Forms.TextBox()
        Me.RadioButton_コードデータ = New System.Windows.Forms.RadioButton()
        Me.TextBox_コードデータ_DATA = New System.Windows.Forms.TextBox()
        Me.Button_ROM検索_クリア = New System.Windows.Forms.Button()
        Me.Button_ROM検索 = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.RadioButton_レジスタ = New System.Windows.Forms.RadioButton()
        Me.ComboBox_レジスタ = New System.Windows.Forms.ComboBox()
        Me.CheckBox_検索毎にクリア = New System.Windows.Forms.CheckBox()
        Me.Label_オペランド = New System.Windows.Forms.Label()
        Me.Label_CALL別1000単位_1 = New System.Windows.Forms.Label()
        Me.Label_オペコード = New System.Windows.Forms.Label()
        Me.Label1_コードデータ_1000h = New System.Windows.Forms.Label()
        Me.CheckBox_コードデータ_1000h = New System.Windows.Forms.CheckBox()
        Me.CheckBox_コードデータ_ALL = New System.Windows.Forms.CheckBox()
        Me.CheckBox_CALL別1000単位_重複 = New System.Windows.Forms.CheckBox()
        Me.ComboBox_CALL別1000単位 = New System.Windows.Forms.ComboBox()
        Me.ComboBox_セガバンク = New System.Windows.Forms.ComboBox()
        Me.RadioButton_セガバンク = New System.Windows.Forms.RadioButton()
        Me.Label2_コードデータ_1000h = New System.Windows.Forms.Label()
        Me.NumericUpDown_コードデータ_1000h = New System.Windows.Forms.NumericUpDown()
        Me.Label_CALL別1000単位_2 = New System.Windows.Forms.Label()
        Me.NumericUpDown_CALL別1000単位 = New System.Windows.Forms.NumericUpDown()
        Me.RadioButton_CALL別1000単位 = New System.Windows.Forms.RadioButton()
        Me.NumericUpDown_コード3行_2行 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown_コード3行_1行 = New System.Windows.Forms.NumericUpDown()
        Me.TextBox_コード3行_3行 = New System.Windows.Forms.TextBox()
        Me.TextBox_コード3行_2行 = New System.Windows.Forms.TextBox()
        Me.TextBox_コード3行_1行 = New System.Windows.Forms.TextBox()
        Me.RadioButton_コード3行 = New System.Windows.Forms.RadioButton()
        Me.ListView_ROMアドレス検索 = New System.Windows.Forms.ListView()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.MenuItem_ファイル = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem_ファイルを開く = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem_保存 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem_終了 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem_オプション = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem_オペコード表 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem_論理演算 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem_メモリパップ推測 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TMI_ファイル設定 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_大文字 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_小文字 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TextBox_ファイル名 = New System.Windows.Forms.TextBox()
        Me.LinkLabel_INI = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel_NMI = New System.Windows.Forms.LinkLabel()
        Me.GroupBox_アセンブラ.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage_リスト1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.TabPage_リスト2.SuspendLayout()
        Me.TabPage_リスト3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.NumericUpDown_コードデータ_1000h, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_CALL別1000単位, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_コード3行_2行, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_コード3行_1行, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(578, 687)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 12)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "100%"
        '
        'GroupBox_アセンブラ
        '
        Me.GroupBox_アセンブラ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox_アセンブラ.Controls.Add(Me.Label_リスト3_B_ROM)
        Me.GroupBox_アセンブラ.Controls.Add(Me.Label_リスト2_B_ROM)
        Me.GroupBox_アセンブラ.Controls.Add(Me.Label_リスト1_B_ROM)
        Me.GroupBox_アセンブラ.Controls.Add(Me.Label_リスト3)
        Me.GroupBox_アセンブラ.Controls.Add(Me.Label_リスト2)
        Me.GroupBox_アセンブラ.Controls.Add(Me.Label_リスト1)
        Me.GroupBox_アセンブラ.Controls.Add(Me.TabControl1)
        Me.GroupBox_アセンブラ.Controls.Add(Me.GroupBox2)
        Me.GroupBox_アセンブラ.Enabled = False
        Me.GroupBox_アセンブラ.Location = New System.Drawing.Point(5, 27)
        Me.GroupBox_アセンブラ.Name = "GroupBox_アセンブラ"
        Me.GroupBox_アセンブラ.Size = New System.Drawing.Size(424, 640)
        Me.GroupBox_アセンブラ.TabIndex = 3
        Me.GroupBox_アセンブラ.TabStop = False
        '
        'Label_リスト3_B_ROM
        '
        Me.Label_リスト3_B_ROM.AutoSize = True
        Me.Label_リスト3_B_ROM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_リスト3_B_ROM.Location = New System.Drawing.Point(287, 122)
        Me.Label_リスト3_B_ROM.Name = "Label_リスト3_B_ROM"
        Me.Label_リスト3_B_ROM.Size = New System.Drawing.Size(125, 12)
        Me.Label_リスト3_B_ROM.TabIndex = 22
        Me.Label_リスト3_B_ROM.Text = "BANK-No:-- ROM:-----"
        '
        'Label_リスト2_B_ROM
        '
        Me.Label_リスト2_B_ROM.AutoSize = True
        Me.Label_リスト2_B_ROM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_リスト2_B_ROM.Location = New System.Drawing.Point(150, 122)
        Me.Label_リスト2_B_ROM.Name = "Label_リスト2_B_ROM"
        Me.Label_リスト2_B_ROM.Size = New System.Drawing.Size(125, 12)
        Me.Label_リスト2_B_ROM.TabIndex = 22
        Me.Label_リスト2_B_ROM.Text = "BANK-No:-- ROM:-----"
        '
        'Label_リスト1_B_ROM
        '
        Me.Label_リスト1_B_ROM.AutoSize = True
        Me.Label_リスト1_B_ROM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_リスト1_B_ROM.Location = New System.Drawing.Point(12, 122)
        Me.Label_リスト1_B_ROM.Name = "Label_リスト1_B_ROM"
        Me.Label_リスト1_B_ROM.Size = New System.Drawing.Size(125, 12)
        Me.Label_リスト1_B_ROM.TabIndex = 22
        Me.Label_リスト1_B_ROM.Text = "BANK-No:-- ROM:-----"
        '
        'Label_リスト3
        '
        Me.Label_リスト3.AutoSize = True
        Me.Label_リスト3.Location = New System.Drawing.Point(287, 108)
        Me.Label_リスト3.Name = "Label_リスト3"
        Me.Label_リスト3.Size = New System.Drawing.Size(35, 12)
        Me.Label_リスト3.TabIndex = 21
        Me.Label_リスト3.Text = "リスト3"
        '
        'Label_リスト2
        '
        Me.Label_リスト2.AutoSize = True
        Me.Label_リスト2.Location = New System.Drawing.Point(150, 108)
        Me.Label_リスト2.Name = "Label_リスト2"
        Me.Label_リスト2.Size = New System.Drawing.Size(35, 12)
        Me.Label_リスト2.TabIndex = 21
        Me.Label_リスト2.Text = "リスト2"
        '
        'Label_リスト1
        '
        Me.Label_リスト1.AutoSize = True
        Me.Label_リスト1.Location = New System.Drawing.Point(12, 108)
        Me.Label_リスト1.Name = "Label_リスト1"
        Me.Label_リスト1.Size = New System.Drawing.Size(35, 12)
        Me.Label_リスト1.TabIndex = 21
        Me.Label_リスト1.Text = "リスト1"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage_リスト1)
        Me.TabControl1.Controls.Add(Me.TabPage_リスト2)
        Me.TabControl1.Controls.Add(Me.TabPage_リスト3)
        Me.TabControl1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(6, 135)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(413, 502)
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
        Me.TabPage_リスト1.Controls.Add(Me.RadioButton_リスト1_マーキング1)
        Me.TabPage_リスト1.Controls.Add(Me.TextBox_リスト1_マーキング1)
        Me.TabPage_リスト1.Controls.Add(Me.TextBox_リスト1_アドレスジャンプ)
        Me.TabPage_リスト1.Controls.Add(Me.Button_リスト1_マーキング戻る2)
        Me.TabPage_リスト1.Controls.Add(Me.Label_リスト1_アドレスジャンプ)
        Me.TabPage_リスト1.Controls.Add(Me.Button_リスト1_マーキング戻る1)
        Me.TabPage_リスト1.Controls.Add(Me.RadioButton_リスト1_マーキング2)
        Me.TabPage_リスト1.Controls.Add(Me.TextBox_リスト1_マーキング2)
        Me.TabPage_リスト1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TabPage_リスト1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_リスト1.Name = "TabPage_リスト1"
        Me.TabPage_リスト1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_リスト1.Size = New System.Drawing.Size(405, 476)
        Me.TabPage_リスト1.TabIndex = 0
        Me.TabPage_リスト1.Text = "MAP : ---- - ----    "
        Me.TabPage_リスト1.UseVisualStyleBackColor = True
        '
        'Button_リスト1_アドレスクリア
        '
        Me.Button_リスト1_アドレスクリア.Enabled = False
        Me.Button_リスト1_アドレスクリア.Location = New System.Drawing.Point(349, 25)
        Me.Button_リスト1_アドレスクリア.Name = "Button_リスト1_アドレスクリア"
        Me.Button_リスト1_アドレスクリア.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト1_アドレスクリア.TabIndex = 48
        Me.Button_リスト1_アドレスクリア.Text = "X"
        Me.Button_リスト1_アドレスクリア.UseVisualStyleBackColor = True
        '
        'Button_TCL_BM1
        '
        Me.Button_TCL_BM1.Enabled = False
        Me.Button_TCL_BM1.Location = New System.Drawing.Point(204, 3)
        Me.Button_TCL_BM1.Name = "Button_TCL_BM1"
        Me.Button_TCL_BM1.Size = New System.Drawing.Size(25, 23)
        Me.Button_TCL_BM1.TabIndex = 48
        Me.Button_TCL_BM1.Text = "X"
        Me.Button_TCL_BM1.UseVisualStyleBackColor = True
        '
        'Button_JP_BM1
        '
        Me.Button_JP_BM1.Enabled = False
        Me.Button_JP_BM1.Location = New System.Drawing.Point(230, 25)
        Me.Button_JP_BM1.Name = "Button_JP_BM1"
        Me.Button_JP_BM1.Size = New System.Drawing.Size(25, 23)
        Me.Button_JP_BM1.TabIndex = 47
        Me.Button_JP_BM1.Text = "JP"
        Me.Button_JP_BM1.UseVisualStyleBackColor = True
        '
        'Button_CL_BM1
        '
        Me.Button_CL_BM1.Enabled = False
        Me.Button_CL_BM1.Location = New System.Drawing.Point(204, 25)
        Me.Button_CL_BM1.Name = "Button_CL_BM1"
        Me.Button_CL_BM1.Size = New System.Drawing.Size(25, 23)
        Me.Button_CL_BM1.TabIndex = 46
        Me.Button_CL_BM1.Text = "X"
        Me.Button_CL_BM1.UseVisualStyleBackColor = True
        '
        'Button_BM1
        '
        Me.Button_BM1.Enabled = False
        Me.Button_BM1.Location = New System.Drawing.Point(230, 3)
        Me.Button_BM1.Name = "Button_BM1"
        Me.Button_BM1.Size = New System.Drawing.Size(25, 23)
        Me.Button_BM1.TabIndex = 45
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
        Me.ComboBox_BM1.TabIndex = 44
        '
        'TextBox_BM1
        '
        Me.TextBox_BM1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_BM1.Enabled = False
        Me.TextBox_BM1.Location = New System.Drawing.Point(154, 5)
        Me.TextBox_BM1.MaxLength = 4
        Me.TextBox_BM1.Name = "TextBox_BM1"
        Me.TextBox_BM1.Size = New System.Drawing.Size(33, 19)
        Me.TextBox_BM1.TabIndex = 43
        '
        'Buttonリスト1_マーキングクリア2
        '
        Me.Buttonリスト1_マーキングクリア2.Enabled = False
        Me.Buttonリスト1_マーキングクリア2.Location = New System.Drawing.Point(78, 25)
        Me.Buttonリスト1_マーキングクリア2.Name = "Buttonリスト1_マーキングクリア2"
        Me.Buttonリスト1_マーキングクリア2.Size = New System.Drawing.Size(25, 23)
        Me.Buttonリスト1_マーキングクリア2.TabIndex = 42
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
        Me.Buttonリスト1_マーキングクリア1.TabIndex = 41
        Me.Buttonリスト1_マーキングクリア1.Text = "X"
        Me.Buttonリスト1_マーキングクリア1.UseVisualStyleBackColor = True
        '
        'Button_リスト1_アドレスジャンプ
        '
        Me.Button_リスト1_アドレスジャンプ.Enabled = False
        Me.Button_リスト1_アドレスジャンプ.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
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
        Me.Label_リストからリスト1.Location = New System.Drawing.Point(268, 10)
        Me.Label_リストからリスト1.Name = "Label_リストからリスト1"
        Me.Label_リストからリスト1.Size = New System.Drawing.Size(131, 11)
        Me.Label_リストからリスト1.TabIndex = 0
        Me.Label_リストからリスト1.Text = "リスト-(----) → ----"
        '
        'ListView_リスト1_アセンブラ表示
        '
        Me.ListView_リスト1_アセンブラ表示.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_リスト1_アセンブラ表示.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView_リスト1_アセンブラ表示.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListView_リスト1_アセンブラ表示.FullRowSelect = True
        Me.ListView_リスト1_アセンブラ表示.HideSelection = False
        Me.ListView_リスト1_アセンブラ表示.Location = New System.Drawing.Point(1, 51)
        Me.ListView_リスト1_アセンブラ表示.MultiSelect = False
        Me.ListView_リスト1_アセンブラ表示.Name = "ListView_リスト1_アセンブラ表示"
        Me.ListView_リスト1_アセンブラ表示.Size = New System.Drawing.Size(401, 424)
        Me.ListView_リスト1_アセンブラ表示.TabIndex = 37
        Me.ListView_リスト1_アセンブラ表示.UseCompatibleStateImageBehavior = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.BackColor = System.Drawing.SystemColors.Window
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_JSR, Me.ToolStripMenuItem_JMP, Me.ToolStripMenuItem1_分岐, Me.ToolStripSeparator1, Me.TSM_リスト内検索, Me.ToolStripSeparator7, Me.再逆アセンブルToolStripMenuItem, Me.ToolStripSeparator8, Me.ToolStripMenuItem_M1, Me.ToolStripMenuItem_M2, Me.ToolStripMenuItem_M1M2, Me.ToolStripMenuItem_BM, Me.ToolStripSeparator2, Me.ToolStripMenuItem_行挿入, Me.行削除ToolStripMenuItem, Me.ToolStripSeparator5, Me.選択行コピーToolStripMenuItem, Me.選択リストコピーToolStripMenuItem, Me.ToolStripSeparator6, Me.ニーモニック詳細ToolStripMenuItem, Me.ToolStripSeparator11, Me.ToolStripMenuItem_チェック青, Me.ToolStripMenuItem_チェック赤, Me.ToolStripMenuItem1_チェック黄, Me.ToolStripMenuItem_チェック緑, Me.ToolStripMenuItem_チェックオレンジ, Me.ToolStripMenuItem_チェック外す})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.ShowImageMargin = False
        Me.ContextMenuStrip1.ShowItemToolTips = False
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(195, 486)
        '
        'ToolStripMenuItem_JSR
        '
        Me.ToolStripMenuItem_JSR.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripMenuItem_JSR.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_JSR_1, Me.ToolStripMenuItem_JSR_2, Me.ToolStripMenuItem_JSR_3, Me.ToolStripMenuItem_JSR_4})
        Me.ToolStripMenuItem_JSR.Name = "ToolStripMenuItem_JSR"
        Me.ToolStripMenuItem_JSR.Size = New System.Drawing.Size(194, 22)
        Me.ToolStripMenuItem_JSR.Text = "CALL元を検索"
        '
        'ToolStripMenuItem_JSR_1
        '
        Me.ToolStripMenuItem_JSR_1.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_JSR_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_JSR_1.Name = "ToolStripMenuItem_JSR_1"
        Me.ToolStripMenuItem_JSR_1.Size = New System.Drawing.Size(180, 22)
        Me.ToolStripMenuItem_JSR_1.Text = "±0"
        '
        'ToolStripMenuItem_JSR_2
        '
        Me.ToolStripMenuItem_JSR_2.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_JSR_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_JSR_2.Name = "ToolStripMenuItem_JSR_2"
        Me.ToolStripMenuItem_JSR_2.ShowShortcutKeys = False
        Me.ToolStripMenuItem_JSR_2.Size = New System.Drawing.Size(180, 22)
        Me.ToolStripMenuItem_JSR_2.Text = "＋1"
        '
        'ToolStripMenuItem_JSR_3
        '
        Me.ToolStripMenuItem_JSR_3.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_JSR_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_JSR_3.Name = "ToolStripMenuItem_JSR_3"
        Me.ToolStripMenuItem_JSR_3.ShowShortcutKeys = False
        Me.ToolStripMenuItem_JSR_3.Size = New System.Drawing.Size(180, 22)
        Me.ToolStripMenuItem_JSR_3.Text = "＋2"
        '
        'ToolStripMenuItem_JSR_4
        '
        Me.ToolStripMenuItem_JSR_4.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_JSR_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_JSR_4.Name = "ToolStripMenuItem_JSR_4"
        Me.ToolStripMenuItem_JSR_4.Size = New System.Drawing.Size(180, 22)
        Me.ToolStripMenuItem_JSR_4.Text = "＋3"
        '
        'ToolStripMenuItem_JMP
        '
        Me.ToolStripMenuItem_JMP.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_JMP_1, Me.ToolStripMenuItem_JMP_2, Me.ToolStripMenuItem_JMP_3, Me.ToolStripMenuItem_JMP_4})
        Me.ToolStripMenuItem_JMP.Name = "ToolStripMenuItem_JMP"
        Me.ToolStripMenuItem_JMP.Size = New System.Drawing.Size(194, 22)
        Me.ToolStripMenuItem_JMP.Text = "JP元を検索"
        '
        'ToolStripMenuItem_JMP_1
        '
        Me.ToolStripMenuItem_JMP_1.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_JMP_1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripMenuItem_JMP_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_JMP_1.Name = "ToolStripMenuItem_JMP_1"
        Me.ToolStripMenuItem_JMP_1.ShowShortcutKeys = False
        Me.ToolStripMenuItem_JMP_1.Size = New System.Drawing.Size(90, 22)
        Me.ToolStripMenuItem_JMP_1.Text = "±0"
        '
        'ToolStripMenuItem_JMP_2
        '
        Me.ToolStripMenuItem_JMP_2.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_JMP_2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripMenuItem_JMP_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_JMP_2.Name = "ToolStripMenuItem_JMP_2"
        Me.ToolStripMenuItem_JMP_2.ShowShortcutKeys = False
        Me.ToolStripMenuItem_JMP_2.Size = New System.Drawing.Size(90, 22)
        Me.ToolStripMenuItem_JMP_2.Text = "＋1"
        '
        'ToolStripMenuItem_JMP_3
        '
        Me.ToolStripMenuItem_JMP_3.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_JMP_3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripMenuItem_JMP_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_JMP_3.Name = "ToolStripMenuItem_JMP_3"
        Me.ToolStripMenuItem_JMP_3.ShowShortcutKeys = False
        Me.ToolStripMenuItem_JMP_3.Size = New System.Drawing.Size(90, 22)
        Me.ToolStripMenuItem_JMP_3.Text = "＋2"
        '
        'ToolStripMenuItem_JMP_4
        '
        Me.ToolStripMenuItem_JMP_4.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_JMP_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_JMP_4.Name = "ToolStripMenuItem_JMP_4"
        Me.ToolStripMenuItem_JMP_4.Size = New System.Drawing.Size(90, 22)
        Me.ToolStripMenuItem_JMP_4.Text = "＋3"
        '
        'ToolStripMenuItem1_分岐
        '
        Me.ToolStripMenuItem1_分岐.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_分岐_1, Me.ToolStripMenuItem_分岐_2, Me.ToolStripMenuItem_分岐_3, Me.ToolStripMenuItem_分岐_4})
        Me.ToolStripMenuItem1_分岐.Name = "ToolStripMenuItem1_分岐"
        Me.ToolStripMenuItem1_分岐.Size = New System.Drawing.Size(194, 22)
        Me.ToolStripMenuItem1_分岐.Text = "JR元を検索"
        '
        'ToolStripMenuItem_分岐_1
        '
        Me.ToolStripMenuItem_分岐_1.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_分岐_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_分岐_1.Name = "ToolStripMenuItem_分岐_1"
        Me.ToolStripMenuItem_分岐_1.ShowShortcutKeys = False
        Me.ToolStripMenuItem_分岐_1.Size = New System.Drawing.Size(90, 22)
        Me.ToolStripMenuItem_分岐_1.Text = "±0"
        '
        'ToolStripMenuItem_分岐_2
        '
        Me.ToolStripMenuItem_分岐_2.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_分岐_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_分岐_2.Name = "ToolStripMenuItem_分岐_2"
        Me.ToolStripMenuItem_分岐_2.ShowShortcutKeys = False
        Me.ToolStripMenuItem_分岐_2.Size = New System.Drawing.Size(90, 22)
        Me.ToolStripMenuItem_分岐_2.Text = "＋1"
        '
        'ToolStripMenuItem_分岐_3
        '
        Me.ToolStripMenuItem_分岐_3.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_分岐_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_分岐_3.Name = "ToolStripMenuItem_分岐_3"
        Me.ToolStripMenuItem_分岐_3.ShowShortcutKeys = False
        Me.ToolStripMenuItem_分岐_3.Size = New System.Drawing.Size(90, 22)
        Me.ToolStripMenuItem_分岐_3.Text = "＋2"
        '
        'ToolStripMenuItem_分岐_4
        '
        Me.ToolStripMenuItem_分岐_4.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_分岐_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_分岐_4.Name = "ToolStripMenuItem_分岐_4"
        Me.ToolStripMenuItem_分岐_4.Size = New System.Drawing.Size(90, 22)
        Me.ToolStripMenuItem_分岐_4.Text = "＋3"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(191, 6)
        '
        'TSM_リスト内検索
        '
        Me.TSM_リスト内検索.Name = "TSM_リスト内検索"
        Me.TSM_リスト内検索.Size = New System.Drawing.Size(194, 22)
        Me.TSM_リスト内検索.Text = "リスト内検索"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(191, 6)
        '
        '再逆アセンブルToolStripMenuItem
        '
        Me.再逆アセンブルToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_再逆アセ1, Me.ToolStripMenuItem_再逆アセ2, Me.ToolStripMenuItem_再逆アセ3})
        Me.再逆アセンブルToolStripMenuItem.Name = "再逆アセンブルToolStripMenuItem"
        Me.再逆アセンブルToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.再逆アセンブルToolStripMenuItem.Text = "再逆アセンブル"
        '
        'ToolStripMenuItem_再逆アセ1
        '
        Me.ToolStripMenuItem_再逆アセ1.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_再逆アセ1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_再逆アセ1.Name = "ToolStripMenuItem_再逆アセ1"
        Me.ToolStripMenuItem_再逆アセ1.Size = New System.Drawing.Size(90, 22)
        Me.ToolStripMenuItem_再逆アセ1.Text = "＋1"
        '
        'ToolStripMenuItem_再逆アセ2
        '
        Me.ToolStripMenuItem_再逆アセ2.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_再逆アセ2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_再逆アセ2.Name = "ToolStripMenuItem_再逆アセ2"
        Me.ToolStripMenuItem_再逆アセ2.Size = New System.Drawing.Size(90, 22)
        Me.ToolStripMenuItem_再逆アセ2.Text = "＋2"
        '
        'ToolStripMenuItem_再逆アセ3
        '
        Me.ToolStripMenuItem_再逆アセ3.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_再逆アセ3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_再逆アセ3.Name = "ToolStripMenuItem_再逆アセ3"
        Me.ToolStripMenuItem_再逆アセ3.Size = New System.Drawing.Size(90, 22)
        Me.ToolStripMenuItem_再逆アセ3.Text = "＋3"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(191, 6)
        '
        'ToolStripMenuItem_M1
        '
        Me.ToolStripMenuItem_M1.Name = "ToolStripMenuItem_M1"
        Me.ToolStripMenuItem_M1.Size = New System.Drawing.Size(194, 22)
        Me.ToolStripMenuItem_M1.Text = "[M1]アドレスをメモリーする"
        '
        'ToolStripMenuItem_M2
        '
        Me.ToolStripMenuItem_M2.Name = "ToolStripMenuItem_M2"
        Me.ToolStripMenuItem_M2.Size = New System.Drawing.Size(194, 22)
        Me.ToolStripMenuItem_M2.Text = "[M2]アドレスをメモリーする"
        '
        'ToolStripMenuItem_M1M2
        '
        Me.ToolStripMenuItem_M1M2.Name = "ToolStripMenuItem_M1M2"
        Me.ToolStripMenuItem_M1M2.Size = New System.Drawing.Size(194, 22)
        Me.ToolStripMenuItem_M1M2.Text = "[M1]/[M2]を切り替える"
        '
        'ToolStripMenuItem_BM
        '
        Me.ToolStripMenuItem_BM.Name = "ToolStripMenuItem_BM"
        Me.ToolStripMenuItem_BM.Size = New System.Drawing.Size(194, 22)
        Me.ToolStripMenuItem_BM.Text = "アドレス ブックマーク"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(191, 6)
        '
        'ToolStripMenuItem_行挿入
        '
        Me.ToolStripMenuItem_行挿入.Name = "ToolStripMenuItem_行挿入"
        Me.ToolStripMenuItem_行挿入.Size = New System.Drawing.Size(194, 22)
        Me.ToolStripMenuItem_行挿入.Text = "挿入/編集"
        '
        '行削除ToolStripMenuItem
        '
        Me.行削除ToolStripMenuItem.Name = "行削除ToolStripMenuItem"
        Me.行削除ToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.行削除ToolStripMenuItem.Text = "削除"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(191, 6)
        '
        '選択行コピーToolStripMenuItem
        '
        Me.選択行コピーToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.行ToolStripMenuItem, Me.行数指定ToolStripMenuItem})
        Me.選択行コピーToolStripMenuItem.Name = "選択行コピーToolStripMenuItem"
        Me.選択行コピーToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.選択行コピーToolStripMenuItem.Text = "選択行 コピー(クリップボード)"
        '
        '行ToolStripMenuItem
        '
        Me.行ToolStripMenuItem.BackColor = System.Drawing.SystemColors.Window
        Me.行ToolStripMenuItem.Name = "行ToolStripMenuItem"
        Me.行ToolStripMenuItem.ShowShortcutKeys = False
        Me.行ToolStripMenuItem.Size = New System.Drawing.Size(115, 22)
        Me.行ToolStripMenuItem.Text = "1行"
        '
        '行数指定ToolStripMenuItem
        '
        Me.行数指定ToolStripMenuItem.BackColor = System.Drawing.SystemColors.Window
        Me.行数指定ToolStripMenuItem.Name = "行数指定ToolStripMenuItem"
        Me.行数指定ToolStripMenuItem.ShowShortcutKeys = False
        Me.行数指定ToolStripMenuItem.Size = New System.Drawing.Size(115, 22)
        Me.行数指定ToolStripMenuItem.Text = "行数指定"
        '
        '選択リストコピーToolStripMenuItem
        '
        Me.選択リストコピーToolStripMenuItem.Name = "選択リストコピーToolStripMenuItem"
        Me.選択リストコピーToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.選択リストコピーToolStripMenuItem.Text = "選択リスト コピー(クリップボード)"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(191, 6)
        '
        'ニーモニック詳細ToolStripMenuItem
        '
        Me.ニーモニック詳細ToolStripMenuItem.Name = "ニーモニック詳細ToolStripMenuItem"
        Me.ニーモニック詳細ToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.ニーモニック詳細ToolStripMenuItem.Text = "ニーモニック詳細"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(191, 6)
        '
        'ToolStripMenuItem_チェック青
        '
        Me.ToolStripMenuItem_チェック青.Name = "ToolStripMenuItem_チェック青"
        Me.ToolStripMenuItem_チェック青.Size = New System.Drawing.Size(194, 22)
        Me.ToolStripMenuItem_チェック青.Text = "カラーチェック 青"
        '
        'ToolStripMenuItem_チェック赤
        '
        Me.ToolStripMenuItem_チェック赤.Name = "ToolStripMenuItem_チェック赤"
        Me.ToolStripMenuItem_チェック赤.Size = New System.Drawing.Size(194, 22)
        Me.ToolStripMenuItem_チェック赤.Text = "カラーチェック 赤"
        '
        'ToolStripMenuItem1_チェック黄
        '
        Me.ToolStripMenuItem1_チェック黄.Name = "ToolStripMenuItem1_チェック黄"
        Me.ToolStripMenuItem1_チェック黄.Size = New System.Drawing.Size(194, 22)
        Me.ToolStripMenuItem1_チェック黄.Text = "カラーチェック 黄"
        '
        'ToolStripMenuItem_チェック外す
        '
        Me.ToolStripMenuItem_チェック外す.Name = "ToolStripMenuItem_チェック外す"
        Me.ToolStripMenuItem_チェック外す.Size = New System.Drawing.Size(194, 22)
        Me.ToolStripMenuItem_チェック外す.Text = "カラーチェック外す"
        '
        'ToolStripMenuItem_チェック緑
        '
        Me.ToolStripMenuItem_チェック緑.Name = "ToolStripMenuItem_チェック緑"
        Me.ToolStripMenuItem_チェック緑.Size = New System.Drawing.Size(194, 22)
        Me.ToolStripMenuItem_チェック緑.Text = "カラーチェック 緑"
        '
        'ToolStripMenuItem_チェックオレンジ
        '
        Me.ToolStripMenuItem_チェックオレンジ.Name = "ToolStripMenuItem_チェックオレンジ"
        Me.ToolStripMenuItem_チェックオレンジ.Size = New System.Drawing.Size(194, 22)
        Me.ToolStripMenuItem_チェックオレンジ.Text = "カラーチェック オレンジ"
        '
        'RadioButton_リスト1_マーキング1
        '
        Me.RadioButton_リスト1_マーキング1.AutoSize = True
        Me.RadioButton_リスト1_マーキング1.Checked = True
        Me.RadioButton_リスト1_マーキング1.Enabled = False
        Me.RadioButton_リスト1_マーキング1.Location = New System.Drawing.Point(6, 8)
        Me.RadioButton_リスト1_マーキング1.Name = "RadioButton_リスト1_マーキング1"
        Me.RadioButton_リスト1_マーキング1.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton_リスト1_マーキング1.TabIndex = 30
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
        Me.RadioButton_リスト1_マーキング2.Location = New System.Drawing.Point(6, 29)
        Me.RadioButton_リスト1_マーキング2.Name = "RadioButton_リスト1_マーキング2"
        Me.RadioButton_リスト1_マーキング2.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton_リスト1_マーキング2.TabIndex = 33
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
        Me.TextBox_リスト1_マーキング2.TabIndex = 34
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
        Me.TabPage_リスト2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TabPage_リスト2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_リスト2.Name = "TabPage_リスト2"
        Me.TabPage_リスト2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_リスト2.Size = New System.Drawing.Size(405, 476)
        Me.TabPage_リスト2.TabIndex = 1
        Me.TabPage_リスト2.Text = "MAP : ---- - ----    "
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
        Me.Button_リスト2_アドレスジャンプ.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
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
        Me.Label_リストからリスト2.Location = New System.Drawing.Point(268, 10)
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
        Me.ListView_リスト2_アセンブラ表示.Location = New System.Drawing.Point(1, 51)
        Me.ListView_リスト2_アセンブラ表示.MultiSelect = False
        Me.ListView_リスト2_アセンブラ表示.Name = "ListView_リスト2_アセンブラ表示"
        Me.ListView_リスト2_アセンブラ表示.Size = New System.Drawing.Size(401, 424)
        Me.ListView_リスト2_アセンブラ表示.TabIndex = 47
        Me.ListView_リスト2_アセンブラ表示.UseCompatibleStateImageBehavior = False
        '
        'RadioButton_リスト2_マーキング1
        '
        Me.RadioButton_リスト2_マーキング1.AutoSize = True
        Me.RadioButton_リスト2_マーキング1.Checked = True
        Me.RadioButton_リスト2_マーキング1.Enabled = False
        Me.RadioButton_リスト2_マーキング1.Location = New System.Drawing.Point(6, 8)
        Me.RadioButton_リスト2_マーキング1.Name = "RadioButton_リスト2_マーキング1"
        Me.RadioButton_リスト2_マーキング1.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton_リスト2_マーキング1.TabIndex = 40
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
        Me.RadioButton_リスト2_マーキング2.Location = New System.Drawing.Point(6, 29)
        Me.RadioButton_リスト2_マーキング2.Name = "RadioButton_リスト2_マーキング2"
        Me.RadioButton_リスト2_マーキング2.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton_リスト2_マーキング2.TabIndex = 43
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
        Me.TextBox_リスト2_マーキング2.TabIndex = 44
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
        Me.TabPage_リスト3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TabPage_リスト3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_リスト3.Name = "TabPage_リスト3"
        Me.TabPage_リスト3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_リスト3.Size = New System.Drawing.Size(405, 476)
        Me.TabPage_リスト3.TabIndex = 2
        Me.TabPage_リスト3.Text = "MAP : ---- - ----   "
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
        Me.Button_リスト3_アドレスジャンプ.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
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
        Me.Label_リストからリスト3.Location = New System.Drawing.Point(268, 10)
        Me.Label_リストからリスト3.Name = "Label_リストからリスト3"
        Me.Label_リストからリスト3.Size = New System.Drawing.Size(131, 11)
        Me.Label_リストからリスト3.TabIndex = 0
        Me.Label_リストからリスト3.Text = "リスト-(----) → ----"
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
        Me.ListView_リスト3_アセンブラ表示.Location = New System.Drawing.Point(1, 51)
        Me.ListView_リスト3_アセンブラ表示.MultiSelect = False
        Me.ListView_リスト3_アセンブラ表示.Name = "ListView_リスト3_アセンブラ表示"
        Me.ListView_リスト3_アセンブラ表示.Size = New System.Drawing.Size(401, 424)
        Me.ListView_リスト3_アセンブラ表示.TabIndex = 57
        Me.ListView_リスト3_アセンブラ表示.UseCompatibleStateImageBehavior = False
        '
        'RadioButton_リスト3_マーキング1
        '
        Me.RadioButton_リスト3_マーキング1.AutoSize = True
        Me.RadioButton_リスト3_マーキング1.Checked = True
        Me.RadioButton_リスト3_マーキング1.Enabled = False
        Me.RadioButton_リスト3_マーキング1.Location = New System.Drawing.Point(6, 8)
        Me.RadioButton_リスト3_マーキング1.Name = "RadioButton_リスト3_マーキング1"
        Me.RadioButton_リスト3_マーキング1.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton_リスト3_マーキング1.TabIndex = 50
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
        Me.RadioButton_リスト3_マーキング2.Location = New System.Drawing.Point(6, 29)
        Me.RadioButton_リスト3_マーキング2.Name = "RadioButton_リスト3_マーキング2"
        Me.RadioButton_リスト3_マーキング2.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton_リスト3_マーキング2.TabIndex = 53
        Me.RadioButton_リスト3_マーキング2.Text = "M2"
        Me.RadioButton_リスト3_マーキング2.UseVisualStyleBackColor = True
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
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.CmbBox_リスト3_ROM)
        Me.GroupBox2.Controls.Add(Me.CmbBox_リスト2_ROM)
        Me.GroupBox2.Controls.Add(Me.CmbBox_リスト1_ROM)
        Me.GroupBox2.Controls.Add(Me.Lbl_8000)
        Me.GroupBox2.Controls.Add(Me.Lbl_4000)
        Me.GroupBox2.Controls.Add(Me.Lbl_0000)
        Me.GroupBox2.Controls.Add(Me.CkBox_リスト3)
        Me.GroupBox2.Controls.Add(Me.CkBox_リスト2)
        Me.GroupBox2.Controls.Add(Me.CkBox_リスト1)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Button_検索表示非表示)
        Me.GroupBox2.Controls.Add(Me.Button_アセンブラ表示)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(413, 90)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "設定"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(12, 42)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 12)
        Me.Label7.TabIndex = 28
        Me.Label7.Text = "ROM ："
        '
        'CmbBox_リスト3_ROM
        '
        Me.CmbBox_リスト3_ROM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBox_リスト3_ROM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmbBox_リスト3_ROM.FormattingEnabled = True
        Me.CmbBox_リスト3_ROM.Location = New System.Drawing.Point(250, 39)
        Me.CmbBox_リスト3_ROM.MaxDropDownItems = 50
        Me.CmbBox_リスト3_ROM.Name = "CmbBox_リスト3_ROM"
        Me.CmbBox_リスト3_ROM.Size = New System.Drawing.Size(93, 20)
        Me.CmbBox_リスト3_ROM.TabIndex = 6
        '
        'CmbBox_リスト2_ROM
        '
        Me.CmbBox_リスト2_ROM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBox_リスト2_ROM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmbBox_リスト2_ROM.FormattingEnabled = True
        Me.CmbBox_リスト2_ROM.Location = New System.Drawing.Point(152, 39)
        Me.CmbBox_リスト2_ROM.MaxDropDownItems = 50
        Me.CmbBox_リスト2_ROM.Name = "CmbBox_リスト2_ROM"
        Me.CmbBox_リスト2_ROM.Size = New System.Drawing.Size(93, 20)
        Me.CmbBox_リスト2_ROM.TabIndex = 4
        '
        'CmbBox_リスト1_ROM
        '
        Me.CmbBox_リスト1_ROM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBox_リスト1_ROM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmbBox_リスト1_ROM.FormattingEnabled = True
        Me.CmbBox_リスト1_ROM.Location = New System.Drawing.Point(53, 39)
        Me.CmbBox_リスト1_ROM.MaxDropDownItems = 50
        Me.CmbBox_リスト1_ROM.Name = "CmbBox_リスト1_ROM"
        Me.CmbBox_リスト1_ROM.Size = New System.Drawing.Size(93, 20)
        Me.CmbBox_リスト1_ROM.TabIndex = 2
        '
        'Lbl_8000
        '
        Me.Lbl_8000.AutoSize = True
        Me.Lbl_8000.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_8000.Location = New System.Drawing.Point(250, 26)
        Me.Lbl_8000.Name = "Lbl_8000"
        Me.Lbl_8000.Size = New System.Drawing.Size(71, 12)
        Me.Lbl_8000.TabIndex = 26
        Me.Lbl_8000.Text = "8000 - BFFF"
        '
        'Lbl_4000
        '
        Me.Lbl_4000.AutoSize = True
        Me.Lbl_4000.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_4000.Location = New System.Drawing.Point(152, 26)
        Me.Lbl_4000.Name = "Lbl_4000"
        Me.Lbl_4000.Size = New System.Drawing.Size(71, 12)
        Me.Lbl_4000.TabIndex = 25
        Me.Lbl_4000.Text = "4000 - 7FFF"
        '
        'Lbl_0000
        '
        Me.Lbl_0000.AutoSize = True
        Me.Lbl_0000.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_0000.Location = New System.Drawing.Point(52, 26)
        Me.Lbl_0000.Name = "Lbl_0000"
        Me.Lbl_0000.Size = New System.Drawing.Size(71, 12)
        Me.Lbl_0000.TabIndex = 24
        Me.Lbl_0000.Text = "0000 - 3FFF"
        '
        'CkBox_リスト3
        '
        Me.CkBox_リスト3.AutoSize = True
        Me.CkBox_リスト3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CkBox_リスト3.Location = New System.Drawing.Point(252, 10)
        Me.CkBox_リスト3.Name = "CkBox_リスト3"
        Me.CkBox_リスト3.Size = New System.Drawing.Size(54, 16)
        Me.CkBox_リスト3.TabIndex = 5
        Me.CkBox_リスト3.Text = "リスト3"
        Me.CkBox_リスト3.UseVisualStyleBackColor = True
        '
        'CkBox_リスト2
        '
        Me.CkBox_リスト2.AutoSize = True
        Me.CkBox_リスト2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CkBox_リスト2.Location = New System.Drawing.Point(152, 10)
        Me.CkBox_リスト2.Name = "CkBox_リスト2"
        Me.CkBox_リスト2.Size = New System.Drawing.Size(54, 16)
        Me.CkBox_リスト2.TabIndex = 3
        Me.CkBox_リスト2.Text = "リスト2"
        Me.CkBox_リスト2.UseVisualStyleBackColor = True
        '
        'CkBox_リスト1
        '
        Me.CkBox_リスト1.AutoSize = True
        Me.CkBox_リスト1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CkBox_リスト1.Location = New System.Drawing.Point(53, 10)
        Me.CkBox_リスト1.Name = "CkBox_リスト1"
        Me.CkBox_リスト1.Size = New System.Drawing.Size(54, 16)
        Me.CkBox_リスト1.TabIndex = 1
        Me.CkBox_リスト1.Text = "リスト1"
        Me.CkBox_リスト1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 12)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "MAP ："
        '
        'Button_検索表示非表示
        '
        Me.Button_検索表示非表示.Location = New System.Drawing.Point(347, 37)
        Me.Button_検索表示非表示.Name = "Button_検索表示非表示"
        Me.Button_検索表示非表示.Size = New System.Drawing.Size(59, 23)
        Me.Button_検索表示非表示.TabIndex = 12
        Me.Button_検索表示非表示.Text = "検索 >>>"
        Me.Button_検索表示非表示.UseVisualStyleBackColor = True
        '
        'Button_アセンブラ表示
        '
        Me.Button_アセンブラ表示.Location = New System.Drawing.Point(52, 61)
        Me.Button_アセンブラ表示.Name = "Button_アセンブラ表示"
        Me.Button_アセンブラ表示.Size = New System.Drawing.Size(354, 23)
        Me.Button_アセンブラ表示.TabIndex = 11
        Me.Button_アセンブラ表示.Text = "逆アセンブル 開始"
        Me.Button_アセンブラ表示.UseVisualStyleBackColor = True
        '
        'TextBox_コードデータ_OP
        '
        Me.TextBox_コードデータ_OP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_コードデータ_OP.Enabled = False
        Me.TextBox_コードデータ_OP.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_コードデータ_OP.Location = New System.Drawing.Point(63, 262)
        Me.TextBox_コードデータ_OP.MaxLength = 2
        Me.TextBox_コードデータ_OP.Name = "TextBox_コードデータ_OP"
        Me.TextBox_コードデータ_OP.Size = New System.Drawing.Size(20, 18)
        Me.TextBox_コードデータ_OP.TabIndex = 19
        '
        'RadioButton_コードデータ
        '
        Me.RadioButton_コードデータ.AutoSize = True
        Me.RadioButton_コードデータ.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_コードデータ.ForeColor = System.Drawing.Color.Blue
        Me.RadioButton_コードデータ.Location = New System.Drawing.Point(6, 206)
        Me.RadioButton_コードデータ.Name = "RadioButton_コードデータ"
        Me.RadioButton_コードデータ.Size = New System.Drawing.Size(120, 16)
        Me.RadioButton_コードデータ.TabIndex = 15
        Me.RadioButton_コードデータ.Text = "オペコード・オペランド"
        Me.RadioButton_コードデータ.UseVisualStyleBackColor = True
        '
        'TextBox_コードデータ_DATA
        '
        Me.TextBox_コードデータ_DATA.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_コードデータ_DATA.Enabled = False
        Me.TextBox_コードデータ_DATA.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_コードデータ_DATA.Location = New System.Drawing.Point(120, 262)
        Me.TextBox_コードデータ_DATA.MaxLength = 4
        Me.TextBox_コードデータ_DATA.Name = "TextBox_コードデータ_DATA"
        Me.TextBox_コードデータ_DATA.Size = New System.Drawing.Size(36, 18)
        Me.TextBox_コードデータ_DATA.TabIndex = 20
        '
        'Button_ROM検索_クリア
        '
        Me.Button_ROM検索_クリア.Location = New System.Drawing.Point(6, 286)
        Me.Button_ROM検索_クリア.Name = "Button_ROM検索_クリア"
        Me.Button_ROM検索_クリア.Size = New System.Drawing.Size(51, 23)
        Me.Button_ROM検索_クリア.TabIndex = 21
        Me.Button_ROM検索_クリア.Text = "クリア↓"
        Me.Button_ROM検索_クリア.UseVisualStyleBackColor = True
        '
        'Button_ROM検索
        '
        Me.Button_ROM検索.Location = New System.Drawing.Point(63, 286)
        Me.Button_ROM検索.Name = "Button_ROM検索"
        Me.Button_ROM検索.Size = New System.Drawing.Size(101, 23)
        Me.Button_ROM検索.TabIndex = 22
        Me.Button_ROM検索.Text = "検索"
        Me.Button_ROM検索.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.Location = New System.Drawing.Point(29, 687)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(543, 10)
        Me.ProgressBar1.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.RadioButton_レジスタ)
        Me.GroupBox3.Controls.Add(Me.ComboBox_レジスタ)
        Me.GroupBox3.Controls.Add(Me.CheckBox_検索毎にクリア)
        Me.GroupBox3.Controls.Add(Me.Label_オペランド)
        Me.GroupBox3.Controls.Add(Me.Label_CALL別1000単位_1)
        Me.GroupBox3.Controls.Add(Me.Label_オペコード)
        Me.GroupBox3.Controls.Add(Me.Label1_コードデータ_1000h)
        Me.GroupBox3.Controls.Add(Me.CheckBox_コードデータ_1000h)
        Me.GroupBox3.Controls.Add(Me.CheckBox_コードデータ_ALL)
        Me.GroupBox3.Controls.Add(Me.CheckBox_CALL別1000単位_重複)
        Me.GroupBox3.Controls.Add(Me.ComboBox_CALL別1000単位)
        Me.GroupBox3.Controls.Add(Me.ComboBox_セガバンク)
        Me.GroupBox3.Controls.Add(Me.RadioButton_セガバンク)
        Me.GroupBox3.Controls.Add(Me.Label2_コードデータ_1000h)
        Me.GroupBox3.Controls.Add(Me.NumericUpDown_コードデータ_1000h)
        Me.GroupBox3.Controls.Add(Me.Label_CALL別1000単位_2)
        Me.GroupBox3.Controls.Add(Me.NumericUpDown_CALL別1000単位)
        Me.GroupBox3.Controls.Add(Me.RadioButton_CALL別1000単位)
        Me.GroupBox3.Controls.Add(Me.NumericUpDown_コード3行_2行)
        Me.GroupBox3.Controls.Add(Me.NumericUpDown_コード3行_1行)
        Me.GroupBox3.Controls.Add(Me.TextBox_コード3行_3行)
        Me.GroupBox3.Controls.Add(Me.TextBox_コード3行_2行)
        Me.GroupBox3.Controls.Add(Me.TextBox_コード3行_1行)
        Me.GroupBox3.Controls.Add(Me.RadioButton_コード3行)
        Me.GroupBox3.Controls.Add(Me.ListView_ROMアドレス検索)
        Me.GroupBox3.Controls.Add(Me.Button_ROM検索)
        Me.GroupBox3.Controls.Add(Me.Button_ROM検索_クリア)
        Me.GroupBox3.Controls.Add(Me.TextBox_コードデータ_DATA)
        Me.GroupBox3.Controls.Add(Me.RadioButton_コードデータ)
        Me.GroupBox3.Controls.Add(Me.TextBox_コードデータ_OP)
        Me.GroupBox3.Enabled = False
        Me.GroupBox3.Location = New System.Drawing.Point(438, 27)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(170, 640)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "ROM アドレス検索"
        '
        'RadioButton_レジスタ
        '
        Me.RadioButton_レジスタ.AutoSize = True
        Me.RadioButton_レジスタ.Checked = True
        Me.RadioButton_レジスタ.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_レジスタ.ForeColor = System.Drawing.Color.Blue
        Me.RadioButton_レジスタ.Location = New System.Drawing.Point(6, 15)
        Me.RadioButton_レジスタ.Name = "RadioButton_レジスタ"
        Me.RadioButton_レジスタ.Size = New System.Drawing.Size(40, 16)
        Me.RadioButton_レジスタ.TabIndex = 1
        Me.RadioButton_レジスタ.TabStop = True
        Me.RadioButton_レジスタ.Text = "I/O"
        Me.RadioButton_レジスタ.UseVisualStyleBackColor = True
        '
        'ComboBox_レジスタ
        '
        Me.ComboBox_レジスタ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_レジスタ.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox_レジスタ.FormattingEnabled = True
        Me.ComboBox_レジスタ.Location = New System.Drawing.Point(6, 37)
        Me.ComboBox_レジスタ.MaxDropDownItems = 50
        Me.ComboBox_レジスタ.Name = "ComboBox_レジスタ"
        Me.ComboBox_レジスタ.Size = New System.Drawing.Size(158, 20)
        Me.ComboBox_レジスタ.TabIndex = 2
        '
        'CheckBox_検索毎にクリア
        '
        Me.CheckBox_検索毎にクリア.AutoSize = True
        Me.CheckBox_検索毎にクリア.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CheckBox_検索毎にクリア.Location = New System.Drawing.Point(15, 315)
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
        Me.Label_オペランド.Location = New System.Drawing.Point(89, 265)
        Me.Label_オペランド.Name = "Label_オペランド"
        Me.Label_オペランド.Size = New System.Drawing.Size(29, 11)
        Me.Label_オペランド.TabIndex = 0
        Me.Label_オペランド.Text = "rand"
        '
        'Label_CALL別1000単位_1
        '
        Me.Label_CALL別1000単位_1.AutoSize = True
        Me.Label_CALL別1000単位_1.Enabled = False
        Me.Label_CALL別1000単位_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_CALL別1000単位_1.Location = New System.Drawing.Point(24, 168)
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
        Me.Label_オペコード.Location = New System.Drawing.Point(33, 265)
        Me.Label_オペコード.Name = "Label_オペコード"
        Me.Label_オペコード.Size = New System.Drawing.Size(29, 11)
        Me.Label_オペコード.TabIndex = 0
        Me.Label_オペコード.Text = "code"
        '
        'Label1_コードデータ_1000h
        '
        Me.Label1_コードデータ_1000h.AutoSize = True
        Me.Label1_コードデータ_1000h.Enabled = False
        Me.Label1_コードデータ_1000h.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1_コードデータ_1000h.Location = New System.Drawing.Point(24, 245)
        Me.Label1_コードデータ_1000h.Name = "Label1_コードデータ_1000h"
        Me.Label1_コードデータ_1000h.Size = New System.Drawing.Size(11, 11)
        Me.Label1_コードデータ_1000h.TabIndex = 0
        Me.Label1_コードデータ_1000h.Text = "$"
        '
        'CheckBox_コードデータ_1000h
        '
        Me.CheckBox_コードデータ_1000h.AutoSize = True
        Me.CheckBox_コードデータ_1000h.Enabled = False
        Me.CheckBox_コードデータ_1000h.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CheckBox_コードデータ_1000h.Location = New System.Drawing.Point(63, 225)
        Me.CheckBox_コードデータ_1000h.Name = "CheckBox_コードデータ_1000h"
        Me.CheckBox_コードデータ_1000h.Size = New System.Drawing.Size(54, 15)
        Me.CheckBox_コードデータ_1000h.TabIndex = 17
        Me.CheckBox_コードデータ_1000h.Text = "1000h"
        Me.CheckBox_コードデータ_1000h.UseVisualStyleBackColor = True
        '
        'CheckBox_コードデータ_ALL
        '
        Me.CheckBox_コードデータ_ALL.AutoSize = True
        Me.CheckBox_コードデータ_ALL.Checked = True
        Me.CheckBox_コードデータ_ALL.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_コードデータ_ALL.Enabled = False
        Me.CheckBox_コードデータ_ALL.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CheckBox_コードデータ_ALL.Location = New System.Drawing.Point(15, 225)
        Me.CheckBox_コードデータ_ALL.Name = "CheckBox_コードデータ_ALL"
        Me.CheckBox_コードデータ_ALL.Size = New System.Drawing.Size(42, 15)
        Me.CheckBox_コードデータ_ALL.TabIndex = 16
        Me.CheckBox_コードデータ_ALL.Text = "ALL"
        Me.CheckBox_コードデータ_ALL.UseVisualStyleBackColor = True
        '
        'CheckBox_CALL別1000単位_重複
        '
        Me.CheckBox_CALL別1000単位_重複.AutoSize = True
        Me.CheckBox_CALL別1000単位_重複.Checked = True
        Me.CheckBox_CALL別1000単位_重複.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_CALL別1000単位_重複.Enabled = False
        Me.CheckBox_CALL別1000単位_重複.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CheckBox_CALL別1000単位_重複.Location = New System.Drawing.Point(15, 187)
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
        Me.ComboBox_CALL別1000単位.Location = New System.Drawing.Point(75, 185)
        Me.ComboBox_CALL別1000単位.Name = "ComboBox_CALL別1000単位"
        Me.ComboBox_CALL別1000単位.Size = New System.Drawing.Size(89, 20)
        Me.ComboBox_CALL別1000単位.TabIndex = 14
        '
        'ComboBox_セガバンク
        '
        Me.ComboBox_セガバンク.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_セガバンク.Enabled = False
        Me.ComboBox_セガバンク.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox_セガバンク.FormattingEnabled = True
        Me.ComboBox_セガバンク.Location = New System.Drawing.Point(6, 85)
        Me.ComboBox_セガバンク.Name = "ComboBox_セガバンク"
        Me.ComboBox_セガバンク.Size = New System.Drawing.Size(158, 20)
        Me.ComboBox_セガバンク.TabIndex = 4
        '
        'RadioButton_セガバンク
        '
        Me.RadioButton_セガバンク.AutoSize = True
        Me.RadioButton_セガバンク.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_セガバンク.ForeColor = System.Drawing.Color.Blue
        Me.RadioButton_セガバンク.Location = New System.Drawing.Point(6, 63)
        Me.RadioButton_セガバンク.Name = "RadioButton_セガバンク"
        Me.RadioButton_セガバンク.Size = New System.Drawing.Size(54, 16)
        Me.RadioButton_セガバンク.TabIndex = 3
        Me.RadioButton_セガバンク.Text = "BANK"
        Me.RadioButton_セガバンク.UseVisualStyleBackColor = True
        '
        'Label2_コードデータ_1000h
        '
        Me.Label2_コードデータ_1000h.AutoSize = True
        Me.Label2_コードデータ_1000h.Enabled = False
        Me.Label2_コードデータ_1000h.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2_コードデータ_1000h.Location = New System.Drawing.Point(80, 245)
        Me.Label2_コードデータ_1000h.Name = "Label2_コードデータ_1000h"
        Me.Label2_コードデータ_1000h.Size = New System.Drawing.Size(71, 11)
        Me.Label2_コードデータ_1000h.TabIndex = 0
        Me.Label2_コードデータ_1000h.Text = "000 - $0FFF"
        '
        'NumericUpDown_コードデータ_1000h
        '
        Me.NumericUpDown_コードデータ_1000h.BackColor = System.Drawing.SystemColors.Window
        Me.NumericUpDown_コードデータ_1000h.Enabled = False
        Me.NumericUpDown_コードデータ_1000h.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown_コードデータ_1000h.Hexadecimal = True
        Me.NumericUpDown_コードデータ_1000h.Location = New System.Drawing.Point(37, 242)
        Me.NumericUpDown_コードデータ_1000h.Name = "NumericUpDown_コードデータ_1000h"
        Me.NumericUpDown_コードデータ_1000h.ReadOnly = True
        Me.NumericUpDown_コードデータ_1000h.Size = New System.Drawing.Size(40, 18)
        Me.NumericUpDown_コードデータ_1000h.TabIndex = 18
        Me.NumericUpDown_コードデータ_1000h.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label_CALL別1000単位_2
        '
        Me.Label_CALL別1000単位_2.AutoSize = True
        Me.Label_CALL別1000単位_2.Enabled = False
        Me.Label_CALL別1000単位_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_CALL別1000単位_2.Location = New System.Drawing.Point(80, 168)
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
        Me.NumericUpDown_CALL別1000単位.Location = New System.Drawing.Point(37, 165)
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
        Me.RadioButton_CALL別1000単位.Location = New System.Drawing.Point(6, 148)
        Me.RadioButton_CALL別1000単位.Name = "RadioButton_CALL別1000単位"
        Me.RadioButton_CALL別1000単位.Size = New System.Drawing.Size(137, 16)
        Me.RadioButton_CALL別1000単位.TabIndex = 11
        Me.RadioButton_CALL別1000単位.Text = "CALL/JP/HL別 1000h"
        Me.RadioButton_CALL別1000単位.UseVisualStyleBackColor = True
        '
        'NumericUpDown_コード3行_2行
        '
        Me.NumericUpDown_コード3行_2行.BackColor = System.Drawing.SystemColors.Window
        Me.NumericUpDown_コード3行_2行.Enabled = False
        Me.NumericUpDown_コード3行_2行.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown_コード3行_2行.Location = New System.Drawing.Point(78, 128)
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
        Me.NumericUpDown_コード3行_1行.Location = New System.Drawing.Point(25, 128)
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
        Me.TextBox_コード3行_3行.Location = New System.Drawing.Point(112, 128)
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
        Me.TextBox_コード3行_2行.Location = New System.Drawing.Point(59, 128)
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
        Me.TextBox_コード3行_1行.Location = New System.Drawing.Point(6, 128)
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
        Me.RadioButton_コード3行.Location = New System.Drawing.Point(6, 111)
        Me.RadioButton_コード3行.Name = "RadioButton_コード3行"
        Me.RadioButton_コード3行.Size = New System.Drawing.Size(91, 16)
        Me.RadioButton_コード3行.TabIndex = 5
        Me.RadioButton_コード3行.Text = "オペコード 3行"
        Me.RadioButton_コード3行.UseVisualStyleBackColor = True
        '
        'ListView_ROMアドレス検索
        '
        Me.ListView_ROMアドレス検索.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ListView_ROMアドレス検索.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListView_ROMアドレス検索.FullRowSelect = True
        Me.ListView_ROMアドレス検索.HideSelection = False
        Me.ListView_ROMアドレス検索.Location = New System.Drawing.Point(6, 336)
        Me.ListView_ROMアドレス検索.MultiSelect = False
        Me.ListView_ROMアドレス検索.Name = "ListView_ROMアドレス検索"
        Me.ListView_ROMアドレス検索.Size = New System.Drawing.Size(158, 297)
        Me.ListView_ROMアドレス検索.TabIndex = 24
        Me.ListView_ROMアドレス検索.UseCompatibleStateImageBehavior = False
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 687)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(17, 12)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "0%"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem_ファイル, Me.MenuItem_オプション})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(614, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'MenuItem_ファイル
        '
        Me.MenuItem_ファイル.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem_ファイルを開く, Me.ToolStripSeparator3, Me.MenuItem_保存, Me.ToolStripSeparator4, Me.MenuItem_終了})
        Me.MenuItem_ファイル.Name = "MenuItem_ファイル"
        Me.MenuItem_ファイル.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.MenuItem_ファイル.Size = New System.Drawing.Size(67, 20)
        Me.MenuItem_ファイル.Text = "ファイル(&F)"
        '
        'MenuItem_ファイルを開く
        '
        Me.MenuItem_ファイルを開く.Name = "MenuItem_ファイルを開く"
        Me.MenuItem_ファイルを開く.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.MenuItem_ファイルを開く.Size = New System.Drawing.Size(192, 22)
        Me.MenuItem_ファイルを開く.Text = "ファイルを開く(&O)"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(189, 6)
        '
        'MenuItem_保存
        '
        Me.MenuItem_保存.Enabled = False
        Me.MenuItem_保存.Name = "MenuItem_保存"
        Me.MenuItem_保存.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.MenuItem_保存.Size = New System.Drawing.Size(192, 22)
        Me.MenuItem_保存.Text = "保存(&S)"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(189, 6)
        '
        'MenuItem_終了
        '
        Me.MenuItem_終了.Name = "MenuItem_終了"
        Me.MenuItem_終了.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.MenuItem_終了.Size = New System.Drawing.Size(192, 22)
        Me.MenuItem_終了.Text = "終了(&X)"
        '
        'MenuItem_オプション
        '
        Me.MenuItem_オプション.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem_オペコード表, Me.MenuItem_論理演算, Me.MenuItem_メモリパップ推測, Me.TMI_ファイル設定, Me.ToolStripSeparator9, Me.ToolStripMenuItem_大文字, Me.ToolStripMenuItem_小文字})
        Me.MenuItem_オプション.Name = "MenuItem_オプション"
        Me.MenuItem_オプション.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.MenuItem_オプション.Size = New System.Drawing.Size(78, 20)
        Me.MenuItem_オプション.Text = "オプション(&P)"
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
        'MenuItem_メモリパップ推測
        '
        Me.MenuItem_メモリパップ推測.Enabled = False
        Me.MenuItem_メモリパップ推測.Name = "MenuItem_メモリパップ推測"
        Me.MenuItem_メモリパップ推測.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.MenuItem_メモリパップ推測.Size = New System.Drawing.Size(209, 22)
        Me.MenuItem_メモリパップ推測.Text = "メモリマップ解析(&M)"
        '
        'TMI_ファイル設定
        '
        Me.TMI_ファイル設定.Name = "TMI_ファイル設定"
        Me.TMI_ファイル設定.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.TMI_ファイル設定.Size = New System.Drawing.Size(209, 22)
        Me.TMI_ファイル設定.Text = "読込み設定(&F)"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(206, 6)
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
        Me.TextBox_ファイル名.Size = New System.Drawing.Size(416, 19)
        Me.TextBox_ファイル名.TabIndex = 2
        '
        'LinkLabel_INI
        '
        Me.LinkLabel_INI.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel_INI.AutoSize = True
        Me.LinkLabel_INI.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LinkLabel_INI.LinkColor = System.Drawing.Color.Black
        Me.LinkLabel_INI.Location = New System.Drawing.Point(31, 669)
        Me.LinkLabel_INI.Name = "LinkLabel_INI"
        Me.LinkLabel_INI.Size = New System.Drawing.Size(59, 12)
        Me.LinkLabel_INI.TabIndex = 8
        Me.LinkLabel_INI.TabStop = True
        Me.LinkLabel_INI.Text = "INI:$----"
        Me.LinkLabel_INI.VisitedLinkColor = System.Drawing.Color.Black
        '
        'LinkLabel_NMI
        '
        Me.LinkLabel_NMI.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel_NMI.AutoSize = True
        Me.LinkLabel_NMI.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LinkLabel_NMI.LinkColor = System.Drawing.Color.Black
        Me.LinkLabel_NMI.Location = New System.Drawing.Point(96, 669)
        Me.LinkLabel_NMI.Name = "LinkLabel_NMI"
        Me.LinkLabel_NMI.Size = New System.Drawing.Size(59, 12)
        Me.LinkLabel_NMI.TabIndex = 9
        Me.LinkLabel_NMI.TabStop = True
        Me.LinkLabel_NMI.Text = "NMI:$----"
        Me.LinkLabel_NMI.VisitedLinkColor = System.Drawing.Color.Black
        '
        'Form1
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(614, 702)
        Me.Controls.Add(Me.LinkLabel_INI)
        Me.Controls.Add(Me.LinkLabel_NMI)
        Me.Controls.Add(Me.TextBox_ファイル名)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.GroupBox_アセンブラ)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "SG/SMS/GG Z80逆アセンブラ V0.37"
        Me.GroupBox_アセンブラ.ResumeLayout(False)
        Me.GroupBox_アセンブラ.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage_リスト1.ResumeLayout(False)
        Me.TabPage_リスト1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.TabPage_リスト2.ResumeLayout(False)
        Me.TabPage_リスト2.PerformLayout()
        Me.TabPage_リスト3.ResumeLayout(False)
        Me.TabPage_リスト3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.NumericUpDown_コードデータ_1000h, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_CALL別1000単位, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_コード3行_2行, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_コード3行_1行, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
