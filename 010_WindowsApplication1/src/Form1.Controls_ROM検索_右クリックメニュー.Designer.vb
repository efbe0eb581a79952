Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button_アセンブラ表示 As System.Windows.Forms.Button
    Friend WithEvents CmbBox_リスト1_ROM範囲 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox_アセンブラ As System.Windows.Forms.GroupBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Button_ROM検索 As System.Windows.Forms.Button

    Friend WithEvents Button_ROM検索_クリア As System.Windows.Forms.Button
    Friend WithEvents GroupBox_ROM検索 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents RadioButton_MPR As System.Windows.Forms.RadioButton
    Friend WithEvents ListView_ROMアドレス検索 As System.Windows.Forms.ListView

    Friend WithEvents Button_検索表示非表示 As System.Windows.Forms.Button
    Friend WithEvents Label_CALL別1000単位_1 As System.Windows.Forms.Label
    Friend WithEvents Label_オペコード As System.Windows.Forms.Label
    Friend WithEvents Label1_コードランド_1000h As System.Windows.Forms.Label
    Friend WithEvents CheckBox_コードランド_1000h As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_コードランド_ALL As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_CALL別1000単位_重複 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox_CALL別1000単位 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2_コードランド_1000h As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_コードランド_1000h As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_CALL別1000単位_2 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_CALL別1000単位 As System.Windows.Forms.NumericUpDown
    Friend WithEvents RadioButton_CALL別1000単位 As System.Windows.Forms.RadioButton
    Friend WithEvents NumericUpDown_コード3行_2行 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_コード3行_1行 As System.Windows.Forms.NumericUpDown
    Friend WithEvents TextBox_コード3行_3行 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_コード3行_2行 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_コード3行_1行 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton_コード3行 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox_オペランド As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton_コードランド As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox_オペコード As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox_PSG等 As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButton_PSG等 As System.Windows.Forms.RadioButton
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
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ニーモニック詳細ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmbBox_MPR As System.Windows.Forms.ComboBox
End Class
