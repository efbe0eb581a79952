' Declares the designer-marked partial part of a Windows Forms window: a component container, a
' set of buttons bound with WithEvents, and form-level fields for byte arrays, a header flag, a
' mode, sizes, addresses, bank numbers, strings and list display state.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the form's non-visual components; it is Nothing until something assigns it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these buttons, and assigning a new button to a
    ''' field moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents Button_TCL_BM7 As System.Windows.Forms.Button
    Friend WithEvents Button_TCL_BM8 As System.Windows.Forms.Button
    Friend WithEvents Button_TCL_BM9 As System.Windows.Forms.Button
    Friend WithEvents Button_リスト1_アドレス消去 As System.Windows.Forms.Button
    Friend WithEvents Button_リスト2_アドレス消去 As System.Windows.Forms.Button
    Friend WithEvents Button_リスト3_アドレス消去 As System.Windows.Forms.Button
    Friend WithEvents Button_リスト4_アドレス消去 As System.Windows.Forms.Button
    Friend WithEvents Button_リスト5_アドレス消去 As System.Windows.Forms.Button
    Friend WithEvents Button_リスト6_アドレス消去 As System.Windows.Forms.Button
    Friend WithEvents Button_リスト7_アドレス消去 As System.Windows.Forms.Button
    Friend WithEvents Button_リスト8_アドレス消去 As System.Windows.Forms.Button
    Friend WithEvents Button_リスト9_アドレス消去 As System.Windows.Forms.Button

    Dim FullFileName As String

    ''' <summary>
    ''' Public, so other classes can read or replace this array; it is Nothing until assigned.
    ''' </summary>
    Public ArDataPCE() As Byte
    Dim ArDataPCE_H() As Byte
    Dim 一時保存() As Byte
    Dim ヘッダ有無 As Boolean

    Dim 衛星 As Boolean

    ''' <summary>
    ''' Integer fields start at 0, Boolean fields at False, and String fields at Nothing until
    ''' assigned.
    ''' </summary>
    Public ROM_MODE As Integer
    Dim ROM_SIZE As String
    Dim SRAM_SIZE As String
    Dim 開始アドレス As Integer
    Dim ROMアドレス As Integer
    Dim バンクNo As Integer
    Dim 先頭バンクNo As Integer 'NESヘッダ
    Dim レングス As Integer    '境界配列
    Dim ALLレングス As Integer

    Dim 次アドレス As Integer
    Dim ST1 As String
    Dim ST2 As String
    Dim ST3 As String
    Dim ST4 As String
    Dim list As ListView

    Dim A_Reg As Boolean
    Dim XY_Reg As Boolean

    Dim リスト切替 As Boolean
    Dim list_ADD As String
    Dim list_JP As String
    Dim TAB_No As Integer

    Dim マーキングNo As Integer
    Dim TEXTBUTTON_No As Integer

    Dim 検索結果 As Boolean


    Dim offset As Integer

    ''' <summary>
    ''' Other classes can set these Public fields directly, and nothing in this class checks the
    ''' values.
    ''' </summary>
    Public OFF_SET As Integer
    Public AXY As Integer
    Public S_BADD_I As Integer
    Public E_BADD_I As Integer
    Public 初期 As Boolean
    Public 行数 As Integer
    Dim リスト表示 As Boolean


End Class
