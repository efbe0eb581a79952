' Declares only the form-level state of Form1 as fields shared by every method of the partial
' class. It holds a byte array for loaded data, a file name, address and bank fields, string
' tables indexed by byte values, and eight two-column lists of 100 rows.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared with no size, so it stays Nothing until an array is assigned to it.
    ''' </summary>
    Public ArDataPCE() As Byte
    Private FullFileName As String

    '-----------------
    '--------------
    ' この 3 つは、BTN_ラベル用

    '============== OPENファイル -------------------------------
    Private ROM_Type As Integer

    Private 開始アドレス As Integer
    Private ROMアドレス As Integer
    Private バンクNo As String

    Private リストタイプ As Integer

    Private 次アドレス As Integer
    Private ST1 As String
    Private ST2 As String
    Private ST3 As String
    Private ST4 As String

    '----------------------------------ファイルオープン

    '===================== base.m 変換テーブル

    Private BIOS(255, 255) As String

    ''' <summary>
    ''' VB upper bounds are inclusive, so 255 gives 256 entries, one for each byte value 0 to 255.
    ''' BIOS(255, 255) likewise holds 256 × 256 = 65536 strings.
    ''' </summary>
    Private MSXIO(255) As String

    Private list As ListView
    Private list_lbl As Label
    Private リスト切替 As Boolean
    Private MSG1 As String
    Private MSG2 As String
    Private list_ADD As String
    Private list_JP As String
    '===================== リスト4種
    Private TAB_No As Integer
    ''' <summary>
    ''' Each of the eight M_ADD arrays has 100 rows (0 to 99) of two columns. Each shares its
    ''' two-digit suffix with an M_C integer declared below.
    ''' </summary>
    Private M_ADD11(99, 1) As String
    Private M_ADD12(99, 1) As String
    Private M_ADD21(99, 1) As String
    Private M_ADD22(99, 1) As String
    Private M_ADD31(99, 1) As String
    Private M_ADD32(99, 1) As String
    Private M_ADD41(99, 1) As String
    Private M_ADD42(99, 1) As String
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


    '=================== PUBLIC
    Public OFF_SET As Integer '--------------WORD版 forms3.vbより

    Public S_BADD_I As Integer
    Public E_BADD_I As Integer
    Public 初期 As Boolean

    Public 行数 As Integer

    Private リスト表示 As Boolean

    '============================================ [ CONV.VB ]
    ' オペコードの略号ｘレジスタ略号
    Public opcode(255, 4) As String
    ' オペコードの略号ｘレジスタ略号
    Public opcode_CB(255, 4) As String
    ' オペコードの略号ｘレジスタ略号
    Public opcode_ED(255, 4) As String
    ' オペコードの略号ｘレジスタ略号
    Public opcode_DD(255, 4) As String
    ' オペコードの略号ｘレジスタ略号
    Public opcode_FD(255, 4) As String
    ''' <summary>
    ''' Like the opcode tables above, this has 256 rows by 5 columns, so a byte value of 0 to 255
    ''' selects a row.
    ''' </summary>
    Public oc_DDCB(255, 4) As String

    ''' <summary>
    ''' Uninitialised, so it starts as Nothing.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

End Class
