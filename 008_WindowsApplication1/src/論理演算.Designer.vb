<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 論理演算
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(論理演算))
        Me.Lbl_下2 = New System.Windows.Forms.Label()
        Me.Lbl_下1 = New System.Windows.Forms.Label()
        Me.GpBox_入力_バイト = New System.Windows.Forms.GroupBox()
        Me.RB_入力_2バイト = New System.Windows.Forms.RadioButton()
        Me.RB_入力_1バイト = New System.Windows.Forms.RadioButton()
        Me.Lbl_M = New System.Windows.Forms.Label()
        Me.Lbl_A = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RB_入力_10進数 = New System.Windows.Forms.RadioButton()
        Me.RB_入力_16進数 = New System.Windows.Forms.RadioButton()
        Me.Txt_表示3_1016進 = New System.Windows.Forms.TextBox()
        Me.Txt_表示3_2進 = New System.Windows.Forms.TextBox()
        Me.Txt_表示2_1016進 = New System.Windows.Forms.TextBox()
        Me.Txt_表示2_2進 = New System.Windows.Forms.TextBox()
        Me.Txt_表示1_1016進 = New System.Windows.Forms.TextBox()
        Me.Txt_表示1_2進 = New System.Windows.Forms.TextBox()
        Me.Lbl_1016進数_2 = New System.Windows.Forms.Label()
        Me.Btn_クリア = New System.Windows.Forms.Button()
        Me.Lbl_1016進数_1 = New System.Windows.Forms.Label()
        Me.Lbl_2進数 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Lbl_PV = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Txt_0BIT_C = New System.Windows.Forms.TextBox()
        Me.Txt_1BIT_N = New System.Windows.Forms.TextBox()
        Me.Txt_2BIT_P = New System.Windows.Forms.TextBox()
        Me._3BIT = New System.Windows.Forms.TextBox()
        Me.Txt_4BIT_H = New System.Windows.Forms.TextBox()
        Me.Txt_5BIT = New System.Windows.Forms.TextBox()
        Me.Txt_6BIT_Z = New System.Windows.Forms.TextBox()
        Me.Txt_7BIT_S = New System.Windows.Forms.TextBox()
        Me.Btn_計算 = New System.Windows.Forms.Button()
        Me.Lbl_イコール = New System.Windows.Forms.Label()
        Me.Txt_結果 = New System.Windows.Forms.TextBox()
        Me.Txt_入力2 = New System.Windows.Forms.TextBox()
        Me.Lbl_演算名 = New System.Windows.Forms.Label()
        Me.Txt_入力1 = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RB_mainasu = New System.Windows.Forms.RadioButton()
        Me.RB_purasu = New System.Windows.Forms.RadioButton()
        Me.RB_SWAP = New System.Windows.Forms.RadioButton()
        Me.RB_CP = New System.Windows.Forms.RadioButton()
        Me.RB_RRCA = New System.Windows.Forms.RadioButton()
        Me.RB_RLCA = New System.Windows.Forms.RadioButton()
        Me.RB_SUB = New System.Windows.Forms.RadioButton()
        Me.RB_ADD = New System.Windows.Forms.RadioButton()
        Me.RB_RRD = New System.Windows.Forms.RadioButton()
        Me.RB_RLD = New System.Windows.Forms.RadioButton()
        Me.RB_SRA = New System.Windows.Forms.RadioButton()
        Me.RB_RR = New System.Windows.Forms.RadioButton()
        Me.RB_RL = New System.Windows.Forms.RadioButton()
        Me.GpBox_キャリー = New System.Windows.Forms.GroupBox()
        Me.RB_キャリーなし = New System.Windows.Forms.RadioButton()
        Me.RB_キャリーあり = New System.Windows.Forms.RadioButton()
        Me.RB_SBC = New System.Windows.Forms.RadioButton()
        Me.RB_ADC = New System.Windows.Forms.RadioButton()
        Me.RB_RRC = New System.Windows.Forms.RadioButton()
        Me.RB_RLC = New System.Windows.Forms.RadioButton()
        Me.RB_SRL = New System.Windows.Forms.RadioButton()
        Me.RB_SLA = New System.Windows.Forms.RadioButton()
        Me.RB_XOR = New System.Windows.Forms.RadioButton()
        Me.RB_OR = New System.Windows.Forms.RadioButton()
        Me.RB_AND = New System.Windows.Forms.RadioButton()
        Me.GpBox_入力_バイト.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GpBox_キャリー.SuspendLayout()
        Me.SuspendLayout()
        '
        'Lbl_下2
        '
        Me.Lbl_下2.AutoSize = True
        Me.Lbl_下2.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_下2.Location = New System.Drawing.Point(158, 174)
        Me.Lbl_下2.Name = "Lbl_下2"
        Me.Lbl_下2.Size = New System.Drawing.Size(16, 11)
        Me.Lbl_下2.TabIndex = 155
        Me.Lbl_下2.Text = "↓"
        '
        'Lbl_下1
        '
        Me.Lbl_下1.AutoSize = True
        Me.Lbl_下1.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_下1.Location = New System.Drawing.Point(75, 174)
        Me.Lbl_下1.Name = "Lbl_下1"
        Me.Lbl_下1.Size = New System.Drawing.Size(78, 11)
        Me.Lbl_下1.TabIndex = 156
        Me.Lbl_下1.Text = "↓   左ローテート"
        '
        'GpBox_入力_バイト
        '
        Me.GpBox_入力_バイト.Controls.Add(Me.RB_入力_2バイト)
        Me.GpBox_入力_バイト.Controls.Add(Me.RB_入力_1バイト)
        Me.GpBox_入力_バイト.Location = New System.Drawing.Point(148, 108)
        Me.GpBox_入力_バイト.Name = "GpBox_入力_バイト"
        Me.GpBox_入力_バイト.Size = New System.Drawing.Size(146, 28)
        Me.GpBox_入力_バイト.TabIndex = 120
        Me.GpBox_入力_バイト.TabStop = False
        '
        'RB_入力_2バイト
        '
        Me.RB_入力_2バイト.AutoSize = True
        Me.RB_入力_2バイト.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_入力_2バイト.Location = New System.Drawing.Point(65, 9)
        Me.RB_入力_2バイト.Name = "RB_入力_2バイト"
        Me.RB_入力_2バイト.Size = New System.Drawing.Size(53, 16)
        Me.RB_入力_2バイト.TabIndex = 37
        Me.RB_入力_2バイト.Text = "2byte"
        Me.RB_入力_2バイト.UseVisualStyleBackColor = True
        '
        'RB_入力_1バイト
        '
        Me.RB_入力_1バイト.AutoSize = True
        Me.RB_入力_1バイト.Checked = True
        Me.RB_入力_1バイト.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_入力_1バイト.Location = New System.Drawing.Point(6, 9)
        Me.RB_入力_1バイト.Name = "RB_入力_1バイト"
        Me.RB_入力_1バイト.Size = New System.Drawing.Size(53, 16)
        Me.RB_入力_1バイト.TabIndex = 36
        Me.RB_入力_1バイト.TabStop = True
        Me.RB_入力_1バイト.Text = "1byte"
        Me.RB_入力_1バイト.UseVisualStyleBackColor = True
        '
        'Lbl_M
        '
        Me.Lbl_M.AutoSize = True
        Me.Lbl_M.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_M.Location = New System.Drawing.Point(150, 141)
        Me.Lbl_M.Name = "Lbl_M"
        Me.Lbl_M.Size = New System.Drawing.Size(24, 11)
        Me.Lbl_M.TabIndex = 154
        Me.Lbl_M.Text = "(HL)"
        '
        'Lbl_A
        '
        Me.Lbl_A.AutoSize = True
        Me.Lbl_A.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_A.Location = New System.Drawing.Point(61, 141)
        Me.Lbl_A.Name = "Lbl_A"
        Me.Lbl_A.Size = New System.Drawing.Size(45, 11)
        Me.Lbl_A.TabIndex = 153
        Me.Lbl_A.Text = "Aレジスタ"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RB_入力_10進数)
        Me.GroupBox2.Controls.Add(Me.RB_入力_16進数)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 108)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(140, 28)
        Me.GroupBox2.TabIndex = 119
        Me.GroupBox2.TabStop = False
        '
        'RB_入力_10進数
        '
        Me.RB_入力_10進数.AutoSize = True
        Me.RB_入力_10進数.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_入力_10進数.Location = New System.Drawing.Point(61, 9)
        Me.RB_入力_10進数.Name = "RB_入力_10進数"
        Me.RB_入力_10進数.Size = New System.Drawing.Size(47, 16)
        Me.RB_入力_10進数.TabIndex = 32
        Me.RB_入力_10進数.Text = "10進"
        Me.RB_入力_10進数.UseVisualStyleBackColor = True
        '
        'RB_入力_16進数
        '
        Me.RB_入力_16進数.AutoSize = True
        Me.RB_入力_16進数.Checked = True
        Me.RB_入力_16進数.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_入力_16進数.Location = New System.Drawing.Point(8, 9)
        Me.RB_入力_16進数.Name = "RB_入力_16進数"
        Me.RB_入力_16進数.Size = New System.Drawing.Size(47, 16)
        Me.RB_入力_16進数.TabIndex = 31
        Me.RB_入力_16進数.TabStop = True
        Me.RB_入力_16進数.Text = "16進"
        Me.RB_入力_16進数.UseVisualStyleBackColor = True
        '
        'Txt_表示3_1016進
        '
        Me.Txt_表示3_1016進.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_表示3_1016進.Location = New System.Drawing.Point(222, 214)
        Me.Txt_表示3_1016進.Name = "Txt_表示3_1016進"
        Me.Txt_表示3_1016進.ReadOnly = True
        Me.Txt_表示3_1016進.Size = New System.Drawing.Size(55, 19)
        Me.Txt_表示3_1016進.TabIndex = 135
        '
        'Txt_表示3_2進
        '
        Me.Txt_表示3_2進.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_表示3_2進.Location = New System.Drawing.Point(222, 185)
        Me.Txt_表示3_2進.Multiline = True
        Me.Txt_表示3_2進.Name = "Txt_表示3_2進"
        Me.Txt_表示3_2進.ReadOnly = True
        Me.Txt_表示3_2進.Size = New System.Drawing.Size(55, 30)
        Me.Txt_表示3_2進.TabIndex = 129
        '
        'Txt_表示2_1016進
        '
        Me.Txt_表示2_1016進.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_表示2_1016進.Location = New System.Drawing.Point(139, 214)
        Me.Txt_表示2_1016進.Name = "Txt_表示2_1016進"
        Me.Txt_表示2_1016進.ReadOnly = True
        Me.Txt_表示2_1016進.Size = New System.Drawing.Size(55, 19)
        Me.Txt_表示2_1016進.TabIndex = 133
        '
        'Txt_表示2_2進
        '
        Me.Txt_表示2_2進.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_表示2_2進.Location = New System.Drawing.Point(139, 185)
        Me.Txt_表示2_2進.Multiline = True
        Me.Txt_表示2_2進.Name = "Txt_表示2_2進"
        Me.Txt_表示2_2進.ReadOnly = True
        Me.Txt_表示2_2進.Size = New System.Drawing.Size(55, 30)
        Me.Txt_表示2_2進.TabIndex = 127
        '
        'Txt_表示1_1016進
        '
        Me.Txt_表示1_1016進.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_表示1_1016進.Location = New System.Drawing.Point(56, 214)
        Me.Txt_表示1_1016進.Name = "Txt_表示1_1016進"
        Me.Txt_表示1_1016進.ReadOnly = True
        Me.Txt_表示1_1016進.Size = New System.Drawing.Size(55, 19)
        Me.Txt_表示1_1016進.TabIndex = 131
        '
        'Txt_表示1_2進
        '
        Me.Txt_表示1_2進.AcceptsReturn = True
        Me.Txt_表示1_2進.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_表示1_2進.Location = New System.Drawing.Point(56, 185)
        Me.Txt_表示1_2進.Multiline = True
        Me.Txt_表示1_2進.Name = "Txt_表示1_2進"
        Me.Txt_表示1_2進.ReadOnly = True
        Me.Txt_表示1_2進.Size = New System.Drawing.Size(55, 30)
        Me.Txt_表示1_2進.TabIndex = 126
        '
        'Lbl_1016進数_2
        '
        Me.Lbl_1016進数_2.AutoSize = True
        Me.Lbl_1016進数_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_1016進数_2.Location = New System.Drawing.Point(21, 217)
        Me.Lbl_1016進数_2.Name = "Lbl_1016進数_2"
        Me.Lbl_1016進数_2.Size = New System.Drawing.Size(29, 12)
        Me.Lbl_1016進数_2.TabIndex = 147
        Me.Lbl_1016進数_2.Text = "10進"
        '
        'Btn_クリア
        '
        Me.Btn_クリア.Location = New System.Drawing.Point(100, 258)
        Me.Btn_クリア.Name = "Btn_クリア"
        Me.Btn_クリア.Size = New System.Drawing.Size(38, 23)
        Me.Btn_クリア.TabIndex = 151
        Me.Btn_クリア.Text = "クリア"
        Me.Btn_クリア.UseVisualStyleBackColor = True
        '
        'Lbl_1016進数_1
        '
        Me.Lbl_1016進数_1.AutoSize = True
        Me.Lbl_1016進数_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_1016進数_1.Location = New System.Drawing.Point(21, 157)
        Me.Lbl_1016進数_1.Name = "Lbl_1016進数_1"
        Me.Lbl_1016進数_1.Size = New System.Drawing.Size(29, 12)
        Me.Lbl_1016進数_1.TabIndex = 145
        Me.Lbl_1016進数_1.Text = "16進"
        '
        'Lbl_2進数
        '
        Me.Lbl_2進数.AutoSize = True
        Me.Lbl_2進数.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_2進数.Location = New System.Drawing.Point(27, 193)
        Me.Lbl_2進数.Name = "Lbl_2進数"
        Me.Lbl_2進数.Size = New System.Drawing.Size(23, 12)
        Me.Lbl_2進数.TabIndex = 143
        Me.Lbl_2進数.Text = "2進"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(83, 246)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(17, 12)
        Me.Label9.TabIndex = 132
        Me.Label9.Text = "Cy"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(72, 246)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(11, 12)
        Me.Label8.TabIndex = 134
        Me.Label8.Text = "N"
        '
        'Lbl_PV
        '
        Me.Lbl_PV.AutoSize = True
        Me.Lbl_PV.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_PV.Location = New System.Drawing.Point(60, 246)
        Me.Lbl_PV.Name = "Lbl_PV"
        Me.Lbl_PV.Size = New System.Drawing.Size(11, 12)
        Me.Lbl_PV.TabIndex = 128
        Me.Lbl_PV.Text = "P"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(50, 246)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(11, 12)
        Me.Label6.TabIndex = 130
        Me.Label6.Text = "-"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(39, 246)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(11, 12)
        Me.Label5.TabIndex = 140
        Me.Label5.Text = "H"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(28, 246)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(11, 12)
        Me.Label3.TabIndex = 141
        Me.Label3.Text = "-"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(17, 246)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(11, 12)
        Me.Label2.TabIndex = 136
        Me.Label2.Text = "Z"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 246)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(11, 12)
        Me.Label1.TabIndex = 138
        Me.Label1.Text = "S"
        '
        'Txt_0BIT_C
        '
        Me.Txt_0BIT_C.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_0BIT_C.Location = New System.Drawing.Point(82, 261)
        Me.Txt_0BIT_C.Name = "Txt_0BIT_C"
        Me.Txt_0BIT_C.ReadOnly = True
        Me.Txt_0BIT_C.Size = New System.Drawing.Size(12, 18)
        Me.Txt_0BIT_C.TabIndex = 150
        Me.Txt_0BIT_C.Text = "-"
        Me.Txt_0BIT_C.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_1BIT_N
        '
        Me.Txt_1BIT_N.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_1BIT_N.Location = New System.Drawing.Point(71, 261)
        Me.Txt_1BIT_N.Name = "Txt_1BIT_N"
        Me.Txt_1BIT_N.ReadOnly = True
        Me.Txt_1BIT_N.Size = New System.Drawing.Size(12, 18)
        Me.Txt_1BIT_N.TabIndex = 149
        Me.Txt_1BIT_N.Text = "-"
        Me.Txt_1BIT_N.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_2BIT_P
        '
        Me.Txt_2BIT_P.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_2BIT_P.Location = New System.Drawing.Point(60, 261)
        Me.Txt_2BIT_P.Name = "Txt_2BIT_P"
        Me.Txt_2BIT_P.ReadOnly = True
        Me.Txt_2BIT_P.Size = New System.Drawing.Size(12, 18)
        Me.Txt_2BIT_P.TabIndex = 148
        Me.Txt_2BIT_P.Text = "-"
        Me.Txt_2BIT_P.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_3BIT
        '
        Me._3BIT.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._3BIT.Location = New System.Drawing.Point(49, 261)
        Me._3BIT.Name = "_3BIT"
        Me._3BIT.ReadOnly = True
        Me._3BIT.Size = New System.Drawing.Size(12, 18)
        Me._3BIT.TabIndex = 146
        Me._3BIT.Text = "-"
        Me._3BIT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_4BIT_H
        '
        Me.Txt_4BIT_H.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_4BIT_H.Location = New System.Drawing.Point(38, 261)
        Me.Txt_4BIT_H.Name = "Txt_4BIT_H"
        Me.Txt_4BIT_H.ReadOnly = True
        Me.Txt_4BIT_H.Size = New System.Drawing.Size(12, 18)
        Me.Txt_4BIT_H.TabIndex = 144
        Me.Txt_4BIT_H.Text = "-"
        Me.Txt_4BIT_H.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_5BIT
        '
        Me.Txt_5BIT.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_5BIT.Location = New System.Drawing.Point(27, 261)
        Me.Txt_5BIT.Name = "Txt_5BIT"
        Me.Txt_5BIT.ReadOnly = True
        Me.Txt_5BIT.Size = New System.Drawing.Size(12, 18)
        Me.Txt_5BIT.TabIndex = 142
        Me.Txt_5BIT.Text = "-"
        Me.Txt_5BIT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_6BIT_Z
        '
        Me.Txt_6BIT_Z.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_6BIT_Z.Location = New System.Drawing.Point(16, 261)
        Me.Txt_6BIT_Z.Name = "Txt_6BIT_Z"
        Me.Txt_6BIT_Z.ReadOnly = True
        Me.Txt_6BIT_Z.Size = New System.Drawing.Size(12, 18)
        Me.Txt_6BIT_Z.TabIndex = 139
        Me.Txt_6BIT_Z.Text = "-"
        Me.Txt_6BIT_Z.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_7BIT_S
        '
        Me.Txt_7BIT_S.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_7BIT_S.Location = New System.Drawing.Point(5, 261)
        Me.Txt_7BIT_S.Name = "Txt_7BIT_S"
        Me.Txt_7BIT_S.ReadOnly = True
        Me.Txt_7BIT_S.Size = New System.Drawing.Size(12, 18)
        Me.Txt_7BIT_S.TabIndex = 137
        Me.Txt_7BIT_S.Text = "-"
        Me.Txt_7BIT_S.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Btn_計算
        '
        Me.Btn_計算.Location = New System.Drawing.Point(144, 258)
        Me.Btn_計算.Name = "Btn_計算"
        Me.Btn_計算.Size = New System.Drawing.Size(150, 23)
        Me.Btn_計算.TabIndex = 152
        Me.Btn_計算.Text = "計算"
        Me.Btn_計算.UseVisualStyleBackColor = True
        '
        'Lbl_イコール
        '
        Me.Lbl_イコール.AutoSize = True
        Me.Lbl_イコール.Location = New System.Drawing.Point(202, 157)
        Me.Lbl_イコール.Name = "Lbl_イコール"
        Me.Lbl_イコール.Size = New System.Drawing.Size(11, 12)
        Me.Lbl_イコール.TabIndex = 125
        Me.Lbl_イコール.Text = "="
        '
        'Txt_結果
        '
        Me.Txt_結果.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_結果.Location = New System.Drawing.Point(222, 154)
        Me.Txt_結果.Name = "Txt_結果"
        Me.Txt_結果.ReadOnly = True
        Me.Txt_結果.Size = New System.Drawing.Size(55, 19)
        Me.Txt_結果.TabIndex = 123
        '
        'Txt_入力2
        '
        Me.Txt_入力2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txt_入力2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_入力2.Location = New System.Drawing.Point(139, 154)
        Me.Txt_入力2.MaxLength = 2
        Me.Txt_入力2.Name = "Txt_入力2"
        Me.Txt_入力2.Size = New System.Drawing.Size(55, 19)
        Me.Txt_入力2.TabIndex = 122
        '
        'Lbl_演算名
        '
        Me.Lbl_演算名.AutoSize = True
        Me.Lbl_演算名.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_演算名.Location = New System.Drawing.Point(115, 157)
        Me.Lbl_演算名.Name = "Lbl_演算名"
        Me.Lbl_演算名.Size = New System.Drawing.Size(23, 12)
        Me.Lbl_演算名.TabIndex = 124
        Me.Lbl_演算名.Text = "AND"
        '
        'Txt_入力1
        '
        Me.Txt_入力1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txt_入力1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_入力1.Location = New System.Drawing.Point(56, 154)
        Me.Txt_入力1.MaxLength = 2
        Me.Txt_入力1.Name = "Txt_入力1"
        Me.Txt_入力1.Size = New System.Drawing.Size(55, 19)
        Me.Txt_入力1.TabIndex = 121
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RB_mainasu)
        Me.GroupBox1.Controls.Add(Me.RB_purasu)
        Me.GroupBox1.Controls.Add(Me.RB_SWAP)
        Me.GroupBox1.Controls.Add(Me.RB_CP)
        Me.GroupBox1.Controls.Add(Me.RB_RRCA)
        Me.GroupBox1.Controls.Add(Me.RB_RLCA)
        Me.GroupBox1.Controls.Add(Me.RB_SUB)
        Me.GroupBox1.Controls.Add(Me.RB_ADD)
        Me.GroupBox1.Controls.Add(Me.RB_RRD)
        Me.GroupBox1.Controls.Add(Me.RB_RLD)
        Me.GroupBox1.Controls.Add(Me.RB_SRA)
        Me.GroupBox1.Controls.Add(Me.RB_RR)
        Me.GroupBox1.Controls.Add(Me.RB_RL)
        Me.GroupBox1.Controls.Add(Me.GpBox_キャリー)
        Me.GroupBox1.Controls.Add(Me.RB_SBC)
        Me.GroupBox1.Controls.Add(Me.RB_ADC)
        Me.GroupBox1.Controls.Add(Me.RB_RRC)
        Me.GroupBox1.Controls.Add(Me.RB_RLC)
        Me.GroupBox1.Controls.Add(Me.RB_SRL)
        Me.GroupBox1.Controls.Add(Me.RB_SLA)
        Me.GroupBox1.Controls.Add(Me.RB_XOR)
        Me.GroupBox1.Controls.Add(Me.RB_OR)
        Me.GroupBox1.Controls.Add(Me.RB_AND)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(289, 108)
        Me.GroupBox1.TabIndex = 118
        Me.GroupBox1.TabStop = False
        '
        'RB_mainasu
        '
        Me.RB_mainasu.AutoSize = True
        Me.RB_mainasu.Location = New System.Drawing.Point(237, 10)
        Me.RB_mainasu.Name = "RB_mainasu"
        Me.RB_mainasu.Size = New System.Drawing.Size(29, 16)
        Me.RB_mainasu.TabIndex = 23
        Me.RB_mainasu.TabStop = True
        Me.RB_mainasu.Text = "-"
        Me.RB_mainasu.UseVisualStyleBackColor = True
        '
        'RB_purasu
        '
        Me.RB_purasu.AutoSize = True
        Me.RB_purasu.Location = New System.Drawing.Point(196, 10)
        Me.RB_purasu.Name = "RB_purasu"
        Me.RB_purasu.Size = New System.Drawing.Size(29, 16)
        Me.RB_purasu.TabIndex = 23
        Me.RB_purasu.TabStop = True
        Me.RB_purasu.Text = "+"
        Me.RB_purasu.UseVisualStyleBackColor = True
        '
        'RB_SWAP
        '
        Me.RB_SWAP.AutoSize = True
        Me.RB_SWAP.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_SWAP.Location = New System.Drawing.Point(237, 44)
        Me.RB_SWAP.Name = "RB_SWAP"
        Me.RB_SWAP.Size = New System.Drawing.Size(47, 16)
        Me.RB_SWAP.TabIndex = 22
        Me.RB_SWAP.TabStop = True
        Me.RB_SWAP.Text = "SWAP"
        Me.RB_SWAP.UseVisualStyleBackColor = True
        '
        'RB_CP
        '
        Me.RB_CP.AutoSize = True
        Me.RB_CP.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_CP.Location = New System.Drawing.Point(196, 61)
        Me.RB_CP.Name = "RB_CP"
        Me.RB_CP.Size = New System.Drawing.Size(35, 16)
        Me.RB_CP.TabIndex = 21
        Me.RB_CP.TabStop = True
        Me.RB_CP.Text = "CP"
        Me.RB_CP.UseVisualStyleBackColor = True
        '
        'RB_RRCA
        '
        Me.RB_RRCA.AutoSize = True
        Me.RB_RRCA.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_RRCA.Location = New System.Drawing.Point(55, 27)
        Me.RB_RRCA.Name = "RB_RRCA"
        Me.RB_RRCA.Size = New System.Drawing.Size(47, 16)
        Me.RB_RRCA.TabIndex = 6
        Me.RB_RRCA.TabStop = True
        Me.RB_RRCA.Text = "RRCA"
        Me.RB_RRCA.UseVisualStyleBackColor = True
        '
        'RB_RLCA
        '
        Me.RB_RLCA.AutoSize = True
        Me.RB_RLCA.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_RLCA.Location = New System.Drawing.Point(8, 27)
        Me.RB_RLCA.Name = "RB_RLCA"
        Me.RB_RLCA.Size = New System.Drawing.Size(47, 16)
        Me.RB_RLCA.TabIndex = 5
        Me.RB_RLCA.TabStop = True
        Me.RB_RLCA.Text = "RLCA"
        Me.RB_RLCA.UseVisualStyleBackColor = True
        '
        'RB_SUB
        '
        Me.RB_SUB.AutoSize = True
        Me.RB_SUB.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_SUB.Location = New System.Drawing.Point(149, 61)
        Me.RB_SUB.Name = "RB_SUB"
        Me.RB_SUB.Size = New System.Drawing.Size(41, 16)
        Me.RB_SUB.TabIndex = 19
        Me.RB_SUB.TabStop = True
        Me.RB_SUB.Text = "SUB"
        Me.RB_SUB.UseVisualStyleBackColor = True
        '
        'RB_ADD
        '
        Me.RB_ADD.AutoSize = True
        Me.RB_ADD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_ADD.Location = New System.Drawing.Point(102, 61)
        Me.RB_ADD.Name = "RB_ADD"
        Me.RB_ADD.Size = New System.Drawing.Size(41, 16)
        Me.RB_ADD.TabIndex = 18
        Me.RB_ADD.TabStop = True
        Me.RB_ADD.Text = "ADD"
        Me.RB_ADD.UseVisualStyleBackColor = True
        '
        'RB_RRD
        '
        Me.RB_RRD.AutoSize = True
        Me.RB_RRD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_RRD.Location = New System.Drawing.Point(196, 44)
        Me.RB_RRD.Name = "RB_RRD"
        Me.RB_RRD.Size = New System.Drawing.Size(41, 16)
        Me.RB_RRD.TabIndex = 15
        Me.RB_RRD.TabStop = True
        Me.RB_RRD.Text = "RRD"
        Me.RB_RRD.UseVisualStyleBackColor = True
        '
        'RB_RLD
        '
        Me.RB_RLD.AutoSize = True
        Me.RB_RLD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_RLD.Location = New System.Drawing.Point(149, 44)
        Me.RB_RLD.Name = "RB_RLD"
        Me.RB_RLD.Size = New System.Drawing.Size(41, 16)
        Me.RB_RLD.TabIndex = 14
        Me.RB_RLD.TabStop = True
        Me.RB_RLD.Text = "RLD"
        Me.RB_RLD.UseVisualStyleBackColor = True
        '
        'RB_SRA
        '
        Me.RB_SRA.AutoSize = True
        Me.RB_SRA.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_SRA.Location = New System.Drawing.Point(102, 44)
        Me.RB_SRA.Name = "RB_SRA"
        Me.RB_SRA.Size = New System.Drawing.Size(41, 16)
        Me.RB_SRA.TabIndex = 13
        Me.RB_SRA.TabStop = True
        Me.RB_SRA.Text = "SRA"
        Me.RB_SRA.UseVisualStyleBackColor = True
        '
        'RB_RR
        '
        Me.RB_RR.AutoSize = True
        Me.RB_RR.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_RR.Location = New System.Drawing.Point(237, 27)
        Me.RB_RR.Name = "RB_RR"
        Me.RB_RR.Size = New System.Drawing.Size(35, 16)
        Me.RB_RR.TabIndex = 10
        Me.RB_RR.TabStop = True
        Me.RB_RR.Text = "RR"
        Me.RB_RR.UseVisualStyleBackColor = True
        '
        'RB_RL
        '
        Me.RB_RL.AutoSize = True
        Me.RB_RL.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_RL.Location = New System.Drawing.Point(196, 27)
        Me.RB_RL.Name = "RB_RL"
        Me.RB_RL.Size = New System.Drawing.Size(35, 16)
        Me.RB_RL.TabIndex = 9
        Me.RB_RL.TabStop = True
        Me.RB_RL.Text = "RL"
        Me.RB_RL.UseVisualStyleBackColor = True
        '
        'GpBox_キャリー
        '
        Me.GpBox_キャリー.Controls.Add(Me.RB_キャリーなし)
        Me.GpBox_キャリー.Controls.Add(Me.RB_キャリーあり)
        Me.GpBox_キャリー.Location = New System.Drawing.Point(3, 77)
        Me.GpBox_キャリー.Name = "GpBox_キャリー"
        Me.GpBox_キャリー.Size = New System.Drawing.Size(283, 28)
        Me.GpBox_キャリー.TabIndex = 20
        Me.GpBox_キャリー.TabStop = False
        '
        'RB_キャリーなし
        '
        Me.RB_キャリーなし.AutoSize = True
        Me.RB_キャリーなし.Checked = True
        Me.RB_キャリーなし.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_キャリーなし.Location = New System.Drawing.Point(5, 9)
        Me.RB_キャリーなし.Name = "RB_キャリーなし"
        Me.RB_キャリーなし.Size = New System.Drawing.Size(104, 15)
        Me.RB_キャリーなし.TabIndex = 21
        Me.RB_キャリーなし.TabStop = True
        Me.RB_キャリーなし.Text = "キャリーなし (Cy=0)"
        Me.RB_キャリーなし.UseVisualStyleBackColor = True
        '
        'RB_キャリーあり
        '
        Me.RB_キャリーあり.AutoSize = True
        Me.RB_キャリーあり.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_キャリーあり.Location = New System.Drawing.Point(115, 9)
        Me.RB_キャリーあり.Name = "RB_キャリーあり"
        Me.RB_キャリーあり.Size = New System.Drawing.Size(103, 15)
        Me.RB_キャリーあり.TabIndex = 22
        Me.RB_キャリーあり.Text = "キャリーあり (Cy=1)"
        Me.RB_キャリーあり.UseVisualStyleBackColor = True
        '
        'RB_SBC
        '
        Me.RB_SBC.AutoSize = True
        Me.RB_SBC.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_SBC.Location = New System.Drawing.Point(55, 61)
        Me.RB_SBC.Name = "RB_SBC"
        Me.RB_SBC.Size = New System.Drawing.Size(41, 16)
        Me.RB_SBC.TabIndex = 17
        Me.RB_SBC.TabStop = True
        Me.RB_SBC.Text = "SBC"
        Me.RB_SBC.UseVisualStyleBackColor = True
        '
        'RB_ADC
        '
        Me.RB_ADC.AutoSize = True
        Me.RB_ADC.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_ADC.Location = New System.Drawing.Point(8, 61)
        Me.RB_ADC.Name = "RB_ADC"
        Me.RB_ADC.Size = New System.Drawing.Size(41, 16)
        Me.RB_ADC.TabIndex = 16
        Me.RB_ADC.TabStop = True
        Me.RB_ADC.Text = "ADC"
        Me.RB_ADC.UseVisualStyleBackColor = True
        '
        'RB_RRC
        '
        Me.RB_RRC.AutoSize = True
        Me.RB_RRC.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_RRC.Location = New System.Drawing.Point(149, 27)
        Me.RB_RRC.Name = "RB_RRC"
        Me.RB_RRC.Size = New System.Drawing.Size(41, 16)
        Me.RB_RRC.TabIndex = 8
        Me.RB_RRC.Text = "RRC"
        Me.RB_RRC.UseVisualStyleBackColor = True
        '
        'RB_RLC
        '
        Me.RB_RLC.AutoSize = True
        Me.RB_RLC.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_RLC.Location = New System.Drawing.Point(102, 27)
        Me.RB_RLC.Name = "RB_RLC"
        Me.RB_RLC.Size = New System.Drawing.Size(41, 16)
        Me.RB_RLC.TabIndex = 7
        Me.RB_RLC.Text = "RLC"
        Me.RB_RLC.UseVisualStyleBackColor = True
        '
        'RB_SRL
        '
        Me.RB_SRL.AutoSize = True
        Me.RB_SRL.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_SRL.Location = New System.Drawing.Point(55, 44)
        Me.RB_SRL.Name = "RB_SRL"
        Me.RB_SRL.Size = New System.Drawing.Size(41, 16)
        Me.RB_SRL.TabIndex = 12
        Me.RB_SRL.Text = "SRL"
        Me.RB_SRL.UseVisualStyleBackColor = True
        '
        'RB_SLA
        '
        Me.RB_SLA.AutoSize = True
        Me.RB_SLA.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_SLA.Location = New System.Drawing.Point(8, 44)
        Me.RB_SLA.Name = "RB_SLA"
        Me.RB_SLA.Size = New System.Drawing.Size(41, 16)
        Me.RB_SLA.TabIndex = 11
        Me.RB_SLA.Text = "SLA"
        Me.RB_SLA.UseVisualStyleBackColor = True
        '
        'RB_XOR
        '
        Me.RB_XOR.AutoSize = True
        Me.RB_XOR.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_XOR.Location = New System.Drawing.Point(102, 10)
        Me.RB_XOR.Name = "RB_XOR"
        Me.RB_XOR.Size = New System.Drawing.Size(41, 16)
        Me.RB_XOR.TabIndex = 4
        Me.RB_XOR.Text = "XOR"
        Me.RB_XOR.UseVisualStyleBackColor = True
        '
        'RB_OR
        '
        Me.RB_OR.AutoSize = True
        Me.RB_OR.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_OR.Location = New System.Drawing.Point(56, 10)
        Me.RB_OR.Name = "RB_OR"
        Me.RB_OR.Size = New System.Drawing.Size(35, 16)
        Me.RB_OR.TabIndex = 3
        Me.RB_OR.Text = "OR"
        Me.RB_OR.UseVisualStyleBackColor = True
        '
        'RB_AND
        '
        Me.RB_AND.AutoSize = True
        Me.RB_AND.Checked = True
        Me.RB_AND.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_AND.Location = New System.Drawing.Point(8, 10)
        Me.RB_AND.Name = "RB_AND"
        Me.RB_AND.Size = New System.Drawing.Size(41, 16)
        Me.RB_AND.TabIndex = 2
        Me.RB_AND.TabStop = True
        Me.RB_AND.Text = "AND"
        Me.RB_AND.UseVisualStyleBackColor = True
        '
        '論理演算
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(300, 290)
        Me.Controls.Add(Me.Lbl_下2)
        Me.Controls.Add(Me.Lbl_下1)
        Me.Controls.Add(Me.GpBox_入力_バイト)
        Me.Controls.Add(Me.Lbl_M)
        Me.Controls.Add(Me.Lbl_A)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Txt_表示3_1016進)
        Me.Controls.Add(Me.Txt_表示3_2進)
        Me.Controls.Add(Me.Txt_表示2_1016進)
        Me.Controls.Add(Me.Txt_表示2_2進)
        Me.Controls.Add(Me.Txt_表示1_1016進)
        Me.Controls.Add(Me.Txt_表示1_2進)
        Me.Controls.Add(Me.Lbl_1016進数_2)
        Me.Controls.Add(Me.Btn_クリア)
        Me.Controls.Add(Me.Lbl_1016進数_1)
        Me.Controls.Add(Me.Lbl_2進数)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Lbl_PV)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Txt_0BIT_C)
        Me.Controls.Add(Me.Txt_1BIT_N)
        Me.Controls.Add(Me.Txt_2BIT_P)
        Me.Controls.Add(Me._3BIT)
        Me.Controls.Add(Me.Txt_4BIT_H)
        Me.Controls.Add(Me.Txt_5BIT)
        Me.Controls.Add(Me.Txt_6BIT_Z)
        Me.Controls.Add(Me.Txt_7BIT_S)
        Me.Controls.Add(Me.Btn_計算)
        Me.Controls.Add(Me.Lbl_イコール)
        Me.Controls.Add(Me.Txt_結果)
        Me.Controls.Add(Me.Txt_入力2)
        Me.Controls.Add(Me.Lbl_演算名)
        Me.Controls.Add(Me.Txt_入力1)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "論理演算"
        Me.Text = "論理演算 Z80"
        Me.GpBox_入力_バイト.ResumeLayout(False)
        Me.GpBox_入力_バイト.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GpBox_キャリー.ResumeLayout(False)
        Me.GpBox_キャリー.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Lbl_下2 As System.Windows.Forms.Label
    Friend WithEvents Lbl_下1 As System.Windows.Forms.Label
    Friend WithEvents GpBox_入力_バイト As System.Windows.Forms.GroupBox
    Friend WithEvents RB_入力_2バイト As System.Windows.Forms.RadioButton
    Friend WithEvents RB_入力_1バイト As System.Windows.Forms.RadioButton
    Friend WithEvents Lbl_M As System.Windows.Forms.Label
    Friend WithEvents Lbl_A As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RB_入力_10進数 As System.Windows.Forms.RadioButton
    Friend WithEvents RB_入力_16進数 As System.Windows.Forms.RadioButton
    Friend WithEvents Txt_表示3_1016進 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_表示3_2進 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_表示2_1016進 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_表示2_2進 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_表示1_1016進 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_表示1_2進 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_1016進数_2 As System.Windows.Forms.Label
    Friend WithEvents Btn_クリア As System.Windows.Forms.Button
    Friend WithEvents Lbl_1016進数_1 As System.Windows.Forms.Label
    Friend WithEvents Lbl_2進数 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Lbl_PV As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Txt_0BIT_C As System.Windows.Forms.TextBox
    Friend WithEvents Txt_1BIT_N As System.Windows.Forms.TextBox
    Friend WithEvents Txt_2BIT_P As System.Windows.Forms.TextBox
    Friend WithEvents _3BIT As System.Windows.Forms.TextBox
    Friend WithEvents Txt_4BIT_H As System.Windows.Forms.TextBox
    Friend WithEvents Txt_5BIT As System.Windows.Forms.TextBox
    Friend WithEvents Txt_6BIT_Z As System.Windows.Forms.TextBox
    Friend WithEvents Txt_7BIT_S As System.Windows.Forms.TextBox
    Friend WithEvents Btn_計算 As System.Windows.Forms.Button
    Friend WithEvents Lbl_イコール As System.Windows.Forms.Label
    Friend WithEvents Txt_結果 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_入力2 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_演算名 As System.Windows.Forms.Label
    Friend WithEvents Txt_入力1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RB_mainasu As System.Windows.Forms.RadioButton
    Friend WithEvents RB_purasu As System.Windows.Forms.RadioButton
    Friend WithEvents RB_SWAP As System.Windows.Forms.RadioButton
    Friend WithEvents RB_CP As System.Windows.Forms.RadioButton
    Friend WithEvents RB_RRCA As System.Windows.Forms.RadioButton
    Friend WithEvents RB_RLCA As System.Windows.Forms.RadioButton
    Friend WithEvents RB_SUB As System.Windows.Forms.RadioButton
    Friend WithEvents RB_ADD As System.Windows.Forms.RadioButton
    Friend WithEvents RB_RRD As System.Windows.Forms.RadioButton
    Friend WithEvents RB_RLD As System.Windows.Forms.RadioButton
    Friend WithEvents RB_SRA As System.Windows.Forms.RadioButton
    Friend WithEvents RB_RR As System.Windows.Forms.RadioButton
    Friend WithEvents RB_RL As System.Windows.Forms.RadioButton
    Friend WithEvents GpBox_キャリー As System.Windows.Forms.GroupBox
    Friend WithEvents RB_キャリーなし As System.Windows.Forms.RadioButton
    Friend WithEvents RB_キャリーあり As System.Windows.Forms.RadioButton
    Friend WithEvents RB_SBC As System.Windows.Forms.RadioButton
    Friend WithEvents RB_ADC As System.Windows.Forms.RadioButton
    Friend WithEvents RB_RRC As System.Windows.Forms.RadioButton
    Friend WithEvents RB_RLC As System.Windows.Forms.RadioButton
    Friend WithEvents RB_SRL As System.Windows.Forms.RadioButton
    Friend WithEvents RB_SLA As System.Windows.Forms.RadioButton
    Friend WithEvents RB_XOR As System.Windows.Forms.RadioButton
    Friend WithEvents RB_OR As System.Windows.Forms.RadioButton
    Friend WithEvents RB_AND As System.Windows.Forms.RadioButton
End Class
