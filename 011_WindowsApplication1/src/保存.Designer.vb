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
        Me.Lbl_プログレス = New System.Windows.Forms.Label()
        Me.Btn_保存 = New System.Windows.Forms.Button()
        Me.GB_出力リスト = New System.Windows.Forms.GroupBox()
        Me.CkBox_出力_リスト3 = New System.Windows.Forms.CheckBox()
        Me.CkBox_出力_リスト2 = New System.Windows.Forms.CheckBox()
        Me.CkBox_出力_リスト1 = New System.Windows.Forms.CheckBox()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label_PLAY = New System.Windows.Forms.Label()
        Me.Label_INIT = New System.Windows.Forms.Label()
        Me.Label_サウンド = New System.Windows.Forms.Label()
        Me.Label_BANK数 = New System.Windows.Forms.Label()
        Me.Label_SIZE = New System.Windows.Forms.Label()
        Me.Label_LOAD = New System.Windows.Forms.Label()
        Me.Label_開始バンク = New System.Windows.Forms.Label()
        Me.TextBox_PLAY = New System.Windows.Forms.TextBox()
        Me.TextBox_SOUND = New System.Windows.Forms.TextBox()
        Me.TextBox_BANK数 = New System.Windows.Forms.TextBox()
        Me.TextBox_INIT = New System.Windows.Forms.TextBox()
        Me.TextBox_SIZE = New System.Windows.Forms.TextBox()
        Me.TextBox_LOAD = New System.Windows.Forms.TextBox()
        Me.TextBox_開始BANK = New System.Windows.Forms.TextBox()
        Me.CB_ヘッダあり = New System.Windows.Forms.CheckBox()
        Me.RB_BIN形式 = New System.Windows.Forms.RadioButton()
        Me.RB_TXT形式 = New System.Windows.Forms.RadioButton()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.GB_出力リスト.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Lbl_プログレス
        '
        Me.Lbl_プログレス.AutoSize = True
        Me.Lbl_プログレス.Location = New System.Drawing.Point(203, 185)
        Me.Lbl_プログレス.Name = "Lbl_プログレス"
        Me.Lbl_プログレス.Size = New System.Drawing.Size(17, 12)
        Me.Lbl_プログレス.TabIndex = 7
        Me.Lbl_プログレス.Text = "0%"
        '
        'Btn_保存
        '
        Me.Btn_保存.Location = New System.Drawing.Point(241, 180)
        Me.Btn_保存.Name = "Btn_保存"
        Me.Btn_保存.Size = New System.Drawing.Size(82, 23)
        Me.Btn_保存.TabIndex = 6
        Me.Btn_保存.Text = "保存"
        Me.Btn_保存.UseVisualStyleBackColor = True
        '
        'GB_出力リスト
        '
        Me.GB_出力リスト.Controls.Add(Me.CkBox_出力_リスト3)
        Me.GB_出力リスト.Controls.Add(Me.CkBox_出力_リスト2)
        Me.GB_出力リスト.Controls.Add(Me.CkBox_出力_リスト1)
        Me.GB_出力リスト.Location = New System.Drawing.Point(12, 134)
        Me.GB_出力リスト.Name = "GB_出力リスト"
        Me.GB_出力リスト.Size = New System.Drawing.Size(311, 40)
        Me.GB_出力リスト.TabIndex = 5
        Me.GB_出力リスト.TabStop = False
        Me.GB_出力リスト.Text = "リスト選択"
        '
        'CkBox_出力_リスト3
        '
        Me.CkBox_出力_リスト3.AutoSize = True
        Me.CkBox_出力_リスト3.Location = New System.Drawing.Point(78, 18)
        Me.CkBox_出力_リスト3.Name = "CkBox_出力_リスト3"
        Me.CkBox_出力_リスト3.Size = New System.Drawing.Size(30, 16)
        Me.CkBox_出力_リスト3.TabIndex = 0
        Me.CkBox_出力_リスト3.Text = "3"
        Me.CkBox_出力_リスト3.UseVisualStyleBackColor = True
        '
        'CkBox_出力_リスト2
        '
        Me.CkBox_出力_リスト2.AutoSize = True
        Me.CkBox_出力_リスト2.Location = New System.Drawing.Point(42, 18)
        Me.CkBox_出力_リスト2.Name = "CkBox_出力_リスト2"
        Me.CkBox_出力_リスト2.Size = New System.Drawing.Size(30, 16)
        Me.CkBox_出力_リスト2.TabIndex = 0
        Me.CkBox_出力_リスト2.Text = "2"
        Me.CkBox_出力_リスト2.UseVisualStyleBackColor = True
        '
        'CkBox_出力_リスト1
        '
        Me.CkBox_出力_リスト1.AutoSize = True
        Me.CkBox_出力_リスト1.Location = New System.Drawing.Point(6, 18)
        Me.CkBox_出力_リスト1.Name = "CkBox_出力_リスト1"
        Me.CkBox_出力_リスト1.Size = New System.Drawing.Size(30, 16)
        Me.CkBox_出力_リスト1.TabIndex = 0
        Me.CkBox_出力_リスト1.Text = "1"
        Me.CkBox_出力_リスト1.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label_PLAY)
        Me.GroupBox2.Controls.Add(Me.Label_INIT)
        Me.GroupBox2.Controls.Add(Me.Label_サウンド)
        Me.GroupBox2.Controls.Add(Me.Label_BANK数)
        Me.GroupBox2.Controls.Add(Me.Label_SIZE)
        Me.GroupBox2.Controls.Add(Me.Label_LOAD)
        Me.GroupBox2.Controls.Add(Me.Label_開始バンク)
        Me.GroupBox2.Controls.Add(Me.TextBox_PLAY)
        Me.GroupBox2.Controls.Add(Me.TextBox_SOUND)
        Me.GroupBox2.Controls.Add(Me.TextBox_BANK数)
        Me.GroupBox2.Controls.Add(Me.TextBox_INIT)
        Me.GroupBox2.Controls.Add(Me.TextBox_SIZE)
        Me.GroupBox2.Controls.Add(Me.TextBox_LOAD)
        Me.GroupBox2.Controls.Add(Me.TextBox_開始BANK)
        Me.GroupBox2.Controls.Add(Me.CB_ヘッダあり)
        Me.GroupBox2.Controls.Add(Me.RB_BIN形式)
        Me.GroupBox2.Controls.Add(Me.RB_TXT形式)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(311, 116)
        Me.GroupBox2.TabIndex = 14
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "形式"
        '
        'Label_PLAY
        '
        Me.Label_PLAY.AutoSize = True
        Me.Label_PLAY.Enabled = False
        Me.Label_PLAY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_PLAY.Location = New System.Drawing.Point(167, 66)
        Me.Label_PLAY.Name = "Label_PLAY"
        Me.Label_PLAY.Size = New System.Drawing.Size(29, 12)
        Me.Label_PLAY.TabIndex = 21
        Me.Label_PLAY.Text = "PLAY"
        '
        'Label_INIT
        '
        Me.Label_INIT.AutoSize = True
        Me.Label_INIT.Enabled = False
        Me.Label_INIT.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_INIT.Location = New System.Drawing.Point(96, 66)
        Me.Label_INIT.Name = "Label_INIT"
        Me.Label_INIT.Size = New System.Drawing.Size(29, 12)
        Me.Label_INIT.TabIndex = 20
        Me.Label_INIT.Text = "INIT"
        '
        'Label_サウンド
        '
        Me.Label_サウンド.AutoSize = True
        Me.Label_サウンド.Enabled = False
        Me.Label_サウンド.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_サウンド.Location = New System.Drawing.Point(238, 90)
        Me.Label_サウンド.Name = "Label_サウンド"
        Me.Label_サウンド.Size = New System.Drawing.Size(35, 12)
        Me.Label_サウンド.TabIndex = 19
        Me.Label_サウンド.Text = "SOUND"
        '
        'Label_BANK数
        '
        Me.Label_BANK数.AutoSize = True
        Me.Label_BANK数.Enabled = False
        Me.Label_BANK数.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_BANK数.Location = New System.Drawing.Point(167, 90)
        Me.Label_BANK数.Name = "Label_BANK数"
        Me.Label_BANK数.Size = New System.Drawing.Size(41, 12)
        Me.Label_BANK数.TabIndex = 19
        Me.Label_BANK数.Text = "BANK数"
        '
        'Label_SIZE
        '
        Me.Label_SIZE.AutoSize = True
        Me.Label_SIZE.Enabled = False
        Me.Label_SIZE.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_SIZE.Location = New System.Drawing.Point(25, 90)
        Me.Label_SIZE.Name = "Label_SIZE"
        Me.Label_SIZE.Size = New System.Drawing.Size(29, 12)
        Me.Label_SIZE.TabIndex = 19
        Me.Label_SIZE.Text = "SIZE"
        '
        'Label_LOAD
        '
        Me.Label_LOAD.AutoSize = True
        Me.Label_LOAD.Enabled = False
        Me.Label_LOAD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_LOAD.Location = New System.Drawing.Point(25, 65)
        Me.Label_LOAD.Name = "Label_LOAD"
        Me.Label_LOAD.Size = New System.Drawing.Size(29, 12)
        Me.Label_LOAD.TabIndex = 19
        Me.Label_LOAD.Text = "LOAD"
        '
        'Label_開始バンク
        '
        Me.Label_開始バンク.AutoSize = True
        Me.Label_開始バンク.Enabled = False
        Me.Label_開始バンク.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_開始バンク.Location = New System.Drawing.Point(96, 90)
        Me.Label_開始バンク.Name = "Label_開始バンク"
        Me.Label_開始バンク.Size = New System.Drawing.Size(41, 12)
        Me.Label_開始バンク.TabIndex = 18
        Me.Label_開始バンク.Text = "S-BANK"
        '
        'TextBox_PLAY
        '
        Me.TextBox_PLAY.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_PLAY.Enabled = False
        Me.TextBox_PLAY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_PLAY.Location = New System.Drawing.Point(202, 63)
        Me.TextBox_PLAY.MaxLength = 4
        Me.TextBox_PLAY.Name = "TextBox_PLAY"
        Me.TextBox_PLAY.Size = New System.Drawing.Size(30, 19)
        Me.TextBox_PLAY.TabIndex = 17
        Me.TextBox_PLAY.Text = "0000"
        '
        'TextBox_SOUND
        '
        Me.TextBox_SOUND.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_SOUND.Enabled = False
        Me.TextBox_SOUND.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_SOUND.Location = New System.Drawing.Point(279, 87)
        Me.TextBox_SOUND.MaxLength = 2
        Me.TextBox_SOUND.Name = "TextBox_SOUND"
        Me.TextBox_SOUND.Size = New System.Drawing.Size(20, 19)
        Me.TextBox_SOUND.TabIndex = 16
        Me.TextBox_SOUND.Text = "00"
        '
        'TextBox_BANK数
        '
        Me.TextBox_BANK数.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_BANK数.Enabled = False
        Me.TextBox_BANK数.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_BANK数.Location = New System.Drawing.Point(212, 87)
        Me.TextBox_BANK数.MaxLength = 2
        Me.TextBox_BANK数.Name = "TextBox_BANK数"
        Me.TextBox_BANK数.Size = New System.Drawing.Size(20, 19)
        Me.TextBox_BANK数.TabIndex = 16
        Me.TextBox_BANK数.Text = "00"
        '
        'TextBox_INIT
        '
        Me.TextBox_INIT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_INIT.Enabled = False
        Me.TextBox_INIT.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_INIT.Location = New System.Drawing.Point(131, 62)
        Me.TextBox_INIT.MaxLength = 4
        Me.TextBox_INIT.Name = "TextBox_INIT"
        Me.TextBox_INIT.Size = New System.Drawing.Size(30, 19)
        Me.TextBox_INIT.TabIndex = 16
        Me.TextBox_INIT.Text = "0000"
        '
        'TextBox_SIZE
        '
        Me.TextBox_SIZE.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_SIZE.Enabled = False
        Me.TextBox_SIZE.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_SIZE.Location = New System.Drawing.Point(60, 87)
        Me.TextBox_SIZE.MaxLength = 4
        Me.TextBox_SIZE.Name = "TextBox_SIZE"
        Me.TextBox_SIZE.Size = New System.Drawing.Size(30, 19)
        Me.TextBox_SIZE.TabIndex = 15
        Me.TextBox_SIZE.Text = "8000"
        '
        'TextBox_LOAD
        '
        Me.TextBox_LOAD.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_LOAD.Enabled = False
        Me.TextBox_LOAD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_LOAD.Location = New System.Drawing.Point(60, 62)
        Me.TextBox_LOAD.MaxLength = 4
        Me.TextBox_LOAD.Name = "TextBox_LOAD"
        Me.TextBox_LOAD.Size = New System.Drawing.Size(30, 19)
        Me.TextBox_LOAD.TabIndex = 15
        Me.TextBox_LOAD.Text = "0000"
        '
        'TextBox_開始BANK
        '
        Me.TextBox_開始BANK.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_開始BANK.Enabled = False
        Me.TextBox_開始BANK.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_開始BANK.Location = New System.Drawing.Point(141, 87)
        Me.TextBox_開始BANK.MaxLength = 2
        Me.TextBox_開始BANK.Name = "TextBox_開始BANK"
        Me.TextBox_開始BANK.Size = New System.Drawing.Size(20, 19)
        Me.TextBox_開始BANK.TabIndex = 14
        Me.TextBox_開始BANK.Text = "00"
        '
        'CB_ヘッダあり
        '
        Me.CB_ヘッダあり.AutoSize = True
        Me.CB_ヘッダあり.Enabled = False
        Me.CB_ヘッダあり.Location = New System.Drawing.Point(131, 41)
        Me.CB_ヘッダあり.Name = "CB_ヘッダあり"
        Me.CB_ヘッダあり.Size = New System.Drawing.Size(120, 16)
        Me.CB_ヘッダあり.TabIndex = 13
        Me.CB_ヘッダあり.Text = "KSS 簡易ヘッダ付き"
        Me.CB_ヘッダあり.UseVisualStyleBackColor = True
        '
        'RB_BIN形式
        '
        Me.RB_BIN形式.AutoSize = True
        Me.RB_BIN形式.Location = New System.Drawing.Point(6, 40)
        Me.RB_BIN形式.Name = "RB_BIN形式"
        Me.RB_BIN形式.Size = New System.Drawing.Size(119, 16)
        Me.RB_BIN形式.TabIndex = 12
        Me.RB_BIN形式.Text = "BIN形式で保存する"
        Me.RB_BIN形式.UseVisualStyleBackColor = True
        '
        'RB_TXT形式
        '
        Me.RB_TXT形式.AutoSize = True
        Me.RB_TXT形式.Checked = True
        Me.RB_TXT形式.Location = New System.Drawing.Point(6, 18)
        Me.RB_TXT形式.Name = "RB_TXT形式"
        Me.RB_TXT形式.Size = New System.Drawing.Size(121, 16)
        Me.RB_TXT形式.TabIndex = 11
        Me.RB_TXT形式.TabStop = True
        Me.RB_TXT形式.Text = "TXT形式で保存する"
        Me.RB_TXT形式.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 187)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(185, 10)
        Me.ProgressBar1.TabIndex = 15
        '
        '保存
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(335, 211)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Lbl_プログレス)
        Me.Controls.Add(Me.Btn_保存)
        Me.Controls.Add(Me.GB_出力リスト)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "保存"
        Me.Text = "保存"
        Me.GB_出力リスト.ResumeLayout(False)
        Me.GB_出力リスト.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Lbl_プログレス As System.Windows.Forms.Label
    Friend WithEvents Btn_保存 As System.Windows.Forms.Button
    Friend WithEvents GB_出力リスト As System.Windows.Forms.GroupBox
    Friend WithEvents CkBox_出力_リスト3 As System.Windows.Forms.CheckBox
    Friend WithEvents CkBox_出力_リスト2 As System.Windows.Forms.CheckBox
    Friend WithEvents CkBox_出力_リスト1 As System.Windows.Forms.CheckBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label_PLAY As System.Windows.Forms.Label
    Friend WithEvents Label_INIT As System.Windows.Forms.Label
    Friend WithEvents Label_サウンド As System.Windows.Forms.Label
    Friend WithEvents Label_BANK数 As System.Windows.Forms.Label
    Friend WithEvents Label_SIZE As System.Windows.Forms.Label
    Friend WithEvents Label_LOAD As System.Windows.Forms.Label
    Friend WithEvents Label_開始バンク As System.Windows.Forms.Label
    Friend WithEvents TextBox_PLAY As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_SOUND As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_BANK数 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_INIT As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_SIZE As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_LOAD As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_開始BANK As System.Windows.Forms.TextBox
    Friend WithEvents CB_ヘッダあり As System.Windows.Forms.CheckBox
    Friend WithEvents RB_BIN形式 As System.Windows.Forms.RadioButton
    Friend WithEvents RB_TXT形式 As System.Windows.Forms.RadioButton
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar

End Class
