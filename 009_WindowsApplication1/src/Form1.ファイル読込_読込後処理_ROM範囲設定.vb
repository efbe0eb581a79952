' Loads a cartridge image or a saved listing into the form and prepares the disassembler controls
' around it. ファイル読込 reads the raw file into the shared ROM_DATA_HEAD buffer. ファイル読込後処理 then
' handles a file with a 16-byte iNES header, and ファイル読込後処理PRG handles a bare 32K or 64K image.
' Each one checks those bytes, copies program data into ROM_DATA, sets MAPPER_INT, PRG_SIZE_INT
' and the vector strings, and shrinks the header buffer. ROM範囲設定1 reads MAPPER_INT and
' PRG_SIZE_INT to pick a bank layout and fill the type combo box, so it must run after them.
' ファイル読込2 instead rebuilds the four listing tabs from a pipe-delimited Shift-JIS text file.
Partial Public Class Form1
    Inherits Form

#Region "ファイル読込処理"
    Sub ファイル読込()

        Dim rBinary As IO.BinaryReader
        Dim FS As New System.IO.FileStream(FullFileName, IO.FileMode.Open, IO.FileAccess.Read)

        ' The upper bound is length minus one, so the array holds exactly the file's bytes, and an
        ' empty file gives a zero-length array. CInt throws if the length does not fit in an
        ' Integer.
        ReDim ROM_DATA_HEAD(CInt(FS.Length - 1))
        rBinary = New System.IO.BinaryReader(FS)
        rBinary.Read(ROM_DATA_HEAD, 0, ROM_DATA_HEAD.Length)
        ' Closing the BinaryReader also closes the underlying FileStream, so the FS.Close after it
        ' has nothing left to do.
        rBinary.Close()
        FS.Close()

    End Sub
    Sub ファイル読込2() '逆アセンブラの情報復元

        TxtBox_NESファイル.Text = IO.Path.GetFileName(FullFileName)

        ' The working area of the primary screen caps the maximum height, so the form cannot be
        ' stretched taller than the usable screen.
        Dim WARIAI As System.Drawing.Rectangle = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea

        Dim ALL_H As Integer = Me.Height
        ' The current height is kept, and equal minimum and maximum widths pin the width at 450,
        ' so only the height can change.
        Me.Size = New Size(450, ALL_H)
        Me.MinimumSize = New Size(450, 480)
        Me.MaximumSize = New Size(450, WARIAI.Height)
        Button_検索表示非表示.Text = "検索 >>"
        ' Only the assembler group stays usable. Search, settings and the analysis menus are
        ' switched off because this path loads listing text and no ROM bytes.
        GroupBox_アセンブラ.Enabled = True
        GroupBox_ROM検索.Enabled = False
        GpBox_設定.Enabled = False
        MenuItem_メモリマップ推測.Enabled = False
        ToolStripMenuItem_JSR.Enabled = False
        ToolStripMenuItem_JMP.Enabled = False
        ToolStripMenuItem1_分岐.Enabled = False
        TSM_リスト内検索.Enabled = False
        ToolStripMenuItem_デバッグ.Enabled = False

        Dim fName As String

        オールクリア()
        読込2用クリア()

        ' Finally closes the reader even when a short or malformed file makes ReadLine return
        ' Nothing or a field index go out of range. The exception still propagates, so the
        ' progress reset and the save-menu enable after the Try are skipped.
        Dim SR As New System.IO.StreamReader(FullFileName, System.Text.Encoding.GetEncoding("Shift-JIS"))
        Try
        Dim TmpText As String = SR.ReadLine()

        Dim ROM_DATA_0_CNT, ROM_DATA_1_CNT, ROM_DATA_2_CNT, ROM_DATA_3_CNT As Integer
        Dim OUT_TMP() As String = TmpText.Split("|"c)

        ' Example header "3|0|2|0|1": list 1 gets 3 rows, list 3 gets 2, and lists 2 and 4 get
        ' none. The lowercase item is checked and the progress maximum becomes 5. CInt throws on a
        ' non-numeric field.
        ROM_DATA_0_CNT = CInt(OUT_TMP(0))
        ROM_DATA_1_CNT = CInt(OUT_TMP(1))
        ROM_DATA_2_CNT = CInt(OUT_TMP(2))
        ROM_DATA_3_CNT = CInt(OUT_TMP(3))

        Dim LIST_NUM As Integer = CInt(OUT_TMP(4))

        '文字の大小書き込み
        If LIST_NUM = 1 Then
            ToolStripMenuItem_小文字.Checked = True
        Else
            ToolStripMenuItem_大文字.Checked = True
        End If

        TmpText = SR.ReadLine() 'タイトル読み込み
        OUT_TMP = TmpText.Split("|"c)

        Dim LIST1, LIST2, LIST3, LIST4 As String
        LIST1 = OUT_TMP(0)
        LIST2 = OUT_TMP(1)
        LIST3 = OUT_TMP(2)
        LIST4 = OUT_TMP(3)

        TabPage_リスト1.Text = LIST1
        TabPage_リスト2.Text = LIST2
        TabPage_リスト3.Text = LIST3
        TabPage_リスト4.Text = LIST4

        ProgressBar1.Value = 0
        ProgressBar1.Minimum = 0
        ' One PerformStep runs per row, so the bar reaches its maximum exactly when every counted
        ' row is loaded.
        ProgressBar1.Maximum = ROM_DATA_0_CNT + ROM_DATA_1_CNT + ROM_DATA_2_CNT + ROM_DATA_3_CNT
        ' Lets the form repaint the new titles and the reset bar before the row loops, which run
        ' on the UI thread.
        Application.DoEvents()

        ' This is a read-ahead. The first row is read here and each iteration reads the next row
        ' at its end, so the line left over from one list's loop is the first row of the next list
        ' with a nonzero count.
        TmpText = SR.ReadLine() ’ROM_1K読込

        'リスト１
        If ROM_DATA_0_CNT > 0 Then
            タブ設定2_リスト1()
            ' BeginUpdate and EndUpdate suspend redrawing while many items are added, and each
            ' pair must match.
            ListView_リスト1_アセンブラ表示.BeginUpdate()

            For CNT As Integer = 1 To ROM_DATA_0_CNT

                ' Fields 0 to 4 (fName, ROM_BYTE, ADR_TOP, MIX, CPU_CODE) go into columns 0 to 4
                ' in the same order. A row with fewer than five fields throws.
                OUT_TMP = TmpText.Split("|"c)
                fName = OUT_TMP(0)
                Dim ROM_BYTE As String = OUT_TMP(1)
                Dim ADR_TOP As String = OUT_TMP(2)
                Dim MIX As String = OUT_TMP(3)
                Dim CPU_CODE As String = OUT_TMP(4)
                Dim Row(4) As String
                Row(0) = fName
                Row(1) = ROM_BYTE
                Row(2) = ADR_TOP
                Row(3) = MIX
                Row(4) = CPU_CODE
                Dim lvItems() As String = Row
                ListView_リスト1_アセンブラ表示.Items.Add(New ListViewItem(lvItems))
                'フォント色
                If ROM_BYTE = "40" OrElse ROM_BYTE = "60" Then
                    ListView_リスト1_アセンブラ表示.Items(ListView_リスト1_アセンブラ表示.Items.Count - 1).ForeColor = Color.Blue
                End If
                'プログレスバー
                ProgressBar1.Step = 1
                ProgressBar1.PerformStep()

                ' After the final counted row this may read past the data and get Nothing, which
                ' is harmless unless a later list still expects rows.
                TmpText = SR.ReadLine() ’ROM_1K読込

            Next
            ListView_リスト1_アセンブラ表示.EndUpdate()

        End If

        'リスト２
        If ROM_DATA_1_CNT > 0 Then
            タブ設定2_リスト2()
            ListView_リスト2_アセンブラ表示.BeginUpdate()

            For CNT As Integer = 1 To ROM_DATA_1_CNT

                OUT_TMP = TmpText.Split("|"c)
                fName = OUT_TMP(0)
                Dim ROM_BYTE As String = OUT_TMP(1)
                Dim ADR_TOP As String = OUT_TMP(2)
                Dim MIX As String = OUT_TMP(3)
                Dim CPU_CODE As String = OUT_TMP(4)
                Dim Row(4) As String
                Row(0) = fName
                Row(1) = ROM_BYTE
                Row(2) = ADR_TOP
                Row(3) = MIX
                Row(4) = CPU_CODE
                Dim lvItems() As String = Row
                ListView_リスト2_アセンブラ表示.Items.Add(New ListViewItem(lvItems))
                'フォント色
                If ROM_BYTE = "40" OrElse ROM_BYTE = "60" Then
                    ListView_リスト2_アセンブラ表示.Items(ListView_リスト2_アセンブラ表示.Items.Count - 1).ForeColor = Color.Blue
                End If
                'プログレスバー
                ProgressBar1.Step = 1
                ProgressBar1.PerformStep()

                TmpText = SR.ReadLine() ’ROM_1K読込

            Next
            ListView_リスト2_アセンブラ表示.EndUpdate()

        End If

        'リスト３
        If ROM_DATA_2_CNT > 0 Then
            ' List 3 uses the same row format and read-ahead as the lists before it.
            ListView_リスト3_アセンブラ表示.BeginUpdate()
            タブ設定2_リスト3()

            For CNT As Integer = 1 To ROM_DATA_2_CNT

                OUT_TMP = TmpText.Split("|"c)
                fName = OUT_TMP(0)
                Dim ROM_BYTE As String = OUT_TMP(1)
                Dim ADR_TOP As String = OUT_TMP(2)
                Dim MIX As String = OUT_TMP(3)
                Dim CPU_CODE As String = OUT_TMP(4)
                Dim Row(4) As String
                Row(0) = fName
                Row(1) = ROM_BYTE
                Row(2) = ADR_TOP
                Row(3) = MIX
                Row(4) = CPU_CODE
                Dim lvItems() As String = Row
                ListView_リスト3_アセンブラ表示.Items.Add(New ListViewItem(lvItems))
                'フォント色
                If ROM_BYTE = "40" OrElse ROM_BYTE = "60" Then
                    ListView_リスト3_アセンブラ表示.Items(ListView_リスト3_アセンブラ表示.Items.Count - 1).ForeColor = Color.Blue
                End If
                'プログレスバー
                ProgressBar1.Step = 1
                ProgressBar1.PerformStep()

                TmpText = SR.ReadLine() ’ROM_1K読込

            Next
            ListView_リスト3_アセンブラ表示.EndUpdate()

        End If

        'リスト4
        If ROM_DATA_3_CNT > 0 Then
            ' List 4 consumes the last counted rows. Any lines after them are never read.
            ListView_リスト4_アセンブラ表示.BeginUpdate()
            タブ設定2_リスト4()

            For CNT As Integer = 1 To ROM_DATA_3_CNT

                OUT_TMP = TmpText.Split("|"c)
                fName = OUT_TMP(0)
                Dim ROM_BYTE As String = OUT_TMP(1)
                Dim ADR_TOP As String = OUT_TMP(2)
                Dim MIX As String = OUT_TMP(3)
                Dim CPU_CODE As String = OUT_TMP(4)
                Dim Row(4) As String
                Row(0) = fName
                Row(1) = ROM_BYTE
                Row(2) = ADR_TOP
                Row(3) = MIX
                Row(4) = CPU_CODE
                Dim lvItems() As String = Row
                ListView_リスト4_アセンブラ表示.Items.Add(New ListViewItem(lvItems))
                'フォント色
                If ROM_BYTE = "40" OrElse ROM_BYTE = "60" Then
                    ListView_リスト4_アセンブラ表示.Items(ListView_リスト4_アセンブラ表示.Items.Count - 1).ForeColor = Color.Blue
                End If
                'プログレスバー
                ProgressBar1.Step = 1
                ProgressBar1.PerformStep()

                TmpText = SR.ReadLine() ’ROM_1K読込

            Next
            ListView_リスト4_アセンブラ表示.EndUpdate()

        End If

        Finally
            SR.Close()
        End Try

        ' The bar is reset and saving enabled only when every list loaded without an exception.
        ProgressBar1.Value = 0

        MenuItem_保存.Enabled = True

    End Sub
    ''' <summary>
    ''' Returns ROM-derived controls to placeholders, because a restored listing has no header to
    ''' fill them from.
    ''' </summary>
    Sub 読込2用クリア()

        CmbBox_タイプ.Items.Clear()
        CkBox_リスト1.Checked = False
        CkBox_リスト2.Checked = False
        CkBox_リスト3.Checked = False
        CkBox_リスト4.Checked = False

        CmbBox_リスト1_ROM範囲.Items.Clear()
        CmbBox_リスト2_ROM範囲.Items.Clear()
        CmbBox_リスト3_ROM範囲.Items.Clear()
        CmbBox_リスト4_ROM範囲.Items.Clear()

        Lbl_MAP.Text = "MAP:---"
        Lbl_PRG.Text = "PRG:----K"
        Lbl_CHR.Text = "CHR:----K"

        LinkLabel_NMI.Text = "NMI:$----"
        LinkLabel_RST.Text = "RST:$----"
        LinkLabel_IB.Text = "I/B:$----"

    End Sub

#End Region

#Region "ファイル読込後処理"
    ''' <summary>
    ''' Checks the iNES data that ファイル読込 left in ROM_DATA_HEAD and derives what the disassembler
    ''' needs from it. Each failed check shows a message, calls エラー用クリア and returns before ROM_DATA
    ''' is rebuilt.
    ''' </summary>
    Sub ファイル読込後処理() 'ファイル読込後の各々の読込
        'ファイルサイズ割り切れない場合エラー
        If (ROM_DATA_HEAD.Length - 16) Mod (8 * 1024) <> 0 Then
            MsgBox("2000Hで割り切れるファイルサイズでないため対応していません。", MsgBoxStyle.Critical, "未対応")
            エラー用クリア()
            Exit Sub
        End If

        'ヘッダーチェック
        If ROM_DATA_HEAD(0) <> Asc("N") OrElse _
           ROM_DATA_HEAD(1) <> Asc("E") OrElse _
           ROM_DATA_HEAD(2) <> Asc("S") OrElse _
           ROM_DATA_HEAD(3) <> &H1A Then

            MsgBox("NESファイルではありません。", MsgBoxStyle.Critical, "エラー")
            エラー用クリア()
            Exit Sub

        End If

        'マッパー20未対応
        If (ROM_DATA_HEAD(6) And &HF0) = &H40 AndAlso (ROM_DATA_HEAD(7) And &HF0) = &H10 Then

            MsgBox("マッパー20には対応していません。", MsgBoxStyle.Critical, "未対応")
            エラー用クリア()
            Exit Sub

        End If

        ' Must run before the size comparison, which uses the PRG and CHR sizes it sets.
        PRGCHR計算()

        ' ヘッダから想定されるファイルサイズ（16byteを含む）
        Dim expectedFileSize As Integer = PRG_SIZE_INT * 1024 + CHR_SIZE_INT * 1024 + 16
        ' 実際のファイルサイズと比較
        If ROM_DATA_HEAD.Length <> expectedFileSize Then

            MsgBox("ヘッダーの「PRG+CHRサイズ」と「ファイルサイズ」が一致しないので読み込むことができません。" & vbCrLf & vbCrLf & _
                "ヘッダーサイズ：PRG" & PRG_SIZE_INT & "K + " & "CHR" & CHR_SIZE_INT & "K = " & PRG_SIZE_INT + CHR_SIZE_INT & "K" & vbCrLf & _
                   "ファイルサイズ：" & (ROM_DATA_HEAD.Length - 16) / 1024 & "K" & " (+16byte)", _
                         MsgBoxStyle.Critical, "エラー")
            エラー用クリア()
            Exit Sub

        End If

        TxtBox_NESファイル.Text = IO.Path.GetFileName(FullFileName)

        ' ROM_DATA holds everything after the 16-byte header, PRG then CHR, so offset 0 is the
        ' first PRG byte and 割り込み can index from it.
        ReDim ROM_DATA(ROM_DATA_HEAD.Length - 16 - 1)
        For i As Integer = 0 To ROM_DATA.Length - 1
            ROM_DATA(i) = ROM_DATA_HEAD(i + 16)
        Next

        ' With AutoCheck off, clicks no longer toggle the boxes, and their state changes only from
        ' code such as CB_リスト_チェック.
        CkBox_リスト1.AutoCheck = False
        CkBox_リスト2.AutoCheck = False
        CkBox_リスト3.AutoCheck = False
        CkBox_リスト4.AutoCheck = False

        'マッパー
        マッパー()

        '割り込みアドレス
        割り込み()

        ' The flag is cleared for every file and set only for mappers 34 and 101. Mappers 2, 3, 7,
        ' 66, 70, 78 and 185 each get their own routine instead.
        map237_ONOFF = False

        If MAPPER_INT = 2 Then map2_crc()
        If MAPPER_INT = 3 Then map3_crc()
        If MAPPER_INT = 7 Then map7_crc()
        If MAPPER_INT = 34 Then map237_ONOFF = True
        If MAPPER_INT = 66 Then map66_crc()
        If MAPPER_INT = 70 Then map70_crc()
        If MAPPER_INT = 78 Then map78_crc()
        If MAPPER_INT = 101 Then map237_ONOFF = True
        If MAPPER_INT = 185 Then map185_crc()

        'ROM検索ROMネクスト
        ROM検索BANK()

        ' Shrinks the header buffer to one element. マッパー and PRGCHR計算 read ROM_DATA_HEAD, so they
        ' must stay above this line.
        ReDim ROM_DATA_HEAD(0)
        ' BANK_TYPE_ON stays False while ROM範囲設定1 rebuilds the type list, and that method sets it
        ' back to True at its end. MAP_OTHER is set only by that method's fallback branch, so it
        ' is cleared first.
        BANK_TYPE_ON = False
        MAP_OTHER = False

        ROM範囲設定1()
        'RomBANKのばらつき
        Dim Tate As Integer = 0
        ' The loop runs PRG/8 times, counting 8K banks; for example, 32K gives Tate = 4. Tate * 2
        ' - 1 is then the number of 4K (1000h) blocks minus one, so both spinners allow 0 to 7.
        For i As Integer = 0 To CInt((PRG_SIZE_INT / 8) - 1)
            Tate += 1
        Next
        NumericUpDown_CALL別1000単位.Maximum = Tate * 2 - 1
        NumericUpDown_コードランド_1000h.Maximum = Tate * 2 - 1

        GroupBox_アセンブラ.Enabled = True
        GroupBox_ROM検索.Enabled = True
        GpBox_設定.Enabled = True
        MenuItem_メモリマップ推測.Enabled = True
        ToolStripMenuItem_JSR.Enabled = True
        ToolStripMenuItem_JMP.Enabled = True
        ToolStripMenuItem1_分岐.Enabled = True
        ToolStripMenuItem_デバッグ.Enabled = True

        オールクリア()

        ' When the debug window is open, its own clear-all item is clicked, so that item's handler
        ' runs as part of loading.
        If デバッグ.Visible = True Then '全クリア
            デバッグ.ToolStripMenuItem_全クリア.PerformClick()
        End If

    End Sub
    ''' <summary>
    ''' Handles a headerless image of exactly 8000h (32K) or 10000h (64K) bytes. A 64K file keeps
    ''' only its upper half, so ROM_DATA is always 32K. The image is treated as mapper 0 with 32K
    ''' PRG and no CHR.
    ''' </summary>
    Sub ファイル読込後処理PRG() 'ファイル読込後の各々の読込
        'ファイルサイズチェック
        If ROM_DATA_HEAD.Length <> &H8000 AndAlso ROM_DATA_HEAD.Length <> &H10000 Then
            MsgBox("ファイルサイズは8000/10000hのみの対応です。", MsgBoxStyle.Critical, "未対応")
            エラー用クリア()
            Exit Sub
        End If

        TxtBox_NESファイル.Text = IO.Path.GetFileName(FullFileName)

        If ROM_DATA_HEAD.Length = &H8000 Then
            ReDim ROM_DATA(ROM_DATA_HEAD.Length - 1)
            ' Clone replaces the array that ReDim just made, so ROM_DATA becomes a separate 32K
            ' copy.
            ROM_DATA = CType(ROM_DATA_HEAD.Clone(), Byte())
        Else
            ReDim ROM_DATA(ROM_DATA_HEAD.Length - &H8000 - 1)
            ' File bytes 8000h to FFFFh become ROM_DATA 0000h to 7FFFh, and the lower 32K are
            ' dropped.
            For i As Integer = 0 To &H7FFF
                ROM_DATA(i) = ROM_DATA_HEAD(&H8000 + i)
            Next
        End If

        ReDim ROM_DATA_HEAD(0)
        CkBox_リスト1.AutoCheck = False
        CkBox_リスト2.AutoCheck = False
        CkBox_リスト3.AutoCheck = False
        CkBox_リスト4.AutoCheck = False

        ' &H20 = 32, in K like PRGCHR計算's result, so 32 × 1024 = 8000h is the end of data. NMI
        ' comes from 7FFAh/7FFBh, reset from 7FFCh/7FFDh and IRQ from 7FFEh/7FFFh.
        PRG_SIZE_INT = &H20
        CHR_SIZE_INT = 0
        ' 割込アドレス書き込み
        NMI_HEX = Hex(ROM_DATA(PRG_SIZE_INT * 1024 - 5)).PadLeft(2, "0"c) & Hex(ROM_DATA(PRG_SIZE_INT * 1024 - 6)).PadLeft(2, "0"c)
        RST_HEX = Hex(ROM_DATA(PRG_SIZE_INT * 1024 - 3)).PadLeft(2, "0"c) & Hex(ROM_DATA(PRG_SIZE_INT * 1024 - 4)).PadLeft(2, "0"c)
        IRQ_HEX = Hex(ROM_DATA(PRG_SIZE_INT * 1024 - 1)).PadLeft(2, "0"c) & Hex(ROM_DATA(PRG_SIZE_INT * 1024 - 2)).PadLeft(2, "0"c)

        Lbl_MAP.Text = "MAP:?"
        Lbl_PRG.Text = "PRG:" & PRG_SIZE_INT & "K"
        Lbl_CHR.Text = "CHR:?K"
        LinkLabel_NMI.Text = "NMI:$" & NMI_HEX
        LinkLabel_RST.Text = "RST:$" & RST_HEX
        LinkLabel_IB.Text = "I/B:$" & IRQ_HEX

        map237_ONOFF = False
        MAPPER_INT = 0

        'ROM検索ROMネクスト
        ROM検索BANK()
        BANK_TYPE_ON = False
        MAP_OTHER = False

        ROM範囲設定1()
        'RomBANKのばらつき
        Dim Tate As Integer = 0
        ' (32 \ 8) - 1 = 3, so Tate = 4 and both spinner maxima are 7, matching the fixed 32K
        ' size.
        For i As Integer = 0 To (32 \ 8) - 1
            Tate += 1
        Next
        NumericUpDown_CALL別1000単位.Maximum = Tate * 2 - 1
        NumericUpDown_コードランド_1000h.Maximum = Tate * 2 - 1

        GroupBox_アセンブラ.Enabled = True
        GroupBox_ROM検索.Enabled = True
        GpBox_設定.Enabled = True
        MenuItem_メモリマップ推測.Enabled = True
        ToolStripMenuItem_JSR.Enabled = True
        ToolStripMenuItem_JMP.Enabled = True
        ToolStripMenuItem1_分岐.Enabled = True
        ' Unlike the header path, the debug menu stays disabled for headerless images.
        ToolStripMenuItem_デバッグ.Enabled = False

        オールクリア()

    End Sub
    ''' <summary>
    ''' Byte 4 counts 16K PRG units and byte 5 counts 8K CHR units, and both results are in K. For
    ''' example, 8 and 16 give PRG 128K and CHR 128K.
    ''' </summary>
    Sub PRGCHR計算()
        PRG_SIZE_INT = ROM_DATA_HEAD(4) * 16
        CHR_SIZE_INT = ROM_DATA_HEAD(5) * 8
    End Sub
    ''' <summary>
    ''' Each flag byte becomes an 8-character binary string, so Substring(0, 4) is its upper nibble.
    ''' Byte 7 gives the high nibble of the mapper number and byte 6 the low one. Example: byte 6 =
    ''' 21h and byte 7 = 40h give "0100" &amp; "0010" = 42h = 66.
    ''' </summary>
    Sub マッパー()

        Dim flag6Bits As String
        Dim flag7Bits As String

        flag6Bits = System.Convert.ToString(ROM_DATA_HEAD(6), 2).PadLeft(8, "0"c)
        flag7Bits = System.Convert.ToString(ROM_DATA_HEAD(7), 2).PadLeft(8, "0"c)
        MAPPER_INT = System.Convert.ToInt32(flag7Bits.Substring(0, 4) & flag6Bits.Substring(0, 4), 2)

        Lbl_MAP.Text = "MAP:" & MAPPER_INT
        ' These labels show the sizes from PRGCHR計算, so that method must have run first.
        Lbl_PRG.Text = "PRG:" & PRG_SIZE_INT & "K"
        Lbl_CHR.Text = "CHR:" & CHR_SIZE_INT & "K"

    End Sub
    ''' <summary>
    ''' Each vector is stored low byte first in the last six PRG bytes, so the byte at the higher
    ''' offset is printed first. For example, 05h and C0h at end−6 and end−5 give NMI "C005". Hex
    ''' adds no leading zero, hence PadLeft(2).
    ''' </summary>
    Sub 割り込み() '割り込み

        ' Mapper 188 reads vectors from a fixed end at 20000h (128K) rather than from the PRG
        ' size.
        If MAPPER_INT = 188 Then
            NMI_HEX = Hex(ROM_DATA(&H20000 - 5)).PadLeft(2, "0"c) & Hex(ROM_DATA(&H20000 - 6)).PadLeft(2, "0"c)
            RST_HEX = Hex(ROM_DATA(&H20000 - 3)).PadLeft(2, "0"c) & Hex(ROM_DATA(&H20000 - 4)).PadLeft(2, "0"c)
            IRQ_HEX = Hex(ROM_DATA(&H20000 - 1)).PadLeft(2, "0"c) & Hex(ROM_DATA(&H20000 - 2)).PadLeft(2, "0"c)
        Else
            NMI_HEX = Hex(ROM_DATA(PRG_SIZE_INT * 1024 - 5)).PadLeft(2, "0"c) & Hex(ROM_DATA(PRG_SIZE_INT * 1024 - 6)).PadLeft(2, "0"c)
            RST_HEX = Hex(ROM_DATA(PRG_SIZE_INT * 1024 - 3)).PadLeft(2, "0"c) & Hex(ROM_DATA(PRG_SIZE_INT * 1024 - 4)).PadLeft(2, "0"c)
            IRQ_HEX = Hex(ROM_DATA(PRG_SIZE_INT * 1024 - 1)).PadLeft(2, "0"c) & Hex(ROM_DATA(PRG_SIZE_INT * 1024 - 2)).PadLeft(2, "0"c)
        End If

        LinkLabel_NMI.Text = "NMI:$" & NMI_HEX
        LinkLabel_RST.Text = "RST:$" & RST_HEX
        LinkLabel_IB.Text = "I/B:$" & IRQ_HEX

    End Sub

#End Region

#Region "ROM範囲設定1"

    ''' <summary>
    ''' Chooses a bank layout for MAPPER_INT and PRG_SIZE_INT by calling one TYPE_ routine. It then
    ''' relabels the selector as start address or bank type and lists the layouts offered. Branches
    ''' are tested in order, and any unlisted mapper falls to the final Else.
    ''' </summary>
    Sub ROM範囲設定1()

        If MAPPER_INT = 0 OrElse
           MAPPER_INT = 87 OrElse
           MAPPER_INT = 185 Then 'マッパー0
            TYPE_32()
            Label_バンクor開始.Text = "START ADR"
            CmbBox_タイプ.Items.Clear()
            ' A 16K image lists C000- first, so index 0 makes it the default. Larger images offer
            ' only 8000-.
            If PRG_SIZE_INT = 16 Then
                CmbBox_タイプ.Items.Add("C000-")
                CmbBox_タイプ.Items.Add("8000-")
            Else
                CmbBox_タイプ.Items.Add("8000-")
            End If

        ElseIf MAPPER_INT = 1 Then
            TYPE_16_16(True, True)
            Label_バンクor開始.Text = "BANK TYPE"
            With CmbBox_タイプ
                .Items.Clear()
                .Items.Add("16-16")
                .Items.Add("32")

            End With

        ElseIf MAPPER_INT = 2 OrElse
               MAPPER_INT = 10 OrElse
               MAPPER_INT = 16 OrElse
               MAPPER_INT = 67 OrElse
               MAPPER_INT = 68 OrElse
               MAPPER_INT = 70 OrElse
               MAPPER_INT = 72 OrElse
               MAPPER_INT = 73 OrElse
               MAPPER_INT = 78 OrElse
               MAPPER_INT = 89 OrElse
               MAPPER_INT = 93 OrElse
               MAPPER_INT = 94 OrElse
               MAPPER_INT = 188 Then
            TYPE_16_16(True, False)
            Label_バンクor開始.Text = "BANK TYPE"
            With CmbBox_タイプ
                .Items.Clear()
                .Items.Add("16-16")
            End With

        ElseIf MAPPER_INT = 92 OrElse
               MAPPER_INT = 97 OrElse
               MAPPER_INT = 180 Then
            TYPE_16_16(False, True)
            Label_バンクor開始.Text = "BANK TYPE"
            With CmbBox_タイプ
                .Items.Clear()
                .Items.Add("16-16")
            End With

        ElseIf MAPPER_INT = 3 OrElse
               MAPPER_INT = 7 OrElse
               MAPPER_INT = 66 Then
            ' Mapper 3 with exactly 64K PRG uses TYPE_32_0000. Mapper 3 at other sizes and mappers
            ' 7 and 66 use TYPE_32.
            If MAPPER_INT = 3 Then
                If PRG_SIZE_INT = 64 Then
                    TYPE_32_0000()
                Else
                    TYPE_32()
                End If
            Else
                TYPE_32()
            End If
            Label_バンクor開始.Text = "BANK TYPE"
            With CmbBox_タイプ
                .Items.Clear()
                .Items.Add("32")
            End With

        ElseIf MAPPER_INT = 4 OrElse
               MAPPER_INT = 18 OrElse
               MAPPER_INT = 19 OrElse
               MAPPER_INT = 32 OrElse
               MAPPER_INT = 65 OrElse
               MAPPER_INT = 69 OrElse
               MAPPER_INT = 75 OrElse
               MAPPER_INT = 80 OrElse
               MAPPER_INT = 82 OrElse
               MAPPER_INT = 85 OrElse
               MAPPER_INT = 118 Then
            TYPE_8_8_8_8(True, True, True, False)
            Label_バンクor開始.Text = "BANK TYPE"
            With CmbBox_タイプ
                .Items.Clear()
                .Items.Add("8-8-8-8")
            End With

        ElseIf MAPPER_INT = 5 Then
            TYPE_8_8_8_8(True, True, True, True)
            Label_バンクor開始.Text = "BANK TYPE"
            With CmbBox_タイプ
                .Items.Clear()
                .Items.Add("8-8-8-8")
                .Items.Add("16-8-8")
                .Items.Add("16-16")
                .Items.Add("32")

            End With

        ElseIf MAPPER_INT = 9 Then
            TYPE_8_8_8_8(True, False, False, False)
            Label_バンクor開始.Text = "BANK TYPE"
            With CmbBox_タイプ
                .Items.Clear()
                .Items.Add("8-8-8-8")
            End With

        ElseIf MAPPER_INT = 21 OrElse
               MAPPER_INT = 22 OrElse
               MAPPER_INT = 23 OrElse
               MAPPER_INT = 25 OrElse
               MAPPER_INT = 33 OrElse
               MAPPER_INT = 76 OrElse
               MAPPER_INT = 88 OrElse
               MAPPER_INT = 95 Then
            TYPE_8_8_8_8(True, True, True, False)
            Label_バンクor開始.Text = "BANK TYPE"
            With CmbBox_タイプ
                .Items.Clear()
                .Items.Add("8-8-8-8")
            End With

        ElseIf MAPPER_INT = 24 OrElse
               MAPPER_INT = 26 Then
            TYPE_16_8_8(True, True, False)
            Label_バンクor開始.Text = "BANK TYPE"
            With CmbBox_タイプ
                .Items.Clear()
                .Items.Add("16-8-8")
            End With

        ElseIf MAPPER_INT = 34 OrElse
               MAPPER_INT = 77 OrElse
               MAPPER_INT = 86 OrElse
               MAPPER_INT = 96 OrElse
               MAPPER_INT = 101 OrElse
               MAPPER_INT = 184 Then
            TYPE_32()
            Label_バンクor開始.Text = "BANK TYPE"
            With CmbBox_タイプ
                .Items.Clear()
                .Items.Add("32")
            End With
            'ROM範囲 ほか
        Else
            ' For unlisted mappers, 16K PRG gets the start-address choices. Anything larger gets
            ' all six bank layouts, with 8-8-8-8 as the default.
            MAP_OTHER = True
            If PRG_SIZE_INT = 16 Then
                TYPE_32()
                Label_バンクor開始.Text = "START ADR"
                With CmbBox_タイプ
                    .Items.Clear()
                    .Items.Add("C000-")
                    .Items.Add("8000-")
                End With
            Else
                TYPE_8_8_8_8(True, True, True, True)
                Label_バンクor開始.Text = "BANK TYPE"
                With CmbBox_タイプ
                    .Items.Clear()
                    .Items.Add("8-8-8-8")
                    .Items.Add("8-8-16")
                    .Items.Add("8-16-8")
                    .Items.Add("16-8-8")
                    .Items.Add("16-16")
                    .Items.Add("32")
                End With
            End If

        End If

        ' Every branch adds at least one item, so index 0 always exists. BANK_TYPE_ON becomes True
        ' only after that selection.
        CmbBox_タイプ.SelectedIndex = 0
        BANK_TYPE_ON = True

    End Sub

#End Region

#Region "サブ"

    ''' <summary>
    ''' The arguments are positional: L1 to L4 set list checkboxes 1 to 4 in order.
    ''' </summary>
    Sub CB_リスト_チェック(ByVal L1 As Boolean,
                           ByVal L2 As Boolean,
                           ByVal L3 As Boolean,
                           ByVal L4 As Boolean)
        CkBox_リスト1.Checked = L1
        CkBox_リスト2.Checked = L2
        CkBox_リスト3.Checked = L3
        CkBox_リスト4.Checked = L4
    End Sub
    ''' <summary>
    ''' L1 to L4 enable or disable list checkboxes 1 to 4 in the same order.
    ''' </summary>
    Sub CB_リスト_イネーブル(ByVal L1 As Boolean,
                             ByVal L2 As Boolean,
                             ByVal L3 As Boolean,
                             ByVal L4 As Boolean)
        CkBox_リスト1.Enabled = L1
        CkBox_リスト2.Enabled = L2
        CkBox_リスト3.Enabled = L3
        CkBox_リスト4.Enabled = L4
    End Sub
    ''' <summary>
    ''' L1 to L4 enable or disable the address labels of lists 1 to 4.
    ''' </summary>
    Sub ラベル_イネーブル(ByVal L1 As Boolean,
                          ByVal L2 As Boolean,
                          ByVal L3 As Boolean,
                          ByVal L4 As Boolean)

        Lbl_リスト1_アドレス.Enabled = L1
        Lbl_リスト2_アドレス.Enabled = L2
        Lbl_リスト3_アドレス.Enabled = L3
        Lbl_リスト4_アドレス.Enabled = L4

    End Sub

#End Region

End Class
