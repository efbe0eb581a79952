Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripMenuItem_分岐_4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 再逆アセンブルToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_再逆アセ1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_再逆アセ2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_再逆アセ3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TMI_ファイル設定 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem_大文字 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_小文字 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem_チェック青 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_チェック赤 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1_チェック黄 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_チェック外す As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button_JP_BM1 As System.Windows.Forms.Button
    Friend WithEvents Button_CL_BM1 As System.Windows.Forms.Button
    Friend WithEvents Button_BM1 As System.Windows.Forms.Button
    Friend WithEvents ComboBox_BM1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox_BM1 As System.Windows.Forms.TextBox
    Friend WithEvents Button_JP_BM2 As System.Windows.Forms.Button
    Friend WithEvents Button_CL_BM2 As System.Windows.Forms.Button
    Friend WithEvents Button_BM2 As System.Windows.Forms.Button
    Friend WithEvents ComboBox_BM2 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox_BM2 As System.Windows.Forms.TextBox
    Friend WithEvents Button_JP_BM3 As System.Windows.Forms.Button
    Friend WithEvents Button_CL_BM3 As System.Windows.Forms.Button
    Friend WithEvents Button_BM3 As System.Windows.Forms.Button
    Friend WithEvents ComboBox_BM3 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox_BM3 As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripMenuItem_BM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button_リスト1_アドレスクリア As System.Windows.Forms.Button
    Friend WithEvents Button_TCL_BM1 As System.Windows.Forms.Button
    Friend WithEvents Button_リスト2_アドレスクリア As System.Windows.Forms.Button
    Friend WithEvents Button_TCL_BM2 As System.Windows.Forms.Button
    Friend WithEvents Button_リスト3_アドレスクリア As System.Windows.Forms.Button
    Friend WithEvents Button_TCL_BM3 As System.Windows.Forms.Button
    Friend WithEvents ToolStripMenuItem_チェック緑 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_チェックオレンジ As System.Windows.Forms.ToolStripMenuItem
End Class
