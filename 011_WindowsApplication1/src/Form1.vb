' Holds the state and controls for a Windows Forms form: a byte buffer, addresses, flags and
' strings used by its methods, plus the menu items, boxes, labels and buttons it reacts to.
' Class-level Dim fields are private, while the Public ones (the byte array, OFF_SET, S_BADD_I,
' E_BADD_I, 初期 and 行数) can be read and written from other classes. Nothing is initialized here, so
' numbers start at 0, Booleans at False, and strings, arrays and controls at Nothing until
' assigned. The controls are declared WithEvents so that Handles clauses can attach event handlers
' to them.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "変数"
#Region "新規総合マーキング変数"

#End Region

    ''' <summary>
    ''' Declared with no bounds, so it stays Nothing until an array is assigned, and indexing it or
    ''' reading its Length before then throws a NullReferenceException.
    ''' </summary>
    Public ArDataPCE() As Byte
    Dim FullFileName As String
    Dim ROM_Type As Integer
    Dim 開始アドレス As Integer
    Dim ROMアドレス As Integer
    Dim バンクNo As String
    Dim リストタイプ As Integer
    Dim 次アドレス As Integer
    Dim ST1 As String
    Dim ST2 As String
    Dim ST3 As String
    Dim ST4 As String
    Dim x As Integer
    Dim IXIYOFF As String
    ''' <summary>
    ''' Single ListView and Label references, separate from the designer controls below. Both start
    ''' as Nothing, so code must assign them before using their members.
    ''' </summary>
    Dim list As ListView
    Dim list_lbl As Label
    Dim リスト切替 As Boolean
    Dim MSG1 As String
    Dim MSG2 As String
    Dim list_ADD As String 'ver0.3.5.3
    Dim list_JP As String 'ver0.3.5.3

    Dim TAB_No As Integer

    Dim M_C11 As Integer
    Dim M_C12 As Integer
    Dim M_C21 As Integer
    Dim M_C22 As Integer
    Dim M_C31 As Integer
    Dim M_C32 As Integer
    Dim M_C41 As Integer
    Dim M_C42 As Integer
    Dim TEXTBUTTON_No As Integer

    Dim offset As Integer
    ''' <summary>
    ''' Public, unlike the private offset field above, so code outside the class can set it. Both
    ''' start at 0.
    ''' </summary>
    Public OFF_SET As Integer
    Public S_BADD_I As Integer
    Public E_BADD_I As Integer
    Public 初期 As Boolean
    Public 行数 As Integer
    Dim リスト表示 As Boolean

#End Region

    ''' <summary>
    ''' This designer-standard container is private and starts as Nothing, so any code that disposes
    ''' it has to check it for Nothing first.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes these controls reachable from anywhere in the assembly. With WithEvents,
    ''' assigning a new control to a field moves its Handles-bound handlers from the old control to
    ''' the new one.
    ''' </summary>
    Friend WithEvents MenuItem_保存 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem_終了 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_オプション As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_オペコード表 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_論理演算 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_メモリパップ推測 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBox_ファイル名 As System.Windows.Forms.TextBox
    Friend WithEvents CkBox_リスト3 As System.Windows.Forms.CheckBox
    Friend WithEvents CkBox_リスト2 As System.Windows.Forms.CheckBox
    Friend WithEvents CkBox_リスト1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    ''' <summary>
    ''' The combo boxes, check boxes, labels and jump buttons come in parallel sets numbered 1 to 3.
    ''' A control added to one list's set has no counterpart in the other two unless it is added
    ''' there too.
    ''' </summary>
    Friend WithEvents CmbBox_リスト3_ROM As System.Windows.Forms.ComboBox
    Friend WithEvents CmbBox_リスト2_ROM As System.Windows.Forms.ComboBox
    Friend WithEvents CmbBox_リスト1_ROM As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_8000 As System.Windows.Forms.Label
    Friend WithEvents Lbl_4000 As System.Windows.Forms.Label
    Friend WithEvents Lbl_0000 As System.Windows.Forms.Label
    Friend WithEvents ToolStripMenuItem_行挿入 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 行削除ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Button_リスト1_アドレスジャンプ As System.Windows.Forms.Button
    Friend WithEvents Button_リスト2_アドレスジャンプ As System.Windows.Forms.Button
    Friend WithEvents Button_リスト3_アドレスジャンプ As System.Windows.Forms.Button
    Friend WithEvents LinkLabel_INI As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel_NMI As System.Windows.Forms.LinkLabel
    Friend WithEvents Label_リスト3_B_ROM As System.Windows.Forms.Label
    Friend WithEvents Label_リスト2_B_ROM As System.Windows.Forms.Label
    Friend WithEvents Label_リスト1_B_ROM As System.Windows.Forms.Label
    Friend WithEvents Label_リスト3 As System.Windows.Forms.Label
    Friend WithEvents Label_リスト2 As System.Windows.Forms.Label
    Friend WithEvents Label_リスト1 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 選択行コピーToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 選択リストコピーToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 行ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 行数指定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM_リスト内検索 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Each of the three lists has two of these buttons, suffixed 2 and 1, making six in all.
    ''' </summary>
    Friend WithEvents Buttonリスト1_マーキングクリア2 As System.Windows.Forms.Button
    Friend WithEvents Buttonリスト1_マーキングクリア1 As System.Windows.Forms.Button
    Friend WithEvents Buttonリスト2_マーキングクリア2 As System.Windows.Forms.Button
    Friend WithEvents Buttonリスト2_マーキングクリア1 As System.Windows.Forms.Button
    Friend WithEvents Buttonリスト3_マーキングクリア2 As System.Windows.Forms.Button
    Friend WithEvents Buttonリスト3_マーキングクリア1 As System.Windows.Forms.Button
    Friend WithEvents ToolStripMenuItem_JSR_4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_JMP_4 As System.Windows.Forms.ToolStripMenuItem

End Class
