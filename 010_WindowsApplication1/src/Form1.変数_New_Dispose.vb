' Holds Form1's control arrays, per-list integer and flag tables, and string tables, builds the
' designer controls in the constructor, and releases the designer's component container on
' disposal.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。

    Public リスト(5) As ListView


    ''' <summary>
    ''' Each array declared with upper bound 6 has seven elements, indexes 0 through 6.
    ''' </summary>
    Private BM_TEXT(6) As TextBox
    Private BM_TEXT_DEL_BTN(6) As Button
    Private BM_登録_BTN(6) As Button
    Private BM_COMB(6) As ComboBox
    Private BM_CONB_DEL_BTN(6) As Button
    Private BM_JMP(6) As Button
    Private ADDR_TEXT(6) As TextBox
    Private ADDR_TEXT_DEL_BTN(6) As Button
    Private ADDR_JMP_BTN(6) As Button

    ''' <summary>
    ''' These arrays have upper bound 5, giving six slots, the same count as リスト.
    ''' </summary>
    Public 開始アドレス_リスト別(5) As Integer
    Public ROMアドレス_リスト別(5) As Integer
    Public レングス_リスト別(5) As Integer
    Public 大小文字(5) As Boolean

    Private タブ_開始アドレス As String = ""
    Private M_ADD11(99, 1), M_ADD12(99, 1), M_ADD21(99, 1), M_ADD22(99, 1) As String
    Private M_ADD31(99, 1), M_ADD32(99, 1), M_ADD41(99, 1), M_ADD42(99, 1) As String
    Private M_ADD51(99, 1), M_ADD52(99, 1), M_ADD61(99, 1), M_ADD62(99, 1) As String
    ''' <summary>
    ''' Has 256 rows (0 to 255) of four string columns.
    ''' </summary>
    Public opcode(255, 3) As String

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are disposed only when disposing is true, not on a finalizer call.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
