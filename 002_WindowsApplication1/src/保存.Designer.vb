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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(保存))
        Me.GpBox_リスト = New System.Windows.Forms.GroupBox
        Me.Btn_出力 = New System.Windows.Forms.Button
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.Lbl_プログレス = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.CB_LIST1 = New System.Windows.Forms.CheckBox
        Me.CB_LIST2 = New System.Windows.Forms.CheckBox
        Me.CB_LIST3 = New System.Windows.Forms.CheckBox
        Me.CB_LIST4 = New System.Windows.Forms.CheckBox
        Me.CB_LIST5 = New System.Windows.Forms.CheckBox
        Me.CB_LIST6 = New System.Windows.Forms.CheckBox
        Me.CB_LIST7 = New System.Windows.Forms.CheckBox
        Me.CB_LIST8 = New System.Windows.Forms.CheckBox
        Me.CB_LIST9 = New System.Windows.Forms.CheckBox
        Me.GpBox_リスト.SuspendLayout()
        Me.SuspendLayout()
        '
        'GpBox_リスト
        '
        Me.GpBox_リスト.Controls.Add(Me.CB_LIST9)
        Me.GpBox_リスト.Controls.Add(Me.CB_LIST1)
        Me.GpBox_リスト.Controls.Add(Me.CB_LIST8)
        Me.GpBox_リスト.Controls.Add(Me.CB_LIST5)
        Me.GpBox_リスト.Controls.Add(Me.CB_LIST4)
        Me.GpBox_リスト.Controls.Add(Me.CB_LIST2)
        Me.GpBox_リスト.Controls.Add(Me.CB_LIST7)
        Me.GpBox_リスト.Controls.Add(Me.CB_LIST6)
        Me.GpBox_リスト.Controls.Add(Me.CB_LIST3)
        Me.GpBox_リスト.Location = New System.Drawing.Point(9, 40)
        Me.GpBox_リスト.Name = "GpBox_リスト"
        Me.GpBox_リスト.Size = New System.Drawing.Size(316, 84)
        Me.GpBox_リスト.TabIndex = 2
        Me.GpBox_リスト.TabStop = False
        Me.GpBox_リスト.Text = "リスト選択"
        '
        'Btn_出力
        '
        Me.Btn_出力.Location = New System.Drawing.Point(228, 130)
        Me.Btn_出力.Name = "Btn_出力"
        Me.Btn_出力.Size = New System.Drawing.Size(97, 23)
        Me.Btn_出力.TabIndex = 3
        Me.Btn_出力.Text = "保存"
        Me.Btn_出力.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(8, 137)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(185, 10)
        Me.ProgressBar1.TabIndex = 0
        '
        'Lbl_プログレス
        '
        Me.Lbl_プログレス.AutoSize = True
        Me.Lbl_プログレス.Location = New System.Drawing.Point(199, 137)
        Me.Lbl_プログレス.Name = "Lbl_プログレス"
        Me.Lbl_プログレス.Size = New System.Drawing.Size(17, 12)
        Me.Lbl_プログレス.TabIndex = 5
        Me.Lbl_プログレス.Text = "0%"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(292, 24)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "テキスト形式で保存します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "保存するリストを選択して、「保存」ボタンをクリックしてください。"
        '
        'CB_LIST1
        '
        Me.CB_LIST1.AutoSize = True
        Me.CB_LIST1.Checked = True
        Me.CB_LIST1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_LIST1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CB_LIST1.Location = New System.Drawing.Point(6, 18)
        Me.CB_LIST1.Name = "CB_LIST1"
        Me.CB_LIST1.Size = New System.Drawing.Size(72, 16)
        Me.CB_LIST1.TabIndex = 11
        Me.CB_LIST1.Text = "L1 00-0F"
        Me.CB_LIST1.UseVisualStyleBackColor = True
        '
        'CB_LIST2
        '
        Me.CB_LIST2.AutoSize = True
        Me.CB_LIST2.Checked = True
        Me.CB_LIST2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_LIST2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CB_LIST2.Location = New System.Drawing.Point(84, 18)
        Me.CB_LIST2.Name = "CB_LIST2"
        Me.CB_LIST2.Size = New System.Drawing.Size(72, 16)
        Me.CB_LIST2.TabIndex = 11
        Me.CB_LIST2.Text = "L2 10-1F"
        Me.CB_LIST2.UseVisualStyleBackColor = True
        '
        'CB_LIST3
        '
        Me.CB_LIST3.AutoSize = True
        Me.CB_LIST3.Checked = True
        Me.CB_LIST3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_LIST3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CB_LIST3.Location = New System.Drawing.Point(162, 18)
        Me.CB_LIST3.Name = "CB_LIST3"
        Me.CB_LIST3.Size = New System.Drawing.Size(72, 16)
        Me.CB_LIST3.TabIndex = 11
        Me.CB_LIST3.Text = "L3 20-2F"
        Me.CB_LIST3.UseVisualStyleBackColor = True
        '
        'CB_LIST4
        '
        Me.CB_LIST4.AutoSize = True
        Me.CB_LIST4.Checked = True
        Me.CB_LIST4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_LIST4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CB_LIST4.Location = New System.Drawing.Point(240, 18)
        Me.CB_LIST4.Name = "CB_LIST4"
        Me.CB_LIST4.Size = New System.Drawing.Size(72, 16)
        Me.CB_LIST4.TabIndex = 11
        Me.CB_LIST4.Text = "L4 30-3F"
        Me.CB_LIST4.UseVisualStyleBackColor = True
        '
        'CB_LIST5
        '
        Me.CB_LIST5.AutoSize = True
        Me.CB_LIST5.Checked = True
        Me.CB_LIST5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_LIST5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CB_LIST5.Location = New System.Drawing.Point(6, 40)
        Me.CB_LIST5.Name = "CB_LIST5"
        Me.CB_LIST5.Size = New System.Drawing.Size(72, 16)
        Me.CB_LIST5.TabIndex = 11
        Me.CB_LIST5.Text = "L5 40-4F"
        Me.CB_LIST5.UseVisualStyleBackColor = True
        '
        'CB_LIST6
        '
        Me.CB_LIST6.AutoSize = True
        Me.CB_LIST6.Checked = True
        Me.CB_LIST6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_LIST6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CB_LIST6.Location = New System.Drawing.Point(84, 40)
        Me.CB_LIST6.Name = "CB_LIST6"
        Me.CB_LIST6.Size = New System.Drawing.Size(72, 16)
        Me.CB_LIST6.TabIndex = 11
        Me.CB_LIST6.Text = "L6 50-5F"
        Me.CB_LIST6.UseVisualStyleBackColor = True
        '
        'CB_LIST7
        '
        Me.CB_LIST7.AutoSize = True
        Me.CB_LIST7.Checked = True
        Me.CB_LIST7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_LIST7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CB_LIST7.Location = New System.Drawing.Point(162, 40)
        Me.CB_LIST7.Name = "CB_LIST7"
        Me.CB_LIST7.Size = New System.Drawing.Size(72, 16)
        Me.CB_LIST7.TabIndex = 11
        Me.CB_LIST7.Text = "L7 60-6F"
        Me.CB_LIST7.UseVisualStyleBackColor = True
        '
        'CB_LIST8
        '
        Me.CB_LIST8.AutoSize = True
        Me.CB_LIST8.Checked = True
        Me.CB_LIST8.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_LIST8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CB_LIST8.Location = New System.Drawing.Point(240, 40)
        Me.CB_LIST8.Name = "CB_LIST8"
        Me.CB_LIST8.Size = New System.Drawing.Size(72, 16)
        Me.CB_LIST8.TabIndex = 11
        Me.CB_LIST8.Text = "L8 70-7F"
        Me.CB_LIST8.UseVisualStyleBackColor = True
        '
        'CB_LIST9
        '
        Me.CB_LIST9.AutoSize = True
        Me.CB_LIST9.Checked = True
        Me.CB_LIST9.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_LIST9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CB_LIST9.Location = New System.Drawing.Point(6, 62)
        Me.CB_LIST9.Name = "CB_LIST9"
        Me.CB_LIST9.Size = New System.Drawing.Size(84, 16)
        Me.CB_LIST9.TabIndex = 11
        Me.CB_LIST9.Text = "L9 00:8000"
        Me.CB_LIST9.UseVisualStyleBackColor = True
        '
        '保存
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(334, 167)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Lbl_プログレス)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Btn_出力)
        Me.Controls.Add(Me.GpBox_リスト)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "保存"
        Me.Text = "保存"
        Me.GpBox_リスト.ResumeLayout(False)
        Me.GpBox_リスト.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GpBox_リスト As System.Windows.Forms.GroupBox
    Friend WithEvents Btn_出力 As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Lbl_プログレス As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents CB_LIST1 As System.Windows.Forms.CheckBox
    Friend WithEvents CB_LIST2 As System.Windows.Forms.CheckBox
    Friend WithEvents CB_LIST3 As System.Windows.Forms.CheckBox
    Friend WithEvents CB_LIST4 As System.Windows.Forms.CheckBox
    Friend WithEvents CB_LIST5 As System.Windows.Forms.CheckBox
    Friend WithEvents CB_LIST6 As System.Windows.Forms.CheckBox
    Friend WithEvents CB_LIST7 As System.Windows.Forms.CheckBox
    Friend WithEvents CB_LIST8 As System.Windows.Forms.CheckBox
    Friend WithEvents CB_LIST9 As System.Windows.Forms.CheckBox
End Class
