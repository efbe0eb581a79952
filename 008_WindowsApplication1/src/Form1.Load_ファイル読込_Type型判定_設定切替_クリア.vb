' Sets up the main window of an MSX ROM viewer and carries a loaded ROM file through to the layout
' of its four assembler list windows. A load starts from the open-file menu, a dropped file or a
' command-line argument; each path sets FullFileName, ファイル読込 reads the whole file into ArDataPCE,
' and 読込後処理 checks the size, derives ROM_Type from it and calls one of the Type_ methods, which
' fill each list's page combo box and address-range label. Later changes to the start-address or
' bank-type combo boxes re-run that layout through their SelectedIndexChanged handlers, which
' branch on ROM_Type, so ROM_Type has to be set before those selections change. The クリア methods
' then return the per-list bookmark, marking and address-jump controls to an empty, disabled
' state.
Option Explicit On

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "定数"

    ''' <summary>
    ''' Holds the four assembler ListViews by list number 0 to 3, so loops such as the column setup
    ''' in Form1_Load can treat them alike.
    ''' </summary>
    Public リスト(3) As ListView

    ''' <summary>
    ''' These control arrays are declared 0 to 4 but Form1_Load fills only indices 1 to 4, so index
    ''' 0 stays Nothing and the list number is used directly as the index.
    ''' </summary>
    Private BM_TEXT(4) As TextBox
    Private BM_TEXT_DEL_BTN(4) As Button
    Private BM_登録_BTN(4) As Button
    Private BM_COMB(4) As ComboBox
    Private BM_CONB_DEL_BTN(4) As Button
    Private BM_JMP(4) As Button

    ''' <summary>
    ''' Address-jump controls per list, filled like the bookmark arrays at indices 1 to 4 only.
    ''' </summary>
    Private ADDR_TEXT(4) As TextBox
    Private ADDR_TEXT_DEL_BTN(4) As Button
    Private ADDR_JMP_BTN(4) As Button

    ''' <summary>
    ''' Per-list values sized 0 to 3, the same numbering as リスト rather than the 1-based control
    ''' arrays.
    ''' </summary>
    Public 開始アドレス_リスト別(3) As Integer
    Public ROMアドレス_リスト別(3) As Integer
    Public レングス_リスト別(3) As Integer
    Public 大小文字(3) As Boolean

    Private タブ_開始アドレス As String = ""
    Private タブ_終了アドレス As String = ""

#End Region
#Region "初期設定"

    ''' <summary>
    ''' Wires the control arrays, fills the fixed combo-box choices and ListView columns, sizes the
    ''' window, builds the code and label tables, and only then opens a file named on the command
    ''' line, since a load needs those combos and tables to exist.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' ウィンドウの表示位置。画面端だとドラッグできない。
        Me.Location = New Point(80, 0)
        リスト(0) = ListView_リスト1_アセンブラ表示
        リスト(1) = ListView_リスト2_アセンブラ表示
        リスト(2) = ListView_リスト3_アセンブラ表示
        リスト(3) = ListView_リスト4_アセンブラ表示

        BM_TEXT(1) = TextBox_BM1
        BM_TEXT(2) = TextBox_BM2
        BM_TEXT(3) = TextBox_BM3
        BM_TEXT(4) = TextBox_BM4

        BM_登録_BTN(1) = Button_BM1
        BM_登録_BTN(2) = Button_BM2
        BM_登録_BTN(3) = Button_BM3
        BM_登録_BTN(4) = Button_BM4

        BM_TEXT_DEL_BTN(1) = Button_TCL_BM1
        BM_TEXT_DEL_BTN(2) = Button_TCL_BM2
        BM_TEXT_DEL_BTN(3) = Button_TCL_BM3
        BM_TEXT_DEL_BTN(4) = Button_TCL_BM4

        BM_COMB(1) = ComboBox_BM1
        BM_COMB(2) = ComboBox_BM2
        BM_COMB(3) = ComboBox_BM3
        BM_COMB(4) = ComboBox_BM4

        BM_CONB_DEL_BTN(1) = Button_CL_BM1
        BM_CONB_DEL_BTN(2) = Button_CL_BM2
        BM_CONB_DEL_BTN(3) = Button_CL_BM3
        BM_CONB_DEL_BTN(4) = Button_CL_BM4

        BM_JMP(1) = Button_JP_BM1
        BM_JMP(2) = Button_JP_BM2
        BM_JMP(3) = Button_JP_BM3
        BM_JMP(4) = Button_JP_BM4

        ADDR_TEXT(1) = TextBox_リスト1_アドレスジャンプ
        ADDR_TEXT(2) = TextBox_リスト2_アドレスジャンプ
        ADDR_TEXT(3) = TextBox_リスト3_アドレスジャンプ
        ADDR_TEXT(4) = TextBox_リスト4_アドレスジャンプ

        ADDR_TEXT_DEL_BTN(1) = Button_リスト1_アドレスクリア
        ADDR_TEXT_DEL_BTN(2) = Button_リスト2_アドレスクリア
        ADDR_TEXT_DEL_BTN(3) = Button_リスト3_アドレスクリア
        ADDR_TEXT_DEL_BTN(4) = Button_リスト4_アドレスクリア

        ADDR_JMP_BTN(1) = Button_リスト1_アドレスジャンプ
        ADDR_JMP_BTN(2) = Button_リスト2_アドレスジャンプ
        ADDR_JMP_BTN(3) = Button_リスト3_アドレスジャンプ
        ADDR_JMP_BTN(4) = Button_リスト4_アドレスジャンプ


        ' The order of the 開始 items matters: the SelectedIndexChanged handler maps index 0 to
        ' 4000, 1 to 8000, 2 to 0000 and 3 to C000 when it writes the range labels.
        TabControl1.SelectedIndex = 0

        ' 開始アドレス
        CmbBox_開始.Items.Add("4000")
        CmbBox_開始.Items.Add("8000")
        CmbBox_開始.Items.Add("0000")
        CmbBox_開始.Items.Add("C000")
        CmbBox_開始.SelectedIndex = 0

        ' Index 0 means 8K pages and index 1 means 16K pages; 読込後処理 and
        ' CmbBox_バンクタイプ_SelectedIndexChanged rely on this order.
        CmbBox_バンクタイプ.Items.Add("8K")
        CmbBox_バンクタイプ.Items.Add("16K")
        CmbBox_バンクタイプ.SelectedIndex = 0

        ' アセンブラリストの設定
        For lst As Integer = 0 To 3

            '表示スタイルをDetailsにする
            リスト(lst).View = View.Details

            リスト(lst).Columns.Add("Add", 42, HorizontalAlignment.Left)
            リスト(lst).Columns.Add("OPC+OPR", 90, HorizontalAlignment.Left)
            リスト(lst).Columns.Add("Mne1", 50, HorizontalAlignment.Left)
            リスト(lst).Columns.Add("Mne2", 90, HorizontalAlignment.Left)
            リスト(lst).Columns.Add("Other", 105, HorizontalAlignment.Left)

        Next lst
        ' ROM-アドレス検索リストのヘッダーの設定
        ListView_ROMアドレス検索.View = View.Details
        ' カラムが2つのリストビュー
        ListView_ROMアドレス検索.Columns.Add("ROM-Add", 54, HorizontalAlignment.Left)
        ' Each assembler list gets the same five columns with fixed pixel widths, and they are
        ' added only once here because later clears remove items, not columns.
        ListView_ROMアドレス検索.Columns.Add("備考", 80, HorizontalAlignment.Left)

        ' CALL別のコンボボックス設定
        ComboBox_CALL別1000単位.Items.Add("CALL(CD)")
        ComboBox_CALL別1000単位.Items.Add("JP(C3)")
        ComboBox_CALL別1000単位.Items.Add("HL(21)")
        ComboBox_CALL別1000単位.Items.Add("BC(01)")
        ComboBox_CALL別1000単位.Items.Add("DE(11)")
        ComboBox_CALL別1000単位.Items.Add("SP(31)")
        ComboBox_CALL別1000単位.Items.Add("IX(DD 21)")
        ComboBox_CALL別1000単位.Items.Add("IY(FD 21)")
        ComboBox_CALL別1000単位.SelectedIndex = 0

        ' MSX用ラベルコード設定
        MSX_BIOS_combo()
        MSX_IO_combo()
        MSX_BANK_combo()

        ' Limits both line-count spinners to 1 through 9.
        NumericUpDown_コード3行_1行.Minimum = CDec(1)
        NumericUpDown_コード3行_1行.Maximum = CDec(9)
        NumericUpDown_コード3行_2行.Minimum = CDec(1)
        NumericUpDown_コード3行_2行.Maximum = CDec(9)

        ' The width is pinned at 450 by equal minimum and maximum widths, while the height starts
        ' at the full working area of the primary screen and can shrink to no less than 490.
        Dim r As Rectangle = Screen.PrimaryScreen.WorkingArea
        Me.Size = New Size(450, r.Height)
        Me.MinimumSize = New Size(450, 490)
        Me.MaximumSize = New Size(450, r.Height)

        TextBox_ファイル名.Text = "[ファイルをドラッグ&ドロップしてください]"
        Me.ActiveControl = TextBox_ファイル名
        TextBox_ファイル名.SelectionStart = TextBox_ファイル名.Text.Length


        コード00FF()
        コードCB()
        コードED()
        コードDD()
        コードFD()
        コードDDCB()

        C_BIOS_CODE()
        C_MSXIO()


        ' Element 0 of GetCommandLineArgs is the program's own path, so a length above 1 means a
        ' file path was passed as the first argument.
        Dim cmds As String() = System.Environment.GetCommandLineArgs()

        ' A path given this way goes through 拡張子判定, so a file without a .ROM or .rom extension is
        ' skipped without a message.
        If cmds.Length > 1 Then
            ' コマンドライン引数は 1 つしかないため 1 番目の引数を取り出す
            ' コマンドライン引数を使ったファイルの読込
            FullFileName = cmds(1)
            拡張子判定()

        End If

        ''' 文字設定
        If My.Settings.文字_大小 = True Then

            ToolStripMenuItem_大文字.Checked = True
            ToolStripMenuItem_小文字.Checked = False

        Else

            ToolStripMenuItem_大文字.Checked = False
            ToolStripMenuItem_小文字.Checked = True

        End If


    End Sub
    ' ファイルを開くメニュー
    Private Sub MenuItem_ファイルを開く_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_ファイルを開く.Click
        ' Any exception from the dialog, the read or the post-load processing ends up here, shows
        ' ERR10 and resets through エラー用クリア.
        Try
            ' OpenFileDialogの作成
            Dim f As New OpenFileDialog()

            ' はじめのファイル名を指定する
            f.FileName = ""
            ' はじめに表示されるフォルダを指定する
            f.InitialDirectory = ""
            ' [ファイルの種類]に表示される選択肢を指定する
            f.Filter = "MSXファイル(*.rom)|*.rom"
            ' [ファイルの種類]ではじめに選択されるものを指定する
            f.FilterIndex = 1
            ' タイトルを設定する
            f.Title = "MSXのROMファイルを選択してください"
            ' ダイアログボックスを閉じる前に現在のディレクトリを復元するようにする
            f.RestoreDirectory = True
            ' 存在しないファイルの名前が指定されたとき警告を表示する
            ' デフォルトでTrue
            f.CheckFileExists = True
            ' 存在しないパスが指定されたとき警告を表示する
            ' デフォルトでTrue
            f.CheckPathExists = True

            ' ダイアログを表示する
            If f.ShowDialog() = DialogResult.OK Then
                ' Unlike the drag-and-drop and command-line paths, this path reads the file
                ' without the extension check, relying on the dialog's *.rom filter.
                FullFileName = f.FileName

                ファイル読込()
                読込後処理()
            End If

        Catch ex As Exception
            MsgBox("エラーが発生したため現在の作業を中止します。[ERR10]", MsgBoxStyle.Critical, "エラー")
            エラー用クリア()
        End Try

    End Sub
    ' 保存メニュー
    Private Sub MenuItem_保存_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_保存.Click

        ' Shown modally with this form as owner, so the main window cannot be used until the save
        ' dialog closes.
        Dim frm_ As New 保存

        frm_.ShowDialog(Me)

    End Sub
    ' 終了メニュー
    Private Sub MenuItem_終了_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_終了.Click
        End
    End Sub
    ' オペコード表メニュー
    Private Sub MenuItem_オペコード表_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_オペコード表.Click
        参考資料.Show()
    End Sub
    ' 論理演算メニュー
    Private Sub MenuItem_論理演算_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_論理演算.Click
        論理演算.Show()
    End Sub
    ' メモリマップ解析メニュー
    Private Sub MenuItem_メモリパップ推測_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_メモリパップ推測.Click
        メモリマップ解析.Show()
    End Sub

    ''' <summary>
    ''' Opens the file settings dialog modally, owned by this form.
    ''' </summary>
    Private Sub TMI_ファイル設定_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TMI_ファイル設定.Click

        Dim frm_ As New ファイル

        frm_.ShowDialog(Me)

    End Sub

#End Region
#Region "ファイルの読込書込"

    ' Dragされたときイベント。
    Private Sub TextBox_ファイル名_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop
        ' Although named for the text box, this handler is attached to the form's own DragDrop
        ' event, so a drop anywhere on the form lands here.
        Try

            ' FileDrop data is an array of paths; only the first is used, so dropping several
            ' files loads just one.
            FullFileName = CStr(e.Data.GetData(DataFormats.FileDrop)(0))

            拡張子判定()
        Catch ex As Exception
            MsgBox("エラーが発生したため現在の作業を中止します。[ERR11]", MsgBoxStyle.Critical, "エラー")
            エラー用クリア()
        End Try
    End Sub

    ''' <summary>
    ''' Matches the extension case-sensitively against exactly ".ROM" and ".rom"; a mixed-case name
    ''' such as ".Rom" is ignored silently and the current data is kept.
    ''' </summary>
    Public Sub 拡張子判定()
        If System.IO.Path.GetExtension(FullFileName) = ".ROM" OrElse
           System.IO.Path.GetExtension(FullFileName) = ".rom" Then

            ファイル読込()
            読込後処理()
        End If

    End Sub

    ''' <summary>
    ''' Accepts a drag only when it carries file paths; for any other data Effect stays at its
    ''' default, so the drop is refused and DragDrop never runs.
    ''' </summary>
    Private Sub TextBox_ファイル名_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter
        ' Dragの種類を判別
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            ' コントロール内にドロップされたとき実行される
            ' ファイルやフォルダの場合、Dragを許可する
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    ''' <summary>
    ''' Replaces ArDataPCE with the whole file; the array is sized to the stream length, so a
    ''' 32768-byte file gives indices 0 to 32767.
    ''' </summary>
    Public Sub ファイル読込()

        ''・------------------------------------------------------------
        ''・全データ読込み
        ''・------------------------------------------------------------

        ' FileStreamオブジェクトを作成する
        Dim fs As New System.IO.FileStream(
          FullFileName,
          System.IO.FileMode.Open,
          System.IO.FileAccess.Read)

        ' バイナリデータをByte配列に変換する
        ReDim ArDataPCE(CInt(fs.Length - 1))

        ' ReadメソッドでBinaryReaderからデータを読み込む
        Dim br As New System.IO.BinaryReader(fs)
        ' A single Read call fills the array from offset 0; the returned byte count is not
        ' checked.
        br.Read(ArDataPCE, 0, ArDataPCE.Length)

        ' 閉じる
        br.Close()

        ' Streamも閉じる
        fs.Close()

    End Sub
    ''' <summary>
    ''' Checks the size, derives ROM_Type and the list layout from it, sets the 4K-block spinner
    ''' limits, enables the analysis controls and finally calls クリア, so it must run after ファイル読込 has
    ''' filled ArDataPCE.
    ''' </summary>
    Public Sub 読込後処理()
        ' 読込データのサイズが2000hで割きれないとエラー
        If ArDataPCE.Length Mod 8192 <> 0 Then

            ' Stops before any setting changes, so a rejected file leaves ROM_Type and the combo
            ' boxes as エラー用クリア leaves them; for example 10000 bytes is rejected because 10000 Mod
            ' 8192 is 1808.
            MsgBox("2000hで割り切れるファイルサイズでないため対応していません。", MsgBoxStyle.Critical, "未対応")
            エラー用クリア()
            Exit Sub

        End If

        ' The file name shown is only the name part of FullFileName, without the folder.
        MSX初期設定()

        ' ファイル名表示
        TextBox_ファイル名.Text = IO.Path.GetFileName(FullFileName)
        ' CmbBox_開始からのタイプ認識
        CmbBox_開始.SelectedIndex = 0

        '・------------------------------------------------------------
        '・ROMタイプ判別
        '・------------------------------------------------------------
        If ArDataPCE.Length = 8192 Then
            ' 8Kバイト

            ROM_Type = 8

            ' ROM_Type is assigned before this call because Type_8_16_24_32 picks its range label
            ' from it, and the start-combo handler reads it too.
            Type_8_16_24_32()
            CmbBox_開始.Enabled = True
            CmbBox_バンクタイプ.Enabled = False
            ' lst1のコンボボックス
            ' CmbBox_バンクタイプ.SelectedIndexが変わるためコンボボックスを更新し開始アドレスの設定
            CmbBox_バンクタイプ.SelectedIndex = 0


        ElseIf ArDataPCE.Length = 16384 Then
            ' 16Kバイト

            ROM_Type = 16

            Type_8_16_24_32()
            CmbBox_開始.Enabled = True
            CmbBox_バンクタイプ.Enabled = False
            CmbBox_バンクタイプ.SelectedIndex = 1

        ElseIf ArDataPCE.Length = 24576 Then
            ' 24Kバイト

            ROM_Type = 24

            Type_8_16_24_32()
            CmbBox_開始.Enabled = True
            CmbBox_バンクタイプ.Enabled = False
            CmbBox_バンクタイプ.SelectedIndex = 1


        ElseIf ArDataPCE.Length = 32768 Then
            ' 32Kバイト

            ROM_Type = 32

            Type_8_16_24_32()
            CmbBox_開始.Enabled = True
            CmbBox_バンクタイプ.Enabled = False
            CmbBox_バンクタイプ.SelectedIndex = 1

        ElseIf ArDataPCE.Length = 40960 Then
            ' 40Kバイト

            ROM_Type = 40

            ' 40K uses four 8K windows with the start-address choice locked, and the bank-type
            ' combo is disabled so the 16K layout cannot be chosen.
            Type_8_8_8_8()
            CmbBox_開始.Enabled = False
            CmbBox_バンクタイプ.Enabled = False
            CmbBox_バンクタイプ.SelectedIndex = 0


        ElseIf ArDataPCE.Length >= 49152 AndAlso ArDataPCE.Length Mod 16384 = 0 Then
            ' 48Kバイト以上 ＆ 16Kの倍数
            ROM_Type = 48

            ' Only this size class enables the bank-type combo, and its handler acts only when
            ' ROM_Type is 48, so only these ROMs can switch between the 8K and 16K layouts; for
            ' example 65536 bytes is at least 49152 and 65536 Mod 16384 is 0.
            Type_8_8_8_8()
            CmbBox_開始.Enabled = False
            CmbBox_バンクタイプ.Enabled = True
            ' lst1のコンボボックス
            ' CmbBox_バンクタイプ.SelectedIndexが変わるためコンボボックスを更新し開始アドレスの設定
            CmbBox_バンクタイプ.SelectedIndex = 0

        Else
            ' Reached by sizes that are multiples of 8K but not of 16K above 40K, such as 57344,
            ' which get the fixed four-window 8K layout with both combos disabled.
            ROM_Type = 49

            Type_8_8_8_8()
            CmbBox_開始.Enabled = False
            CmbBox_バンクタイプ.Enabled = False
            CmbBox_バンクタイプ.SelectedIndex = 0


        End If

        ' B counts 4K blocks in the file: for 32768 bytes the loop runs for a = 0 to 7, B becomes
        ' 8, and both spinners can select blocks 0 to 7.
        Dim a As Integer
        Dim B As Integer = 0

        For a = 0 To CInt(ArDataPCE.Length / 4096 - 1)

            B += 1

        Next

        NumericUpDown_CALL別1000単位.Maximum = B - 1
        NumericUpDown_コードデータ_1000h.Maximum = B - 1

        ' These groups and the memory-map menu become usable only after a file has passed the size
        ' check.
        GroupBox3.Enabled = True
        GroupBox_アセンブラ.Enabled = True

        ' メモリーマップ解析
        MenuItem_メモリパップ推測.Enabled = True

        クリア()

    End Sub

#End Region
#Region "Type型判定"

    ''' <summary>
    ''' Used for ROMs of 32K or less: only list 1 is enabled, its label shows the range from 4000
    ''' for ROM_Type, and its combo gets the single page entry 00:00000-.
    ''' </summary>
    Public Sub Type_8_16_24_32()

        ''・------------------------------------------------------------
        ''・lst1
        ''・------------------------------------------------------------
        Dim C As ComboBox() = {CmbBox_リスト1_ROM, CmbBox_リスト2_ROM, CmbBox_リスト3_ROM, CmbBox_リスト4_ROM}

        ' The checkbox states set here are what the user sees, because クリア_設定2 later turns off
        ' AutoCheck so clicks cannot change them.
        CkBox_リスト1.Checked = True
        CkBox_リスト2.Checked = False
        CkBox_リスト3.Checked = False
        CkBox_リスト4.Checked = False

        CkBox_リスト1.Enabled = True
        CkBox_リスト2.Enabled = False
        CkBox_リスト3.Enabled = False
        CkBox_リスト4.Enabled = False

        C(0).Enabled = True
        C(1).Enabled = False
        C(2).Enabled = False
        C(3).Enabled = False

        C(0).Items.Clear()
        C(1).Items.Clear()
        C(2).Items.Clear()
        C(3).Items.Clear()


        ' The end address grows with the size: 8K gives 4000-5FFF, and 32K gives 4000-BFFF, which
        ' is 0x8000 bytes.
        If ROM_Type = 8 Then
            Lbl_リスト1.Text = "4000-5FFF"
        ElseIf ROM_Type = 16 Then
            Lbl_リスト1.Text = "4000-7FFF"
        ElseIf ROM_Type = 24 Then
            Lbl_リスト1.Text = "4000-9FFF"
        ElseIf ROM_Type = 32 Then
            Lbl_リスト1.Text = "4000-BFFF"
        End If

        ' lst1の未通過判定解除
        Lbl_リスト2.Text = ""
        Lbl_リスト3.Text = ""
        Lbl_リスト4.Text = ""


        C(0).Items.Add("00:00000-")

        ' lst1のコンボボックス
        ' CmbBox_バンクタイプ.SelectedIndexが変わるためコンボボックスを更新し開始アドレスの設定
        C(0).SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Two 16K windows for lists 1 and 2 at 4000-7FFF and 8000-BFFF; both combos list every 16K
    ''' page of the file, and lists 3 and 4 are disabled.
    ''' </summary>
    Public Sub Type_16_16()

        ''・------------------------------------------------------------
        ''・lst1～lst2
        ''・------------------------------------------------------------
        Dim C(3) As ComboBox

        C(0) = CmbBox_リスト1_ROM
        C(1) = CmbBox_リスト2_ROM
        C(2) = CmbBox_リスト3_ROM
        C(3) = CmbBox_リスト4_ROM

        CkBox_リスト1.Checked = True
        CkBox_リスト2.Checked = True
        CkBox_リスト3.Checked = False
        CkBox_リスト4.Checked = False

        CkBox_リスト1.Enabled = True
        CkBox_リスト2.Enabled = True
        CkBox_リスト3.Enabled = False
        CkBox_リスト4.Enabled = False


        C(0).Enabled = True
        C(1).Enabled = True
        C(2).Enabled = False
        C(3).Enabled = False

        C(0).Items.Clear()
        C(1).Items.Clear()
        C(2).Items.Clear()
        C(3).Items.Clear()


        Lbl_リスト1.Text = "4000-7FFF"
        Lbl_リスト2.Text = "8000-BFFF"
        Lbl_リスト3.Text = ""
        Lbl_リスト4.Text = ""

        '==============================================================================

        ' lst1とlst2の設定

        ' コンボボックスのアイテム設定
        Dim J As Integer
        Dim A As Integer

        ' Each entry is the page number and its file offset in 4K units, both in hex; B goes up by
        ' 4 per 16K page, so for a 64K file the entries are 00:00000-, 01:04000-, 02:08000- and
        ' 03:0C000-.
        For J = 0 To 1
            Dim B As Integer = 0

            For A = 0 To CInt(ArDataPCE.Length / 16384 - 1)
                C(J).Items.Add(Hex(A).PadLeft(2, "0"c) & ":" & Hex(B).PadLeft(2, "0"c) & "000-")
                B += 4

            Next

        Next J

        ' 未通過判定解除
        C(0).SelectedIndex = 0
        ' List 2 starts on the second page, so the two windows show consecutive 16K pages; this
        ' only reaches here for ROM_Type 48, whose files have at least three pages.
        C(1).SelectedIndex = 1

    End Sub

    ''' <summary>
    ''' Four 8K windows from 4000 to BFFF, each with a combo listing every 8K page of the file, and
    ''' with list N starting on page N-1.
    ''' </summary>
    Public Sub Type_8_8_8_8()

        Dim C As ComboBox() = {CmbBox_リスト1_ROM, CmbBox_リスト2_ROM, CmbBox_リスト3_ROM, CmbBox_リスト4_ROM}

        CkBox_リスト1.Checked = True
        CkBox_リスト2.Checked = True
        CkBox_リスト3.Checked = True
        CkBox_リスト4.Checked = True

        CkBox_リスト1.Enabled = True
        CkBox_リスト2.Enabled = True
        CkBox_リスト3.Enabled = True
        CkBox_リスト4.Enabled = True


        Dim F As Integer

        For F = 0 To 3
            C(F).Enabled = True
        Next F

        For F = 0 To 3
            C(F).Items.Clear()
        Next F


        Lbl_リスト1.Text = "4000-5FFF"
        Lbl_リスト2.Text = "6000-7FFF"
        Lbl_リスト3.Text = "8000-9FFF"
        Lbl_リスト4.Text = "A000-BFFF"
        ' コンボボックスのアイテム設定

        Dim J As Integer
        Dim A As Integer

        For J = 0 To 3

            Dim B As Integer = 0

            ' B goes up by 2 per 8K page, so for a 40K file each combo lists 00:00000-, 01:02000-,
            ' 02:04000-, 03:06000- and 04:08000-, and a page of 0A or above shows two hex digits,
            ' as in 05:0A000-.
            For A = 0 To CInt(ArDataPCE.Length / 8192 - 1)
                C(J).Items.Add(Hex(A).PadLeft(2, "0"c) & ":" & Hex(B).PadLeft(2, "0"c) & "000-")
                B += 2

            Next

        Next J

        '==============================================================================
        C(0).SelectedIndex = 0
        ' Selecting indices 1 to 3 needs at least four pages in the list; a 40K file gives five.
        C(1).SelectedIndex = 1
        C(2).SelectedIndex = 2
        C(3).SelectedIndex = 3


    End Sub

#End Region
#Region "設定切替え"

    ''' <summary>
    ''' Acts only for ROM_Type 48 and only after the combo has items, since the items are added in
    ''' Form1_Load and other ROM types keep a fixed layout; index 0 rebuilds the four 8K windows and
    ''' index 1 the two 16K windows.
    ''' </summary>
    Private Sub CmbBox_バンクタイプ_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBox_バンクタイプ.SelectedIndexChanged

        If CmbBox_バンクタイプ.Items.Count = 0 Then
            Exit Sub
        ElseIf ROM_Type <> 48 Then
            Exit Sub
        End If


        If CmbBox_バンクタイプ.SelectedIndex = 0 Then

            Type_8_8_8_8()

        Else
            Type_16_16()

        End If

        クリア_設定2()


    End Sub

    ''' <summary>
    ''' For ROMs of 32K or less this rewrites list 1's range label from the chosen start address;
    ''' other ROM types fall through every branch and change nothing.
    ''' </summary>
    Private Sub CmbBox_開始_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBox_開始.SelectedIndexChanged


        If CmbBox_開始.Items.Count = 0 Then
            Exit Sub

        ElseIf ROM_Type = 8 Then

            ' An 8K ROM fits at any of the four start addresses, so each choice just moves the
            ' 0x2000-byte range, for example index 3 gives C000-DFFF.
            If CmbBox_開始.SelectedIndex = 0 Then
                Lbl_リスト1.Text = "4000-5FFF"
                Lbl_リスト2.Text = ""
                Lbl_リスト3.Text = ""
                Lbl_リスト4.Text = ""
            ElseIf CmbBox_開始.SelectedIndex = 1 Then
                Lbl_リスト1.Text = "8000-9FFF"
                Lbl_リスト2.Text = ""
                Lbl_リスト3.Text = ""
                Lbl_リスト4.Text = ""
            ElseIf CmbBox_開始.SelectedIndex = 2 Then
                Lbl_リスト1.Text = "0000-1FFF"
                Lbl_リスト2.Text = ""
                Lbl_リスト3.Text = ""
                Lbl_リスト4.Text = ""
            Else
                Lbl_リスト1.Text = "C000-DFFF"
                Lbl_リスト2.Text = ""
                Lbl_リスト3.Text = ""
                Lbl_リスト4.Text = ""
            End If


            クリア_設定2()

            Exit Sub

        ElseIf ROM_Type = 16 Then

            ' A 16K ROM also fits at each start address, here as a 0x4000-byte range, such as
            ' 8000-BFFF for index 1.
            If CmbBox_開始.SelectedIndex = 0 Then
                Lbl_リスト1.Text = "4000-7FFF"
                Lbl_リスト2.Text = ""
                Lbl_リスト3.Text = ""
                Lbl_リスト4.Text = ""
            ElseIf CmbBox_開始.SelectedIndex = 1 Then
                Lbl_リスト1.Text = "8000-BFFF"
                Lbl_リスト2.Text = ""
                Lbl_リスト3.Text = ""
                Lbl_リスト4.Text = ""
            ElseIf CmbBox_開始.SelectedIndex = 2 Then
                Lbl_リスト1.Text = "0000-3FFF"
                Lbl_リスト2.Text = ""
                Lbl_リスト3.Text = ""
                Lbl_リスト4.Text = ""
            Else
                Lbl_リスト1.Text = "C000-FFFF"
                Lbl_リスト2.Text = ""
                Lbl_リスト3.Text = ""
                Lbl_リスト4.Text = ""
            End If


            クリア_設定2()

            Exit Sub

        ElseIf ROM_Type = 24 Then

            ' A 24K ROM is offered only 4000 and 0000; choosing 8000 or C000 sets the index back
            ' to 0, which raises this event again and writes 4000-9FFF, so クリア_設定2 runs in both
            ' the nested call and this one.
            If CmbBox_開始.SelectedIndex = 0 Then
                Lbl_リスト1.Text = "4000-9FFF"
                Lbl_リスト2.Text = ""
                Lbl_リスト3.Text = ""
                Lbl_リスト4.Text = ""
            ElseIf CmbBox_開始.SelectedIndex = 1 Then
                CmbBox_開始.SelectedIndex = 0
            ElseIf CmbBox_開始.SelectedIndex = 2 Then
                Lbl_リスト1.Text = "0000-5FFF"
                Lbl_リスト2.Text = ""
                Lbl_リスト3.Text = ""
                Lbl_リスト4.Text = ""
            Else
                CmbBox_開始.SelectedIndex = 0
            End If


            クリア_設定2()

            Exit Sub

        ElseIf ROM_Type = 32 Then

            ' A 32K ROM follows the same rule as 24K: 4000 gives 4000-BFFF, 0000 gives 0000-7FFF,
            ' and 8000 or C000 fall back to index 0.
            If CmbBox_開始.SelectedIndex = 0 Then
                Lbl_リスト1.Text = "4000-BFFF"
                Lbl_リスト2.Text = ""
                Lbl_リスト3.Text = ""
                Lbl_リスト4.Text = ""
            ElseIf CmbBox_開始.SelectedIndex = 1 Then
                CmbBox_開始.SelectedIndex = 0
            ElseIf CmbBox_開始.SelectedIndex = 2 Then
                Lbl_リスト1.Text = "0000-7FFF"
                Lbl_リスト2.Text = ""
                Lbl_リスト3.Text = ""
                Lbl_リスト4.Text = ""
            Else
                CmbBox_開始.SelectedIndex = 0
            End If

            クリア_設定2()

            Exit Sub
        End If


    End Sub

#End Region

	#Region "クリア"

	''' <summary>
	''' Called at the end of 読込後処理, so a new file closes any open memory-map window, disables saving
	''' and clears all four list views.
	''' </summary>
	Public Sub クリア()

		メモリマップ解析.Close()

		MenuItem_保存.Enabled = False

		クリア_設定()
		クリア初期_アセンブル()
		クリア_ROM検索()

	End Sub

	Public Sub クリア_設定()

		クリア_設定2()
	End Sub

	''' <summary>
	''' Turning AutoCheck off stops a user click from toggling these checkboxes, so only code such
	''' as the Type_ methods sets their Checked state.
	''' </summary>
	Public Sub クリア_設定2()

		CkBox_リスト1.AutoCheck = False
		CkBox_リスト2.AutoCheck = False
		CkBox_リスト3.AutoCheck = False
		CkBox_リスト4.AutoCheck = False

    End Sub

    ''' <summary>
    ''' Resets list headers and tab captions to their placeholder text and then hands each list and
    ''' memory area to its own clear method.
    ''' </summary>
    Public Sub クリア初期_アセンブル()

        TabControl1.SelectedIndex = 0

        Label_リスト1_B_ROM.Text = "B:-- ROM:-----"
        Label_リスト2_B_ROM.Text = "B:-- ROM:-----"
        Label_リスト3_B_ROM.Text = "B:-- ROM:-----"
        Label_リスト4_B_ROM.Text = "B:-- ROM:-----"

        TabPage_リスト1.Text = " MAP:--------- "
        TabPage_リスト2.Text = " MAP:--------- "
        TabPage_リスト3.Text = " MAP:--------- "
        TabPage_リスト4.Text = " MAP:--------- "


        クリア読込時_アセンブル1()
        クリア読込時_アセンブル2()
        クリア読込時_アセンブル3()
        クリア読込時_アセンブル4()

        クリア_メモリ11()
        クリア_メモリ12()
        クリア_メモリ21()
        クリア_メモリ22()
        クリア_メモリ31()
        クリア_メモリ32()
        クリア_メモリ41()
        クリア_メモリ42()

    End Sub

    ''' <summary>
    ''' Disables list 1's marking, bookmark and address-jump controls and empties its listing,
    ''' bookmarks and jump text, so nothing acts on data from the previous file.
    ''' </summary>
    Public Sub クリア読込時_アセンブル1()

        RadioButton_リスト1_マーキング1.Enabled = False
        RadioButton_リスト1_マーキング2.Enabled = False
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

        Label_リストからリスト1.Enabled = False
        Label_リスト1_アドレスジャンプ.Enabled = False
        TextBox_リスト1_アドレスジャンプ.Enabled = False
        Button_リスト1_アドレスクリア.Enabled = False
        Button_リスト1_アドレスジャンプ.Enabled = False

        ListView_リスト1_アセンブラ表示.Items.Clear()

        ' ラジオボタン
        RadioButton_リスト1_マーキング1.Checked = True

        ' ラベル
        Label_リストからリスト1.Text = "リスト-(----) → ----"

        ' テキストボックス
        TextBox_リスト1_アドレスジャンプ.Text = ""


    End Sub

    ''' <summary>
    ''' Same reset as クリア読込時_アセンブル1, applied to list 2's controls.
    ''' </summary>
    Public Sub クリア読込時_アセンブル2()

        RadioButton_リスト2_マーキング1.Enabled = False
        RadioButton_リスト2_マーキング2.Enabled = False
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

        Label_リストからリスト2.Enabled = False
        Label_リスト2_アドレスジャンプ.Enabled = False
        TextBox_リスト2_アドレスジャンプ.Enabled = False
        Button_リスト2_アドレスクリア.Enabled = False
        Button_リスト2_アドレスジャンプ.Enabled = False

        ListView_リスト2_アセンブラ表示.Items.Clear()


        ' ラジオボタン
        RadioButton_リスト2_マーキング1.Checked = True

        ' ラベル
        Label_リストからリスト2.Text = "リスト-(----) → ----"

        ' テキストボックス
        TextBox_リスト2_アドレスジャンプ.Text = ""

    End Sub

    ''' <summary>
    ''' Same reset as クリア読込時_アセンブル1, applied to list 3's controls.
    ''' </summary>
    Public Sub クリア読込時_アセンブル3()


        RadioButton_リスト3_マーキング1.Enabled = False
        RadioButton_リスト3_マーキング2.Enabled = False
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

        Label_リストからリスト3.Enabled = False
        Label_リスト3_アドレスジャンプ.Enabled = False
        TextBox_リスト3_アドレスジャンプ.Enabled = False
        Button_リスト3_アドレスクリア.Enabled = False
        Button_リスト3_アドレスジャンプ.Enabled = False

        ListView_リスト3_アセンブラ表示.Items.Clear()

        ' ラジオボタン
        RadioButton_リスト3_マーキング1.Checked = True

        ' ラベル
        Label_リストからリスト3.Text = "リスト-(----) → ----"

        ' テキストボックス
        TextBox_リスト3_アドレスジャンプ.Text = ""

    End Sub


#End Region


End Class
