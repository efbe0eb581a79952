Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 次のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()

        Me.Button_B00_逆アセ_SA1.UseVisualStyleBackColor = True
        Me.GroupBox4.Controls.Add(Me.RB_SA1_FAST)
        Me.GroupBox4.Controls.Add(Me.RB_SA1_SLOW)
        Me.GroupBox4.Location = New System.Drawing.Point(9, 69)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(126, 30)
        Me.GroupBox4.TabIndex = 35
        Me.GroupBox4.TabStop = False
        'RB_SA1_FAST
        Me.RB_SA1_FAST.AutoSize = True
        Me.RB_SA1_FAST.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_SA1_FAST.Location = New System.Drawing.Point(69, 10)
        Me.RB_SA1_FAST.Name = "RB_SA1_FAST"
        Me.RB_SA1_FAST.Size = New System.Drawing.Size(47, 16)
        Me.RB_SA1_FAST.TabIndex = 1
        Me.RB_SA1_FAST.TabStop = True
        Me.RB_SA1_FAST.Text = "FAST"
        Me.RB_SA1_FAST.UseVisualStyleBackColor = True
        'RB_SA1_SLOW
        Me.RB_SA1_SLOW.AutoSize = True
        Me.RB_SA1_SLOW.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_SA1_SLOW.Location = New System.Drawing.Point(16, 10)
        Me.RB_SA1_SLOW.Name = "RB_SA1_SLOW"
        Me.RB_SA1_SLOW.Size = New System.Drawing.Size(47, 16)
        Me.RB_SA1_SLOW.TabIndex = 0
        Me.RB_SA1_SLOW.TabStop = True
        Me.RB_SA1_SLOW.Text = "SLOW"
        Me.RB_SA1_SLOW.UseVisualStyleBackColor = True
        'Label_SA1
        Me.Label_SA1.AutoSize = True
        Me.Label_SA1.Location = New System.Drawing.Point(29, 36)
        Me.Label_SA1.Name = "Label_SA1"
        Me.Label_SA1.Size = New System.Drawing.Size(29, 12)
        Me.Label_SA1.TabIndex = 31
        Me.Label_SA1.Text = "SKIP"
        'Button_アセンブラ表示_SA1
        Me.Button_アセンブラ表示_SA1.Location = New System.Drawing.Point(141, 75)
        Me.Button_アセンブラ表示_SA1.Name = "Button_アセンブラ表示_SA1"
        Me.Button_アセンブラ表示_SA1.Size = New System.Drawing.Size(125, 23)
        Me.Button_アセンブラ表示_SA1.TabIndex = 30
        Me.Button_アセンブラ表示_SA1.Text = "逆アセンブル 開始"
        Me.Button_アセンブラ表示_SA1.UseVisualStyleBackColor = True
        'CmbBox_サイズ設定_SA1
        Me.CmbBox_サイズ設定_SA1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBox_サイズ設定_SA1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmbBox_サイズ設定_SA1.FormattingEnabled = True
        Me.CmbBox_サイズ設定_SA1.Location = New System.Drawing.Point(217, 32)
        Me.CmbBox_サイズ設定_SA1.MaxDropDownItems = 50
        Me.CmbBox_サイズ設定_SA1.Name = "CmbBox_サイズ設定_SA1"
        Me.CmbBox_サイズ設定_SA1.Size = New System.Drawing.Size(110, 20)
        Me.CmbBox_サイズ設定_SA1.TabIndex = 29
        'Label12
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(215, 17)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(41, 12)
        Me.Label12.TabIndex = 28
        Me.Label12.Text = "サイズ"
        'CmbBox_アドレス設定_SA1
        Me.CmbBox_アドレス設定_SA1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBox_アドレス設定_SA1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmbBox_アドレス設定_SA1.FormattingEnabled = True
        Me.CmbBox_アドレス設定_SA1.Location = New System.Drawing.Point(141, 32)
        Me.CmbBox_アドレス設定_SA1.MaxDropDownItems = 50
        Me.CmbBox_アドレス設定_SA1.Name = "CmbBox_アドレス設定_SA1"
        Me.CmbBox_アドレス設定_SA1.Size = New System.Drawing.Size(70, 20)
        Me.CmbBox_アドレス設定_SA1.TabIndex = 29
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(139, 17)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 12)
        Me.Label10.TabIndex = 28
        Me.Label10.Text = "アドレス"
        'Label11
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(78, 17)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(41, 12)
        Me.Label11.TabIndex = 27
        Me.Label11.Text = "バンク"
        'CmbBox_バンク設定_SA1
        Me.CmbBox_バンク設定_SA1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBox_バンク設定_SA1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmbBox_バンク設定_SA1.FormattingEnabled = True
        Me.CmbBox_バンク設定_SA1.Location = New System.Drawing.Point(80, 32)
        Me.CmbBox_バンク設定_SA1.MaxDropDownItems = 50
        Me.CmbBox_バンク設定_SA1.Name = "CmbBox_バンク設定_SA1"
        Me.CmbBox_バンク設定_SA1.Size = New System.Drawing.Size(55, 20)
        Me.CmbBox_バンク設定_SA1.TabIndex = 26
        'TabPage4_設定
        Me.TabPage4_設定.BackColor = System.Drawing.Color.White
        Me.TabPage4_設定.Controls.Add(Me.Label28)
        Me.TabPage4_設定.Controls.Add(Me.Button_B00_逆アセ_SDD1)
        Me.TabPage4_設定.Controls.Add(Me.Button_アセンブラ表示_SDD1)
        Me.TabPage4_設定.Controls.Add(Me.CmbBox_サイズ設定_SDD1)
        Me.TabPage4_設定.Controls.Add(Me.CmbBox_アドレス設定_SDD1)
        Me.TabPage4_設定.Controls.Add(Me.Label19)
        Me.TabPage4_設定.Controls.Add(Me.Label9)
        Me.TabPage4_設定.Controls.Add(Me.Label8)
        Me.TabPage4_設定.Controls.Add(Me.CmbBox_バンク設定_SDD1)
        Me.TabPage4_設定.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4_設定.Name = "TabPage4_設定"
        Me.TabPage4_設定.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4_設定.Size = New System.Drawing.Size(336, 102)
        Me.TabPage4_設定.TabIndex = 1
        Me.TabPage4_設定.Text = " S-DD1 "
        'Label28
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(29, 36)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(45, 12)
        Me.Label28.TabIndex = 40
        Me.Label28.Text = "LINEAR"
        'Button_B00_逆アセ_SDD1
        Me.Button_B00_逆アセ_SDD1.Location = New System.Drawing.Point(272, 75)
        Me.Button_B00_逆アセ_SDD1.Name = "Button_B00_逆アセ_SDD1"
        Me.Button_B00_逆アセ_SDD1.Size = New System.Drawing.Size(55, 23)
        Me.Button_B00_逆アセ_SDD1.TabIndex = 39
        Me.Button_B00_逆アセ_SDD1.Text = "00:8000"
        Me.Button_B00_逆アセ_SDD1.UseVisualStyleBackColor = True
        'Button_アセンブラ表示_SDD1
        Me.Button_アセンブラ表示_SDD1.Location = New System.Drawing.Point(6, 75)
        Me.Button_アセンブラ表示_SDD1.Name = "Button_アセンブラ表示_SDD1"
        Me.Button_アセンブラ表示_SDD1.Size = New System.Drawing.Size(260, 23)
        Me.Button_アセンブラ表示_SDD1.TabIndex = 38
        Me.Button_アセンブラ表示_SDD1.Text = "逆アセンブル 開始"
        Me.Button_アセンブラ表示_SDD1.UseVisualStyleBackColor = True
        'CmbBox_サイズ設定_SDD1
        Me.CmbBox_サイズ設定_SDD1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBox_サイズ設定_SDD1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmbBox_サイズ設定_SDD1.FormattingEnabled = True
        Me.CmbBox_サイズ設定_SDD1.Location = New System.Drawing.Point(217, 32)
        Me.CmbBox_サイズ設定_SDD1.MaxDropDownItems = 50
        Me.CmbBox_サイズ設定_SDD1.Name = "CmbBox_サイズ設定_SDD1"
        Me.CmbBox_サイズ設定_SDD1.Size = New System.Drawing.Size(110, 20)
        Me.CmbBox_サイズ設定_SDD1.TabIndex = 25
        'CmbBox_アドレス設定_SDD1
        Me.CmbBox_アドレス設定_SDD1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBox_アドレス設定_SDD1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmbBox_アドレス設定_SDD1.FormattingEnabled = True
        Me.CmbBox_アドレス設定_SDD1.Location = New System.Drawing.Point(141, 32)
        Me.CmbBox_アドレス設定_SDD1.MaxDropDownItems = 50
        Me.CmbBox_アドレス設定_SDD1.Name = "CmbBox_アドレス設定_SDD1"
        Me.CmbBox_アドレス設定_SDD1.Size = New System.Drawing.Size(70, 20)
        Me.CmbBox_アドレス設定_SDD1.TabIndex = 25
        'Label19
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.Location = New System.Drawing.Point(215, 17)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(41, 12)
        Me.Label19.TabIndex = 24
        Me.Label19.Text = "サイズ"
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(139, 17)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(71, 12)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "ROMアドレス"
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(78, 17)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(41, 12)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "バンク"
        'CmbBox_バンク設定_SDD1
        Me.CmbBox_バンク設定_SDD1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBox_バンク設定_SDD1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmbBox_バンク設定_SDD1.FormattingEnabled = True
        Me.CmbBox_バンク設定_SDD1.Location = New System.Drawing.Point(80, 32)
        Me.CmbBox_バンク設定_SDD1.MaxDropDownItems = 50
        Me.CmbBox_バンク設定_SDD1.Name = "CmbBox_バンク設定_SDD1"
        Me.CmbBox_バンク設定_SDD1.Size = New System.Drawing.Size(55, 20)
        Me.CmbBox_バンク設定_SDD1.TabIndex = 13
        'TabPage5_設定
        Me.TabPage5_設定.BackColor = System.Drawing.Color.White
        Me.TabPage5_設定.Controls.Add(Me.RadioButton_SPC_NORMAL)
        Me.TabPage5_設定.Controls.Add(Me.RadioButton_SPC_MIRROR)
        Me.TabPage5_設定.Controls.Add(Me.Button_B00_逆アセ_SPC)
        Me.TabPage5_設定.Controls.Add(Me.Button_アセンブラ表示_SPC)
        Me.TabPage5_設定.Controls.Add(Me.CmbBox_サイズ設定_SPC1)
        Me.TabPage5_設定.Controls.Add(Me.CmbBox_サイズ設定_SPC2)
        Me.TabPage5_設定.Controls.Add(Me.CmbBox_アドレス設定_SPC1)
        Me.TabPage5_設定.Controls.Add(Me.CmbBox_アドレス設定_SPC2)
        Me.TabPage5_設定.Controls.Add(Me.Label25)
        Me.TabPage5_設定.Controls.Add(Me.Label20)
        Me.TabPage5_設定.Controls.Add(Me.Label24)
        Me.TabPage5_設定.Controls.Add(Me.Label21)
        Me.TabPage5_設定.Controls.Add(Me.Label23)
        Me.TabPage5_設定.Controls.Add(Me.Label22)
        Me.TabPage5_設定.Controls.Add(Me.CmbBox_バンク設定_SPC1)
        Me.TabPage5_設定.Controls.Add(Me.CmbBox_バンク設定_SPC2)
        Me.TabPage5_設定.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5_設定.Name = "TabPage5_設定"
        Me.TabPage5_設定.Size = New System.Drawing.Size(336, 102)
        Me.TabPage5_設定.TabIndex = 5
        Me.TabPage5_設定.Text = " SPC7110 "
        'RadioButton_SPC_NORMAL
        Me.RadioButton_SPC_NORMAL.AutoSize = True
        Me.RadioButton_SPC_NORMAL.Checked = True
        Me.RadioButton_SPC_NORMAL.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_SPC_NORMAL.Location = New System.Drawing.Point(7, 51)
        Me.RadioButton_SPC_NORMAL.Name = "RadioButton_SPC_NORMAL"
        Me.RadioButton_SPC_NORMAL.Size = New System.Drawing.Size(65, 16)
        Me.RadioButton_SPC_NORMAL.TabIndex = 49
        Me.RadioButton_SPC_NORMAL.TabStop = True
        Me.RadioButton_SPC_NORMAL.Text = " LINEAR"
        Me.RadioButton_SPC_NORMAL.UseVisualStyleBackColor = True
        'RadioButton_SPC_MIRROR
        Me.RadioButton_SPC_MIRROR.AutoSize = True
        Me.RadioButton_SPC_MIRROR.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_SPC_MIRROR.Location = New System.Drawing.Point(7, 10)
        Me.RadioButton_SPC_MIRROR.Name = "RadioButton_SPC_MIRROR"
        Me.RadioButton_SPC_MIRROR.Size = New System.Drawing.Size(71, 28)
        Me.RadioButton_SPC_MIRROR.TabIndex = 48
        Me.RadioButton_SPC_MIRROR.Text = "  SKIP" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(MIRROR)"
        Me.RadioButton_SPC_MIRROR.UseVisualStyleBackColor = True
        'Button_B00_逆アセ_SPC
        Me.Button_B00_逆アセ_SPC.Location = New System.Drawing.Point(272, 75)
        Me.Button_B00_逆アセ_SPC.Name = "Button_B00_逆アセ_SPC"
        Me.Button_B00_逆アセ_SPC.Size = New System.Drawing.Size(55, 23)
        Me.Button_B00_逆アセ_SPC.TabIndex = 47
        Me.Button_B00_逆アセ_SPC.Text = "00:8000"
        Me.Button_B00_逆アセ_SPC.UseVisualStyleBackColor = True
        'Button_アセンブラ表示_SPC
        Me.Button_アセンブラ表示_SPC.Location = New System.Drawing.Point(6, 75)
        Me.Button_アセンブラ表示_SPC.Name = "Button_アセンブラ表示_SPC"
        Me.Button_アセンブラ表示_SPC.Size = New System.Drawing.Size(260, 23)
        Me.Button_アセンブラ表示_SPC.TabIndex = 46
        Me.Button_アセンブラ表示_SPC.Text = "逆アセンブル 開始"
        Me.Button_アセンブラ表示_SPC.UseVisualStyleBackColor = True
        'CmbBox_サイズ設定_SPC1
        Me.CmbBox_サイズ設定_SPC1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBox_サイズ設定_SPC1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmbBox_サイズ設定_SPC1.FormattingEnabled = True
        Me.CmbBox_サイズ設定_SPC1.Location = New System.Drawing.Point(217, 15)
        Me.CmbBox_サイズ設定_SPC1.MaxDropDownItems = 50
        Me.CmbBox_サイズ設定_SPC1.Name = "CmbBox_サイズ設定_SPC1"
        Me.CmbBox_サイズ設定_SPC1.Size = New System.Drawing.Size(110, 20)
        Me.CmbBox_サイズ設定_SPC1.TabIndex = 44
        'CmbBox_サイズ設定_SPC2
        Me.CmbBox_サイズ設定_SPC2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBox_サイズ設定_SPC2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmbBox_サイズ設定_SPC2.FormattingEnabled = True
        Me.CmbBox_サイズ設定_SPC2.Location = New System.Drawing.Point(217, 50)
        Me.CmbBox_サイズ設定_SPC2.MaxDropDownItems = 50
        Me.CmbBox_サイズ設定_SPC2.Name = "CmbBox_サイズ設定_SPC2"
        Me.CmbBox_サイズ設定_SPC2.Size = New System.Drawing.Size(110, 20)
        Me.CmbBox_サイズ設定_SPC2.TabIndex = 44
        'CmbBox_アドレス設定_SPC1
        Me.CmbBox_アドレス設定_SPC1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBox_アドレス設定_SPC1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmbBox_アドレス設定_SPC1.FormattingEnabled = True
        Me.CmbBox_アドレス設定_SPC1.Location = New System.Drawing.Point(141, 15)
        Me.CmbBox_アドレス設定_SPC1.MaxDropDownItems = 50
        Me.CmbBox_アドレス設定_SPC1.Name = "CmbBox_アドレス設定_SPC1"
        Me.CmbBox_アドレス設定_SPC1.Size = New System.Drawing.Size(70, 20)
        Me.CmbBox_アドレス設定_SPC1.TabIndex = 45
        'CmbBox_アドレス設定_SPC2
        Me.CmbBox_アドレス設定_SPC2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBox_アドレス設定_SPC2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmbBox_アドレス設定_SPC2.FormattingEnabled = True
        Me.CmbBox_アドレス設定_SPC2.Location = New System.Drawing.Point(141, 50)
        Me.CmbBox_アドレス設定_SPC2.MaxDropDownItems = 50
        Me.CmbBox_アドレス設定_SPC2.Name = "CmbBox_アドレス設定_SPC2"
        Me.CmbBox_アドレス設定_SPC2.Size = New System.Drawing.Size(70, 20)
        Me.CmbBox_アドレス設定_SPC2.TabIndex = 45
        'Label25
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.Location = New System.Drawing.Point(215, 36)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(41, 12)
        Me.Label25.TabIndex = 42
        Me.Label25.Text = "サイズ"
        'Label20
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.Location = New System.Drawing.Point(215, 3)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(41, 12)
        Me.Label20.TabIndex = 42
        Me.Label20.Text = "サイズ"
        'Label24
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.Location = New System.Drawing.Point(139, 37)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(71, 12)
        Me.Label24.TabIndex = 43
        Me.Label24.Text = "ROMアドレス"
        'Label21
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.Location = New System.Drawing.Point(139, 3)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(53, 12)
        Me.Label21.TabIndex = 43
        Me.Label21.Text = "アドレス"
        'Label23
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.Location = New System.Drawing.Point(78, 37)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(41, 12)
        Me.Label23.TabIndex = 41
        Me.Label23.Text = "バンク"
        'Label22
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.Location = New System.Drawing.Point(78, 3)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(41, 12)
        Me.Label22.TabIndex = 41
        Me.Label22.Text = "バンク"
        'CmbBox_バンク設定_SPC1
        Me.CmbBox_バンク設定_SPC1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBox_バンク設定_SPC1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmbBox_バンク設定_SPC1.FormattingEnabled = True
        Me.CmbBox_バンク設定_SPC1.Location = New System.Drawing.Point(80, 15)
        Me.CmbBox_バンク設定_SPC1.MaxDropDownItems = 50
        Me.CmbBox_バンク設定_SPC1.Name = "CmbBox_バンク設定_SPC1"
        Me.CmbBox_バンク設定_SPC1.Size = New System.Drawing.Size(55, 20)
        Me.CmbBox_バンク設定_SPC1.TabIndex = 40
        'CmbBox_バンク設定_SPC2
        Me.CmbBox_バンク設定_SPC2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBox_バンク設定_SPC2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmbBox_バンク設定_SPC2.FormattingEnabled = True
        Me.CmbBox_バンク設定_SPC2.Location = New System.Drawing.Point(80, 50)
        Me.CmbBox_バンク設定_SPC2.MaxDropDownItems = 50
        Me.CmbBox_バンク設定_SPC2.Name = "CmbBox_バンク設定_SPC2"
        Me.CmbBox_バンク設定_SPC2.Size = New System.Drawing.Size(55, 20)
        Me.CmbBox_バンク設定_SPC2.TabIndex = 40
        'TabPage6_設定
        Me.TabPage6_設定.BackColor = System.Drawing.Color.White
        Me.TabPage6_設定.Controls.Add(Me.Label29)
        Me.TabPage6_設定.Controls.Add(Me.Button_B00_逆アセ_特殊)
        Me.TabPage6_設定.Controls.Add(Me.Button_アセンブラ表示_特殊)
        Me.TabPage6_設定.Controls.Add(Me.CmbBox_サイズ設定_特殊)
        Me.TabPage6_設定.Controls.Add(Me.Label16)
        Me.TabPage6_設定.Controls.Add(Me.CmbBox_アドレス設定_特殊)
        Me.TabPage6_設定.Controls.Add(Me.Label17)
        Me.TabPage6_設定.Controls.Add(Me.Label18)
        Me.TabPage6_設定.Controls.Add(Me.CmbBox_バンク設定_特殊)
        Me.TabPage6_設定.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6_設定.Name = "TabPage6_設定"
        Me.TabPage6_設定.Size = New System.Drawing.Size(336, 102)
        Me.TabPage6_設定.TabIndex = 3
        Me.TabPage6_設定.Text = "  特殊  "
        'Label29
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(29, 36)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(45, 12)
        Me.Label29.TabIndex = 49
        Me.Label29.Text = "LINEAR"
        'Button_B00_逆アセ_特殊
        Me.Button_B00_逆アセ_特殊.Location = New System.Drawing.Point(272, 75)
        Me.Button_B00_逆アセ_特殊.Name = "Button_B00_逆アセ_特殊"
        Me.Button_B00_逆アセ_特殊.Size = New System.Drawing.Size(55, 23)
        Me.Button_B00_逆アセ_特殊.TabIndex = 48
        Me.Button_B00_逆アセ_特殊.Text = "00:8000"
        Me.Button_B00_逆アセ_特殊.UseVisualStyleBackColor = True
        'Button_アセンブラ表示_特殊
        Me.Button_アセンブラ表示_特殊.Location = New System.Drawing.Point(6, 75)
        Me.Button_アセンブラ表示_特殊.Name = "Button_アセンブラ表示_特殊"
        Me.Button_アセンブラ表示_特殊.Size = New System.Drawing.Size(260, 23)
        Me.Button_アセンブラ表示_特殊.TabIndex = 37
        Me.Button_アセンブラ表示_特殊.Text = "逆アセンブル 開始"
        Me.Button_アセンブラ表示_特殊.UseVisualStyleBackColor = True
        'CmbBox_サイズ設定_特殊
        Me.CmbBox_サイズ設定_特殊.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBox_サイズ設定_特殊.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmbBox_サイズ設定_特殊.FormattingEnabled = True
        Me.CmbBox_サイズ設定_特殊.Location = New System.Drawing.Point(217, 32)
        Me.CmbBox_サイズ設定_特殊.MaxDropDownItems = 50
        Me.CmbBox_サイズ設定_特殊.Name = "CmbBox_サイズ設定_特殊"
        Me.CmbBox_サイズ設定_特殊.Size = New System.Drawing.Size(110, 20)
        Me.CmbBox_サイズ設定_特殊.TabIndex = 35
        'Label16
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.Location = New System.Drawing.Point(215, 17)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(41, 12)
        Me.Label16.TabIndex = 34
        Me.Label16.Text = "サイズ"
        'CmbBox_アドレス設定_特殊
        Me.CmbBox_アドレス設定_特殊.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBox_アドレス設定_特殊.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmbBox_アドレス設定_特殊.FormattingEnabled = True
        Me.CmbBox_アドレス設定_特殊.Location = New System.Drawing.Point(141, 32)
        Me.CmbBox_アドレス設定_特殊.MaxDropDownItems = 50
        Me.CmbBox_アドレス設定_特殊.Name = "CmbBox_アドレス設定_特殊"
        Me.CmbBox_アドレス設定_特殊.Size = New System.Drawing.Size(70, 20)
        Me.CmbBox_アドレス設定_特殊.TabIndex = 36
        'Label17
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.Location = New System.Drawing.Point(139, 17)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(53, 12)
        Me.Label17.TabIndex = 33
        Me.Label17.Text = "アドレス"
        'Label18
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.Location = New System.Drawing.Point(78, 17)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(41, 12)
        Me.Label18.TabIndex = 32
        Me.Label18.Text = "バンク"
        'CmbBox_バンク設定_特殊
        Me.CmbBox_バンク設定_特殊.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBox_バンク設定_特殊.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmbBox_バンク設定_特殊.FormattingEnabled = True
        Me.CmbBox_バンク設定_特殊.Location = New System.Drawing.Point(80, 32)
        Me.CmbBox_バンク設定_特殊.MaxDropDownItems = 50
        Me.CmbBox_バンク設定_特殊.Name = "CmbBox_バンク設定_特殊"
        Me.CmbBox_バンク設定_特殊.Size = New System.Drawing.Size(55, 20)
        Me.CmbBox_バンク設定_特殊.TabIndex = 31
        'GroupBox1
        Me.GroupBox1.Controls.Add(Me.RadioButton_auto)
        Me.GroupBox1.Controls.Add(Me.RadioButton_8bit)
        Me.GroupBox1.Controls.Add(Me.RadioButton_16bit)
        Me.GroupBox1.Location = New System.Drawing.Point(354, 22)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(73, 84)
        Me.GroupBox1.TabIndex = 21
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "A X Y Reg"
        'RadioButton_auto
        Me.RadioButton_auto.AutoSize = True
        Me.RadioButton_auto.Checked = True
        Me.RadioButton_auto.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_auto.Location = New System.Drawing.Point(6, 18)
        Me.RadioButton_auto.Name = "RadioButton_auto"
        Me.RadioButton_auto.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton_auto.TabIndex = 2
        Me.RadioButton_auto.TabStop = True
        Me.RadioButton_auto.Text = "AUTO"
        Me.RadioButton_auto.UseVisualStyleBackColor = True
        'RadioButton_8bit
        Me.RadioButton_8bit.AutoSize = True
        Me.RadioButton_8bit.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_8bit.Location = New System.Drawing.Point(6, 62)
        Me.RadioButton_8bit.Name = "RadioButton_8bit"
        Me.RadioButton_8bit.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton_8bit.TabIndex = 1
        Me.RadioButton_8bit.Text = "8bit"
        Me.RadioButton_8bit.UseVisualStyleBackColor = True
        'RadioButton_16bit
        Me.RadioButton_16bit.AutoSize = True
        Me.RadioButton_16bit.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_16bit.Location = New System.Drawing.Point(6, 40)
        Me.RadioButton_16bit.Name = "RadioButton_16bit"
        Me.RadioButton_16bit.Size = New System.Drawing.Size(53, 16)
        Me.RadioButton_16bit.TabIndex = 0
        Me.RadioButton_16bit.Text = "16bit"
        Me.RadioButton_16bit.UseVisualStyleBackColor = True
        'Button_検索表示非表示
        Me.Button_検索表示非表示.Location = New System.Drawing.Point(356, 112)
        Me.Button_検索表示非表示.Name = "Button_検索表示非表示"
        Me.Button_検索表示非表示.Size = New System.Drawing.Size(73, 23)
        Me.Button_検索表示非表示.TabIndex = 19
        Me.Button_検索表示非表示.Text = "検索 >>"
        Me.Button_検索表示非表示.UseVisualStyleBackColor = True
        'TextBox_リスト4_マーキング2
        Me.TextBox_リスト4_マーキング2.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox_リスト4_マーキング2.Enabled = False
        Me.TextBox_リスト4_マーキング2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_リスト4_マーキング2.Location = New System.Drawing.Point(42, 27)
        Me.TextBox_リスト4_マーキング2.Name = "TextBox_リスト4_マーキング2"
        Me.TextBox_リスト4_マーキング2.ReadOnly = True
        Me.TextBox_リスト4_マーキング2.Size = New System.Drawing.Size(47, 19)
        Me.TextBox_リスト4_マーキング2.TabIndex = 5
        'Label_リストからリスト3
        Me.Label_リストからリスト3.AutoSize = True
        Me.Label_リストからリスト3.Enabled = False
        Me.Label_リストからリスト3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_リストからリスト3.Location = New System.Drawing.Point(286, 8)
        Me.Label_リストからリスト3.Name = "Label_リストからリスト3"
        Me.Label_リストからリスト3.Size = New System.Drawing.Size(137, 12)
        Me.Label_リストからリスト3.TabIndex = 0
        Me.Label_リストからリスト3.Text = "L-(--:----) → --:----"
        'CheckBox_検索毎にクリア
        Me.CheckBox_検索毎にクリア.AutoSize = True
        Me.CheckBox_検索毎にクリア.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CheckBox_検索毎にクリア.Location = New System.Drawing.Point(5, 324)
        Me.CheckBox_検索毎にクリア.Name = "CheckBox_検索毎にクリア"
        Me.CheckBox_検索毎にクリア.Size = New System.Drawing.Size(135, 15)
        Me.CheckBox_検索毎にクリア.TabIndex = 34
        Me.CheckBox_検索毎にクリア.Text = "検索毎にリストをクリアする"
        Me.CheckBox_検索毎にクリア.UseVisualStyleBackColor = True
        'Label_RAND_OPCR_8
        Me.Label_RAND_OPCR_8.AutoSize = True
        Me.Label_RAND_OPCR_8.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_RAND_OPCR_8.Location = New System.Drawing.Point(90, 246)
        Me.Label_RAND_OPCR_8.Name = "Label_RAND_OPCR_8"
        Me.Label_RAND_OPCR_8.Size = New System.Drawing.Size(29, 11)
        Me.Label_RAND_OPCR_8.TabIndex = 27
        Me.Label_RAND_OPCR_8.Text = "RAND"
        'TextBox_リスト4_マーキング1
        Me.TextBox_リスト4_マーキング1.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox_リスト4_マーキング1.Enabled = False
        Me.TextBox_リスト4_マーキング1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_リスト4_マーキング1.Location = New System.Drawing.Point(42, 5)
        Me.TextBox_リスト4_マーキング1.Name = "TextBox_リスト4_マーキング1"
        Me.TextBox_リスト4_マーキング1.ReadOnly = True
        Me.TextBox_リスト4_マーキング1.Size = New System.Drawing.Size(47, 19)
        Me.TextBox_リスト4_マーキング1.TabIndex = 2
        'TextBox_リスト4_アドレスジャンプ
        Me.TextBox_リスト4_アドレスジャンプ.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_リスト4_アドレスジャンプ.Enabled = False
        Me.TextBox_リスト4_アドレスジャンプ.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_リスト4_アドレスジャンプ.Location = New System.Drawing.Point(324, 27)
        Me.TextBox_リスト4_アドレスジャンプ.MaxLength = 7
        Me.TextBox_リスト4_アドレスジャンプ.Name = "TextBox_リスト4_アドレスジャンプ"
        Me.TextBox_リスト4_アドレスジャンプ.Size = New System.Drawing.Size(48, 19)
        Me.TextBox_リスト4_アドレスジャンプ.TabIndex = 7
        'Button_リスト4_マーキング戻る2
        Me.Button_リスト4_マーキング戻る2.Enabled = False
        Me.Button_リスト4_マーキング戻る2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_リスト4_マーキング戻る2.Location = New System.Drawing.Point(115, 25)
        Me.Button_リスト4_マーキング戻る2.Name = "Button_リスト4_マーキング戻る2"
        Me.Button_リスト4_マーキング戻る2.Size = New System.Drawing.Size(25, 23)
        Me.Button_リスト4_マーキング戻る2.TabIndex = 6
        Me.Button_リスト4_マーキング戻る2.Text = "<<"
        Me.Button_リスト4_マーキング戻る2.UseVisualStyleBackColor = True
        'ListView_リスト3_アセンブラ表示
        Me.ListView_リスト3_アセンブラ表示.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ListView_リスト3_アセンブラ表示.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15})
        Me.ListView_リスト3_アセンブラ表示.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView_リスト3_アセンブラ表示.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListView_リスト3_アセンブラ表示.FullRowSelect = True
        Me.ListView_リスト3_アセンブラ表示.HideSelection = False
        Me.ListView_リスト3_アセンブラ表示.Location = New System.Drawing.Point(1, 49)
        Me.ListView_リスト3_アセンブラ表示.MultiSelect = False
        Me.ListView_リスト3_アセンブラ表示.Name = "ListView_リスト3_アセンブラ表示"
        Me.ListView_リスト3_アセンブラ表示.Size = New System.Drawing.Size(425, 384)
        Me.ListView_リスト3_アセンブラ表示.TabIndex = 8
        Me.ListView_リスト3_アセンブラ表示.UseCompatibleStateImageBehavior = False
        Me.ListView_リスト3_アセンブラ表示.View = System.Windows.Forms.View.Details
        'ColumnHeader11
        Me.ColumnHeader11.Text = "Add"
        Me.ColumnHeader11.Width = 55
        'ColumnHeader12
        Me.ColumnHeader12.Text = "OPC+OPR"
        Me.ColumnHeader12.Width = 80
        'ColumnHeader13
        Me.ColumnHeader13.Text = "Mne1"
        Me.ColumnHeader13.Width = 45
        'ColumnHeader14
        Me.ColumnHeader14.Text = "Mne2"
        Me.ColumnHeader14.Width = 72
        'ColumnHeader15
        Me.ColumnHeader15.Text = "Other"
        Me.ColumnHeader15.Width = 150
        'ContextMenuStrip1
        Me.ContextMenuStrip1.BackColor = System.Drawing.SystemColors.Window
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_JSR, Me.ToolStripMenuItem_JMP, Me.ToolStripMenuItem1_分岐, Me.ToolStripSeparator1, Me.TSMenuItem_リスト内検索, Me.ToolStripSeparator8, Me.TSMenu_再逆アセ部分, Me.ToolStripSeparator9, Me.ToolStripMenuItem_M1, Me.ToolStripMenuItem_M2, Me.ToolStripMenuItem_M1M2, Me.ToolStripMenuItem_BM, Me.ToolStripSeparator2, Me.ToolStripMenuItem_行挿入, Me.行削除ToolStripMenuItem, Me.ToolStripSeparator5, Me.選択行コピーToolStripMenuItem, Me.選択リストコピーToolStripMenuItem, Me.ToolStripSeparator6, Me.ニーモニック詳細ToolStripMenuItem, Me.ToolStripSeparator10, Me.ToolStripMenuItem_チェック青, Me.ToolStripMenuItem_チェック赤, Me.ToolStripMenuItem1_チェック黄, Me.ToolStripMenuItem_チェック外す})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.ShowImageMargin = False
        Me.ContextMenuStrip1.ShowItemToolTips = False
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(246, 442)
        'ToolStripMenuItem_JSR
        Me.ToolStripMenuItem_JSR.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_JSR_1, Me.ToolStripMenuItem_JSR_2, Me.ToolStripMenuItem_JSR_3, Me.ToolStripMenuItem_JSR_4})
        Me.ToolStripMenuItem_JSR.Name = "ToolStripMenuItem_JSR"
        Me.ToolStripMenuItem_JSR.Size = New System.Drawing.Size(245, 22)
        Me.ToolStripMenuItem_JSR.Text = "JSR/JSL元を検索"
        'ToolStripMenuItem_JSR_1
        Me.ToolStripMenuItem_JSR_1.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_JSR_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_JSR_1.Name = "ToolStripMenuItem_JSR_1"
        Me.ToolStripMenuItem_JSR_1.ShowShortcutKeys = False
        Me.ToolStripMenuItem_JSR_1.Size = New System.Drawing.Size(91, 22)
        Me.ToolStripMenuItem_JSR_1.Text = "±0"
        'ToolStripMenuItem_JSR_2
        Me.ToolStripMenuItem_JSR_2.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_JSR_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_JSR_2.Name = "ToolStripMenuItem_JSR_2"
        Me.ToolStripMenuItem_JSR_2.ShowShortcutKeys = False
        Me.ToolStripMenuItem_JSR_2.Size = New System.Drawing.Size(91, 22)
        Me.ToolStripMenuItem_JSR_2.Text = "＋1"
        'ToolStripMenuItem_JSR_3
        Me.ToolStripMenuItem_JSR_3.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_JSR_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_JSR_3.Name = "ToolStripMenuItem_JSR_3"
        Me.ToolStripMenuItem_JSR_3.ShowShortcutKeys = False
        Me.ToolStripMenuItem_JSR_3.Size = New System.Drawing.Size(91, 22)
        Me.ToolStripMenuItem_JSR_3.Text = "＋2"
        'ToolStripMenuItem_JSR_4
        Me.ToolStripMenuItem_JSR_4.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_JSR_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_JSR_4.Name = "ToolStripMenuItem_JSR_4"
        Me.ToolStripMenuItem_JSR_4.Size = New System.Drawing.Size(91, 22)
        Me.ToolStripMenuItem_JSR_4.Text = "＋3"
        'ToolStripMenuItem_JMP
        Me.ToolStripMenuItem_JMP.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_JMP_1, Me.ToolStripMenuItem_JMP_2, Me.ToolStripMenuItem_JMP_3, Me.ToolStripMenuItem_JMP_4})
        Me.ToolStripMenuItem_JMP.Name = "ToolStripMenuItem_JMP"
        Me.ToolStripMenuItem_JMP.Size = New System.Drawing.Size(245, 22)
        Me.ToolStripMenuItem_JMP.Text = "JMP/JML元を検索"
        'ToolStripMenuItem_JMP_1
        Me.ToolStripMenuItem_JMP_1.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_JMP_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_JMP_1.Name = "ToolStripMenuItem_JMP_1"
        Me.ToolStripMenuItem_JMP_1.ShowShortcutKeys = False
        Me.ToolStripMenuItem_JMP_1.Size = New System.Drawing.Size(152, 22)
        Me.ToolStripMenuItem_JMP_1.Text = "±0"
        'ToolStripMenuItem_JMP_2
        Me.ToolStripMenuItem_JMP_2.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_JMP_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_JMP_2.Name = "ToolStripMenuItem_JMP_2"
        Me.ToolStripMenuItem_JMP_2.ShowShortcutKeys = False
        Me.ToolStripMenuItem_JMP_2.Size = New System.Drawing.Size(152, 22)
        Me.ToolStripMenuItem_JMP_2.Text = "＋1"
        'ToolStripMenuItem_JMP_3
        Me.ToolStripMenuItem_JMP_3.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_JMP_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_JMP_3.Name = "ToolStripMenuItem_JMP_3"
        Me.ToolStripMenuItem_JMP_3.ShowShortcutKeys = False
        Me.ToolStripMenuItem_JMP_3.Size = New System.Drawing.Size(152, 22)
        Me.ToolStripMenuItem_JMP_3.Text = "＋2"
        'ToolStripMenuItem_JMP_4
        Me.ToolStripMenuItem_JMP_4.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_JMP_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_JMP_4.Name = "ToolStripMenuItem_JMP_4"
        Me.ToolStripMenuItem_JMP_4.Size = New System.Drawing.Size(152, 22)
        Me.ToolStripMenuItem_JMP_4.Text = "＋3"
        'ToolStripMenuItem1_分岐
        Me.ToolStripMenuItem1_分岐.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_分岐_1, Me.ToolStripMenuItem_分岐_2, Me.ToolStripMenuItem_分岐_3, Me.ToolStripMenuItem_分岐_4})
        Me.ToolStripMenuItem1_分岐.Name = "ToolStripMenuItem1_分岐"
        Me.ToolStripMenuItem1_分岐.Size = New System.Drawing.Size(245, 22)
        Me.ToolStripMenuItem1_分岐.Text = "分岐元を検索"
        'ToolStripMenuItem_分岐_1
        Me.ToolStripMenuItem_分岐_1.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_分岐_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_分岐_1.Name = "ToolStripMenuItem_分岐_1"
        Me.ToolStripMenuItem_分岐_1.ShowShortcutKeys = False
        Me.ToolStripMenuItem_分岐_1.Size = New System.Drawing.Size(152, 22)
        Me.ToolStripMenuItem_分岐_1.Text = "±0"
        'ToolStripMenuItem_分岐_2
        Me.ToolStripMenuItem_分岐_2.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_分岐_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_分岐_2.Name = "ToolStripMenuItem_分岐_2"
        Me.ToolStripMenuItem_分岐_2.ShowShortcutKeys = False
        Me.ToolStripMenuItem_分岐_2.Size = New System.Drawing.Size(152, 22)
        Me.ToolStripMenuItem_分岐_2.Text = "＋1"
        'ToolStripMenuItem_分岐_3
        Me.ToolStripMenuItem_分岐_3.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_分岐_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_分岐_3.Name = "ToolStripMenuItem_分岐_3"
        Me.ToolStripMenuItem_分岐_3.ShowShortcutKeys = False
        Me.ToolStripMenuItem_分岐_3.Size = New System.Drawing.Size(152, 22)
        Me.ToolStripMenuItem_分岐_3.Text = "＋2"
        'ToolStripMenuItem_分岐_4
        Me.ToolStripMenuItem_分岐_4.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStripMenuItem_分岐_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem_分岐_4.Name = "ToolStripMenuItem_分岐_4"
        Me.ToolStripMenuItem_分岐_4.Size = New System.Drawing.Size(152, 22)
        Me.ToolStripMenuItem_分岐_4.Text = "＋3"
        'ToolStripSeparator1
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(242, 6)
        'TSMenuItem_リスト内検索
        Me.TSMenuItem_リスト内検索.Name = "TSMenuItem_リスト内検索"
        Me.TSMenuItem_リスト内検索.Size = New System.Drawing.Size(245, 22)
        Me.TSMenuItem_リスト内検索.Text = "リスト内検索"
        'ToolStripSeparator8
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(242, 6)
        'TSMenu_再逆アセ部分
        Me.TSMenu_再逆アセ部分.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMenu_部分_0, Me.TSMenu_部分_1, Me.TSMenu_部分_2, Me.TSMenu_部分_3})
        Me.TSMenu_再逆アセ部分.Name = "TSMenu_再逆アセ部分"
        Me.TSMenu_再逆アセ部分.Size = New System.Drawing.Size(245, 22)
        Me.TSMenu_再逆アセ部分.Text = "再逆アセンブル"
        'TSMenu_部分_0
        Me.TSMenu_部分_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TSMenu_部分_0.Name = "TSMenu_部分_0"
        Me.TSMenu_部分_0.Size = New System.Drawing.Size(91, 22)
        Me.TSMenu_部分_0.Text = "±0"
        'TSMenu_部分_1
        Me.TSMenu_部分_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TSMenu_部分_1.Name = "TSMenu_部分_1"
        Me.TSMenu_部分_1.Size = New System.Drawing.Size(91, 22)
        Me.TSMenu_部分_1.Text = "＋1"
        'TSMenu_部分_2
        Me.TSMenu_部分_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TSMenu_部分_2.Name = "TSMenu_部分_2"
        Me.TSMenu_部分_2.Size = New System.Drawing.Size(91, 22)
        Me.TSMenu_部分_2.Text = "＋2"
        'TSMenu_部分_3
        Me.TSMenu_部分_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TSMenu_部分_3.Name = "TSMenu_部分_3"
        Me.TSMenu_部分_3.Size = New System.Drawing.Size(91, 22)
        Me.TSMenu_部分_3.Text = "＋3"
        'ToolStripSeparator9
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(242, 6)
        'ToolStripMenuItem_M1
        Me.ToolStripMenuItem_M1.Name = "ToolStripMenuItem_M1"
        Me.ToolStripMenuItem_M1.Size = New System.Drawing.Size(245, 22)
        Me.ToolStripMenuItem_M1.Text = "[M1]アドレスをメモリー"
        'ToolStripMenuItem_M2
        Me.ToolStripMenuItem_M2.Name = "ToolStripMenuItem_M2"
        Me.ToolStripMenuItem_M2.Size = New System.Drawing.Size(245, 22)
        Me.ToolStripMenuItem_M2.Text = "[M2]アドレスをメモリー"
        'ToolStripMenuItem_M1M2
        Me.ToolStripMenuItem_M1M2.Name = "ToolStripMenuItem_M1M2"
        Me.ToolStripMenuItem_M1M2.Size = New System.Drawing.Size(245, 22)
        Me.ToolStripMenuItem_M1M2.Text = "[M1]/[M2]を切り替える"
    End Sub

End Class
