Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents RadioButton_リスト3_マーキング1 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox_リスト3_マーキング1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_リスト3_アドレスジャンプ As System.Windows.Forms.TextBox
    Friend WithEvents Button_リスト3_マーキング戻る2 As System.Windows.Forms.Button
    Friend WithEvents Label_リスト3_アドレスジャンプ As System.Windows.Forms.Label
    Friend WithEvents Button_リスト3_マーキング戻る1 As System.Windows.Forms.Button
    Friend WithEvents RadioButton_リスト3_マーキング2 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox_リスト3_マーキング2 As System.Windows.Forms.TextBox
    Friend WithEvents Label_リストからリスト1 As System.Windows.Forms.Label
    Friend WithEvents Label_リストからリスト2 As System.Windows.Forms.Label
    Friend WithEvents Label_リストからリスト3 As System.Windows.Forms.Label
    Friend WithEvents RadioButton_セガバンク As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBox_セガバンク As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_CALL別1000単位 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox_CALL別1000単位_重複 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_コードデータ_1000h As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_コードデータ_ALL As System.Windows.Forms.CheckBox
    Friend WithEvents Label1_コードデータ_1000h As System.Windows.Forms.Label
    Friend WithEvents Label_CALL別1000単位_1 As System.Windows.Forms.Label
    Friend WithEvents Label_オペコード As System.Windows.Forms.Label
    Friend WithEvents Button_検索表示非表示 As System.Windows.Forms.Button
    Friend WithEvents Label_オペランド As System.Windows.Forms.Label
    Friend WithEvents CheckBox_検索毎にクリア As System.Windows.Forms.CheckBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem_JSR As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_JSR_1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_JSR_2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_JSR_3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_JMP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_JMP_1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_JMP_2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_JMP_3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1_分岐 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_分岐_1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_分岐_2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_分岐_3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem_M1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_M2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_M1M2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComboBox_レジスタ As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButton_レジスタ As System.Windows.Forms.RadioButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ニーモニック詳細ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MenuItem_ファイル As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_ファイルを開く As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator

End Class
