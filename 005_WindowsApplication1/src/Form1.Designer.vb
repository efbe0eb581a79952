Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.GpBox_設定 = New System.Windows.Forms.GroupBox
        Me.Button_coldstart = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.CmbBox_ROM = New System.Windows.Forms.ComboBox
        Me.Button_検索表示非表示 = New System.Windows.Forms.Button
        Me.Button_アセンブラ表示 = New System.Windows.Forms.Button
        Me.CheckBox_検索毎にクリア = New System.Windows.Forms.CheckBox
        Me.Label_オペランド = New System.Windows.Forms.Label
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem_JSR = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem_JSR_1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem_JSR_2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem_JSR_3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem_JMP = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem_JMP_1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem_JMP_2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem_JMP_3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1_分岐 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem_分岐_1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem_分岐_2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem_分岐_3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.TSM_リスト内検索 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.再逆アセンブルToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem_再逆アセ1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem_再逆アセ2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem_M1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem_M2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem_M1M2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem_BM = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem_行挿入 = New System.Windows.Forms.ToolStripMenuItem
        Me.行削除ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.選択行コピーToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.行ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.行数指定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.選択リストコピーToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem_リストクリア = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.ニーモニック詳細ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem_チェック青 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem_チェック赤 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1_チェック黄 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem_チェック外す = New System.Windows.Forms.ToolStripMenuItem
        Me.ComboBox_PSG等 = New System.Windows.Forms.ComboBox
        Me.RadioButton_IOポート = New System.Windows.Forms.RadioButton
        Me.Label_オペコード = New System.Windows.Forms.Label
        Me.TxtBox_オペランド = New System.Windows.Forms.TextBox
        Me.RadioButton_コードランド = New System.Windows.Forms.RadioButton
        Me.TxtBox_オペコード = New System.Windows.Forms.TextBox
        Me.ListView_ROMアドレス検索 = New System.Windows.Forms.ListView
        Me.Button_ROM検索_クリア = New System.Windows.Forms.Button
        Me.Button_ROM検索 = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBox_ROM検索 = New System.Windows.Forms.GroupBox
        Me.ComboBox_WRAM = New System.Windows.Forms.ComboBox
        Me.RadioButton_WRAM = New System.Windows.Forms.RadioButton
        Me.ComboBo_BIOS = New System.Windows.Forms.ComboBox
        Me.RadioButton_BIOS = New System.Windows.Forms.RadioButton
        Me.GroupBox_アセンブラ = New System.Windows.Forms.GroupBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage_リスト1 = New System.Windows.Forms.TabPage
        Me.Button_リスト1_アドレスクリア = New System.Windows.Forms.Button
        Me.Button_TCL_BM1 = New System.Windows.Forms.Button
        Me.Button_JP_BM1 = New System.Windows.Forms.Button
        Me.Button_CL_BM1 = New System.Windows.Forms.Button
        Me.Button_BM1 = New System.Windows.Forms.Button
        Me.ComboBox_BM1 = New System.Windows.Forms.ComboBox
        Me.TextBox_BM1 = New System.Windows.Forms.TextBox
        Me.Buttonリスト1_マーキングクリア2 = New System.Windows.Forms.Button
        Me.Buttonリスト1_マーキングクリア1 = New System.Windows.Forms.Button
        Me.Button_リスト1_アドレスジャンプ = New System.Windows.Forms.Button
        Me.Label_リストからリスト1 = New System.Windows.Forms.Label
        Me.ListView_リスト1_アセンブラ表示 = New System.Windows.Forms.ListView
        Me.RadioButton_リスト1_マーキング1 = New System.Windows.Forms.RadioButton
        Me.TextBox_リスト1_マーキング1 = New System.Windows.Forms.TextBox
        Me.TextBox_リスト1_アドレスジャンプ = New System.Windows.Forms.TextBox
        Me.TextBox_リスト1_マーキング2 = New System.Windows.Forms.TextBox
        Me.Button_リスト1_マーキング戻る2 = New System.Windows.Forms.Button
        Me.Label_リスト1_アドレスジャンプ = New System.Windows.Forms.Label
        Me.Button_リスト1_マーキング戻る1 = New System.Windows.Forms.Button
        Me.RadioButton_リスト1_マーキング2 = New System.Windows.Forms.RadioButton
        Me.TabPage_リスト2 = New System.Windows.Forms.TabPage
        Me.Button_リスト2_アドレスクリア = New System.Windows.Forms.Button
        Me.Button_TCL_BM2 = New System.Windows.Forms.Button
        Me.Button_JP_BM2 = New System.Windows.Forms.Button
        Me.Button_CL_BM2 = New System.Windows.Forms.Button
        Me.Button_BM2 = New System.Windows.Forms.Button
        Me.ComboBox_BM2 = New System.Windows.Forms.ComboBox
        Me.TextBox_BM2 = New System.Windows.Forms.TextBox
        Me.Buttonリスト2_マーキングクリア2 = New System.Windows.Forms.Button
        Me.Buttonリスト2_マーキングクリア1 = New System.Windows.Forms.Button
        Me.Button_リスト2_アドレスジャンプ = New System.Windows.Forms.Button
        Me.Label_リストからリスト2 = New System.Windows.Forms.Label
        Me.ListView_リスト2_アセンブラ表示 = New System.Windows.Forms.ListView
        Me.RadioButton_リスト2_マーキング1 = New System.Windows.Forms.RadioButton
        Me.TextBox_リスト2_マーキング1 = New System.Windows.Forms.TextBox
        Me.TextBox_リスト2_アドレスジャンプ = New System.Windows.Forms.TextBox
        Me.TextBox_リスト2_マーキング2 = New System.Windows.Forms.TextBox
        Me.Button_リスト2_マーキング戻る2 = New System.Windows.Forms.Button
        Me.Label_リスト2_アドレスジャンプ = New System.Windows.Forms.Label
        Me.Button_リスト2_マーキング戻る1 = New System.Windows.Forms.Button
        Me.RadioButton_リスト2_マーキング2 = New System.Windows.Forms.RadioButton
        Me.TabPage_リスト3 = New System.Windows.Forms.TabPage
        Me.Button_リスト3_アドレスクリア = New System.Windows.Forms.Button
        Me.Button_TCL_BM3 = New System.Windows.Forms.Button
        Me.Button_JP_BM3 = New System.Windows.Forms.Button
        Me.Button_CL_BM3 = New System.Windows.Forms.Button
        Me.Button_BM3 = New System.Windows.Forms.Button
        Me.ComboBox_BM3 = New System.Windows.Forms.ComboBox
        Me.TextBox_BM3 = New System.Windows.Forms.TextBox
        Me.Buttonリスト3_マーキングクリア2 = New System.Windows.Forms.Button
        Me.Buttonリスト3_マーキングクリア1 = New System.Windows.Forms.Button
        Me.Button_リスト3_アドレスジャンプ = New System.Windows.Forms.Button
        Me.Label_リストからリスト3 = New System.Windows.Forms.Label
        Me.ListView_リスト3_アセンブラ表示 = New System.Windows.Forms.ListView
        Me.RadioButton_リスト3_マーキング1 = New System.Windows.Forms.RadioButton
        Me.TextBox_リスト3_マーキング1 = New System.Windows.Forms.TextBox
        Me.TextBox_リスト3_アドレスジャンプ = New System.Windows.Forms.TextBox
        Me.TextBox_リスト3_マーキング2 = New System.Windows.Forms.TextBox
        Me.Button_リスト3_マーキング戻る2 = New System.Windows.Forms.Button
        Me.Label_リスト3_アドレスジャンプ = New System.Windows.Forms.Label
        Me.Button_リスト3_マーキング戻る1 = New System.Windows.Forms.Button
        Me.RadioButton_リスト3_マーキング2 = New System.Windows.Forms.RadioButton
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
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.TMI_ファイル設定 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItem_ヘッダ情報 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem_ブロック3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.逆アセログToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem_デバッグ = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem_大文字 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem_小文字 = New System.Windows.Forms.ToolStripMenuItem
        Me.TxtBox_NESファイル = New System.Windows.Forms.TextBox
        Me.LinkLabel_NMI1 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel_NMI2 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel_NMI3 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel_RST = New System.Windows.Forms.LinkLabel
        Me.LinkLabel_IRQ = New System.Windows.Forms.LinkLabel
        Me.RButton_FDSFILE = New System.Windows.Forms.RadioButton
        Me.RButton_BIOSFILE = New System.Windows.Forms.RadioButton
        Me.GpBox_設定.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.GroupBox_ROM検索.SuspendLayout()
        Me.GroupBox_アセンブラ.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage_リスト1.SuspendLayout()
        Me.TabPage_リスト2.SuspendLayout()
        Me.TabPage_リスト3.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GpBox_設定
        '
        Me.GpBox_設定.Controls.Add(Me.Button_coldstart)
        Me.GpBox_設定.Controls.Add(Me.Label1)
        Me.GpBox_設定.Controls.Add(Me.CmbBox_ROM)
        Me.GpBox_設定.Controls.Add(Me.Button_検索表示非表示)
        Me.GpBox_設定.Controls.Add(Me.Button_アセンブラ表示)
        Me.GpBox_設定.Location = New System.Drawing.Point(6, 12)
        Me.GpBox_設定.Name = "GpBox_設定"
        Me.GpBox_設定.Size = New System.Drawing.Size(413, 87)
        Me.GpBox_設定.TabIndex = 4
        Me.GpBox_設定.TabStop = False
        Me.GpBox_設定.Text = "設定"
        '
        'Button_coldstart
        '
        Me.Button_coldstart.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_coldstart.Location = New System.Drawing.Point(6, 61)
        Me.Button_coldstart.Name = "Button_coldstart"
        Me.Button_coldstart.Size = New System.Drawing.Size(202, 23)
        Me.Button_coldstart.TabIndex = 16
        Me.Button_coldstart.Text = "再COLD START [1-A L_No.00 - **]"
        Me.Button_coldstart.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(269, 12)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "SIDE No  LNo NAME      L-ADD      SIZE  TYPE"
        '
        'CmbBox_ROM
        '
        Me.CmbBox_ROM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBox_ROM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmbBox_ROM.FormattingEnabled = True
        Me.CmbBox_ROM.Location = New System.Drawing.Point(6, 37)
        Me.CmbBox_ROM.MaxDropDownItems = 50
        Me.CmbBox_ROM.Name = "CmbBox_ROM"
        Me.CmbBox_ROM.Size = New System.Drawing.Size(400, 20)
        Me.CmbBox_ROM.TabIndex = 14
        '
        'Button_検索表示非表示
        '
        Me.Button_検索表示非表示.Location = New System.Drawing.Point(327, 9)
        Me.Button_検索表示非表示.Name = "Button_検索表示非表示"
        Me.Button_検索表示非表示.Size = New System.Drawing.Size(80, 23)
        Me.Button_検索表示非表示.TabIndex = 13
        Me.Button_検索表示非表示.Text = "検索 >>>"
        Me.Button_検索表示非表示.UseVisualStyleBackColor = True
        '
        'Button_アセンブラ表示
        '
        Me.Button_アセンブラ表示.Enabled = False
        Me.Button_アセンブラ表示.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_アセンブラ表示.Location = New System.Drawing.Point(209, 61)
        Me.Button_アセンブラ表示.Name = "Button_アセンブラ表示"
        Me.Button_アセンブラ表示.Size = New System.Drawing.Size(197, 23)
        Me.Button_アセンブラ表示.TabIndex = 12
        Me.Button_アセンブラ表示.Text = "逆アセンブル開始 [PRG/RAMのみ]"
        Me.Button_アセンブラ表示.UseVisualStyleBackColor = True
        '
        'CheckBox_検索毎にクリア
        '
        Me.CheckBox_検索毎にクリア.AutoSize = True
        Me.CheckBox_検索毎にクリア.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CheckBox_検索毎にクリア.Location = New System.Drawing.Point(17, 235)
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
        Me.Label_オペランド.Location = New System.Drawing.Point(85, 186)
        Me.Label_オペランド.Name = "Label_オペランド"
        Me.Label_オペランド.Size = New System.Drawing.Size(29, 11)
        Me.Label_オペランド.TabIndex = 0
        Me.Label_オペランド.Text = "rand"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.BackColor = System.Drawing.SystemColors.Window
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_JSR, Me.ToolStripMenuItem_JMP, Me.ToolStripMenuItem1_分岐, Me.ToolStripSeparator1, Me.TSM_リスト内検索, Me.ToolStripSeparator8, Me.再逆アセンブルToolStripMenuItem, Me.ToolStripSeparator9, Me.ToolStripMenuItem_M1, Me.ToolStripMenuItem_M2, Me.ToolStripMenuItem_M1M2, Me.ToolStripMenuItem_BM, Me.ToolStripSeparator6, Me.ToolStripMenuItem_行挿入, Me.行削除ToolStripMenuItem, Me.ToolStripSeparator5, Me.選択行コピーToolStripMenuItem, Me.選択リストコピーToolStripMenuItem, Me.ToolStripSeparator2, Me.ToolStripMenuItem_リストクリア, Me.ToolStripSeparator7, Me.ニーモニック詳細ToolStripMenuItem, Me.ToolStripSeparator16, Me.ToolStripMenuItem_チェック青, Me.ToolStripMenuItem_チェック赤, Me.ToolStripMenuItem1_チェック黄, Me.ToolStripMenuItem_チェック外す})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.ShowImageMargin = False
        Me.ContextMenuStrip1.ShowItemToolTips = False
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(193, 470)
        '
        'ToolStripMenuItem_JSR
        '
        Me.ToolStripMenuItem_JSR.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_JSR_1, Me.ToolStripMenuItem_JSR_2, Me.ToolStripMenuItem_JSR_3})
        Me.ToolStripMenuItem_JSR.Name = "ToolStripMenuItem_JSR"
        Me.ToolStripMenuItem_JSR.Size = New System.Drawing.Size(192, 22)
        Me.ToolStripMenuItem_JSR.Text = "JSR元を検索(リスト内)"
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
        Me.ToolStripMenuItem_JMP.Size = New System.Drawing.Size(192, 22)
        Me.ToolStripMenuItem_JMP.Text = "JMP元を検索(リスト内)"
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
        Me.ToolStripMenuItem1_分岐.Size = New System.Drawing.Size(192, 22)
        Me.ToolStripMenuItem1_分岐.Text = "分岐元を検索(リスト内)"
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
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(189, 6)
        '
        'TSM_リスト内検索
        '
        Me.TSM_リスト内検索.Name = "TSM_リスト内検索"
        Me.TSM_リスト内検索.Size = New System.Drawing.Size(192, 22)
        Me.TSM_リスト内検索.Text = "リスト内検索"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(189, 6)
        '
        '再逆アセンブルToolStripMenuItem
        '
        Me.再逆アセンブルToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_再逆アセ1, Me.ToolStripMenuItem_再逆アセ2})
        Me.再逆アセンブルToolStripMenuItem.Name = "再逆アセンブルToolStripMenuItem"
        Me.再逆アセンブルToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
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
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(189, 6)
        '
        'ToolStripMenuItem_M1
        '
        Me.ToolStripMenuItem_M1.Name = "ToolStripMenuItem_M1"
        Me.ToolStripMenuItem_M1.Size = New System.Drawing.Size(192, 22)
        Me.ToolStripMenuItem_M1.Text = "[M1]アドレスをメモリーする"
        '
        'ToolStripMenuItem_M2
        '
        Me.ToolStripMenuItem_M2.Name = "ToolStripMenuItem_M2"
        Me.ToolStripMenuItem_M2.Size = New System.Drawing.Size(192, 22)
        Me.ToolStripMenuItem_M2.Text = "[M2]アドレスをメモリーする"
        '
        'ToolStripMenuItem_M1M2
        '
        Me.ToolStripMenuItem_M1M2.Name = "ToolStripMenuItem_M1M2"
        Me.ToolStripMenuItem_M1M2.Size = New System.Drawing.Size(192, 22)
        Me.ToolStripMenuItem_M1M2.Text = "[M1]/[M2]を切り替える"
        '
        'ToolStripMenuItem_BM
        '
        Me.ToolStripMenuItem_BM.Name = "ToolStripMenuItem_BM"
        Me.ToolStripMenuItem_BM.Size = New System.Drawing.Size(192, 22)
        Me.ToolStripMenuItem_BM.Text = "アドレス ブックマーク"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(189, 6)
        '
        'ToolStripMenuItem_行挿入
        '
        Me.ToolStripMenuItem_行挿入.Name = "ToolStripMenuItem_行挿入"
        Me.ToolStripMenuItem_行挿入.Size = New System.Drawing.Size(192, 22)
        Me.ToolStripMenuItem_行挿入.Text = "挿入/編集"
        '
        '行削除ToolStripMenuItem
        '
        Me.行削除ToolStripMenuItem.Name = "行削除ToolStripMenuItem"
        Me.行削除ToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.行削除ToolStripMenuItem.Text = "削除"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(189, 6)
        '
        '選択行コピーToolStripMenuItem
        '
        Me.選択行コピーToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.行ToolStripMenuItem, Me.行数指定ToolStripMenuItem})
        Me.選択行コピーToolStripMenuItem.Name = "選択行コピーToolStripMenuItem"
        Me.選択行コピーToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.選択行コピーToolStripMenuItem.Text = "選択行 コピー(クリップボード)"
        '
        '行ToolStripMenuItem
        '
        Me.行ToolStripMenuItem.Name = "行ToolStripMenuItem"
        Me.行ToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.行ToolStripMenuItem.Text = "1行"
        '
        '行数指定ToolStripMenuItem
        '
        Me.行数指定ToolStripMenuItem.Name = "行数指定ToolStripMenuItem"
        Me.行数指定ToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.行数指定ToolStripMenuItem.Text = "行数指定"
        '
        '選択リストコピーToolStripMenuItem
        '
        Me.選択リストコピーToolStripMenuItem.Name = "選択リストコピーToolStripMenuItem"
        Me.選択リストコピーToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.選択リストコピーToolStripMenuItem.Text = "選択リスト コピー(クリップボード)"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(189, 6)
        '
        'ToolStripMenuItem_リストクリア
        '
        Me.ToolStripMenuItem_リストクリア.Enabled = False
        Me.ToolStripMenuItem_リストクリア.Name = "ToolStripMenuItem_リストクリア"
        Me.ToolStripMenuItem_リストクリア.Size = New System.Drawing.Size(192, 22)
        Me.ToolStripMenuItem_リストクリア.Text = "選択リスト クリア"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(189, 6)
        '
        'ニーモニック詳細ToolStripMenuItem
        '
        Me.ニーモニック詳細ToolStripMenuItem.Name = "ニーモニック詳細ToolStripMenuItem"
        Me.ニーモニック詳細ToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.ニーモニック詳細ToolStripMenuItem.Text = "ニーモニック詳細"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(189, 6)
        '
        'ToolStripMenuItem_チェック青
        '
        Me.ToolStripMenuItem_チェック青.Name = "ToolStripMenuItem_チェック青"
        Me.ToolStripMenuItem_チェック青.Size = New System.Drawing.Size(192, 22)
        Me.ToolStripMenuItem_チェック青.Text = "カラーチェック 青"
        '
        'ToolStripMenuItem_チェック赤
        '
        Me.ToolStripMenuItem_チェック赤.Name = "ToolStripMenuItem_チェック赤"
        Me.ToolStripMenuItem_チェック赤.Size = New System.Drawing.Size(192, 22)
        Me.ToolStripMenuItem_チェック赤.Text = "カラーチェック 赤"
        '
        'ToolStripMenuItem1_チェック黄
        '
        Me.ToolStripMenuItem1_チェック黄.Name = "ToolStripMenuItem1_チェック黄"
        Me.ToolStripMenuItem1_チェック黄.Size = New System.Drawing.Size(192, 22)
        Me.ToolStripMenuItem1_チェック黄.Text = "カラーチェック 黄"
        '
        'ToolStripMenuItem_チェック外す
        '
        Me.ToolStripMenuItem_チェック外す.Name = "ToolStripMenuItem_チェック外す"
        Me.ToolStripMenuItem_チェック外す.Size = New System.Drawing.Size(192, 22)
        Me.ToolStripMenuItem_チェック外す.Text = "カラーチェック外す"
        '
        'ComboBox_PSG等
        '
        Me.ComboBox_PSG等.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_PSG等.Enabled = False
        Me.ComboBox_PSG等.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox_PSG等.FormattingEnabled = True
        Me.ComboBox_PSG等.Location = New System.Drawing.Point(6, 39)
        Me.ComboBox_PSG等.MaxDropDownItems = 55
        Me.ComboBox_PSG等.Name = "ComboBox_PSG等"
        Me.ComboBox_PSG等.Size = New System.Drawing.Size(158, 20)
        Me.ComboBox_PSG等.TabIndex = 2
        '
        'RadioButton_IOポート
        '
        Me.RadioButton_IOポート.AutoSize = True
        Me.RadioButton_IOポート.Checked = True
        Me.RadioButton_IOポート.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_IOポート.ForeColor = System.Drawing.Color.Blue
        Me.RadioButton_IOポート.Location = New System.Drawing.Point(6, 18)
        Me.RadioButton_IOポート.Name = "RadioButton_IOポート"
        Me.RadioButton_IOポート.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton_IOポート.TabIndex = 1
        Me.RadioButton_IOポート.TabStop = True
        Me.RadioButton_IOポート.Text = "I/Oレジスタ"
        Me.RadioButton_IOポート.UseVisualStyleBackColor = True
        '
        'Label_オペコード
        '
        Me.Label_オペコード.AutoSize = True
        Me.Label_オペコード.Enabled = False
        Me.Label_オペコード.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_オペコード.Location = New System.Drawing.Point(27, 186)
        Me.Label_オペコード.Name = "Label_オペコード"
        Me.Label_オペコード.Size = New System.Drawing.Size(29, 11)
        Me.Label_オペコード.TabIndex = 0
        Me.Label_オペコード.Text = "code"
        '
        'TxtBox_オペランド
        '
        Me.TxtBox_オペランド.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtBox_オペランド.Enabled = False
        Me.TxtBox_オペランド.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtBox_オペランド.Location = New System.Drawing.Point(116, 182)
        Me.TxtBox_オペランド.MaxLength = 4
        Me.TxtBox_オペランド.Name = "TxtBox_オペランド"
        Me.TxtBox_オペランド.Size = New System.Drawing.Size(36, 18)
        Me.TxtBox_オペランド.TabIndex = 20
        '
        'RadioButton_コードランド
        '
        Me.RadioButton_コードランド.AutoSize = True
        Me.RadioButton_コードランド.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_コードランド.ForeColor = System.Drawing.Color.Blue
        Me.RadioButton_コードランド.Location = New System.Drawing.Point(6, 161)
        Me.RadioButton_コードランド.Name = "RadioButton_コードランド"
        Me.RadioButton_コードランド.Size = New System.Drawing.Size(120, 16)
        Me.RadioButton_コードランド.TabIndex = 15
        Me.RadioButton_コードランド.Text = "オペコード・オペランド"
        Me.RadioButton_コードランド.UseVisualStyleBackColor = True
        '
        'TxtBox_オペコード
        '
        Me.TxtBox_オペコード.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtBox_オペコード.Enabled = False
        Me.TxtBox_オペコード.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtBox_オペコード.Location = New System.Drawing.Point(59, 182)
        Me.TxtBox_オペコード.MaxLength = 2
        Me.TxtBox_オペコード.Name = "TxtBox_オペコード"
        Me.TxtBox_オペコード.Size = New System.Drawing.Size(20, 18)
        Me.TxtBox_オペコード.TabIndex = 19
        '
        'ListView_ROMアドレス検索
        '
        Me.ListView_ROMアドレス検索.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ListView_ROMアドレス検索.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListView_ROMアドレス検索.FullRowSelect = True
        Me.ListView_ROMアドレス検索.HideSelection = False
        Me.ListView_ROMアドレス検索.Location = New System.Drawing.Point(8, 256)
        Me.ListView_ROMアドレス検索.MultiSelect = False
        Me.ListView_ROMアドレス検索.Name = "ListView_ROMアドレス検索"
        Me.ListView_ROMアドレス検索.Size = New System.Drawing.Size(156, 375)
        Me.ListView_ROMアドレス検索.TabIndex = 24
        Me.ListView_ROMアドレス検索.UseCompatibleStateImageBehavior = False
        '
        'Button_ROM検索_クリア
        '
        Me.Button_ROM検索_クリア.Location = New System.Drawing.Point(2, 206)
        Me.Button_ROM検索_クリア.Name = "Button_ROM検索_クリア"
        Me.Button_ROM検索_クリア.Size = New System.Drawing.Size(50, 23)
        Me.Button_ROM検索_クリア.TabIndex = 21
        Me.Button_ROM検索_クリア.Text = "クリア↓"
        Me.Button_ROM検索_クリア.UseVisualStyleBackColor = True
        '
        'Button_ROM検索
        '
        Me.Button_ROM検索.Location = New System.Drawing.Point(55, 206)
        Me.Button_ROM検索.Name = "Button_ROM検索"
        Me.Button_ROM検索.Size = New System.Drawing.Size(109, 23)
        Me.Button_ROM検索.TabIndex = 22
        Me.Button_ROM検索.Text = "検索"
        Me.Button_ROM検索.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(575, 687)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 12)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "100%"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 686)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(17, 12)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "0%"
        '
        'GroupBox_ROM検索
        '
        Me.GroupBox_ROM検索.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox_ROM検索.Controls.Add(Me.ComboBox_WRAM)
        Me.GroupBox_ROM検索.Controls.Add(Me.RadioButton_WRAM)
        Me.GroupBox_ROM検索.Controls.Add(Me.ComboBo_BIOS)
        Me.GroupBox_ROM検索.Controls.Add(Me.RadioButton_BIOS)
        Me.GroupBox_ROM検索.Controls.Add(Me.CheckBox_検索毎にクリア)
        Me.GroupBox_ROM検索.Controls.Add(Me.Label_オペランド)
        Me.GroupBox_ROM検索.Controls.Add(Me.ComboBox_PSG等)
        Me.GroupBox_ROM検索.Controls.Add(Me.RadioButton_IOポート)
        Me.GroupBox_ROM検索.Controls.Add(Me.Label_オペコード)
        Me.GroupBox_ROM検索.Controls.Add(Me.TxtBox_オペランド)
        Me.GroupBox_ROM検索.Controls.Add(Me.RadioButton_コードランド)
        Me.GroupBox_ROM検索.Controls.Add(Me.TxtBox_オペコード)
        Me.GroupBox_ROM検索.Controls.Add(Me.ListView_ROMアドレス検索)
        Me.GroupBox_ROM検索.Controls.Add(Me.Button_ROM検索_クリア)
        Me.GroupBox_ROM検索.Controls.Add(Me.Button_ROM検索)
        Me.GroupBox_ROM検索.Enabled = False
        Me.GroupBox_ROM検索.Location = New System.Drawing.Point(438, 27)
        Me.GroupBox_ROM検索.Name = "GroupBox_ROM検索"
        Me.GroupBox_ROM検索.Size = New System.Drawing.Size(170, 638)
        Me.GroupBox_ROM検索.TabIndex = 5
        Me.GroupBox_ROM検索.TabStop = False
        Me.GroupBox_ROM検索.Text = "逆アセンブル　表示リスト内検索"
        '
        'ComboBox_WRAM
        '
        Me.ComboBox_WRAM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_WRAM.Enabled = False
        Me.ComboBox_WRAM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox_WRAM.FormattingEnabled = True
        Me.ComboBox_WRAM.Location = New System.Drawing.Point(6, 135)
        Me.ComboBox_WRAM.MaxDropDownItems = 55
        Me.ComboBox_WRAM.Name = "ComboBox_WRAM"
        Me.ComboBox_WRAM.Size = New System.Drawing.Size(158, 20)
        Me.ComboBox_WRAM.TabIndex = 28
        '
        'RadioButton_WRAM
        '
        Me.RadioButton_WRAM.AutoSize = True
        Me.RadioButton_WRAM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_WRAM.ForeColor = System.Drawing.Color.Blue
        Me.RadioButton_WRAM.Location = New System.Drawing.Point(6, 113)
        Me.RadioButton_WRAM.Name = "RadioButton_WRAM"
        Me.RadioButton_WRAM.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton_WRAM.TabIndex = 27
        Me.RadioButton_WRAM.TabStop = True
        Me.RadioButton_WRAM.Text = "WORK RAM"
        Me.RadioButton_WRAM.UseVisualStyleBackColor = True
        '
        'ComboBo_BIOS
        '
        Me.ComboBo_BIOS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBo_BIOS.Enabled = False
        Me.ComboBo_BIOS.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBo_BIOS.FormattingEnabled = True
        Me.ComboBo_BIOS.Location = New System.Drawing.Point(6, 87)
        Me.ComboBo_BIOS.MaxDropDownItems = 55
        Me.ComboBo_BIOS.Name = "ComboBo_BIOS"
        Me.ComboBo_BIOS.Size = New System.Drawing.Size(158, 20)
        Me.ComboBo_BIOS.TabIndex = 26
        '
        'RadioButton_BIOS
        '
        Me.RadioButton_BIOS.AutoSize = True
        Me.RadioButton_BIOS.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_BIOS.ForeColor = System.Drawing.Color.Blue
        Me.RadioButton_BIOS.Location = New System.Drawing.Point(6, 65)
        Me.RadioButton_BIOS.Name = "RadioButton_BIOS"
        Me.RadioButton_BIOS.Size = New System.Drawing.Size(101, 16)
        Me.RadioButton_BIOS.TabIndex = 25
        Me.RadioButton_BIOS.TabStop = True
        Me.RadioButton_BIOS.Text = "BIOS 呼び出し"
        Me.RadioButton_BIOS.UseVisualStyleBackColor = True
        '
        'GroupBox_アセンブラ
        '
        Me.GroupBox_アセンブラ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox_アセンブラ.Controls.Add(Me.TabControl1)
        Me.GroupBox_アセンブラ.Controls.Add(Me.GpBox_設定)
        Me.GroupBox_アセンブラ.Enabled = False
        Me.GroupBox_アセンブラ.Location = New System.Drawing.Point(5, 27)
        Me.GroupBox_アセンブラ.Name = "GroupBox_アセンブラ"
        Me.GroupBox_アセンブラ.Size = New System.Drawing.Size(424, 638)
        Me.GroupBox_アセンブラ.TabIndex = 3
        Me.GroupBox_アセンブラ.TabStop = False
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
        Me.TabControl1.Location = New System.Drawing.Point(6, 102)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(413, 533)
        Me.TabControl1.TabIndex = 6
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
        Me.TabPage_リスト1.Controls.Add(Me.TextBox_リスト1_マーキング2)
        Me.TabPage_リスト1.Controls.Add(Me.Button_リスト1_マーキング戻る2)
        Me.TabPage_リスト1.Controls.Add(Me.Label_リスト1_アドレスジャンプ)
        Me.TabPage_リスト1.Controls.Add(Me.Button_リスト1_マーキング戻る1)
        Me.TabPage_リスト1.Controls.Add(Me.RadioButton_リスト1_マーキング2)
        Me.TabPage_リスト1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TabPage_リスト1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_リスト1.Name = "TabPage_リスト1"
        Me.TabPage_リスト1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_リスト1.Size = New System.Drawing.Size(405, 507)
        Me.TabPage_リスト1.TabIndex = 0
        Me.TabPage_リスト1.Text = "L1 RAM [0000 - 07FF]"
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
        Me.Buttonリスト1_マーキングクリア2.TabIndex = 15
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
        Me.Buttonリスト1_マーキングクリア1.TabIndex = 14
        Me.Buttonリスト1_マーキングクリア1.Text = "X"
        Me.Buttonリスト1_マーキングクリア1.UseVisualStyleBackColor = True
        '
        'Button_リスト1_アドレスジャンプ
        '
        Me.Button_リスト1_アドレスジャンプ.Enabled = False
        Me.Button_リスト1_アドレスジャンプ.Location = New System.Drawing.Point(376, 25)
        Me.Button_リスト1_アドレスジャンプ.Name = "Button_リスト1_アドレスジャンプ"
        Me.Button_リスト1_アドレスジャンプ.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト1_アドレスジャンプ.TabIndex = 9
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
        Me.ListView_リスト1_アセンブラ表示.ForeColor = System.Drawing.Color.Black
        Me.ListView_リスト1_アセンブラ表示.FullRowSelect = True
        Me.ListView_リスト1_アセンブラ表示.HideSelection = False
        Me.ListView_リスト1_アセンブラ表示.Location = New System.Drawing.Point(1, 49)
        Me.ListView_リスト1_アセンブラ表示.MultiSelect = False
        Me.ListView_リスト1_アセンブラ表示.Name = "ListView_リスト1_アセンブラ表示"
        Me.ListView_リスト1_アセンブラ表示.Size = New System.Drawing.Size(401, 458)
        Me.ListView_リスト1_アセンブラ表示.TabIndex = 8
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
        Me.RadioButton_リスト1_マーキング1.TabIndex = 2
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
        Me.TextBox_リスト1_マーキング1.TabIndex = 3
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
        Me.TextBox_リスト1_アドレスジャンプ.TabIndex = 7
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
        Me.Button_リスト1_マーキング戻る1.TabIndex = 4
        Me.Button_リスト1_マーキング戻る1.Text = "<<"
        Me.Button_リスト1_マーキング戻る1.UseVisualStyleBackColor = True
        '
        'RadioButton_リスト1_マーキング2
        '
        Me.RadioButton_リスト1_マーキング2.AutoSize = True
        Me.RadioButton_リスト1_マーキング2.Enabled = False
        Me.RadioButton_リスト1_マーキング2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_リスト1_マーキング2.Location = New System.Drawing.Point(6, 27)
        Me.RadioButton_リスト1_マーキング2.Name = "RadioButton_リスト1_マーキング2"
        Me.RadioButton_リスト1_マーキング2.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton_リスト1_マーキング2.TabIndex = 5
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
        Me.TabPage_リスト2.Controls.Add(Me.RadioButton_リスト2_マーキング1)
        Me.TabPage_リスト2.Controls.Add(Me.TextBox_リスト2_マーキング1)
        Me.TabPage_リスト2.Controls.Add(Me.TextBox_リスト2_アドレスジャンプ)
        Me.TabPage_リスト2.Controls.Add(Me.TextBox_リスト2_マーキング2)
        Me.TabPage_リスト2.Controls.Add(Me.Button_リスト2_マーキング戻る2)
        Me.TabPage_リスト2.Controls.Add(Me.Label_リスト2_アドレスジャンプ)
        Me.TabPage_リスト2.Controls.Add(Me.Button_リスト2_マーキング戻る1)
        Me.TabPage_リスト2.Controls.Add(Me.RadioButton_リスト2_マーキング2)
        Me.TabPage_リスト2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_リスト2.Name = "TabPage_リスト2"
        Me.TabPage_リスト2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_リスト2.Size = New System.Drawing.Size(405, 507)
        Me.TabPage_リスト2.TabIndex = 1
        Me.TabPage_リスト2.Text = "L2 PRG [6000 - DFFF]"
        Me.TabPage_リスト2.UseVisualStyleBackColor = True
        '
        'Button_リスト2_アドレスクリア
        '
        Me.Button_リスト2_アドレスクリア.Enabled = False
        Me.Button_リスト2_アドレスクリア.Location = New System.Drawing.Point(349, 25)
        Me.Button_リスト2_アドレスクリア.Name = "Button_リスト2_アドレスクリア"
        Me.Button_リスト2_アドレスクリア.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト2_アドレスクリア.TabIndex = 30
        Me.Button_リスト2_アドレスクリア.Text = "X"
        Me.Button_リスト2_アドレスクリア.UseVisualStyleBackColor = True
        '
        'Button_TCL_BM2
        '
        Me.Button_TCL_BM2.Enabled = False
        Me.Button_TCL_BM2.Location = New System.Drawing.Point(204, 3)
        Me.Button_TCL_BM2.Name = "Button_TCL_BM2"
        Me.Button_TCL_BM2.Size = New System.Drawing.Size(25, 23)
        Me.Button_TCL_BM2.TabIndex = 29
        Me.Button_TCL_BM2.Text = "X"
        Me.Button_TCL_BM2.UseVisualStyleBackColor = True
        '
        'Button_JP_BM2
        '
        Me.Button_JP_BM2.Enabled = False
        Me.Button_JP_BM2.Location = New System.Drawing.Point(230, 25)
        Me.Button_JP_BM2.Name = "Button_JP_BM2"
        Me.Button_JP_BM2.Size = New System.Drawing.Size(25, 23)
        Me.Button_JP_BM2.TabIndex = 28
        Me.Button_JP_BM2.Text = "JP"
        Me.Button_JP_BM2.UseVisualStyleBackColor = True
        '
        'Button_CL_BM2
        '
        Me.Button_CL_BM2.Enabled = False
        Me.Button_CL_BM2.Location = New System.Drawing.Point(204, 25)
        Me.Button_CL_BM2.Name = "Button_CL_BM2"
        Me.Button_CL_BM2.Size = New System.Drawing.Size(25, 23)
        Me.Button_CL_BM2.TabIndex = 27
        Me.Button_CL_BM2.Text = "X"
        Me.Button_CL_BM2.UseVisualStyleBackColor = True
        '
        'Button_BM2
        '
        Me.Button_BM2.Enabled = False
        Me.Button_BM2.Location = New System.Drawing.Point(230, 3)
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
        Me.ComboBox_BM2.Location = New System.Drawing.Point(154, 27)
        Me.ComboBox_BM2.Name = "ComboBox_BM2"
        Me.ComboBox_BM2.Size = New System.Drawing.Size(47, 20)
        Me.ComboBox_BM2.TabIndex = 25
        '
        'TextBox_BM2
        '
        Me.TextBox_BM2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_BM2.Enabled = False
        Me.TextBox_BM2.Location = New System.Drawing.Point(154, 5)
        Me.TextBox_BM2.MaxLength = 4
        Me.TextBox_BM2.Name = "TextBox_BM2"
        Me.TextBox_BM2.Size = New System.Drawing.Size(33, 19)
        Me.TextBox_BM2.TabIndex = 24
        '
        'Buttonリスト2_マーキングクリア2
        '
        Me.Buttonリスト2_マーキングクリア2.Enabled = False
        Me.Buttonリスト2_マーキングクリア2.Location = New System.Drawing.Point(78, 25)
        Me.Buttonリスト2_マーキングクリア2.Name = "Buttonリスト2_マーキングクリア2"
        Me.Buttonリスト2_マーキングクリア2.Size = New System.Drawing.Size(25, 23)
        Me.Buttonリスト2_マーキングクリア2.TabIndex = 17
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
        Me.Buttonリスト2_マーキングクリア1.TabIndex = 16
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
        Me.ListView_リスト2_アセンブラ表示.Size = New System.Drawing.Size(401, 458)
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
        Me.RadioButton_リスト2_マーキング2.Location = New System.Drawing.Point(6, 27)
        Me.RadioButton_リスト2_マーキング2.Name = "RadioButton_リスト2_マーキング2"
        Me.RadioButton_リスト2_マーキング2.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton_リスト2_マーキング2.TabIndex = 4
        Me.RadioButton_リスト2_マーキング2.Text = "M2"
        Me.RadioButton_リスト2_マーキング2.UseVisualStyleBackColor = True
        '
        'TabPage_リスト3
        '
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
        Me.TabPage_リスト3.Controls.Add(Me.TextBox_リスト3_マーキング2)
        Me.TabPage_リスト3.Controls.Add(Me.Button_リスト3_マーキング戻る2)
        Me.TabPage_リスト3.Controls.Add(Me.Label_リスト3_アドレスジャンプ)
        Me.TabPage_リスト3.Controls.Add(Me.Button_リスト3_マーキング戻る1)
        Me.TabPage_リスト3.Controls.Add(Me.RadioButton_リスト3_マーキング2)
        Me.TabPage_リスト3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_リスト3.Name = "TabPage_リスト3"
        Me.TabPage_リスト3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_リスト3.Size = New System.Drawing.Size(405, 507)
        Me.TabPage_リスト3.TabIndex = 2
        Me.TabPage_リスト3.Text = "L3 BIOS [E000 - FFFF] "
        Me.TabPage_リスト3.UseVisualStyleBackColor = True
        '
        'Button_リスト3_アドレスクリア
        '
        Me.Button_リスト3_アドレスクリア.Enabled = False
        Me.Button_リスト3_アドレスクリア.Location = New System.Drawing.Point(349, 25)
        Me.Button_リスト3_アドレスクリア.Name = "Button_リスト3_アドレスクリア"
        Me.Button_リスト3_アドレスクリア.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト3_アドレスクリア.TabIndex = 36
        Me.Button_リスト3_アドレスクリア.Text = "X"
        Me.Button_リスト3_アドレスクリア.UseVisualStyleBackColor = True
        '
        'Button_TCL_BM3
        '
        Me.Button_TCL_BM3.Enabled = False
        Me.Button_TCL_BM3.Location = New System.Drawing.Point(204, 3)
        Me.Button_TCL_BM3.Name = "Button_TCL_BM3"
        Me.Button_TCL_BM3.Size = New System.Drawing.Size(25, 23)
        Me.Button_TCL_BM3.TabIndex = 36
        Me.Button_TCL_BM3.Text = "X"
        Me.Button_TCL_BM3.UseVisualStyleBackColor = True
        '
        'Button_JP_BM3
        '
        Me.Button_JP_BM3.Enabled = False
        Me.Button_JP_BM3.Location = New System.Drawing.Point(230, 25)
        Me.Button_JP_BM3.Name = "Button_JP_BM3"
        Me.Button_JP_BM3.Size = New System.Drawing.Size(25, 23)
        Me.Button_JP_BM3.TabIndex = 35
        Me.Button_JP_BM3.Text = "JP"
        Me.Button_JP_BM3.UseVisualStyleBackColor = True
        '
        'Button_CL_BM3
        '
        Me.Button_CL_BM3.Enabled = False
        Me.Button_CL_BM3.Location = New System.Drawing.Point(204, 25)
        Me.Button_CL_BM3.Name = "Button_CL_BM3"
        Me.Button_CL_BM3.Size = New System.Drawing.Size(25, 23)
        Me.Button_CL_BM3.TabIndex = 34
        Me.Button_CL_BM3.Text = "X"
        Me.Button_CL_BM3.UseVisualStyleBackColor = True
        '
        'Button_BM3
        '
        Me.Button_BM3.Enabled = False
        Me.Button_BM3.Location = New System.Drawing.Point(230, 3)
        Me.Button_BM3.Name = "Button_BM3"
        Me.Button_BM3.Size = New System.Drawing.Size(25, 23)
        Me.Button_BM3.TabIndex = 33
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
        Me.ComboBox_BM3.TabIndex = 32
        '
        'TextBox_BM3
        '
        Me.TextBox_BM3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_BM3.Enabled = False
        Me.TextBox_BM3.Location = New System.Drawing.Point(154, 5)
        Me.TextBox_BM3.MaxLength = 4
        Me.TextBox_BM3.Name = "TextBox_BM3"
        Me.TextBox_BM3.Size = New System.Drawing.Size(33, 19)
        Me.TextBox_BM3.TabIndex = 31
        '
        'Buttonリスト3_マーキングクリア2
        '
        Me.Buttonリスト3_マーキングクリア2.Enabled = False
        Me.Buttonリスト3_マーキングクリア2.Location = New System.Drawing.Point(78, 25)
        Me.Buttonリスト3_マーキングクリア2.Name = "Buttonリスト3_マーキングクリア2"
        Me.Buttonリスト3_マーキングクリア2.Size = New System.Drawing.Size(25, 23)
        Me.Buttonリスト3_マーキングクリア2.TabIndex = 30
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
        Me.Buttonリスト3_マーキングクリア1.TabIndex = 29
        Me.Buttonリスト3_マーキングクリア1.Text = "X"
        Me.Buttonリスト3_マーキングクリア1.UseVisualStyleBackColor = True
        '
        'Button_リスト3_アドレスジャンプ
        '
        Me.Button_リスト3_アドレスジャンプ.Enabled = False
        Me.Button_リスト3_アドレスジャンプ.Location = New System.Drawing.Point(376, 25)
        Me.Button_リスト3_アドレスジャンプ.Name = "Button_リスト3_アドレスジャンプ"
        Me.Button_リスト3_アドレスジャンプ.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト3_アドレスジャンプ.TabIndex = 28
        Me.Button_リスト3_アドレスジャンプ.Text = "JP"
        Me.Button_リスト3_アドレスジャンプ.UseVisualStyleBackColor = True
        '
        'Label_リストからリスト3
        '
        Me.Label_リストからリスト3.AutoSize = True
        Me.Label_リストからリスト3.Enabled = False
        Me.Label_リストからリスト3.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_リストからリスト3.Location = New System.Drawing.Point(268, 8)
        Me.Label_リストからリスト3.Name = "Label_リストからリスト3"
        Me.Label_リストからリスト3.Size = New System.Drawing.Size(131, 11)
        Me.Label_リストからリスト3.TabIndex = 16
        Me.Label_リストからリスト3.Text = "リスト-(----) → ----"
        '
        'ListView_リスト3_アセンブラ表示
        '
        Me.ListView_リスト3_アセンブラ表示.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_リスト3_アセンブラ表示.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView_リスト3_アセンブラ表示.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListView_リスト3_アセンブラ表示.ForeColor = System.Drawing.Color.Black
        Me.ListView_リスト3_アセンブラ表示.FullRowSelect = True
        Me.ListView_リスト3_アセンブラ表示.HideSelection = False
        Me.ListView_リスト3_アセンブラ表示.Location = New System.Drawing.Point(1, 49)
        Me.ListView_リスト3_アセンブラ表示.MultiSelect = False
        Me.ListView_リスト3_アセンブラ表示.Name = "ListView_リスト3_アセンブラ表示"
        Me.ListView_リスト3_アセンブラ表示.Size = New System.Drawing.Size(401, 458)
        Me.ListView_リスト3_アセンブラ表示.TabIndex = 27
        Me.ListView_リスト3_アセンブラ表示.UseCompatibleStateImageBehavior = False
        '
        'RadioButton_リスト3_マーキング1
        '
        Me.RadioButton_リスト3_マーキング1.AutoSize = True
        Me.RadioButton_リスト3_マーキング1.Checked = True
        Me.RadioButton_リスト3_マーキング1.Enabled = False
        Me.RadioButton_リスト3_マーキング1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_リスト3_マーキング1.Location = New System.Drawing.Point(6, 6)
        Me.RadioButton_リスト3_マーキング1.Name = "RadioButton_リスト3_マーキング1"
        Me.RadioButton_リスト3_マーキング1.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton_リスト3_マーキング1.TabIndex = 20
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
        Me.TextBox_リスト3_マーキング1.TabIndex = 21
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
        Me.TextBox_リスト3_アドレスジャンプ.TabIndex = 25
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
        Me.TextBox_リスト3_マーキング2.TabIndex = 24
        '
        'Button_リスト3_マーキング戻る2
        '
        Me.Button_リスト3_マーキング戻る2.Enabled = False
        Me.Button_リスト3_マーキング戻る2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_リスト3_マーキング戻る2.Location = New System.Drawing.Point(104, 25)
        Me.Button_リスト3_マーキング戻る2.Name = "Button_リスト3_マーキング戻る2"
        Me.Button_リスト3_マーキング戻る2.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト3_マーキング戻る2.TabIndex = 26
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
        Me.Label_リスト3_アドレスジャンプ.TabIndex = 19
        Me.Label_リスト3_アドレスジャンプ.Text = "ADDR"
        '
        'Button_リスト3_マーキング戻る1
        '
        Me.Button_リスト3_マーキング戻る1.Enabled = False
        Me.Button_リスト3_マーキング戻る1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_リスト3_マーキング戻る1.Location = New System.Drawing.Point(104, 3)
        Me.Button_リスト3_マーキング戻る1.Name = "Button_リスト3_マーキング戻る1"
        Me.Button_リスト3_マーキング戻る1.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト3_マーキング戻る1.TabIndex = 22
        Me.Button_リスト3_マーキング戻る1.Text = "<<"
        Me.Button_リスト3_マーキング戻る1.UseVisualStyleBackColor = True
        '
        'RadioButton_リスト3_マーキング2
        '
        Me.RadioButton_リスト3_マーキング2.AutoSize = True
        Me.RadioButton_リスト3_マーキング2.Enabled = False
        Me.RadioButton_リスト3_マーキング2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_リスト3_マーキング2.Location = New System.Drawing.Point(6, 27)
        Me.RadioButton_リスト3_マーキング2.Name = "RadioButton_リスト3_マーキング2"
        Me.RadioButton_リスト3_マーキング2.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton_リスト3_マーキング2.TabIndex = 23
        Me.RadioButton_リスト3_マーキング2.Text = "M2"
        Me.RadioButton_リスト3_マーキング2.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.Location = New System.Drawing.Point(30, 687)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(543, 10)
        Me.ProgressBar1.TabIndex = 0
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ファイルFToolStripMenuItem, Me.MenuItem_オプション})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(614, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ファイルFToolStripMenuItem
        '
        Me.ファイルFToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ファイルを開くToolStripMenuItem, Me.ToolStripSeparator3, Me.MenuItem_保存, Me.ToolStripSeparator4, Me.MenuItem_終了})
        Me.ファイルFToolStripMenuItem.Name = "ファイルFToolStripMenuItem"
        Me.ファイルFToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.ファイルFToolStripMenuItem.Size = New System.Drawing.Size(66, 20)
        Me.ファイルFToolStripMenuItem.Text = "ファイル(&F)"
        '
        'ファイルを開くToolStripMenuItem
        '
        Me.ファイルを開くToolStripMenuItem.Name = "ファイルを開くToolStripMenuItem"
        Me.ファイルを開くToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.ファイルを開くToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.ファイルを開くToolStripMenuItem.Text = "ファイルを開く(&O)"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(188, 6)
        '
        'MenuItem_保存
        '
        Me.MenuItem_保存.Enabled = False
        Me.MenuItem_保存.Name = "MenuItem_保存"
        Me.MenuItem_保存.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.MenuItem_保存.Size = New System.Drawing.Size(191, 22)
        Me.MenuItem_保存.Text = "保存(&S)"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(188, 6)
        '
        'MenuItem_終了
        '
        Me.MenuItem_終了.Name = "MenuItem_終了"
        Me.MenuItem_終了.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.MenuItem_終了.Size = New System.Drawing.Size(191, 22)
        Me.MenuItem_終了.Text = "終了(&X)"
        '
        'MenuItem_オプション
        '
        Me.MenuItem_オプション.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem_オペコード表, Me.MenuItem_論理演算計算, Me.ToolStripSeparator12, Me.TMI_ファイル設定, Me.ToolStripSeparator10, Me.MenuItem_ヘッダ情報, Me.MenuItem_ブロック3, Me.ToolStripSeparator13, Me.逆アセログToolStripMenuItem, Me.ToolStripSeparator11, Me.ToolStripMenuItem_デバッグ, Me.ToolStripSeparator14, Me.ToolStripMenuItem_大文字, Me.ToolStripMenuItem_小文字})
        Me.MenuItem_オプション.Name = "MenuItem_オプション"
        Me.MenuItem_オプション.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.MenuItem_オプション.Size = New System.Drawing.Size(77, 20)
        Me.MenuItem_オプション.Text = "オプション(&P)"
        '
        'MenuItem_オペコード表
        '
        Me.MenuItem_オペコード表.Name = "MenuItem_オペコード表"
        Me.MenuItem_オペコード表.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.MenuItem_オペコード表.Size = New System.Drawing.Size(355, 22)
        Me.MenuItem_オペコード表.Text = "参考資料(&D)"
        '
        'MenuItem_論理演算計算
        '
        Me.MenuItem_論理演算計算.Name = "MenuItem_論理演算計算"
        Me.MenuItem_論理演算計算.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.MenuItem_論理演算計算.Size = New System.Drawing.Size(355, 22)
        Me.MenuItem_論理演算計算.Text = "論理演算(&E)"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(352, 6)
        '
        'TMI_ファイル設定
        '
        Me.TMI_ファイル設定.Enabled = False
        Me.TMI_ファイル設定.Name = "TMI_ファイル設定"
        Me.TMI_ファイル設定.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.TMI_ファイル設定.Size = New System.Drawing.Size(355, 22)
        Me.TMI_ファイル設定.Text = "読込み設定(&F)"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(352, 6)
        '
        'MenuItem_ヘッダ情報
        '
        Me.MenuItem_ヘッダ情報.Enabled = False
        Me.MenuItem_ヘッダ情報.Name = "MenuItem_ヘッダ情報"
        Me.MenuItem_ヘッダ情報.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.MenuItem_ヘッダ情報.Size = New System.Drawing.Size(355, 22)
        Me.MenuItem_ヘッダ情報.Text = "ブロックコード$01/02 [ボリュームラベル/ファイル数](&H)"
        '
        'MenuItem_ブロック3
        '
        Me.MenuItem_ブロック3.Enabled = False
        Me.MenuItem_ブロック3.Name = "MenuItem_ブロック3"
        Me.MenuItem_ブロック3.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.MenuItem_ブロック3.Size = New System.Drawing.Size(355, 22)
        Me.MenuItem_ブロック3.Text = "ブロックコード$03 [ファイル情報](&B)"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(352, 6)
        '
        '逆アセログToolStripMenuItem
        '
        Me.逆アセログToolStripMenuItem.Name = "逆アセログToolStripMenuItem"
        Me.逆アセログToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.逆アセログToolStripMenuItem.Size = New System.Drawing.Size(355, 22)
        Me.逆アセログToolStripMenuItem.Text = "逆アセ ログ(&L)"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(352, 6)
        '
        'ToolStripMenuItem_デバッグ
        '
        Me.ToolStripMenuItem_デバッグ.Name = "ToolStripMenuItem_デバッグ"
        Me.ToolStripMenuItem_デバッグ.Size = New System.Drawing.Size(355, 22)
        Me.ToolStripMenuItem_デバッグ.Text = "デバッグ"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(352, 6)
        '
        'ToolStripMenuItem_大文字
        '
        Me.ToolStripMenuItem_大文字.Checked = True
        Me.ToolStripMenuItem_大文字.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripMenuItem_大文字.Name = "ToolStripMenuItem_大文字"
        Me.ToolStripMenuItem_大文字.Size = New System.Drawing.Size(355, 22)
        Me.ToolStripMenuItem_大文字.Text = "大文字"
        '
        'ToolStripMenuItem_小文字
        '
        Me.ToolStripMenuItem_小文字.Name = "ToolStripMenuItem_小文字"
        Me.ToolStripMenuItem_小文字.Size = New System.Drawing.Size(355, 22)
        Me.ToolStripMenuItem_小文字.Text = "小文字"
        '
        'TxtBox_NESファイル
        '
        Me.TxtBox_NESファイル.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtBox_NESファイル.BackColor = System.Drawing.SystemColors.Control
        Me.TxtBox_NESファイル.Location = New System.Drawing.Point(247, 6)
        Me.TxtBox_NESファイル.Name = "TxtBox_NESファイル"
        Me.TxtBox_NESファイル.ReadOnly = True
        Me.TxtBox_NESファイル.Size = New System.Drawing.Size(361, 19)
        Me.TxtBox_NESファイル.TabIndex = 2
        '
        'LinkLabel_NMI1
        '
        Me.LinkLabel_NMI1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel_NMI1.AutoSize = True
        Me.LinkLabel_NMI1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LinkLabel_NMI1.LinkColor = System.Drawing.Color.Black
        Me.LinkLabel_NMI1.Location = New System.Drawing.Point(28, 669)
        Me.LinkLabel_NMI1.Name = "LinkLabel_NMI1"
        Me.LinkLabel_NMI1.Size = New System.Drawing.Size(71, 12)
        Me.LinkLabel_NMI1.TabIndex = 11
        Me.LinkLabel_NMI1.TabStop = True
        Me.LinkLabel_NMI1.Text = "NMI-1:$----"
        Me.LinkLabel_NMI1.VisitedLinkColor = System.Drawing.Color.Black
        '
        'LinkLabel_NMI2
        '
        Me.LinkLabel_NMI2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel_NMI2.AutoSize = True
        Me.LinkLabel_NMI2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LinkLabel_NMI2.LinkColor = System.Drawing.Color.Black
        Me.LinkLabel_NMI2.Location = New System.Drawing.Point(105, 669)
        Me.LinkLabel_NMI2.Name = "LinkLabel_NMI2"
        Me.LinkLabel_NMI2.Size = New System.Drawing.Size(71, 12)
        Me.LinkLabel_NMI2.TabIndex = 12
        Me.LinkLabel_NMI2.TabStop = True
        Me.LinkLabel_NMI2.Text = "NMI-2:$----"
        Me.LinkLabel_NMI2.VisitedLinkColor = System.Drawing.Color.Black
        '
        'LinkLabel_NMI3
        '
        Me.LinkLabel_NMI3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel_NMI3.AutoSize = True
        Me.LinkLabel_NMI3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LinkLabel_NMI3.LinkColor = System.Drawing.Color.Black
        Me.LinkLabel_NMI3.Location = New System.Drawing.Point(182, 669)
        Me.LinkLabel_NMI3.Name = "LinkLabel_NMI3"
        Me.LinkLabel_NMI3.Size = New System.Drawing.Size(71, 12)
        Me.LinkLabel_NMI3.TabIndex = 13
        Me.LinkLabel_NMI3.TabStop = True
        Me.LinkLabel_NMI3.Text = "NMI-3:$----"
        Me.LinkLabel_NMI3.VisitedLinkColor = System.Drawing.Color.Black
        '
        'LinkLabel_RST
        '
        Me.LinkLabel_RST.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel_RST.AutoSize = True
        Me.LinkLabel_RST.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LinkLabel_RST.LinkColor = System.Drawing.Color.Black
        Me.LinkLabel_RST.Location = New System.Drawing.Point(259, 669)
        Me.LinkLabel_RST.Name = "LinkLabel_RST"
        Me.LinkLabel_RST.Size = New System.Drawing.Size(59, 12)
        Me.LinkLabel_RST.TabIndex = 14
        Me.LinkLabel_RST.TabStop = True
        Me.LinkLabel_RST.Text = "RST:$----"
        Me.LinkLabel_RST.VisitedLinkColor = System.Drawing.Color.Black
        '
        'LinkLabel_IRQ
        '
        Me.LinkLabel_IRQ.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel_IRQ.AutoSize = True
        Me.LinkLabel_IRQ.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LinkLabel_IRQ.LinkColor = System.Drawing.Color.Black
        Me.LinkLabel_IRQ.Location = New System.Drawing.Point(324, 669)
        Me.LinkLabel_IRQ.Name = "LinkLabel_IRQ"
        Me.LinkLabel_IRQ.Size = New System.Drawing.Size(59, 12)
        Me.LinkLabel_IRQ.TabIndex = 15
        Me.LinkLabel_IRQ.TabStop = True
        Me.LinkLabel_IRQ.Text = "IRQ:$----"
        Me.LinkLabel_IRQ.VisitedLinkColor = System.Drawing.Color.Black
        '
        'RButton_FDSFILE
        '
        Me.RButton_FDSFILE.AutoSize = True
        Me.RButton_FDSFILE.Checked = True
        Me.RButton_FDSFILE.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RButton_FDSFILE.Location = New System.Drawing.Point(198, 0)
        Me.RButton_FDSFILE.Name = "RButton_FDSFILE"
        Me.RButton_FDSFILE.Size = New System.Drawing.Size(41, 16)
        Me.RButton_FDSFILE.TabIndex = 16
        Me.RButton_FDSFILE.TabStop = True
        Me.RButton_FDSFILE.Text = "FDS"
        Me.RButton_FDSFILE.UseVisualStyleBackColor = True
        '
        'RButton_BIOSFILE
        '
        Me.RButton_BIOSFILE.AutoSize = True
        Me.RButton_BIOSFILE.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RButton_BIOSFILE.Location = New System.Drawing.Point(198, 14)
        Me.RButton_BIOSFILE.Name = "RButton_BIOSFILE"
        Me.RButton_BIOSFILE.Size = New System.Drawing.Size(47, 16)
        Me.RButton_BIOSFILE.TabIndex = 16
        Me.RButton_BIOSFILE.Text = "BIOS"
        Me.RButton_BIOSFILE.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(614, 702)
        Me.Controls.Add(Me.RButton_BIOSFILE)
        Me.Controls.Add(Me.RButton_FDSFILE)
        Me.Controls.Add(Me.LinkLabel_NMI1)
        Me.Controls.Add(Me.LinkLabel_IRQ)
        Me.Controls.Add(Me.LinkLabel_RST)
        Me.Controls.Add(Me.LinkLabel_NMI3)
        Me.Controls.Add(Me.LinkLabel_NMI2)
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
        Me.Text = "FDS 6502逆アセンブラ V0.21"
        Me.GpBox_設定.ResumeLayout(False)
        Me.GpBox_設定.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.GroupBox_ROM検索.ResumeLayout(False)
        Me.GroupBox_ROM検索.PerformLayout()
        Me.GroupBox_アセンブラ.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage_リスト1.ResumeLayout(False)
        Me.TabPage_リスト1.PerformLayout()
        Me.TabPage_リスト2.ResumeLayout(False)
        Me.TabPage_リスト2.PerformLayout()
        Me.TabPage_リスト3.ResumeLayout(False)
        Me.TabPage_リスト3.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
