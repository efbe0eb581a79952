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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(論理演算))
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
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Txt_C = New System.Windows.Forms.TextBox()
        Me.Txt_Z = New System.Windows.Forms.TextBox()
        Me.Txt_I = New System.Windows.Forms.TextBox()
        Me.Txt_D = New System.Windows.Forms.TextBox()
        Me.Txt_B = New System.Windows.Forms.TextBox()
        Me.Txt_T = New System.Windows.Forms.TextBox()
        Me.Txt_V = New System.Windows.Forms.TextBox()
        Me.Txt_N = New System.Windows.Forms.TextBox()
        Me.Btn_計算 = New System.Windows.Forms.Button()
        Me.Lbl_イコール = New System.Windows.Forms.Label()
        Me.Txt_結果 = New System.Windows.Forms.TextBox()
        Me.Txt_入力2 = New System.Windows.Forms.TextBox()
        Me.Lbl_演算名 = New System.Windows.Forms.Label()
        Me.Txt_入力1 = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RB_ADC = New System.Windows.Forms.RadioButton()
        Me.RB_SBC = New System.Windows.Forms.RadioButton()
        Me.RB_CMP = New System.Windows.Forms.RadioButton()
        Me.RB_BIT = New System.Windows.Forms.RadioButton()
        Me.GpBox_キャリー = New System.Windows.Forms.GroupBox()
        Me.RB_キャリーなし = New System.Windows.Forms.RadioButton()
        Me.RB_キャリーあり = New System.Windows.Forms.RadioButton()
        Me.RB_ROR = New System.Windows.Forms.RadioButton()
        Me.RB_ROL = New System.Windows.Forms.RadioButton()
        Me.RB_LSR = New System.Windows.Forms.RadioButton()
        Me.RB_ASL = New System.Windows.Forms.RadioButton()
        Me.RB_EOR = New System.Windows.Forms.RadioButton()
        Me.RB_ORA = New System.Windows.Forms.RadioButton()
        Me.RB_AND = New System.Windows.Forms.RadioButton()
        Me.RB_減算 = New System.Windows.Forms.RadioButton()
        Me.GBox_BIT = New System.Windows.Forms.GroupBox()
        Me.RB_16bit = New System.Windows.Forms.RadioButton()
        Me.RB_8bit = New System.Windows.Forms.RadioButton()
        Me.RB_加算 = New System.Windows.Forms.RadioButton()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GpBox_キャリー.SuspendLayout()
        Me.GBox_BIT.SuspendLayout()
        Me.SuspendLayout()
        '
        'Lbl_M
        '
        Me.Lbl_M.AutoSize = True
        Me.Lbl_M.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_M.Location = New System.Drawing.Point(134, 115)
        Me.Lbl_M.Name = "Lbl_M"
        Me.Lbl_M.Size = New System.Drawing.Size(27, 11)
        Me.Lbl_M.TabIndex = 76
        Me.Lbl_M.Text = "メモリ"
        '
        'Lbl_A
        '
        Me.Lbl_A.AutoSize = True
        Me.Lbl_A.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_A.Location = New System.Drawing.Point(45, 115)
        Me.Lbl_A.Name = "Lbl_A"
        Me.Lbl_A.Size = New System.Drawing.Size(45, 11)
        Me.Lbl_A.TabIndex = 74
        Me.Lbl_A.Text = "Aレジスタ"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RB_入力_10進数)
        Me.GroupBox2.Controls.Add(Me.RB_入力_16進数)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 84)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(126, 28)
        Me.GroupBox2.TabIndex = 63
        Me.GroupBox2.TabStop = False
        '
        'RB_入力_10進数
        '
        Me.RB_入力_10進数.AutoSize = True
        Me.RB_入力_10進数.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_入力_10進数.Location = New System.Drawing.Point(61, 9)
        Me.RB_入力_10進数.Name = "RB_入力_10進数"
        Me.RB_入力_10進数.Size = New System.Drawing.Size(47, 16)
        Me.RB_入力_10進数.TabIndex = 25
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
        Me.RB_入力_16進数.TabIndex = 24
        Me.RB_入力_16進数.TabStop = True
        Me.RB_入力_16進数.Text = "16進"
        Me.RB_入力_16進数.UseVisualStyleBackColor = True
        '
        'Txt_表示3_1016進
        '
        Me.Txt_表示3_1016進.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_表示3_1016進.Location = New System.Drawing.Point(206, 171)
        Me.Txt_表示3_1016進.Name = "Txt_表示3_1016進"
        Me.Txt_表示3_1016進.ReadOnly = True
        Me.Txt_表示3_1016進.Size = New System.Drawing.Size(55, 19)
        Me.Txt_表示3_1016進.TabIndex = 72
        '
        'Txt_表示3_2進
        '
        Me.Txt_表示3_2進.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_表示3_2進.Location = New System.Drawing.Point(206, 153)
        Me.Txt_表示3_2進.Name = "Txt_表示3_2進"
        Me.Txt_表示3_2進.ReadOnly = True
        Me.Txt_表示3_2進.Size = New System.Drawing.Size(55, 19)
        Me.Txt_表示3_2進.TabIndex = 69
        '
        'Txt_表示2_1016進
        '
        Me.Txt_表示2_1016進.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_表示2_1016進.Location = New System.Drawing.Point(123, 171)
        Me.Txt_表示2_1016進.Name = "Txt_表示2_1016進"
        Me.Txt_表示2_1016進.ReadOnly = True
        Me.Txt_表示2_1016進.Size = New System.Drawing.Size(55, 19)
        Me.Txt_表示2_1016進.TabIndex = 71
        '
        'Txt_表示2_2進
        '
        Me.Txt_表示2_2進.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_表示2_2進.Location = New System.Drawing.Point(123, 153)
        Me.Txt_表示2_2進.Name = "Txt_表示2_2進"
        Me.Txt_表示2_2進.ReadOnly = True
        Me.Txt_表示2_2進.Size = New System.Drawing.Size(55, 19)
        Me.Txt_表示2_2進.TabIndex = 68
        '
        'Txt_表示1_1016進
        '
        Me.Txt_表示1_1016進.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_表示1_1016進.Location = New System.Drawing.Point(40, 171)
        Me.Txt_表示1_1016進.Name = "Txt_表示1_1016進"
        Me.Txt_表示1_1016進.ReadOnly = True
        Me.Txt_表示1_1016進.Size = New System.Drawing.Size(55, 19)
        Me.Txt_表示1_1016進.TabIndex = 70
        '
        'Txt_表示1_2進
        '
        Me.Txt_表示1_2進.AcceptsReturn = True
        Me.Txt_表示1_2進.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_表示1_2進.Location = New System.Drawing.Point(40, 153)
        Me.Txt_表示1_2進.Name = "Txt_表示1_2進"
        Me.Txt_表示1_2進.ReadOnly = True
        Me.Txt_表示1_2進.Size = New System.Drawing.Size(55, 19)
        Me.Txt_表示1_2進.TabIndex = 67
        '
        'Lbl_1016進数_2
        '
        Me.Lbl_1016進数_2.AutoSize = True
        Me.Lbl_1016進数_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_1016進数_2.Location = New System.Drawing.Point(5, 174)
        Me.Lbl_1016進数_2.Name = "Lbl_1016進数_2"
        Me.Lbl_1016進数_2.Size = New System.Drawing.Size(29, 12)
        Me.Lbl_1016進数_2.TabIndex = 62
        Me.Lbl_1016進数_2.Text = "10進"
        '
        'Btn_クリア
        '
        Me.Btn_クリア.Location = New System.Drawing.Point(104, 209)
        Me.Btn_クリア.Name = "Btn_クリア"
        Me.Btn_クリア.Size = New System.Drawing.Size(38, 23)
        Me.Btn_クリア.TabIndex = 83
        Me.Btn_クリア.Text = "クリア"
        Me.Btn_クリア.UseVisualStyleBackColor = True
        '
        'Lbl_1016進数_1
        '
        Me.Lbl_1016進数_1.AutoSize = True
        Me.Lbl_1016進数_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_1016進数_1.Location = New System.Drawing.Point(5, 131)
        Me.Lbl_1016進数_1.Name = "Lbl_1016進数_1"
        Me.Lbl_1016進数_1.Size = New System.Drawing.Size(29, 12)
        Me.Lbl_1016進数_1.TabIndex = 61
        Me.Lbl_1016進数_1.Text = "16進"
        '
        'Lbl_2進数
        '
        Me.Lbl_2進数.AutoSize = True
        Me.Lbl_2進数.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_2進数.Location = New System.Drawing.Point(11, 156)
        Me.Lbl_2進数.Name = "Lbl_2進数"
        Me.Lbl_2進数.Size = New System.Drawing.Size(23, 12)
        Me.Lbl_2進数.TabIndex = 60
        Me.Lbl_2進数.Text = "2進"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(87, 197)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(11, 12)
        Me.Label9.TabIndex = 54
        Me.Label9.Text = "C"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(76, 197)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(11, 12)
        Me.Label8.TabIndex = 55
        Me.Label8.Text = "Z"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(64, 197)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(11, 12)
        Me.Label7.TabIndex = 52
        Me.Label7.Text = "I"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(54, 197)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(11, 12)
        Me.Label6.TabIndex = 53
        Me.Label6.Text = "D"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(43, 197)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(11, 12)
        Me.Label5.TabIndex = 58
        Me.Label5.Text = "B"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(32, 197)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(11, 12)
        Me.Label3.TabIndex = 59
        Me.Label3.Text = "T"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(21, 197)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(11, 12)
        Me.Label2.TabIndex = 56
        Me.Label2.Text = "V"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 197)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(11, 12)
        Me.Label1.TabIndex = 57
        Me.Label1.Text = "N"
        '
        'Txt_C
        '
        Me.Txt_C.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_C.Location = New System.Drawing.Point(86, 212)
        Me.Txt_C.Name = "Txt_C"
        Me.Txt_C.ReadOnly = True
        Me.Txt_C.Size = New System.Drawing.Size(12, 18)
        Me.Txt_C.TabIndex = 82
        Me.Txt_C.Text = "-"
        Me.Txt_C.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_Z
        '
        Me.Txt_Z.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_Z.Location = New System.Drawing.Point(75, 212)
        Me.Txt_Z.Name = "Txt_Z"
        Me.Txt_Z.ReadOnly = True
        Me.Txt_Z.Size = New System.Drawing.Size(12, 18)
        Me.Txt_Z.TabIndex = 81
        Me.Txt_Z.Text = "-"
        Me.Txt_Z.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_I
        '
        Me.Txt_I.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_I.Location = New System.Drawing.Point(64, 212)
        Me.Txt_I.Name = "Txt_I"
        Me.Txt_I.ReadOnly = True
        Me.Txt_I.Size = New System.Drawing.Size(12, 18)
        Me.Txt_I.TabIndex = 80
        Me.Txt_I.Text = "-"
        Me.Txt_I.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_D
        '
        Me.Txt_D.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_D.Location = New System.Drawing.Point(53, 212)
        Me.Txt_D.Name = "Txt_D"
        Me.Txt_D.ReadOnly = True
        Me.Txt_D.Size = New System.Drawing.Size(12, 18)
        Me.Txt_D.TabIndex = 79
        Me.Txt_D.Text = "-"
        Me.Txt_D.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_B
        '
        Me.Txt_B.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_B.Location = New System.Drawing.Point(42, 212)
        Me.Txt_B.Name = "Txt_B"
        Me.Txt_B.ReadOnly = True
        Me.Txt_B.Size = New System.Drawing.Size(12, 18)
        Me.Txt_B.TabIndex = 78
        Me.Txt_B.Text = "-"
        Me.Txt_B.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_T
        '
        Me.Txt_T.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_T.Location = New System.Drawing.Point(31, 212)
        Me.Txt_T.Name = "Txt_T"
        Me.Txt_T.ReadOnly = True
        Me.Txt_T.Size = New System.Drawing.Size(12, 18)
        Me.Txt_T.TabIndex = 77
        Me.Txt_T.Text = "-"
        Me.Txt_T.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_V
        '
        Me.Txt_V.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_V.Location = New System.Drawing.Point(20, 212)
        Me.Txt_V.Name = "Txt_V"
        Me.Txt_V.ReadOnly = True
        Me.Txt_V.Size = New System.Drawing.Size(12, 18)
        Me.Txt_V.TabIndex = 75
        Me.Txt_V.Text = "-"
        Me.Txt_V.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_N
        '
        Me.Txt_N.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_N.Location = New System.Drawing.Point(9, 212)
        Me.Txt_N.Name = "Txt_N"
        Me.Txt_N.ReadOnly = True
        Me.Txt_N.Size = New System.Drawing.Size(12, 18)
        Me.Txt_N.TabIndex = 73
        Me.Txt_N.Text = "-"
        Me.Txt_N.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Btn_計算
        '
        Me.Btn_計算.Location = New System.Drawing.Point(148, 209)
        Me.Btn_計算.Name = "Btn_計算"
        Me.Btn_計算.Size = New System.Drawing.Size(113, 23)
        Me.Btn_計算.TabIndex = 84
        Me.Btn_計算.Text = "計算"
        Me.Btn_計算.UseVisualStyleBackColor = True
        '
        'Lbl_イコール
        '
        Me.Lbl_イコール.AutoSize = True
        Me.Lbl_イコール.Location = New System.Drawing.Point(186, 131)
        Me.Lbl_イコール.Name = "Lbl_イコール"
        Me.Lbl_イコール.Size = New System.Drawing.Size(11, 12)
        Me.Lbl_イコール.TabIndex = 51
        Me.Lbl_イコール.Text = "="
        '
        'Txt_結果
        '
        Me.Txt_結果.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_結果.Location = New System.Drawing.Point(206, 128)
        Me.Txt_結果.Name = "Txt_結果"
        Me.Txt_結果.ReadOnly = True
        Me.Txt_結果.Size = New System.Drawing.Size(55, 19)
        Me.Txt_結果.TabIndex = 66
        '
        'Txt_入力2
        '
        Me.Txt_入力2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txt_入力2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_入力2.Location = New System.Drawing.Point(123, 128)
        Me.Txt_入力2.MaxLength = 2
        Me.Txt_入力2.Name = "Txt_入力2"
        Me.Txt_入力2.Size = New System.Drawing.Size(55, 19)
        Me.Txt_入力2.TabIndex = 65
        '
        'Lbl_演算名
        '
        Me.Lbl_演算名.AutoSize = True
        Me.Lbl_演算名.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_演算名.Location = New System.Drawing.Point(99, 131)
        Me.Lbl_演算名.Name = "Lbl_演算名"
        Me.Lbl_演算名.Size = New System.Drawing.Size(23, 12)
        Me.Lbl_演算名.TabIndex = 50
        Me.Lbl_演算名.Text = "AND"
        '
        'Txt_入力1
        '
        Me.Txt_入力1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txt_入力1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_入力1.Location = New System.Drawing.Point(40, 128)
        Me.Txt_入力1.MaxLength = 2
        Me.Txt_入力1.Name = "Txt_入力1"
        Me.Txt_入力1.Size = New System.Drawing.Size(55, 19)
        Me.Txt_入力1.TabIndex = 64
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RB_減算)
        Me.GroupBox1.Controls.Add(Me.RB_ADC)
        Me.GroupBox1.Controls.Add(Me.RB_SBC)
        Me.GroupBox1.Controls.Add(Me.RB_加算)
        Me.GroupBox1.Controls.Add(Me.RB_CMP)
        Me.GroupBox1.Controls.Add(Me.RB_BIT)
        Me.GroupBox1.Controls.Add(Me.GpBox_キャリー)
        Me.GroupBox1.Controls.Add(Me.RB_ROR)
        Me.GroupBox1.Controls.Add(Me.RB_ROL)
        Me.GroupBox1.Controls.Add(Me.RB_LSR)
        Me.GroupBox1.Controls.Add(Me.RB_ASL)
        Me.GroupBox1.Controls.Add(Me.RB_EOR)
        Me.GroupBox1.Controls.Add(Me.RB_ORA)
        Me.GroupBox1.Controls.Add(Me.RB_AND)
        Me.GroupBox1.Location = New System.Drawing.Point(5, -1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(259, 85)
        Me.GroupBox1.TabIndex = 49
        Me.GroupBox1.TabStop = False
        '
        'RB_ADC
        '
        Me.RB_ADC.AutoSize = True
        Me.RB_ADC.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_ADC.Location = New System.Drawing.Point(8, 41)
        Me.RB_ADC.Name = "RB_ADC"
        Me.RB_ADC.Size = New System.Drawing.Size(41, 16)
        Me.RB_ADC.TabIndex = 10
        Me.RB_ADC.TabStop = True
        Me.RB_ADC.Text = "ADC"
        Me.RB_ADC.UseVisualStyleBackColor = True
        '
        'RB_SBC
        '
        Me.RB_SBC.AutoSize = True
        Me.RB_SBC.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_SBC.Location = New System.Drawing.Point(55, 41)
        Me.RB_SBC.Name = "RB_SBC"
        Me.RB_SBC.Size = New System.Drawing.Size(41, 16)
        Me.RB_SBC.TabIndex = 11
        Me.RB_SBC.TabStop = True
        Me.RB_SBC.Text = "SBC"
        Me.RB_SBC.UseVisualStyleBackColor = True
        '
        'RB_CMP
        '
        Me.RB_CMP.AutoSize = True
        Me.RB_CMP.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_CMP.Location = New System.Drawing.Point(102, 41)
        Me.RB_CMP.Name = "RB_CMP"
        Me.RB_CMP.Size = New System.Drawing.Size(71, 16)
        Me.RB_CMP.TabIndex = 12
        Me.RB_CMP.TabStop = True
        Me.RB_CMP.Text = "CMP(CP*)"
        Me.RB_CMP.UseVisualStyleBackColor = True
        '
        'RB_BIT
        '
        Me.RB_BIT.AutoSize = True
        Me.RB_BIT.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_BIT.Location = New System.Drawing.Point(149, 9)
        Me.RB_BIT.Name = "RB_BIT"
        Me.RB_BIT.Size = New System.Drawing.Size(41, 16)
        Me.RB_BIT.TabIndex = 5
        Me.RB_BIT.TabStop = True
        Me.RB_BIT.Text = "BIT"
        Me.RB_BIT.UseVisualStyleBackColor = True
        '
        'GpBox_キャリー
        '
        Me.GpBox_キャリー.Controls.Add(Me.RB_キャリーなし)
        Me.GpBox_キャリー.Controls.Add(Me.RB_キャリーあり)
        Me.GpBox_キャリー.Location = New System.Drawing.Point(3, 54)
        Me.GpBox_キャリー.Name = "GpBox_キャリー"
        Me.GpBox_キャリー.Size = New System.Drawing.Size(253, 28)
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
        Me.RB_キャリーなし.Size = New System.Drawing.Size(99, 15)
        Me.RB_キャリーなし.TabIndex = 21
        Me.RB_キャリーなし.TabStop = True
        Me.RB_キャリーなし.Text = "キャリーなし (C=0)"
        Me.RB_キャリーなし.UseVisualStyleBackColor = True
        '
        'RB_キャリーあり
        '
        Me.RB_キャリーあり.AutoSize = True
        Me.RB_キャリーあり.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_キャリーあり.Location = New System.Drawing.Point(110, 9)
        Me.RB_キャリーあり.Name = "RB_キャリーあり"
        Me.RB_キャリーあり.Size = New System.Drawing.Size(98, 15)
        Me.RB_キャリーあり.TabIndex = 22
        Me.RB_キャリーあり.Text = "キャリーあり (C=1)"
        Me.RB_キャリーあり.UseVisualStyleBackColor = True
        '
        'RB_ROR
        '
        Me.RB_ROR.AutoSize = True
        Me.RB_ROR.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_ROR.Location = New System.Drawing.Point(149, 25)
        Me.RB_ROR.Name = "RB_ROR"
        Me.RB_ROR.Size = New System.Drawing.Size(41, 16)
        Me.RB_ROR.TabIndex = 9
        Me.RB_ROR.Text = "ROR"
        Me.RB_ROR.UseVisualStyleBackColor = True
        '
        'RB_ROL
        '
        Me.RB_ROL.AutoSize = True
        Me.RB_ROL.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_ROL.Location = New System.Drawing.Point(102, 25)
        Me.RB_ROL.Name = "RB_ROL"
        Me.RB_ROL.Size = New System.Drawing.Size(41, 16)
        Me.RB_ROL.TabIndex = 8
        Me.RB_ROL.Text = "ROL"
        Me.RB_ROL.UseVisualStyleBackColor = True
        '
        'RB_LSR
        '
        Me.RB_LSR.AutoSize = True
        Me.RB_LSR.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_LSR.Location = New System.Drawing.Point(55, 25)
        Me.RB_LSR.Name = "RB_LSR"
        Me.RB_LSR.Size = New System.Drawing.Size(41, 16)
        Me.RB_LSR.TabIndex = 7
        Me.RB_LSR.Text = "LSR"
        Me.RB_LSR.UseVisualStyleBackColor = True
        '
        'RB_ASL
        '
        Me.RB_ASL.AutoSize = True
        Me.RB_ASL.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_ASL.Location = New System.Drawing.Point(8, 25)
        Me.RB_ASL.Name = "RB_ASL"
        Me.RB_ASL.Size = New System.Drawing.Size(41, 16)
        Me.RB_ASL.TabIndex = 6
        Me.RB_ASL.Text = "ASL"
        Me.RB_ASL.UseVisualStyleBackColor = True
        '
        'RB_EOR
        '
        Me.RB_EOR.AutoSize = True
        Me.RB_EOR.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_EOR.Location = New System.Drawing.Point(102, 9)
        Me.RB_EOR.Name = "RB_EOR"
        Me.RB_EOR.Size = New System.Drawing.Size(41, 16)
        Me.RB_EOR.TabIndex = 4
        Me.RB_EOR.Text = "EOR"
        Me.RB_EOR.UseVisualStyleBackColor = True
        '
        'RB_ORA
        '
        Me.RB_ORA.AutoSize = True
        Me.RB_ORA.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_ORA.Location = New System.Drawing.Point(55, 9)
        Me.RB_ORA.Name = "RB_ORA"
        Me.RB_ORA.Size = New System.Drawing.Size(41, 16)
        Me.RB_ORA.TabIndex = 3
        Me.RB_ORA.Text = "ORA"
        Me.RB_ORA.UseVisualStyleBackColor = True
        '
        'RB_AND
        '
        Me.RB_AND.AutoSize = True
        Me.RB_AND.Checked = True
        Me.RB_AND.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_AND.Location = New System.Drawing.Point(8, 9)
        Me.RB_AND.Name = "RB_AND"
        Me.RB_AND.Size = New System.Drawing.Size(41, 16)
        Me.RB_AND.TabIndex = 2
        Me.RB_AND.TabStop = True
        Me.RB_AND.Text = "AND"
        Me.RB_AND.UseVisualStyleBackColor = True
        '
        'RB_減算
        '
        Me.RB_減算.AutoSize = True
        Me.RB_減算.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_減算.Location = New System.Drawing.Point(207, 25)
        Me.RB_減算.Name = "RB_減算"
        Me.RB_減算.Size = New System.Drawing.Size(29, 16)
        Me.RB_減算.TabIndex = 86
        Me.RB_減算.TabStop = True
        Me.RB_減算.Text = "-"
        Me.RB_減算.UseVisualStyleBackColor = True
        '
        'GBox_BIT
        '
        Me.GBox_BIT.Controls.Add(Me.RB_16bit)
        Me.GBox_BIT.Controls.Add(Me.RB_8bit)
        Me.GBox_BIT.Enabled = False
        Me.GBox_BIT.Location = New System.Drawing.Point(137, 84)
        Me.GBox_BIT.Name = "GBox_BIT"
        Me.GBox_BIT.Size = New System.Drawing.Size(127, 28)
        Me.GBox_BIT.TabIndex = 87
        Me.GBox_BIT.TabStop = False
        '
        'RB_16bit
        '
        Me.RB_16bit.AutoSize = True
        Me.RB_16bit.Location = New System.Drawing.Point(54, 9)
        Me.RB_16bit.Name = "RB_16bit"
        Me.RB_16bit.Size = New System.Drawing.Size(48, 16)
        Me.RB_16bit.TabIndex = 1
        Me.RB_16bit.Text = "16bit"
        Me.RB_16bit.UseVisualStyleBackColor = True
        '
        'RB_8bit
        '
        Me.RB_8bit.AutoSize = True
        Me.RB_8bit.Checked = True
        Me.RB_8bit.Location = New System.Drawing.Point(6, 9)
        Me.RB_8bit.Name = "RB_8bit"
        Me.RB_8bit.Size = New System.Drawing.Size(42, 16)
        Me.RB_8bit.TabIndex = 0
        Me.RB_8bit.TabStop = True
        Me.RB_8bit.Text = "8bit"
        Me.RB_8bit.UseVisualStyleBackColor = True
        '
        'RB_加算
        '
        Me.RB_加算.AutoSize = True
        Me.RB_加算.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_加算.Location = New System.Drawing.Point(207, 9)
        Me.RB_加算.Name = "RB_加算"
        Me.RB_加算.Size = New System.Drawing.Size(29, 16)
        Me.RB_加算.TabIndex = 85
        Me.RB_加算.TabStop = True
        Me.RB_加算.Text = "+"
        Me.RB_加算.UseVisualStyleBackColor = True
        '
        '論理演算
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(269, 243)
        Me.Controls.Add(Me.GBox_BIT)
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
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Txt_C)
        Me.Controls.Add(Me.Txt_Z)
        Me.Controls.Add(Me.Txt_I)
        Me.Controls.Add(Me.Txt_D)
        Me.Controls.Add(Me.Txt_B)
        Me.Controls.Add(Me.Txt_T)
        Me.Controls.Add(Me.Txt_V)
        Me.Controls.Add(Me.Txt_N)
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
        Me.Text = "論理演算 6280"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GpBox_キャリー.ResumeLayout(False)
        Me.GpBox_キャリー.PerformLayout()
        Me.GBox_BIT.ResumeLayout(False)
        Me.GBox_BIT.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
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
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Txt_C As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Z As System.Windows.Forms.TextBox
    Friend WithEvents Txt_I As System.Windows.Forms.TextBox
    Friend WithEvents Txt_D As System.Windows.Forms.TextBox
    Friend WithEvents Txt_B As System.Windows.Forms.TextBox
    Friend WithEvents Txt_T As System.Windows.Forms.TextBox
    Friend WithEvents Txt_V As System.Windows.Forms.TextBox
    Friend WithEvents Txt_N As System.Windows.Forms.TextBox
    Friend WithEvents Btn_計算 As System.Windows.Forms.Button
    Friend WithEvents Lbl_イコール As System.Windows.Forms.Label
    Friend WithEvents Txt_結果 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_入力2 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_演算名 As System.Windows.Forms.Label
    Friend WithEvents Txt_入力1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RB_ADC As System.Windows.Forms.RadioButton
    Friend WithEvents RB_SBC As System.Windows.Forms.RadioButton
    Friend WithEvents RB_CMP As System.Windows.Forms.RadioButton
    Friend WithEvents RB_BIT As System.Windows.Forms.RadioButton
    Friend WithEvents GpBox_キャリー As System.Windows.Forms.GroupBox
    Friend WithEvents RB_キャリーなし As System.Windows.Forms.RadioButton
    Friend WithEvents RB_キャリーあり As System.Windows.Forms.RadioButton
    Friend WithEvents RB_ROR As System.Windows.Forms.RadioButton
    Friend WithEvents RB_ROL As System.Windows.Forms.RadioButton
    Friend WithEvents RB_LSR As System.Windows.Forms.RadioButton
    Friend WithEvents RB_ASL As System.Windows.Forms.RadioButton
    Friend WithEvents RB_EOR As System.Windows.Forms.RadioButton
    Friend WithEvents RB_ORA As System.Windows.Forms.RadioButton
    Friend WithEvents RB_AND As System.Windows.Forms.RadioButton
    Friend WithEvents RB_減算 As System.Windows.Forms.RadioButton
    Friend WithEvents RB_加算 As System.Windows.Forms.RadioButton
    Friend WithEvents GBox_BIT As System.Windows.Forms.GroupBox
    Friend WithEvents RB_16bit As System.Windows.Forms.RadioButton
    Friend WithEvents RB_8bit As System.Windows.Forms.RadioButton
End Class
