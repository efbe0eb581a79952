' The partial class defines a Windows Forms debugging window: it declares the form's controls, its
' shared state flags and lookup tables, its construction and its disposal. The constructor builds
' the controls through InitializeComponent. The form-level fields below keep state that persists
' between calls for the form's whole lifetime. Dispose releases the component container before
' handing off to the base Form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class デバッグ
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These WithEvents fields stay Nothing until InitializeComponent assigns them, and any
    ''' handlers declared with Handles clauses attach only at that point.
    ''' </summary>
    Friend WithEvents ComboBox_X As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_A As System.Windows.Forms.ComboBox
    Friend WithEvents Button_Y計算 As System.Windows.Forms.Button
    Friend WithEvents Button_X計算 As System.Windows.Forms.Button
    Friend WithEvents クリアToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_メモリ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_レジスタ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_スタックポインター As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_ステータスレジスタ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_全クリア As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComboBox_メモリ_ニーモック As System.Windows.Forms.ComboBox
    Friend WithEvents Button_デバグ As System.Windows.Forms.Button
    Friend WithEvents Button_ステップ As System.Windows.Forms.Button
    Friend WithEvents Button_スキップ As System.Windows.Forms.Button
    Friend WithEvents Button_終了 As System.Windows.Forms.Button
    Friend WithEvents ListView_デバッグログ As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader22 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader23 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader24 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader25 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader26 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader27 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader28 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader29 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolStripMenuItem_ログ出力 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ログToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComboBox_デバッグ As System.Windows.Forms.ComboBox
    Friend WithEvents Button_割込み As System.Windows.Forms.Button
    Friend WithEvents ComboBox_割込み As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_スタック As System.Windows.Forms.ComboBox
    Friend WithEvents デバッグToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_PPU2002 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TextBox_ステップ As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_STACK_DATA2 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents ListBox_STACK_レビュー As System.Windows.Forms.ListBox
    Friend WithEvents Label21 As System.Windows.Forms.Label

    ''' <summary>
    ''' Both text-change flags start False, so nothing is flagged as changed when the form first
    ''' opens.
    ''' </summary>
    Dim テキストチェンジ As Boolean = False


    '**************************************
    '  全体で使われる変数
    Dim Pテキストチェンジ As Boolean = False
    ''' <summary>
    ''' 24576 is &amp;H6000 in hexadecimal.
    ''' </summary>
    Dim アドレス上限設定 As Integer = 24576
    ''' <summary>
    ''' NMI vector address (RESET +2, IRQ/BRK +4): the disk's $DFFA, or the cartridge's $FFFA
    ''' where the NES disassembler sets it.
    ''' </summary>
    Public ベクタ As Integer = &HDFFA
    Dim 割込み As String = ""
    ''' <summary>
    ''' VB array bounds are upper indices, so this holds 9 strings, indexed 0 to 8.
    ''' </summary>
    Dim ROG_NEM2(8) As String

    ''' <summary>
    ''' ログ行数 defaults to 0 until it is assigned.
    ''' </summary>
    Dim ログ行数 As Integer
    Dim カラー As Boolean = False
    Dim PPU2002 As Boolean = False
    Dim メインエラー As Boolean = False
    Dim JSR_JMP As Boolean
    Dim IO_CNT As Boolean = False

    ''' <summary>
    ''' The bounds &amp;HFF and 2 give 256 rows by 3 columns, so every byte value 0 to 255 has its
    ''' own row of three strings.
    ''' </summary>
    Dim MR_CODE(&HFF, 2) As String

    ''' <summary>
    ''' InitializeComponent must run first, because any later use of the control fields would
    ''' otherwise hit Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally guarantees that MyBase.Dispose runs even if disposing the component container
        ' throws.
        Try
            ' When disposing is False, the call comes from the finalizer and managed objects are
            ' left alone; components can also be Nothing if no component was ever added.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
