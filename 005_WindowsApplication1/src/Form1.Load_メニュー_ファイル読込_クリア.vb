' Sets up the main disassembler window, then loads a disk image or BIOS ROM picked through the
' command line, the open dialog or drag and drop, and all three routes call 拡張子判定. That routine
' picks a reader by extension: disk images (.fds/.nes) go into ArData and BIOS images (.rom) into
' ArData_bios. A format-specific post-load routine then checks sizes and header bytes before any
' shared state changes. A successful disk load records header values (file count, cold start, game
' ID), resets the list 1 and 2 panels, then clicks the cold start button to build the first
' listing. A failed check calls エラー用クリア, which disables the panels and clears every list.
Imports System.IO

Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Puts the designer controls into index arrays so other handlers can reach each of the three
    ''' listing panels by number; リスト is 0-based, while the bookmark and address-jump arrays use
    ''' indices 1 to 3 and slot 0 is not filled here.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Location = New Point(80, 0)

        リスト(0) = ListView_リスト1_アセンブラ表示
        リスト(1) = ListView_リスト2_アセンブラ表示
        リスト(2) = ListView_リスト3_アセンブラ表示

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
        ADDR_TEXT(1) = TextBox_リスト1_アドレスジャンプ
        ADDR_TEXT(2) = TextBox_リスト2_アドレスジャンプ
        ADDR_TEXT(3) = TextBox_リスト3_アドレスジャンプ
        ADDR_TEXT_DEL_BTN(1) = Button_リスト1_アドレスクリア
        ADDR_TEXT_DEL_BTN(2) = Button_リスト2_アドレスクリア
        ADDR_TEXT_DEL_BTN(3) = Button_リスト3_アドレスクリア
        ADDR_JMP_BTN(1) = Button_リスト1_アドレスジャンプ
        ADDR_JMP_BTN(2) = Button_リスト2_アドレスジャンプ
        ADDR_JMP_BTN(3) = Button_リスト3_アドレスジャンプ

        ' All three listings get the same five columns in the same order, so code that fills rows
        ' can use one layout for lists 1, 2 and 3.
        For i = 0 To 2
            ' 表示形式を設定する
            リスト(i).View = View.Details
            ' 見出しを設定する
            リスト(i).Columns.Add("Add", 42, HorizontalAlignment.Left)
            リスト(i).Columns.Add("OPC+OPR", 75, HorizontalAlignment.Left)
            リスト(i).Columns.Add("Mne1", 45, HorizontalAlignment.Left)
            リスト(i).Columns.Add("Mne2", 65, HorizontalAlignment.Left)
            リスト(i).Columns.Add("Other", 120, HorizontalAlignment.Left)
        Next

        ' 表示形式を設定する
        ListView_ROMアドレス検索.View = View.Details
        ' 見出しを設定する
        ListView_ROMアドレス検索.Columns.Add("L-Add", 45, HorizontalAlignment.Left)
        ListView_ROMアドレス検索.Columns.Add("備考", 85, HorizontalAlignment.Left)

        ' The combo fillers and code6502 run before the command-line file is handled below, so
        ' they are done before this handler's first call to 拡張子判定.
        WORKRAMコンボ()
        BIOSコンボ()
        ioコンボ()

        TabControl1.SelectedIndex = 0

        ' Width is fixed at 450 pixels, and height starts at the primary screen's working area;
        ' the minimum of 480 lets the user shrink the window but never grow it past the screen.
        Dim sb As Rectangle
        sb = Screen.PrimaryScreen.WorkingArea
        Me.Size = New Size(450, sb.Height)
        Me.MinimumSize = New Size(450, 480)
        Me.MaximumSize = New Size(450, sb.Height)

        code6502()

        TxtBox_NESファイル.Text = "[ファイルをドラッグ&ドロップしてください]"
        Me.ActiveControl = TxtBox_NESファイル
        TxtBox_NESファイル.SelectionStart = TxtBox_NESファイル.Text.Length

        ' Element 0 of GetCommandLineArgs is the program path, so a length above 1 means a file
        ' was passed, for example by dropping it on the executable; only the first argument is
        ' used.
        Dim cmds() As String = Environment.GetCommandLineArgs()

        If cmds.Length > 1 Then
            ' Any exception from reading or checking the file, such as an index error on a file
            ' shorter than its header, is caught here, and the form is reset through エラー用クリア.
            Try
                FullFileName = cmds(1)
                拡張子判定()
            Catch ex As Exception
                MsgBox("エラーが発生したため現在の作業を中止します。", MsgBoxStyle.Critical, "エラー")
                エラー用クリア()
            End Try
        End If

        ' The saved letter-case setting is copied onto the two menu items so exactly one of them
        ' is checked.
        If My.Settings.文字_大小 = True Then
            ToolStripMenuItem_大文字.Checked = True
            ToolStripMenuItem_小文字.Checked = False
        Else
            ToolStripMenuItem_大文字.Checked = False
            ToolStripMenuItem_小文字.Checked = True
        End If

    End Sub

    'ＯＰＥＮファイル
    Private Sub ファイルを開くToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ファイルを開くToolStripMenuItem.Click
        Try
            ' CheckFileExists and CheckPathExists make the dialog refuse a missing path, so 拡張子判定
            ' gets an existing file; cancelling leaves FullFileName and the loaded data as they
            ' were.
            Dim ofd As New OpenFileDialog()
            ofd.FileName = ""
            ofd.InitialDirectory = ""
            ofd.Filter = _
                "ディスクファイル(*.fds/*.nes/*.rom(bios))|*.fds;*.nes;*.rom"
            ofd.FilterIndex = 1
            ofd.Title = "ディスクファイルを選択してください"
            ofd.RestoreDirectory = True
            ofd.CheckFileExists = True
            ofd.CheckPathExists = True

            If ofd.ShowDialog() = DialogResult.OK Then
                FullFileName = ofd.FileName
                拡張子判定()
            End If
        Catch ex As Exception
            MsgBox("エラーが発生したため現在の作業を中止します。[ERR10]", MsgBoxStyle.Critical, "エラー")
            エラー用クリア()
        End Try

    End Sub

    '保存
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_保存.Click
        ' Shown modally with this form as owner, so the main window is blocked until the save
        ' dialog closes.
        Dim frm As Form = New 保存()
        frm.ShowDialog(Me)
        Return
    End Sub

    '終了
    Private Sub 終了ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_終了.Click
        End
    End Sub

    '参考１
    Private Sub MenuItem_オペコード表_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_オペコード表.Click
        参考資料.Show()
    End Sub

    '参考２
    Private Sub MenuItem_論理演算計算_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_論理演算計算.Click
        論理演算.Show()
    End Sub

    '参考３
    Private Sub MenuItem_ヘッダ情報_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_ヘッダ情報.Click
        ヘッダ情報.Show()
    End Sub

    '参考４
    Private Sub MenuItem_ブロック3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_ブロック3.Click
        ブロック3.Show()
    End Sub

    '参考４逆アセログ
    Private Sub 逆アセログToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 逆アセログToolStripMenuItem.Click
        ブロック3_逆アセログ.Show()
    End Sub

    'ファイル設定
    Private Sub TMI_ファイル設定_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TMI_ファイル設定.Click
        ' Opens the file-settings dialog modally with this form as owner, like the save dialog.
        Dim frm As Form = New ファイル()
        frm.ShowDialog(Me)
        Return

    End Sub

    'デバッグウィンドウ表示
    Private Sub ToolStripMenuItem_デバッグ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_デバッグ.Click

        デバッグ.Show()

    End Sub

    '--------------------------------------------------------------
    'ファイルを選択してください
    'ドラッグアンドドロップ
    '--------------------------------------------------------------

    Private Sub TextBox_ファイル名_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop
        ' GetData(FileDrop) returns an array of paths; only the first dropped file is loaded and
        ' the rest are ignored.
        Try
            FullFileName = e.Data.GetData(DataFormats.FileDrop)(0)
            拡張子判定()

        Catch ex As Exception
            MsgBox("エラーが発生したため現在の作業を中止します。[ERR11]", MsgBoxStyle.Critical, "エラー")
            エラー用クリア()
        End Try

    End Sub
    ''' <summary>
    ''' Chooses the reader by extension. The comparison is case-sensitive and accepts only the
    ''' all-upper or all-lower spelling, so a name ending in ".Fds" matches no branch and nothing is
    ''' loaded or cleared. Both disk formats use ファイル読込 and ArData and set the same radio button;
    ''' only the post-load routine differs.
    ''' </summary>
    Sub 拡張子判定()
        If IO.Path.GetExtension(FullFileName) = ".FDS" Or IO.Path.GetExtension(FullFileName) = ".fds" Then
            RButton_FDSFILE.Checked = True
            ファイル読込()
            ファイル読込後処理FDS()

        ElseIf IO.Path.GetExtension(FullFileName) = ".NES" Or IO.Path.GetExtension(FullFileName) = ".nes" Then
            RButton_FDSFILE.Checked = True
            ファイル読込()
            ファイル読込後処理NES()

        ElseIf IO.Path.GetExtension(FullFileName) = ".ROM" Or IO.Path.GetExtension(FullFileName) = ".rom" Then
            ' A BIOS image goes into its own buffer, ArData_bios, so a disk image already in
            ' ArData stays loaded alongside it.
            RButton_BIOSFILE.Checked = True
            BIOSファイル読込()
            ファイル読込後処理BIOSROM()

        End If

    End Sub
    ''' <summary>
    ''' Copy is set only for file drops, so other drag data shows the no-drop cursor, and DragDrop
    ''' is raised only when the effect is not None.
    ''' </summary>
    Private Sub TextBox_ファイル名_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter

        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If

    End Sub
    '--------------------------------------------------------------
    'ROMPATH１
    '読込後処理（共通）
    Sub ファイル読込()
        ' Reads the whole file into a new ArData sized to the file length; an empty file gives a
        ' zero-length array, which the post-load checks then reject or fail on.
        Dim fs As New System.IO.FileStream(FullFileName, System.IO.FileMode.Open, System.IO.FileAccess.Read)
        ArData = New Byte(fs.Length - 1) {}
        Dim br As New System.IO.BinaryReader(fs)

        br.Read(ArData, 0, ArData.Length)
        br.Close()
        fs.Close()

    End Sub

    'ROMPATH３
    '読み込み
    Sub BIOSファイル読込()
        ' Same whole-file read as ファイル読込, but into ArData_bios, leaving ArData as it was.
        Dim fs As New System.IO.FileStream(FullFileName, System.IO.FileMode.Open, System.IO.FileAccess.Read)
        ArData_bios = New Byte(fs.Length - 1) {}
        Dim br As New System.IO.BinaryReader(fs)

        br.Read(ArData_bios, 0, ArData_bios.Length)

        br.Close()
        fs.Close()

    End Sub


    'ROMPATH１
    '読込後処理[FDS]
    Sub ファイル読込後処理FDS()
        ' Accepts two layouts: a bare image of 1, 2 or 4 sides of 65500 bytes each, or the same
        ' data with a 16-byte header in front (65516, 131016 or 262016 bytes). Any other length is
        ' rejected in the final Else.
        Dim FDS_SIDE As System.Int32

        'ヘッダーのない場合作成
        If ArData.Length = 65500 Or ArData.Length = 131000 Or ArData.Length = 262000 Then
            'ファイルヘッダーチェック
            If ArData(0) <> &H1 Or ArData(1) <> &H2A Or ArData(2) <> &H4E Or ArData(3) <> &H49 Or ArData(4) <> &H4E Or ArData(5) <> &H54 Or ArData(6) <> &H45 Or ArData(7) <> &H4E _
                Or ArData(8) <> &H44 Or ArData(9) <> &H4F Or ArData(10) <> &H2D Or ArData(11) <> &H48 Or ArData(12) <> &H56 Or ArData(13) <> &H43 Or ArData(14) <> &H2A Then
                'MOプロダクトIDがない場合
                MsgBox("ファイル名：" & Path.GetFileName(FullFileName) & vbCrLf & "FDSファイルではありません。", MsgBoxStyle.Exclamation, "ファイルエラー")
                エラー用クリア()
                ' Every rejection in this routine exits before FDS_TYPE, the file name or any
                ' header value is updated; only エラー用クリア resets the panels.
                Exit Sub
            Else
                'MOプロダクトID
                If ArData.Length = 65500 Then
                    FDS_SIDE = &H1
                ElseIf ArData.Length = 131000 Then
                    FDS_SIDE = &H2
                ElseIf ArData.Length = 262000 Then
                    FDS_SIDE = &H4
                End If

                ' A bare image is turned into the headered layout. Example: a 131000-byte file
                ' gives FDS_SIDE 2 and an ARTEMP of 131016 bytes, with the data copied from offset
                ' 16 and byte 4 set to 2. This matches the side-count rule the headered branch
                ' checks.
                Dim ARTEMP As Byte()

                'データを作成し、バイナリーコピー
                ARTEMP = Array.CreateInstance(GetType(Byte), ArData.Length + 16)
                Array.Copy(ArData, 0, ARTEMP, 16, ArData.Length)

                'サイド数
                ARTEMP(4) = FDS_SIDE

                ReDim ArData(ArData.Length + 16)
                ArData = ARTEMP.Clone()

                ReDim ARTEMP(0)

            End If


        ElseIf ArData.Length = 65516 Or ArData.Length = 131016 Or ArData.Length = 262016 Then
            'ヘッダーありの場合

            If ArData(0) <> 70 Or ArData(1) <> 68 Or ArData(2) <> 83 Or ArData(3) <> 26 Then
                'NESプロダクトIDがない場合
                MsgBox("ファイル名：" & Path.GetFileName(FullFileName) & vbCrLf & "FDSファイルではありません。", MsgBoxStyle.Exclamation, "FDS ヘッダエラー")
                エラー用クリア()
                Exit Sub
            ElseIf Not (ArData(4) = 1 And ArData.Length = 65516 Or ArData(4) = 2 And ArData.Length = 131016 Or ArData(4) = 4 And ArData.Length = 262016) Then
                'サイズとヘッダーサイズが一致しない
                MsgBox("ファイル名：" & Path.GetFileName(FullFileName) & vbCrLf & "ファイルサイズとヘッダサイズが一致しません。", MsgBoxStyle.Exclamation, "FDS ヘッダエラー")
                エラー用クリア()
                ' The side count in byte 4 must agree with the length: a 262016-byte file needs 4,
                ' and a 131016-byte file that claims 1 side is refused.
                Exit Sub
            End If
        Else
            MsgBox("ファイル名：" & Path.GetFileName(FullFileName) & vbCrLf & "FDSファイルではありません。", MsgBoxStyle.Exclamation, "ファイルエラー")
            エラー用クリア()
            Exit Sub

        End If

        ' The image is accepted from here on; FDS_TYPE True records that ArData holds the disk
        ' layout, not the NES-wrapped one.
        FDS_TYPE = True

        TxtBox_NESファイル.Text = Path.GetFileName(FullFileName)
        ' Slot 0 of FileName_TEXT holds the disk image name and slot 1 the BIOS name, so each
        ' loader writes only its own slot.
        FileName_TEXT(0) = Path.GetFileName(FullFileName)

        ファイル読込後設定1()

        'ファイル数を取得
        ファイル数1A(&H49)

        'コールドスタート
        コールドスタートADD(&H29)

        ' The ROM range entries are added after ファイル読込後設定1 has cleared the combo and put in its
        ' placeholder, and the selection is then reset to the first entry.
        ROM範囲コンボックスFDS()
        CmbBox_ROM.SelectedIndex = 0

        ファイル読込後設定2()

        ゲームＩＤ(&H20)

        ' COLD_START is shown as at least two hex digits: 5 gives "05" and 26 gives "1A".
        Button_coldstart.Text = "再COLD START [1-A L_No.00 - " & Hex(COLD_START).PadLeft(2, "0"c) & "]"

        ' Clicking the cold start button builds the first listing; it must come after ファイル読込後設定2,
        ' whose clears would otherwise empty lists 1 and 2 again.
        Button_coldstart.PerformClick()

        リスト2ONOFF = True

        ' The debug window's clear-all item is clicked only when that window is open, so old
        ' entries from the previous image are removed.
        If デバッグ.Visible = True Then
            デバッグ.ToolStripMenuItem_全クリア.PerformClick()
        End If

    End Sub


    'ROMPATH２
    '読込後処理[NES]
    Sub ファイル読込後処理NES()

        'NESプロダクトID
        If ArData(0) <> 78 Or ArData(1) <> 69 Or ArData(2) <> 83 Or ArData(3) <> 26 Then
            ' For the NES path, the first four bytes must match a fixed signature and bytes 6 and
            ' 7 must hold fixed values before the size is checked; a file shorter than 8 bytes
            ' throws here, and the caller's Try handles it.
            MsgBox("NESファイルではありません。", MsgBoxStyle.Exclamation, "ファイルエラー")
            エラー用クリア()
            Exit Sub

            'MAP20
        ElseIf ArData(6) <> 64 Or ArData(7) <> 16 Then
            MsgBox("MAP20(ディスク)ではありません。", MsgBoxStyle.Exclamation, "NES20 ヘッダエラー")
            エラー用クリア()
            Exit Sub
        End If

        'PRG data
        If ArData(4) = 4 And ArData.Length = 65552 Or _
            ArData(4) = 8 And ArData.Length = 131088 Or _
            ArData(4) = 16 And ArData.Length = 262160 Then

        Else
            ' Byte 4 counts 16384-byte units after a 16-byte header, so 8 × 16384 + 16 = 131088; a
            ' count that does not match the length is refused.
            MsgBox("ファイルサイズとヘッダサイズが一致しません。", MsgBoxStyle.Exclamation, "NES20 ヘッダエラー")
            エラー用クリア()
            Exit Sub
        End If
        'NESの場合のFDS_TYPE
        FDS_TYPE = False

        ' Same sequence as the disk branch, but with FDS_TYPE False and its own header offsets for
        ' file count (&H4F), cold start (&H1A) and game ID (&H11).
        TxtBox_NESファイル.Text = Path.GetFileName(FullFileName)
        FileName_TEXT(0) = Path.GetFileName(FullFileName)

        ファイル読込後設定1()

        'ファイル数を取得
        ファイル数1A(&H4F)

        'コールドスタート
        コールドスタートADD(&H1A)

        ROM範囲コンボックスNES()

        CmbBox_ROM.SelectedIndex = 0

        ファイル読込後設定2()

        ゲームＩＤ(&H11)

        Button_coldstart.Text = "再COLD START [1-A L_No.00 - " & Hex(COLD_START).PadLeft(2, "0"c) & "]"

        Button_coldstart.PerformClick()

        リスト2ONOFF = True

        If デバッグ.Visible = True Then
            デバッグ.ToolStripMenuItem_全クリア.PerformClick()
        End If


    End Sub

    '読込後設定
    Sub ファイル読込後設定1()

        ' Resets the ROM combo to a single placeholder and the five vector links to dashes;
        ' BLOCK03(0) gets the same placeholder text.
        CmbBox_ROM.Items.Clear()
        CmbBox_ROM.Items.Add("選択してください")

        BLOCK03(0) = "選択してください"

        LinkLabel_NMI1.Text = "NMI-1:$----"
        LinkLabel_NMI2.Text = "NMI-2:$----"
        LinkLabel_NMI3.Text = "NMI-3:$----"
        LinkLabel_RST.Text = "RST:$----"
        LinkLabel_IRQ.Text = "IRQ:$----"

        ' The assembler display and cold start buttons are enabled only on a disk load; the
        ' BIOS-only path below keeps them disabled.
        Button_アセンブラ表示.Enabled = True
        Button_coldstart.Enabled = True

        ブロック3_逆アセログ.ListView_ブロック3逆アセログ.Items.Clear()

        ブロック3.Close()

    End Sub
    Sub ファイル読込後設定2()

        ' Enables the panels and menus that need a loaded image, then clears lists 1 and 2, their
        ' markings and the ROM search.
        GpBox_設定.Enabled = True
        CmbBox_ROM.Enabled = True
        GroupBox_アセンブラ.Enabled = True
        GroupBox_ROM検索.Enabled = True

        MenuItem_保存.Enabled = True
        MenuItem_ヘッダ情報.Enabled = True
        MenuItem_ブロック3.Enabled = True
        TMI_ファイル設定.Enabled = True

        クリア初期_FDSNES読込()

    End Sub

    ''' <summary>
    ''' The offset parameter is a Byte, so callers can read only from the first 256 bytes of ArData;
    ''' the value is stored in COLD_START.
    ''' </summary>
    Sub コールドスタートADD(ByVal data As Byte)
        COLD_START = ArData(data)
    End Sub
    ''' <summary>
    ''' Same single-byte read at a fixed offset, stored in FILE_1A.
    ''' </summary>
    Sub ファイル数1A(ByVal data As Byte)
        FILE_1A = ArData(data)
    End Sub

    'ROMPATH３
    '読込後処理[BIOSROM]
    Sub ファイル読込後処理BIOSROM()

        ' A BIOS image must be exactly 8192 bytes; any other length, an empty file included, is
        ' refused before the shown name changes.
        If ArData_bios.Length <> 8192 Then
            MsgBox("BIOSファイルが破損しています", MsgBoxStyle.Exclamation, "BIOSファイルエラー")
            エラー用クリア()
            Exit Sub

        End If

        ' Clears only list 3, its two markings and the ROM search, so listings of a loaded disk
        ' image in lists 1 and 2 remain.
        TxtBox_NESファイル.Text = Path.GetFileName(FullFileName)
        FileName_TEXT(1) = Path.GetFileName(FullFileName)

        クリア_逆アセ_リスト3()
        クリア_メモリ31()
        クリア_メモリ32()
        クリア_ROM検索()

        ＢＩＯＳ_逆アセ()

        ' リスト2ONOFF is set True only at the end of a disk-image load. Without one, the panels are
        ' enabled for the BIOS listing, but the ROM combo, assembler display and cold start
        ' controls stay disabled.
        If リスト2ONOFF = False Then

            GpBox_設定.Enabled = True
            GroupBox_アセンブラ.Enabled = True
            GroupBox_ROM検索.Enabled = True

            CmbBox_ROM.Enabled = False

            Button_アセンブラ表示.Enabled = False

            Button_coldstart.Enabled = False

            MenuItem_保存.Enabled = True

        End If

    End Sub

    'ゲームＩＤ読み込み
    Sub ゲームＩＤ(ByVal DAT As Int32)

        ' Copies four bytes starting at DAT (for example offsets &H20 to &H23 for a disk image),
        ' decodes them with code page 932 (Shift_JIS) and removes trailing spaces to set GAME_ID.
        Dim DATCHG(3) As Byte

        For i = 0 To 3
            DATCHG(i) = ArData(i + DAT)
        Next

        GAME_ID = RTrim(System.Text.Encoding.GetEncoding(932).GetString(DATCHG))

    End Sub


    '共通
    Sub オールクリア()

        ヘッダ情報.Close()
        クリア初期_アセンブル()

        クリア_ROM検索()

    End Sub

    ''' <summary>
    ''' Used after a disk image load: clears lists 1 and 2 and their markings but leaves list 3,
    ''' which the BIOS loader fills.
    ''' </summary>
    Sub クリア初期_FDSNES読込()

        ヘッダ情報.Close()

        '各項目のクリア（初期化）
        クリア_逆アセ_リスト1()
        クリア_逆アセ_リスト2()

        クリア_メモリ11()
        クリア_メモリ12()
        クリア_メモリ21()
        クリア_メモリ22()

        クリア_ROM検索()

    End Sub

    ''' <summary>
    ''' Full reset used by オールクリア: returns to the first tab and clears all three lists and all six
    ''' marking slots.
    ''' </summary>
    Sub クリア初期_アセンブル()
        TabControl1.SelectedIndex = 0

        '各項目のクリア（初期化）
        クリア_逆アセ_リスト1()
        クリア_逆アセ_リスト2()
        クリア_逆アセ_リスト3()

        クリア_メモリ11()
        クリア_メモリ12()
        クリア_メモリ21()
        クリア_メモリ22()
        クリア_メモリ31()
        クリア_メモリ32()


    End Sub


    ''' <summary>
    ''' Disables every control on the list 1 panel, selects marking 1 and empties the bookmark
    ''' combo; marking texts and counters are reset by クリア_メモリ11 and 12 instead. The routines for
    ''' lists 2 and 3 below follow the same pattern.
    ''' </summary>
    Sub クリア_逆アセ_リスト1()

        RadioButton_リスト1_マーキング1.Enabled = False
        RadioButton_リスト1_マーキング2.Enabled = False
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
        Label_リストからリスト1.Enabled = False
        Label_リスト1_アドレスジャンプ.Enabled = False
        TextBox_リスト1_アドレスジャンプ.Enabled = False
        Button_リスト1_アドレスクリア.Enabled = False
        Button_リスト1_アドレスジャンプ.Enabled = False

        ListView_リスト1_アセンブラ表示.Items.Clear()
        Label_リストからリスト1.Text = "リスト-(----) → ----"
        TextBox_リスト1_アドレスジャンプ.Text = ""

    End Sub

    Sub クリア_逆アセ_リスト2()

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
        Label_リストからリスト2.Enabled = False
        Label_リスト2_アドレスジャンプ.Enabled = False
        TextBox_リスト2_アドレスジャンプ.Enabled = False
        Button_リスト2_アドレスクリア.Enabled = False
        Button_リスト2_アドレスジャンプ.Enabled = False

        ListView_リスト2_アセンブラ表示.Items.Clear()
        Label_リストからリスト2.Text = "リスト-(----) → ----"
        TextBox_リスト2_アドレスジャンプ.Text = ""

    End Sub
    Sub クリア_逆アセ_リスト3()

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
        Label_リストからリスト3.Enabled = False
        Label_リスト3_アドレスジャンプ.Enabled = False
        TextBox_リスト3_アドレスジャンプ.Enabled = False
        Button_リスト3_アドレスクリア.Enabled = False
        Button_リスト3_アドレスジャンプ.Enabled = False

        ListView_リスト3_アセンブラ表示.Items.Clear()
        Label_リストからリスト3.Text = "リスト-(----) → ----"
        TextBox_リスト3_アドレスジャンプ.Text = ""

    End Sub

    ''' <summary>
    ''' Each クリア_メモリ routine empties one marking text box and zeroes its paired counter; for
    ''' example, クリア_メモリ21 pairs list 2 marking 1 with M_C21.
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
    ''' <summary>
    ''' Empties the search results and both input boxes and moves the filter combo back to its first
    ''' entry.
    ''' </summary>
    Sub クリア_ROM検索()
        ListView_ROMアドレス検索.Items.Clear()
        ComboBox_PSG等.SelectedIndex = 0
        TxtBox_オペランド.Text = ""
        TxtBox_オペコード.Text = ""
    End Sub
    ''' <summary>
    ''' Clears the results only when the checkbox is checked; otherwise earlier results stay in the
    ''' list.
    ''' </summary>
    Sub 検索毎クリア()
        If CheckBox_検索毎にクリア.Checked Then
            ListView_ROMアドレス検索.Items.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Resets after a failure: empties the ROM combo and file name, disables the assembler and
    ''' search groups, resets the vector links, then runs オールクリア for the header window, all three
    ''' lists and the search panel. ArData, ArData_bios and リスト2ONOFF are not changed here.
    ''' </summary>
    Sub エラー用クリア()

        CmbBox_ROM.Items.Clear()
        GroupBox_アセンブラ.Enabled = False
        GroupBox_ROM検索.Enabled = False

        TxtBox_NESファイル.Text = ""

        LinkLabel_NMI1.Text = "NMI-1:$----"
        LinkLabel_NMI2.Text = "NMI-2:$----"
        LinkLabel_NMI3.Text = "NMI-3:$----"
        LinkLabel_RST.Text = "RST:$----"
        LinkLabel_IRQ.Text = "IRQ:$----"

        オールクリア()

    End Sub

End Class
