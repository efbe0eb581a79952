Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents LinkLabel_DEV As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel_TXT As System.Windows.Forms.LinkLabel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label_リスト4_B_ROM As System.Windows.Forms.Label
    Friend WithEvents Label_リスト3_B_ROM As System.Windows.Forms.Label
    Friend WithEvents Label_リスト2_B_ROM As System.Windows.Forms.Label
    Friend WithEvents Label_リスト1_B_ROM As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 選択行コピーToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 選択リストコピーToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 行ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 行数指定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM_リスト内検索 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Buttonリスト1_マーキングクリア2 As System.Windows.Forms.Button
    Friend WithEvents Buttonリスト1_マーキングクリア1 As System.Windows.Forms.Button
    Friend WithEvents Buttonリスト2_マーキングクリア2 As System.Windows.Forms.Button
    Friend WithEvents Buttonリスト2_マーキングクリア1 As System.Windows.Forms.Button
    Friend WithEvents Buttonリスト3_マーキングクリア2 As System.Windows.Forms.Button
    Friend WithEvents Buttonリスト3_マーキングクリア1 As System.Windows.Forms.Button
    Friend WithEvents Buttonリスト4_マーキングクリア2 As System.Windows.Forms.Button
    Friend WithEvents Buttonリスト4_マーキングクリア1 As System.Windows.Forms.Button
    Friend WithEvents ToolStripMenuItem_JSR_4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_JMP_4 As System.Windows.Forms.ToolStripMenuItem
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
    Friend WithEvents ToolStripMenuItem_チェック青 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_チェック外す As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_チェック赤 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1_チェック黄 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button_JP_BM1 As System.Windows.Forms.Button
    Friend WithEvents Button_BM1 As System.Windows.Forms.Button
    Friend WithEvents ComboBox_BM1 As System.Windows.Forms.ComboBox

End Class
