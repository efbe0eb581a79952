<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.TextBox_曲数 = New System.Windows.Forms.TextBox()
        Me.TextBox_LOAD = New System.Windows.Forms.TextBox()
        Me.TextBox_MPR1 = New System.Windows.Forms.TextBox()
        Me.TextBox_MPR0 = New System.Windows.Forms.TextBox()
        Me.TextBox_MPR2 = New System.Windows.Forms.TextBox()
        Me.TextBox_MPR3 = New System.Windows.Forms.TextBox()
        Me.Button_HES作成 = New System.Windows.Forms.Button()
        Me.TextBox_ROMファイル = New System.Windows.Forms.TextBox()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox_タイトル = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox_コメント = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBox_コピーライト = New System.Windows.Forms.TextBox()
        Me.TextBox_その他 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TextBox_BGM = New System.Windows.Forms.TextBox()
        Me.TextBox_SE = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton_形式PCE = New System.Windows.Forms.RadioButton()
        Me.RadioButton_形式HES = New System.Windows.Forms.RadioButton()
        Me.TextBox_MPR7 = New System.Windows.Forms.TextBox()
        Me.TextBox_MPR6 = New System.Windows.Forms.TextBox()
        Me.TextBox_MPR5 = New System.Windows.Forms.TextBox()
        Me.TextBox_MPR4 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label_SONG_NO表示 = New System.Windows.Forms.Label()
        Me.Label_HES_E_トラック表示 = New System.Windows.Forms.Label()
        Me.Label_現在トラック数 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label_HES_E_TRACK数 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label_HES_E_使用できる曲No = New System.Windows.Forms.Label()
        Me.Button_HES_E_クリア = New System.Windows.Forms.Button()
        Me.Button_HES_E_曲Noコピー = New System.Windows.Forms.Button()
        Me.Button_HES_E_編集 = New System.Windows.Forms.Button()
        Me.RichTextBox_HES_E = New System.Windows.Forms.RichTextBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.コピーToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.切り取りToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ペーストToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.元に戻すToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListView_HES_E = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TextBox_HES_E_ファイル = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.保存設定ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.対応タイトルToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBox_曲数
        '
        Me.TextBox_曲数.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_曲数.Location = New System.Drawing.Point(284, 129)
        Me.TextBox_曲数.Name = "TextBox_曲数"
        Me.TextBox_曲数.ReadOnly = True
        Me.TextBox_曲数.Size = New System.Drawing.Size(24, 19)
        Me.TextBox_曲数.TabIndex = 50
        Me.TextBox_曲数.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_LOAD
        '
        Me.TextBox_LOAD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_LOAD.Location = New System.Drawing.Point(8, 129)
        Me.TextBox_LOAD.Name = "TextBox_LOAD"
        Me.TextBox_LOAD.ReadOnly = True
        Me.TextBox_LOAD.Size = New System.Drawing.Size(30, 19)
        Me.TextBox_LOAD.TabIndex = 50
        Me.TextBox_LOAD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_MPR1
        '
        Me.TextBox_MPR1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_MPR1.Location = New System.Drawing.Point(74, 129)
        Me.TextBox_MPR1.Name = "TextBox_MPR1"
        Me.TextBox_MPR1.ReadOnly = True
        Me.TextBox_MPR1.Size = New System.Drawing.Size(24, 19)
        Me.TextBox_MPR1.TabIndex = 50
        Me.TextBox_MPR1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_MPR0
        '
        Me.TextBox_MPR0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_MPR0.Location = New System.Drawing.Point(44, 129)
        Me.TextBox_MPR0.Name = "TextBox_MPR0"
        Me.TextBox_MPR0.ReadOnly = True
        Me.TextBox_MPR0.Size = New System.Drawing.Size(24, 19)
        Me.TextBox_MPR0.TabIndex = 50
        Me.TextBox_MPR0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_MPR2
        '
        Me.TextBox_MPR2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_MPR2.Location = New System.Drawing.Point(104, 129)
        Me.TextBox_MPR2.Name = "TextBox_MPR2"
        Me.TextBox_MPR2.ReadOnly = True
        Me.TextBox_MPR2.Size = New System.Drawing.Size(24, 19)
        Me.TextBox_MPR2.TabIndex = 50
        Me.TextBox_MPR2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_MPR3
        '
        Me.TextBox_MPR3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_MPR3.Location = New System.Drawing.Point(134, 129)
        Me.TextBox_MPR3.Name = "TextBox_MPR3"
        Me.TextBox_MPR3.ReadOnly = True
        Me.TextBox_MPR3.Size = New System.Drawing.Size(24, 19)
        Me.TextBox_MPR3.TabIndex = 50
        Me.TextBox_MPR3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button_HES作成
        '
        Me.Button_HES作成.Enabled = False
        Me.Button_HES作成.Location = New System.Drawing.Point(309, 163)
        Me.Button_HES作成.Name = "Button_HES作成"
        Me.Button_HES作成.Size = New System.Drawing.Size(60, 23)
        Me.Button_HES作成.TabIndex = 1
        Me.Button_HES作成.Text = "HES作成"
        Me.Button_HES作成.UseVisualStyleBackColor = True
        '
        'TextBox_ROMファイル
        '
        Me.TextBox_ROMファイル.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_ROMファイル.Location = New System.Drawing.Point(99, 12)
        Me.TextBox_ROMファイル.Name = "TextBox_ROMファイル"
        Me.TextBox_ROMファイル.ReadOnly = True
        Me.TextBox_ROMファイル.Size = New System.Drawing.Size(270, 19)
        Me.TextBox_ROMファイル.TabIndex = 50
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(282, 114)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 12)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "曲数"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(10, 114)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "LOAD"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(42, 114)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 12)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "MPR0"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(73, 114)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 12)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "MPR1"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(104, 114)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 12)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "MPR2"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(134, 114)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(29, 12)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "MPR3"
        '
        'TextBox_タイトル
        '
        Me.TextBox_タイトル.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_タイトル.Location = New System.Drawing.Point(99, 37)
        Me.TextBox_タイトル.MaxLength = 100
        Me.TextBox_タイトル.Name = "TextBox_タイトル"
        Me.TextBox_タイトル.ReadOnly = True
        Me.TextBox_タイトル.Size = New System.Drawing.Size(270, 19)
        Me.TextBox_タイトル.TabIndex = 2
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(8, 40)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 12)
        Me.Label10.TabIndex = 7
        Me.Label10.Text = "タイトル"
        '
        'TextBox_コメント
        '
        Me.TextBox_コメント.Location = New System.Drawing.Point(8, 165)
        Me.TextBox_コメント.Name = "TextBox_コメント"
        Me.TextBox_コメント.ReadOnly = True
        Me.TextBox_コメント.Size = New System.Drawing.Size(188, 19)
        Me.TextBox_コメント.TabIndex = 50
        Me.TextBox_コメント.Text = "ROMファイルをD&Dしてください。"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(6, 15)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(71, 12)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "ROMファイル"
        '
        'TextBox_コピーライト
        '
        Me.TextBox_コピーライト.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_コピーライト.Location = New System.Drawing.Point(99, 62)
        Me.TextBox_コピーライト.Name = "TextBox_コピーライト"
        Me.TextBox_コピーライト.ReadOnly = True
        Me.TextBox_コピーライト.Size = New System.Drawing.Size(270, 19)
        Me.TextBox_コピーライト.TabIndex = 3
        '
        'TextBox_その他
        '
        Me.TextBox_その他.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_その他.Location = New System.Drawing.Point(99, 87)
        Me.TextBox_その他.Name = "TextBox_その他"
        Me.TextBox_その他.ReadOnly = True
        Me.TextBox_その他.Size = New System.Drawing.Size(270, 19)
        Me.TextBox_その他.TabIndex = 4
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(6, 65)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(77, 12)
        Me.Label12.TabIndex = 7
        Me.Label12.Text = "コピーライト"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.Location = New System.Drawing.Point(7, 90)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(41, 12)
        Me.Label13.TabIndex = 7
        Me.Label13.Text = "その他"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.Location = New System.Drawing.Point(315, 114)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(23, 12)
        Me.Label14.TabIndex = 7
        Me.Label14.Text = "BGM"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.Location = New System.Drawing.Point(347, 114)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(17, 12)
        Me.Label15.TabIndex = 7
        Me.Label15.Text = "SE"
        '
        'TextBox_BGM
        '
        Me.TextBox_BGM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_BGM.Location = New System.Drawing.Point(314, 129)
        Me.TextBox_BGM.Name = "TextBox_BGM"
        Me.TextBox_BGM.ReadOnly = True
        Me.TextBox_BGM.Size = New System.Drawing.Size(24, 19)
        Me.TextBox_BGM.TabIndex = 50
        Me.TextBox_BGM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_SE
        '
        Me.TextBox_SE.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_SE.Location = New System.Drawing.Point(344, 129)
        Me.TextBox_SE.Name = "TextBox_SE"
        Me.TextBox_SE.ReadOnly = True
        Me.TextBox_SE.Size = New System.Drawing.Size(24, 19)
        Me.TextBox_SE.TabIndex = 50
        Me.TextBox_SE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(0, 27)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(388, 436)
        Me.TabControl1.TabIndex = 52
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.TextBox_曲数)
        Me.TabPage1.Controls.Add(Me.TextBox_SE)
        Me.TabPage1.Controls.Add(Me.TextBox_MPR7)
        Me.TabPage1.Controls.Add(Me.TextBox_MPR6)
        Me.TabPage1.Controls.Add(Me.TextBox_MPR5)
        Me.TabPage1.Controls.Add(Me.TextBox_MPR4)
        Me.TabPage1.Controls.Add(Me.TextBox_MPR3)
        Me.TabPage1.Controls.Add(Me.TextBox_BGM)
        Me.TabPage1.Controls.Add(Me.TextBox_その他)
        Me.TabPage1.Controls.Add(Me.TextBox_LOAD)
        Me.TabPage1.Controls.Add(Me.TextBox_コピーライト)
        Me.TabPage1.Controls.Add(Me.TextBox_MPR1)
        Me.TabPage1.Controls.Add(Me.TextBox_MPR0)
        Me.TabPage1.Controls.Add(Me.TextBox_コメント)
        Me.TabPage1.Controls.Add(Me.TextBox_MPR2)
        Me.TabPage1.Controls.Add(Me.TextBox_タイトル)
        Me.TabPage1.Controls.Add(Me.Button_HES作成)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.TextBox_ROMファイル)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(380, 410)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "HES作成"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton_形式PCE)
        Me.GroupBox1.Controls.Add(Me.RadioButton_形式HES)
        Me.GroupBox1.Location = New System.Drawing.Point(202, 152)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(101, 34)
        Me.GroupBox1.TabIndex = 51
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "フォーマット"
        '
        'RadioButton_形式PCE
        '
        Me.RadioButton_形式PCE.AutoSize = True
        Me.RadioButton_形式PCE.Location = New System.Drawing.Point(53, 14)
        Me.RadioButton_形式PCE.Name = "RadioButton_形式PCE"
        Me.RadioButton_形式PCE.Size = New System.Drawing.Size(45, 16)
        Me.RadioButton_形式PCE.TabIndex = 0
        Me.RadioButton_形式PCE.Text = "PCE"
        Me.RadioButton_形式PCE.UseVisualStyleBackColor = True
        '
        'RadioButton_形式HES
        '
        Me.RadioButton_形式HES.AutoSize = True
        Me.RadioButton_形式HES.Checked = True
        Me.RadioButton_形式HES.Location = New System.Drawing.Point(6, 14)
        Me.RadioButton_形式HES.Name = "RadioButton_形式HES"
        Me.RadioButton_形式HES.Size = New System.Drawing.Size(45, 16)
        Me.RadioButton_形式HES.TabIndex = 0
        Me.RadioButton_形式HES.TabStop = True
        Me.RadioButton_形式HES.Text = "HES"
        Me.RadioButton_形式HES.UseVisualStyleBackColor = True
        '
        'TextBox_MPR7
        '
        Me.TextBox_MPR7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_MPR7.Location = New System.Drawing.Point(254, 129)
        Me.TextBox_MPR7.Name = "TextBox_MPR7"
        Me.TextBox_MPR7.ReadOnly = True
        Me.TextBox_MPR7.Size = New System.Drawing.Size(24, 19)
        Me.TextBox_MPR7.TabIndex = 50
        Me.TextBox_MPR7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_MPR6
        '
        Me.TextBox_MPR6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_MPR6.Location = New System.Drawing.Point(224, 129)
        Me.TextBox_MPR6.Name = "TextBox_MPR6"
        Me.TextBox_MPR6.ReadOnly = True
        Me.TextBox_MPR6.Size = New System.Drawing.Size(24, 19)
        Me.TextBox_MPR6.TabIndex = 50
        Me.TextBox_MPR6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_MPR5
        '
        Me.TextBox_MPR5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_MPR5.Location = New System.Drawing.Point(194, 129)
        Me.TextBox_MPR5.Name = "TextBox_MPR5"
        Me.TextBox_MPR5.ReadOnly = True
        Me.TextBox_MPR5.Size = New System.Drawing.Size(24, 19)
        Me.TextBox_MPR5.TabIndex = 50
        Me.TextBox_MPR5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_MPR4
        '
        Me.TextBox_MPR4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_MPR4.Location = New System.Drawing.Point(164, 129)
        Me.TextBox_MPR4.Name = "TextBox_MPR4"
        Me.TextBox_MPR4.ReadOnly = True
        Me.TextBox_MPR4.Size = New System.Drawing.Size(24, 19)
        Me.TextBox_MPR4.TabIndex = 50
        Me.TextBox_MPR4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.Location = New System.Drawing.Point(253, 114)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(29, 12)
        Me.Label16.TabIndex = 7
        Me.Label16.Text = "MPR7"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(224, 114)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "MPR6"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(194, 114)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(29, 12)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "MPR5"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(163, 114)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 12)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "MPR4"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Button1)
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Controls.Add(Me.Label_現在トラック数)
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.Button_HES_E_クリア)
        Me.TabPage2.Controls.Add(Me.Button_HES_E_曲Noコピー)
        Me.TabPage2.Controls.Add(Me.Button_HES_E_編集)
        Me.TabPage2.Controls.Add(Me.RichTextBox_HES_E)
        Me.TabPage2.Controls.Add(Me.ListView_HES_E)
        Me.TabPage2.Controls.Add(Me.TextBox_HES_E_ファイル)
        Me.TabPage2.Controls.Add(Me.Label21)
        Me.TabPage2.Controls.Add(Me.Label20)
        Me.TabPage2.Controls.Add(Me.Label19)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(380, 410)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "HES曲順編集"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(264, 227)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(110, 23)
        Me.Button1.TabIndex = 27
        Me.Button1.Text = "ヘルプ"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label_SONG_NO表示)
        Me.GroupBox4.Controls.Add(Me.Label_HES_E_トラック表示)
        Me.GroupBox4.Location = New System.Drawing.Point(264, 132)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(108, 50)
        Me.GroupBox4.TabIndex = 26
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "カーソル"
        '
        'Label_SONG_NO表示
        '
        Me.Label_SONG_NO表示.AutoSize = True
        Me.Label_SONG_NO表示.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_SONG_NO表示.Location = New System.Drawing.Point(33, 31)
        Me.Label_SONG_NO表示.Name = "Label_SONG_NO表示"
        Me.Label_SONG_NO表示.Size = New System.Drawing.Size(53, 12)
        Me.Label_SONG_NO表示.TabIndex = 24
        Me.Label_SONG_NO表示.Text = "S-No : -"
        '
        'Label_HES_E_トラック表示
        '
        Me.Label_HES_E_トラック表示.AutoSize = True
        Me.Label_HES_E_トラック表示.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_HES_E_トラック表示.Location = New System.Drawing.Point(9, 15)
        Me.Label_HES_E_トラック表示.Name = "Label_HES_E_トラック表示"
        Me.Label_HES_E_トラック表示.Size = New System.Drawing.Size(77, 12)
        Me.Label_HES_E_トラック表示.TabIndex = 24
        Me.Label_HES_E_トラック表示.Text = "トラック : -"
        '
        'Label_現在トラック数
        '
        Me.Label_現在トラック数.AutoSize = True
        Me.Label_現在トラック数.Location = New System.Drawing.Point(61, 39)
        Me.Label_現在トラック数.Name = "Label_現在トラック数"
        Me.Label_現在トラック数.Size = New System.Drawing.Size(60, 12)
        Me.Label_現在トラック数.TabIndex = 25
        Me.Label_現在トラック数.Text = "トラック数：-"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label_HES_E_TRACK数)
        Me.GroupBox3.Location = New System.Drawing.Point(264, 188)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(108, 33)
        Me.GroupBox3.TabIndex = 22
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "編集中のトラック数"
        '
        'Label_HES_E_TRACK数
        '
        Me.Label_HES_E_TRACK数.AutoSize = True
        Me.Label_HES_E_TRACK数.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_HES_E_TRACK数.Location = New System.Drawing.Point(47, 15)
        Me.Label_HES_E_TRACK数.Name = "Label_HES_E_TRACK数"
        Me.Label_HES_E_TRACK数.Size = New System.Drawing.Size(11, 12)
        Me.Label_HES_E_TRACK数.TabIndex = 13
        Me.Label_HES_E_TRACK数.Text = "0"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label_HES_E_使用できる曲No)
        Me.GroupBox2.Location = New System.Drawing.Point(264, 54)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(108, 33)
        Me.GroupBox2.TabIndex = 21
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "使用可能[S-No]"
        '
        'Label_HES_E_使用できる曲No
        '
        Me.Label_HES_E_使用できる曲No.AutoSize = True
        Me.Label_HES_E_使用できる曲No.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_HES_E_使用できる曲No.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_HES_E_使用できる曲No.Location = New System.Drawing.Point(35, 15)
        Me.Label_HES_E_使用できる曲No.Name = "Label_HES_E_使用できる曲No"
        Me.Label_HES_E_使用できる曲No.Size = New System.Drawing.Size(31, 12)
        Me.Label_HES_E_使用できる曲No.TabIndex = 16
        Me.Label_HES_E_使用できる曲No.Text = "0 - 0"
        '
        'Button_HES_E_クリア
        '
        Me.Button_HES_E_クリア.Location = New System.Drawing.Point(264, 331)
        Me.Button_HES_E_クリア.Name = "Button_HES_E_クリア"
        Me.Button_HES_E_クリア.Size = New System.Drawing.Size(110, 23)
        Me.Button_HES_E_クリア.TabIndex = 20
        Me.Button_HES_E_クリア.Text = "編集ボックス クリア"
        Me.Button_HES_E_クリア.UseVisualStyleBackColor = True
        '
        'Button_HES_E_曲Noコピー
        '
        Me.Button_HES_E_曲Noコピー.Location = New System.Drawing.Point(126, 222)
        Me.Button_HES_E_曲Noコピー.Name = "Button_HES_E_曲Noコピー"
        Me.Button_HES_E_曲Noコピー.Size = New System.Drawing.Size(29, 23)
        Me.Button_HES_E_曲Noコピー.TabIndex = 19
        Me.Button_HES_E_曲Noコピー.Text = "→"
        Me.Button_HES_E_曲Noコピー.UseVisualStyleBackColor = True
        '
        'Button_HES_E_編集
        '
        Me.Button_HES_E_編集.Enabled = False
        Me.Button_HES_E_編集.Location = New System.Drawing.Point(264, 377)
        Me.Button_HES_E_編集.Name = "Button_HES_E_編集"
        Me.Button_HES_E_編集.Size = New System.Drawing.Size(110, 23)
        Me.Button_HES_E_編集.TabIndex = 18
        Me.Button_HES_E_編集.Text = "編集"
        Me.Button_HES_E_編集.UseVisualStyleBackColor = True
        '
        'RichTextBox_HES_E
        '
        Me.RichTextBox_HES_E.ContextMenuStrip = Me.ContextMenuStrip1
        Me.RichTextBox_HES_E.Location = New System.Drawing.Point(161, 54)
        Me.RichTextBox_HES_E.Name = "RichTextBox_HES_E"
        Me.RichTextBox_HES_E.Size = New System.Drawing.Size(97, 348)
        Me.RichTextBox_HES_E.TabIndex = 17
        Me.RichTextBox_HES_E.Text = ""
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.コピーToolStripMenuItem, Me.切り取りToolStripMenuItem, Me.ペーストToolStripMenuItem, Me.元に戻すToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(118, 92)
        '
        'コピーToolStripMenuItem
        '
        Me.コピーToolStripMenuItem.Name = "コピーToolStripMenuItem"
        Me.コピーToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.コピーToolStripMenuItem.Text = "コピー"
        '
        '切り取りToolStripMenuItem
        '
        Me.切り取りToolStripMenuItem.Name = "切り取りToolStripMenuItem"
        Me.切り取りToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.切り取りToolStripMenuItem.Text = "切り取り"
        '
        'ペーストToolStripMenuItem
        '
        Me.ペーストToolStripMenuItem.Name = "ペーストToolStripMenuItem"
        Me.ペーストToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.ペーストToolStripMenuItem.Text = "貼り付け"
        '
        '元に戻すToolStripMenuItem
        '
        Me.元に戻すToolStripMenuItem.Name = "元に戻すToolStripMenuItem"
        Me.元に戻すToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.元に戻すToolStripMenuItem.Text = "元に戻す"
        '
        'ListView_HES_E
        '
        Me.ListView_HES_E.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.ListView_HES_E.FullRowSelect = True
        Me.ListView_HES_E.GridLines = True
        Me.ListView_HES_E.HideSelection = False
        Me.ListView_HES_E.Location = New System.Drawing.Point(8, 54)
        Me.ListView_HES_E.MultiSelect = False
        Me.ListView_HES_E.Name = "ListView_HES_E"
        Me.ListView_HES_E.Size = New System.Drawing.Size(112, 348)
        Me.ListView_HES_E.TabIndex = 15
        Me.ListView_HES_E.UseCompatibleStateImageBehavior = False
        Me.ListView_HES_E.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "トラック"
        Me.ColumnHeader1.Width = 44
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "S-No"
        Me.ColumnHeader2.Width = 44
        '
        'TextBox_HES_E_ファイル
        '
        Me.TextBox_HES_E_ファイル.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_HES_E_ファイル.Location = New System.Drawing.Point(83, 12)
        Me.TextBox_HES_E_ファイル.Name = "TextBox_HES_E_ファイル"
        Me.TextBox_HES_E_ファイル.ReadOnly = True
        Me.TextBox_HES_E_ファイル.Size = New System.Drawing.Size(286, 19)
        Me.TextBox_HES_E_ファイル.TabIndex = 14
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.Location = New System.Drawing.Point(166, 39)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(87, 12)
        Me.Label21.TabIndex = 13
        Me.Label21.Text = "曲順編集ボックス"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.Location = New System.Drawing.Point(8, 39)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(53, 12)
        Me.Label20.TabIndex = 13
        Me.Label20.Text = "現在曲順"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.Location = New System.Drawing.Point(6, 15)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(71, 12)
        Me.Label19.TabIndex = 13
        Me.Label19.Text = "HESファイル"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.保存設定ToolStripMenuItem1, Me.対応タイトルToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(386, 24)
        Me.MenuStrip1.TabIndex = 53
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        '保存設定ToolStripMenuItem1
        '
        Me.保存設定ToolStripMenuItem1.Name = "保存設定ToolStripMenuItem1"
        Me.保存設定ToolStripMenuItem1.Size = New System.Drawing.Size(67, 20)
        Me.保存設定ToolStripMenuItem1.Text = "保存設定"
        '
        '対応タイトルToolStripMenuItem1
        '
        Me.対応タイトルToolStripMenuItem1.Name = "対応タイトルToolStripMenuItem1"
        Me.対応タイトルToolStripMenuItem1.Size = New System.Drawing.Size(79, 20)
        Me.対応タイトルToolStripMenuItem1.Text = "対応タイトル"
        '
        'Form1
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(386, 461)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "PCエンジン音楽 [V20200331]"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox_曲数 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_LOAD As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_MPR1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_MPR0 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_MPR2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_MPR3 As System.Windows.Forms.TextBox
    Friend WithEvents Button_HES作成 As System.Windows.Forms.Button
    Friend WithEvents TextBox_ROMファイル As System.Windows.Forms.TextBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBox_タイトル As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox_コメント As System.Windows.Forms.TextBox
    Friend WithEvents デバッグToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TextBox_コピーライト As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_その他 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TextBox_BGM As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_SE As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents ListView_HES_E As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TextBox_HES_E_ファイル As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label_HES_E_使用できる曲No As System.Windows.Forms.Label
    Friend WithEvents Button_HES_E_編集 As System.Windows.Forms.Button
    Friend WithEvents Button_HES_E_クリア As System.Windows.Forms.Button
    Friend WithEvents Button_HES_E_曲Noコピー As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label_HES_E_TRACK数 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents コピーToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ペーストToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RichTextBox_HES_E As System.Windows.Forms.RichTextBox
    Friend WithEvents 切り取りToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 元に戻すToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label_HES_E_トラック表示 As System.Windows.Forms.Label
    Friend WithEvents Label_現在トラック数 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label_SONG_NO表示 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox_MPR4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_MPR6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_MPR5 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents 保存設定ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 対応タイトルToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBox_MPR7 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton_形式PCE As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_形式HES As System.Windows.Forms.RadioButton

End Class
