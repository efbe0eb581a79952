Partial Class Form1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.ComboBox_OPCR_4.Name = "ComboBox_OPCR_4"
        Me.ComboBox_OPCR_4.Size = New System.Drawing.Size(75, 20)
        Me.ComboBox_OPCR_4.TabIndex = 37
        '
        'ComboBox_JSRバンク単位_2
        '
        Me.ComboBox_JSRバンク単位_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_JSRバンク単位_2.Enabled = False
        Me.ComboBox_JSRバンク単位_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox_JSRバンク単位_2.FormattingEnabled = True
        Me.ComboBox_JSRバンク単位_2.Location = New System.Drawing.Point(89, 144)
        Me.ComboBox_JSRバンク単位_2.MaxDropDownItems = 50
        Me.ComboBox_JSRバンク単位_2.Name = "ComboBox_JSRバンク単位_2"
        Me.ComboBox_JSRバンク単位_2.Size = New System.Drawing.Size(75, 20)
        Me.ComboBox_JSRバンク単位_2.TabIndex = 36
        '
        'ComboBox_OPOR_ROM検索
        '
        Me.ComboBox_OPOR_ROM検索.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_OPOR_ROM検索.Enabled = False
        Me.ComboBox_OPOR_ROM検索.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox_OPOR_ROM検索.FormattingEnabled = True
        Me.ComboBox_OPOR_ROM検索.Location = New System.Drawing.Point(5, 257)
        Me.ComboBox_OPOR_ROM検索.MaxDropDownItems = 50
        Me.ComboBox_OPOR_ROM検索.Name = "ComboBox_OPOR_ROM検索"
        Me.ComboBox_OPOR_ROM検索.Size = New System.Drawing.Size(75, 20)
        Me.ComboBox_OPOR_ROM検索.TabIndex = 18
        '
        'GroupBox_アセンブラ
        '
        Me.GroupBox_アセンブラ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox_アセンブラ.Controls.Add(Me.タブリスト)
        Me.GroupBox_アセンブラ.Controls.Add(Me.GpBox_設定)
        Me.GroupBox_アセンブラ.Enabled = False
        Me.GroupBox_アセンブラ.Location = New System.Drawing.Point(5, 27)
        Me.GroupBox_アセンブラ.Name = "GroupBox_アセンブラ"
        Me.GroupBox_アセンブラ.Size = New System.Drawing.Size(448, 627)
        Me.GroupBox_アセンブラ.TabIndex = 2
        Me.GroupBox_アセンブラ.TabStop = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.Location = New System.Drawing.Point(30, 687)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(510, 10)
        Me.ProgressBar1.TabIndex = 11
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.MenuStrip1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ファイルFToolStripMenuItem, Me.MenuItem_オプション})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(637, 26)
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
        Me.MenuItem_オプション.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem_オペコード表, Me.MenuItem_論理演算計算, Me.TMI_ファイル設定, Me.ToolStripSeparator7, Me.ToolStripMenuItem_大文字, Me.ToolStripMenuItem_小文字})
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
        Me.MenuItem_オペコード表.Size = New System.Drawing.Size(194, 22)
        Me.MenuItem_オペコード表.Text = "参考資料(&C)"
        '
        'MenuItem_論理演算計算
        '
        Me.MenuItem_論理演算計算.Name = "MenuItem_論理演算計算"
        Me.MenuItem_論理演算計算.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.MenuItem_論理演算計算.Size = New System.Drawing.Size(194, 22)
        Me.MenuItem_論理演算計算.Text = "論理演算(&E)"
        '
        'TMI_ファイル設定
        '
        Me.TMI_ファイル設定.Enabled = False
        Me.TMI_ファイル設定.Name = "TMI_ファイル設定"
        Me.TMI_ファイル設定.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.TMI_ファイル設定.Size = New System.Drawing.Size(194, 22)
        Me.TMI_ファイル設定.Text = "読込み設定(&F)"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(191, 6)
        '
        'ToolStripMenuItem_大文字
        '
        Me.ToolStripMenuItem_大文字.Checked = True
        Me.ToolStripMenuItem_大文字.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripMenuItem_大文字.Name = "ToolStripMenuItem_大文字"
        Me.ToolStripMenuItem_大文字.Size = New System.Drawing.Size(194, 22)
        Me.ToolStripMenuItem_大文字.Text = "大文字"
        '
        'ToolStripMenuItem_小文字
        '
        Me.ToolStripMenuItem_小文字.Name = "ToolStripMenuItem_小文字"
        Me.ToolStripMenuItem_小文字.Size = New System.Drawing.Size(194, 22)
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
        Me.TxtBox_NESファイル.Size = New System.Drawing.Size(437, 19)
        Me.TxtBox_NESファイル.TabIndex = 1
        '
        'Lbl_ROM
        '
        Me.Lbl_ROM.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Lbl_ROM.AutoSize = True
        Me.Lbl_ROM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_ROM.Location = New System.Drawing.Point(12, 672)
        Me.Lbl_ROM.Name = "Lbl_ROM"
        Me.Lbl_ROM.Size = New System.Drawing.Size(113, 12)
        Me.Lbl_ROM.TabIndex = 5
        Me.Lbl_ROM.Text = "ROM:--M SRAM:---KB"
        '
        'LinkLabel_COP_N
        '
        Me.LinkLabel_COP_N.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel_COP_N.AutoSize = True
        Me.LinkLabel_COP_N.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LinkLabel_COP_N.LinkColor = System.Drawing.Color.Black
        Me.LinkLabel_COP_N.Location = New System.Drawing.Point(145, 657)
        Me.LinkLabel_COP_N.Name = "LinkLabel_COP_N"
        Me.LinkLabel_COP_N.Size = New System.Drawing.Size(59, 12)
        Me.LinkLabel_COP_N.TabIndex = 7
        Me.LinkLabel_COP_N.TabStop = True
        Me.LinkLabel_COP_N.Text = "C 00:----"
        Me.ToolTip1.SetToolTip(Me.LinkLabel_COP_N, "COP")
        Me.LinkLabel_COP_N.VisitedLinkColor = System.Drawing.Color.Black
        '
        'LinkLabel_BRK_N
        '
        Me.LinkLabel_BRK_N.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel_BRK_N.AutoSize = True
        Me.LinkLabel_BRK_N.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LinkLabel_BRK_N.LinkColor = System.Drawing.Color.Black
        Me.LinkLabel_BRK_N.Location = New System.Drawing.Point(206, 657)
        Me.LinkLabel_BRK_N.Name = "LinkLabel_BRK_N"
        Me.LinkLabel_BRK_N.Size = New System.Drawing.Size(59, 12)
        Me.LinkLabel_BRK_N.TabIndex = 8
        Me.LinkLabel_BRK_N.TabStop = True
        Me.LinkLabel_BRK_N.Text = "B 00:----"
        Me.ToolTip1.SetToolTip(Me.LinkLabel_BRK_N, "BRK")
        Me.LinkLabel_BRK_N.VisitedLinkColor = System.Drawing.Color.Black
        '
        'LinkLabel_ABT_N
        '
        Me.LinkLabel_ABT_N.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel_ABT_N.AutoSize = True
        Me.LinkLabel_ABT_N.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LinkLabel_ABT_N.LinkColor = System.Drawing.Color.Black
        Me.LinkLabel_ABT_N.Location = New System.Drawing.Point(267, 657)
        Me.LinkLabel_ABT_N.Name = "LinkLabel_ABT_N"
        Me.LinkLabel_ABT_N.Size = New System.Drawing.Size(59, 12)
        Me.LinkLabel_ABT_N.TabIndex = 9
        Me.LinkLabel_ABT_N.TabStop = True
        Me.LinkLabel_ABT_N.Text = "A 00:----"
        Me.ToolTip1.SetToolTip(Me.LinkLabel_ABT_N, "ABORT")
        Me.LinkLabel_ABT_N.VisitedLinkColor = System.Drawing.Color.Black
        '
        'LinkLabel_NMI_N
        '
        Me.LinkLabel_NMI_N.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel_NMI_N.AutoSize = True
        Me.LinkLabel_NMI_N.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LinkLabel_NMI_N.LinkColor = System.Drawing.Color.Black
        Me.LinkLabel_NMI_N.Location = New System.Drawing.Point(328, 657)
        Me.LinkLabel_NMI_N.Name = "LinkLabel_NMI_N"
        Me.LinkLabel_NMI_N.Size = New System.Drawing.Size(59, 12)
        Me.LinkLabel_NMI_N.TabIndex = 13
        Me.LinkLabel_NMI_N.TabStop = True
        Me.LinkLabel_NMI_N.Text = "N 00:----"
        Me.ToolTip1.SetToolTip(Me.LinkLabel_NMI_N, "NMI")
        Me.LinkLabel_NMI_N.VisitedLinkColor = System.Drawing.Color.Black
        '
        'LinkLabel_IRQ_N
        '
        Me.LinkLabel_IRQ_N.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel_IRQ_N.AutoSize = True
        Me.LinkLabel_IRQ_N.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LinkLabel_IRQ_N.LinkColor = System.Drawing.Color.Black
        Me.LinkLabel_IRQ_N.Location = New System.Drawing.Point(389, 657)
        Me.LinkLabel_IRQ_N.Name = "LinkLabel_IRQ_N"
        Me.LinkLabel_IRQ_N.Size = New System.Drawing.Size(59, 12)
        Me.LinkLabel_IRQ_N.TabIndex = 14
        Me.LinkLabel_IRQ_N.TabStop = True
        Me.LinkLabel_IRQ_N.Text = "I 00:----"
        Me.ToolTip1.SetToolTip(Me.LinkLabel_IRQ_N, "IRQ")
        Me.LinkLabel_IRQ_N.VisitedLinkColor = System.Drawing.Color.Black
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(134, 657)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(11, 12)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "N"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(134, 672)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(11, 12)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "E"
        '
        'LinkLabel_COP_V
        '
        Me.LinkLabel_COP_V.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel_COP_V.AutoSize = True
        Me.LinkLabel_COP_V.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LinkLabel_COP_V.LinkColor = System.Drawing.Color.Black
        Me.LinkLabel_COP_V.Location = New System.Drawing.Point(145, 672)
        Me.LinkLabel_COP_V.Name = "LinkLabel_COP_V"
        Me.LinkLabel_COP_V.Size = New System.Drawing.Size(59, 12)
        Me.LinkLabel_COP_V.TabIndex = 17
        Me.LinkLabel_COP_V.TabStop = True
        Me.LinkLabel_COP_V.Text = "C 00:----"
        Me.ToolTip1.SetToolTip(Me.LinkLabel_COP_V, "COP")
        Me.LinkLabel_COP_V.VisitedLinkColor = System.Drawing.Color.Black
        '
        'LinkLabel_ABT_V
        '
        Me.LinkLabel_ABT_V.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel_ABT_V.AutoSize = True
        Me.LinkLabel_ABT_V.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LinkLabel_ABT_V.LinkColor = System.Drawing.Color.Black
        Me.LinkLabel_ABT_V.Location = New System.Drawing.Point(206, 672)
        Me.LinkLabel_ABT_V.Name = "LinkLabel_ABT_V"
        Me.LinkLabel_ABT_V.Size = New System.Drawing.Size(59, 12)
        Me.LinkLabel_ABT_V.TabIndex = 18
        Me.LinkLabel_ABT_V.TabStop = True
        Me.LinkLabel_ABT_V.Text = "A 00:----"
        Me.ToolTip1.SetToolTip(Me.LinkLabel_ABT_V, "ABORT")
        Me.LinkLabel_ABT_V.VisitedLinkColor = System.Drawing.Color.Black
        '
        'LinkLabel_NMI_V
        '
        Me.LinkLabel_NMI_V.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel_NMI_V.AutoSize = True
        Me.LinkLabel_NMI_V.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LinkLabel_NMI_V.LinkColor = System.Drawing.Color.Black
        Me.LinkLabel_NMI_V.Location = New System.Drawing.Point(267, 672)
        Me.LinkLabel_NMI_V.Name = "LinkLabel_NMI_V"
        Me.LinkLabel_NMI_V.Size = New System.Drawing.Size(59, 12)
        Me.LinkLabel_NMI_V.TabIndex = 19
        Me.LinkLabel_NMI_V.TabStop = True
        Me.LinkLabel_NMI_V.Text = "N 00:----"
        Me.ToolTip1.SetToolTip(Me.LinkLabel_NMI_V, "NMI")
        Me.LinkLabel_NMI_V.VisitedLinkColor = System.Drawing.Color.Black
        '
        'LinkLabel_RST_V
        '
        Me.LinkLabel_RST_V.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel_RST_V.AutoSize = True
        Me.LinkLabel_RST_V.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LinkLabel_RST_V.LinkColor = System.Drawing.Color.Black
        Me.LinkLabel_RST_V.Location = New System.Drawing.Point(328, 672)
        Me.LinkLabel_RST_V.Name = "LinkLabel_RST_V"
        Me.LinkLabel_RST_V.Size = New System.Drawing.Size(59, 12)
        Me.LinkLabel_RST_V.TabIndex = 20
        Me.LinkLabel_RST_V.TabStop = True
        Me.LinkLabel_RST_V.Text = "R 00:----"
        Me.ToolTip1.SetToolTip(Me.LinkLabel_RST_V, "RESET")
        Me.LinkLabel_RST_V.VisitedLinkColor = System.Drawing.Color.Black
        '
        'LinkLabel_IRQ_V
        '
        Me.LinkLabel_IRQ_V.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel_IRQ_V.AutoSize = True
        Me.LinkLabel_IRQ_V.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LinkLabel_IRQ_V.LinkColor = System.Drawing.Color.Black
        Me.LinkLabel_IRQ_V.Location = New System.Drawing.Point(389, 672)
        Me.LinkLabel_IRQ_V.Name = "LinkLabel_IRQ_V"
        Me.LinkLabel_IRQ_V.Size = New System.Drawing.Size(59, 12)
        Me.LinkLabel_IRQ_V.TabIndex = 21
        Me.LinkLabel_IRQ_V.TabStop = True
        Me.LinkLabel_IRQ_V.Text = "I 00:----"
        Me.ToolTip1.SetToolTip(Me.LinkLabel_IRQ_V, "IRQ")
        Me.LinkLabel_IRQ_V.VisitedLinkColor = System.Drawing.Color.Black
        '
        'Label_検索中
        '
        Me.Label_検索中.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label_検索中.AutoSize = True
        Me.Label_検索中.ForeColor = System.Drawing.Color.Red
        Me.Label_検索中.Location = New System.Drawing.Point(489, 657)
        Me.Label_検索中.Name = "Label_検索中"
        Me.Label_検索中.Size = New System.Drawing.Size(0, 12)
        Me.Label_検索中.TabIndex = 23
        '
        'Label_Skip_count
        '
        Me.Label_Skip_count.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Skip_count.AutoSize = True
        Me.Label_Skip_count.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Skip_count.Location = New System.Drawing.Point(575, 687)
        Me.Label_Skip_count.Name = "Label_Skip_count"
        Me.Label_Skip_count.Size = New System.Drawing.Size(47, 12)
        Me.Label_Skip_count.TabIndex = 25
        Me.Label_Skip_count.Text = "(00/0F)"
        '
        'Lbl_MODE
        '
        Me.Lbl_MODE.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Lbl_MODE.AutoSize = True
        Me.Lbl_MODE.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_MODE.Location = New System.Drawing.Point(12, 657)
        Me.Lbl_MODE.Name = "Lbl_MODE"
        Me.Lbl_MODE.Size = New System.Drawing.Size(119, 12)
        Me.Lbl_MODE.TabIndex = 26
        Me.Lbl_MODE.Text = "MODE:--[---- -----]"
        '
        'Form1
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(637, 702)
        Me.Controls.Add(Me.LinkLabel_COP_V)
        Me.Controls.Add(Me.Lbl_MODE)
        Me.Controls.Add(Me.Label_検索中)
        Me.Controls.Add(Me.Label_Skip_count)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtBox_NESファイル)
        Me.Controls.Add(Me.LinkLabel_IRQ_V)
        Me.Controls.Add(Me.LinkLabel_NMI_V)
        Me.Controls.Add(Me.LinkLabel_IRQ_N)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LinkLabel_RST_V)
        Me.Controls.Add(Me.LinkLabel_NMI_N)
        Me.Controls.Add(Me.LinkLabel_ABT_V)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.GroupBox_アセンブラ)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.LinkLabel_ABT_N)
        Me.Controls.Add(Me.GroupBox_ROM検索)
        Me.Controls.Add(Me.LinkLabel_BRK_N)
        Me.Controls.Add(Me.LinkLabel_COP_N)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Lbl_ROM)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "SNES 65816逆アセンブラ V0.22"
        Me.GpBox_設定.ResumeLayout(False)
        Me.タブ設定.ResumeLayout(False)
        Me.TabPage1_設定.ResumeLayout(False)
        Me.TabPage1_設定.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPage2_設定.ResumeLayout(False)
        Me.TabPage2_設定.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage3_設定.ResumeLayout(False)
        Me.TabPage3_設定.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabPage4_設定.ResumeLayout(False)
        Me.TabPage4_設定.PerformLayout()
        Me.TabPage5_設定.ResumeLayout(False)
        Me.TabPage5_設定.PerformLayout()
        Me.TabPage6_設定.ResumeLayout(False)
        Me.TabPage6_設定.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.NumericUpDown_コード3行_2行, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_コード3行_1行, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_リスト1.ResumeLayout(False)
        Me.TabPage_リスト1.PerformLayout()
        Me.タブリスト.ResumeLayout(False)
        Me.TabPage_リスト2.ResumeLayout(False)
        Me.TabPage_リスト2.PerformLayout()
        Me.TabPage_リスト3.ResumeLayout(False)
        Me.TabPage_リスト3.PerformLayout()
        Me.TabPage_リスト4.ResumeLayout(False)
        Me.TabPage_リスト4.PerformLayout()
        Me.TabPage_リスト5.ResumeLayout(False)
        Me.TabPage_リスト5.PerformLayout()
        Me.TabPage_リスト6.ResumeLayout(False)
        Me.TabPage_リスト6.PerformLayout()
        Me.TabPage_リスト7.ResumeLayout(False)
        Me.TabPage_リスト7.PerformLayout()
        Me.TabPage_リスト8.ResumeLayout(False)
        Me.TabPage_リスト8.PerformLayout()
        Me.TabPage_リスト9.ResumeLayout(False)
        Me.TabPage_リスト9.PerformLayout()
        Me.GroupBox_ROM検索.ResumeLayout(False)
        Me.GroupBox_ROM検索.PerformLayout()
        Me.GroupBox_アセンブラ.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
