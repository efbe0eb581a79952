' Handles startup, opening a cartridge image, and resetting the disassembly lists in the main
' window. A file path comes from the command line, a drop onto the form, or the open dialog, and
' is stored in FullFileName. ファイル読込 then reads the whole file into ArDataPCE. 読込後処理 checks that
' array, fills the six bank selectors, and shows the vector addresses. It finishes with オールクリア,
' which returns every list to its empty, disabled state. The load steps must run in that order,
' because 読込後処理 reads only ArDataPCE and the reset assumes the bank selectors are already filled.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '起動時に実行されるプログラム
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Pins the window near the top-left corner; the height is set further down from the
        ' screen's working area.
        Location = New Drawing.Point(80, 0)

        リスト(0) = ListView_リスト1_アセンブラ表示
        リスト(1) = ListView_リスト2_アセンブラ表示
        リスト(2) = ListView_リスト3_アセンブラ表示
        リスト(3) = ListView_リスト4_アセンブラ表示
        リスト(4) = ListView_リスト5_アセンブラ表示
        リスト(5) = ListView_リスト6_アセンブラ表示

        ' The list array uses indexes 0 to 5, while this array and the other control arrays below
        ' use 1 to 6, so their index 0 is never assigned here.
        BM_TEXT(1) = TextBox_BM1
        BM_TEXT(2) = TextBox_BM2
        BM_TEXT(3) = TextBox_BM3
        BM_TEXT(4) = TextBox_BM4
        BM_TEXT(5) = TextBox_BM5
        BM_TEXT(6) = TextBox_BM6

        BM_登録_BTN(1) = Button_BM1
        BM_登録_BTN(2) = Button_BM2
        BM_登録_BTN(3) = Button_BM3
        BM_登録_BTN(4) = Button_BM4
        BM_登録_BTN(5) = Button_BM5
        BM_登録_BTN(6) = Button_BM6

        BM_TEXT_DEL_BTN(1) = Button_TCL_BM1
        BM_TEXT_DEL_BTN(2) = Button_TCL_BM2
        BM_TEXT_DEL_BTN(3) = Button_TCL_BM3
        BM_TEXT_DEL_BTN(4) = Button_TCL_BM4
        BM_TEXT_DEL_BTN(5) = Button_TCL_BM5
        BM_TEXT_DEL_BTN(6) = Button_TCL_BM6

        BM_COMB(1) = ComboBox_BM1
        BM_COMB(2) = ComboBox_BM2
        BM_COMB(3) = ComboBox_BM3
        BM_COMB(4) = ComboBox_BM4
        BM_COMB(5) = ComboBox_BM5
        BM_COMB(6) = ComboBox_BM6

        BM_CONB_DEL_BTN(1) = Button_CL_BM1
        BM_CONB_DEL_BTN(2) = Button_CL_BM2
        BM_CONB_DEL_BTN(3) = Button_CL_BM3
        BM_CONB_DEL_BTN(4) = Button_CL_BM4
        BM_CONB_DEL_BTN(5) = Button_CL_BM5
        BM_CONB_DEL_BTN(6) = Button_CL_BM6

        BM_JMP(1) = Button_JP_BM1
        BM_JMP(2) = Button_JP_BM2
        BM_JMP(3) = Button_JP_BM3
        BM_JMP(4) = Button_JP_BM4
        BM_JMP(5) = Button_JP_BM5
        BM_JMP(6) = Button_JP_BM6

        ADDR_TEXT(1) = TextBox_リスト1_アドレスジャンプ
        ADDR_TEXT(2) = TextBox_リスト2_アドレスジャンプ
        ADDR_TEXT(3) = TextBox_リスト3_アドレスジャンプ
        ADDR_TEXT(4) = TextBox_リスト4_アドレスジャンプ
        ADDR_TEXT(5) = TextBox_リスト5_アドレスジャンプ
        ADDR_TEXT(6) = TextBox_リスト6_アドレスジャンプ

        ADDR_TEXT_DEL_BTN(1) = Button_リスト1_アドレスクリア
        ADDR_TEXT_DEL_BTN(2) = Button_リスト2_アドレスクリア
        ADDR_TEXT_DEL_BTN(3) = Button_リスト3_アドレスクリア
        ADDR_TEXT_DEL_BTN(4) = Button_リスト4_アドレスクリア
        ADDR_TEXT_DEL_BTN(5) = Button_リスト5_アドレスクリア
        ADDR_TEXT_DEL_BTN(6) = Button_リスト6_アドレスクリア

        ADDR_JMP_BTN(1) = Button_リスト1_アドレスジャンプ
        ADDR_JMP_BTN(2) = Button_リスト2_アドレスジャンプ
        ADDR_JMP_BTN(3) = Button_リスト3_アドレスジャンプ
        ADDR_JMP_BTN(4) = Button_リスト4_アドレスジャンプ
        ADDR_JMP_BTN(5) = Button_リスト5_アドレスジャンプ
        ADDR_JMP_BTN(6) = Button_リスト6_アドレスジャンプ

        TabControl1.SelectedIndex = 0

        ' Index 0 makes JSR(20) the preselected entry.
        With ComboBox_CALL別1000単位
            .Items.Add("JSR(20)")
            .Items.Add("JMP(4C)")

            .SelectedIndex = 0
        End With

        With ComboBox_PSG等
            ' The entries are display text only, in the order they are added, and index 0 is
            ' preselected.
            .Items.Add("$0000      VDC-CONROL")
            .Items.Add("$0002      VDC-DATA-L")
            .Items.Add("$0003      VDC-DATA-M")
            .Items.Add("$0000-0003 VDC-ALL")

            .Items.Add("$0400      VCE-CONTROL")
            .Items.Add("$0402      VCE-PTA-L")
            .Items.Add("$0403      VCE-PTA-M")
            .Items.Add("$0404      VCE-PTD-L")
            .Items.Add("$0405      VCE-PTD-M")
            .Items.Add("$0400-0405 VCE-ALL")

            .Items.Add("$0800      PSG-CHANNE")
            .Items.Add("$0801      PSG-VOLUME")
            .Items.Add("$0802      PSG-FRE-L")
            .Items.Add("$0803      PSG-FRE-H")
            .Items.Add("$0804      PSG-ON")
            .Items.Add("$0805      PSG-BALANC")
            .Items.Add("$0806      PSG-WAVE")
            .Items.Add("$0807      PSG-NOISE")
            .Items.Add("$0808      PSG-LFO-FR")
            .Items.Add("$0809      PSG-LFO-CN")
            .Items.Add("$0800-0809 PSG-ALL")

            .Items.Add("$0C00      TMR-RELOAD")
            .Items.Add("$0C01      TMR-CONTROL")
            .Items.Add("$0C00-0C01 TMR-ALL")

            .Items.Add("$1000      JOYPAD")

            .Items.Add("$1402      IRQ-MASK")
            .Items.Add("$1403      IRQ-S/TIRQ")
            .Items.Add("$1402-1403 IRQ-ALL")

            .Items.Add("$1800-180F CD-ROM_INTF")

            .Items.Add("$1A00-1A0A A-CARD_INTF")

            .SelectedIndex = 0
        End With

        With CmbBox_MPR
            ' Sixteen entries pair a write and a read choice for each of MPR0 to MPR7, each tagged
            ' with its 2000h-step base address.
            .Items.Add("MPR0-W[$0000]")
            .Items.Add("MPR0-R[$0000]")
            .Items.Add("MPR1-W[$2000]")
            .Items.Add("MPR1-R[$2000]")
            .Items.Add("MPR2-W[$4000]")
            .Items.Add("MPR2-R[$4000]")
            .Items.Add("MPR3-W[$6000]")
            .Items.Add("MPR3-R[$6000]")
            .Items.Add("MPR4-W[$8000]")
            .Items.Add("MPR4-R[$8000]")
            .Items.Add("MPR5-W[$A000]")
            .Items.Add("MPR5-R[$A000]")
            .Items.Add("MPR6-W[$C000]")
            .Items.Add("MPR6-R[$C000]")
            .Items.Add("MPR7-W[$E000]")
            .Items.Add("MPR7-R[$E000]")

            .SelectedIndex = 0
        End With

        ' Both spinners are held to 1 through 9.
        NumericUpDown_コード3行_1行.Minimum = 1
        NumericUpDown_コード3行_1行.Maximum = 9
        NumericUpDown_コード3行_2行.Minimum = 1
        NumericUpDown_コード3行_2行.Maximum = 9

        Dim DISP As Drawing.Rectangle = Screen.PrimaryScreen.WorkingArea

        ' Width is locked at 450 through the minimum and maximum sizes. Height starts at the full
        ' working-area height and can only be resized between 460 and that height.
        Size = New Size(450, DISP.Height)
        MinimumSize = New Size(450, 460)
        MaximumSize = New Size(450, DISP.Height)

        ' Placeholder text stays until a file is accepted. The caret is put at its end so the box
        ' has focus without the text selected.
        TextBox_ファイル名.Text = "[ファイルをドラッグ&ドロップしてください]"
        ActiveControl = TextBox_ファイル名
        TextBox_ファイル名.SelectionStart = TextBox_ファイル名.Text.Length

        code6280()

        ' Element 0 is the program itself, so a file passed on launch arrives in element 1. Only
        ' that first argument is used.
        Dim cmdArgs As String() = Environment.GetCommandLineArgs()

        If cmdArgs.Length > 1 Then
            Try
                ' Going through 拡張子判定 means a non-.pce argument is ignored silently, while a read
                ' failure shows ERR11 and resets through エラー用クリア.
                FullFileName = cmdArgs(1)
                拡張子判定()
            Catch ex As Exception
                MsgBox("エラーが発生したため現在の作業を中止します。[ERR11]", MsgBoxStyle.Critical, "エラー")
                エラー用クリア()
            End Try
        End If

        ' The two case menu items are set as a pair, so exactly one shows a check when the form
        ' opens.
        If My.Settings.文字_大小 = True Then
            ToolStripMenuItem_大文字.Checked = True
            ToolStripMenuItem_小文字.Checked = False
        Else
            ToolStripMenuItem_大文字.Checked = False
            ToolStripMenuItem_小文字.Checked = True
        End If

    End Sub

    'メニュー項目
    Private Sub MenuItem_PCEファイル_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_PCEファイル.Click

        Try

            ' An empty FileName and InitialDirectory leave both choices to the dialog.
            ' CheckFileExists stops a missing file before ファイル読込 tries to open it.
            Dim ofdl As New OpenFileDialog
            ofdl.FileName = "" 'デフォルトのファイル名
            ofdl.InitialDirectory = "" 'デフォルトのディレクトリ
            ofdl.Filter = "PCEファイル(*.pce)|*.pce" 'ファイルフィルタ
            ofdl.FilterIndex = 1
            ofdl.Title = "PCEファイルを選択してください" 'ダイアログの見出し
            ofdl.RestoreDirectory = True '元のディレクトリを復元する
            ofdl.CheckFileExists = True 'ファイルを選択するように
            ofdl.CheckPathExists = True 'パスを選択するように

            'ダイアログを表示する
            If ofdl.ShowDialog() = DialogResult.OK Then
                ' The extension check is skipped here and the two load steps are called directly.
                ' Any exception from either step lands in the Catch below as ERR10.
                FullFileName = ofdl.FileName
                ファイル読込()
                読込後処理()
            End If

        Catch ex As Exception

            MsgBox("エラーが発生したため現在の作業を中止します。[ERR10]", MsgBoxStyle.Critical, "エラー")
            エラー用クリア()

        End Try
    End Sub

    '保存
    Private Sub MenuItem_保存_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_保存.Click
        ' ShowDialog does not dispose the form on close, so the dialog is disposed explicitly once
        ' it returns.
        Dim Save1 As 保存 = New 保存()
        Save1.ShowDialog(Me)
        Save1.Dispose()
    End Sub

    '終了
    Private Sub MenuItem_終了_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_終了.Click
        End
    End Sub

    'オペコード
    Private Sub MenuItem_オペコード表_Click(sender As Object, e As EventArgs) Handles MenuItem_オペコード表.Click
        参考資料.Show()

    End Sub

    ''' <summary>
    ''' Show opens these windows modelessly, so the main form stays usable while they are open.
    ''' </summary>
    Private Sub MenuItem_論理演算_Click(sender As Object, e As EventArgs) Handles MenuItem_論理演算.Click
        論理演算.Show()
    End Sub


    ''' <summary>
    ''' This item is enabled only by 読込後処理, and オールクリア closes the window on every load.
    ''' </summary>
    Private Sub MenuItem_メモリマップ推測_Click(sender As Object, e As EventArgs) Handles MenuItem_メモリマップ推測.Click
        メモリマップ解析.Show()

    End Sub


    'ユーティリティツールバークリック
    Private Sub TMI_ファイル設定_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TMI_ファイル設定.Click
        ' Same modal show-then-dispose pattern as the save dialog.
        Dim Config1 As ファイル = New ファイル()
        Config1.ShowDialog(Me)
        Config1.Dispose()
    End Sub

    'ドラッグアンドドロップでファイル読込
    Private Sub TextBox_ファイル名_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop
        Try

            ' This handler is attached to the form's own DragDrop event. FileDrop data is a string
            ' array, and only the first dropped path is kept.
            FullFileName = e.Data.GetData(DataFormats.FileDrop)(0)
            拡張子判定()

        Catch ex As Exception

            MsgBox("エラーが発生したため現在の作業を中止します。[ERR11]", MsgBoxStyle.Critical, "エラー")
            エラー用クリア()

        End Try
    End Sub

    ''' <summary>
    ''' Without a file payload the effect stays at None, which blocks the drop, so DragDrop sees
    ''' only file drops.
    ''' </summary>
    Private Sub TextBox_ファイル名_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter
        'ドラッグされたデータがファイルの時は、ドラッグ中のカーソルを変更する
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    ''' <summary>
    ''' The comparison is exact, so only ".PCE" and ".pce" load. Mixed case such as ".Pce" is
    ''' skipped with no message.
    ''' </summary>
    Public Sub 拡張子判定()
        'ファイルの場合
        If Path.GetExtension(FullFileName) = ".PCE" OrElse Path.GetExtension(FullFileName) = ".pce" Then
            ファイル読込()
            読込後処理()
        End If
    End Sub

    ''' <summary>
    ''' Reads the whole file into the shared ArDataPCE array, replacing any earlier image. Open
    ''' errors are not caught here; they reach the caller's Try block.
    ''' </summary>
    Public Sub ファイル読込()

        Dim pceFileStream1 As New FileStream(FullFileName, _
            FileMode.Open, FileAccess.Read)

        ' ReDim takes an upper bound, hence Length - 1. A zero-byte file gives an empty array,
        ' which 読込後処理 then rejects.
        ReDim ArDataPCE(pceFileStream1.Length - 1)

        Dim pceBinaryReader As New BinaryReader(pceFileStream1)

        pceBinaryReader.Read(ArDataPCE, 0, ArDataPCE.Length)

        pceBinaryReader.Close()
        pceFileStream1.Close()
    End Sub

    Public Sub 読込後処理()

        ' Each bank is 8 KB (2000h), so only files whose size is a non-zero multiple of 8192 bytes
        ' are accepted. Any other size is rejected before the file name or any list changes.
        If (ArDataPCE.Length Mod 8192) <> 0 OrElse ArDataPCE.Length = 0 Then
            MsgBox("2000hで割り切れるファイルサイズでないため対応していません。", MsgBoxStyle.Critical, "未対応")
            エラー用クリア()
            Return
        End If

        ' Only the file name part is shown, without the folder.
        TextBox_ファイル名.Text = Path.GetFileName(FullFileName)

        ' The selectors are emptied first so a second load does not append to the first file's
        ' banks.
        CmbBox_リスト1_ROM範囲.Items.Clear()
        CmbBox_リスト2_ROM範囲.Items.Clear()
        CmbBox_リスト3_ROM範囲.Items.Clear()
        CmbBox_リスト4_ROM範囲.Items.Clear()
        CmbBox_リスト5_ROM範囲.Items.Clear()
        CmbBox_リスト6_ROM範囲.Items.Clear()

        Dim ADDRESS As Integer = 0

        ' Each entry shows the bank number and the bank's start offset in hex. ADDRESS grows by 2
        ' per bank and gets "000" appended, so bank 1 shows "001:002000-" and bank 16 shows
        ' "010:020000-".
        For i As Integer = 0 To (ArDataPCE.Length / 8192) - 1

            CmbBox_リスト1_ROM範囲.Items.Add(Hex(i).PadLeft(3, "0") & ":" & Hex(ADDRESS).PadLeft(3, "0") & "000-")
            CmbBox_リスト2_ROM範囲.Items.Add(Hex(i).PadLeft(3, "0") & ":" & Hex(ADDRESS).PadLeft(3, "0") & "000-")
            CmbBox_リスト3_ROM範囲.Items.Add(Hex(i).PadLeft(3, "0") & ":" & Hex(ADDRESS).PadLeft(3, "0") & "000-")
            CmbBox_リスト4_ROM範囲.Items.Add(Hex(i).PadLeft(3, "0") & ":" & Hex(ADDRESS).PadLeft(3, "0") & "000-")
            CmbBox_リスト5_ROM範囲.Items.Add(Hex(i).PadLeft(3, "0") & ":" & Hex(ADDRESS).PadLeft(3, "0") & "000-")
            CmbBox_リスト6_ROM範囲.Items.Add(Hex(i).PadLeft(3, "0") & ":" & Hex(ADDRESS).PadLeft(3, "0") & "000-")

            ' ADDRESS counts 1000h units, two per 8 KB bank.
            ADDRESS += 2

        Next

        ' Default selection puts banks 1 to 5 in lists 1 to 5 and bank 0 in list 6. A smaller image
        ' puts its last bank where a bank is missing; 2 banks give 1, 1, 1, 1, 1 and 0.
        CmbBox_リスト1_ROM範囲.SelectedIndex = Math.Min(1, CmbBox_リスト1_ROM範囲.Items.Count - 1)
        CmbBox_リスト2_ROM範囲.SelectedIndex = Math.Min(2, CmbBox_リスト2_ROM範囲.Items.Count - 1)
        CmbBox_リスト3_ROM範囲.SelectedIndex = Math.Min(3, CmbBox_リスト3_ROM範囲.Items.Count - 1)
        CmbBox_リスト4_ROM範囲.SelectedIndex = Math.Min(4, CmbBox_リスト4_ROM範囲.Items.Count - 1)
        CmbBox_リスト5_ROM範囲.SelectedIndex = Math.Min(5, CmbBox_リスト5_ROM範囲.Items.Count - 1)
        CmbBox_リスト6_ROM範囲.SelectedIndex = 0

        ' After the loop ADDRESS equals twice the bank count. A 32 KB file gives 4 banks, ADDRESS
        ' 8 and a maximum of 7, the last 1000h unit.
        NumericUpDown_CALL別1000単位.Maximum = ADDRESS - 1
        NumericUpDown_コードランド_1000h.Maximum = ADDRESS - 1

        ' The size check guarantees at least 8192 bytes, so offsets 8182 to 8191 are the last ten
        ' bytes of the first bank. Each pair is read as a 16-bit little-endian value: the odd
        ' (high) byte is printed first, then the even (low) byte.
        Dim IRQX1 As String = (Hex(ArDataPCE(8183)).PadLeft(2, "0") &
                                     Hex(ArDataPCE(8182)).PadLeft(2, "0"))

        Dim IRQX2 As String = (Hex(ArDataPCE(8185)).PadLeft(2, "0") &
                                     Hex(ArDataPCE(8184)).PadLeft(2, "0"))

        Dim IRQXTI As String = (Hex(ArDataPCE(8187)).PadLeft(2, "0") &
                                     Hex(ArDataPCE(8186)).PadLeft(2, "0"))

        Dim IRQXNMI As String = (Hex(ArDataPCE(8189)).PadLeft(2, "0") &
                                       Hex(ArDataPCE(8188)).PadLeft(2, "0"))

        Dim IRQXRST As String = (Hex(ArDataPCE(8191)).PadLeft(2, "0") &
                                     Hex(ArDataPCE(8190)).PadLeft(2, "0"))

        LinkLabel_IRQ2.Text = "IRQ2/BRK:$" & IRQX1
        LinkLabel_IRQ1.Text = "IRQ1:$" & IRQX2
        LinkLabel_TIRQ.Text = "TIRQ:$" & IRQXTI
        LinkLabel_NMI.Text = "NMI:$" & IRQXNMI
        LinkLabel_RST.Text = "RST:$" & IRQXRST

        ' These controls unlock only after a valid image has been loaded.
        GroupBox_アセンブラ.Enabled = True
        GroupBox_ROM検索.Enabled = True
        MenuItem_メモリマップ推測.Enabled = True

        ' Turning AutoCheck off first means clicks no longer toggle the boxes. They stay checked
        ' until code changes them.
        CkBox_リスト1.AutoCheck = False
        CkBox_リスト2.AutoCheck = False
        CkBox_リスト3.AutoCheck = False
        CkBox_リスト4.AutoCheck = False
        CkBox_リスト5.AutoCheck = False
        CkBox_リスト6.AutoCheck = False

        CkBox_リスト1.Checked = True
        CkBox_リスト2.Checked = True
        CkBox_リスト3.Checked = True
        CkBox_リスト4.Checked = True
        CkBox_リスト5.Checked = True
        CkBox_リスト6.Checked = True

        CkBox_リスト1.Enabled = True
        CkBox_リスト2.Enabled = True
        CkBox_リスト3.Enabled = True
        CkBox_リスト4.Enabled = True
        CkBox_リスト5.Enabled = True
        CkBox_リスト6.Enabled = True

        オールクリア()

    End Sub

    ''' <summary>
    ''' Closes the memory map window, disables saving until new output exists, and then runs the
    ''' settings, disassembly and search resets in that order.
    ''' </summary>
    Public Sub オールクリア()
        メモリマップ解析.Close()

        MenuItem_保存.Enabled = False

        クリア_設定()
        クリア初期_アセンブル()
        クリア_ROM検索()

    End Sub

    Public Sub クリア_設定()

    End Sub

    ''' <summary>
    ''' Returns to the first tab and puts placeholder bank and ROM labels on all six lists before
    ''' resetting each list and each area's memory views.
    ''' </summary>
    Public Sub クリア初期_アセンブル()

        TabControl1.SelectedIndex = 0

        Label_リスト1_bank.Text = "B:---"
        Label_リスト2_bank.Text = "B:---"
        Label_リスト3_bank.Text = "B:---"
        Label_リスト4_bank.Text = "B:---"
        Label_リスト5_bank.Text = "B:---"
        Label_リスト6_bank.Text = "B:---"

        Label_リスト1_rom.Text = "ROM:------"
        Label_リスト2_rom.Text = "ROM:------"
        Label_リスト3_rom.Text = "ROM:------"
        Label_リスト4_rom.Text = "ROM:------"
        Label_リスト5_rom.Text = "ROM:------"
        Label_リスト6_rom.Text = "ROM:------"

        クリア読込時_アセンブル1()
        クリア読込時_アセンブル2()
        クリア読込時_アセンブル3()
        クリア読込時_アセンブル4()
        クリア読込時_アセンブル5()
        クリア読込時_アセンブル6()

        'エリア1
        クリア_メモリ11()
        クリア_メモリ12()

        'エリア2
        クリア_メモリ21()
        クリア_メモリ22()

        'エリア3
        クリア_メモリ31()
        クリア_メモリ32()

        'エリア4
        クリア_メモリ41()
        クリア_メモリ42()

        'エリア5
        クリア_メモリ51()
        クリア_メモリ52()

        'エリア6
        クリア_メモリ61()
        クリア_メモリ62()

    End Sub

    ''' <summary>
    ''' Puts list 1 back to its state before any disassembly. Every marking, bookmark and jump
    ''' control is disabled, marking 1 is reselected, and the bookmark text, bookmark entries and
    ''' listed rows are cleared.
    ''' </summary>
    Public Sub クリア読込時_アセンブル1()

        RadioButton_リスト1_マーキング1.Enabled = False
        RadioButton_リスト1_マーキング2.Enabled = False
        RadioButton_リスト1_マーキング1.Checked = True

        TextBox_リスト1_マーキング1.Enabled = False
        TextBox_リスト1_マーキング2.Enabled = False

        Button_リスト1_マーキング戻る1.Enabled = False
        Button_リスト1_マーキング戻る2.Enabled = False
        Buttonリスト1_マーキングクリア1.Enabled = False
        Buttonリスト1_マーキングクリア2.Enabled = False

        ' Emptying the bookmark text and entries keeps one file's bookmarks from appearing with
        ' the next file.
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

        ' Placeholder jump-source text shown until something is listed.
        Label_リストからリスト1.Text = "リスト-(----) → ----"
        TextBox_リスト1_アドレスジャンプ.Text = ""

    End Sub

End Class
