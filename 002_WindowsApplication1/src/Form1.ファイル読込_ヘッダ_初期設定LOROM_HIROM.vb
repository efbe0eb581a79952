' Loads a ROM image dropped onto the form, strips an optional 512-byte leading header and reads
' the internal header to pick a mapping mode. Control runs from the drag-drop handler through
' 拡張子判定 and ファイル読込 into ファイル読込後処理. That routine calls ヘッダ to set ROM_MODE and ヘッダ有無, builds the
' address-space buffer ArDataPCE from 一時保存, and then fills the bank combos and tab captions for
' that mode. The radio-button handlers later rebuild the same combos and tabs when the user
' overrides the mode.
Imports System.IO
Imports System.Text

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    Private Sub TextBox_ファイル名_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop
        'D&Dされたファイルパス取得(リスト1番目を取得)
        Try
            ' FileDrop data is a string array, and only its first path is used. Any exception
            ' raised further down the load chain, such as an unreadable file or an out-of-range
            ' header index, ends up in this Catch.
            FullFileName = e.Data.GetData(DataFormats.FileDrop)(0)
            拡張子判定()
        Catch ex As Exception
            MsgBox("エラーが発生したため現在の作業を中止します。[ERR11]", MsgBoxStyle.Critical, "エラー")
            エラー用クリア()
        End Try
    End Sub

    Private Sub TextBox_ファイル名_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter
        ' コントロール内でドラッグされているとき実行される
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            ' ドラッグされているデータがファイルだった場合、ドロップ効果をCopy(ドロップ先へのコピー)にする
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    Public Sub 拡張子判定()
        ' The match is exact, so only all-upper or all-lower extensions pass. A mixed-case name
        ' like ".Sfc" is ignored with no message.
        If System.IO.Path.GetExtension(FullFileName) = ".SMC" _
        Or System.IO.Path.GetExtension(FullFileName) = ".smc" _
        Or System.IO.Path.GetExtension(FullFileName) = ".SFC" _
        Or System.IO.Path.GetExtension(FullFileName) = ".sfc" _
            Then
            ファイル読込()
            ファイル読込後処理()
        End If

    End Sub

    Public Sub ファイル読込()
        ' Reads the whole file into ArDataPCE_H, sized to the file length. The Finally closes the
        ' stream even if creating the reader or reading fails.
        Dim clsFilestream As FileStream
        Dim clsBinaryReader As BinaryReader
        Dim i As Integer
        'FileStream
        clsFilestream = New FileStream(FullFileName, FileMode.Open, FileAccess.Read)
        Try
            'BinaryReaderを作成
            clsBinaryReader = New BinaryReader(clsFilestream)

            '読み込むファイルをバイト配列にする
            ReDim ArDataPCE_H(clsFilestream.Length - 1)

            clsBinaryReader.Read(ArDataPCE_H, 0, ArDataPCE_H.Length)
            clsBinaryReader.Close()
        Finally
            clsFilestream.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Resets the mode, size and vector labels to placeholders in the same layout that ヘッダ and
    ''' 下部割込表示 write.
    ''' </summary>
    Public Sub 読込2用クリア()
        Lbl_MODE.Text = "MODE:--[---- -----]"
        Lbl_ROM.Text = "ROM:--M SRAM:---KB"
        LinkLabel_COP_N.Text = "C 00:----"
        LinkLabel_BRK_N.Text = "B 00:----"
        LinkLabel_ABT_N.Text = "A 00:----"
        LinkLabel_NMI_N.Text = "N 00:----"
        LinkLabel_IRQ_N.Text = "I 00:----"
        LinkLabel_COP_V.Text = "C 00:----"
        LinkLabel_ABT_V.Text = "A 00:----"
        LinkLabel_NMI_V.Text = "N 00:----"
        LinkLabel_RST_V.Text = "R 00:----"
        LinkLabel_IRQ_V.Text = "I 00:----"
    End Sub

    ''' <summary>
    ''' Must run after ファイル読込 has filled ArDataPCE_H. It validates the size, copies the data into
    ''' 一時保存 without the copier header, detects the mode, builds the memory image and enables the
    ''' editing controls.
    ''' </summary>
    Public Sub ファイル読込後処理()

        Dim i As Integer

        'サイズ判定
        If ArDataPCE_H.Length Mod 32768 = 0 Then
            'OK
        ElseIf ArDataPCE_H.Length Mod 32768 = 512 Then
            'OK
        Else
            MsgBox("8000Hで割り切れるファイルサイズでないため対応していません。", MsgBoxStyle.Critical, "未対応")
            エラー用クリア()
            Exit Sub
        End If

        ' Drops the first 512 bytes so that header offsets such as 0x7FC0 index the ROM itself. A
        ' 0x100200-byte file yields 0x100000 bytes in 一時保存.
        If ArDataPCE_H.Length Mod 32768 = 512 Then
            'ヘッダー有りの場合
            ReDim 一時保存(ArDataPCE_H.Length - 512 - 1)
            For i = 0 To 一時保存.Length - 1
                一時保存(i) = ArDataPCE_H(i + 512)
            Next
        Else
            ReDim 一時保存(ArDataPCE_H.Length - 1)
            For i = 0 To ArDataPCE_H.Length - 1
                一時保存(i) = ArDataPCE_H(i)
            Next
        End If

        ' The limit is 0x800000 bytes (8 MB, 64 Mbit), applied after the header is removed, and
        ' exactly 8 MB is still accepted.
        If 一時保存.Length > 8388608 Then
            MsgBox("64Mbit以上は対応していません。", MsgBoxStyle.Critical, "未対応")
            エラー用クリア()
            Exit Sub
        End If

        TxtBox_NESファイル.Text = Path.GetFileName(FullFileName)

        ヘッダ有無 = False
        ROM_MODE = 0

        ヘッダ()

        ' Each branch builds the address image, configures the combos and captions, and ticks a
        ' radio button where one exists. Ticking a button that was unchecked also fires its
        ' CheckedChanged handler, which rebuilds the bank combos and calls オールクリア. Unmatched modes
        ' are rejected only when no header was recognised; otherwise processing continues with no
        ' memory map built.
        If ROM_MODE = &H20 Then
            '            SLOW LoROM
            全空間()
            初期設定LOROM(&H0)
            タブ表示連続(&H0, False)
            RB_LOROM_SLOW.Checked = True
        ElseIf ROM_MODE = &H30 Then
            'FAST LoROM
            全空間()
            初期設定LOROM(&H80)
            タブ表示連続(&H80, True)
            RB_LOROM_FAST.Checked = True
        ElseIf ROM_MODE = &H21 Then
            '            SLOW HiROM
            全空間()
            初期設定HIROM(&H0)
            タブ表示連続(&H0, False)
            RB_HIROM_SLOW.Checked = True
        ElseIf ROM_MODE = &H31 Then
            '             FAST HiROM
            全空間()
            初期設定HIROM(&H80)
            タブ表示連続(&H80, True)
            RB_HIROM_FAST.Checked = True
        ElseIf ROM_MODE = &H23 Then
            '            SLOW SA-1
            全空間()
            初期設定SA1(&H0)
            タブSA1表示(&H0)
            RB_SA1_SLOW.Checked = True
        ElseIf ROM_MODE = &H32 Then
            '           FAST SDD1
            初期設定SDD1()
            タブSDD1表示()
        ElseIf ROM_MODE = &H3A Then
            '           FAST HiROM
            初期設定SPC7110()
            タブ表示連続(&H80, True)
        ElseIf ROM_MODE = &H35 Then
            'FAST HiROM [HiROM 64Mbit]
            全空間特殊()
            初期設定特殊()
            タブ特殊表示()
        ElseIf ヘッダ有無 = False Then
            MsgBox("対応していません。", MsgBoxStyle.Critical, "未対応")
            エラー用クリア()
            Exit Sub
        End If

        ' Shrinks the raw buffers to one element only after every initialisation call above has
        ' run. Anything that still needs 一時保存 must run before this point.
        ReDim ArDataPCE_H(0)
        ReDim 一時保存(0)

        SMC備考()
        SMC備考4バイト()

        GroupBox_アセンブラ.Enabled = True
        GroupBox_ROM検索.Enabled = True
        GpBox_設定.Enabled = True
        ToolStripMenuItem_JSR.Enabled = True
        ToolStripMenuItem_JMP.Enabled = True
        ToolStripMenuItem1_分岐.Enabled = True

        オールクリア()
    End Sub

    ''' <summary>
    ''' Looks for a valid header in up to three places: 0x7FC0, then 0xFFC0, then 0x40FFC0 for
    ''' images over 0x410000 bytes. A location counts as valid when the complement and checksum
    ''' words add to 0xFFFF, tested byte by byte. Example: complement 0x1234 stored as 34 12 and
    ''' checksum 0xEDCB stored as CB ED give 0x34+0xCB=0xFF and 0x12+0xED=0xFF.
    ''' </summary>
    Public Sub ヘッダ()
        Dim haad_ver1, haad_ver2 As Integer
        Dim haad_ver1_AX, haad_ver1_BX, haad_ver2_AX, haad_ver2_BX As Integer

        haad_ver1_AX = CInt(一時保存(&H7FDC))
        haad_ver1_BX = CInt(一時保存(&H7FDE))
        haad_ver1 = haad_ver1_AX + haad_ver1_BX

        haad_ver2_AX = CInt(一時保存(&H7FDD))
        haad_ver2_BX = CInt(一時保存(&H7FDF))
        haad_ver2 = haad_ver2_AX + haad_ver2_BX

        If haad_ver1 = &HFF And haad_ver2 = &HFF Then

            ROM_MODE = CInt(一時保存(&H7FD5))

            ' At the 0x7FC0 location only modes 20, 30, 23 and 32 are accepted as a normal header.
            ' Otherwise the byte at 0x7FD8 is tried as a mode (20 or 30), and the size shown is
            ' derived from the file length instead.
            If ROM_MODE = &H20 Or ROM_MODE = &H30 Or ROM_MODE = &H23 Or ROM_MODE = &H32 Then

                SNES_ROMサイズ(&H7FD7)
                SNES_SRAMサイズ(&H7FD8)
                タイトル(&H7FC0)

                Lbl_MODE.Text = "MODE:" & モード(ROM_MODE)
                Lbl_ROM.Text = "ROM:" & ROM_SIZE & "M SRAM:" & SRAM_SIZE & "KB"
                下部割込表示(&H7FE4)

            ElseIf 一時保存(&H7FD8) = &H20 Or 一時保存(&H7FD8) = &H30 Then
                ROM_MODE = 一時保存(&H7FD8)
                Lbl_MODE.Text = "MODE:" & モード(ROM_MODE)
                ' Dividing by 0x20000 (128 KB) gives the size in Mbit, so a 0x100000-byte image
                ' shows "8M".
                Lbl_ROM.Text = "ROM:" & (一時保存.Length / &H20000) & "M (BS ROM)"
                下部割込表示(&H7FE4)
            End If

        Else

            haad_ver1_AX = CInt(一時保存(&HFFDC))
            haad_ver1_BX = CInt(一時保存(&HFFDE))
            haad_ver2_AX = CInt(一時保存(&HFFDD))
            haad_ver2_BX = CInt(一時保存(&HFFDF))
            haad_ver1 = haad_ver1_AX + haad_ver1_BX
            haad_ver2 = haad_ver2_AX + haad_ver2_BX

            If haad_ver1 = &HFF And haad_ver2 = &HFF Then

                ROM_MODE = CInt(一時保存(&HFFD5))

                ' The 0xFFC0 location accepts modes 21, 31, 33 and 3A, with the same fallback to
                ' the byte at 0xFFD8 (21 or 31).
                If ROM_MODE = &H21 Or ROM_MODE = &H31 Or ROM_MODE = &H33 Or ROM_MODE = &H3A Then
                    SNES_ROMサイズ(&HFFD7)
                    SNES_SRAMサイズ(&HFFD8)
                    タイトル(&HFFC0)

                    Lbl_MODE.Text = "MODE:" & モード(ROM_MODE)
                    Lbl_ROM.Text = "ROM:" & ROM_SIZE & "M SRAM:" & SRAM_SIZE & "KB"

                    下部割込表示(&HFFE4)
                ElseIf 一時保存(&HFFD8) = &H21 Or 一時保存(&HFFD8) = &H31 Then
                    ROM_MODE = 一時保存(&HFFD8)
                    Lbl_MODE.Text = "MODE:" & モード(ROM_MODE)
                    Lbl_ROM.Text = "ROM:" & (一時保存.Length / &H20000) & "M (BS ROM)"

                    下部割込表示(&HFFE4)
                End If
            Else
                ' The third location takes whatever mode byte it finds without filtering it. This
                ' is the only path that can yield mode 35 for the later branch in ファイル読込後処理.
                If 一時保存.Length > &H410000 Then
                    Dim haad_ver1_AX_Ex, haad_ver1_BX_Ex, haad_ver2_AX_Ex, haad_ver2_BX_Ex As Integer
                    haad_ver1_AX_Ex = CInt(一時保存(&H40FFDC))
                    haad_ver1_BX_Ex = CInt(一時保存(&H40FFDE))
                    haad_ver2_AX_Ex = CInt(一時保存(&H40FFDD))
                    haad_ver2_BX_Ex = CInt(一時保存(&H40FFDF))
                    haad_ver1 = haad_ver1_AX_Ex + haad_ver1_BX_Ex
                    haad_ver2 = haad_ver2_AX_Ex + haad_ver2_BX_Ex

                    If haad_ver1 = &HFF And haad_ver2 = &HFF Then

                        ROM_MODE = CInt(一時保存(&H40FFD5))
                        SNES_ROMサイズ(&H40FFD7)
                        SNES_SRAMサイズ(&H40FFD8)
                        タイトル(&H40FFC0)

                        Lbl_MODE.Text = "MODE:" & モード(ROM_MODE)
                        Lbl_ROM.Text = "ROM:" & ROM_SIZE & "M SRAM:" & SRAM_SIZE & "KB"

                        下部割込表示(&H40FFE4)

                    End If

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' DATA is the start of the vector table, 0x7FE4, 0xFFE4 or 0x40FFE4. Offsets 0 to 11 are the
    ''' native vectors, skipping the unused word at +8, and offsets 16 to 27 are the emulation
    ''' vectors. Each call passes the higher byte's index first. Setting ヘッダ有無 here is what marks a
    ''' header as recognised.
    ''' </summary>
    Public Sub 下部割込表示(ByVal DATA As Integer)
        LinkLabel_COP_N.Text = "C 00:" & ワード一時(DATA + 1, DATA)
        LinkLabel_BRK_N.Text = "B 00:" & ワード一時(DATA + 3, DATA + 2)
        LinkLabel_ABT_N.Text = "A 00:" & ワード一時(DATA + 5, DATA + 4)
        LinkLabel_NMI_N.Text = "N 00:" & ワード一時(DATA + 7, DATA + 6)
        LinkLabel_IRQ_N.Text = "I 00:" & ワード一時(DATA + 11, DATA + 10)
        LinkLabel_COP_V.Text = "C 00:" & ワード一時(DATA + 17, DATA + 16)
        LinkLabel_ABT_V.Text = "A 00:" & ワード一時(DATA + 21, DATA + 20)
        LinkLabel_NMI_V.Text = "N 00:" & ワード一時(DATA + 23, DATA + 22)
        LinkLabel_RST_V.Text = "R 00:" & ワード一時(DATA + 25, DATA + 24)
        LinkLabel_IRQ_V.Text = "I 00:" & ワード一時(DATA + 27, DATA + 26)
        ヘッダ有無 = True

    End Sub

    ''' <summary>
    ''' Maps a mode byte to its display text. An unknown value is printed in decimal, so &amp;H25
    ''' gives "37[???? ?????]".
    ''' </summary>
    Public Function モード(ByVal R_MODE As Integer)

        If R_MODE = &H20 Then
            Return "20[SLOW LoROM]"
        ElseIf R_MODE = &H30 Then
            Return "30[FAST LoROM]"
        ElseIf R_MODE = &H21 Then
            Return "21[SLOW HiROM]"
        ElseIf R_MODE = &H31 Then
            Return "31[FAST HiROM]"
        ElseIf R_MODE = &H23 Then
            Return "23[S/F LoROM]"
        ElseIf R_MODE = &H33 Then
            Return "33[FAST HiROM]"
        ElseIf R_MODE = &H32 Then
            Return "32[FAST HiROM]"
        ElseIf R_MODE = &H35 Then
            Return "35[S/F HiROM]"
        ElseIf R_MODE = &H3A Then
            Return "3A[FAST HiROM]"
        Else
            Return CStr(R_MODE) & "[???? ?????]"
        End If

    End Function

    ''' <summary>
    ''' Copies 21 bytes (indices 0 to 20) starting at DATA and decodes them with code page 932
    ''' (Shift-JIS), so half-width katakana bytes become single characters.
    ''' </summary>
    Public Sub タイトル(ByVal DATA As Integer)

        Dim byte_temp(20) As Byte
        Dim STX_Temp As String

        For i = DATA To DATA + 20
            byte_temp(i - DATA) = 一時保存(i)
        Next

        STX_Temp = Encoding.GetEncoding(932).GetString(byte_temp)
        衛星判定(STX_Temp)
    End Sub

    Public Sub 衛星判定(ByVal DATA As String)

        衛星 = False

        ' Seven fixed titles, each padded with spaces to 21 characters. The match must be exact,
        ' trailing spaces included, for 衛星 to become True.
        Dim sateitimer(6) As String

        sateitimer(0) = "RPG-TCOOL 2          "
        sateitimer(1) = "SOUND NOVEL-TCOOL    "
        sateitimer(2) = "DERBY STALLION 96    "
        sateitimer(3) = "ｵﾝｶﾞｸﾂｸｰﾙ            "

        sateitimer(4) = "Same Game Tsume Game "
        sateitimer(5) = "Bass Fishing No.1    "
        sateitimer(6) = "ｼﾞｮｳｼｮｳﾏｰｼﾞｬﾝ ﾃﾝﾊﾟｲ  "

        For i = 0 To 6
            If sateitimer(i) = DATA Then
                衛星 = True
            End If
        Next

    End Sub

    ''' <summary>
    ''' Converts the size byte into a two-digit Mbit string, 2^(n-7) Mbit. For example, 0x0A gives
    ''' "08"; any value outside 7 to 0x0D gives "--".
    ''' </summary>
    Public Sub SNES_ROMサイズ(ByVal data1 As Integer)

        Select Case 一時保存(data1)
            Case &H7
                ROM_SIZE = "01"
            Case &H8
                ROM_SIZE = "02"
            Case &H9
                ROM_SIZE = "04"
            Case &HA
                ROM_SIZE = "08"
            Case &HB
                ROM_SIZE = "16"
            Case &HC
                ROM_SIZE = "32"
            Case &HD
                ROM_SIZE = "64"
            Case Else
                ROM_SIZE = "--"
        End Select
    End Sub


    ''' <summary>
    ''' Converts the SRAM byte into a three-digit KB string, 2^n KB. For example, 3 gives "008"; any
    ''' value outside 0 to 7 gives "---".
    ''' </summary>
    Public Sub SNES_SRAMサイズ(ByVal data1 As Integer)

        Select Case 一時保存(data1)
            Case &H0
                SRAM_SIZE = "001"
            Case &H1
                SRAM_SIZE = "002"
            Case &H2
                SRAM_SIZE = "004"
            Case &H3
                SRAM_SIZE = "008"
            Case &H4
                SRAM_SIZE = "016"
            Case &H5
                SRAM_SIZE = "032"
            Case &H6
                SRAM_SIZE = "064"
            Case &H7
                SRAM_SIZE = "128"
            Case Else
                SRAM_SIZE = "---"
        End Select
    End Sub

    ''' <summary>
    ''' Fills a 4 MB buffer by mirroring the ROM according to its exact length. A length not listed
    ''' here leaves the freshly allocated buffer all zero.
    ''' </summary>
    Public Sub 全空間()

        ReDim ArDataPCE(&H400000 - 1)

        If 一時保存.Length = &H40000 Then '2Mbit
            全空間タイプ1(&H40000)
        ElseIf 一時保存.Length = &H80000 Then '4Mbit
            全空間タイプ1(&H80000)
        ElseIf 一時保存.Length = &HC0000 Then '6Mbit
            全空間タイプ2(&HC0000, &H100000, &H100000)
        ElseIf 一時保存.Length = &H100000 Then '8Mbit
            全空間タイプ1(&H100000)
        ElseIf 一時保存.Length = &H140000 Then '10Mbit
            全空間タイプ2(&H140000, &H180000, &H200000)
        ElseIf 一時保存.Length = &H180000 Then '12Mbit
            全空間タイプ2(&H180000, &H200000, &H200000)
        ElseIf 一時保存.Length = &H200000 Then '16Mbit
            全空間タイプ1(&H200000)
        ElseIf 一時保存.Length = &H280000 Then '20Mbit
            全空間タイプ2(&H280000, &H300000, &H400000)
        ElseIf 一時保存.Length = &H300000 Then '24Mbit
            全空間タイプ2(&H300000, &H400000, &H400000)
        ElseIf 一時保存.Length = &H400000 Then '32Mbit
            全空間タイプ1(&H400000)
        End If


    End Sub

    ''' <summary>
    ''' Repeats the whole ROM back to back until 4 MB is filled. A 0x80000-byte ROM runs nen from 0
    ''' to 7, giving 8 copies.
    ''' </summary>
    Public Sub 全空間タイプ1(ByVal ROM_SIZE As Integer)

        Dim hen As Integer
        Dim nen As Integer
        Dim x As Integer

        x = 0
        For nen = 0 To CInt(4 * &H100000 / ROM_SIZE - 1)
            For hen = 0 To ROM_SIZE - 1
                ArDataPCE(x + hen) = 一時保存(hen)
            Next
            x = x + ROM_SIZE
        Next
    End Sub

    ''' <summary>
    ''' Handles sizes that are not a power of two. Each block of 引数2 bytes holds the whole ROM,
    ''' followed by repeats of its last (引数 - ロムサイズ) bytes until the block is full.
    ''' </summary>
    Public Sub 全空間タイプ2(ByVal ロムサイズ As Integer, ByVal 引数 As Integer, ByVal 引数2 As Integer)

        Dim hen As Integer
        Dim nen As Integer
        Dim ban As Integer

        Dim x As Integer

        x = 0

        ' Trace for 0xC0000, 0x100000, 0x100000: there are 4 blocks. Each copies 0xC0000 bytes and
        ' then one 0x40000-byte repeat taken from ROM offset 0x80000.
        For nen = 0 To CInt(4 * &H100000 / 引数2 - 1)

            For hen = 0 To ロムサイズ - 1
                ArDataPCE(x + hen) = 一時保存(hen)
            Next
            x = x + ロムサイズ

            ' For 0x140000, 0x180000, 0x200000 this loop runs 3 times, each copying the last
            ' 0x40000 bytes (from ROM offset 0x100000). That fills 0x140000 to 0x1FFFFF.
            For ban = 0 To CInt((引数2 - ロムサイズ) / (引数 - ロムサイズ) - 1)
                For hen = 0 To 引数 - ロムサイズ - 1
                    ArDataPCE(x + hen) = 一時保存((ロムサイズ - (引数 - ロムサイズ)) + hen)
                Next
                x = x + (引数 - ロムサイズ)
            Next

            ' Realigns x to the next block start regardless of how many bytes the inner loops
            ' wrote.
            x = 引数2 * (nen + 1)
        Next

    End Sub

    ''' <summary>
    ''' Builds an 8 MB image for ROMs over 4 MB. The first 4 MB of the file goes to the upper half,
    ''' and the remainder is repeated across the lower half. For example, a 0x600000-byte ROM gives
    ''' z=0x200000 and y=2, so two copies of the last 2 MB fill 0 to 0x3FFFFF.
    ''' </summary>
    Public Sub 全空間特殊()

        ReDim ArDataPCE(&H800000 - 1)

        Dim hen As Integer
        Dim nen As Integer
        Dim x As Integer
        Dim y As Integer

        Dim z As Integer
        z = 一時保存.Length - &H400000
        y = CInt(&H400000 / (一時保存.Length - &H400000))
        For i = 0 To &H400000 - 1
            ArDataPCE(i + &H400000) = 一時保存(i)
        Next

        x = 0

        For nen = 0 To y - 1
            For hen = 0 To z - 1
                ArDataPCE(x + hen) = 一時保存(hen + &H400000)
            Next
            x = x + z
        Next

    End Sub

    ''' <summary>
    ''' Labels eight tabs with consecutive 16-bank ranges from the given start bank; only the first
    ''' label is zero-padded. With bank &amp;H80 they read 80-8F through F0-FF. B00 decides whether
    ''' the ninth tab and the bank-00 disassembly buttons are available.
    ''' </summary>
    Public Sub タブ表示連続(ByVal バンク As Integer, ByVal B00 As Boolean)
        TabPage_リスト1.Text = Hex(バンク).PadLeft(2, "0") & "-" & Hex(バンク + 15).PadLeft(2, "0")
        TabPage_リスト2.Text = Hex(バンク + 16) & "-" & Hex(バンク + 31)
        TabPage_リスト3.Text = Hex(バンク + 32) & "-" & Hex(バンク + 47)
        TabPage_リスト4.Text = Hex(バンク + 48) & "-" & Hex(バンク + 63)
        TabPage_リスト5.Text = Hex(バンク + 64) & "-" & Hex(バンク + 79)
        TabPage_リスト6.Text = Hex(バンク + 80) & "-" & Hex(バンク + 95)
        TabPage_リスト7.Text = Hex(バンク + 96) & "-" & Hex(バンク + 111)
        TabPage_リスト8.Text = Hex(バンク + 112) & "-" & Hex(バンク + 127)

        If B00 = False Then
            TabPage_リスト9.Text = "未使用"
            Button_B00_逆アセ_LOROM.Enabled = False
            Button_B00_逆アセ_HIROM.Enabled = False
            Button_B00_逆アセ_SPC.Enabled = False
        Else
            TabPage_リスト9.Text = "00-00"
            Button_B00_逆アセ_LOROM.Enabled = True
            Button_B00_逆アセ_HIROM.Enabled = True
            Button_B00_逆アセ_SPC.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The start bank selects between two label sets. Bank 0 uses 00-3F and 80-BF across eight
    ''' tabs; any other value uses C0-FF across four tabs and enables the 00 tab.
    ''' </summary>
    Public Sub タブSA1表示(ByVal bank As Integer)

        If bank = &H0 Then
            TabPage_リスト1.Text = "00-0F"
            TabPage_リスト2.Text = "10-1F"
            TabPage_リスト3.Text = "20-2F"
            TabPage_リスト4.Text = "30-3F"
            TabPage_リスト5.Text = "80-8F"
            TabPage_リスト6.Text = "90-9F"
            TabPage_リスト7.Text = "A0-AF"
            TabPage_リスト8.Text = "B0-BF"
            TabPage_リスト9.Text = "未使用"
        Else
            TabPage_リスト1.Text = "C0-CF"
            TabPage_リスト2.Text = "D0-DF"
            TabPage_リスト3.Text = "E0-EF"
            TabPage_リスト4.Text = "F0-FF"
            TabPage_リスト5.Text = "未使用"
            TabPage_リスト6.Text = "未使用"
            TabPage_リスト7.Text = "未使用"
            TabPage_リスト8.Text = "未使用"
            TabPage_リスト9.Text = "00-00"
        End If
    End Sub

    Public Sub タブSDD1表示()

        TabPage_リスト1.Text = "C0-CF"
        TabPage_リスト2.Text = "D0-DF"
        TabPage_リスト3.Text = "E0-EF"
        TabPage_リスト4.Text = "F0-FF"
        TabPage_リスト5.Text = "未使用"
        TabPage_リスト6.Text = "未使用"
        TabPage_リスト7.Text = "未使用"
        TabPage_リスト8.Text = "未使用"
        TabPage_リスト9.Text = "00-00"
    End Sub

    Public Sub タブ特殊表示()
        TabPage_リスト1.Text = "40-4F"
        TabPage_リスト2.Text = "50-5F"
        TabPage_リスト3.Text = "60-6F"
        TabPage_リスト4.Text = "70-7F"
        TabPage_リスト5.Text = "C0-CF"
        TabPage_リスト6.Text = "D0-DF"
        TabPage_リスト7.Text = "E0-EF"
        TabPage_リスト8.Text = "F0-FF"
        TabPage_リスト9.Text = "00-00"
    End Sub

    ''' <summary>
    ''' Shows and enables only the first of the six settings tabs, then refills the bank combos
    ''' before setting combo indexes, since selecting index 0 needs the items to exist.
    ''' </summary>
    Public Sub 初期設定LOROM(ByVal bank As Integer)

        タブ設定.SelectedIndex = 0

        TabPage1_設定.Enabled = True
        TabPage2_設定.Enabled = False
        TabPage3_設定.Enabled = False
        TabPage4_設定.Enabled = False
        TabPage5_設定.Enabled = False
        TabPage6_設定.Enabled = False

        コンボバンク_LOROM(bank)

        CmbBox_アドレス設定_LOROM.SelectedIndex = 0
        CmbBox_サイズ設定_LOROM.SelectedIndex = 0

        GroupBox_ROM検索.Text = "アドレス検索 (メモリマップ)"
        RadioButton_IOポート.Checked = True
    End Sub

    ''' <summary>
    ''' Adds 8 range entries and 128 single-bank entries starting at the given bank. With &amp;H80
    ''' that is "80-8F"…"F0-FF" and "80"…"FF".
    ''' </summary>
    Public Sub コンボバンク_LOROM(ByVal bank As Integer)
        CmbBox_バンク設定_LOROM.Items.Clear()
        ComboBox_JSRバンク単位_2.Items.Clear()
        ComboBox_OPCR_4.Items.Clear()

        For i = bank To bank + (128 - 1) Step 16
            CmbBox_バンク設定_LOROM.Items.Add(Hex(i).PadLeft(2, "0") & "-" & Hex(i + 15).PadLeft(2, "0"))
        Next

        For i = bank To bank + (128 - 1)
            ComboBox_JSRバンク単位_2.Items.Add(Hex(i).PadLeft(2, "0"))
            ComboBox_OPCR_4.Items.Add(Hex(i).PadLeft(2, "0"))
        Next

        CmbBox_バンク設定_LOROM.SelectedIndex = 0
        ComboBox_JSRバンク単位_2.SelectedIndex = 0
        ComboBox_OPCR_4.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' A CheckedChanged event also fires when a button is unchecked, so the If limits this to the
    ''' newly selected mode. Switching LoROM mode rebuilds only the combos and tab captions;
    ''' ArDataPCE is not rebuilt.
    ''' </summary>
    Private Sub RB_LOROM_SLOW_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_LOROM_SLOW.CheckedChanged
        If RB_LOROM_SLOW.Checked = True Then
            ROM_MODE = &H20
            コンボバンク_LOROM(&H0)
            タブ表示連続(&H0, False)
            オールクリア()
        End If
    End Sub

    Private Sub RB_LOROM_FAST_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_LOROM_FAST.CheckedChanged
        If RB_LOROM_FAST.Checked = True Then
            ROM_MODE = &H30
            コンボバンク_LOROM(&H80)
            タブ表示連続(&H80, True)
            オールクリア()
        End If
    End Sub

    ''' <summary>
    ''' Mirrors 初期設定LOROM but uses the second settings tab, the two HiROM combo sets, and starts in
    ''' NORMAL mode.
    ''' </summary>
    Public Sub 初期設定HIROM(ByVal bank As Integer)

        タブ設定.SelectedIndex = 1

        TabPage1_設定.Enabled = False
        TabPage2_設定.Enabled = True
        TabPage3_設定.Enabled = False
        TabPage4_設定.Enabled = False
        TabPage5_設定.Enabled = False
        TabPage6_設定.Enabled = False

        コンボバンク_HIROM(bank)

        CmbBox_アドレス設定_HIROM1.SelectedIndex = 0
        CmbBox_アドレス設定_HIROM2.SelectedIndex = 0
        CmbBox_サイズ設定_HIROM1.SelectedIndex = 0
        CmbBox_サイズ設定_HIROM2.SelectedIndex = 0
        RadioButton_HiROM_NORMAL.Checked = True

        GroupBox_ROM検索.Text = "アドレス検索 (メモリマップ)"
        RadioButton_IOポート.Checked = True

    End Sub

    ''' <summary>
    ''' HIROM1 gets the first four 16-bank ranges and HIROM2 the next four. With bank 0 that is
    ''' 00-3F and 40-7F; with &amp;H80 it is 80-BF and C0-FF.
    ''' </summary>
    Public Sub コンボバンク_HIROM(ByVal bank As Integer)
        CmbBox_バンク設定_HIROM1.Items.Clear()
        CmbBox_バンク設定_HIROM2.Items.Clear()
        ComboBox_JSRバンク単位_2.Items.Clear()
        ComboBox_OPCR_4.Items.Clear()

        For i = bank To bank + 48 Step 16
            CmbBox_バンク設定_HIROM1.Items.Add(Hex(i).PadLeft(2, "0") & "-" & Hex(i + 15).PadLeft(2, "0"))
        Next
        For i = bank + 64 To bank + 112 Step 16
            CmbBox_バンク設定_HIROM2.Items.Add(Hex(i).PadLeft(2, "0") & "-" & Hex(i + 15).PadLeft(2, "0"))
        Next

        For i = bank To bank + (128 - 1)
            ComboBox_JSRバンク単位_2.Items.Add(Hex(i).PadLeft(2, "0"))
            ComboBox_OPCR_4.Items.Add(Hex(i).PadLeft(2, "0"))
        Next

        CmbBox_バンク設定_HIROM1.SelectedIndex = 0
        CmbBox_バンク設定_HIROM2.SelectedIndex = 0
        ComboBox_JSRバンク単位_2.SelectedIndex = 0
        ComboBox_OPCR_4.SelectedIndex = 0

    End Sub

    Private Sub RB_HIROM_SLOW_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_HIROM_SLOW.CheckedChanged
        If RB_HIROM_SLOW.Checked = True Then
            ROM_MODE = &H21
            コンボバンク_HIROM(&H0)
            タブ表示連続(&H0, False)
            オールクリア()
        End If
    End Sub

    Private Sub RB_HIROM_FAST_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_HIROM_FAST.CheckedChanged
        If RB_HIROM_FAST.Checked = True Then
            ROM_MODE = &H31
            コンボバンク_HIROM(&H80)
            タブ表示連続(&H80, True)
            オールクリア()
        End If
    End Sub

    ''' <summary>
    ''' Fires on Click rather than on an index change, so merely opening a HIROM1 combo selects
    ''' MIRROR mode.
    ''' </summary>
    Private Sub CmbBox_バンク設定_HIROM1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBox_バンク設定_HIROM1.Click, CmbBox_サイズ設定_HIROM1.Click, CmbBox_アドレス設定_HIROM1.Click
        RadioButton_HiROM_MIRROR.Checked = True
    End Sub

    ''' <summary>
    ''' In the same way, clicking any HIROM2 combo switches back to NORMAL mode.
    ''' </summary>
    Private Sub CmbBox_バンク設定_HIROM2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBox_バンク設定_HIROM2.Click, CmbBox_サイズ設定_HIROM2.Click, CmbBox_アドレス設定_HIROM2.Click
        RadioButton_HiROM_NORMAL.Checked = True
    End Sub

End Class
