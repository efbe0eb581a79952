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
        Me.CkBox_出力_リスト2 = New System.Windows.Forms.CheckBox()
        Me.CkBox_出力_リスト1 = New System.Windows.Forms.CheckBox()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.RB_TXT形式 = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label_PLAY = New System.Windows.Forms.Label()
        Me.Label_INIT = New System.Windows.Forms.Label()
        Me.Label_TMC = New System.Windows.Forms.Label()
        Me.Label_TAM = New System.Windows.Forms.Label()
        Me.Label_STACK = New System.Windows.Forms.Label()
        Me.Label_LOAD = New System.Windows.Forms.Label()
        Me.Label_曲数 = New System.Windows.Forms.Label()
        Me.TextBox_PLAY = New System.Windows.Forms.TextBox()
        Me.TextBox_TMC = New System.Windows.Forms.TextBox()
        Me.TextBox_TAM = New System.Windows.Forms.TextBox()
        Me.TextBox_INIT = New System.Windows.Forms.TextBox()
        Me.TextBox_STACK = New System.Windows.Forms.TextBox()
        Me.TextBox_LOAD = New System.Windows.Forms.TextBox()
        Me.TextBox_曲数 = New System.Windows.Forms.TextBox()
        Me.CB_ヘッダあり = New System.Windows.Forms.CheckBox()
        Me.RB_BIN形式 = New System.Windows.Forms.RadioButton()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.GB_出力リスト.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Lbl_プログレス
        '
        Me.Lbl_プログレス.AutoSize = True
        Me.Lbl_プログレス.Location = New System.Drawing.Point(180, 188)
        Me.Lbl_プログレス.Name = "Lbl_プログレス"
        Me.Lbl_プログレス.Size = New System.Drawing.Size(17, 12)
        Me.Lbl_プログレス.TabIndex = 10
        Me.Lbl_プログレス.Text = "0%"
        '
        'Btn_保存
        '
        Me.Btn_保存.Location = New System.Drawing.Point(211, 183)
        Me.Btn_保存.Name = "Btn_保存"
        Me.Btn_保存.Size = New System.Drawing.Size(82, 23)
        Me.Btn_保存.TabIndex = 2
        Me.Btn_保存.Text = "保存"
        Me.Btn_保存.UseVisualStyleBackColor = True
        '
        'GB_出力リスト
        '
        Me.GB_出力リスト.Controls.Add(Me.CkBox_出力_リスト2)
        Me.GB_出力リスト.Controls.Add(Me.CkBox_出力_リスト1)
        Me.GB_出力リスト.Location = New System.Drawing.Point(12, 137)
        Me.GB_出力リスト.Name = "GB_出力リスト"
        Me.GB_出力リスト.Size = New System.Drawing.Size(281, 40)
        Me.GB_出力リスト.TabIndex = 1
        Me.GB_出力リスト.TabStop = False
        Me.GB_出力リスト.Text = "リスト選択"
        '
        'CkBox_出力_リスト2
        '
        Me.CkBox_出力_リスト2.AutoSize = True
        Me.CkBox_出力_リスト2.Location = New System.Drawing.Point(42, 18)
        Me.CkBox_出力_リスト2.Name = "CkBox_出力_リスト2"
        Me.CkBox_出力_リスト2.Size = New System.Drawing.Size(30, 16)
        Me.CkBox_出力_リスト2.TabIndex = 2
        Me.CkBox_出力_リスト2.Text = "2"
        Me.CkBox_出力_リスト2.UseVisualStyleBackColor = True
        '
        'CkBox_出力_リスト1
        '
        Me.CkBox_出力_リスト1.AutoSize = True
        Me.CkBox_出力_リスト1.Location = New System.Drawing.Point(6, 18)
        Me.CkBox_出力_リスト1.Name = "CkBox_出力_リスト1"
        Me.CkBox_出力_リスト1.Size = New System.Drawing.Size(30, 16)
        Me.CkBox_出力_リスト1.TabIndex = 1
        Me.CkBox_出力_リスト1.Text = "1"
        Me.CkBox_出力_リスト1.UseVisualStyleBackColor = True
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
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label_PLAY)
        Me.GroupBox2.Controls.Add(Me.Label_INIT)
        Me.GroupBox2.Controls.Add(Me.Label_TMC)
        Me.GroupBox2.Controls.Add(Me.Label_TAM)
        Me.GroupBox2.Controls.Add(Me.Label_STACK)
        Me.GroupBox2.Controls.Add(Me.Label_LOAD)
        Me.GroupBox2.Controls.Add(Me.Label_曲数)
        Me.GroupBox2.Controls.Add(Me.TextBox_PLAY)
        Me.GroupBox2.Controls.Add(Me.TextBox_TMC)
        Me.GroupBox2.Controls.Add(Me.TextBox_TAM)
        Me.GroupBox2.Controls.Add(Me.TextBox_INIT)
        Me.GroupBox2.Controls.Add(Me.TextBox_STACK)
        Me.GroupBox2.Controls.Add(Me.TextBox_LOAD)
        Me.GroupBox2.Controls.Add(Me.TextBox_曲数)
        Me.GroupBox2.Controls.Add(Me.CB_ヘッダあり)
        Me.GroupBox2.Controls.Add(Me.RB_BIN形式)
        Me.GroupBox2.Controls.Add(Me.RB_TXT形式)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(281, 119)
        Me.GroupBox2.TabIndex = 12
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "形式"
        '
        'Label_PLAY
        '
        Me.Label_PLAY.AutoSize = True
        Me.Label_PLAY.Enabled = False
        Me.Label_PLAY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_PLAY.Location = New System.Drawing.Point(206, 66)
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
        Me.Label_INIT.Location = New System.Drawing.Point(135, 66)
        Me.Label_INIT.Name = "Label_INIT"
        Me.Label_INIT.Size = New System.Drawing.Size(29, 12)
        Me.Label_INIT.TabIndex = 20
        Me.Label_INIT.Text = "INIT"
        '
        'Label_TMC
        '
        Me.Label_TMC.AutoSize = True
        Me.Label_TMC.Enabled = False
        Me.Label_TMC.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_TMC.Location = New System.Drawing.Point(212, 91)
        Me.Label_TMC.Name = "Label_TMC"
        Me.Label_TMC.Size = New System.Drawing.Size(23, 12)
        Me.Label_TMC.TabIndex = 19
        Me.Label_TMC.Text = "TMC"
        '
        'Label_TAM
        '
        Me.Label_TAM.AutoSize = True
        Me.Label_TAM.Enabled = False
        Me.Label_TAM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_TAM.Location = New System.Drawing.Point(141, 91)
        Me.Label_TAM.Name = "Label_TAM"
        Me.Label_TAM.Size = New System.Drawing.Size(23, 12)
        Me.Label_TAM.TabIndex = 19
        Me.Label_TAM.Text = "TAM"
        '
        'Label_STACK
        '
        Me.Label_STACK.AutoSize = True
        Me.Label_STACK.Enabled = False
        Me.Label_STACK.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_STACK.Location = New System.Drawing.Point(58, 91)
        Me.Label_STACK.Name = "Label_STACK"
        Me.Label_STACK.Size = New System.Drawing.Size(35, 12)
        Me.Label_STACK.TabIndex = 19
        Me.Label_STACK.Text = "STACK"
        '
        'Label_LOAD
        '
        Me.Label_LOAD.AutoSize = True
        Me.Label_LOAD.Enabled = False
        Me.Label_LOAD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_LOAD.Location = New System.Drawing.Point(64, 66)
        Me.Label_LOAD.Name = "Label_LOAD"
        Me.Label_LOAD.Size = New System.Drawing.Size(29, 12)
        Me.Label_LOAD.TabIndex = 19
        Me.Label_LOAD.Text = "LOAD"
        '
        'Label_曲数
        '
        Me.Label_曲数.AutoSize = True
        Me.Label_曲数.Enabled = False
        Me.Label_曲数.Location = New System.Drawing.Point(6, 66)
        Me.Label_曲数.Name = "Label_曲数"
        Me.Label_曲数.Size = New System.Drawing.Size(29, 12)
        Me.Label_曲数.TabIndex = 18
        Me.Label_曲数.Text = "曲数"
        '
        'TextBox_PLAY
        '
        Me.TextBox_PLAY.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_PLAY.Enabled = False
        Me.TextBox_PLAY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_PLAY.Location = New System.Drawing.Point(241, 63)
        Me.TextBox_PLAY.MaxLength = 4
        Me.TextBox_PLAY.Name = "TextBox_PLAY"
        Me.TextBox_PLAY.Size = New System.Drawing.Size(30, 19)
        Me.TextBox_PLAY.TabIndex = 17
        Me.TextBox_PLAY.Text = "0000"
        '
        'TextBox_TMC
        '
        Me.TextBox_TMC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_TMC.Enabled = False
        Me.TextBox_TMC.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_TMC.Location = New System.Drawing.Point(241, 88)
        Me.TextBox_TMC.MaxLength = 2
        Me.TextBox_TMC.Name = "TextBox_TMC"
        Me.TextBox_TMC.Size = New System.Drawing.Size(20, 19)
        Me.TextBox_TMC.TabIndex = 16
        Me.TextBox_TMC.Text = "00"
        '
        'TextBox_TAM
        '
        Me.TextBox_TAM.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_TAM.Enabled = False
        Me.TextBox_TAM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_TAM.Location = New System.Drawing.Point(170, 88)
        Me.TextBox_TAM.MaxLength = 2
        Me.TextBox_TAM.Name = "TextBox_TAM"
        Me.TextBox_TAM.Size = New System.Drawing.Size(20, 19)
        Me.TextBox_TAM.TabIndex = 16
        Me.TextBox_TAM.Text = "00"
        '
        'TextBox_INIT
        '
        Me.TextBox_INIT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_INIT.Enabled = False
        Me.TextBox_INIT.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_INIT.Location = New System.Drawing.Point(170, 63)
        Me.TextBox_INIT.MaxLength = 4
        Me.TextBox_INIT.Name = "TextBox_INIT"
        Me.TextBox_INIT.Size = New System.Drawing.Size(30, 19)
        Me.TextBox_INIT.TabIndex = 16
        Me.TextBox_INIT.Text = "0000"
        '
        'TextBox_STACK
        '
        Me.TextBox_STACK.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_STACK.Enabled = False
        Me.TextBox_STACK.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_STACK.Location = New System.Drawing.Point(99, 88)
        Me.TextBox_STACK.MaxLength = 4
        Me.TextBox_STACK.Name = "TextBox_STACK"
        Me.TextBox_STACK.Size = New System.Drawing.Size(30, 19)
        Me.TextBox_STACK.TabIndex = 15
        Me.TextBox_STACK.Text = "CFFF"
        '
        'TextBox_LOAD
        '
        Me.TextBox_LOAD.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_LOAD.Enabled = False
        Me.TextBox_LOAD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_LOAD.Location = New System.Drawing.Point(99, 63)
        Me.TextBox_LOAD.MaxLength = 4
        Me.TextBox_LOAD.Name = "TextBox_LOAD"
        Me.TextBox_LOAD.Size = New System.Drawing.Size(30, 19)
        Me.TextBox_LOAD.TabIndex = 15
        Me.TextBox_LOAD.Text = "0000"
        '
        'TextBox_曲数
        '
        Me.TextBox_曲数.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_曲数.Enabled = False
        Me.TextBox_曲数.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_曲数.Location = New System.Drawing.Point(38, 63)
        Me.TextBox_曲数.MaxLength = 2
        Me.TextBox_曲数.Name = "TextBox_曲数"
        Me.TextBox_曲数.Size = New System.Drawing.Size(20, 19)
        Me.TextBox_曲数.TabIndex = 14
        Me.TextBox_曲数.Text = "FF"
        '
        'CB_ヘッダあり
        '
        Me.CB_ヘッダあり.AutoSize = True
        Me.CB_ヘッダあり.Enabled = False
        Me.CB_ヘッダあり.Location = New System.Drawing.Point(131, 41)
        Me.CB_ヘッダあり.Name = "CB_ヘッダあり"
        Me.CB_ヘッダあり.Size = New System.Drawing.Size(122, 16)
        Me.CB_ヘッダあり.TabIndex = 13
        Me.CB_ヘッダあり.Text = "GBS 簡易ヘッダ付き"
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
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 188)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(164, 10)
        Me.ProgressBar1.TabIndex = 13
        '
        '保存
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(303, 215)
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
    Friend WithEvents CkBox_出力_リスト2 As System.Windows.Forms.CheckBox
    Friend WithEvents CkBox_出力_リスト1 As System.Windows.Forms.CheckBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents RB_TXT形式 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RB_BIN形式 As System.Windows.Forms.RadioButton
    Friend WithEvents Label_PLAY As System.Windows.Forms.Label
    Friend WithEvents Label_INIT As System.Windows.Forms.Label
    Friend WithEvents Label_LOAD As System.Windows.Forms.Label
    Friend WithEvents Label_曲数 As System.Windows.Forms.Label
    Friend WithEvents TextBox_PLAY As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_INIT As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_LOAD As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_曲数 As System.Windows.Forms.TextBox
    Friend WithEvents CB_ヘッダあり As System.Windows.Forms.CheckBox
    Friend WithEvents Label_TMC As System.Windows.Forms.Label
    Friend WithEvents Label_TAM As System.Windows.Forms.Label
    Friend WithEvents Label_STACK As System.Windows.Forms.Label
    Friend WithEvents TextBox_TMC As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_TAM As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_STACK As System.Windows.Forms.TextBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
End Class
