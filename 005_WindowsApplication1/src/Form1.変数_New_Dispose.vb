' Declares the state fields of Form1, plus its constructor and disposal; since the class is
' partial, every part of it shares these fields. Array sizes are upper bounds, so each dimension
' holds one more element than shown.
Option Explicit On
Option Strict On


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。

    'ディスアセンブル関連変数
    Public FileName_TEXT(1) As String
    ''' <summary>
    ''' Upper bound 65536 gives 65537 bytes, indices 0 through 65536.
    ''' </summary>
    Public M_MAP(65536) As Byte
    Public リスト(2) As ListView
    Dim リスト2ONOFF As Boolean = False
    'サーチワードTEXT
    Dim BM_TEXT(3) As TextBox
    'サーチワード_DEL_BTN
    Dim BM_TEXT_DEL_BTN(3) As Button
    'BMセットボタン
    Dim BM_登録_BTN(3) As Button
    'サーチワードコンボ
    Dim BM_COMB(3) As ComboBox
    'サーチワードコンボ_DEL_BTN
    Dim BM_CONB_DEL_BTN(3) As Button
    'サーチワードコンボ_JMP_BTN
    Dim BM_JMP(3) As Button
    'アドレスTEXT
    Dim ADDR_TEXT(3) As TextBox
    'アドレステキスト_DEL_BTN
    Dim ADDR_TEXT_DEL_BTN(3) As Button
    'アドレス_JMP_BTN
    Dim ADDR_JMP_BTN(3) As Button
    'タブ表示用
    Public BLOCK03(1) As String
    'タブログ
    Public BLOCK03_LOG(7, 1) As String
    'タブログ取り消し用
    Public SIDE(1) As String
    Public NO(1) As String
    Public L_NO(1) As String
    Public F_NAME(1) As String
    Public START_ADD(1) As Integer
    Public LOAD_ADD(1) As String
    Public LEN_DATA(1) As String
    Public TYPE_DATA(1) As String
    Public 開始アドレス_リスト別(3) As Integer
    Public レングス_リスト別(3) As Integer
    Public ROMアドレス_リスト別(3) As Integer
    Public 大小文字(3) As Boolean
    ''' <summary>
    ''' Each of these six tables holds 100 rows of two strings.
    ''' </summary>
    Dim M_ADD11(99, 1) As String
    Dim M_ADD12(99, 1) As String
    Dim M_ADD21(99, 1) As String
    Dim M_ADD22(99, 1) As String
    Dim M_ADD31(99, 1) As String
    Dim M_ADD32(99, 1) As String
    ''' <summary>
    ''' 256 entries, one per possible byte value.
    ''' </summary>
    Dim CRC32Table(255) As Integer
    Public opcode(255, 3) As String

    ''' <summary>
    ''' The constructor only builds the designer-created controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base disposal run even if disposing components throws.
        Try
            ' Components are released only on an explicit Dispose call, and only when the
            ' container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
