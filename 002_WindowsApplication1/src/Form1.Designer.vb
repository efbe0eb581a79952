Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.RadioButton_リスト4_マーキング2 = New System.Windows.Forms.RadioButton
        Me.GpBox_設定 = New System.Windows.Forms.GroupBox
        Me.タブ設定 = New System.Windows.Forms.TabControl
        Me.TabPage1_設定 = New System.Windows.Forms.TabPage
        Me.Label26 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.RB_LOROM_FAST = New System.Windows.Forms.RadioButton
        Me.RB_LOROM_SLOW = New System.Windows.Forms.RadioButton
        Me.CmbBox_バンク設定_LOROM = New System.Windows.Forms.ComboBox
        Me.Button_B00_逆アセ_LOROM = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.CmbBox_サイズ設定_LOROM = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.CmbBox_アドレス設定_LOROM = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Button_アセンブラ表示_LOROM = New System.Windows.Forms.Button
        Me.TabPage2_設定 = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.RB_HIROM_FAST = New System.Windows.Forms.RadioButton
        Me.RB_HIROM_SLOW = New System.Windows.Forms.RadioButton
        Me.Button_B00_逆アセ_HIROM = New System.Windows.Forms.Button
        Me.RadioButton_HiROM_NORMAL = New System.Windows.Forms.RadioButton
        Me.RadioButton_HiROM_MIRROR = New System.Windows.Forms.RadioButton
        Me.CmbBox_バンク設定_HIROM2 = New System.Windows.Forms.ComboBox
        Me.CmbBox_バンク設定_HIROM1 = New System.Windows.Forms.ComboBox
        Me.CmbBox_サイズ設定_HIROM2 = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.CmbBox_サイズ設定_HIROM1 = New System.Windows.Forms.ComboBox
        Me.CmbBox_アドレス設定_HIROM2 = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.CmbBox_アドレス設定_HIROM1 = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Button_アセンブラ表示_HIROM = New System.Windows.Forms.Button
        Me.TabPage3_設定 = New System.Windows.Forms.TabPage
        Me.Button_B00_逆アセ_SA1 = New System.Windows.Forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.RB_SA1_FAST = New System.Windows.Forms.RadioButton
        Me.RB_SA1_SLOW = New System.Windows.Forms.RadioButton
        Me.Label_SA1 = New System.Windows.Forms.Label
        Me.Button_アセンブラ表示_SA1 = New System.Windows.Forms.Button
        Me.CmbBox_サイズ設定_SA1 = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.CmbBox_アドレス設定_SA1 = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.CmbBox_バンク設定_SA1 = New System.Windows.Forms.ComboBox
        Me.TabPage4_設定 = New System.Windows.Forms.TabPage
        Me.Label28 = New System.Windows.Forms.Label
        Me.Button_B00_逆アセ_SDD1 = New System.Windows.Forms.Button
        Me.Button_アセンブラ表示_SDD1 = New System.Windows.Forms.Button
        Me.CmbBox_サイズ設定_SDD1 = New System.Windows.Forms.ComboBox
        Me.CmbBox_アドレス設定_SDD1 = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.CmbBox_バンク設定_SDD1 = New System.Windows.Forms.ComboBox
        Me.TabPage5_設定 = New System.Windows.Forms.TabPage
        Me.RadioButton_SPC_NORMAL = New System.Windows.Forms.RadioButton
        Me.RadioButton_SPC_MIRROR = New System.Windows.Forms.RadioButton
        Me.Button_B00_逆アセ_SPC = New System.Windows.Forms.Button
        Me.Button_アセンブラ表示_SPC = New System.Windows.Forms.Button
        Me.CmbBox_サイズ設定_SPC1 = New System.Windows.Forms.ComboBox
        Me.CmbBox_サイズ設定_SPC2 = New System.Windows.Forms.ComboBox
        Me.CmbBox_アドレス設定_SPC1 = New System.Windows.Forms.ComboBox
        Me.CmbBox_アドレス設定_SPC2 = New System.Windows.Forms.ComboBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.CmbBox_バンク設定_SPC1 = New System.Windows.Forms.ComboBox
        Me.CmbBox_バンク設定_SPC2 = New System.Windows.Forms.ComboBox
        Me.TabPage6_設定 = New System.Windows.Forms.TabPage
        Me.Label29 = New System.Windows.Forms.Label
        Me.Button_B00_逆アセ_特殊 = New System.Windows.Forms.Button
        Me.Button_アセンブラ表示_特殊 = New System.Windows.Forms.Button
        Me.CmbBox_サイズ設定_特殊 = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.CmbBox_アドレス設定_特殊 = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.CmbBox_バンク設定_特殊 = New System.Windows.Forms.ComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RadioButton_auto = New System.Windows.Forms.RadioButton
        Me.RadioButton_8bit = New System.Windows.Forms.RadioButton
        Me.RadioButton_16bit = New System.Windows.Forms.RadioButton
        Me.Button_検索表示非表示 = New System.Windows.Forms.Button
        Me.TextBox_リスト4_マーキング2 = New System.Windows.Forms.TextBox
        Me.Label_リストからリスト3 = New System.Windows.Forms.Label
        Me.CheckBox_検索毎にクリア = New System.Windows.Forms.CheckBox
        Me.Label_RAND_OPCR_8 = New System.Windows.Forms.Label
        Me.TextBox_リスト4_マーキング1 = New System.Windows.Forms.TextBox
        Me.TextBox_リスト4_アドレスジャンプ = New System.Windows.Forms.TextBox
        Me.Button_リスト4_マーキング戻る2 = New System.Windows.Forms.Button
        Me.ListView_リスト3_アセンブラ表示 = New System.Windows.Forms.ListView
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem_JSR = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem_JSR_1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem_JSR_2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem_JSR_3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem_JSR_4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem_JMP = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem_JMP_1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem_JMP_2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem_JMP_3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem_JMP_4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1_分岐 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem_分岐_1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem_分岐_2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem_分岐_3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem_分岐_4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.TSMenuItem_リスト内検索 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.TSMenu_再逆アセ部分 = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMenu_部分_0 = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMenu_部分_1 = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMenu_部分_2 = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMenu_部分_3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem_M1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem_M2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem_M1M2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem_BM = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem_行挿入 = New System.Windows.Forms.ToolStripMenuItem
        Me.行削除ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.選択行コピーToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.行ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.行数指定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.選択リストコピーToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.ニーモニック詳細ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem_チェック青 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem_チェック赤 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1_チェック黄 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem_チェック外す = New System.Windows.Forms.ToolStripMenuItem
        Me.Label_リスト4_アドレスジャンプ = New System.Windows.Forms.Label
        Me.Button_リスト4_マーキング戻る1 = New System.Windows.Forms.Button
        Me.RadioButton_リスト3_マーキング1 = New System.Windows.Forms.RadioButton
        Me.TextBox_リスト3_マーキング1 = New System.Windows.Forms.TextBox
        Me.TextBox_リスト3_アドレスジャンプ = New System.Windows.Forms.TextBox
        Me.Button_リスト3_マーキング戻る2 = New System.Windows.Forms.Button
        Me.ComboBox_io = New System.Windows.Forms.ComboBox
        Me.Label_リスト3_アドレスジャンプ = New System.Windows.Forms.Label
        Me.Button_リスト3_マーキング戻る1 = New System.Windows.Forms.Button
        Me.RadioButton_リスト3_マーキング2 = New System.Windows.Forms.RadioButton
        Me.RadioButton_IOポート = New System.Windows.Forms.RadioButton
        Me.Label_CODE_OPCR_6 = New System.Windows.Forms.Label
        Me.NumericUpDown_コード3行_2行 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown_コード3行_1行 = New System.Windows.Forms.NumericUpDown
        Me.TextBox_コード3行_3行 = New System.Windows.Forms.TextBox
        Me.TextBox_コード3行_2行 = New System.Windows.Forms.TextBox
        Me.TextBox_コード3行_1行 = New System.Windows.Forms.TextBox
        Me.RadioButton_コード3行 = New System.Windows.Forms.RadioButton
        Me.TextBox_RAND_OPCR_9 = New System.Windows.Forms.TextBox
        Me.RadioButton_コードランド = New System.Windows.Forms.RadioButton
        Me.ListView_ROMアドレス検索 = New System.Windows.Forms.ListView
        Me.ColumnHeader21 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader22 = New System.Windows.Forms.ColumnHeader
        Me.Button_ROM検索_クリア = New System.Windows.Forms.Button
        Me.Button_ROM検索 = New System.Windows.Forms.Button
        Me.CheckBox_バンク_OPCR_2 = New System.Windows.Forms.CheckBox
        Me.CheckBox_ALL_OPCR_1 = New System.Windows.Forms.CheckBox
        Me.CheckBox_JSRバンク単位_5 = New System.Windows.Forms.CheckBox
        Me.ComboBox_JSRバンク単位_4 = New System.Windows.Forms.ComboBox
        Me.RadioButton_リスト4_マーキング1 = New System.Windows.Forms.RadioButton
        Me.RadioButton_JSRバンク単位 = New System.Windows.Forms.RadioButton
        Me.TabPage_リスト1 = New System.Windows.Forms.TabPage
        Me.Button_リスト1_アドレス消去 = New System.Windows.Forms.Button
        Me.Button_JP_BM1 = New System.Windows.Forms.Button
        Me.Button_TCL_BM1 = New System.Windows.Forms.Button
        Me.Button_CL_BM1 = New System.Windows.Forms.Button
        Me.Button_BM1 = New System.Windows.Forms.Button
        Me.ComboBox_BM1 = New System.Windows.Forms.ComboBox
        Me.TextBox_BM1 = New System.Windows.Forms.TextBox
        Me.Buttonリスト1_マーキングクリア2 = New System.Windows.Forms.Button
        Me.Buttonリスト1_マーキングクリア1 = New System.Windows.Forms.Button
        Me.Button_リスト1_アドレスジャンプ = New System.Windows.Forms.Button
        Me.Label_リストからリスト1 = New System.Windows.Forms.Label
        Me.ListView_リスト1_アセンブラ表示 = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.RadioButton_リスト1_マーキング1 = New System.Windows.Forms.RadioButton
        Me.TextBox_リスト1_マーキング1 = New System.Windows.Forms.TextBox
        Me.TextBox_リスト1_アドレスジャンプ = New System.Windows.Forms.TextBox
        Me.Button_リスト1_マーキング戻る2 = New System.Windows.Forms.Button
        Me.Label_リスト1_アドレスジャンプ = New System.Windows.Forms.Label
        Me.Button_リスト1_マーキング戻る1 = New System.Windows.Forms.Button
        Me.RadioButton_リスト1_マーキング2 = New System.Windows.Forms.RadioButton
        Me.TextBox_リスト1_マーキング2 = New System.Windows.Forms.TextBox
        Me.ListView_リスト4_アセンブラ表示 = New System.Windows.Forms.ListView
        Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader17 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader18 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader19 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader20 = New System.Windows.Forms.ColumnHeader
        Me.タブリスト = New System.Windows.Forms.TabControl
        Me.TabPage_リスト2 = New System.Windows.Forms.TabPage
        Me.Button_リスト2_アドレス消去 = New System.Windows.Forms.Button
        Me.Button_JP_BM2 = New System.Windows.Forms.Button
        Me.Button_TCL_BM2 = New System.Windows.Forms.Button
        Me.Button_CL_BM2 = New System.Windows.Forms.Button
        Me.Button_BM2 = New System.Windows.Forms.Button
        Me.ComboBox_BM2 = New System.Windows.Forms.ComboBox
        Me.TextBox_BM2 = New System.Windows.Forms.TextBox
        Me.Buttonリスト2_マーキングクリア2 = New System.Windows.Forms.Button
        Me.Buttonリスト2_マーキングクリア1 = New System.Windows.Forms.Button
        Me.Button_リスト2_アドレスジャンプ = New System.Windows.Forms.Button
        Me.Label_リストからリスト2 = New System.Windows.Forms.Label
        Me.ListView_リスト2_アセンブラ表示 = New System.Windows.Forms.ListView
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.RadioButton_リスト2_マーキング1 = New System.Windows.Forms.RadioButton
        Me.TextBox_リスト2_マーキング1 = New System.Windows.Forms.TextBox
        Me.TextBox_リスト2_アドレスジャンプ = New System.Windows.Forms.TextBox
        Me.Button_リスト2_マーキング戻る2 = New System.Windows.Forms.Button
        Me.Label_リスト2_アドレスジャンプ = New System.Windows.Forms.Label
        Me.Button_リスト2_マーキング戻る1 = New System.Windows.Forms.Button
        Me.RadioButton_リスト2_マーキング2 = New System.Windows.Forms.RadioButton
        Me.TextBox_リスト2_マーキング2 = New System.Windows.Forms.TextBox
        Me.TabPage_リスト3 = New System.Windows.Forms.TabPage
        Me.Button_リスト3_アドレス消去 = New System.Windows.Forms.Button
        Me.Button_JP_BM3 = New System.Windows.Forms.Button
        Me.Button_TCL_BM3 = New System.Windows.Forms.Button
        Me.Button_CL_BM3 = New System.Windows.Forms.Button
        Me.Button_BM3 = New System.Windows.Forms.Button
        Me.ComboBox_BM3 = New System.Windows.Forms.ComboBox
        Me.TextBox_BM3 = New System.Windows.Forms.TextBox
        Me.Buttonリスト3_マーキングクリア2 = New System.Windows.Forms.Button
        Me.Buttonリスト3_マーキングクリア1 = New System.Windows.Forms.Button
        Me.Button_リスト3_アドレスジャンプ = New System.Windows.Forms.Button
        Me.TextBox_リスト3_マーキング2 = New System.Windows.Forms.TextBox
        Me.TabPage_リスト4 = New System.Windows.Forms.TabPage
        Me.Button_リスト4_アドレス消去 = New System.Windows.Forms.Button
        Me.Button_JP_BM4 = New System.Windows.Forms.Button
        Me.Button_TCL_BM4 = New System.Windows.Forms.Button
        Me.Button_CL_BM4 = New System.Windows.Forms.Button
        Me.Button_BM4 = New System.Windows.Forms.Button
        Me.ComboBox_BM4 = New System.Windows.Forms.ComboBox
        Me.TextBox_BM4 = New System.Windows.Forms.TextBox
        Me.Buttonリスト4_マーキングクリア2 = New System.Windows.Forms.Button
        Me.Buttonリスト4_マーキングクリア1 = New System.Windows.Forms.Button
        Me.Button_リスト4_アドレスジャンプ = New System.Windows.Forms.Button
        Me.Label_リストからリスト4 = New System.Windows.Forms.Label
        Me.TabPage_リスト5 = New System.Windows.Forms.TabPage
        Me.Button_リスト5_アドレス消去 = New System.Windows.Forms.Button
        Me.Button_JP_BM5 = New System.Windows.Forms.Button
        Me.Button_TCL_BM5 = New System.Windows.Forms.Button
        Me.Button_CL_BM5 = New System.Windows.Forms.Button
        Me.Button_BM5 = New System.Windows.Forms.Button
        Me.ComboBox_BM5 = New System.Windows.Forms.ComboBox
        Me.TextBox_BM5 = New System.Windows.Forms.TextBox
        Me.Buttonリスト5_マーキングクリア2 = New System.Windows.Forms.Button
        Me.Buttonリスト5_マーキングクリア1 = New System.Windows.Forms.Button
        Me.Button_リスト5_アドレスジャンプ = New System.Windows.Forms.Button
        Me.Label_リストからリスト5 = New System.Windows.Forms.Label
        Me.ListView_リスト5_アセンブラ表示 = New System.Windows.Forms.ListView
        Me.ColumnHeader23 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader24 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader25 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader26 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader27 = New System.Windows.Forms.ColumnHeader
        Me.RadioButton_リスト5_マーキング1 = New System.Windows.Forms.RadioButton
        Me.TextBox_リスト5_マーキング1 = New System.Windows.Forms.TextBox
        Me.TextBox_リスト5_アドレスジャンプ = New System.Windows.Forms.TextBox
        Me.Button_リスト5_マーキング戻る2 = New System.Windows.Forms.Button
        Me.Label_リスト5_アドレスジャンプ = New System.Windows.Forms.Label
        Me.Button_リスト5_マーキング戻る1 = New System.Windows.Forms.Button
        Me.RadioButton_リスト5_マーキング2 = New System.Windows.Forms.RadioButton
        Me.TextBox_リスト5_マーキング2 = New System.Windows.Forms.TextBox
        Me.TabPage_リスト6 = New System.Windows.Forms.TabPage
        Me.Button_リスト6_アドレス消去 = New System.Windows.Forms.Button
        Me.Button_JP_BM6 = New System.Windows.Forms.Button
        Me.Button_TCL_BM6 = New System.Windows.Forms.Button
        Me.Button_CL_BM6 = New System.Windows.Forms.Button
        Me.Button_BM6 = New System.Windows.Forms.Button
        Me.ComboBox_BM6 = New System.Windows.Forms.ComboBox
        Me.TextBox_BM6 = New System.Windows.Forms.TextBox
        Me.Buttonリスト6_マーキングクリア2 = New System.Windows.Forms.Button
        Me.Buttonリスト6_マーキングクリア1 = New System.Windows.Forms.Button
        Me.Button_リスト6_アドレスジャンプ = New System.Windows.Forms.Button
        Me.Label_リストからリスト6 = New System.Windows.Forms.Label
        Me.ListView_リスト6_アセンブラ表示 = New System.Windows.Forms.ListView
        Me.ColumnHeader28 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader29 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader30 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader31 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader32 = New System.Windows.Forms.ColumnHeader
        Me.RadioButton_リスト6_マーキング1 = New System.Windows.Forms.RadioButton
        Me.TextBox_リスト6_マーキング1 = New System.Windows.Forms.TextBox
        Me.TextBox_リスト6_アドレスジャンプ = New System.Windows.Forms.TextBox
        Me.Button_リスト6_マーキング戻る2 = New System.Windows.Forms.Button
        Me.Label_リスト6_アドレスジャンプ = New System.Windows.Forms.Label
        Me.Button_リスト6_マーキング戻る1 = New System.Windows.Forms.Button
        Me.RadioButton_リスト6_マーキング2 = New System.Windows.Forms.RadioButton
        Me.TextBox_リスト6_マーキング2 = New System.Windows.Forms.TextBox
        Me.TabPage_リスト7 = New System.Windows.Forms.TabPage
        Me.Button_リスト7_アドレス消去 = New System.Windows.Forms.Button
        Me.Button_JP_BM7 = New System.Windows.Forms.Button
        Me.Button_TCL_BM7 = New System.Windows.Forms.Button
        Me.Button_CL_BM7 = New System.Windows.Forms.Button
        Me.Button_BM7 = New System.Windows.Forms.Button
        Me.ComboBox_BM7 = New System.Windows.Forms.ComboBox
        Me.TextBox_BM7 = New System.Windows.Forms.TextBox
        Me.Buttonリスト7_マーキングクリア2 = New System.Windows.Forms.Button
        Me.Buttonリスト7_マーキングクリア1 = New System.Windows.Forms.Button
        Me.Button_リスト7_アドレスジャンプ = New System.Windows.Forms.Button
        Me.Label_リストからリスト7 = New System.Windows.Forms.Label
        Me.ListView_リスト7_アセンブラ表示 = New System.Windows.Forms.ListView
        Me.ColumnHeader33 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader34 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader35 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader36 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader37 = New System.Windows.Forms.ColumnHeader
        Me.RadioButton_リスト7_マーキング1 = New System.Windows.Forms.RadioButton
        Me.TextBox_リスト7_マーキング1 = New System.Windows.Forms.TextBox
        Me.TextBox_リスト7_アドレスジャンプ = New System.Windows.Forms.TextBox
        Me.Button_リスト7_マーキング戻る2 = New System.Windows.Forms.Button
        Me.Label_リスト7_アドレスジャンプ = New System.Windows.Forms.Label
        Me.Button_リスト7_マーキング戻る1 = New System.Windows.Forms.Button
        Me.RadioButton_リスト7_マーキング2 = New System.Windows.Forms.RadioButton
        Me.TextBox_リスト7_マーキング2 = New System.Windows.Forms.TextBox
        Me.TabPage_リスト8 = New System.Windows.Forms.TabPage
        Me.Button_リスト8_アドレス消去 = New System.Windows.Forms.Button
        Me.Button_JP_BM8 = New System.Windows.Forms.Button
        Me.Button_TCL_BM8 = New System.Windows.Forms.Button
        Me.Button_CL_BM8 = New System.Windows.Forms.Button
        Me.Button_BM8 = New System.Windows.Forms.Button
        Me.ComboBox_BM8 = New System.Windows.Forms.ComboBox
        Me.TextBox_BM8 = New System.Windows.Forms.TextBox
        Me.Buttonリスト8_マーキングクリア2 = New System.Windows.Forms.Button
        Me.Buttonリスト8_マーキングクリア1 = New System.Windows.Forms.Button
        Me.Button_リスト8_アドレスジャンプ = New System.Windows.Forms.Button
        Me.Label_リストからリスト8 = New System.Windows.Forms.Label
        Me.ListView_リスト8_アセンブラ表示 = New System.Windows.Forms.ListView
        Me.ColumnHeader38 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader39 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader40 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader41 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader42 = New System.Windows.Forms.ColumnHeader
        Me.RadioButton_リスト8_マーキング1 = New System.Windows.Forms.RadioButton
        Me.TextBox_リスト8_マーキング1 = New System.Windows.Forms.TextBox
        Me.TextBox_リスト8_アドレスジャンプ = New System.Windows.Forms.TextBox
        Me.Button_リスト8_マーキング戻る2 = New System.Windows.Forms.Button
        Me.Label_リスト8_アドレスジャンプ = New System.Windows.Forms.Label
        Me.Button_リスト8_マーキング戻る1 = New System.Windows.Forms.Button
        Me.RadioButton_リスト8_マーキング2 = New System.Windows.Forms.RadioButton
        Me.TextBox_リスト8_マーキング2 = New System.Windows.Forms.TextBox
        Me.TabPage_リスト9 = New System.Windows.Forms.TabPage
        Me.Button_リスト9_アドレス消去 = New System.Windows.Forms.Button
        Me.Button_JP_BM9 = New System.Windows.Forms.Button
        Me.Button_TCL_BM9 = New System.Windows.Forms.Button
        Me.Button_CL_BM9 = New System.Windows.Forms.Button
        Me.Button_BM9 = New System.Windows.Forms.Button
        Me.ComboBox_BM9 = New System.Windows.Forms.ComboBox
        Me.TextBox_BM9 = New System.Windows.Forms.TextBox
        Me.Buttonリスト9_マーキングクリア2 = New System.Windows.Forms.Button
        Me.Buttonリスト9_マーキングクリア1 = New System.Windows.Forms.Button
        Me.Button_リスト9_アドレスジャンプ = New System.Windows.Forms.Button
        Me.Label_リストからリスト9 = New System.Windows.Forms.Label
        Me.ListView_リスト9_アセンブラ表示 = New System.Windows.Forms.ListView
        Me.ColumnHeader43 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader44 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader45 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader46 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader47 = New System.Windows.Forms.ColumnHeader
        Me.RadioButton_リスト9_マーキング1 = New System.Windows.Forms.RadioButton
        Me.TextBox_リスト9_マーキング1 = New System.Windows.Forms.TextBox
        Me.TextBox_リスト9_アドレスジャンプ = New System.Windows.Forms.TextBox
        Me.Button_リスト9_マーキング戻る2 = New System.Windows.Forms.Button
        Me.Label_リスト9_アドレスジャンプ = New System.Windows.Forms.Label
        Me.Button_リスト9_マーキング戻る1 = New System.Windows.Forms.Button
        Me.RadioButton_リスト9_マーキング2 = New System.Windows.Forms.RadioButton
        Me.TextBox_リスト9_マーキング2 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBox_ROM検索 = New System.Windows.Forms.GroupBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.ComboBox_OPCR_4 = New System.Windows.Forms.ComboBox
        Me.ComboBox_JSRバンク単位_2 = New System.Windows.Forms.ComboBox
        Me.ComboBox_OPOR_ROM検索 = New System.Windows.Forms.ComboBox
        Me.GroupBox_アセンブラ = New System.Windows.Forms.GroupBox
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ファイルFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ファイルを開くToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItem_保存 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItem_終了 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem_オプション = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem_オペコード表 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem_論理演算計算 = New System.Windows.Forms.ToolStripMenuItem
        Me.TMI_ファイル設定 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem_大文字 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem_小文字 = New System.Windows.Forms.ToolStripMenuItem
        Me.TxtBox_NESファイル = New System.Windows.Forms.TextBox
        Me.Lbl_ROM = New System.Windows.Forms.Label
        Me.LinkLabel_COP_N = New System.Windows.Forms.LinkLabel
        Me.LinkLabel_BRK_N = New System.Windows.Forms.LinkLabel
        Me.LinkLabel_ABT_N = New System.Windows.Forms.LinkLabel
        Me.LinkLabel_NMI_N = New System.Windows.Forms.LinkLabel
        Me.LinkLabel_IRQ_N = New System.Windows.Forms.LinkLabel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.LinkLabel_COP_V = New System.Windows.Forms.LinkLabel
        Me.LinkLabel_ABT_V = New System.Windows.Forms.LinkLabel
        Me.LinkLabel_NMI_V = New System.Windows.Forms.LinkLabel
        Me.LinkLabel_RST_V = New System.Windows.Forms.LinkLabel
        Me.LinkLabel_IRQ_V = New System.Windows.Forms.LinkLabel
        Me.Label_検索中 = New System.Windows.Forms.Label
        Me.Label_Skip_count = New System.Windows.Forms.Label
        Me.Lbl_MODE = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GpBox_設定.SuspendLayout()
        Me.タブ設定.SuspendLayout()
        Me.TabPage1_設定.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage2_設定.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage3_設定.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabPage4_設定.SuspendLayout()
        Me.TabPage5_設定.SuspendLayout()
        Me.TabPage6_設定.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.NumericUpDown_コード3行_2行, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_コード3行_1行, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_リスト1.SuspendLayout()
        Me.タブリスト.SuspendLayout()
        Me.TabPage_リスト2.SuspendLayout()
        Me.TabPage_リスト3.SuspendLayout()
        Me.TabPage_リスト4.SuspendLayout()
        Me.TabPage_リスト5.SuspendLayout()
        Me.TabPage_リスト6.SuspendLayout()
        Me.TabPage_リスト7.SuspendLayout()
        Me.TabPage_リスト8.SuspendLayout()
        Me.TabPage_リスト9.SuspendLayout()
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
        Me.GpBox_設定.Controls.Add(Me.タブ設定)
        Me.GpBox_設定.Controls.Add(Me.GroupBox1)
        Me.GpBox_設定.Controls.Add(Me.Button_検索表示非表示)
        Me.GpBox_設定.Location = New System.Drawing.Point(6, 10)
        Me.GpBox_設定.Name = "GpBox_設定"
        Me.GpBox_設定.Size = New System.Drawing.Size(433, 147)
        Me.GpBox_設定.TabIndex = 0
        Me.GpBox_設定.TabStop = False
        Me.GpBox_設定.Text = "設定"
        '
        'タブ設定
        '
        Me.タブ設定.Controls.Add(Me.TabPage1_設定)
        Me.タブ設定.Controls.Add(Me.TabPage2_設定)
        Me.タブ設定.Controls.Add(Me.TabPage3_設定)
        Me.タブ設定.Controls.Add(Me.TabPage4_設定)
        Me.タブ設定.Controls.Add(Me.TabPage5_設定)
        Me.タブ設定.Controls.Add(Me.TabPage6_設定)
        Me.タブ設定.Location = New System.Drawing.Point(6, 14)
        Me.タブ設定.Name = "タブ設定"
        Me.タブ設定.SelectedIndex = 0
        Me.タブ設定.Size = New System.Drawing.Size(344, 128)
        Me.タブ設定.TabIndex = 25
        '
        'TabPage1_設定
        '
        Me.TabPage1_設定.BackColor = System.Drawing.Color.White
        Me.TabPage1_設定.Controls.Add(Me.Label26)
        Me.TabPage1_設定.Controls.Add(Me.GroupBox3)
        Me.TabPage1_設定.Controls.Add(Me.CmbBox_バンク設定_LOROM)
        Me.TabPage1_設定.Controls.Add(Me.Button_B00_逆アセ_LOROM)
        Me.TabPage1_設定.Controls.Add(Me.Label3)
        Me.TabPage1_設定.Controls.Add(Me.CmbBox_サイズ設定_LOROM)
        Me.TabPage1_設定.Controls.Add(Me.Label4)
        Me.TabPage1_設定.Controls.Add(Me.CmbBox_アドレス設定_LOROM)
        Me.TabPage1_設定.Controls.Add(Me.Label7)
        Me.TabPage1_設定.Controls.Add(Me.Button_アセンブラ表示_LOROM)
        Me.TabPage1_設定.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1_設定.Name = "TabPage1_設定"
        Me.TabPage1_設定.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1_設定.Size = New System.Drawing.Size(336, 102)
        Me.TabPage1_設定.TabIndex = 0
        Me.TabPage1_設定.Text = " LoROM "
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(45, 35)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(29, 12)
        Me.Label26.TabIndex = 35
        Me.Label26.Text = "SKIP"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RB_LOROM_FAST)
        Me.GroupBox3.Controls.Add(Me.RB_LOROM_SLOW)
        Me.GroupBox3.Location = New System.Drawing.Point(9, 69)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(126, 30)
        Me.GroupBox3.TabIndex = 34
        Me.GroupBox3.TabStop = False
        '
        'RB_LOROM_FAST
        '
        Me.RB_LOROM_FAST.AutoSize = True
        Me.RB_LOROM_FAST.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_LOROM_FAST.Location = New System.Drawing.Point(69, 10)
        Me.RB_LOROM_FAST.Name = "RB_LOROM_FAST"
        Me.RB_LOROM_FAST.Size = New System.Drawing.Size(47, 16)
        Me.RB_LOROM_FAST.TabIndex = 1
        Me.RB_LOROM_FAST.TabStop = True
        Me.RB_LOROM_FAST.Text = "FAST"
        Me.RB_LOROM_FAST.UseVisualStyleBackColor = True
        '
        'RB_LOROM_SLOW
        '
        Me.RB_LOROM_SLOW.AutoSize = True
        Me.RB_LOROM_SLOW.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_LOROM_SLOW.Location = New System.Drawing.Point(16, 10)
        Me.RB_LOROM_SLOW.Name = "RB_LOROM_SLOW"
        Me.RB_LOROM_SLOW.Size = New System.Drawing.Size(47, 16)
        Me.RB_LOROM_SLOW.TabIndex = 0
        Me.RB_LOROM_SLOW.TabStop = True
        Me.RB_LOROM_SLOW.Text = "SLOW"
        Me.RB_LOROM_SLOW.UseVisualStyleBackColor = True
        '
        'CmbBox_バンク設定_LOROM
        '
        Me.CmbBox_バンク設定_LOROM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBox_バンク設定_LOROM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmbBox_バンク設定_LOROM.FormattingEnabled = True
        Me.CmbBox_バンク設定_LOROM.Location = New System.Drawing.Point(80, 32)
        Me.CmbBox_バンク設定_LOROM.MaxDropDownItems = 50
        Me.CmbBox_バンク設定_LOROM.Name = "CmbBox_バンク設定_LOROM"
        Me.CmbBox_バンク設定_LOROM.Size = New System.Drawing.Size(55, 20)
        Me.CmbBox_バンク設定_LOROM.TabIndex = 12
        '
        'Button_B00_逆アセ_LOROM
        '
        Me.Button_B00_逆アセ_LOROM.Enabled = False
        Me.Button_B00_逆アセ_LOROM.Location = New System.Drawing.Point(272, 75)
        Me.Button_B00_逆アセ_LOROM.Name = "Button_B00_逆アセ_LOROM"
        Me.Button_B00_逆アセ_LOROM.Size = New System.Drawing.Size(55, 23)
        Me.Button_B00_逆アセ_LOROM.TabIndex = 24
        Me.Button_B00_逆アセ_LOROM.Text = "00:8000"
        Me.Button_B00_逆アセ_LOROM.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(78, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 12)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "バンク"
        '
        'CmbBox_サイズ設定_LOROM
        '
        Me.CmbBox_サイズ設定_LOROM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBox_サイズ設定_LOROM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmbBox_サイズ設定_LOROM.FormattingEnabled = True
        Me.CmbBox_サイズ設定_LOROM.Location = New System.Drawing.Point(217, 32)
        Me.CmbBox_サイズ設定_LOROM.MaxDropDownItems = 50
        Me.CmbBox_サイズ設定_LOROM.Name = "CmbBox_サイズ設定_LOROM"
        Me.CmbBox_サイズ設定_LOROM.Size = New System.Drawing.Size(110, 20)
        Me.CmbBox_サイズ設定_LOROM.TabIndex = 23
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(139, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 12)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "アドレス"
        '
        'CmbBox_アドレス設定_LOROM
        '
        Me.CmbBox_アドレス設定_LOROM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBox_アドレス設定_LOROM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmbBox_アドレス設定_LOROM.FormattingEnabled = True
        Me.CmbBox_アドレス設定_LOROM.Location = New System.Drawing.Point(141, 32)
        Me.CmbBox_アドレス設定_LOROM.MaxDropDownItems = 50
        Me.CmbBox_アドレス設定_LOROM.Name = "CmbBox_アドレス設定_LOROM"
        Me.CmbBox_アドレス設定_LOROM.Size = New System.Drawing.Size(70, 20)
        Me.CmbBox_アドレス設定_LOROM.TabIndex = 23
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(215, 17)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 12)
        Me.Label7.TabIndex = 22
        Me.Label7.Text = "サイズ"
        '
        'Button_アセンブラ表示_LOROM
        '
        Me.Button_アセンブラ表示_LOROM.Location = New System.Drawing.Point(141, 75)
        Me.Button_アセンブラ表示_LOROM.Name = "Button_アセンブラ表示_LOROM"
        Me.Button_アセンブラ表示_LOROM.Size = New System.Drawing.Size(125, 23)
        Me.Button_アセンブラ表示_LOROM.TabIndex = 18
        Me.Button_アセンブラ表示_LOROM.Text = "逆アセンブル 開始"
        Me.Button_アセンブラ表示_LOROM.UseVisualStyleBackColor = True
        '
        'TabPage2_設定
        '
        Me.TabPage2_設定.BackColor = System.Drawing.Color.White
        Me.TabPage2_設定.Controls.Add(Me.GroupBox2)
        Me.TabPage2_設定.Controls.Add(Me.Button_B00_逆アセ_HIROM)
        Me.TabPage2_設定.Controls.Add(Me.RadioButton_HiROM_NORMAL)
        Me.TabPage2_設定.Controls.Add(Me.RadioButton_HiROM_MIRROR)
        Me.TabPage2_設定.Controls.Add(Me.CmbBox_バンク設定_HIROM2)
        Me.TabPage2_設定.Controls.Add(Me.CmbBox_バンク設定_HIROM1)
        Me.TabPage2_設定.Controls.Add(Me.CmbBox_サイズ設定_HIROM2)
        Me.TabPage2_設定.Controls.Add(Me.Label13)
        Me.TabPage2_設定.Controls.Add(Me.CmbBox_サイズ設定_HIROM1)
        Me.TabPage2_設定.Controls.Add(Me.CmbBox_アドレス設定_HIROM2)
        Me.TabPage2_設定.Controls.Add(Me.Label14)
        Me.TabPage2_設定.Controls.Add(Me.CmbBox_アドレス設定_HIROM1)
        Me.TabPage2_設定.Controls.Add(Me.Label15)
        Me.TabPage2_設定.Controls.Add(Me.Button_アセンブラ表示_HIROM)
        Me.TabPage2_設定.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2_設定.Name = "TabPage2_設定"
        Me.TabPage2_設定.Size = New System.Drawing.Size(336, 102)
        Me.TabPage2_設定.TabIndex = 4
        Me.TabPage2_設定.Text = " HiROM "
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RB_HIROM_FAST)
        Me.GroupBox2.Controls.Add(Me.RB_HIROM_SLOW)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 69)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(126, 30)
        Me.GroupBox2.TabIndex = 33
        Me.GroupBox2.TabStop = False
        '
        'RB_HIROM_FAST
        '
        Me.RB_HIROM_FAST.AutoSize = True
        Me.RB_HIROM_FAST.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_HIROM_FAST.Location = New System.Drawing.Point(69, 10)
        Me.RB_HIROM_FAST.Name = "RB_HIROM_FAST"
        Me.RB_HIROM_FAST.Size = New System.Drawing.Size(47, 16)
        Me.RB_HIROM_FAST.TabIndex = 1
        Me.RB_HIROM_FAST.TabStop = True
        Me.RB_HIROM_FAST.Text = "FAST"
        Me.RB_HIROM_FAST.UseVisualStyleBackColor = True
        '
        'RB_HIROM_SLOW
        '
        Me.RB_HIROM_SLOW.AutoSize = True
        Me.RB_HIROM_SLOW.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_HIROM_SLOW.Location = New System.Drawing.Point(16, 10)
        Me.RB_HIROM_SLOW.Name = "RB_HIROM_SLOW"
        Me.RB_HIROM_SLOW.Size = New System.Drawing.Size(47, 16)
        Me.RB_HIROM_SLOW.TabIndex = 0
        Me.RB_HIROM_SLOW.TabStop = True
        Me.RB_HIROM_SLOW.Text = "SLOW"
        Me.RB_HIROM_SLOW.UseVisualStyleBackColor = True
        '
        'Button_B00_逆アセ_HIROM
        '
        Me.Button_B00_逆アセ_HIROM.Enabled = False
        Me.Button_B00_逆アセ_HIROM.Location = New System.Drawing.Point(272, 75)
        Me.Button_B00_逆アセ_HIROM.Name = "Button_B00_逆アセ_HIROM"
        Me.Button_B00_逆アセ_HIROM.Size = New System.Drawing.Size(55, 23)
        Me.Button_B00_逆アセ_HIROM.TabIndex = 32
        Me.Button_B00_逆アセ_HIROM.Text = "00:8000"
        Me.Button_B00_逆アセ_HIROM.UseVisualStyleBackColor = True
        '
        'RadioButton_HiROM_NORMAL
        '
        Me.RadioButton_HiROM_NORMAL.AutoSize = True
        Me.RadioButton_HiROM_NORMAL.Checked = True
        Me.RadioButton_HiROM_NORMAL.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_HiROM_NORMAL.Location = New System.Drawing.Point(7, 44)
        Me.RadioButton_HiROM_NORMAL.Name = "RadioButton_HiROM_NORMAL"
        Me.RadioButton_HiROM_NORMAL.Size = New System.Drawing.Size(65, 16)
        Me.RadioButton_HiROM_NORMAL.TabIndex = 31
        Me.RadioButton_HiROM_NORMAL.TabStop = True
        Me.RadioButton_HiROM_NORMAL.Text = " LINEAR"
        Me.RadioButton_HiROM_NORMAL.UseVisualStyleBackColor = True
        '
        'RadioButton_HiROM_MIRROR
        '
        Me.RadioButton_HiROM_MIRROR.AutoSize = True
        Me.RadioButton_HiROM_MIRROR.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_HiROM_MIRROR.Location = New System.Drawing.Point(7, 15)
        Me.RadioButton_HiROM_MIRROR.Name = "RadioButton_HiROM_MIRROR"
        Me.RadioButton_HiROM_MIRROR.Size = New System.Drawing.Size(71, 28)
        Me.RadioButton_HiROM_MIRROR.TabIndex = 31
        Me.RadioButton_HiROM_MIRROR.Text = "  SKIP" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(MIRROR)"
        Me.RadioButton_HiROM_MIRROR.UseVisualStyleBackColor = True
        '
        'CmbBox_バンク設定_HIROM2
        '
        Me.CmbBox_バンク設定_HIROM2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBox_バンク設定_HIROM2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmbBox_バンク設定_HIROM2.FormattingEnabled = True
        Me.CmbBox_バンク設定_HIROM2.Location = New System.Drawing.Point(80, 43)
        Me.CmbBox_バンク設定_HIROM2.MaxDropDownItems = 50
        Me.CmbBox_バンク設定_HIROM2.Name = "CmbBox_バンク設定_HIROM2"
        Me.CmbBox_バンク設定_HIROM2.Size = New System.Drawing.Size(55, 20)
        Me.CmbBox_バンク設定_HIROM2.TabIndex = 24
        '
        'CmbBox_バンク設定_HIROM1
        '
        Me.CmbBox_バンク設定_HIROM1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBox_バンク設定_HIROM1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmbBox_バンク設定_HIROM1.FormattingEnabled = True
        Me.CmbBox_バンク設定_HIROM1.Location = New System.Drawing.Point(80, 17)
        Me.CmbBox_バンク設定_HIROM1.MaxDropDownItems = 50
        Me.CmbBox_バンク設定_HIROM1.Name = "CmbBox_バンク設定_HIROM1"
        Me.CmbBox_バンク設定_HIROM1.Size = New System.Drawing.Size(55, 20)
        Me.CmbBox_バンク設定_HIROM1.TabIndex = 24
        '
        'CmbBox_サイズ設定_HIROM2
        '
        Me.CmbBox_サイズ設定_HIROM2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBox_サイズ設定_HIROM2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmbBox_サイズ設定_HIROM2.FormattingEnabled = True
        Me.CmbBox_サイズ設定_HIROM2.Location = New System.Drawing.Point(217, 43)
        Me.CmbBox_サイズ設定_HIROM2.MaxDropDownItems = 50
        Me.CmbBox_サイズ設定_HIROM2.Name = "CmbBox_サイズ設定_HIROM2"
        Me.CmbBox_サイズ設定_HIROM2.Size = New System.Drawing.Size(110, 20)
        Me.CmbBox_サイズ設定_HIROM2.TabIndex = 29
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.Location = New System.Drawing.Point(78, 5)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(41, 12)
        Me.Label13.TabIndex = 27
        Me.Label13.Text = "バンク"
        '
        'CmbBox_サイズ設定_HIROM1
        '
        Me.CmbBox_サイズ設定_HIROM1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBox_サイズ設定_HIROM1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmbBox_サイズ設定_HIROM1.FormattingEnabled = True
        Me.CmbBox_サイズ設定_HIROM1.Location = New System.Drawing.Point(217, 17)
        Me.CmbBox_サイズ設定_HIROM1.MaxDropDownItems = 50
        Me.CmbBox_サイズ設定_HIROM1.Name = "CmbBox_サイズ設定_HIROM1"
        Me.CmbBox_サイズ設定_HIROM1.Size = New System.Drawing.Size(110, 20)
        Me.CmbBox_サイズ設定_HIROM1.TabIndex = 29
        '
        'CmbBox_アドレス設定_HIROM2
        '
        Me.CmbBox_アドレス設定_HIROM2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBox_アドレス設定_HIROM2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmbBox_アドレス設定_HIROM2.FormattingEnabled = True
        Me.CmbBox_アドレス設定_HIROM2.Location = New System.Drawing.Point(141, 43)
        Me.CmbBox_アドレス設定_HIROM2.MaxDropDownItems = 50
        Me.CmbBox_アドレス設定_HIROM2.Name = "CmbBox_アドレス設定_HIROM2"
        Me.CmbBox_アドレス設定_HIROM2.Size = New System.Drawing.Size(70, 20)
        Me.CmbBox_アドレス設定_HIROM2.TabIndex = 30
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.Location = New System.Drawing.Point(139, 5)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(53, 12)
        Me.Label14.TabIndex = 28
        Me.Label14.Text = "アドレス"
        '
        'CmbBox_アドレス設定_HIROM1
        '
        Me.CmbBox_アドレス設定_HIROM1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBox_アドレス設定_HIROM1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmbBox_アドレス設定_HIROM1.FormattingEnabled = True
        Me.CmbBox_アドレス設定_HIROM1.Location = New System.Drawing.Point(141, 17)
        Me.CmbBox_アドレス設定_HIROM1.MaxDropDownItems = 50
        Me.CmbBox_アドレス設定_HIROM1.Name = "CmbBox_アドレス設定_HIROM1"
        Me.CmbBox_アドレス設定_HIROM1.Size = New System.Drawing.Size(70, 20)
        Me.CmbBox_アドレス設定_HIROM1.TabIndex = 30
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.Location = New System.Drawing.Point(215, 5)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(41, 12)
        Me.Label15.TabIndex = 26
        Me.Label15.Text = "サイズ"
        '
        'Button_アセンブラ表示_HIROM
        '
        Me.Button_アセンブラ表示_HIROM.Location = New System.Drawing.Point(141, 75)
        Me.Button_アセンブラ表示_HIROM.Name = "Button_アセンブラ表示_HIROM"
        Me.Button_アセンブラ表示_HIROM.Size = New System.Drawing.Size(125, 23)
        Me.Button_アセンブラ表示_HIROM.TabIndex = 25
        Me.Button_アセンブラ表示_HIROM.Text = "逆アセンブル 開始"
        Me.Button_アセンブラ表示_HIROM.UseVisualStyleBackColor = True
        '
        'TabPage3_設定
        '
        Me.TabPage3_設定.BackColor = System.Drawing.Color.White
        Me.TabPage3_設定.Controls.Add(Me.Button_B00_逆アセ_SA1)
        Me.TabPage3_設定.Controls.Add(Me.GroupBox4)
        Me.TabPage3_設定.Controls.Add(Me.Label_SA1)
        Me.TabPage3_設定.Controls.Add(Me.Button_アセンブラ表示_SA1)
        Me.TabPage3_設定.Controls.Add(Me.CmbBox_サイズ設定_SA1)
        Me.TabPage3_設定.Controls.Add(Me.Label12)
        Me.TabPage3_設定.Controls.Add(Me.CmbBox_アドレス設定_SA1)
        Me.TabPage3_設定.Controls.Add(Me.Label10)
        Me.TabPage3_設定.Controls.Add(Me.Label11)
        Me.TabPage3_設定.Controls.Add(Me.CmbBox_バンク設定_SA1)
        Me.TabPage3_設定.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3_設定.Name = "TabPage3_設定"
        Me.TabPage3_設定.Size = New System.Drawing.Size(336, 102)
        Me.TabPage3_設定.TabIndex = 2
        Me.TabPage3_設定.Text = " SA-1 "
        '
        'Button_B00_逆アセ_SA1
        '
        Me.Button_B00_逆アセ_SA1.Enabled = False
        Me.Button_B00_逆アセ_SA1.Location = New System.Drawing.Point(272, 75)
        Me.Button_B00_逆アセ_SA1.Name = "Button_B00_逆アセ_SA1"
        Me.Button_B00_逆アセ_SA1.Size = New System.Drawing.Size(55, 23)
        Me.Button_B00_逆アセ_SA1.TabIndex = 36
        Me.Button_B00_逆アセ_SA1.Text = "00:8000"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub

End Class
