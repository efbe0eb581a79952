<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 保存
    Inherits System.Windows.Forms.Form

    'フォームがデータをクリーンアップするために dispose をオーバーライドします。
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
        Me.CBox_出力_リスト4 = New System.Windows.Forms.CheckBox()
        Me.CBox_出力_リスト3 = New System.Windows.Forms.CheckBox()
        Me.CBox_出力_リスト2 = New System.Windows.Forms.CheckBox()
        Me.CBox_出力_リスト1 = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RB_dsp形式 = New System.Windows.Forms.RadioButton()
        Me.RB_txt形式 = New System.Windows.Forms.RadioButton()
        Me.Btn_保存 = New System.Windows.Forms.Button()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Lbl_プログレス = New System.Windows.Forms.Label()
        Me.GpBox_リスト.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GpBox_リスト
        '
        Me.GpBox_リスト.Controls.Add(Me.CBox_出力_リスト4)
        Me.GpBox_リスト.Controls.Add(Me.CBox_出力_リスト3)
        Me.GpBox_リスト.Controls.Add(Me.CBox_出力_リスト2)
        Me.GpBox_リスト.Controls.Add(Me.CBox_出力_リスト1)
        Me.GpBox_リスト.Location = New System.Drawing.Point(12, 83)
        Me.GpBox_リスト.Name = "GpBox_リスト"
        Me.GpBox_リスト.Size = New System.Drawing.Size(300, 35)
        Me.GpBox_リスト.TabIndex = 2
        Me.GpBox_リスト.TabStop = False
        Me.GpBox_リスト.Text = "リスト選択"
        '
        'CBox_出力_リスト4
        '
        Me.CBox_出力_リスト4.AutoSize = True
        Me.CBox_出力_リスト4.Checked = True
        Me.CBox_出力_リスト4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBox_出力_リスト4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CBox_出力_リスト4.Location = New System.Drawing.Point(114, 15)
        Me.CBox_出力_リスト4.Name = "CBox_出力_リスト4"
        Me.CBox_出力_リスト4.Size = New System.Drawing.Size(30, 16)
        Me.CBox_出力_リスト4.TabIndex = 4
        Me.CBox_出力_リスト4.Text = "4"
        Me.CBox_出力_リスト4.UseVisualStyleBackColor = True
        '
        'CBox_出力_リスト3
        '
        Me.CBox_出力_リスト3.AutoSize = True
        Me.CBox_出力_リスト3.Checked = True
        Me.CBox_出力_リスト3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBox_出力_リスト3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CBox_出力_リスト3.Location = New System.Drawing.Point(78, 15)
        Me.CBox_出力_リスト3.Name = "CBox_出力_リスト3"
        Me.CBox_出力_リスト3.Size = New System.Drawing.Size(30, 16)
        Me.CBox_出力_リスト3.TabIndex = 3
        Me.CBox_出力_リスト3.Text = "3"
        Me.CBox_出力_リスト3.UseVisualStyleBackColor = True
        '
        'CBox_出力_リスト2
        '
        Me.CBox_出力_リスト2.AutoSize = True
        Me.CBox_出力_リスト2.Checked = True
        Me.CBox_出力_リスト2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBox_出力_リスト2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CBox_出力_リスト2.Location = New System.Drawing.Point(42, 15)
        Me.CBox_出力_リスト2.Name = "CBox_出力_リスト2"
        Me.CBox_出力_リスト2.Size = New System.Drawing.Size(30, 16)
        Me.CBox_出力_リスト2.TabIndex = 2
        Me.CBox_出力_リスト2.Text = "2"
        Me.CBox_出力_リスト2.UseVisualStyleBackColor = True
        '
        'CBox_出力_リスト1
        '
        Me.CBox_出力_リスト1.AutoSize = True
        Me.CBox_出力_リスト1.Checked = True
        Me.CBox_出力_リスト1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBox_出力_リスト1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CBox_出力_リスト1.Location = New System.Drawing.Point(6, 15)
        Me.CBox_出力_リスト1.Name = "CBox_出力_リスト1"
        Me.CBox_出力_リスト1.Size = New System.Drawing.Size(30, 16)
        Me.CBox_出力_リスト1.TabIndex = 1
        Me.CBox_出力_リスト1.Text = "1"
        Me.CBox_出力_リスト1.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RB_dsp形式)
        Me.GroupBox2.Controls.Add(Me.RB_txt形式)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(300, 65)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "形式"
        '
        'RB_dsp形式
        '
        Me.RB_dsp形式.AutoSize = True
        Me.RB_dsp形式.Enabled = False
        Me.RB_dsp形式.Location = New System.Drawing.Point(6, 37)
        Me.RB_dsp形式.Name = "RB_dsp形式"
        Me.RB_dsp形式.Size = New System.Drawing.Size(190, 16)
        Me.RB_dsp形式.TabIndex = 11
        Me.RB_dsp形式.TabStop = True
        Me.RB_dsp形式.Text = "DSP形式で保存する[再読込可能]"
        Me.RB_dsp形式.UseVisualStyleBackColor = True
        '
        'RB_txt形式
        '
        Me.RB_txt形式.AutoSize = True
        Me.RB_txt形式.Checked = True
        Me.RB_txt形式.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_txt形式.Location = New System.Drawing.Point(6, 15)
        Me.RB_txt形式.Name = "RB_txt形式"
        Me.RB_txt形式.Size = New System.Drawing.Size(136, 16)
        Me.RB_txt形式.TabIndex = 1
        Me.RB_txt形式.TabStop = True
        Me.RB_txt形式.Text = "テキスト形式で保存する"
        Me.RB_txt形式.UseVisualStyleBackColor = True
        '
        'Btn_保存
        '
        Me.Btn_保存.Location = New System.Drawing.Point(237, 124)
        Me.Btn_保存.Name = "Btn_保存"
        Me.Btn_保存.Size = New System.Drawing.Size(75, 23)
        Me.Btn_保存.TabIndex = 3
        Me.Btn_保存.Text = "保存"
        Me.Btn_保存.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 129)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(185, 10)
        Me.ProgressBar1.TabIndex = 0
        '
        'Lbl_プログレス
        '
        Me.Lbl_プログレス.AutoSize = True
        Me.Lbl_プログレス.Location = New System.Drawing.Point(203, 129)
        Me.Lbl_プログレス.Name = "Lbl_プログレス"
        Me.Lbl_プログレス.Size = New System.Drawing.Size(17, 12)
        Me.Lbl_プログレス.TabIndex = 5
        Me.Lbl_プログレス.Text = "0%"
        '
        '保存
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(318, 155)
        Me.Controls.Add(Me.Lbl_プログレス)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Btn_保存)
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
    Friend WithEvents CBox_出力_リスト4 As System.Windows.Forms.CheckBox
    Friend WithEvents CBox_出力_リスト3 As System.Windows.Forms.CheckBox
    Friend WithEvents CBox_出力_リスト2 As System.Windows.Forms.CheckBox
    Friend WithEvents CBox_出力_リスト1 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Btn_保存 As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Lbl_プログレス As System.Windows.Forms.Label
    Friend WithEvents RB_txt形式 As System.Windows.Forms.RadioButton
    Friend WithEvents RB_dsp形式 As System.Windows.Forms.RadioButton
End Class
