' Declares Form1's shared state (the ListView array, per-slot control arrays, per-list address
' settings and string tables), plus the constructor that builds the designer layout and the
' Dispose override.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です

    Public リスト(3) As ListView
    ''' <summary>
    ''' VB array bounds are inclusive, so each (4) array has five slots (0 to 4) and each (3) array
    ''' has four.
    ''' </summary>
    Dim BM_TEXT(4) As TextBox
    Dim BM_TEXT_DEL_BTN(4), BM_登録_BTN(4) As Button
    Dim BM_COMB(4) As ComboBox
    Dim BM_CONB_DEL_BTN(4), BM_JMP(4) As Button
    Dim ADDR_TEXT(4) As TextBox
    Dim ADDR_TEXT_DEL_BTN(4), ADDR_JMP_BTN(4) As Button

    Public 開始アドレス_リスト別(3), ROMアドレス_リスト別(3), レングス_リスト別(3) As Integer
    Public 大小文字(3) As Boolean
    Dim タブ_開始アドレス As String = ""
    Dim タブ_終了アドレス As String = ""
    Dim M_ADD11(99, 1), M_ADD12(99, 1), M_ADD21(99, 1), M_ADD22(99, 1), M_ADD31(99, 1), M_ADD32(99, 1), M_ADD41(99, 1), M_ADD42(99, 1) As String
    Public SPC(255, 5) As String

    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally ensures the base Dispose runs even if disposing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
