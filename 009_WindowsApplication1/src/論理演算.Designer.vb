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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RB_減算 = New System.Windows.Forms.RadioButton()
        Me.RB_加算 = New System.Windows.Forms.RadioButton()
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
        Me.Txt_入力1 = New System.Windows.Forms.TextBox()
        Me.Lbl_演算名 = New System.Windows.Forms.Label()
        Me.Txt_入力2 = New System.Windows.Forms.TextBox()
        Me.Txt_結果 = New System.Windows.Forms.TextBox()
        Me.Lbl_イコール = New System.Windows.Forms.Label()
        Me.Btn_計算 = New System.Windows.Forms.Button()
        Me.Txt_N = New System.Windows.Forms.TextBox()
        Me.Txt_V = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Txt_R = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Txt_B = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Txt_D = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Txt_I = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Txt_Z = New System.Windows.Forms.TextBox()
        Me.Txt_C = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Lbl_2進数 = New System.Windows.Forms.Label()
        Me.Lbl_1016進数_1 = New System.Windows.Forms.Label()
        Me.Btn_クリア = New System.Windows.Forms.Button()
        Me.Lbl_1016進数_2 = New System.Windows.Forms.Label()
        Me.Txt_表示1_2進 = New System.Windows.Forms.TextBox()
        Me.Txt_表示2_2進 = New System.Windows.Forms.TextBox()
        Me.Txt_表示3_2進 = New System.Windows.Forms.TextBox()
        Me.Txt_表示1_1016進 = New System.Windows.Forms.TextBox()
        Me.Txt_表示2_1016進 = New System.Windows.Forms.TextBox()
        Me.Txt_表示3_1016進 = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RB_入力_10進数 = New System.Windows.Forms.RadioButton()
        Me.RB_入力_16進数 = New System.Windows.Forms.RadioButton()
        Me.Lbl_A = New System.Windows.Forms.Label()
        Me.Lbl_M = New System.Windows.Forms.Label()
        Me.GBox_BIT = New System.Windows.Forms.GroupBox()
        Me.RB_16bit = New System.Windows.Forms.RadioButton()
        Me.RB_8bit = New System.Windows.Forms.RadioButton()
        Me.GroupBox1.SuspendLayout()
        Me.GpBox_キャリー.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GBox_BIT.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RB_減算)
        Me.GroupBox1.Controls.Add(Me.RB_加算)
        Me.GroupBox1.Controls.Add(Me.RB_ADC)
        Me.GroupBox1.Controls.Add(Me.RB_SBC)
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
        Me.GroupBox1.Location = New System.Drawing.Point(5, 1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(259, 85)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'RB_減算
        '
        Me.RB_減算.AutoSize = True
        Me.RB_減算.Location = New System.Drawing.Point(205, 25)
        Me.RB_減算.Name = "RB_減算"
        Me.RB_減算.Size = New System.Drawing.Size(29, 16)
        Me.RB_減算.TabIndex = 25
        Me.RB_減算.TabStop = True
        Me.RB_減算.Text = "-"
        Me.RB_減算.UseVisualStyleBackColor = True
        '
        'RB_加算
        '
        Me.RB_加算.AutoSize = True
        Me.RB_加算.Location = New System.Drawing.Point(205, 9)
        Me.RB_加算.Name = "RB_加算"
        Me.RB_加算.Size = New System.Drawing.Size(29, 16)
        Me.RB_加算.TabIndex = 24
        Me.RB_加算.TabStop = True
        Me.RB_加算.Text = "+"
        Me.RB_加算.UseVisualStyleBackColor = True
        '
        'RB_ADC
        '
        Me.RB_ADC.AutoSize = True
        Me.RB_ADC.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_ADC.Location = New System.Drawing.Point(8, 41)
        Me.RB_ADC.Name = "RB_ADC"
        Me.RB_ADC.Size = New System.Drawing.Size(41, 16)
        Me.RB_ADC.TabIndex = 23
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
        Me.RB_SBC.TabIndex = 22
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
        Me.RB_CMP.TabIndex = 21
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
        Me.RB_BIT.TabIndex = 11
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
        Me.RB_ROR.TabIndex = 8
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
        Me.RB_ROL.TabIndex = 7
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
        Me.RB_LSR.TabIndex = 6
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
        Me.RB_ASL.TabIndex = 5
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
        'Txt_入力1
        '
        Me.Txt_入力1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txt_入力1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_入力1.Location = New System.Drawing.Point(41, 133)
        Me.Txt_入力1.MaxLength = 2
        Me.Txt_入力1.Name = "Txt_入力1"
        Me.Txt_入力1.Size = New System.Drawing.Size(55, 19)
        Me.Txt_入力1.TabIndex = 30
        '
        'Lbl_演算名
        '
        Me.Lbl_演算名.AutoSize = True
        Me.Lbl_演算名.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_演算名.Location = New System.Drawing.Point(100, 136)
        Me.Lbl_演算名.Name = "Lbl_演算名"
        Me.Lbl_演算名.Size = New System.Drawing.Size(23, 12)
        Me.Lbl_演算名.TabIndex = 2
        Me.Lbl_演算名.Text = "AND"
        '
        'Txt_入力2
        '
        Me.Txt_入力2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txt_入力2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_入力2.Location = New System.Drawing.Point(124, 133)
        Me.Txt_入力2.MaxLength = 2
        Me.Txt_入力2.Name = "Txt_入力2"
        Me.Txt_入力2.Size = New System.Drawing.Size(55, 19)
        Me.Txt_入力2.TabIndex = 31
        '
        'Txt_結果
        '
        Me.Txt_結果.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_結果.Location = New System.Drawing.Point(207, 133)
        Me.Txt_結果.Name = "Txt_結果"
        Me.Txt_結果.ReadOnly = True
        Me.Txt_結果.Size = New System.Drawing.Size(55, 19)
        Me.Txt_結果.TabIndex = 32
        '
        'Lbl_イコール
        '
        Me.Lbl_イコール.AutoSize = True
        Me.Lbl_イコール.Location = New System.Drawing.Point(187, 136)
        Me.Lbl_イコール.Name = "Lbl_イコール"
        Me.Lbl_イコール.Size = New System.Drawing.Size(11, 12)
        Me.Lbl_イコール.TabIndex = 7
        Me.Lbl_イコール.Text = "="
        '
        'Btn_計算
        '
        Me.Btn_計算.Location = New System.Drawing.Point(149, 214)
        Me.Btn_計算.Name = "Btn_計算"
        Me.Btn_計算.Size = New System.Drawing.Size(113, 23)
        Me.Btn_計算.TabIndex = 48
        Me.Btn_計算.Text = "計算"
        Me.Btn_計算.UseVisualStyleBackColor = True
        '
        'Txt_N
        '
        Me.Txt_N.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_N.Location = New System.Drawing.Point(10, 217)
        Me.Txt_N.Name = "Txt_N"
        Me.Txt_N.ReadOnly = True
        Me.Txt_N.Size = New System.Drawing.Size(12, 18)
        Me.Txt_N.TabIndex = 39
        Me.Txt_N.Text = "-"
        Me.Txt_N.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_V
        '
        Me.Txt_V.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_V.Location = New System.Drawing.Point(21, 217)
        Me.Txt_V.Name = "Txt_V"
        Me.Txt_V.ReadOnly = True
        Me.Txt_V.Size = New System.Drawing.Size(12, 18)
        Me.Txt_V.TabIndex = 40
        Me.Txt_V.Text = "-"
        Me.Txt_V.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(11, 202)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(11, 12)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "N"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(22, 202)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(11, 12)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "V"
        '
        'Txt_R
        '
        Me.Txt_R.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_R.Location = New System.Drawing.Point(32, 217)
        Me.Txt_R.Name = "Txt_R"
        Me.Txt_R.ReadOnly = True
        Me.Txt_R.Size = New System.Drawing.Size(12, 18)
        Me.Txt_R.TabIndex = 41
        Me.Txt_R.Text = "-"
        Me.Txt_R.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(33, 202)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(11, 12)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "R"
        '
        'Txt_B
        '
        Me.Txt_B.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_B.Location = New System.Drawing.Point(43, 217)
        Me.Txt_B.Name = "Txt_B"
        Me.Txt_B.ReadOnly = True
        Me.Txt_B.Size = New System.Drawing.Size(12, 18)
        Me.Txt_B.TabIndex = 42
        Me.Txt_B.Text = "-"
        Me.Txt_B.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(44, 202)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(11, 12)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "B"
        '
        'Txt_D
        '
        Me.Txt_D.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_D.Location = New System.Drawing.Point(54, 217)
        Me.Txt_D.Name = "Txt_D"
        Me.Txt_D.ReadOnly = True
        Me.Txt_D.Size = New System.Drawing.Size(12, 18)
        Me.Txt_D.TabIndex = 43
        Me.Txt_D.Text = "-"
        Me.Txt_D.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(55, 202)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(11, 12)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "D"
        '
        'Txt_I
        '
        Me.Txt_I.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_I.Location = New System.Drawing.Point(65, 217)
        Me.Txt_I.Name = "Txt_I"
        Me.Txt_I.ReadOnly = True
        Me.Txt_I.Size = New System.Drawing.Size(12, 18)
        Me.Txt_I.TabIndex = 44
        Me.Txt_I.Text = "-"
        Me.Txt_I.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(65, 202)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(11, 12)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "I"
        '
        'Txt_Z
        '
        Me.Txt_Z.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_Z.Location = New System.Drawing.Point(76, 217)
        Me.Txt_Z.Name = "Txt_Z"
        Me.Txt_Z.ReadOnly = True
        Me.Txt_Z.Size = New System.Drawing.Size(12, 18)
        Me.Txt_Z.TabIndex = 45
        Me.Txt_Z.Text = "-"
        Me.Txt_Z.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_C
        '
        Me.Txt_C.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_C.Location = New System.Drawing.Point(87, 217)
        Me.Txt_C.Name = "Txt_C"
        Me.Txt_C.ReadOnly = True
        Me.Txt_C.Size = New System.Drawing.Size(12, 18)
        Me.Txt_C.TabIndex = 46
        Me.Txt_C.Text = "-"
        Me.Txt_C.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(77, 202)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(11, 12)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "Z"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(88, 202)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(11, 12)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "C"
        '
        'Lbl_2進数
        '
        Me.Lbl_2進数.AutoSize = True
        Me.Lbl_2進数.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_2進数.Location = New System.Drawing.Point(12, 161)
        Me.Lbl_2進数.Name = "Lbl_2進数"
        Me.Lbl_2進数.Size = New System.Drawing.Size(23, 12)
        Me.Lbl_2進数.TabIndex = 12
        Me.Lbl_2進数.Text = "2進"
        '
        'Lbl_1016進数_1
        '
        Me.Lbl_1016進数_1.AutoSize = True
        Me.Lbl_1016進数_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_1016進数_1.Location = New System.Drawing.Point(6, 136)
        Me.Lbl_1016進数_1.Name = "Lbl_1016進数_1"
        Me.Lbl_1016進数_1.Size = New System.Drawing.Size(29, 12)
        Me.Lbl_1016進数_1.TabIndex = 13
        Me.Lbl_1016進数_1.Text = "16進"
        '
        'Btn_クリア
        '
        Me.Btn_クリア.Location = New System.Drawing.Point(105, 214)
        Me.Btn_クリア.Name = "Btn_クリア"
        Me.Btn_クリア.Size = New System.Drawing.Size(38, 23)
        Me.Btn_クリア.TabIndex = 47
        Me.Btn_クリア.Text = "クリア"
        Me.Btn_クリア.UseVisualStyleBackColor = True
        '
        'Lbl_1016進数_2
        '
        Me.Lbl_1016進数_2.AutoSize = True
        Me.Lbl_1016進数_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_1016進数_2.Location = New System.Drawing.Point(6, 179)
        Me.Lbl_1016進数_2.Name = "Lbl_1016進数_2"
        Me.Lbl_1016進数_2.Size = New System.Drawing.Size(29, 12)
        Me.Lbl_1016進数_2.TabIndex = 15
        Me.Lbl_1016進数_2.Text = "10進"
        '
        'Txt_表示1_2進
        '
        Me.Txt_表示1_2進.AcceptsReturn = True
        Me.Txt_表示1_2進.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_表示1_2進.Location = New System.Drawing.Point(41, 158)
        Me.Txt_表示1_2進.Name = "Txt_表示1_2進"
        Me.Txt_表示1_2進.ReadOnly = True
        Me.Txt_表示1_2進.Size = New System.Drawing.Size(55, 19)
        Me.Txt_表示1_2進.TabIndex = 33
        '
        'Txt_表示2_2進
        '
        Me.Txt_表示2_2進.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_表示2_2進.Location = New System.Drawing.Point(124, 158)
        Me.Txt_表示2_2進.Name = "Txt_表示2_2進"
        Me.Txt_表示2_2進.ReadOnly = True
        Me.Txt_表示2_2進.Size = New System.Drawing.Size(55, 19)
        Me.Txt_表示2_2進.TabIndex = 34
        '
        'Txt_表示3_2進
        '
        Me.Txt_表示3_2進.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_表示3_2進.Location = New System.Drawing.Point(207, 158)
        Me.Txt_表示3_2進.Name = "Txt_表示3_2進"
        Me.Txt_表示3_2進.ReadOnly = True
        Me.Txt_表示3_2進.Size = New System.Drawing.Size(55, 19)
        Me.Txt_表示3_2進.TabIndex = 35
        '
        'Txt_表示1_1016進
        '
        Me.Txt_表示1_1016進.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_表示1_1016進.Location = New System.Drawing.Point(41, 176)
        Me.Txt_表示1_1016進.Name = "Txt_表示1_1016進"
        Me.Txt_表示1_1016進.ReadOnly = True
        Me.Txt_表示1_1016進.Size = New System.Drawing.Size(55, 19)
        Me.Txt_表示1_1016進.TabIndex = 36
        '
        'Txt_表示2_1016進
        '
        Me.Txt_表示2_1016進.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_表示2_1016進.Location = New System.Drawing.Point(124, 176)
        Me.Txt_表示2_1016進.Name = "Txt_表示2_1016進"
        Me.Txt_表示2_1016進.ReadOnly = True
        Me.Txt_表示2_1016進.Size = New System.Drawing.Size(55, 19)
        Me.Txt_表示2_1016進.TabIndex = 37
        '
        'Txt_表示3_1016進
        '
        Me.Txt_表示3_1016進.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_表示3_1016進.Location = New System.Drawing.Point(207, 176)
        Me.Txt_表示3_1016進.Name = "Txt_表示3_1016進"
        Me.Txt_表示3_1016進.ReadOnly = True
        Me.Txt_表示3_1016進.Size = New System.Drawing.Size(55, 19)
        Me.Txt_表示3_1016進.TabIndex = 38
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RB_入力_10進数)
        Me.GroupBox2.Controls.Add(Me.RB_入力_16進数)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 86)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(126, 28)
        Me.GroupBox2.TabIndex = 23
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
        'Lbl_A
        '
        Me.Lbl_A.AutoSize = True
        Me.Lbl_A.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_A.Location = New System.Drawing.Point(46, 120)
        Me.Lbl_A.Name = "Lbl_A"
        Me.Lbl_A.Size = New System.Drawing.Size(45, 11)
        Me.Lbl_A.TabIndex = 39
        Me.Lbl_A.Text = "Aレジスタ"
        '
        'Lbl_M
        '
        Me.Lbl_M.AutoSize = True
        Me.Lbl_M.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_M.Location = New System.Drawing.Point(135, 120)
        Me.Lbl_M.Name = "Lbl_M"
        Me.Lbl_M.Size = New System.Drawing.Size(27, 11)
        Me.Lbl_M.TabIndex = 40
        Me.Lbl_M.Text = "メモリ"
        '
        'GBox_BIT
        '
        Me.GBox_BIT.Controls.Add(Me.RB_16bit)
        Me.GBox_BIT.Controls.Add(Me.RB_8bit)
        Me.GBox_BIT.Enabled = False
        Me.GBox_BIT.Location = New System.Drawing.Point(137, 86)
        Me.GBox_BIT.Name = "GBox_BIT"
        Me.GBox_BIT.Size = New System.Drawing.Size(127, 28)
        Me.GBox_BIT.TabIndex = 49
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
        '論理演算
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(269, 247)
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
        Me.Controls.Add(Me.Txt_R)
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
        Me.Text = "論理演算 6502"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GpBox_キャリー.ResumeLayout(False)
        Me.GpBox_キャリー.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GBox_BIT.ResumeLayout(False)
        Me.GBox_BIT.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RB_ROL As System.Windows.Forms.RadioButton
    Friend WithEvents RB_LSR As System.Windows.Forms.RadioButton
    Friend WithEvents RB_ASL As System.Windows.Forms.RadioButton
    Friend WithEvents RB_EOR As System.Windows.Forms.RadioButton
    Friend WithEvents RB_ORA As System.Windows.Forms.RadioButton
    Friend WithEvents RB_AND As System.Windows.Forms.RadioButton
    Friend WithEvents RB_ROR As System.Windows.Forms.RadioButton
    Friend WithEvents Txt_入力1 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_演算名 As System.Windows.Forms.Label
    Friend WithEvents Txt_入力2 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_結果 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_イコール As System.Windows.Forms.Label
    Friend WithEvents Btn_計算 As System.Windows.Forms.Button
    Friend WithEvents Txt_N As System.Windows.Forms.TextBox
    Friend WithEvents Txt_V As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Txt_R As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Txt_B As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Txt_D As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Txt_I As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Txt_Z As System.Windows.Forms.TextBox
    Friend WithEvents Txt_C As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Lbl_2進数 As System.Windows.Forms.Label
    Friend WithEvents Lbl_1016進数_1 As System.Windows.Forms.Label
    Friend WithEvents Btn_クリア As System.Windows.Forms.Button
    Friend WithEvents Lbl_1016進数_2 As System.Windows.Forms.Label
    Friend WithEvents Txt_表示1_2進 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_表示2_2進 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_表示3_2進 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_表示1_1016進 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_表示2_1016進 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_表示3_1016進 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RB_入力_10進数 As System.Windows.Forms.RadioButton
    Friend WithEvents RB_入力_16進数 As System.Windows.Forms.RadioButton
    Friend WithEvents GpBox_キャリー As System.Windows.Forms.GroupBox
    Friend WithEvents RB_キャリーなし As System.Windows.Forms.RadioButton
    Friend WithEvents RB_キャリーあり As System.Windows.Forms.RadioButton
    Friend WithEvents RB_BIT As System.Windows.Forms.RadioButton
    Friend WithEvents Lbl_A As System.Windows.Forms.Label
    Friend WithEvents Lbl_M As System.Windows.Forms.Label
    Friend WithEvents RB_CMP As System.Windows.Forms.RadioButton
    Friend WithEvents RB_SBC As System.Windows.Forms.RadioButton
    Friend WithEvents RB_ADC As System.Windows.Forms.RadioButton
    Friend WithEvents RB_加算 As System.Windows.Forms.RadioButton
    Friend WithEvents GBox_BIT As System.Windows.Forms.GroupBox
    Friend WithEvents RB_8bit As System.Windows.Forms.RadioButton
    Friend WithEvents RB_16bit As System.Windows.Forms.RadioButton
    Friend WithEvents RB_減算 As System.Windows.Forms.RadioButton
End Class
