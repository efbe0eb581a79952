<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class メモリマップ解析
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(メモリマップ解析))
    Me.Label_コメント = New System.Windows.Forms.Label()
    Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
    Me.ListView_メモリマップ = New System.Windows.Forms.ListView()
    Me.GroupBox1 = New System.Windows.Forms.GroupBox()
    Me.RB_KONAMI_SCC_8K = New System.Windows.Forms.RadioButton()
    Me.RB_KONAMI_8K = New System.Windows.Forms.RadioButton()
    Me.RB_ASC_16K = New System.Windows.Forms.RadioButton()
    Me.RB_ASC_8K = New System.Windows.Forms.RadioButton()
    Me.Button1 = New System.Windows.Forms.Button()
    Me.GroupBox1.SuspendLayout()
    Me.SuspendLayout()
    '
    'Label_コメント
    '
    Me.Label_コメント.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.Label_コメント.AutoSize = True
    Me.Label_コメント.Location = New System.Drawing.Point(11, 274)
    Me.Label_コメント.Name = "Label_コメント"
    Me.Label_コメント.Size = New System.Drawing.Size(0, 12)
    Me.Label_コメント.TabIndex = 13
    '
    'ProgressBar1
    '
    Me.ProgressBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.ProgressBar1.Location = New System.Drawing.Point(7, 289)
    Me.ProgressBar1.Name = "ProgressBar1"
    Me.ProgressBar1.Size = New System.Drawing.Size(320, 14)
    Me.ProgressBar1.TabIndex = 12
    '
    'ListView_メモリマップ
    '
    Me.ListView_メモリマップ.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.ListView_メモリマップ.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.ListView_メモリマップ.FullRowSelect = True
    Me.ListView_メモリマップ.GridLines = True
    Me.ListView_メモリマップ.HideSelection = False
    Me.ListView_メモリマップ.Location = New System.Drawing.Point(7, 81)
    Me.ListView_メモリマップ.Name = "ListView_メモリマップ"
    Me.ListView_メモリマップ.Size = New System.Drawing.Size(320, 181)
    Me.ListView_メモリマップ.TabIndex = 3
    Me.ListView_メモリマップ.UseCompatibleStateImageBehavior = False
    '
    'GroupBox1
    '
    Me.GroupBox1.Controls.Add(Me.RB_KONAMI_SCC_8K)
    Me.GroupBox1.Controls.Add(Me.RB_KONAMI_8K)
    Me.GroupBox1.Controls.Add(Me.RB_ASC_16K)
    Me.GroupBox1.Controls.Add(Me.RB_ASC_8K)
    Me.GroupBox1.Location = New System.Drawing.Point(7, 12)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(206, 63)
    Me.GroupBox1.TabIndex = 1
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "バンクタイプ"
    '
    'RB_KONAMI_SCC_8K
    '
    Me.RB_KONAMI_SCC_8K.AutoSize = True
    Me.RB_KONAMI_SCC_8K.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.RB_KONAMI_SCC_8K.Location = New System.Drawing.Point(95, 40)
    Me.RB_KONAMI_SCC_8K.Name = "RB_KONAMI_SCC_8K"
    Me.RB_KONAMI_SCC_8K.Size = New System.Drawing.Size(101, 16)
    Me.RB_KONAMI_SCC_8K.TabIndex = 4
    Me.RB_KONAMI_SCC_8K.TabStop = True
    Me.RB_KONAMI_SCC_8K.Text = "KONAMI SCC 8K"
    Me.RB_KONAMI_SCC_8K.UseVisualStyleBackColor = True
    '
    'RB_KONAMI_8K
    '
    Me.RB_KONAMI_8K.AutoSize = True
    Me.RB_KONAMI_8K.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.RB_KONAMI_8K.Location = New System.Drawing.Point(5, 40)
    Me.RB_KONAMI_8K.Name = "RB_KONAMI_8K"
    Me.RB_KONAMI_8K.Size = New System.Drawing.Size(77, 16)
    Me.RB_KONAMI_8K.TabIndex = 3
    Me.RB_KONAMI_8K.TabStop = True
    Me.RB_KONAMI_8K.Text = "KONAMI 8K"
    Me.RB_KONAMI_8K.UseVisualStyleBackColor = True
    '
    'RB_ASC_16K
    '
    Me.RB_ASC_16K.AutoSize = True
    Me.RB_ASC_16K.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.RB_ASC_16K.Location = New System.Drawing.Point(95, 18)
    Me.RB_ASC_16K.Name = "RB_ASC_16K"
    Me.RB_ASC_16K.Size = New System.Drawing.Size(77, 16)
    Me.RB_ASC_16K.TabIndex = 2
    Me.RB_ASC_16K.Text = "ASCII 16K"
    Me.RB_ASC_16K.UseVisualStyleBackColor = True
    '
    'RB_ASC_8K
    '
    Me.RB_ASC_8K.AutoSize = True
    Me.RB_ASC_8K.Checked = True
    Me.RB_ASC_8K.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.RB_ASC_8K.Location = New System.Drawing.Point(6, 18)
    Me.RB_ASC_8K.Name = "RB_ASC_8K"
    Me.RB_ASC_8K.Size = New System.Drawing.Size(71, 16)
    Me.RB_ASC_8K.TabIndex = 1
    Me.RB_ASC_8K.TabStop = True
    Me.RB_ASC_8K.Text = "ASCII 8K"
    Me.RB_ASC_8K.UseVisualStyleBackColor = True
    '
    'Button1
    '
    Me.Button1.Location = New System.Drawing.Point(219, 20)
    Me.Button1.Name = "Button1"
    Me.Button1.Size = New System.Drawing.Size(108, 55)
    Me.Button1.TabIndex = 14
    Me.Button1.Text = "スタート"
    Me.Button1.UseVisualStyleBackColor = True
    '
    'メモリマップ解析
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(334, 312)
    Me.Controls.Add(Me.Button1)
    Me.Controls.Add(Me.GroupBox1)
    Me.Controls.Add(Me.Label_コメント)
    Me.Controls.Add(Me.ProgressBar1)
    Me.Controls.Add(Me.ListView_メモリマップ)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MinimumSize = New System.Drawing.Size(350, 250)
    Me.Name = "Form6"
    Me.Text = "メモリマップ解析"
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents Label_コメント As System.Windows.Forms.Label
  Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
  Friend WithEvents ListView_メモリマップ As System.Windows.Forms.ListView
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents RB_ASC_16K As System.Windows.Forms.RadioButton
  Friend WithEvents Button1 As System.Windows.Forms.Button
  Friend WithEvents RB_KONAMI_SCC_8K As System.Windows.Forms.RadioButton
  Friend WithEvents RB_KONAMI_8K As System.Windows.Forms.RadioButton
  Friend WithEvents RB_ASC_8K As System.Windows.Forms.RadioButton
End Class
