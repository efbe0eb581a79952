<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 保存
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(保存))
        Me.GpBox_リスト = New System.Windows.Forms.GroupBox()
        Me.CkBox_出力_リスト4 = New System.Windows.Forms.CheckBox()
        Me.CkBox_出力_リスト3 = New System.Windows.Forms.CheckBox()
        Me.CkBox_出力_リスト2 = New System.Windows.Forms.CheckBox()
        Me.CkBox_出力_リスト1 = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TextBox_PLAY = New System.Windows.Forms.TextBox()
        Me.Label_PLAY = New System.Windows.Forms.Label()
        Me.TextBox_INIT = New System.Windows.Forms.TextBox()
        Me.Label_INIT = New System.Windows.Forms.Label()
        Me.TextBox_LOAD = New System.Windows.Forms.TextBox()
        Me.Label_LOAD = New System.Windows.Forms.Label()
        Me.Label_曲数 = New System.Windows.Forms.Label()
        Me.TextBox_曲数 = New System.Windows.Forms.TextBox()
        Me.CB_ヘッダあり = New System.Windows.Forms.CheckBox()
        Me.RB_BIN形式 = New System.Windows.Forms.RadioButton()
        Me.CkBox_86 = New System.Windows.Forms.CheckBox()
        Me.CkBox_CA = New System.Windows.Forms.CheckBox()
        Me.RB_メモリマプA000 = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtBox_IRQ_LABEL = New System.Windows.Forms.TextBox()
        Me.TxtBox_RST_LABEL = New System.Windows.Forms.TextBox()
        Me.TxtBox_NMI_LABEL = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtBox_ラベル名 = New System.Windows.Forms.TextBox()
        Me.CkBox_other = New System.Windows.Forms.CheckBox()
        Me.RB_アセンブル形式 = New System.Windows.Forms.RadioButton()
        Me.RB_txt形式 = New System.Windows.Forms.RadioButton()
        Me.Btn_出力 = New System.Windows.Forms.Button()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Lbl_プログレス = New System.Windows.Forms.Label()
        Me.GpBox_リスト.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GpBox_リスト
        '
        Me.GpBox_リスト.Controls.Add(Me.CkBox_出力_リスト4)
        Me.GpBox_リスト.Controls.Add(Me.CkBox_出力_リスト3)
        Me.GpBox_リスト.Controls.Add(Me.CkBox_出力_リスト2)
        Me.GpBox_リスト.Controls.Add(Me.CkBox_出力_リスト1)
        Me.GpBox_リスト.Location = New System.Drawing.Point(12, 278)
        Me.GpBox_リスト.Name = "GpBox_リスト"
        Me.GpBox_リスト.Size = New System.Drawing.Size(312, 35)
        Me.GpBox_リスト.TabIndex = 2
        Me.GpBox_リスト.TabStop = False
        Me.GpBox_リスト.Text = "リスト選択"
        '
        'CkBox_出力_リスト4
        '
        Me.CkBox_出力_リスト4.AutoSize = True
        Me.CkBox_出力_リスト4.Checked = True
        Me.CkBox_出力_リスト4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CkBox_出力_リスト4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CkBox_出力_リスト4.Location = New System.Drawing.Point(114, 15)
        Me.CkBox_出力_リスト4.Name = "CkBox_出力_リスト4"
        Me.CkBox_出力_リスト4.Size = New System.Drawing.Size(30, 16)
        Me.CkBox_出力_リスト4.TabIndex = 4
        Me.CkBox_出力_リスト4.Text = "4"
        Me.CkBox_出力_リスト4.UseVisualStyleBackColor = True
        '
        'CkBox_出力_リスト3
        '
        Me.CkBox_出力_リスト3.AutoSize = True
        Me.CkBox_出力_リスト3.Checked = True
        Me.CkBox_出力_リスト3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CkBox_出力_リスト3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CkBox_出力_リスト3.Location = New System.Drawing.Point(78, 15)
        Me.CkBox_出力_リスト3.Name = "CkBox_出力_リスト3"
        Me.CkBox_出力_リスト3.Size = New System.Drawing.Size(30, 16)
        Me.CkBox_出力_リスト3.TabIndex = 3
        Me.CkBox_出力_リスト3.Text = "3"
        Me.CkBox_出力_リスト3.UseVisualStyleBackColor = True
        '
        'CkBox_出力_リスト2
        '
        Me.CkBox_出力_リスト2.AutoSize = True
        Me.CkBox_出力_リスト2.Checked = True
        Me.CkBox_出力_リスト2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CkBox_出力_リスト2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CkBox_出力_リスト2.Location = New System.Drawing.Point(42, 15)
        Me.CkBox_出力_リスト2.Name = "CkBox_出力_リスト2"
        Me.CkBox_出力_リスト2.Size = New System.Drawing.Size(30, 16)
        Me.CkBox_出力_リスト2.TabIndex = 2
        Me.CkBox_出力_リスト2.Text = "2"
        Me.CkBox_出力_リスト2.UseVisualStyleBackColor = True
        '
        'CkBox_出力_リスト1
        '
        Me.CkBox_出力_リスト1.AutoSize = True
        Me.CkBox_出力_リスト1.Checked = True
        Me.CkBox_出力_リスト1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CkBox_出力_リスト1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CkBox_出力_リスト1.Location = New System.Drawing.Point(6, 15)
        Me.CkBox_出力_リスト1.Name = "CkBox_出力_リスト1"
        Me.CkBox_出力_リスト1.Size = New System.Drawing.Size(30, 16)
        Me.CkBox_出力_リスト1.TabIndex = 1
        Me.CkBox_出力_リスト1.Text = "1"
        Me.CkBox_出力_リスト1.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TextBox_PLAY)
        Me.GroupBox2.Controls.Add(Me.Label_PLAY)
        Me.GroupBox2.Controls.Add(Me.TextBox_INIT)
        Me.GroupBox2.Controls.Add(Me.Label_INIT)
        Me.GroupBox2.Controls.Add(Me.TextBox_LOAD)
        Me.GroupBox2.Controls.Add(Me.Label_LOAD)
        Me.GroupBox2.Controls.Add(Me.Label_曲数)
        Me.GroupBox2.Controls.Add(Me.TextBox_曲数)
        Me.GroupBox2.Controls.Add(Me.CB_ヘッダあり)
        Me.GroupBox2.Controls.Add(Me.RB_BIN形式)
        Me.GroupBox2.Controls.Add(Me.CkBox_86)
        Me.GroupBox2.Controls.Add(Me.CkBox_CA)
        Me.GroupBox2.Controls.Add(Me.RB_メモリマプA000)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.TxtBox_IRQ_LABEL)
        Me.GroupBox2.Controls.Add(Me.TxtBox_RST_LABEL)
        Me.GroupBox2.Controls.Add(Me.TxtBox_NMI_LABEL)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.TxtBox_ラベル名)
        Me.GroupBox2.Controls.Add(Me.CkBox_other)
        Me.GroupBox2.Controls.Add(Me.RB_アセンブル形式)
        Me.GroupBox2.Controls.Add(Me.RB_txt形式)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(312, 260)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "形式"
        '
        'TextBox_PLAY
        '
        Me.TextBox_PLAY.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_PLAY.Enabled = False
        Me.TextBox_PLAY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_PLAY.Location = New System.Drawing.Point(275, 188)
        Me.TextBox_PLAY.Name = "TextBox_PLAY"
        Me.TextBox_PLAY.Size = New System.Drawing.Size(30, 19)
        Me.TextBox_PLAY.TabIndex = 22
        Me.TextBox_PLAY.Text = "8000"
        '
        'Label_PLAY
        '
        Me.Label_PLAY.AutoSize = True
        Me.Label_PLAY.Enabled = False
        Me.Label_PLAY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_PLAY.Location = New System.Drawing.Point(240, 191)
        Me.Label_PLAY.Name = "Label_PLAY"
        Me.Label_PLAY.Size = New System.Drawing.Size(29, 12)
        Me.Label_PLAY.TabIndex = 21
        Me.Label_PLAY.Text = "PLAY"
        '
        'TextBox_INIT
        '
        Me.TextBox_INIT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_INIT.Enabled = False
        Me.TextBox_INIT.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_INIT.Location = New System.Drawing.Point(204, 188)
        Me.TextBox_INIT.Name = "TextBox_INIT"
        Me.TextBox_INIT.Size = New System.Drawing.Size(30, 19)
        Me.TextBox_INIT.TabIndex = 20
        Me.TextBox_INIT.Text = "8000"
        '
        'Label_INIT
        '
        Me.Label_INIT.AutoSize = True
        Me.Label_INIT.Enabled = False
        Me.Label_INIT.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_INIT.Location = New System.Drawing.Point(169, 191)
        Me.Label_INIT.Name = "Label_INIT"
        Me.Label_INIT.Size = New System.Drawing.Size(29, 12)
        Me.Label_INIT.TabIndex = 19
        Me.Label_INIT.Text = "INIT"
        '
        'TextBox_LOAD
        '
        Me.TextBox_LOAD.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_LOAD.Enabled = False
        Me.TextBox_LOAD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_LOAD.Location = New System.Drawing.Point(133, 188)
        Me.TextBox_LOAD.Name = "TextBox_LOAD"
        Me.TextBox_LOAD.Size = New System.Drawing.Size(30, 19)
        Me.TextBox_LOAD.TabIndex = 18
        Me.TextBox_LOAD.Text = "8000"
        '
        'Label_LOAD
        '
        Me.Label_LOAD.AutoSize = True
        Me.Label_LOAD.Enabled = False
        Me.Label_LOAD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_LOAD.Location = New System.Drawing.Point(98, 191)
        Me.Label_LOAD.Name = "Label_LOAD"
        Me.Label_LOAD.Size = New System.Drawing.Size(29, 12)
        Me.Label_LOAD.TabIndex = 17
        Me.Label_LOAD.Text = "LOAD"
        '
        'Label_曲数
        '
        Me.Label_曲数.AutoSize = True
        Me.Label_曲数.Enabled = False
        Me.Label_曲数.Location = New System.Drawing.Point(37, 191)
        Me.Label_曲数.Name = "Label_曲数"
        Me.Label_曲数.Size = New System.Drawing.Size(29, 12)
        Me.Label_曲数.TabIndex = 16
        Me.Label_曲数.Text = "曲数"
        '
        'TextBox_曲数
        '
        Me.TextBox_曲数.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_曲数.Enabled = False
        Me.TextBox_曲数.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_曲数.Location = New System.Drawing.Point(72, 188)
        Me.TextBox_曲数.Name = "TextBox_曲数"
        Me.TextBox_曲数.Size = New System.Drawing.Size(20, 19)
        Me.TextBox_曲数.TabIndex = 15
        Me.TextBox_曲数.Text = "FF"
        '
        'CB_ヘッダあり
        '
        Me.CB_ヘッダあり.AutoSize = True
        Me.CB_ヘッダあり.Enabled = False
        Me.CB_ヘッダあり.Location = New System.Drawing.Point(131, 166)
        Me.CB_ヘッダあり.Name = "CB_ヘッダあり"
        Me.CB_ヘッダあり.Size = New System.Drawing.Size(121, 16)
        Me.CB_ヘッダあり.TabIndex = 14
        Me.CB_ヘッダあり.Text = "NSF 簡易ヘッダ付き"
        Me.CB_ヘッダあり.UseVisualStyleBackColor = True
        '
        'RB_BIN形式
        '
        Me.RB_BIN形式.AutoSize = True
        Me.RB_BIN形式.Location = New System.Drawing.Point(6, 166)
        Me.RB_BIN形式.Name = "RB_BIN形式"
        Me.RB_BIN形式.Size = New System.Drawing.Size(119, 16)
        Me.RB_BIN形式.TabIndex = 12
        Me.RB_BIN形式.TabStop = True
        Me.RB_BIN形式.Text = "BIN形式で保存する"
        Me.RB_BIN形式.UseVisualStyleBackColor = True
        '
        'CkBox_86
        '
        Me.CkBox_86.AutoSize = True
        Me.CkBox_86.Enabled = False
        Me.CkBox_86.Location = New System.Drawing.Point(123, 235)
        Me.CkBox_86.Name = "CkBox_86"
        Me.CkBox_86.Size = New System.Drawing.Size(92, 16)
        Me.CkBox_86.TabIndex = 10
        Me.CkBox_86.Text = "8000 → 6000"
        Me.CkBox_86.UseVisualStyleBackColor = True
        '
        'CkBox_CA
        '
        Me.CkBox_CA.AutoSize = True
        Me.CkBox_CA.Checked = True
        Me.CkBox_CA.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CkBox_CA.Enabled = False
        Me.CkBox_CA.Location = New System.Drawing.Point(21, 235)
        Me.CkBox_CA.Name = "CkBox_CA"
        Me.CkBox_CA.Size = New System.Drawing.Size(96, 16)
        Me.CkBox_CA.TabIndex = 10
        Me.CkBox_CA.Text = "C000 → A000"
        Me.CkBox_CA.UseVisualStyleBackColor = True
        '
        'RB_メモリマプA000
        '
        Me.RB_メモリマプA000.AutoSize = True
        Me.RB_メモリマプA000.Enabled = False
        Me.RB_メモリマプA000.Location = New System.Drawing.Point(6, 213)
        Me.RB_メモリマプA000.Name = "RB_メモリマプA000"
        Me.RB_メモリマプA000.Size = New System.Drawing.Size(272, 16)
        Me.RB_メモリマプA000.TabIndex = 9
        Me.RB_メモリマプA000.TabStop = True
        Me.RB_メモリマプA000.Text = "メモリマップ変更 [出力BIN形式 変更箇所TXT形式]"
        Me.RB_メモリマプA000.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(19, 144)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 12)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "IRQ/BRK"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(31, 123)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 12)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "RESET"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(43, 102)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(23, 12)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "NMI"
        '
        'TxtBox_IRQ_LABEL
        '
        Me.TxtBox_IRQ_LABEL.Enabled = False
        Me.TxtBox_IRQ_LABEL.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtBox_IRQ_LABEL.Location = New System.Drawing.Point(72, 141)
        Me.TxtBox_IRQ_LABEL.Name = "TxtBox_IRQ_LABEL"
        Me.TxtBox_IRQ_LABEL.Size = New System.Drawing.Size(233, 19)
        Me.TxtBox_IRQ_LABEL.TabIndex = 7
        Me.TxtBox_IRQ_LABEL.Text = "IRQ"
        '
        'TxtBox_RST_LABEL
        '
        Me.TxtBox_RST_LABEL.Enabled = False
        Me.TxtBox_RST_LABEL.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtBox_RST_LABEL.Location = New System.Drawing.Point(72, 120)
        Me.TxtBox_RST_LABEL.Name = "TxtBox_RST_LABEL"
        Me.TxtBox_RST_LABEL.Size = New System.Drawing.Size(233, 19)
        Me.TxtBox_RST_LABEL.TabIndex = 6
        Me.TxtBox_RST_LABEL.Text = "RST"
        '
        'TxtBox_NMI_LABEL
        '
        Me.TxtBox_NMI_LABEL.Enabled = False
        Me.TxtBox_NMI_LABEL.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtBox_NMI_LABEL.Location = New System.Drawing.Point(72, 99)
        Me.TxtBox_NMI_LABEL.Name = "TxtBox_NMI_LABEL"
        Me.TxtBox_NMI_LABEL.Size = New System.Drawing.Size(233, 19)
        Me.TxtBox_NMI_LABEL.TabIndex = 5
        Me.TxtBox_NMI_LABEL.Text = "NMI"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(21, 81)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 12)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "ラベル名"
        '
        'TxtBox_ラベル名
        '
        Me.TxtBox_ラベル名.Enabled = False
        Me.TxtBox_ラベル名.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtBox_ラベル名.Location = New System.Drawing.Point(72, 78)
        Me.TxtBox_ラベル名.Name = "TxtBox_ラベル名"
        Me.TxtBox_ラベル名.Size = New System.Drawing.Size(233, 19)
        Me.TxtBox_ラベル名.TabIndex = 4
        Me.TxtBox_ラベル名.Text = "L"
        '
        'CkBox_other
        '
        Me.CkBox_other.AutoSize = True
        Me.CkBox_other.Enabled = False
        Me.CkBox_other.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CkBox_other.Location = New System.Drawing.Point(21, 59)
        Me.CkBox_other.Name = "CkBox_other"
        Me.CkBox_other.Size = New System.Drawing.Size(174, 16)
        Me.CkBox_other.TabIndex = 3
        Me.CkBox_other.Text = "Other(コメント)を出力する"
        Me.CkBox_other.UseVisualStyleBackColor = True
        '
        'RB_アセンブル形式
        '
        Me.RB_アセンブル形式.AutoSize = True
        Me.RB_アセンブル形式.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_アセンブル形式.Location = New System.Drawing.Point(6, 37)
        Me.RB_アセンブル形式.Name = "RB_アセンブル形式"
        Me.RB_アセンブル形式.Size = New System.Drawing.Size(228, 16)
        Me.RB_アセンブル形式.TabIndex = 2
        Me.RB_アセンブル形式.Text = "アセンブル入力形式で保存する (TXT形式)"
        Me.RB_アセンブル形式.UseVisualStyleBackColor = True
        '
        'RB_txt形式
        '
        Me.RB_txt形式.AutoSize = True
        Me.RB_txt形式.Checked = True
        Me.RB_txt形式.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_txt形式.Location = New System.Drawing.Point(6, 15)
        Me.RB_txt形式.Name = "RB_txt形式"
        Me.RB_txt形式.Size = New System.Drawing.Size(121, 16)
        Me.RB_txt形式.TabIndex = 1
        Me.RB_txt形式.TabStop = True
        Me.RB_txt形式.Text = "TXT形式で保存する"
        Me.RB_txt形式.UseVisualStyleBackColor = True
        '
        'Btn_出力
        '
        Me.Btn_出力.Location = New System.Drawing.Point(238, 319)
        Me.Btn_出力.Name = "Btn_出力"
        Me.Btn_出力.Size = New System.Drawing.Size(86, 23)
        Me.Btn_出力.TabIndex = 3
        Me.Btn_出力.Text = "保存"
        Me.Btn_出力.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 327)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(185, 10)
        Me.ProgressBar1.TabIndex = 0
        '
        'Lbl_プログレス
        '
        Me.Lbl_プログレス.AutoSize = True
        Me.Lbl_プログレス.Location = New System.Drawing.Point(203, 327)
        Me.Lbl_プログレス.Name = "Lbl_プログレス"
        Me.Lbl_プログレス.Size = New System.Drawing.Size(17, 12)
        Me.Lbl_プログレス.TabIndex = 5
        Me.Lbl_プログレス.Text = "0%"
        '
        '保存
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(336, 357)
        Me.Controls.Add(Me.Lbl_プログレス)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Btn_出力)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GpBox_リスト)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "保存"
        Me.Text = "保存"
        Me.GpBox_リスト.ResumeLayout(False)
        Me.GpBox_リスト.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

End Sub
    Friend WithEvents GpBox_リスト As System.Windows.Forms.GroupBox
    Friend WithEvents CkBox_出力_リスト4 As System.Windows.Forms.CheckBox
    Friend WithEvents CkBox_出力_リスト3 As System.Windows.Forms.CheckBox
    Friend WithEvents CkBox_出力_リスト2 As System.Windows.Forms.CheckBox
    Friend WithEvents CkBox_出力_リスト1 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Btn_出力 As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Lbl_プログレス As System.Windows.Forms.Label
    Friend WithEvents CkBox_other As System.Windows.Forms.CheckBox
    Friend WithEvents RB_アセンブル形式 As System.Windows.Forms.RadioButton
    Friend WithEvents RB_txt形式 As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtBox_ラベル名 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtBox_IRQ_LABEL As System.Windows.Forms.TextBox
    Friend WithEvents TxtBox_RST_LABEL As System.Windows.Forms.TextBox
    Friend WithEvents TxtBox_NMI_LABEL As System.Windows.Forms.TextBox
    Friend WithEvents RB_メモリマプA000 As System.Windows.Forms.RadioButton
    Friend WithEvents CkBox_86 As System.Windows.Forms.CheckBox
    Friend WithEvents CkBox_CA As System.Windows.Forms.CheckBox
    Friend WithEvents Label_LOAD As System.Windows.Forms.Label
    Friend WithEvents Label_曲数 As System.Windows.Forms.Label
    Friend WithEvents TextBox_曲数 As System.Windows.Forms.TextBox
    Friend WithEvents CB_ヘッダあり As System.Windows.Forms.CheckBox
    Friend WithEvents RB_BIN形式 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox_PLAY As System.Windows.Forms.TextBox
    Friend WithEvents Label_PLAY As System.Windows.Forms.Label
    Friend WithEvents TextBox_INIT As System.Windows.Forms.TextBox
    Friend WithEvents Label_INIT As System.Windows.Forms.Label
    Friend WithEvents TextBox_LOAD As System.Windows.Forms.TextBox
End Class
