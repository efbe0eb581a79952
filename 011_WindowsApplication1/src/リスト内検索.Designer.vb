<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class リスト内検索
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(リスト内検索))
        Me.Button_CL3 = New System.Windows.Forms.Button()
        Me.Button_CL2 = New System.Windows.Forms.Button()
        Me.Button_CL1 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button_検索 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox_MNEM2 = New System.Windows.Forms.TextBox()
        Me.TextBox_MNEM1 = New System.Windows.Forms.TextBox()
        Me.TextBox_OPOR = New System.Windows.Forms.TextBox()
        Me.RB_MNEM2 = New System.Windows.Forms.RadioButton()
        Me.RB_MNEM1 = New System.Windows.Forms.RadioButton()
        Me.RB_OPOR = New System.Windows.Forms.RadioButton()
        Me.SuspendLayout()
        '
        'Button_CL3
        '
        Me.Button_CL3.Location = New System.Drawing.Point(124, 162)
        Me.Button_CL3.Name = "Button_CL3"
        Me.Button_CL3.Size = New System.Drawing.Size(31, 23)
        Me.Button_CL3.TabIndex = 34
        Me.Button_CL3.Text = "CL"
        Me.Button_CL3.UseVisualStyleBackColor = True
        '
        'Button_CL2
        '
        Me.Button_CL2.Location = New System.Drawing.Point(124, 103)
        Me.Button_CL2.Name = "Button_CL2"
        Me.Button_CL2.Size = New System.Drawing.Size(31, 23)
        Me.Button_CL2.TabIndex = 35
        Me.Button_CL2.Text = "CL"
        Me.Button_CL2.UseVisualStyleBackColor = True
        '
        'Button_CL1
        '
        Me.Button_CL1.Location = New System.Drawing.Point(124, 44)
        Me.Button_CL1.Name = "Button_CL1"
        Me.Button_CL1.Size = New System.Drawing.Size(31, 23)
        Me.Button_CL1.TabIndex = 36
        Me.Button_CL1.Text = "CL"
        Me.Button_CL1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(27, 149)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 12)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "例 HL,($8000)"
        '
        'Button_検索
        '
        Me.Button_検索.Location = New System.Drawing.Point(12, 198)
        Me.Button_検索.Name = "Button_検索"
        Me.Button_検索.Size = New System.Drawing.Size(211, 23)
        Me.Button_検索.TabIndex = 32
        Me.Button_検索.Text = "検索"
        Me.Button_検索.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(27, 90)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 12)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "例 CALL"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(27, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 12)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "例 CD 20 10"
        '
        'TextBox_MNEM2
        '
        Me.TextBox_MNEM2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_MNEM2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_MNEM2.Location = New System.Drawing.Point(44, 164)
        Me.TextBox_MNEM2.MaxLength = 11
        Me.TextBox_MNEM2.Name = "TextBox_MNEM2"
        Me.TextBox_MNEM2.Size = New System.Drawing.Size(74, 19)
        Me.TextBox_MNEM2.TabIndex = 29
        '
        'TextBox_MNEM1
        '
        Me.TextBox_MNEM1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_MNEM1.Location = New System.Drawing.Point(45, 105)
        Me.TextBox_MNEM1.MaxLength = 4
        Me.TextBox_MNEM1.Name = "TextBox_MNEM1"
        Me.TextBox_MNEM1.Size = New System.Drawing.Size(29, 19)
        Me.TextBox_MNEM1.TabIndex = 28
        '
        'TextBox_OPOR
        '
        Me.TextBox_OPOR.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_OPOR.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_OPOR.Location = New System.Drawing.Point(44, 46)
        Me.TextBox_OPOR.MaxLength = 11
        Me.TextBox_OPOR.Name = "TextBox_OPOR"
        Me.TextBox_OPOR.Size = New System.Drawing.Size(74, 19)
        Me.TextBox_OPOR.TabIndex = 27
        '
        'RB_MNEM2
        '
        Me.RB_MNEM2.AutoSize = True
        Me.RB_MNEM2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_MNEM2.Location = New System.Drawing.Point(12, 130)
        Me.RB_MNEM2.Name = "RB_MNEM2"
        Me.RB_MNEM2.Size = New System.Drawing.Size(143, 16)
        Me.RB_MNEM2.TabIndex = 26
        Me.RB_MNEM2.Text = "MNE2 (ニーモニック2)"
        Me.RB_MNEM2.UseVisualStyleBackColor = True
        '
        'RB_MNEM1
        '
        Me.RB_MNEM1.AutoSize = True
        Me.RB_MNEM1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_MNEM1.Location = New System.Drawing.Point(12, 71)
        Me.RB_MNEM1.Name = "RB_MNEM1"
        Me.RB_MNEM1.Size = New System.Drawing.Size(143, 16)
        Me.RB_MNEM1.TabIndex = 25
        Me.RB_MNEM1.Text = "MNE1 (ニーモニック1)"
        Me.RB_MNEM1.UseVisualStyleBackColor = True
        '
        'RB_OPOR
        '
        Me.RB_OPOR.AutoSize = True
        Me.RB_OPOR.Checked = True
        Me.RB_OPOR.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB_OPOR.Location = New System.Drawing.Point(12, 12)
        Me.RB_OPOR.Name = "RB_OPOR"
        Me.RB_OPOR.Size = New System.Drawing.Size(209, 16)
        Me.RB_OPOR.TabIndex = 24
        Me.RB_OPOR.TabStop = True
        Me.RB_OPOR.Text = "OPC+OPR (オペコード+オペランド)"
        Me.RB_OPOR.UseVisualStyleBackColor = True
        '
        'リスト内検索
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(235, 233)
        Me.Controls.Add(Me.Button_CL3)
        Me.Controls.Add(Me.Button_CL2)
        Me.Controls.Add(Me.Button_CL1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Button_検索)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox_MNEM2)
        Me.Controls.Add(Me.TextBox_MNEM1)
        Me.Controls.Add(Me.TextBox_OPOR)
        Me.Controls.Add(Me.RB_MNEM2)
        Me.Controls.Add(Me.RB_MNEM1)
        Me.Controls.Add(Me.RB_OPOR)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "リスト内検索"
        Me.Text = "リスト内検索"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button_CL3 As System.Windows.Forms.Button
    Friend WithEvents Button_CL2 As System.Windows.Forms.Button
    Friend WithEvents Button_CL1 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button_検索 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox_MNEM2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_MNEM1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_OPOR As System.Windows.Forms.TextBox
    Friend WithEvents RB_MNEM2 As System.Windows.Forms.RadioButton
    Friend WithEvents RB_MNEM1 As System.Windows.Forms.RadioButton
    Friend WithEvents RB_OPOR As System.Windows.Forms.RadioButton
End Class
