Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents RadioButton_リスト4_マーキング2 As System.Windows.Forms.RadioButton
    Friend WithEvents GpBox_設定 As System.Windows.Forms.GroupBox
    Friend WithEvents Button_検索表示非表示 As System.Windows.Forms.Button
    Friend WithEvents Button_アセンブラ表示 As System.Windows.Forms.Button
    Friend WithEvents TextBox_リスト4_マーキング2 As System.Windows.Forms.TextBox
    Friend WithEvents Label_リストからリスト3 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_検索毎にクリア As System.Windows.Forms.CheckBox
    Friend WithEvents Label_オペランド As System.Windows.Forms.Label
    Friend WithEvents TextBox_リスト4_マーキング1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_リスト4_アドレスジャンプ As System.Windows.Forms.TextBox
    Friend WithEvents Button_リスト4_マーキング戻る2 As System.Windows.Forms.Button
    Friend WithEvents ListView_リスト3_アセンブラ表示 As System.Windows.Forms.ListView
    Friend WithEvents Label_リスト4_アドレスジャンプ As System.Windows.Forms.Label
    Friend WithEvents Button_リスト4_マーキング戻る1 As System.Windows.Forms.Button
    Friend WithEvents RadioButton_リスト3_マーキング1 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox_リスト3_マーキング1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_リスト3_アドレスジャンプ As System.Windows.Forms.TextBox
    Friend WithEvents Button_リスト3_マーキング戻る2 As System.Windows.Forms.Button
    Friend WithEvents ComboBox_io As System.Windows.Forms.ComboBox
    Friend WithEvents Label_リスト3_アドレスジャンプ As System.Windows.Forms.Label
    Friend WithEvents Button_リスト3_マーキング戻る1 As System.Windows.Forms.Button
    Friend WithEvents RadioButton_リスト3_マーキング2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_IOポート As System.Windows.Forms.RadioButton
    Friend WithEvents Label_CALL別1000単位_1 As System.Windows.Forms.Label
    Friend WithEvents Label_オペコード As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_コード3行_2行 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_コード3行_1行 As System.Windows.Forms.NumericUpDown
    Friend WithEvents TextBox_コード3行_3行 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_コード3行_2行 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_コード3行_1行 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton_コード3行 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox_オペランド As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton_コードランド As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox_オペコード As System.Windows.Forms.TextBox
    Friend WithEvents ListView_ROMアドレス検索 As System.Windows.Forms.ListView
    Friend WithEvents Button_ROM検索_クリア As System.Windows.Forms.Button
    Friend WithEvents Button_ROM検索 As System.Windows.Forms.Button
    Friend WithEvents CheckBox_コードランド_1000h As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_コードランド_ALL As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_CALL別1000単位_重複 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox_CALL別1000単位 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2_コードランド_1000h As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_コードランド_1000h As System.Windows.Forms.NumericUpDown
    Friend WithEvents RadioButton_リスト4_マーキング1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label1_コードランド_1000h As System.Windows.Forms.Label
    Friend WithEvents Label_CALL別1000単位_2 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_CALL別1000単位 As System.Windows.Forms.NumericUpDown
    Friend WithEvents RadioButton_CALL別1000単位 As System.Windows.Forms.RadioButton
    Friend WithEvents TabPage_リスト1 As System.Windows.Forms.TabPage
    Friend WithEvents Label_リストからリスト1 As System.Windows.Forms.Label
    Friend WithEvents ListView_リスト1_アセンブラ表示 As System.Windows.Forms.ListView
    Friend WithEvents RadioButton_リスト1_マーキング1 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox_リスト1_マーキング1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_リスト1_アドレスジャンプ As System.Windows.Forms.TextBox
    Friend WithEvents Button_リスト1_マーキング戻る2 As System.Windows.Forms.Button
    Friend WithEvents Label_リスト1_アドレスジャンプ As System.Windows.Forms.Label
    Friend WithEvents Button_リスト1_マーキング戻る1 As System.Windows.Forms.Button


End Class
