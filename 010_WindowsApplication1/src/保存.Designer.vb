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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CkBox_出力_リスト6 = New System.Windows.Forms.CheckBox()
        Me.CkBox_出力_リスト5 = New System.Windows.Forms.CheckBox()
        Me.CkBox_出力_リスト4 = New System.Windows.Forms.CheckBox()
        Me.CkBox_出力_リスト3 = New System.Windows.Forms.CheckBox()
        Me.CkBox_出力_リスト2 = New System.Windows.Forms.CheckBox()
        Me.CkBox_出力_リスト1 = New System.Windows.Forms.CheckBox()
        Me.Btn_保存 = New System.Windows.Forms.Button()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Lbl_プログレス = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CkBox_出力_リスト6)
        Me.GroupBox1.Controls.Add(Me.CkBox_出力_リスト5)
        Me.GroupBox1.Controls.Add(Me.CkBox_出力_リスト4)
        Me.GroupBox1.Controls.Add(Me.CkBox_出力_リスト3)
        Me.GroupBox1.Controls.Add(Me.CkBox_出力_リスト2)
        Me.GroupBox1.Controls.Add(Me.CkBox_出力_リスト1)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(221, 40)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "TXT形式　リスト選択"
        '
        'CkBox_出力_リスト6
        '
        Me.CkBox_出力_リスト6.AutoSize = True
        Me.CkBox_出力_リスト6.Location = New System.Drawing.Point(186, 18)
        Me.CkBox_出力_リスト6.Name = "CkBox_出力_リスト6"
        Me.CkBox_出力_リスト6.Size = New System.Drawing.Size(30, 16)
        Me.CkBox_出力_リスト6.TabIndex = 3
        Me.CkBox_出力_リスト6.Text = "6"
        Me.CkBox_出力_リスト6.UseVisualStyleBackColor = True
        '
        'CkBox_出力_リスト5
        '
        Me.CkBox_出力_リスト5.AutoSize = True
        Me.CkBox_出力_リスト5.Location = New System.Drawing.Point(150, 18)
        Me.CkBox_出力_リスト5.Name = "CkBox_出力_リスト5"
        Me.CkBox_出力_リスト5.Size = New System.Drawing.Size(30, 16)
        Me.CkBox_出力_リスト5.TabIndex = 5
        Me.CkBox_出力_リスト5.Text = "5"
        Me.CkBox_出力_リスト5.UseVisualStyleBackColor = True
        '
        'CkBox_出力_リスト4
        '
        Me.CkBox_出力_リスト4.AutoSize = True
        Me.CkBox_出力_リスト4.Location = New System.Drawing.Point(114, 18)
        Me.CkBox_出力_リスト4.Name = "CkBox_出力_リスト4"
        Me.CkBox_出力_リスト4.Size = New System.Drawing.Size(30, 16)
        Me.CkBox_出力_リスト4.TabIndex = 4
        Me.CkBox_出力_リスト4.Text = "4"
        Me.CkBox_出力_リスト4.UseVisualStyleBackColor = True
        '
        'CkBox_出力_リスト3
        '
        Me.CkBox_出力_リスト3.AutoSize = True
        Me.CkBox_出力_リスト3.Location = New System.Drawing.Point(78, 18)
        Me.CkBox_出力_リスト3.Name = "CkBox_出力_リスト3"
        Me.CkBox_出力_リスト3.Size = New System.Drawing.Size(30, 16)
        Me.CkBox_出力_リスト3.TabIndex = 3
        Me.CkBox_出力_リスト3.Text = "3"
        Me.CkBox_出力_リスト3.UseVisualStyleBackColor = True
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
        'Btn_保存
        '
        Me.Btn_保存.Location = New System.Drawing.Point(142, 49)
        Me.Btn_保存.Name = "Btn_保存"
        Me.Btn_保存.Size = New System.Drawing.Size(82, 23)
        Me.Btn_保存.TabIndex = 2
        Me.Btn_保存.Text = "保存"
        Me.Btn_保存.UseVisualStyleBackColor = True
        '
        'Lbl_プログレス
        '
        Me.Lbl_プログレス.AutoSize = True
        Me.Lbl_プログレス.Location = New System.Drawing.Point(105, 54)
        Me.Lbl_プログレス.Name = "Lbl_プログレス"
        Me.Lbl_プログレス.Size = New System.Drawing.Size(17, 12)
        Me.Lbl_プログレス.TabIndex = 2
        Me.Lbl_プログレス.Text = "0%"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(3, 54)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(96, 10)
        Me.ProgressBar1.TabIndex = 3
        '
        '保存
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(236, 78)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Lbl_プログレス)
        Me.Controls.Add(Me.Btn_保存)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "保存"
        Me.Text = "保存"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CkBox_出力_リスト4 As System.Windows.Forms.CheckBox
    Friend WithEvents CkBox_出力_リスト3 As System.Windows.Forms.CheckBox
    Friend WithEvents CkBox_出力_リスト2 As System.Windows.Forms.CheckBox
    Friend WithEvents CkBox_出力_リスト1 As System.Windows.Forms.CheckBox
    Friend WithEvents Btn_保存 As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Lbl_プログレス As System.Windows.Forms.Label
    Friend WithEvents CkBox_出力_リスト6 As System.Windows.Forms.CheckBox
    Friend WithEvents CkBox_出力_リスト5 As System.Windows.Forms.CheckBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
End Class
