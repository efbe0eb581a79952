<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 行編集
    Inherits System.Windows.Forms.Form

    'Form は Dispose をオーバーライドして、コンポーネントの一覧をクリーンアップします。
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(行編集))
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Btn_クリア = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Btn_行削除 = New System.Windows.Forms.Button()
        Me.Btn_OK = New System.Windows.Forms.Button()
        Me.Btn_編集 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Btn_UP = New System.Windows.Forms.Button()
        Me.Btn_down = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtBox_OPR3 = New System.Windows.Forms.TextBox()
        Me.TxtBox_OPR2 = New System.Windows.Forms.TextBox()
        Me.TxtBox_OPR1 = New System.Windows.Forms.TextBox()
        Me.CkBox_DB = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtBox_other = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtBox_mne2 = New System.Windows.Forms.TextBox()
        Me.TxtBox_mne1 = New System.Windows.Forms.TextBox()
        Me.TxtBox_OPC = New System.Windows.Forms.TextBox()
        Me.TxtBox_add = New System.Windows.Forms.TextBox()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Btn_クリア)
        Me.GroupBox3.Location = New System.Drawing.Point(119, 46)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(78, 40)
        Me.GroupBox3.TabIndex = 58
        Me.GroupBox3.TabStop = False
        '
        'Btn_クリア
        '
        Me.Btn_クリア.Location = New System.Drawing.Point(6, 12)
        Me.Btn_クリア.Name = "Btn_クリア"
        Me.Btn_クリア.Size = New System.Drawing.Size(66, 23)
        Me.Btn_クリア.TabIndex = 12
        Me.Btn_クリア.Text = "クリア"
        Me.Btn_クリア.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Btn_行削除)
        Me.GroupBox2.Controls.Add(Me.Btn_OK)
        Me.GroupBox2.Controls.Add(Me.Btn_編集)
        Me.GroupBox2.Location = New System.Drawing.Point(203, 46)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(201, 40)
        Me.GroupBox2.TabIndex = 57
        Me.GroupBox2.TabStop = False
        '
        'Btn_行削除
        '
        Me.Btn_行削除.Location = New System.Drawing.Point(6, 12)
        Me.Btn_行削除.Name = "Btn_行削除"
        Me.Btn_行削除.Size = New System.Drawing.Size(60, 23)
        Me.Btn_行削除.TabIndex = 13
        Me.Btn_行削除.Text = "削除"
        Me.Btn_行削除.UseVisualStyleBackColor = True
        '
        'Btn_OK
        '
        Me.Btn_OK.Location = New System.Drawing.Point(72, 12)
        Me.Btn_OK.Name = "Btn_OK"
        Me.Btn_OK.Size = New System.Drawing.Size(60, 23)
        Me.Btn_OK.TabIndex = 14
        Me.Btn_OK.Text = "上挿入"
        Me.Btn_OK.UseVisualStyleBackColor = True
        '
        'Btn_編集
        '
        Me.Btn_編集.Location = New System.Drawing.Point(138, 12)
        Me.Btn_編集.Name = "Btn_編集"
        Me.Btn_編集.Size = New System.Drawing.Size(60, 23)
        Me.Btn_編集.TabIndex = 15
        Me.Btn_編集.Text = "編集"
        Me.Btn_編集.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Btn_UP)
        Me.GroupBox1.Controls.Add(Me.Btn_down)
        Me.GroupBox1.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(53, 46)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(60, 40)
        Me.GroupBox1.TabIndex = 56
        Me.GroupBox1.TabStop = False
        '
        'Btn_UP
        '
        Me.Btn_UP.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn_UP.Location = New System.Drawing.Point(6, 11)
        Me.Btn_UP.Name = "Btn_UP"
        Me.Btn_UP.Size = New System.Drawing.Size(22, 23)
        Me.Btn_UP.TabIndex = 10
        Me.Btn_UP.Text = "↑"
        Me.Btn_UP.UseVisualStyleBackColor = True
        '
        'Btn_down
        '
        Me.Btn_down.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn_down.Location = New System.Drawing.Point(34, 11)
        Me.Btn_down.Name = "Btn_down"
        Me.Btn_down.Size = New System.Drawing.Size(22, 23)
        Me.Btn_down.TabIndex = 11
        Me.Btn_down.Text = "↓"
        Me.Btn_down.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(96, 10)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(23, 12)
        Me.Label6.TabIndex = 55
        Me.Label6.Text = "OPR"
        '
        'TxtBox_OPR3
        '
        Me.TxtBox_OPR3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtBox_OPR3.Enabled = False
        Me.TxtBox_OPR3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtBox_OPR3.Location = New System.Drawing.Point(117, 25)
        Me.TxtBox_OPR3.MaxLength = 2
        Me.TxtBox_OPR3.Name = "TxtBox_OPR3"
        Me.TxtBox_OPR3.Size = New System.Drawing.Size(20, 19)
        Me.TxtBox_OPR3.TabIndex = 5
        '
        'TxtBox_OPR2
        '
        Me.TxtBox_OPR2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtBox_OPR2.Enabled = False
        Me.TxtBox_OPR2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtBox_OPR2.Location = New System.Drawing.Point(97, 25)
        Me.TxtBox_OPR2.MaxLength = 2
        Me.TxtBox_OPR2.Name = "TxtBox_OPR2"
        Me.TxtBox_OPR2.Size = New System.Drawing.Size(20, 19)
        Me.TxtBox_OPR2.TabIndex = 4
        '
        'TxtBox_OPR1
        '
        Me.TxtBox_OPR1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtBox_OPR1.Enabled = False
        Me.TxtBox_OPR1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtBox_OPR1.Location = New System.Drawing.Point(77, 25)
        Me.TxtBox_OPR1.MaxLength = 2
        Me.TxtBox_OPR1.Name = "TxtBox_OPR1"
        Me.TxtBox_OPR1.Size = New System.Drawing.Size(20, 19)
        Me.TxtBox_OPR1.TabIndex = 3
        '
        'CkBox_DB
        '
        Me.CkBox_DB.AutoSize = True
        Me.CkBox_DB.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CkBox_DB.Location = New System.Drawing.Point(12, 50)
        Me.CkBox_DB.Name = "CkBox_DB"
        Me.CkBox_DB.Size = New System.Drawing.Size(38, 15)
        Me.CkBox_DB.TabIndex = 9
        Me.CkBox_DB.Text = "DB"
        Me.CkBox_DB.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(315, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 12)
        Me.Label5.TabIndex = 54
        Me.Label5.Text = "Other"
        '
        'TxtBox_other
        '
        Me.TxtBox_other.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtBox_other.Location = New System.Drawing.Point(276, 25)
        Me.TxtBox_other.Name = "TxtBox_other"
        Me.TxtBox_other.Size = New System.Drawing.Size(128, 19)
        Me.TxtBox_other.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(223, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 12)
        Me.Label4.TabIndex = 53
        Me.Label4.Text = "Mne2"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(154, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 52
        Me.Label3.Text = "Mne1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(51, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(23, 12)
        Me.Label2.TabIndex = 51
        Me.Label2.Text = "OPC"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(23, 12)
        Me.Label1.TabIndex = 50
        Me.Label1.Text = "Add"
        '
        'TxtBox_mne2
        '
        Me.TxtBox_mne2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtBox_mne2.Location = New System.Drawing.Point(203, 25)
        Me.TxtBox_mne2.Name = "TxtBox_mne2"
        Me.TxtBox_mne2.ReadOnly = True
        Me.TxtBox_mne2.Size = New System.Drawing.Size(67, 19)
        Me.TxtBox_mne2.TabIndex = 7
        '
        'TxtBox_mne1
        '
        Me.TxtBox_mne1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtBox_mne1.Location = New System.Drawing.Point(143, 25)
        Me.TxtBox_mne1.Name = "TxtBox_mne1"
        Me.TxtBox_mne1.ReadOnly = True
        Me.TxtBox_mne1.Size = New System.Drawing.Size(54, 19)
        Me.TxtBox_mne1.TabIndex = 6
        '
        'TxtBox_OPC
        '
        Me.TxtBox_OPC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtBox_OPC.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtBox_OPC.Location = New System.Drawing.Point(51, 25)
        Me.TxtBox_OPC.MaxLength = 2
        Me.TxtBox_OPC.Name = "TxtBox_OPC"
        Me.TxtBox_OPC.Size = New System.Drawing.Size(20, 19)
        Me.TxtBox_OPC.TabIndex = 2
        '
        'TxtBox_add
        '
        Me.TxtBox_add.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtBox_add.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtBox_add.Location = New System.Drawing.Point(12, 25)
        Me.TxtBox_add.MaxLength = 4
        Me.TxtBox_add.Name = "TxtBox_add"
        Me.TxtBox_add.Size = New System.Drawing.Size(33, 19)
        Me.TxtBox_add.TabIndex = 1
        '
        'Form7
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(417, 92)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TxtBox_OPR3)
        Me.Controls.Add(Me.TxtBox_OPR2)
        Me.Controls.Add(Me.TxtBox_OPR1)
        Me.Controls.Add(Me.CkBox_DB)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtBox_other)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtBox_mne2)
        Me.Controls.Add(Me.TxtBox_mne1)
        Me.Controls.Add(Me.TxtBox_OPC)
        Me.Controls.Add(Me.TxtBox_add)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form7"
        Me.Text = "挿入/編集/削除"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Btn_クリア As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Btn_行削除 As System.Windows.Forms.Button
    Friend WithEvents Btn_OK As System.Windows.Forms.Button
    Friend WithEvents Btn_編集 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Btn_UP As System.Windows.Forms.Button
    Friend WithEvents Btn_down As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtBox_OPR3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBox_OPR2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBox_OPR1 As System.Windows.Forms.TextBox
    Friend WithEvents CkBox_DB As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtBox_other As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtBox_mne2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBox_mne1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBox_OPC As System.Windows.Forms.TextBox
    Friend WithEvents TxtBox_add As System.Windows.Forms.TextBox
End Class
