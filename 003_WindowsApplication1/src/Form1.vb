' Holds the state of a Windows Forms form class: menu items and buttons declared WithEvents so
' that Handles clauses can bind to their events, plus fields that keep byte arrays, integers,
' strings and flags between calls; the Public fields can also be read and replaced from outside
' the form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each WithEvents field is Nothing until a control is assigned, and assigning one attaches any
    ''' Handles clauses written for it.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem1_チェック黄 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_チェック外す As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button_リスト1_アドレスクリア As System.Windows.Forms.Button
    Friend WithEvents Button_TCL_BM1 As System.Windows.Forms.Button
    Friend WithEvents Button_リスト2_アドレスクリア As System.Windows.Forms.Button
    Friend WithEvents Button_TCL_BM2 As System.Windows.Forms.Button
    Friend WithEvents Button_リスト3_アドレスクリア As System.Windows.Forms.Button
    Friend WithEvents Button_TCL_BM3 As System.Windows.Forms.Button
    Friend WithEvents Button_リスト4_アドレスクリア As System.Windows.Forms.Button
    Friend WithEvents Button_TCL_BM4 As System.Windows.Forms.Button

    Private FullFileName As String
    ''' <summary>
    ''' Arrays declared without bounds stay Nothing until assigned or sized, so indexing them before
    ''' that throws a NullReferenceException.
    ''' </summary>
    Private SPC_ROM() As Byte
    Public SPC_MAP_ROM() As Byte
    Public SPC_HEAD_ROM() As Byte
    Public SPC_DSP_ROM() As Byte
    Private 開始アドレス As Integer
    Private ROMアドレス As Integer
    Private 次アドレス As Integer
    Private ST1 As String
    Private ST2 As String
    Private ST3 As String
    Private ST4 As String
    ''' <summary>
    ''' These hold references to existing controls rather than creating new ones, so they stay
    ''' Nothing until assigned.
    ''' </summary>
    Private list As ListView
    Private list_lbl As Label
    Private リスト切替 As Boolean
    Private MSG1 As String
    Private MSG2 As String
    Private list_ADD As String
    Private list_JP As String
    Private TAB_No As Integer
    ''' <summary>
    ''' Integer fields start at zero until set.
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
    Public OFF_SET As Integer
    Public S_BADD_I As Integer
    Public E_BADD_I As Integer
    ''' <summary>
    ''' Boolean fields start as False.
    ''' </summary>
    Public 初期 As Boolean
    Public 行数 As Integer
    Private リスト表示 As Boolean

End Class
