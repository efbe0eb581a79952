<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 行編集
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(行編集))
        Me.TxtBox_add = New System.Windows.Forms.TextBox
        Me.TxtBox_OPC = New System.Windows.Forms.TextBox
        Me.TxtBox_mne1 = New System.Windows.Forms.TextBox
        Me.TxtBox_mne2 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtBox_other = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Btn_OK = New System.Windows.Forms.Button
        Me.CkBox_DB = New System.Windows.Forms.CheckBox
        Me.TxtBox_OPR1 = New System.Windows.Forms.TextBox
        Me.TxtBox_OPR2 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Btn_クリア = New System.Windows.Forms.Button
        Me.Btn_down = New System.Windows.Forms.Button
        Me.Btn_UP = New System.Windows.Forms.Button
        Me.Btn_行削除 = New System.Windows.Forms.Button
        Me.Btn_編集 = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'TxtBox_add
        '
        Me.TxtBox_add.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtBox_add.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtBox_add.Location = New System.Drawing.Point(12, 24)
        Me.TxtBox_add.MaxLength = 4
        Me.TxtBox_add.Name = "TxtBox_add"
        Me.TxtBox_add.Size = New System.Drawing.Size(33, 19)
        Me.TxtBox_add.TabIndex = 1
        '
        'TxtBox_OPC
        '
        Me.TxtBox_OPC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtBox_OPC.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtBox_OPC.Location = New System.Drawing.Point(51, 24)
        Me.TxtBox_OPC.MaxLength = 2
        Me.TxtBox_OPC.Name = "TxtBox_OPC"
        Me.TxtBox_OPC.Size = New System.Drawing.Size(20, 19)
        Me.TxtBox_OPC.TabIndex = 2
        '
        'TxtBox_mne1
        '
        Me.TxtBox_mne1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtBox_mne1.Location = New System.Drawing.Point(119, 24)
        Me.TxtBox_mne1.Name = "TxtBox_mne1"
        Me.TxtBox_mne1.ReadOnly = True
        Me.TxtBox_mne1.Size = New System.Drawing.Size(35, 19)
        Me.TxtBox_mne1.TabIndex = 5
        '
        'TxtBox_mne2
        '
        Me.TxtBox_mne2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtBox_mne2.Location = New System.Drawing.Point(160, 24)
        Me.TxtBox_mne2.Name = "TxtBox_mne2"
        Me.TxtBox_mne2.ReadOnly = True
        Me.TxtBox_mne2.Size = New System.Drawing.Size(67, 19)
        Me.TxtBox_mne2.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(23, 12)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Add"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(51, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(23, 12)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "OPC"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(123, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Mne1"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(176, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 12)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Mne2"
        '
        'TxtBox_other
        '
        Me.TxtBox_other.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtBox_other.Location = New System.Drawing.Point(233, 24)
        Me.TxtBox_other.Name = "TxtBox_other"
        Me.TxtBox_other.Size = New System.Drawing.Size(192, 19)
        Me.TxtBox_other.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(303, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 12)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Other"
        '
        'Btn_OK
        '
        Me.Btn_OK.Location = New System.Drawing.Point(62, 12)
        Me.Btn_OK.Name = "Btn_OK"
        Me.Btn_OK.Size = New System.Drawing.Size(50, 23)
        Me.Btn_OK.TabIndex = 13
        Me.Btn_OK.Text = "上挿入"
        Me.Btn_OK.UseVisualStyleBackColor = True
        '
        'CkBox_DB
        '
        Me.CkBox_DB.AutoSize = True
        Me.CkBox_DB.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CkBox_DB.Location = New System.Drawing.Point(12, 49)
        Me.CkBox_DB.Name = "CkBox_DB"
        Me.CkBox_DB.Size = New System.Drawing.Size(38, 15)
        Me.CkBox_DB.TabIndex = 8
        Me.CkBox_DB.Text = "DB"
        Me.CkBox_DB.UseVisualStyleBackColor = True
        '
        'TxtBox_OPR1
        '
        Me.TxtBox_OPR1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtBox_OPR1.Enabled = False
        Me.TxtBox_OPR1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtBox_OPR1.Location = New System.Drawing.Point(72, 24)
        Me.TxtBox_OPR1.MaxLength = 2
        Me.TxtBox_OPR1.Name = "TxtBox_OPR1"
        Me.TxtBox_OPR1.Size = New System.Drawing.Size(20, 19)
        Me.TxtBox_OPR1.TabIndex = 3
        '
        'TxtBox_OPR2
        '
        Me.TxtBox_OPR2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtBox_OPR2.Enabled = False
        Me.TxtBox_OPR2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtBox_OPR2.Location = New System.Drawing.Point(93, 24)
        Me.TxtBox_OPR2.MaxLength = 2
        Me.TxtBox_OPR2.Name = "TxtBox_OPR2"
        Me.TxtBox_OPR2.Size = New System.Drawing.Size(20, 19)
        Me.TxtBox_OPR2.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(80, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(23, 12)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "OPR"
        '
        'Btn_クリア
        '
        Me.Btn_クリア.Location = New System.Drawing.Point(6, 12)
        Me.Btn_クリア.Name = "Btn_クリア"
        Me.Btn_クリア.Size = New System.Drawing.Size(50, 23)
        Me.Btn_クリア.TabIndex = 11
        Me.Btn_クリア.Text = "クリア"
        Me.Btn_クリア.UseVisualStyleBackColor = True
        '
        'Btn_down
        '
        Me.Btn_down.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn_down.Location = New System.Drawing.Point(34, 11)
        Me.Btn_down.Name = "Btn_down"
        Me.Btn_down.Size = New System.Drawing.Size(22, 23)
        Me.Btn_down.TabIndex = 10
        Me.Btn_down.Text = "↓"
        Me.Btn_down.UseVisualStyleBackColor = True
        '
        'Btn_UP
        '
        Me.Btn_UP.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn_UP.Location = New System.Drawing.Point(6, 11)
        Me.Btn_UP.Name = "Btn_UP"
        Me.Btn_UP.Size = New System.Drawing.Size(22, 23)
        Me.Btn_UP.TabIndex = 9
        Me.Btn_UP.Text = "↑"
        Me.Btn_UP.UseVisualStyleBackColor = True
        '
        'Btn_行削除
        '
        Me.Btn_行削除.Location = New System.Drawing.Point(6, 12)
        Me.Btn_行削除.Name = "Btn_行削除"
        Me.Btn_行削除.Size = New System.Drawing.Size(50, 23)
        Me.Btn_行削除.TabIndex = 12
        Me.Btn_行削除.Text = "削除"
        Me.Btn_行削除.UseVisualStyleBackColor = True
        '
        'Btn_編集
        '
        Me.Btn_編集.Location = New System.Drawing.Point(118, 12)
        Me.Btn_編集.Name = "Btn_編集"
        Me.Btn_編集.Size = New System.Drawing.Size(50, 23)
        Me.Btn_編集.TabIndex = 14
        Me.Btn_編集.Text = "編集"
        Me.Btn_編集.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Btn_UP)
        Me.GroupBox1.Controls.Add(Me.Btn_down)
        Me.GroupBox1.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(53, 45)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(60, 40)
        Me.GroupBox1.TabIndex = 21
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Btn_行削除)
        Me.GroupBox2.Controls.Add(Me.Btn_OK)
        Me.GroupBox2.Controls.Add(Me.Btn_編集)
        Me.GroupBox2.Location = New System.Drawing.Point(187, 45)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(174, 40)
        Me.GroupBox2.TabIndex = 22
        Me.GroupBox2.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Btn_クリア)
        Me.GroupBox3.Location = New System.Drawing.Point(119, 45)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(62, 40)
        Me.GroupBox3.TabIndex = 23
        Me.GroupBox3.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Button1)
        Me.GroupBox4.Location = New System.Drawing.Point(367, 45)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(58, 40)
        Me.GroupBox4.TabIndex = 24
        Me.GroupBox4.TabStop = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(6, 12)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(45, 23)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "Other"
        Me.Button1.UseVisualStyleBackColor = True
        '
        '行編集
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(431, 95)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label6)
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
        Me.Name = "行編集"
        Me.Text = "挿入/編集/削除"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtBox_add As System.Windows.Forms.TextBox
    Friend WithEvents TxtBox_OPC As System.Windows.Forms.TextBox
    Friend WithEvents TxtBox_mne1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBox_mne2 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtBox_other As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Btn_OK As System.Windows.Forms.Button
    Friend WithEvents CkBox_DB As System.Windows.Forms.CheckBox
    Friend WithEvents TxtBox_OPR1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBox_OPR2 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Btn_クリア As System.Windows.Forms.Button
    Friend WithEvents Btn_down As System.Windows.Forms.Button
    Friend WithEvents Btn_UP As System.Windows.Forms.Button
    Friend WithEvents Btn_行削除 As System.Windows.Forms.Button
    Friend WithEvents Btn_編集 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
