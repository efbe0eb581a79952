' Declares the form's controls and its form-level state: two tab pages with parallel control sets,
' plus menu items, radio buttons, combo boxes, byte arrays, address integers, flags and strings.
' None of the fields has an initializer, so each starts at its type's default: Nothing for arrays,
' strings and object references, 0 for numbers, and False for Booleans. The Public fields (ArData,
' FDS_TYPE, OFF_SET, S_BADD_I, E_BADD_I, 初期, 行数) can be read and written from other classes, while
' the Dim fields are private to Form1.
Imports System.Runtime.Serialization.Formatters.Binary
Imports Microsoft.VisualBasic.FileIO


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'フォームが (Windows フォーム デザイナーを使って) 生成したコード
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events through Handles clauses, and Friend
    ''' makes the fields visible anywhere in the assembly. Assigning a different object to one of
    ''' these fields moves that Handles wiring to the new object.
    ''' </summary>
    Friend WithEvents LinkLabel_NMI3 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel_RST As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel_IRQ As System.Windows.Forms.LinkLabel
    Friend WithEvents ComboBo_BIOS As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButton_BIOS As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBox_WRAM As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButton_WRAM As System.Windows.Forms.RadioButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem_リストクリア As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 選択行コピーToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 選択リストコピーToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 行ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 行数指定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM_リスト内検索 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 再逆アセンブルToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_再逆アセ1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_再逆アセ2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TMI_ファイル設定 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button_coldstart As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    ''' <summary>
    ''' The controls from here through RadioButton_リスト1_マーキング2 form one tab's set. The controls
    ''' under TabPage_リスト2 repeat it name for name and type for type, so the two sets stay parallel.
    ''' </summary>
    Friend WithEvents TabPage_リスト1 As System.Windows.Forms.TabPage
    Friend WithEvents Buttonリスト1_マーキングクリア2 As System.Windows.Forms.Button
    Friend WithEvents Buttonリスト1_マーキングクリア1 As System.Windows.Forms.Button
    Friend WithEvents Button_リスト1_アドレスジャンプ As System.Windows.Forms.Button
    Friend WithEvents Label_リストからリスト1 As System.Windows.Forms.Label
    Friend WithEvents ListView_リスト1_アセンブラ表示 As System.Windows.Forms.ListView
    Friend WithEvents RadioButton_リスト1_マーキング1 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox_リスト1_マーキング1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_リスト1_アドレスジャンプ As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_リスト1_マーキング2 As System.Windows.Forms.TextBox
    Friend WithEvents Button_リスト1_マーキング戻る2 As System.Windows.Forms.Button
    Friend WithEvents Label_リスト1_アドレスジャンプ As System.Windows.Forms.Label
    Friend WithEvents Button_リスト1_マーキング戻る1 As System.Windows.Forms.Button
    Friend WithEvents RadioButton_リスト1_マーキング2 As System.Windows.Forms.RadioButton
    Friend WithEvents TabPage_リスト2 As System.Windows.Forms.TabPage
    Friend WithEvents Buttonリスト2_マーキングクリア2 As System.Windows.Forms.Button
    Friend WithEvents Buttonリスト2_マーキングクリア1 As System.Windows.Forms.Button
    Friend WithEvents Button_リスト2_アドレスジャンプ As System.Windows.Forms.Button
    Friend WithEvents Label_リストからリスト2 As System.Windows.Forms.Label
    Friend WithEvents ListView_リスト2_アセンブラ表示 As System.Windows.Forms.ListView
    Friend WithEvents RadioButton_リスト2_マーキング1 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox_リスト2_マーキング1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_リスト2_アドレスジャンプ As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_リスト2_マーキング2 As System.Windows.Forms.TextBox
    Friend WithEvents Button_リスト2_マーキング戻る2 As System.Windows.Forms.Button
    Friend WithEvents Label_リスト2_アドレスジャンプ As System.Windows.Forms.Label
    Friend WithEvents Button_リスト2_マーキング戻る1 As System.Windows.Forms.Button
    Friend WithEvents RadioButton_リスト2_マーキング2 As System.Windows.Forms.RadioButton
    Friend WithEvents MenuItem_ブロック3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 逆アセログToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RButton_FDSFILE As System.Windows.Forms.RadioButton
    Friend WithEvents RButton_BIOSFILE As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' A class-level Dim declares a private field, so FullFileName and the other Dim fields below
    ''' are reachable only inside Form1.
    ''' </summary>
    Dim FullFileName As String
    ''' <summary>
    ''' ArData stays Nothing until some code assigns an array to it, so code that reads it cannot
    ''' assume a loaded array exists.
    ''' </summary>
    Public ArData As Byte()           'ROMデータ
    Dim ArData_bios As Byte()        'BIOS
    Public FDS_TYPE As Boolean

    ''' <summary>
    ''' FILE_1A and COLD_START are Bytes, which hold 0 to 255. With Visual Basic's default overflow
    ''' checking, converting a value such as 256 into either field raises an OverflowException.
    ''' </summary>
    Dim FILE_1A As Byte

    Dim COLD_START As Byte
    Dim GAME_ID As String



    Dim HX As Integer
    Dim HX2 As Integer
    Dim 開始アドレス As Integer
    Dim ROMアドレス As Integer


    Dim 次アドレス As Integer


    Dim ST1 As String
    Dim ST2 As String
    Dim ST3 As String
    Dim ST4 As String

    ''' <summary>
    ''' list has the same type as both tab ListViews, so it can refer to either one. Declaring it
    ''' creates no control.
    ''' </summary>
    Dim list As ListView
    Dim list_lbl As Label

    Dim リスト切替 As Boolean

    Dim MSG1 As String
    Dim MSG2 As String


    Dim list_ADD As String
    Dim list_JP As String

    Dim TAB_No As Integer

    ''' <summary>
    ''' These are eight Integer fields named in pairs (M_C11/M_C12 through M_C41/M_C42), and all of
    ''' them start at 0.
    ''' </summary>
    Dim M_C11 As Integer
    Dim M_C12 As Integer
    Dim M_C21 As Integer
    Dim M_C22 As Integer
    Dim M_C31 As Integer
    Dim M_C32 As Integer
    Dim M_C41 As Integer
    Dim M_C42 As Integer

    Dim TEXTBUTTON_No As Integer
    ''' <summary>
    ''' Visual Basic identifiers ignore case, so offset and OFF_SET are separate fields only because
    ''' of the underscore. offset is private, while OFF_SET is public.
    ''' </summary>
    Dim offset As Integer
    Public OFF_SET As Integer

    ''' <summary>
    ''' S_BADD_I and E_BADD_I are public Integers that start at 0 until something assigns them.
    ''' </summary>
    Public S_BADD_I As Integer
    Public E_BADD_I As Integer

    Public 初期 As Boolean
    Public 行数 As Integer

    Dim リスト表示 As Boolean

    ''' <summary>
    ''' CRC is held as a String rather than as a number, so it is compared and shown as text.
    ''' </summary>
    Dim CRC As String
End Class
