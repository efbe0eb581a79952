' Declares the controls and fields of a Windows Forms window whose control names point to four
' assembler listings, a ROM address search panel and four bookmark slots. The shown code is
' declarations only, with no statements that run. Each control field is declared WithEvents so
' that handler methods in the partial class can attach to it with Handles clauses. The plain
' fields carry state between those handlers. The Public fields, including ROM_DATA and the size,
' offset and vector fields, can be read and written by any code that holds the form instance.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This field has no initializer, so it stays Nothing until some code assigns a container, and
    ''' any code that disposes it has to test for Nothing first.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents makes each of these Friend fields an event source that Handles clauses bind to,
    ''' and assigning a new control to one of them moves those handlers from the old control to the
    ''' new one.
    ''' </summary>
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
    ''' <summary>
    ''' Lists 1 to 4 each pair a ListView with marking radio buttons and text boxes, two
    ''' marking-back buttons, an address-jump text box and label, and an address-clear button, and
    ''' only the number in the name ties a control to its list.
    ''' </summary>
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
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal, so it has to be converted before it is used as an integer
    ''' row or index.
    ''' </summary>
    Friend WithEvents NumericUpDown_コード3行_2行 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_コード3行_1行 As System.Windows.Forms.NumericUpDown
    Friend WithEvents TextBox_コード3行_3行 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_コード3行_2行 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_コード3行_1行 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton_コード3行 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox_オペランド As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton_コードランド As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox_オペコード As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The search results ListView works with the search button and the clear button declared next
    ''' to it, and the clear-every-search checkbox declared earlier belongs to the same panel.
    ''' </summary>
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
    Friend WithEvents ToolStripMenuItem_小文字 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_デバッグ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem_チェック青 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_チェック赤 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1_チェック黄 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_チェック外す As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Bookmark slots 1 to 4 each consist of a button, a combo box, a text box and CL, JP and TCL
    ''' buttons, matched only by the number suffix, so a handler has to pick the control that has
    ''' the same suffix.
    ''' </summary>
    Friend WithEvents Button_BM1 As System.Windows.Forms.Button
    Friend WithEvents ComboBox_BM1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox_BM1 As System.Windows.Forms.TextBox
    Friend WithEvents Button_CL_BM1 As System.Windows.Forms.Button
    Friend WithEvents Button_JP_BM1 As System.Windows.Forms.Button
    Friend WithEvents ToolStripMenuItem_BM As System.Windows.Forms.ToolStripMenuItem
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
    Friend WithEvents Button_リスト1_アドレスクリア As System.Windows.Forms.Button
    Friend WithEvents Button_TCL_BM1 As System.Windows.Forms.Button
    Friend WithEvents Button_リスト2_アドレスクリア As System.Windows.Forms.Button
    Friend WithEvents Button_TCL_BM2 As System.Windows.Forms.Button
    Friend WithEvents Button_リスト3_アドレスクリア As System.Windows.Forms.Button
    Friend WithEvents Button_TCL_BM3 As System.Windows.Forms.Button
    Friend WithEvents Button_TCL_BM4 As System.Windows.Forms.Button
    Friend WithEvents Button_リスト4_アドレスクリア As System.Windows.Forms.Button

    ''' <summary>
    ''' A String with no initializer holds Nothing, not an empty string, until it is assigned.
    ''' </summary>
    Private FullFileName As String
    ''' <summary>
    ''' ROM_DATA stays Nothing until an array is assigned, so indexing it before then throws
    ''' NullReferenceException, and each element holds a value from 0 to 255.
    ''' </summary>
    Public ROM_DATA() As Byte
    Private ROM_DATA_HEAD() As Byte
    ''' <summary>
    ''' Integer fields start at 0, so these read as zero before any assignment, and none of them can
    ''' be used as a divisor until it has been set.
    ''' </summary>
    Public MAPPER_INT As Integer
    Public PRG_SIZE_INT As Integer
    Public CHR_SIZE_INT As Integer
    ''' <summary>
    ''' These hex strings start as Nothing, and VB's Len and the &amp; operator treat Nothing as
    ''' empty while instance members such as Length throw.
    ''' </summary>
    Public NMI_HEX As String
    Public RST_HEX As String
    Public IRQ_HEX As String
    Private 開始アドレス As Integer
    Private ROMアドレス As Integer
    Private バンクNo As String
    Private リストタイプ As Integer
    Private 次アドレス As Integer
    Private ST1 As String
    Private ST2 As String
    Private ST3 As String
    Private ST4 As String
    ''' <summary>
    ''' This field holds a reference to a ListView, not a copy, so rows changed through it appear in
    ''' whichever list it points to, and it is Nothing until assigned.
    ''' </summary>
    Private list As ListView
    Private ROM_START_ADDR As Integer
    ''' <summary>
    ''' Like list, this is a reference to an existing Label and is Nothing until assigned.
    ''' </summary>
    Private list_lbl As System.Windows.Forms.Label
    Private リスト切替 As Boolean
    Private MSG1 As String
    Private MSG2 As String
    Private list_ADD As String
    Private list_JP As String
    Private TAB_No As Integer
    ''' <summary>
    ''' These eight counters all start at 0.
    ''' </summary>
    Private M_C11 As Integer
    Private M_C12 As Integer
    Private M_C21 As Integer
    Private M_C22 As Integer
    Private M_C31 As Integer
    Private M_C32 As Integer
    Private M_C41 As Integer
    Private M_C42 As Integer
    Private TEXTBUTTON_No As Integer
    Private offset As Integer
    ''' <summary>
    ''' This field is Public and separate from the Private offset field above, so each assignment
    ''' has to update the field that is actually meant.
    ''' </summary>
    Public OFF_SET As Integer 'ROMタイプでoffsetが異なるので添え字を再設定
    ''' <summary>
    ''' Both of these start at 0 until assigned.
    ''' </summary>
    Public S_BADD_I As Integer
    Public E_BADD_I As Integer
    ''' <summary>
    ''' Boolean fields start as False, so 初期 reads False until code sets it.
    ''' </summary>
    Public 初期 As Boolean
    Public 行数 As Integer

    ''' <summary>
    ''' This field starts as False.
    ''' </summary>
    Private リスト表示 As Boolean
    'OFF_SETの設定ミスがあった場合、何かで解除しないと読み込んだファイルで、-1をした回数分逆アセされてしまう
    Private bank_S As String
    ''' <summary>
    ''' Like bank_S, this field is Nothing until assigned, so comparing it to a string with = treats
    ''' it as empty.
    ''' </summary>
    Private bank_E As String
    'BM_COMBOに237を入れたかチェック HDRだった場合は出力しない
    Private map237_ONOFF As Boolean

#Region "CRC32値取得"
    ''' <summary>
    ''' This field stays Nothing until a checksum string is stored in it, and VB string comparison
    ''' treats that Nothing as equal to an empty string.
    ''' </summary>
    Private CRC As String
#End Region
End Class
