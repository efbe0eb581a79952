' Loads a ROM image, checks its size, prepares the form for it and runs the disassembly panes when
' asked. Form1_Load groups the designer controls into per-list arrays, builds the list columns and
' combo choices, and may load a file named on the command line. Every load (menu, drag-and-drop or
' command line) sets FullFileName, then calls ファイル読込 to fill ArDataPCE, then 読込後処理 to check the
' size, set ROM_Type, set up the bank combos and clear the panes. Button_アセンブラ表示 can re-read the
' file, then picks the disassembly routines from ROM_Type and records リストタイプ. Any failure ends in
' エラー用クリア, which disables the groups again.
Imports System.Math
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' リスト is filled at indices 0-2, while the BM_ and ADDR_ control arrays below are filled at
    ''' indices 1-3, so their index 0 stays Nothing. Keep the two numbering schemes apart when
    ''' indexing them together.
    ''' </summary>
    Public リスト(3) As ListView
    Public BM_TEXT(3) As TextBox
    Public BM_TEXT_DEL_BTN(3) As Button
    Public BM_登録_BTN(3) As Button
    Public BM_COMB(3) As ComboBox
    Public BM_CONB_DEL_BTN(3) As Button
    Public BM_JMP(3) As Button
    Public ADDR_TEXT(3) As TextBox
    Public ADDR_TEXT_DEL_BTN(3) As Button
    Public ADDR_JMP_BTN(3) As Button
    Public 開始アドレス_リスト別(3) As Integer
    Public ROMアドレス_リスト別(3) As Integer
    Public レングス_リスト別(3) As Integer
    Public 大小文字(3) As Boolean
    Public タブ_開始アドレス As String = ""
    Public タブ_終了アドレス As String = ""
    Public M_ADD11(99, 1) As String
    Public M_ADD12(99, 1) As String
    Public M_ADD21(99, 1) As String
    Public M_ADD22(99, 1) As String
    Public M_ADD31(99, 1) As String
    Public M_ADD32(99, 1) As String
    Public M_ADD41(99, 1) As String
    Public M_ADD42(99, 1) As String
    ''' <summary>
    ''' Each opcode table has 256 rows, one per byte value 0-255, and five string columns (0-4).
    ''' </summary>
    Public opcode(255, 4) As String
    Public opcode_CB(255, 4) As String
    Public opcode_ED(255, 4) As String
    Public opcode_DD(255, 4) As String
    Public opcode_FD(255, 4) As String
    Public oc_DDCB(255, 4) As String

    Public Sub New()
        InitializeComponent()
    End Sub


#Region "外部用"


    ''' <summary>
    ''' Steps run in a fixed order: the control arrays and list columns are set up first, and the
    ''' opcode table routines are called before any command-line file is processed.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        '位置
        Location = New Point(80, 0)

        'リスト別の配列
        リスト(0) = ListView_リスト1_アセンブラ表示
        リスト(1) = ListView_リスト2_アセンブラ表示
        リスト(2) = ListView_リスト3_アセンブラ表示

        'マーキング
        BM_TEXT(1) = TextBox_BM1
        BM_TEXT(2) = TextBox_BM2
        BM_TEXT(3) = TextBox_BM3

        BM_登録_BTN(1) = Button_BM1
        BM_登録_BTN(2) = Button_BM2
        BM_登録_BTN(3) = Button_BM3

        BM_TEXT_DEL_BTN(1) = Button_TCL_BM1
        BM_TEXT_DEL_BTN(2) = Button_TCL_BM2
        BM_TEXT_DEL_BTN(3) = Button_TCL_BM3

        BM_COMB(1) = ComboBox_BM1
        BM_COMB(2) = ComboBox_BM2
        BM_COMB(3) = ComboBox_BM3

        BM_CONB_DEL_BTN(1) = Button_CL_BM1
        BM_CONB_DEL_BTN(2) = Button_CL_BM2
        BM_CONB_DEL_BTN(3) = Button_CL_BM3

        BM_JMP(1) = Button_JP_BM1
        BM_JMP(2) = Button_JP_BM2
        BM_JMP(3) = Button_JP_BM3


        'アドレスジャンプ
        ADDR_TEXT(1) = TextBox_リスト1_アドレスジャンプ
        ADDR_TEXT(2) = TextBox_リスト2_アドレスジャンプ
        ADDR_TEXT(3) = TextBox_リスト3_アドレスジャンプ

        ADDR_TEXT_DEL_BTN(1) = Button_リスト1_アドレスクリア
        ADDR_TEXT_DEL_BTN(2) = Button_リスト2_アドレスクリア
        ADDR_TEXT_DEL_BTN(3) = Button_リスト3_アドレスクリア

        ADDR_JMP_BTN(1) = Button_リスト1_アドレスジャンプ
        ADDR_JMP_BTN(2) = Button_リスト2_アドレスジャンプ
        ADDR_JMP_BTN(3) = Button_リスト3_アドレスジャンプ

        'タブをリスト１に
        TabControl1.SelectedIndex = 0

        'アセンブラー表示
        For 試験 = 0 To 2

            リスト(試験).View = View.Details

            リスト(試験).Columns.Add("Add", 42, HorizontalAlignment.Left)
            リスト(試験).Columns.Add("OPC+OPR", 90, HorizontalAlignment.Left)
            リスト(試験).Columns.Add("Mne1", 50, HorizontalAlignment.Left)
            リスト(試験).Columns.Add("Mne2", 90, HorizontalAlignment.Left)
            リスト(試験).Columns.Add("Other", 108, HorizontalAlignment.Left)

        Next

        'ROM検索
        ListView_ROMアドレス検索.View = View.Details

        ListView_ROMアドレス検索.Columns.Add("ROM-Add", 60, HorizontalAlignment.Left)
        ListView_ROMアドレス検索.Columns.Add("備考", 108, HorizontalAlignment.Left)

        'バンク設定
        Call SEGA_combo()


        ComboBox_セガバンク.Items.Add("$FFFF:BANK-8000-W")
        ComboBox_セガバンク.Items.Add("$FFFF:BANK-8000-R")
        ComboBox_セガバンク.Items.Add("$FFFE:BANK-4000-W")
        ComboBox_セガバンク.Items.Add("$FFFE:BANK-4000-R")
        ComboBox_セガバンク.Items.Add("$FFFD:BANK-0000-W")
        ComboBox_セガバンク.Items.Add("$FFFD:BANK-0000-R")
        ComboBox_セガバンク.Items.Add("$FFFC:BANK-RAM-W")
        ComboBox_セガバンク.Items.Add("$FFFC:BANK-RAM-R")
        ComboBox_セガバンク.Items.Add("$FFFB:BANK-3D-W")
        ComboBox_セガバンク.Items.Add("$FFFB:BANK-3D-R")
        ' Setting SelectedIndex = 0 only works after Items has entries, so the default choice is
        ' set after the Add calls.
        ComboBox_セガバンク.SelectedIndex = 0

        ComboBox_CALL別1000単位.Items.Add("CALL(CD)")
        ComboBox_CALL別1000単位.Items.Add("JP(C3)")
        ComboBox_CALL別1000単位.Items.Add("HL(21)")
        ComboBox_CALL別1000単位.Items.Add("BC(01)")
        ComboBox_CALL別1000単位.Items.Add("DE(11)")
        ComboBox_CALL別1000単位.Items.Add("SP(31)")
        ComboBox_CALL別1000単位.Items.Add("IX(DD 21)")
        ComboBox_CALL別1000単位.Items.Add("IY(FD 21)")
        ComboBox_CALL別1000単位.SelectedIndex = 0

        '検索
        NumericUpDown_コード3行_1行.Minimum = 1
        NumericUpDown_コード3行_1行.Maximum = 9
        NumericUpDown_コード3行_2行.Minimum = 1
        NumericUpDown_コード3行_2行.Maximum = 9

        ' The width is fixed at 450 because minimum and maximum widths match, and only the height
        ' can change, up to the working area. For example, a 1040-pixel working area gives a
        ' 450x1040 window that can shrink to 450x490.
        Dim 作業域 As Rectangle = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea
        'タスクバーを除く画面サイズを得る
        Size = New Size(450, 作業域.Height)
        MinimumSize = New Size(450, 490)
        MaximumSize = New Size(450, 作業域.Height)

        TextBox_ファイル名.Text = "[ファイルをドラッグ&ドロップしてください]"
        ActiveControl = TextBox_ファイル名

        ' Puts the caret after the placeholder text instead of leaving the whole text selected.
        TextBox_ファイル名.SelectionStart = TextBox_ファイル名.Text.Length

        Call コード00FF()
        Call コードCB()
        Call コードED()
        Call コードDD()
        Call コードFD()
        Call コードDDCB()


        ' Element 0 of GetCommandLineArgs is the program itself, so element 1 is the first
        ' argument, and any further arguments are ignored. This path has no Try, so a read error
        ' here is not routed to エラー用クリア as it is in the menu and drop handlers.
        Dim vkomannndo As String() = Environment.GetCommandLineArgs
        If vkomannndo.Length > 1 Then
            FullFileName = vkomannndo(1)
            Call 拡張子判定()
        End If


        ' The two case menu items are always set as opposites, from the saved 文字_大小 setting.
        If My.Settings.文字_大小 = True Then
            ToolStripMenuItem_大文字.Checked = True
            ToolStripMenuItem_小文字.Checked = False
        Else
            ToolStripMenuItem_大文字.Checked = False
            ToolStripMenuItem_小文字.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' The dialog filter only offers the supported extensions, so this path calls ファイル読込 and 読込後処理
    ''' directly without 拡張子判定. Any exception shows ERR10 and resets the UI through エラー用クリア.
    ''' </summary>
    Private Sub MenuItem_ファイルを開く_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_ファイルを開く.Click
        Try

            'ダイアログボックスで、ファイル選択を行う。
            Dim OpenFD As New OpenFileDialog
            'ファイル名取得先
            OpenFD.FileName = ""
            'InitialDirectoryプロパティにダイアログボックスの初期表示フォルダを設定する
            OpenFD.InitialDirectory = ""
            'Filterプロパティに表示したいファイルをフィルタする文字列を設定する
            OpenFD.Filter = _
                "SC/SG/SMS/GGファイル(*.sc/*.sg/*.sms/*.gg)|*.sc;*.sg;*.sms;*.gg"
            'FilterIndexプロパティに初期選択のフィルタを設定する
            OpenFD.FilterIndex = 1
            'Titleプロパティにダイアログボックスのタイトルバーに表示する文字列を設定する
            OpenFD.Title = "SC/SG/SMS/GGのROMファイルを選択してください"
            'RestoreDirectoryプロパティにフォルダを記憶するかどうか設定する
            OpenFD.RestoreDirectory = True
            'CheckFileExistsプロパティにファイルが存在する場合のみOKボタンをクリックできるか設定する
            OpenFD.CheckFileExists = True
            'CheckPathExistsプロパティにフォルダが存在する場合のみOKボタンをクリックできるか設定する
            OpenFD.CheckPathExists = True
            ' OpenFileDialogでは、ShowDialogメソッドの戻り値がOKならFileNameプロパティで選択されたファイルのパスを取得できる

            If OpenFD.ShowDialog() = DialogResult.OK Then
                FullFileName = OpenFD.FileName

                Call ファイル読込()
                Call 読込後処理()
            End If


        Catch ex As Exception
            MsgBox("エラーが発生したため現在の作業を中止します。[ERR10]", MsgBoxStyle.Critical, "エラー")
            Call エラー用クリア()
        End Try


    End Sub

#End Region

#Region "表示"

    Private Sub MenuItem_保存_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_保存.Click
        Dim 保存_form As 保存 = New 保存

        保存_form.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' End stops the process at once, so the normal form-closing events are not raised.
    ''' </summary>
    Private Sub MenuItem_終了_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_終了.Click
        End
    End Sub

    ''' <summary>
    ''' Uses the default form instance and shows it without blocking, so the main form stays usable.
    ''' </summary>
    Private Sub MenuItem_オペコード表_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_オペコード表.Click

        参考資料.Show()

    End Sub

    Private Sub MenuItem_論理演算_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_論理演算.Click

        論理演算.Show()

    End Sub

    Private Sub MenuItem_メモリパップ推測_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_メモリパップ推測.Click

        メモリマップ解析.Show()

    End Sub

    ''' <summary>
    ''' Opens the read-setting form as a modal dialog owned by this form.
    ''' </summary>
    Private Sub TMI_ファイル設定_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TMI_ファイル設定.Click

        Dim ファイル_form As ファイル = New ファイル

        ファイル_form.ShowDialog(Me)
    End Sub

#End Region

#Region "ファイル"

    'ドロップされた時
    Private Sub TextBox_ファイル名_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop

        Try


            ' The handler is attached to the form's DragDrop event, not the text box's. FileDrop
            ' data is a string array, and only the first dropped path is used.
            FullFileName = e.Data.GetData(DataFormats.FileDrop)(0)

            Call 拡張子判定()
        Catch ex As Exception
            MsgBox("エラーが発生したため現在の作業を中止します。[ERR11]", MsgBoxStyle.Critical, "エラー")
            Call エラー用クリア()
        End Try

    End Sub

    'ドロップされてきたとき
    Private Sub TextBox_ファイル名_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter
        ' The Copy effect is set only when file paths are being dragged. Otherwise the effect
        ' stays None and no drop happens.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then

            e.Effect = DragDropEffects.Copy
        End If


    End Sub

    ''' <summary>
    ''' Only all-upper or all-lower extensions are accepted, so ".Sms" or ".Gg" returns silently
    ''' with nothing loaded and no message.
    ''' </summary>
    Sub 拡張子判定()
        Dim ex As String = Path.GetExtension(FullFileName)

        If ex = ".SC" Or ex = ".sc" Then
        ElseIf ex = ".SG" Or ex = ".sg" Then
        ElseIf ex = ".SMS" Or ex = ".sms" Then
        ElseIf ex = ".GG" Or ex = ".gg" Then
        Else
            Exit Sub
        End If

        Call ファイル読込()
        Call 読込後処理()

    End Sub

    Sub ファイル読込()
        ' Reads the whole file into ArDataPCE. ReDim to Length - 1 gives exactly Length bytes,
        ' because VB array bounds are inclusive. Errors are not caught here and go to the caller's
        ' handler.
        Dim br As FileStream = New FileStream(FullFileName, FileMode.Open, FileAccess.Read)

        ReDim ArDataPCE(br.Length - 1)

        Dim reader As BinaryReader = New BinaryReader(br)

        reader.Read(ArDataPCE, 0, ArDataPCE.Length)
        reader.Close()
        br.Close()


    End Sub

    Sub 読込後処理()

        ' Mod has lower precedence than *, so the second test is Length Mod 16384. Sizes up to 48K
        ' must be a multiple of 8192, and larger sizes a multiple of 16384. For example, 65536
        ' passes, but 57344 leaves 8192 and is rejected.
        If ArDataPCE.Length <= 8192 * 6 AndAlso ArDataPCE.Length Mod 8192 <> 0 Then
            MsgBox("このファイルサイズは対応していません。", MsgBoxStyle.Critical, "未対応")
            Call エラー用クリア()
            Exit Sub
        ElseIf ArDataPCE.Length > 8192 * 6 AndAlso ArDataPCE.Length Mod 8192 * 2 <> 0 Then
            MsgBox("このファイルサイズは対応していません。", MsgBoxStyle.Critical, "未対応")
            Call エラー用クリア()
            Exit Sub
        End If

        ' Sets the INI/NMI labels that エラー用クリア blanks.
        Call セガ初期設定()

        TextBox_ファイル名.Text = Path.GetFileName(FullFileName)


        ' ROM_Type is the size in kilobytes for images of 48K or less. For example, 8192*3 = 24576
        ' gives 24. Anything larger gives 49, which selects the three-window layout.
        If ArDataPCE.Length = 8192 Then
            ROM_Type = 8
            Call Type48まで()
        ElseIf ArDataPCE.Length = 16384 Then
            ROM_Type = 16
            Call Type48まで()
        ElseIf ArDataPCE.Length = 8192 * 3 Then
            ROM_Type = 24
            Call Type48まで()
        ElseIf ArDataPCE.Length = 32768 Then
            ROM_Type = 32
            Call Type48まで()
        ElseIf ArDataPCE.Length = 8192 * 5 Then
            ROM_Type = 40
            Call Type48まで()
        ElseIf ArDataPCE.Length = 49152 Then
            ROM_Type = 48
            Call Type48まで()
        ElseIf ArDataPCE.Length > 49152 Then
            ROM_Type = 49
            Call Type_48以上()
        End If

        Dim hh As Integer
        Dim gg As Integer = 0

        ' Counts the 4096-byte blocks, so gg = Length / 4096 and the spinners go from 0 to the
        ' last block index. For example, a 16384-byte image gives gg = 4 and a maximum of 3. The
        ' division is exact because the size checks above ensure a multiple of 8192.
        For hh = 0 To ArDataPCE.Length / 4096 - 1
            gg = gg + 1
        Next

        NumericUpDown_CALL別1000単位.Maximum = gg - 1
        NumericUpDown_コードデータ_1000h.Maximum = gg - 1

        ' These enables are undone by エラー用クリア.
        GroupBox3.Enabled = True
        GroupBox_アセンブラ.Enabled = True
        MenuItem_メモリパップ推測.Enabled = True

        ' クリア runs last, so the panes stay empty after each load until the disassembly button is
        ' pressed again.
        Call クリア()

    End Sub

    ''' <summary>
    ''' Single-window layout: only list 1 and its ROM combo are usable, and the combo holds one
    ''' entry. The label shows the last address, ROM_Type*1024 - 1 in hex. For example, 40 gives
    ''' 40960 - 1 = 9FFF.
    ''' </summary>
    Sub Type48まで()

        Dim BN_RomAAA() As ComboBox = {CmbBox_リスト1_ROM, CmbBox_リスト2_ROM, CmbBox_リスト3_ROM}

        CkBox_リスト1.Checked = True
        CkBox_リスト2.Checked = False
        CkBox_リスト3.Checked = False
        CkBox_リスト1.Enabled = True
        CkBox_リスト2.Enabled = False
        CkBox_リスト3.Enabled = False

        BN_RomAAA(0).Enabled = True
        BN_RomAAA(1).Enabled = False
        BN_RomAAA(2).Enabled = False

        BN_RomAAA(0).Items.Clear()
        BN_RomAAA(1).Items.Clear()
        BN_RomAAA(2).Items.Clear()

        If ROM_Type = 8 Then
            Lbl_0000.Text = "0000 - 1FFF"
        ElseIf ROM_Type = 16 Then
            Lbl_0000.Text = "0000 - 3FFF"

        ElseIf ROM_Type = 24 Then
            Lbl_0000.Text = "0000 - 5FFF"

        ElseIf ROM_Type = 32 Then
            Lbl_0000.Text = "0000 - 7FFF"

        ElseIf ROM_Type = 40 Then
            Lbl_0000.Text = "0000 - 9FFF"

        ElseIf ROM_Type = 48 Then
            Lbl_0000.Text = "0000 - BFFF"
        End If

        Label_リスト2.Text = "リスト2（未使用）"
        Label_リスト3.Text = "リスト3（未使用）"
        Lbl_4000.Text = ""
        Lbl_8000.Text = ""

        BN_RomAAA(0).Items.Add("00:00000-")
        BN_RomAAA(0).SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Three-window layout: the three lists cover the 0000, 4000 and 8000 ranges, and each can be
    ''' assigned any 16K bank from its combo.
    ''' </summary>
    Sub Type_48以上()

        Dim BN_RomAAA(2) As ComboBox
        BN_RomAAA(0) = CmbBox_リスト1_ROM
        BN_RomAAA(1) = CmbBox_リスト2_ROM
        BN_RomAAA(2) = CmbBox_リスト3_ROM

        CkBox_リスト1.Checked = True
        CkBox_リスト2.Checked = True
        CkBox_リスト3.Checked = True
        CkBox_リスト1.Enabled = True
        CkBox_リスト2.Enabled = True
        CkBox_リスト3.Enabled = True

        BN_RomAAA(0).Enabled = True
        BN_RomAAA(1).Enabled = True
        BN_RomAAA(2).Enabled = True

        For i = 0 To 2
            BN_RomAAA(i).Items.Clear()
        Next

        Label_リスト2.Text = "リスト2"
        Label_リスト3.Text = "リスト3"

        Lbl_0000.Text = "0000 - 3FFF"
        Lbl_4000.Text = "4000 - 7FFF"
        Lbl_8000.Text = "8000 - BFFF"

        For aaa = 0 To 2
            Dim ggg As Integer = 0

            ' Adds one entry per 16K bank: the bank number in hex, then the offset in 0x1000
            ' units, stepping by 4 because 16384 is 4 * 4096. A 131072-byte image gives 8 entries,
            ' "00:00000-" through "07:1C000-". The size checks guarantee at least 64K here, so
            ' there are always at least 4 entries for the default choices below.
            For i As Integer = 0 To ArDataPCE.Length / 16384 - 1
                BN_RomAAA(aaa).Items.Add(Hex(i).PadLeft(2, "0"c) & ":" & Hex(ggg).PadLeft(2, "0"c) & "000-")
                ggg = ggg + 4
            Next
        Next

        BN_RomAAA(0).SelectedIndex = 0
        BN_RomAAA(1).SelectedIndex = 1
        BN_RomAAA(2).SelectedIndex = 2


    End Sub

#End Region

#Region "クリア"

    ''' <summary>
    ''' Resets all display state after a load or error. Save stays disabled until a disassembly
    ''' succeeds, because Button_アセンブラ表示 re-enables it.
    ''' </summary>
    Sub クリア()

        'メモリー表示フォーム
        メモリマップ解析.Close()

        MenuItem_保存.Enabled = False

        'チェックボックス
        Call クリア_設定()

        'アセンブル関係
        Call クリア初期_アセンブル()

        'Rom検索
        Call クリア_ROM検索()

    End Sub

#Region "設定"

    ''' <summary>
    ''' With AutoCheck off, clicks cannot toggle the list checkboxes. Button_アセンブラ表示 turns AutoCheck
    ''' back on after a disassembly, so the lists can only be toggled once output exists.
    ''' </summary>
    Sub クリア_設定()
        CkBox_リスト1.AutoCheck = False
        CkBox_リスト2.AutoCheck = False
        CkBox_リスト3.AutoCheck = False
    End Sub

#End Region

#Region "アセンブル"

    Sub クリア初期_アセンブル()

        TabControl1.SelectedIndex = 0

        Label_リスト1_B_ROM.Text = "BANK-No:-- ROM:-----"
        Label_リスト2_B_ROM.Text = "BANK-No:-- ROM:-----"
        Label_リスト3_B_ROM.Text = "BANK-No:-- ROM:-----"

        TabPage_リスト1.Text = "MAP : ---- - ----    "
        TabPage_リスト2.Text = "MAP : ---- - ----    "
        TabPage_リスト3.Text = "MAP : ---- - ----   "

        Call クリア読込時_アセンブル1()
        Call クリア読込時_アセンブル2()
        Call クリア読込時_アセンブル3()

        Call クリア_メモリ11()
        Call クリア_メモリ12()
        Call クリア_メモリ21()
        Call クリア_メモリ22()
        Call クリア_メモリ31()
        Call クリア_メモリ32()

    End Sub

    ''' <summary>
    ''' Puts every per-list control back to its disabled, empty state. The routines for lists 2 and
    ''' 3 are the same apart from the list number, so a change here must also be made there.
    ''' </summary>
    Sub クリア読込時_アセンブル1()
        RadioButton_リスト1_マーキング1.Enabled = False
        RadioButton_リスト1_マーキング2.Enabled = False

        ' Marking slot 1 is made the checked choice even while disabled, so it is the default when
        ' the controls are enabled later.
        RadioButton_リスト1_マーキング1.Checked = True

        TextBox_リスト1_マーキング1.Enabled = False
        TextBox_リスト1_マーキング2.Enabled = False
        Button_リスト1_マーキング戻る1.Enabled = False
        Button_リスト1_マーキング戻る2.Enabled = False
        Buttonリスト1_マーキングクリア1.Enabled = False
        Buttonリスト1_マーキングクリア2.Enabled = False

        TextBox_BM1.Text = ""

        TextBox_BM1.Enabled = False
        Button_TCL_BM1.Enabled = False
        Button_BM1.Enabled = False
        ComboBox_BM1.Items.Clear()
        ComboBox_BM1.Enabled = False
        Button_CL_BM1.Enabled = False
        Button_JP_BM1.Enabled = False

        Label_リストからリスト1.Text = "リスト-(----) → ----"
        Label_リストからリスト1.Enabled = False

        Label_リスト1_アドレスジャンプ.Enabled = False
        TextBox_リスト1_アドレスジャンプ.Text = ""
        TextBox_リスト1_アドレスジャンプ.Enabled = False
        Button_リスト1_アドレスジャンプ.Enabled = False
        Button_リスト1_アドレスクリア.Enabled = False

        ListView_リスト1_アセンブラ表示.Items.Clear()
    End Sub

    Sub クリア読込時_アセンブル2()

        RadioButton_リスト2_マーキング1.Enabled = False
        RadioButton_リスト2_マーキング2.Enabled = False

        RadioButton_リスト2_マーキング1.Checked = True

        TextBox_リスト2_マーキング1.Enabled = False
        TextBox_リスト2_マーキング2.Enabled = False
        Button_リスト2_マーキング戻る1.Enabled = False
        Button_リスト2_マーキング戻る2.Enabled = False
        Buttonリスト2_マーキングクリア1.Enabled = False
        Buttonリスト2_マーキングクリア2.Enabled = False

        TextBox_BM2.Text = ""

        TextBox_BM2.Enabled = False
        Button_TCL_BM2.Enabled = False
        Button_BM2.Enabled = False
        ComboBox_BM2.Items.Clear()
        ComboBox_BM2.Enabled = False
        Button_CL_BM2.Enabled = False
        Button_JP_BM2.Enabled = False

        Label_リストからリスト2.Text = "リスト-(----) → ----"
        Label_リストからリスト2.Enabled = False

        Label_リスト2_アドレスジャンプ.Enabled = False
        TextBox_リスト2_アドレスジャンプ.Text = ""
        TextBox_リスト2_アドレスジャンプ.Enabled = False
        Button_リスト2_アドレスジャンプ.Enabled = False
        Button_リスト2_アドレスクリア.Enabled = False

        ListView_リスト2_アセンブラ表示.Items.Clear()
    End Sub

    Sub クリア読込時_アセンブル3()

        RadioButton_リスト3_マーキング1.Enabled = False
        RadioButton_リスト3_マーキング2.Enabled = False

        RadioButton_リスト3_マーキング1.Checked = True

        TextBox_リスト3_マーキング1.Enabled = False
        TextBox_リスト3_マーキング2.Enabled = False
        Button_リスト3_マーキング戻る1.Enabled = False
        Button_リスト3_マーキング戻る2.Enabled = False
        Buttonリスト3_マーキングクリア1.Enabled = False
        Buttonリスト3_マーキングクリア2.Enabled = False

        TextBox_BM3.Text = ""

        TextBox_BM3.Enabled = False
        Button_TCL_BM3.Enabled = False
        Button_BM3.Enabled = False
        ComboBox_BM3.Items.Clear()
        ComboBox_BM3.Enabled = False
        Button_CL_BM3.Enabled = False
        Button_JP_BM3.Enabled = False

        Label_リストからリスト3.Text = "リスト-(----) → ----"
        Label_リストからリスト3.Enabled = False

        Label_リスト3_アドレスジャンプ.Enabled = False
        TextBox_リスト3_アドレスジャンプ.Text = ""
        TextBox_リスト3_アドレスジャンプ.Enabled = False
        Button_リスト3_アドレスジャンプ.Enabled = False
        Button_リスト3_アドレスクリア.Enabled = False

        ListView_リスト3_アセンブラ表示.Items.Clear()
    End Sub

    ''' <summary>
    ''' Each marking slot has a text box and a counter, and both are reset together.
    ''' </summary>
    Sub クリア_メモリ11()
        TextBox_リスト1_マーキング1.Text = ""
        M_C11 = 0
    End Sub

    Sub クリア_メモリ12()
        TextBox_リスト1_マーキング2.Text = ""
        M_C12 = 0
    End Sub

    Sub クリア_メモリ21()
        TextBox_リスト2_マーキング1.Text = ""
        M_C21 = 0
    End Sub

    Sub クリア_メモリ22()
        TextBox_リスト2_マーキング2.Text = ""
        M_C22 = 0
    End Sub

    Sub クリア_メモリ31()
        TextBox_リスト3_マーキング1.Text = ""
        M_C31 = 0
    End Sub

    Sub クリア_メモリ32()
        TextBox_リスト3_マーキング2.Text = ""
        M_C32 = 0
    End Sub

#End Region

#Region "結果"

    Sub クリア_ROM検索()
        ListView_ROMアドレス検索.Items.Clear()
    End Sub

#End Region

#End Region

#Region "エラー用クリア"

    ''' <summary>
    ''' Undoes the enables from 読込後処理, blanks the file name and vector labels, then runs the full
    ''' クリア. ArDataPCE, FullFileName and ROM_Type are left unchanged.
    ''' </summary>
    Sub エラー用クリア()

        GroupBox3.Enabled = False
        GroupBox_アセンブラ.Enabled = False
        MenuItem_メモリパップ推測.Enabled = False
        LinkLabel_INI.Text = "INI:$----"
        LinkLabel_NMI.Text = "NMI:$----"
        TextBox_ファイル名.Text = ""

        Call クリア()

    End Sub

#End Region

#Region "クリア処理"

    Sub セガ初期設定()

        LinkLabel_INI.Text = "INI:$0038"
        LinkLabel_NMI.Text = "NMI:$0066"

    End Sub

    ''' <summary>
    ''' Clears the ROM search results only when the per-search clear option is checked. Otherwise
    ''' new results are added after the old ones.
    ''' </summary>
    Sub 検索毎クリア()
        If CheckBox_検索毎にクリア.Checked = True Then
            ListView_ROMアドレス検索.Items.Clear()
        End If

    End Sub

#End Region

    Private Sub Button_アセンブラ表示_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_アセンブラ表示.Click
        Try

            ' When the read-from-file setting is on, the file is read again so changes on disk
            ' show up. The current buffer is kept as a snapshot in case the read fails or the size
            ' has changed.
            If My.Settings.ファイル読込設定 = True Then
                If System.IO.File.Exists(FullFileName) Then

                    Dim fmem() As Byte = ArDataPCE.Clone()
                    Dim mlen As Integer = fmem.Length

                    ReDim ArDataPCE(0)
                    ' If the read fails, the snapshot is restored and the exception is thrown
                    ' again to the outer Catch (ERR20). There, unlike ERR10 and ERR11, no エラー用クリア
                    ' runs, so the loaded state is kept.
                    Try
                        Call ファイル読込()
                    Catch
                        ArDataPCE = fmem
                        Throw
                    End Try

                    ' A different size would not match ROM_Type and the bank combos built at load
                    ' time, so the in-memory copy is used instead. The setting is switched to
                    ' memory reads so later clicks skip the file.
                    If mlen <> ArDataPCE.Length Then
                        Dim amsg As String = "ファイルサイズが変更されました。" & vbCrLf &
                            "ファイルから読み込むことができません。" & vbCrLf &
                            "メモリから読込みます。" & vbCrLf &
                            "また「読込み設定」も変更します。"

                        MsgBox(amsg, MsgBoxStyle.Exclamation, "サイズ変更")
                        ReDim ArDataPCE(0)
                        ArDataPCE = fmem.Clone()

                        My.Settings.ファイル読込設定 = False
                        ファイル.RB_mem_R.Checked = True

                    End If
                Else

                    Dim amsg As String = FullFileName & vbCrLf & vbCrLf &
                        "ファイルがありません。" & vbCrLf &
                        "メモリから読込みます。" & vbCrLf &
                        "また「読込み設定」も変更します。"

                    MsgBox(amsg, MsgBoxStyle.Exclamation, "ファイル")
                    ' A missing file is handled like a size change: memory is used and the setting
                    ' is switched, with the radio button on the settings form kept in step.
                    My.Settings.ファイル読込設定 = False
                    ファイル.RB_mem_R.Checked = True

                End If

            End If

            ' Types 8 to 48 disassemble only list 1, reset the titles of tabs 2 and 3, and set
            ' リストタイプ = 1. Every other value, including 49, disassembles three 16K windows and sets
            ' リストタイプ = 2.
            If ROM_Type = 8 Then
                逆アセ_リスト1_8K_0000()
                TabPage_リスト2.Text = "MAP : ---- - ----    "
                TabPage_リスト3.Text = "MAP : ---- - ----   "
                リストタイプ = 1
            ElseIf ROM_Type = 16 Then
                逆アセ_リスト1_16K_0000()
                TabPage_リスト2.Text = "MAP : ---- - ----    "
                TabPage_リスト3.Text = "MAP : ---- - ----   "
                リストタイプ = 1
            ElseIf ROM_Type = 24 Then
                逆アセ_リスト1_24K_0000()
                TabPage_リスト2.Text = "MAP : ---- - ----    "
                TabPage_リスト3.Text = "MAP : ---- - ----   "
                リストタイプ = 1
            ElseIf ROM_Type = 32 Then
                逆アセ_リスト1_32K_0000()
                TabPage_リスト2.Text = "MAP : ---- - ----    "
                TabPage_リスト3.Text = "MAP : ---- - ----   "
                リストタイプ = 1
            ElseIf ROM_Type = 40 Then
                逆アセ_リスト1_40K_0000()
                TabPage_リスト2.Text = "MAP : ---- - ----    "
                TabPage_リスト3.Text = "MAP : ---- - ----   "
                リストタイプ = 1
            ElseIf ROM_Type = 48 Then
                逆アセ_リスト1_48K_0000()
                TabPage_リスト2.Text = "MAP : ---- - ----    "
                TabPage_リスト3.Text = "MAP : ---- - ----   "
                リストタイプ = 1
            Else
                逆アセ_リスト1_16K_0000()
                逆アセ_リスト2_16K_4000()
                逆アセ_リスト3_16K_8000()

                リストタイプ = 2
            End If

            ' Selects the first checked list's tab, then lets the user toggle the checkboxes and
            ' enables saving.
            Call タブ優先表示()

            CkBox_リスト1.AutoCheck = True
            CkBox_リスト2.AutoCheck = True
            CkBox_リスト3.AutoCheck = True

            MenuItem_保存.Enabled = True

        Catch ex As Exception
            MsgBox("エラーが発生したため現在の作業を中止します。[ERR20]", MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub

    ''' <summary>
    ''' Lists are checked in priority order 1, 2, 3. If none is checked, the current tab stays
    ''' selected.
    ''' </summary>
    Sub タブ優先表示()
        If CkBox_リスト1.Checked = True Then
            TabControl1.SelectedIndex = 0
            Exit Sub
        End If

        If CkBox_リスト2.Checked = True Then
            TabControl1.SelectedIndex = 1
            Exit Sub
        End If

        If CkBox_リスト3.Checked = True Then
            TabControl1.SelectedIndex = 2
            Exit Sub
        End If
    End Sub

End Class
