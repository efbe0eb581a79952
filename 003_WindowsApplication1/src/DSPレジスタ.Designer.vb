<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DSPレジスタ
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DSPレジスタ))
        Me.ListView_DSP_x0_x9 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ListView_DSP_xC = New System.Windows.Forms.ListView()
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ListView_DSP_xD = New System.Windows.Forms.ListView()
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ListView_DSP_xF = New System.Windows.Forms.ListView()
        Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader18 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader19 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.SuspendLayout()
        '
        'ListView_DSP_x0_x9
        '
        Me.ListView_DSP_x0_x9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_DSP_x0_x9.BackColor = System.Drawing.SystemColors.Window
        Me.ListView_DSP_x0_x9.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10})
        Me.ListView_DSP_x0_x9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListView_DSP_x0_x9.FullRowSelect = True
        Me.ListView_DSP_x0_x9.GridLines = True
        Me.ListView_DSP_x0_x9.HideSelection = False
        Me.ListView_DSP_x0_x9.Location = New System.Drawing.Point(12, 12)
        Me.ListView_DSP_x0_x9.Name = "ListView_DSP_x0_x9"
        Me.ListView_DSP_x0_x9.Size = New System.Drawing.Size(614, 180)
        Me.ListView_DSP_x0_x9.TabIndex = 0
        Me.ListView_DSP_x0_x9.UseCompatibleStateImageBehavior = False
        Me.ListView_DSP_x0_x9.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Add"
        Me.ColumnHeader1.Width = 32
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Register"
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Voicc 0"
        Me.ColumnHeader3.Width = 84
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Voicc 1"
        Me.ColumnHeader4.Width = 84
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Voicc 2"
        Me.ColumnHeader5.Width = 84
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Voicc 3"
        Me.ColumnHeader6.Width = 84
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Voicc 4"
        Me.ColumnHeader7.Width = 84
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Voicc 5"
        Me.ColumnHeader8.Width = 84
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Voicc 6"
        Me.ColumnHeader9.Width = 84
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Voicc 7"
        Me.ColumnHeader10.Width = 84
        '
        'ListView_DSP_xC
        '
        Me.ListView_DSP_xC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ListView_DSP_xC.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13})
        Me.ListView_DSP_xC.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListView_DSP_xC.FullRowSelect = True
        Me.ListView_DSP_xC.GridLines = True
        Me.ListView_DSP_xC.HideSelection = False
        Me.ListView_DSP_xC.Location = New System.Drawing.Point(12, 198)
        Me.ListView_DSP_xC.Name = "ListView_DSP_xC"
        Me.ListView_DSP_xC.Size = New System.Drawing.Size(200, 157)
        Me.ListView_DSP_xC.TabIndex = 1
        Me.ListView_DSP_xC.UseCompatibleStateImageBehavior = False
        Me.ListView_DSP_xC.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Add"
        Me.ColumnHeader11.Width = 32
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Register"
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "DATA"
        Me.ColumnHeader13.Width = 84
        '
        'ListView_DSP_xD
        '
        Me.ListView_DSP_xD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ListView_DSP_xD.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16})
        Me.ListView_DSP_xD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListView_DSP_xD.FullRowSelect = True
        Me.ListView_DSP_xD.GridLines = True
        Me.ListView_DSP_xD.HideSelection = False
        Me.ListView_DSP_xD.Location = New System.Drawing.Point(219, 198)
        Me.ListView_DSP_xD.Name = "ListView_DSP_xD"
        Me.ListView_DSP_xD.Size = New System.Drawing.Size(200, 157)
        Me.ListView_DSP_xD.TabIndex = 1
        Me.ListView_DSP_xD.UseCompatibleStateImageBehavior = False
        Me.ListView_DSP_xD.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Add"
        Me.ColumnHeader14.Width = 32
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "Register"
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "DATA"
        Me.ColumnHeader16.Width = 84
        '
        'ListView_DSP_xF
        '
        Me.ListView_DSP_xF.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ListView_DSP_xF.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader19})
        Me.ListView_DSP_xF.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListView_DSP_xF.FullRowSelect = True
        Me.ListView_DSP_xF.GridLines = True
        Me.ListView_DSP_xF.HideSelection = False
        Me.ListView_DSP_xF.Location = New System.Drawing.Point(426, 198)
        Me.ListView_DSP_xF.Name = "ListView_DSP_xF"
        Me.ListView_DSP_xF.Size = New System.Drawing.Size(200, 157)
        Me.ListView_DSP_xF.TabIndex = 1
        Me.ListView_DSP_xF.UseCompatibleStateImageBehavior = False
        Me.ListView_DSP_xF.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "Add"
        Me.ColumnHeader17.Width = 32
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "Register"
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "DATA"
        Me.ColumnHeader19.Width = 84
        '
        'DSPレジスタ
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(634, 367)
        Me.Controls.Add(Me.ListView_DSP_xF)
        Me.Controls.Add(Me.ListView_DSP_xD)
        Me.Controls.Add(Me.ListView_DSP_xC)
        Me.Controls.Add(Me.ListView_DSP_x0_x9)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(810, 405)
        Me.MinimumSize = New System.Drawing.Size(650, 300)
        Me.Name = "DSPレジスタ"
        Me.Text = "保存直前のDSPレジスタ状況"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListView_DSP_x0_x9 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListView_DSP_xC As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListView_DSP_xD As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListView_DSP_xF As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader19 As System.Windows.Forms.ColumnHeader
End Class
