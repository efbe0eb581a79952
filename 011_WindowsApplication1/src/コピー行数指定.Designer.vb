<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class コピー行数指定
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(コピー行数指定))
        Me.Label_終了アドレス = New System.Windows.Forms.Label()
        Me.Label_開始アドレス = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NumericUpDown_コピー行数 = New System.Windows.Forms.NumericUpDown()
        CType(Me.NumericUpDown_コピー行数, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label_終了アドレス
        '
        Me.Label_終了アドレス.AutoSize = True
        Me.Label_終了アドレス.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_終了アドレス.Location = New System.Drawing.Point(58, 8)
        Me.Label_終了アドレス.Name = "Label_終了アドレス"
        Me.Label_終了アドレス.Size = New System.Drawing.Size(35, 12)
        Me.Label_終了アドレス.TabIndex = 54
        Me.Label_終了アドレス.Text = "$0000"
        '
        'Label_開始アドレス
        '
        Me.Label_開始アドレス.AutoSize = True
        Me.Label_開始アドレス.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_開始アドレス.Location = New System.Drawing.Point(9, 8)
        Me.Label_開始アドレス.Name = "Label_開始アドレス"
        Me.Label_開始アドレス.Size = New System.Drawing.Size(47, 12)
        Me.Label_開始アドレス.TabIndex = 53
        Me.Label_開始アドレス.Text = "$0000 -"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(68, 49)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 12)
        Me.Label3.TabIndex = 52
        Me.Label3.Text = "(100まで)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.TabIndex = 51
        Me.Label1.Text = "選択行から"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(4, 72)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(89, 23)
        Me.Button2.TabIndex = 50
        Me.Button2.Text = "キャンセル"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(99, 72)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(99, 23)
        Me.Button1.TabIndex = 49
        Me.Button1.Text = "O K"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(112, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 12)
        Me.Label2.TabIndex = 48
        Me.Label2.Text = "行コピーする"
        '
        'NumericUpDown_コピー行数
        '
        Me.NumericUpDown_コピー行数.Location = New System.Drawing.Point(70, 27)
        Me.NumericUpDown_コピー行数.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumericUpDown_コピー行数.Name = "NumericUpDown_コピー行数"
        Me.NumericUpDown_コピー行数.ReadOnly = True
        Me.NumericUpDown_コピー行数.Size = New System.Drawing.Size(40, 19)
        Me.NumericUpDown_コピー行数.TabIndex = 47
        Me.NumericUpDown_コピー行数.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDown_コピー行数.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'コピー行数指定
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(202, 103)
        Me.Controls.Add(Me.Label_終了アドレス)
        Me.Controls.Add(Me.Label_開始アドレス)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.NumericUpDown_コピー行数)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "コピー行数指定"
        Me.Text = "行数入力"
        CType(Me.NumericUpDown_コピー行数, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label_終了アドレス As System.Windows.Forms.Label
    Friend WithEvents Label_開始アドレス As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_コピー行数 As System.Windows.Forms.NumericUpDown
End Class
