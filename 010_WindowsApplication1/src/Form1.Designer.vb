Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Button_アセンブラ表示 = New System.Windows.Forms.Button()
        Me.CmbBox_リスト1_ROM範囲 = New System.Windows.Forms.ComboBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem_JSR = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_JSR_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_JSR_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_JSR_3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_JSR_4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_JSR_5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_JSR_6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_JSR_7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_JMP = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_JMP_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_JMP_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_JMP_3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_JMP_4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_JMP_5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_JMP_6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_JMP_7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1_分岐 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_分岐_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_分岐_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_分岐_3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_分岐_4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_分岐_5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_分岐_6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_分岐_7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSM_リスト内検索 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.再逆アセンブルToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_再逆アセ1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_再逆アセ2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_再逆アセ3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_再逆アセ4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_再逆アセ5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_再逆アセ6 = New System.Windows.Forms.ToolStripMenuItem()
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
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_チェック青 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_チェック赤 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1_チェック黄 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_チェック外す = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox_アセンブラ = New System.Windows.Forms.GroupBox()
        Me.Label_リスト6_rom = New System.Windows.Forms.Label()
        Me.Label_リスト5_rom = New System.Windows.Forms.Label()
        Me.Label_リスト4_rom = New System.Windows.Forms.Label()
        Me.Label_リスト3_rom = New System.Windows.Forms.Label()
        Me.Label_リスト2_rom = New System.Windows.Forms.Label()
        Me.Label_リスト1_rom = New System.Windows.Forms.Label()
        Me.Label_リスト6_bank = New System.Windows.Forms.Label()
        Me.Label_リスト5_bank = New System.Windows.Forms.Label()
        Me.Label_リスト4_bank = New System.Windows.Forms.Label()
        Me.Label_リスト3_bank = New System.Windows.Forms.Label()
        Me.Label_リスト2_bank = New System.Windows.Forms.Label()
        Me.Label_リスト1_bank = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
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
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TextBox_リスト1_マーキング1 = New System.Windows.Forms.TextBox()
        Me.TextBox_リスト1_アドレスジャンプ = New System.Windows.Forms.TextBox()
        Me.TextBox_リスト1_マーキング2 = New System.Windows.Forms.TextBox()
        Me.RadioButton_リスト1_マーキング1 = New System.Windows.Forms.RadioButton()
        Me.Button_リスト1_マーキング戻る2 = New System.Windows.Forms.Button()
        Me.Label_リスト1_アドレスジャンプ = New System.Windows.Forms.Label()
        Me.Button_リスト1_マーキング戻る1 = New System.Windows.Forms.Button()
        Me.RadioButton_リスト1_マーキング2 = New System.Windows.Forms.RadioButton()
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
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TextBox_リスト2_マーキング1 = New System.Windows.Forms.TextBox()
        Me.TextBox_リスト2_アドレスジャンプ = New System.Windows.Forms.TextBox()
        Me.TextBox_リスト2_マーキング2 = New System.Windows.Forms.TextBox()
        Me.RadioButton_リスト2_マーキング1 = New System.Windows.Forms.RadioButton()
        Me.Button_リスト2_マーキング戻る2 = New System.Windows.Forms.Button()
        Me.Label_リスト2_アドレスジャンプ = New System.Windows.Forms.Label()
        Me.Button_リスト2_マーキング戻る1 = New System.Windows.Forms.Button()
        Me.RadioButton_リスト2_マーキング2 = New System.Windows.Forms.RadioButton()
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
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TextBox_リスト3_マーキング1 = New System.Windows.Forms.TextBox()
        Me.TextBox_リスト3_アドレスジャンプ = New System.Windows.Forms.TextBox()
        Me.TextBox_リスト3_マーキング2 = New System.Windows.Forms.TextBox()
        Me.RadioButton_リスト3_マーキング1 = New System.Windows.Forms.RadioButton()
        Me.Button_リスト3_マーキング戻る2 = New System.Windows.Forms.Button()
        Me.Label_リスト3_アドレスジャンプ = New System.Windows.Forms.Label()
        Me.Button_リスト3_マーキング戻る1 = New System.Windows.Forms.Button()
        Me.RadioButton_リスト3_マーキング2 = New System.Windows.Forms.RadioButton()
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
        Me.ListView_リスト4_アセンブラ表示 = New System.Windows.Forms.ListView()
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader18 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader19 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader20 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TextBox_リスト4_マーキング1 = New System.Windows.Forms.TextBox()
        Me.TextBox_リスト4_アドレスジャンプ = New System.Windows.Forms.TextBox()
        Me.TextBox_リスト4_マーキング2 = New System.Windows.Forms.TextBox()
        Me.RadioButton_リスト4_マーキング1 = New System.Windows.Forms.RadioButton()
        Me.Button_リスト4_マーキング戻る2 = New System.Windows.Forms.Button()
        Me.Label_リスト4_アドレスジャンプ = New System.Windows.Forms.Label()
        Me.Button_リスト4_マーキング戻る1 = New System.Windows.Forms.Button()
        Me.RadioButton_リスト4_マーキング2 = New System.Windows.Forms.RadioButton()
        Me.TabPage_リスト5 = New System.Windows.Forms.TabPage()
        Me.Button_リスト5_アドレスクリア = New System.Windows.Forms.Button()
        Me.Button_TCL_BM5 = New System.Windows.Forms.Button()
        Me.Button_JP_BM5 = New System.Windows.Forms.Button()
        Me.Button_CL_BM5 = New System.Windows.Forms.Button()
        Me.Button_BM5 = New System.Windows.Forms.Button()
        Me.ComboBox_BM5 = New System.Windows.Forms.ComboBox()
        Me.TextBox_BM5 = New System.Windows.Forms.TextBox()
        Me.Buttonリスト5_マーキングクリア2 = New System.Windows.Forms.Button()
        Me.Buttonリスト5_マーキングクリア1 = New System.Windows.Forms.Button()
        Me.Button_リスト5_アドレスジャンプ = New System.Windows.Forms.Button()
        Me.TextBox_リスト5_アドレスジャンプ = New System.Windows.Forms.TextBox()
        Me.Label_リスト5_アドレスジャンプ = New System.Windows.Forms.Label()
        Me.Label_リストからリスト5 = New System.Windows.Forms.Label()
        Me.Button_リスト5_マーキング戻る2 = New System.Windows.Forms.Button()
        Me.Button_リスト5_マーキング戻る1 = New System.Windows.Forms.Button()
        Me.TextBox_リスト5_マーキング2 = New System.Windows.Forms.TextBox()
        Me.TextBox_リスト5_マーキング1 = New System.Windows.Forms.TextBox()
        Me.RadioButton_リスト5_マーキング2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton_リスト5_マーキング1 = New System.Windows.Forms.RadioButton()
        Me.ListView_リスト5_アセンブラ表示 = New System.Windows.Forms.ListView()
        Me.ColumnHeader23 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader24 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader25 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader26 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader27 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabPage_リスト6 = New System.Windows.Forms.TabPage()
        Me.Button_リスト6_アドレスクリア = New System.Windows.Forms.Button()
        Me.Button_TCL_BM6 = New System.Windows.Forms.Button()
        Me.Button_JP_BM6 = New System.Windows.Forms.Button()
        Me.Button_CL_BM6 = New System.Windows.Forms.Button()
        Me.Button_BM6 = New System.Windows.Forms.Button()
        Me.ComboBox_BM6 = New System.Windows.Forms.ComboBox()
        Me.TextBox_BM6 = New System.Windows.Forms.TextBox()
        Me.Buttonリスト6_マーキングクリア2 = New System.Windows.Forms.Button()
        Me.Buttonリスト6_マーキングクリア1 = New System.Windows.Forms.Button()
        Me.Button_リスト6_アドレスジャンプ = New System.Windows.Forms.Button()
        Me.TextBox_リスト6_アドレスジャンプ = New System.Windows.Forms.TextBox()
        Me.Label_リスト6_アドレスジャンプ = New System.Windows.Forms.Label()
        Me.Label_リストからリスト6 = New System.Windows.Forms.Label()
        Me.Button_リスト6_マーキング戻る2 = New System.Windows.Forms.Button()
        Me.Button_リスト6_マーキング戻る1 = New System.Windows.Forms.Button()
        Me.TextBox_リスト6_マーキング2 = New System.Windows.Forms.TextBox()
        Me.TextBox_リスト6_マーキング1 = New System.Windows.Forms.TextBox()
        Me.RadioButton_リスト6_マーキング2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton_リスト6_マーキング1 = New System.Windows.Forms.RadioButton()
        Me.ListView_リスト6_アセンブラ表示 = New System.Windows.Forms.ListView()
        Me.ColumnHeader28 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader29 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader30 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader31 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader32 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CkBox_リスト6 = New System.Windows.Forms.CheckBox()
        Me.CkBox_リスト5 = New System.Windows.Forms.CheckBox()
        Me.CkBox_リスト4 = New System.Windows.Forms.CheckBox()
        Me.CkBox_リスト3 = New System.Windows.Forms.CheckBox()
        Me.CkBox_リスト2 = New System.Windows.Forms.CheckBox()
        Me.CkBox_リスト1 = New System.Windows.Forms.CheckBox()
        Me.CmbBox_リスト6_ROM範囲 = New System.Windows.Forms.ComboBox()
        Me.CmbBox_リスト5_ROM範囲 = New System.Windows.Forms.ComboBox()
        Me.CmbBox_リスト4_ROM範囲 = New System.Windows.Forms.ComboBox()
        Me.CmbBox_リスト3_ROM範囲 = New System.Windows.Forms.ComboBox()
        Me.CmbBox_リスト2_ROM範囲 = New System.Windows.Forms.ComboBox()
        Me.Button_検索表示非表示 = New System.Windows.Forms.Button()
        Me.GroupBox_ROM検索 = New System.Windows.Forms.GroupBox()
        Me.CmbBox_MPR = New System.Windows.Forms.ComboBox()
        Me.CheckBox_検索毎にクリア = New System.Windows.Forms.CheckBox()
        Me.Label_オペランド = New System.Windows.Forms.Label()
        Me.ComboBox_PSG等 = New System.Windows.Forms.ComboBox()
        Me.RadioButton_PSG等 = New System.Windows.Forms.RadioButton()
        Me.Label_CALL別1000単位_1 = New System.Windows.Forms.Label()
        Me.Label_オペコード = New System.Windows.Forms.Label()
        Me.Label1_コードランド_1000h = New System.Windows.Forms.Label()
        Me.CheckBox_コードランド_1000h = New System.Windows.Forms.CheckBox()
        Me.CheckBox_コードランド_ALL = New System.Windows.Forms.CheckBox()
        Me.CheckBox_CALL別1000単位_重複 = New System.Windows.Forms.CheckBox()
        Me.ComboBox_CALL別1000単位 = New System.Windows.Forms.ComboBox()
        Me.Label2_コードランド_1000h = New System.Windows.Forms.Label()
        Me.NumericUpDown_コードランド_1000h = New System.Windows.Forms.NumericUpDown()
        Me.Label_CALL別1000単位_2 = New System.Windows.Forms.Label()
        Me.NumericUpDown_CALL別1000単位 = New System.Windows.Forms.NumericUpDown()
        Me.RadioButton_CALL別1000単位 = New System.Windows.Forms.RadioButton()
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
        Me.ColumnHeader21 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader22 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.RadioButton_MPR = New System.Windows.Forms.RadioButton()
        Me.Button_ROM検索_クリア = New System.Windows.Forms.Button()
        Me.Button_ROM検索 = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.PCEファイルを開くOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem_PCEファイル = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem_保存 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem_終了 = New System.Windows.Forms.ToolStripMenuItem()
        Me.オプションOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem_オペコード表 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem_論理演算 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem_メモリマップ推測 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TMI_ファイル設定 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_大文字 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_小文字 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TextBox_ファイル名 = New System.Windows.Forms.TextBox()
        Me.LinkLabel_IRQ2 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel_IRQ1 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel_TIRQ = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel_NMI = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel_RST = New System.Windows.Forms.LinkLabel()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.GroupBox_アセンブラ.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage_リスト1.SuspendLayout()
        Me.TabPage_リスト2.SuspendLayout()
        Me.TabPage_リスト3.SuspendLayout()
        Me.TabPage_リスト4.SuspendLayout()
        Me.TabPage_リスト5.SuspendLayout()
        Me.TabPage_リスト6.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox_ROM検索.SuspendLayout()
        CType(Me.NumericUpDown_コードランド_1000h, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_CALL別1000単位, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_コード3行_2行, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_コード3行_1行, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button_アセンブラ表示
        '
        Me.Button_アセンブラ表示.Location = New System.Drawing.Point(223, 96)
        Me.Button_アセンブラ表示.Name = "Button_アセンブラ表示"
        Me.Button_アセンブラ表示.Size = New System.Drawing.Size(184, 23)
        Me.Button_アセンブラ表示.TabIndex = 16
        Me.Button_アセンブラ表示.Text = "逆アセンブル 開始"
        Me.Button_アセンブラ表示.UseVisualStyleBackColor = True
        '
        'CmbBox_リスト1_ROM範囲
        '
        Me.CmbBox_リスト1_ROM範囲.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBox_リスト1_ROM範囲.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmbBox_リスト1_ROM範囲.FormattingEnabled = True
        Me.CmbBox_リスト1_ROM範囲.Location = New System.Drawing.Point(38, 43)
        Me.CmbBox_リスト1_ROM範囲.MaxDropDownItems = 48
        Me.CmbBox_リスト1_ROM範囲.Name = "CmbBox_リスト1_ROM範囲"
        Me.CmbBox_リスト1_ROM範囲.Size = New System.Drawing.Size(92, 20)
        Me.CmbBox_リスト1_ROM範囲.TabIndex = 5
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.BackColor = System.Drawing.SystemColors.Window
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_JSR, Me.ToolStripMenuItem_JMP, Me.ToolStripMenuItem1_分岐, Me.ToolStripSeparator1, Me.TSM_リスト内検索, Me.ToolStripSeparator9, Me.再逆アセンブルToolStripMenuItem, Me.ToolStripSeparator8, Me.ToolStripMenuItem_M1, Me.ToolStripMenuItem_M2, Me.ToolStripMenuItem_M1M2, Me.ToolStripMenuItem_BM, Me.ToolStripSeparator2, Me.ToolStripMenuItem_行挿入, Me.行削除ToolStripMenuItem, Me.ToolStripSeparator5, Me.選択行コピーToolStripMenuItem, Me.選択リストコピーToolStripMenuItem, Me.ToolStripSeparator6, Me.ニーモニック詳細ToolStripMenuItem, Me.ToolStripSeparator10, Me.ToolStripMenuItem_チェック青, Me.ToolStripMenuItem_チェック赤, Me.ToolStripMenuItem1_チェック黄, Me.ToolStripMenuItem_チェック外す})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.ShowImageMargin = False
        Me.ContextMenuStrip1.ShowItemToolTips = False
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(209, 442)
        '
        'ToolStripMenuItem_JSR
        '
        Me.ToolStripMenuItem_JSR.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_JSR_1, Me.ToolStripMenuItem_JSR_2, Me.ToolStripMenuItem_JSR_3, Me.ToolStripMenuItem_JSR_4, Me.ToolStripMenuItem_JSR_5, Me.ToolStripMenuItem_JSR_6, Me.ToolStripMenuItem_JSR_7})
        Me.ToolStripMenuItem_JSR.Name = "ToolStripMenuItem_JSR"
        Me.ToolStripMenuItem_JSR.Size = New System.Drawing.Size(208, 22)
        Me.ToolStripMenuItem_JSR.Text = "JSR元を検索"
        '
        'ToolStripMenuItem_JSR_1
        '
        Me.ToolStripMenuItem_JSR_1.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_JSR_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_JSR_1.Name = "ToolStripMenuItem_JSR_1"
        Me.ToolStripMenuItem_JSR_1.ShowShortcutKeys = False
        Me.ToolStripMenuItem_JSR_1.Size = New System.Drawing.Size(90, 22)
        Me.ToolStripMenuItem_JSR_1.Text = "±0"
        '
        'ToolStripMenuItem_JSR_2
        '
        Me.ToolStripMenuItem_JSR_2.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_JSR_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_JSR_2.Name = "ToolStripMenuItem_JSR_2"
        Me.ToolStripMenuItem_JSR_2.ShowShortcutKeys = False
        Me.ToolStripMenuItem_JSR_2.Size = New System.Drawing.Size(90, 22)
        Me.ToolStripMenuItem_JSR_2.Text = "＋1"
        '
        'ToolStripMenuItem_JSR_3
        '
        Me.ToolStripMenuItem_JSR_3.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_JSR_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_JSR_3.Name = "ToolStripMenuItem_JSR_3"
        Me.ToolStripMenuItem_JSR_3.ShowShortcutKeys = False
        Me.ToolStripMenuItem_JSR_3.Size = New System.Drawing.Size(90, 22)
        Me.ToolStripMenuItem_JSR_3.Text = "＋2"
        '
        'ToolStripMenuItem_JSR_4
        '
        Me.ToolStripMenuItem_JSR_4.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_JSR_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_JSR_4.Name = "ToolStripMenuItem_JSR_4"
        Me.ToolStripMenuItem_JSR_4.Size = New System.Drawing.Size(90, 22)
        Me.ToolStripMenuItem_JSR_4.Text = "＋3"
        '
        'ToolStripMenuItem_JSR_5
        '
        Me.ToolStripMenuItem_JSR_5.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_JSR_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_JSR_5.Name = "ToolStripMenuItem_JSR_5"
        Me.ToolStripMenuItem_JSR_5.Size = New System.Drawing.Size(90, 22)
        Me.ToolStripMenuItem_JSR_5.Text = "＋4"
        '
        'ToolStripMenuItem_JSR_6
        '
        Me.ToolStripMenuItem_JSR_6.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_JSR_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_JSR_6.Name = "ToolStripMenuItem_JSR_6"
        Me.ToolStripMenuItem_JSR_6.Size = New System.Drawing.Size(90, 22)
        Me.ToolStripMenuItem_JSR_6.Text = "＋5"
        '
        'ToolStripMenuItem_JSR_7
        '
        Me.ToolStripMenuItem_JSR_7.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_JSR_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_JSR_7.Name = "ToolStripMenuItem_JSR_7"
        Me.ToolStripMenuItem_JSR_7.Size = New System.Drawing.Size(90, 22)
        Me.ToolStripMenuItem_JSR_7.Text = "＋6"
        '
        'ToolStripMenuItem_JMP
        '
        Me.ToolStripMenuItem_JMP.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_JMP_1, Me.ToolStripMenuItem_JMP_2, Me.ToolStripMenuItem_JMP_3, Me.ToolStripMenuItem_JMP_4, Me.ToolStripMenuItem_JMP_5, Me.ToolStripMenuItem_JMP_6, Me.ToolStripMenuItem_JMP_7})
        Me.ToolStripMenuItem_JMP.Name = "ToolStripMenuItem_JMP"
        Me.ToolStripMenuItem_JMP.Size = New System.Drawing.Size(208, 22)
        Me.ToolStripMenuItem_JMP.Text = "JMP元を検索"
        '
        'ToolStripMenuItem_JMP_1
        '
        Me.ToolStripMenuItem_JMP_1.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_JMP_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_JMP_1.Name = "ToolStripMenuItem_JMP_1"
        Me.ToolStripMenuItem_JMP_1.ShowShortcutKeys = False
        Me.ToolStripMenuItem_JMP_1.Size = New System.Drawing.Size(90, 22)
        Me.ToolStripMenuItem_JMP_1.Text = "±0"
        '
        'ToolStripMenuItem_JMP_2
        '
        Me.ToolStripMenuItem_JMP_2.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_JMP_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_JMP_2.Name = "ToolStripMenuItem_JMP_2"
        Me.ToolStripMenuItem_JMP_2.ShowShortcutKeys = False
        Me.ToolStripMenuItem_JMP_2.Size = New System.Drawing.Size(90, 22)
        Me.ToolStripMenuItem_JMP_2.Text = "＋1"
        '
        'ToolStripMenuItem_JMP_3
        '
        Me.ToolStripMenuItem_JMP_3.BackColor = System.Drawing.SystemColors.Window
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
        'ToolStripMenuItem_JMP_5
        '
        Me.ToolStripMenuItem_JMP_5.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_JMP_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_JMP_5.Name = "ToolStripMenuItem_JMP_5"
        Me.ToolStripMenuItem_JMP_5.Size = New System.Drawing.Size(90, 22)
        Me.ToolStripMenuItem_JMP_5.Text = "＋4"
        '
        'ToolStripMenuItem_JMP_6
        '
        Me.ToolStripMenuItem_JMP_6.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_JMP_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_JMP_6.Name = "ToolStripMenuItem_JMP_6"
        Me.ToolStripMenuItem_JMP_6.Size = New System.Drawing.Size(90, 22)
        Me.ToolStripMenuItem_JMP_6.Text = "＋5"
        '
        'ToolStripMenuItem_JMP_7
        '
        Me.ToolStripMenuItem_JMP_7.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_JMP_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_JMP_7.Name = "ToolStripMenuItem_JMP_7"
        Me.ToolStripMenuItem_JMP_7.Size = New System.Drawing.Size(90, 22)
        Me.ToolStripMenuItem_JMP_7.Text = "＋6"
        '
        'ToolStripMenuItem1_分岐
        '
        Me.ToolStripMenuItem1_分岐.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_分岐_1, Me.ToolStripMenuItem_分岐_2, Me.ToolStripMenuItem_分岐_3, Me.ToolStripMenuItem_分岐_4, Me.ToolStripMenuItem_分岐_5, Me.ToolStripMenuItem_分岐_6, Me.ToolStripMenuItem_分岐_7})
        Me.ToolStripMenuItem1_分岐.Name = "ToolStripMenuItem1_分岐"
        Me.ToolStripMenuItem1_分岐.Size = New System.Drawing.Size(208, 22)
        Me.ToolStripMenuItem1_分岐.Text = "分岐元を検索"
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
        'ToolStripMenuItem_分岐_5
        '
        Me.ToolStripMenuItem_分岐_5.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_分岐_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_分岐_5.Name = "ToolStripMenuItem_分岐_5"
        Me.ToolStripMenuItem_分岐_5.Size = New System.Drawing.Size(90, 22)
        Me.ToolStripMenuItem_分岐_5.Text = "＋4"
        '
        'ToolStripMenuItem_分岐_6
        '
        Me.ToolStripMenuItem_分岐_6.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_分岐_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_分岐_6.Name = "ToolStripMenuItem_分岐_6"
        Me.ToolStripMenuItem_分岐_6.Size = New System.Drawing.Size(90, 22)
        Me.ToolStripMenuItem_分岐_6.Text = "＋5"
        '
        'ToolStripMenuItem_分岐_7
        '
        Me.ToolStripMenuItem_分岐_7.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_分岐_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_分岐_7.Name = "ToolStripMenuItem_分岐_7"
        Me.ToolStripMenuItem_分岐_7.Size = New System.Drawing.Size(90, 22)
        Me.ToolStripMenuItem_分岐_7.Text = "＋6"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(205, 6)
        '
        'TSM_リスト内検索
        '
        Me.TSM_リスト内検索.Name = "TSM_リスト内検索"
        Me.TSM_リスト内検索.Size = New System.Drawing.Size(208, 22)
        Me.TSM_リスト内検索.Text = "リスト内検索"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(205, 6)
        '
        '再逆アセンブルToolStripMenuItem
        '
        Me.再逆アセンブルToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_再逆アセ1, Me.ToolStripMenuItem_再逆アセ2, Me.ToolStripMenuItem_再逆アセ3, Me.ToolStripMenuItem_再逆アセ4, Me.ToolStripMenuItem_再逆アセ5, Me.ToolStripMenuItem_再逆アセ6})
        Me.再逆アセンブルToolStripMenuItem.Name = "再逆アセンブルToolStripMenuItem"
        Me.再逆アセンブルToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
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
        'ToolStripMenuItem_再逆アセ4
        '
        Me.ToolStripMenuItem_再逆アセ4.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_再逆アセ4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_再逆アセ4.Name = "ToolStripMenuItem_再逆アセ4"
        Me.ToolStripMenuItem_再逆アセ4.Size = New System.Drawing.Size(90, 22)
        Me.ToolStripMenuItem_再逆アセ4.Text = "＋4"
        '
        'ToolStripMenuItem_再逆アセ5
        '
        Me.ToolStripMenuItem_再逆アセ5.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_再逆アセ5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_再逆アセ5.Name = "ToolStripMenuItem_再逆アセ5"
        Me.ToolStripMenuItem_再逆アセ5.Size = New System.Drawing.Size(90, 22)
        Me.ToolStripMenuItem_再逆アセ5.Text = "＋5"
        '
        'ToolStripMenuItem_再逆アセ6
        '
        Me.ToolStripMenuItem_再逆アセ6.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_再逆アセ6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_再逆アセ6.Name = "ToolStripMenuItem_再逆アセ6"
        Me.ToolStripMenuItem_再逆アセ6.Size = New System.Drawing.Size(90, 22)
        Me.ToolStripMenuItem_再逆アセ6.Text = "＋6"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(205, 6)
        '
        'ToolStripMenuItem_M1
        '
        Me.ToolStripMenuItem_M1.Name = "ToolStripMenuItem_M1"
        Me.ToolStripMenuItem_M1.Size = New System.Drawing.Size(208, 22)
        Me.ToolStripMenuItem_M1.Text = "[M1]アドレスをメモリーする"
        '
        'ToolStripMenuItem_M2
        '
        Me.ToolStripMenuItem_M2.Name = "ToolStripMenuItem_M2"
        Me.ToolStripMenuItem_M2.Size = New System.Drawing.Size(208, 22)
        Me.ToolStripMenuItem_M2.Text = "[M2]アドレスをメモリーする"
        '
        'ToolStripMenuItem_M1M2
        '
        Me.ToolStripMenuItem_M1M2.Name = "ToolStripMenuItem_M1M2"
        Me.ToolStripMenuItem_M1M2.Size = New System.Drawing.Size(208, 22)
        Me.ToolStripMenuItem_M1M2.Text = "[M1]/[M2]を切り替える"
        '
        'ToolStripMenuItem_BM
        '
        Me.ToolStripMenuItem_BM.Name = "ToolStripMenuItem_BM"
        Me.ToolStripMenuItem_BM.Size = New System.Drawing.Size(208, 22)
        Me.ToolStripMenuItem_BM.Text = "アドレス ブックマーク"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(205, 6)
        '
        'ToolStripMenuItem_行挿入
        '
        Me.ToolStripMenuItem_行挿入.Name = "ToolStripMenuItem_行挿入"
        Me.ToolStripMenuItem_行挿入.Size = New System.Drawing.Size(208, 22)
        Me.ToolStripMenuItem_行挿入.Text = "挿入/編集"
        '
        '行削除ToolStripMenuItem
        '
        Me.行削除ToolStripMenuItem.Name = "行削除ToolStripMenuItem"
        Me.行削除ToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.行削除ToolStripMenuItem.Text = "削除"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(205, 6)
        '
        '選択行コピーToolStripMenuItem
        '
        Me.選択行コピーToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.行ToolStripMenuItem, Me.行数指定ToolStripMenuItem})
        Me.選択行コピーToolStripMenuItem.Name = "選択行コピーToolStripMenuItem"
        Me.選択行コピーToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.選択行コピーToolStripMenuItem.Text = "選択行 コピー（クリップボード）"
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
        Me.選択リストコピーToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.選択リストコピーToolStripMenuItem.Text = "選択リスト コピー（クリップボード）"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(205, 6)
        '
        'ニーモニック詳細ToolStripMenuItem
        '
        Me.ニーモニック詳細ToolStripMenuItem.Name = "ニーモニック詳細ToolStripMenuItem"
        Me.ニーモニック詳細ToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.ニーモニック詳細ToolStripMenuItem.Text = "ニーモニック詳細"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(205, 6)
        '
        'ToolStripMenuItem_チェック青
        '
        Me.ToolStripMenuItem_チェック青.Name = "ToolStripMenuItem_チェック青"
        Me.ToolStripMenuItem_チェック青.Size = New System.Drawing.Size(208, 22)
        Me.ToolStripMenuItem_チェック青.Text = "カラーチェック 青"
        '
        'ToolStripMenuItem_チェック赤
        '
        Me.ToolStripMenuItem_チェック赤.Name = "ToolStripMenuItem_チェック赤"
        Me.ToolStripMenuItem_チェック赤.Size = New System.Drawing.Size(208, 22)
        Me.ToolStripMenuItem_チェック赤.Text = "カラーチェック 赤"
        '
        'ToolStripMenuItem1_チェック黄
        '
        Me.ToolStripMenuItem1_チェック黄.Name = "ToolStripMenuItem1_チェック黄"
        Me.ToolStripMenuItem1_チェック黄.Size = New System.Drawing.Size(208, 22)
        Me.ToolStripMenuItem1_チェック黄.Text = "カラーチェック 黄"
        '
        'ToolStripMenuItem_チェック外す
        '
        Me.ToolStripMenuItem_チェック外す.Name = "ToolStripMenuItem_チェック外す"
        Me.ToolStripMenuItem_チェック外す.Size = New System.Drawing.Size(208, 22)
        Me.ToolStripMenuItem_チェック外す.Text = "カラーチェック外す"
        '
        'GroupBox_アセンブラ
        '
        Me.GroupBox_アセンブラ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox_アセンブラ.Controls.Add(Me.Label_リスト6_rom)
        Me.GroupBox_アセンブラ.Controls.Add(Me.Label_リスト5_rom)
        Me.GroupBox_アセンブラ.Controls.Add(Me.Label_リスト4_rom)
        Me.GroupBox_アセンブラ.Controls.Add(Me.Label_リスト3_rom)
        Me.GroupBox_アセンブラ.Controls.Add(Me.Label_リスト2_rom)
        Me.GroupBox_アセンブラ.Controls.Add(Me.Label_リスト1_rom)
        Me.GroupBox_アセンブラ.Controls.Add(Me.Label_リスト6_bank)
        Me.GroupBox_アセンブラ.Controls.Add(Me.Label_リスト5_bank)
        Me.GroupBox_アセンブラ.Controls.Add(Me.Label_リスト4_bank)
        Me.GroupBox_アセンブラ.Controls.Add(Me.Label_リスト3_bank)
        Me.GroupBox_アセンブラ.Controls.Add(Me.Label_リスト2_bank)
        Me.GroupBox_アセンブラ.Controls.Add(Me.Label_リスト1_bank)
        Me.GroupBox_アセンブラ.Controls.Add(Me.Label28)
        Me.GroupBox_アセンブラ.Controls.Add(Me.Label25)
        Me.GroupBox_アセンブラ.Controls.Add(Me.Label22)
        Me.GroupBox_アセンブラ.Controls.Add(Me.Label19)
        Me.GroupBox_アセンブラ.Controls.Add(Me.Label16)
        Me.GroupBox_アセンブラ.Controls.Add(Me.Label13)
        Me.GroupBox_アセンブラ.Controls.Add(Me.TabControl1)
        Me.GroupBox_アセンブラ.Controls.Add(Me.GroupBox2)
        Me.GroupBox_アセンブラ.Enabled = False
        Me.GroupBox_アセンブラ.Location = New System.Drawing.Point(5, 27)
        Me.GroupBox_アセンブラ.Name = "GroupBox_アセンブラ"
        Me.GroupBox_アセンブラ.Size = New System.Drawing.Size(424, 634)
        Me.GroupBox_アセンブラ.TabIndex = 3
        Me.GroupBox_アセンブラ.TabStop = False
        '
        'Label_リスト6_rom
        '
        Me.Label_リスト6_rom.AutoSize = True
        Me.Label_リスト6_rom.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_リスト6_rom.Location = New System.Drawing.Point(340, 165)
        Me.Label_リスト6_rom.Name = "Label_リスト6_rom"
        Me.Label_リスト6_rom.Size = New System.Drawing.Size(65, 12)
        Me.Label_リスト6_rom.TabIndex = 23
        Me.Label_リスト6_rom.Text = "ROM:------"
        '
        'Label_リスト5_rom
        '
        Me.Label_リスト5_rom.AutoSize = True
        Me.Label_リスト5_rom.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_リスト5_rom.Location = New System.Drawing.Point(273, 165)
        Me.Label_リスト5_rom.Name = "Label_リスト5_rom"
        Me.Label_リスト5_rom.Size = New System.Drawing.Size(65, 12)
        Me.Label_リスト5_rom.TabIndex = 23
        Me.Label_リスト5_rom.Text = "ROM:------"
        '
        'Label_リスト4_rom
        '
        Me.Label_リスト4_rom.AutoSize = True
        Me.Label_リスト4_rom.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_リスト4_rom.Location = New System.Drawing.Point(208, 165)
        Me.Label_リスト4_rom.Name = "Label_リスト4_rom"
        Me.Label_リスト4_rom.Size = New System.Drawing.Size(65, 12)
        Me.Label_リスト4_rom.TabIndex = 23
        Me.Label_リスト4_rom.Text = "ROM:------"
        '
        'Label_リスト3_rom
        '
        Me.Label_リスト3_rom.AutoSize = True
        Me.Label_リスト3_rom.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_リスト3_rom.Location = New System.Drawing.Point(142, 165)
        Me.Label_リスト3_rom.Name = "Label_リスト3_rom"
        Me.Label_リスト3_rom.Size = New System.Drawing.Size(65, 12)
        Me.Label_リスト3_rom.TabIndex = 23
        Me.Label_リスト3_rom.Text = "ROM:------"
        '
        'Label_リスト2_rom
        '
        Me.Label_リスト2_rom.AutoSize = True
        Me.Label_リスト2_rom.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_リスト2_rom.Location = New System.Drawing.Point(77, 165)
        Me.Label_リスト2_rom.Name = "Label_リスト2_rom"
        Me.Label_リスト2_rom.Size = New System.Drawing.Size(65, 12)
        Me.Label_リスト2_rom.TabIndex = 23
        Me.Label_リスト2_rom.Text = "ROM:------"
        '
        'Label_リスト1_rom
        '
        Me.Label_リスト1_rom.AutoSize = True
        Me.Label_リスト1_rom.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_リスト1_rom.Location = New System.Drawing.Point(9, 165)
        Me.Label_リスト1_rom.Name = "Label_リスト1_rom"
        Me.Label_リスト1_rom.Size = New System.Drawing.Size(65, 12)
        Me.Label_リスト1_rom.TabIndex = 23
        Me.Label_リスト1_rom.Text = "ROM:------"
        '
        'Label_リスト6_bank
        '
        Me.Label_リスト6_bank.AutoSize = True
        Me.Label_リスト6_bank.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_リスト6_bank.Location = New System.Drawing.Point(340, 153)
        Me.Label_リスト6_bank.Name = "Label_リスト6_bank"
        Me.Label_リスト6_bank.Size = New System.Drawing.Size(35, 12)
        Me.Label_リスト6_bank.TabIndex = 22
        Me.Label_リスト6_bank.Text = "B:---"
        '
        'Label_リスト5_bank
        '
        Me.Label_リスト5_bank.AutoSize = True
        Me.Label_リスト5_bank.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_リスト5_bank.Location = New System.Drawing.Point(273, 153)
        Me.Label_リスト5_bank.Name = "Label_リスト5_bank"
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
    End Sub

End Class
