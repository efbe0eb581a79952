' Declares controls and state for the Form1 window as class-level fields, so every member of Form1
' shares them. They are six numbered pairs of WithEvents buttons, a public byte array, address and
' counter integers, and ListView and Label references.
Imports System.Drawing.Drawing2D
Imports System.Math

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer


    ''' <summary>
    ''' WithEvents lets methods attach to these buttons through Handles clauses.
    ''' </summary>
    Friend WithEvents Button_リスト1_アドレスクリア As System.Windows.Forms.Button
    Friend WithEvents Button_TCL_BM1 As System.Windows.Forms.Button
    Friend WithEvents Button_リスト2_アドレスクリア As System.Windows.Forms.Button
    Friend WithEvents Button_TCL_BM2 As System.Windows.Forms.Button
    Friend WithEvents Button_リスト3_アドレスクリア As System.Windows.Forms.Button
    Friend WithEvents Button_TCL_BM3 As System.Windows.Forms.Button
    Friend WithEvents Button_リスト4_アドレスクリア As System.Windows.Forms.Button
    Friend WithEvents Button_TCL_BM4 As System.Windows.Forms.Button
    Friend WithEvents Button_リスト5_アドレスクリア As System.Windows.Forms.Button
    Friend WithEvents Button_TCL_BM5 As System.Windows.Forms.Button
    Friend WithEvents Button_リスト6_アドレスクリア As System.Windows.Forms.Button
    Friend WithEvents Button_TCL_BM6 As System.Windows.Forms.Button

    ''' <summary>
    ''' Declared without bounds, so it stays Nothing until an array is assigned; being Public, code
    ''' outside Form1 can replace it.
    ''' </summary>
    Public ArDataPCE() As Byte
    Dim FullFileName As String

    Dim 開始アドレス As Integer
    Dim ROMアドレス As Integer
    Dim バンクNo As String
    Dim 次アドレス As Integer
    ''' <summary>
    ''' One As clause covers the whole list, so all four are String.
    ''' </summary>
    Dim ST1, ST2, ST3, ST4 As String

    ''' <summary>
    ''' These hold references only and stay Nothing until assigned.
    ''' </summary>
    Dim list As ListView
    Dim list_lbl As Label
    Dim リスト切替 As Boolean

    Dim MSG1, MSG2 As String
    Dim list_ADD, list_JP As String
    Dim TAB_No As Integer
    ''' <summary>
    ''' Twelve integers follow, two for each number 1 to 6; all start at 0.
    ''' </summary>
    Dim M_C11 As Integer
    Dim M_C12 As Integer
    Dim M_C21 As Integer
    Dim M_C22 As Integer
    Dim M_C31 As Integer
    Dim M_C32 As Integer
    Dim M_C41 As Integer
    Dim M_C42 As Integer
    Dim M_C51 As Integer
    Dim M_C52 As Integer
    Dim M_C61 As Integer
    Dim M_C62 As Integer
    Dim TEXTBUTTON_No As Integer
    Dim offset As Integer
    Public OFF_SET As Integer
    Public S_BADD_I As Integer
    Public E_BADD_I As Integer
    Public 初期 As Boolean
    Public 行数 As Integer
    Dim リスト表示 As Boolean

End Class
