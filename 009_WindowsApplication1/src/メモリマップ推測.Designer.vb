<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class メモリマップ推測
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(メモリマップ推測))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RB_16K = New System.Windows.Forms.RadioButton()
        Me.RB_8K = New System.Windows.Forms.RadioButton()
        Me.ListView_メモリマップ = New System.Windows.Forms.ListView()
        Me.Btn_推測開始 = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RB_16K)
        Me.GroupBox1.Controls.Add(Me.RB_8K)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(233, 35)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "バンクタイプ"
        '
        'RB_16K
        '
        Me.RB_16K.AutoSize = True
        Me.RB_16K.Location = New System.Drawing.Point(48, 15)
        Me.RB_16K.Name = "RB_16K"
        Me.RB_16K.Size = New System.Drawing.Size(42, 16)
        Me.RB_16K.TabIndex = 2
        Me.RB_16K.Text = "16K"
        Me.RB_16K.UseVisualStyleBackColor = True
        '
        'RB_8K
        '
        Me.RB_8K.AutoSize = True
        Me.RB_8K.Checked = True
        Me.RB_8K.Location = New System.Drawing.Point(6, 15)
        Me.RB_8K.Name = "RB_8K"
        Me.RB_8K.Size = New System.Drawing.Size(36, 16)
        Me.RB_8K.TabIndex = 1
        Me.RB_8K.TabStop = True
        Me.RB_8K.Text = "8K"
        Me.RB_8K.UseVisualStyleBackColor = True
        '
        'ListView_メモリマップ
        '
        Me.ListView_メモリマップ.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_メモリマップ.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListView_メモリマップ.FullRowSelect = True
        Me.ListView_メモリマップ.HideSelection = False
        Me.ListView_メモリマップ.Location = New System.Drawing.Point(6, 46)
        Me.ListView_メモリマップ.Name = "ListView_メモリマップ"
        Me.ListView_メモリマップ.Size = New System.Drawing.Size(321, 259)
        Me.ListView_メモリマップ.TabIndex = 3
        Me.ListView_メモリマップ.UseCompatibleStateImageBehavior = False
        '
        'Btn_推測開始
        '
        Me.Btn_推測開始.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_推測開始.Location = New System.Drawing.Point(247, 12)
        Me.Btn_推測開始.Name = "Btn_推測開始"
        Me.Btn_推測開始.Size = New System.Drawing.Size(80, 28)
        Me.Btn_推測開始.TabIndex = 2
        Me.Btn_推測開始.Text = "推測"
        Me.Btn_推測開始.UseVisualStyleBackColor = True
        '
        'メモリマップ推測
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(334, 312)
        Me.Controls.Add(Me.Btn_推測開始)
        Me.Controls.Add(Me.ListView_メモリマップ)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(350, 230)
        Me.Name = "Form6"
        Me.Text = "メモリマップ推測"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ListView_メモリマップ As System.Windows.Forms.ListView
    Friend WithEvents RB_16K As System.Windows.Forms.RadioButton
    Friend WithEvents RB_8K As System.Windows.Forms.RadioButton
    Friend WithEvents Btn_推測開始 As System.Windows.Forms.Button
End Class
