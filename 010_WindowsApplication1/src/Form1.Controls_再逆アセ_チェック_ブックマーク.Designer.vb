Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripMenuItem_分岐_5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_分岐_6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_分岐_7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 再逆アセンブルToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_再逆アセ1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_再逆アセ2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_再逆アセ3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_再逆アセ4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_再逆アセ5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_再逆アセ6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSM_リスト内検索 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TMI_ファイル設定 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem_大文字 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_小文字 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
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
    Friend WithEvents Button_JP_BM4 As System.Windows.Forms.Button
    Friend WithEvents Button_CL_BM4 As System.Windows.Forms.Button
    Friend WithEvents Button_BM4 As System.Windows.Forms.Button
    Friend WithEvents ComboBox_BM4 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox_BM4 As System.Windows.Forms.TextBox
    Friend WithEvents Button_JP_BM5 As System.Windows.Forms.Button
    Friend WithEvents Button_CL_BM5 As System.Windows.Forms.Button
    Friend WithEvents Button_BM5 As System.Windows.Forms.Button
    Friend WithEvents ComboBox_BM5 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox_BM5 As System.Windows.Forms.TextBox
    Friend WithEvents Button_JP_BM6 As System.Windows.Forms.Button
    Friend WithEvents Button_CL_BM6 As System.Windows.Forms.Button
    Friend WithEvents Button_BM6 As System.Windows.Forms.Button
    Friend WithEvents ComboBox_BM6 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox_BM6 As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripMenuItem_BM As System.Windows.Forms.ToolStripMenuItem

End Class
