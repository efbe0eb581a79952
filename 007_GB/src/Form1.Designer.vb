<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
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
        Me.TextBox_ファイル名 = New System.Windows.Forms.TextBox()
        Me.Label_MAP = New System.Windows.Forms.Label()
        Me.Lbl_4000 = New System.Windows.Forms.Label()
        Me.CmbBox_リスト2_ROM = New System.Windows.Forms.ComboBox()
        Me.Button_アセンブラ表示 = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage_リスト1 = New System.Windows.Forms.TabPage()
        Me.ListView_リスト1_アセンブラ表示 = New System.Windows.Forms.ListView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.行数指定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ニーモニック詳細ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabPage_リスト2 = New System.Windows.Forms.TabPage()
        Me.ListView_リスト2_アセンブラ表示 = New System.Windows.Forms.ListView()
        Me.MenuStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage_リスト1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.TabPage_リスト2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem_ファイル, Me.MenuItem_オプション})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(434, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'MenuItem_ファイル
        '
        Me.MenuItem_ファイル.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem_ファイルを開く, Me.ToolStripSeparator3, Me.MenuItem_保存, Me.ToolStripSeparator4, Me.MenuItem_終了})
        Me.MenuItem_ファイル.Name = "MenuItem_ファイル"
        Me.MenuItem_ファイル.Size = New System.Drawing.Size(67, 20)
        Me.MenuItem_ファイル.Text = "ファイル(&F)"
        '
        'MenuItem_ファイルを開く
        '
        Me.MenuItem_ファイルを開く.Name = "MenuItem_ファイルを開く"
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
        Me.MenuItem_終了.Size = New System.Drawing.Size(192, 22)
        Me.MenuItem_終了.Text = "終了(&X)"
        '
        'MenuItem_オプション
        '
        Me.MenuItem_オプション.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem_オペコード表, Me.MenuItem_論理演算, Me.MenuItem_メモリパップ推測})
        Me.MenuItem_オプション.Name = "MenuItem_オプション"
        Me.MenuItem_オプション.Size = New System.Drawing.Size(78, 20)
        Me.MenuItem_オプション.Text = "オプション(&P)"
        '
        'MenuItem_オペコード表
        '
        Me.MenuItem_オペコード表.Name = "MenuItem_オペコード表"
        Me.MenuItem_オペコード表.Size = New System.Drawing.Size(192, 22)
        Me.MenuItem_オペコード表.Text = "参考資料(&D)"
        '
        'MenuItem_論理演算
        '
        Me.MenuItem_論理演算.Name = "MenuItem_論理演算"
        Me.MenuItem_論理演算.Size = New System.Drawing.Size(192, 22)
        Me.MenuItem_論理演算.Text = "論理演算(&E)"
        '
        'MenuItem_メモリパップ推測
        '
        Me.MenuItem_メモリパップ推測.Enabled = False
        Me.MenuItem_メモリパップ推測.Name = "MenuItem_メモリパップ推測"
        Me.MenuItem_メモリパップ推測.Size = New System.Drawing.Size(192, 22)
        Me.MenuItem_メモリパップ推測.Text = "メモリマップ解析(&M)"
        '
        'TextBox_ファイル名
        '
        Me.TextBox_ファイル名.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_ファイル名.Location = New System.Drawing.Point(5, 29)
        Me.TextBox_ファイル名.Name = "TextBox_ファイル名"
        Me.TextBox_ファイル名.ReadOnly = True
        Me.TextBox_ファイル名.Size = New System.Drawing.Size(424, 19)
        Me.TextBox_ファイル名.TabIndex = 1
        '
        'Label_MAP
        '
        Me.Label_MAP.AutoSize = True
        Me.Label_MAP.Location = New System.Drawing.Point(5, 56)
        Me.Label_MAP.Name = "Label_MAP"
        Me.Label_MAP.Size = New System.Drawing.Size(113, 12)
        Me.Label_MAP.TabIndex = 2
        Me.Label_MAP.Text = "MAP:----  SRAM:--KB"
        '
        'Lbl_4000
        '
        Me.Lbl_4000.AutoSize = True
        Me.Lbl_4000.Location = New System.Drawing.Point(5, 80)
        Me.Lbl_4000.Name = "Lbl_4000"
        Me.Lbl_4000.Size = New System.Drawing.Size(101, 12)
        Me.Lbl_4000.TabIndex = 3
        Me.Lbl_4000.Text = "リスト2 4000 - 7FFF"
        '
        'CmbBox_リスト2_ROM
        '
        Me.CmbBox_リスト2_ROM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBox_リスト2_ROM.Enabled = False
        Me.CmbBox_リスト2_ROM.FormattingEnabled = True
        Me.CmbBox_リスト2_ROM.Location = New System.Drawing.Point(120, 76)
        Me.CmbBox_リスト2_ROM.Name = "CmbBox_リスト2_ROM"
        Me.CmbBox_リスト2_ROM.Size = New System.Drawing.Size(100, 20)
        Me.CmbBox_リスト2_ROM.TabIndex = 4
        '
        'Button_アセンブラ表示
        '
        Me.Button_アセンブラ表示.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_アセンブラ表示.Enabled = False
        Me.Button_アセンブラ表示.Location = New System.Drawing.Point(299, 75)
        Me.Button_アセンブラ表示.Name = "Button_アセンブラ表示"
        Me.Button_アセンブラ表示.Size = New System.Drawing.Size(130, 23)
        Me.Button_アセンブラ表示.TabIndex = 5
        Me.Button_アセンブラ表示.Text = "逆アセンブル 開始"
        Me.Button_アセンブラ表示.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage_リスト1)
        Me.TabControl1.Controls.Add(Me.TabPage_リスト2)
        Me.TabControl1.Location = New System.Drawing.Point(5, 104)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(424, 452)
        Me.TabControl1.TabIndex = 6
        '
        'TabPage_リスト1
        '
        Me.TabPage_リスト1.Controls.Add(Me.ListView_リスト1_アセンブラ表示)
        Me.TabPage_リスト1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_リスト1.Name = "TabPage_リスト1"
        Me.TabPage_リスト1.Size = New System.Drawing.Size(416, 426)
        Me.TabPage_リスト1.TabIndex = 0
        Me.TabPage_リスト1.Text = "MAP : ---- - ----"
        Me.TabPage_リスト1.UseVisualStyleBackColor = True
        '
        'ListView_リスト1_アセンブラ表示
        '
        Me.ListView_リスト1_アセンブラ表示.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView_リスト1_アセンブラ表示.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView_リスト1_アセンブラ表示.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListView_リスト1_アセンブラ表示.FullRowSelect = True
        Me.ListView_リスト1_アセンブラ表示.HideSelection = False
        Me.ListView_リスト1_アセンブラ表示.MultiSelect = False
        Me.ListView_リスト1_アセンブラ表示.Name = "ListView_リスト1_アセンブラ表示"
        Me.ListView_リスト1_アセンブラ表示.TabIndex = 0
        Me.ListView_リスト1_アセンブラ表示.UseCompatibleStateImageBehavior = False
        Me.ListView_リスト1_アセンブラ表示.View = System.Windows.Forms.View.Details
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.行数指定ToolStripMenuItem, Me.ToolStripSeparator6, Me.ニーモニック詳細ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.ShowImageMargin = False
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(195, 54)
        '
        '行数指定ToolStripMenuItem
        '
        Me.行数指定ToolStripMenuItem.Name = "行数指定ToolStripMenuItem"
        Me.行数指定ToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.行数指定ToolStripMenuItem.Text = "選択行 コピー(行数指定)"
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
        'TabPage_リスト2
        '
        Me.TabPage_リスト2.Controls.Add(Me.ListView_リスト2_アセンブラ表示)
        Me.TabPage_リスト2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_リスト2.Name = "TabPage_リスト2"
        Me.TabPage_リスト2.Size = New System.Drawing.Size(416, 426)
        Me.TabPage_リスト2.TabIndex = 1
        Me.TabPage_リスト2.Text = "MAP : ---- - ----"
        Me.TabPage_リスト2.UseVisualStyleBackColor = True
        '
        'ListView_リスト2_アセンブラ表示
        '
        Me.ListView_リスト2_アセンブラ表示.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView_リスト2_アセンブラ表示.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView_リスト2_アセンブラ表示.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListView_リスト2_アセンブラ表示.FullRowSelect = True
        Me.ListView_リスト2_アセンブラ表示.HideSelection = False
        Me.ListView_リスト2_アセンブラ表示.MultiSelect = False
        Me.ListView_リスト2_アセンブラ表示.Name = "ListView_リスト2_アセンブラ表示"
        Me.ListView_リスト2_アセンブラ表示.TabIndex = 0
        Me.ListView_リスト2_アセンブラ表示.UseCompatibleStateImageBehavior = False
        Me.ListView_リスト2_アセンブラ表示.View = System.Windows.Forms.View.Details
        '
        'Form1
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(434, 561)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Button_アセンブラ表示)
        Me.Controls.Add(Me.CmbBox_リスト2_ROM)
        Me.Controls.Add(Me.Lbl_4000)
        Me.Controls.Add(Me.Label_MAP)
        Me.Controls.Add(Me.TextBox_ファイル名)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(450, 300)
        Me.Name = "Form1"
        Me.Text = "GB Z80C逆アセンブラ"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage_リスト1.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.TabPage_リスト2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MenuItem_ファイル As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_ファイルを開く As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem_保存 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem_終了 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_オプション As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_オペコード表 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_論理演算 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_メモリパップ推測 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBox_ファイル名 As System.Windows.Forms.TextBox
    Friend WithEvents Label_MAP As System.Windows.Forms.Label
    Friend WithEvents Lbl_4000 As System.Windows.Forms.Label
    Friend WithEvents CmbBox_リスト2_ROM As System.Windows.Forms.ComboBox
    Friend WithEvents Button_アセンブラ表示 As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage_リスト1 As System.Windows.Forms.TabPage
    Friend WithEvents ListView_リスト1_アセンブラ表示 As System.Windows.Forms.ListView
    Friend WithEvents TabPage_リスト2 As System.Windows.Forms.TabPage
    Friend WithEvents ListView_リスト2_アセンブラ表示 As System.Windows.Forms.ListView
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 行数指定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ニーモニック詳細ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
