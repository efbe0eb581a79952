' Declares the form's shared state (a 65536-byte memory image covering every 16-bit CPU address,
' per-list and bookmark arrays, and lookup tables) along with its construction and disposal.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '--------------------------------------------------
    '参照型
    '--------------------------------------------------

#Region "変数(参照型)"

    ''ファイルデータ用
    Public M_MAP(65535) As Byte ' .nes fileMemory (CPUアドレス)

#End Region

    '--------------------------------------------------
    '値型
    '--------------------------------------------------

#Region "変数(値型)"

    Private BANK_TYPE_ON As Boolean = False
    Private MAP_OTHER As Boolean = False

    'リストビュー
    Public リスト(3) As ListView

    'BookMark
    Private BM_TEXT(4) As TextBox      '任意名
    ''' <summary>
    ''' With upper bound 4, each bookmark array holds five controls, slots 0 to 4, matching BM_TEXT.
    ''' </summary>
    Private BM_TEXT_DEL_BTN(4) As Button
    Private BM_登録_BTN(4) As Button
    Private BM_COMB(4) As ComboBox
    Private BM_CONB_DEL_BTN(4) As Button
    Private BM_JMP(4) As Button

    'ADDR_BookMark
    Private ADDR_TEXT(4) As TextBox
    Private ADDR_TEXT_DEL_BTN(4) As Button
    Private ADDR_JMP_BTN(4) As Button

    ''' <summary>
    ''' Slots 0 to 3 of these four arrays pair with the same slot of リスト, so they must stay in step.
    ''' </summary>
    Public 開始アドレス_リスト別(3) As Integer
    Public ROMアドレス_リスト別(3) As Integer
    Public レングス_リスト別(3) As Integer
    Public 大小文字(3) As Boolean

    Private タブ_開始アドレス As String = ""
    Private タブ_終了アドレス As String = ""

    'address関係
    Private M_ADD11(99, 1) As String
    ''' <summary>
    ''' Like M_ADD11, each table has 100 rows of two string columns.
    ''' </summary>
    Private M_ADD12(99, 1) As String
    Private M_ADD21(99, 1) As String
    Private M_ADD22(99, 1) As String
    Private M_ADD31(99, 1) As String
    Private M_ADD32(99, 1) As String
    Private M_ADD41(99, 1) As String
    Private M_ADD42(99, 1) As String

    ' CRC32計算用テーブル
    Private CRC32Table(255) As Integer
#End Region

#Region "変数(配列)"
    'opcode変換表
    Public opcode(&HFF, 3) As String

#End Region

    ''' <summary>
    ''' InitializeComponent must run before any control is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧を上書きするのに使用します。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally ensures the base form is disposed even if disposing components throws.
        Try
            ' Components are released only on an explicit Dispose, not during finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。

End Class
