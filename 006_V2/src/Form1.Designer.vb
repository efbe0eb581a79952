<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.対応タイトルToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FDSCRC確認ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NCF作成ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.保存設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.コマンドパッチToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.対応タイトルToolStripMenuItem, Me.FDSCRC確認ToolStripMenuItem, Me.NCF作成ToolStripMenuItem, Me.保存設定ToolStripMenuItem, Me.コマンドパッチToolStripMenuItem})
        Me.対応タイトルToolStripMenuItem.Text = "対応タイトル"
        Me.FDSCRC確認ToolStripMenuItem.Text = "FDS CRC確認"
        Me.NCF作成ToolStripMenuItem.Text = "NCF作成"
        Me.保存設定ToolStripMenuItem.Text = "保存設定"
        Me.コマンドパッチToolStripMenuItem.Text = "コマンドパッチ"
        Me.ClientSize = New System.Drawing.Size(600, 60)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Text = "ファミコン音楽V2"
    End Sub

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents 対応タイトルToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FDSCRC確認ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NCF作成ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 保存設定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents コマンドパッチToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
