' Holds the form's shared state, with construction and disposal: nine list views, grids of
' marking, bookmark and address-jump controls, and lookup tables. The constructor runs the
' designer setup, then points TabControl1 at タブリスト. Disposal frees the designer components before
' the base form.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public リストビュー(8) As ListView
    ''' <summary>
    ''' The names the shared dialogs (コピー行数指定, ニーモニック詳細) read for the lists and their tabs.
    ''' </summary>
    Public リスト() As ListView = リストビュー
    Public TabControl1 As TabControl
    ''' <summary>
    ''' VB array bounds are inclusive upper indexes, so (9, 2) gives 10 rows of 3.
    ''' </summary>
    Dim マーキングラジオボタン(9, 2) As RadioButton
    Dim マーキングテキスト(9, 2) As TextBox
    Dim クリアボタン(9, 2) As Button
    Dim 戻るボタン(9, 2) As Button
    Dim BM_TEXT(9) As TextBox
    Dim BM_TEXT_DEL_BTN(9) As Button
    Dim BM_登録_BTN(9) As Button
    Dim BM_COMB(9) As ComboBox
    Dim BM_CONB_DEL_BTN(9) As Button
    Dim BM_JMP(9) As Button
    Dim リストからリストジャンプ(9) As Label
    Dim アドレスジャンプラベル(9) As Label
    Dim ADDR_TEXT(9) As TextBox
    Dim ADDR_TEXT_DEL_BTN(9) As Button
    Dim ADDR_JMP_BTN(9) As Button

    Public ファイル設定 As Boolean = False

    Dim 開始アドレス_リスト別(8, 2) As Integer
    Dim ROMアドレス_リスト別(8, 2) As Integer
    Public ALL_レングス_リスト別(8) As Integer

    Public 大小文字(8) As Boolean

    Dim M_ADD(92, 99, 1) As String
    Dim M_C(92) As Integer

    Public OPC_SMC(255, 4) As String

    Dim MAP_OFFSET(58) As Integer
    Dim CRAT_INFO(58, 81, 127) As Integer

    Dim ST4備考(255, 255) As String
    Dim ST4備考2(255, 255, 255) As String
    Dim IO検索(466, 5) As String
    Dim IO_検索コード(68) As Integer

    Dim ROM検索_JUMP(58, 255, 3) As Object

    Public Sub New()
        InitializeComponent()
        ' Comes after InitializeComponent so TabControl1 takes タブリスト as the designer setup left
        ' it.
        TabControl1 = タブリスト
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so base disposal still runs if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
