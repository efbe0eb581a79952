' Turns the operand bytes of 6502 instructions into address labels, and searches the disassembly
' lists for instructions that touch a chosen work-RAM address. ST4_IO_3BYTE reads the two operand
' bytes after ROMアドレス in M_MAP, low byte first, and sets ST4 to the name of the matching RAM cell,
' PPU, sound or disk register. The search button checks that a search kind is chosen and that a
' list holds lines, then hands off to one of four searches; ROM検索_WRAM is the one shown here.
' WORKRAMコンボ fills ComboBox_WRAM, and ROM検索_WRAM decodes the selected index by position, so both
' must keep the same order. Hits and the no-hit row go to ListView_ROMアドレス検索.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Expects ROMアドレス at the first byte of a three-byte instruction, so M_MAP must reach index
    ''' ROMアドレス + 2. The operand is little-endian: +1 is the low byte and +2 the high byte, so bytes
    ''' 05 20 give $2005 and the label PPU_BG_SCROLL. When no branch matches, for example $0010,
    ''' $4009, $4081 or anything above $4092, ST4 keeps the value it held before, so a caller that
    ''' wants an empty result must clear it first.
    ''' </summary>
    Sub ST4_IO_3BYTE()
        ' Branches are tested top to bottom and the first match wins; each one pairs a high byte
        ' at +2 with a low byte at +1.
        If M_MAP(ROMアドレス + 2) = 0 AndAlso M_MAP(ROMアドレス + 1) = 0 Then
            ST4 = "JSR1/DAT_L/PT_L" '0000
        ElseIf M_MAP(ROMアドレス + 2) = 0 AndAlso M_MAP(ROMアドレス + 1) = 1 Then
            ST4 = "JSR2/DAT_H/PT_H" '0001
        ElseIf M_MAP(ROMアドレス + 2) = 0 AndAlso M_MAP(ROMアドレス + 1) = 2 Then
            ST4 = "JSR3/VRAM_L/M_FILE" '0002
        ElseIf M_MAP(ROMアドレス + 2) = 0 AndAlso M_MAP(ROMアドレス + 1) = 3 Then
            ST4 = "JSR4/VRAM_H" '0003
        ElseIf M_MAP(ROMアドレス + 2) = 0 AndAlso M_MAP(ROMアドレス + 1) = 4 Then
            ST4 = "S_POINT/DAT_LEN" '0004
        ElseIf M_MAP(ROMアドレス + 2) = 0 AndAlso M_MAP(ROMアドレス + 1) = 5 Then
            ST4 = "JSR_R_L/VRAM_LEN" '0005
        ElseIf M_MAP(ROMアドレス + 2) = 0 AndAlso M_MAP(ROMアドレス + 1) = 6 Then
            ST4 = "JSR_R_H/M_FILE_C" '0006
        ElseIf M_MAP(ROMアドレス + 2) = 0 AndAlso M_MAP(ROMアドレス + 1) = 7 Then
            ST4 = "BLOCK_CODE" '0007
        ElseIf M_MAP(ROMアドレス + 2) = 0 AndAlso M_MAP(ROMアドレス + 1) = 8 Then
            ST4 = "ERR_C/BOOT_L_No" '0008
        ElseIf M_MAP(ROMアドレス + 2) = 0 AndAlso M_MAP(ROMアドレス + 1) = 9 Then
            ST4 = "LOAD_SAVE_CONTROL" '0009
        ElseIf M_MAP(ROMアドレス + 2) = 0 AndAlso M_MAP(ROMアドレス + 1) = 10 Then
            ST4 = "FILE_TOP_ADD_L" '000A
        ElseIf M_MAP(ROMアドレス + 2) = 0 AndAlso M_MAP(ROMアドレス + 1) = 11 Then
            ST4 = "FILE_TOP_ADD_H" '000B
        ElseIf M_MAP(ROMアドレス + 2) = 0 AndAlso M_MAP(ROMアドレス + 1) = 12 Then
            ST4 = "FILE_LEN_L" '000C
        ElseIf M_MAP(ROMアドレス + 2) = 0 AndAlso M_MAP(ROMアドレス + 1) = 13 Then
            ST4 = "FILE_LEN_H" '000D
        ElseIf M_MAP(ROMアドレス + 2) = 0 AndAlso M_MAP(ROMアドレス + 1) = 14 Then
            ST4 = "P_METERE/FILE_C" '000E
        ElseIf M_MAP(ROMアドレス + 2) = 0 AndAlso M_MAP(ROMアドレス + 1) = 245 Then
            ST4 = "JOY1" '00F5
        ElseIf M_MAP(ROMアドレス + 2) = 0 AndAlso M_MAP(ROMアドレス + 1) = 246 Then
            ST4 = "JOY2" '00f6
        ElseIf M_MAP(ROMアドレス + 2) = 0 AndAlso M_MAP(ROMアドレス + 1) = 247 Then
            ST4 = "JOY1_1PUSH" '00f7
        ElseIf M_MAP(ROMアドレス + 2) = 0 AndAlso M_MAP(ROMアドレス + 1) = 248 Then
            ST4 = "JOY2_1PUSH" '00f8
        ElseIf M_MAP(ROMアドレス + 2) = 0 AndAlso M_MAP(ROMアドレス + 1) = 249 Then
            ST4 = "PORT_$4026" '00f9
        ElseIf M_MAP(ROMアドレス + 2) = 0 AndAlso M_MAP(ROMアドレス + 1) = 250 Then
            ST4 = "PORT_$4025" '00fa
        ElseIf M_MAP(ROMアドレス + 2) = 0 AndAlso M_MAP(ROMアドレス + 1) = 251 Then
            ST4 = "PORT_$4016" '00fb
        ElseIf M_MAP(ROMアドレス + 2) = 0 AndAlso M_MAP(ROMアドレス + 1) = 252 Then
            ST4 = "PORT_$2005_V" '00fc
        ElseIf M_MAP(ROMアドレス + 2) = 0 AndAlso M_MAP(ROMアドレス + 1) = 253 Then
            ST4 = "PORT_$2005_H" '00fd
        ElseIf M_MAP(ROMアドレス + 2) = 0 AndAlso M_MAP(ROMアドレス + 1) = 254 Then
            ST4 = "PORT_$2001" '00fe
        ElseIf M_MAP(ROMアドレス + 2) = 0 AndAlso M_MAP(ROMアドレス + 1) = 255 Then
            ST4 = "PORT_$2000" '00ff
        ElseIf M_MAP(ROMアドレス + 2) = 1 AndAlso M_MAP(ROMアドレス + 1) = 0 Then
            ST4 = "NMI_CODE" '0100
        ElseIf M_MAP(ROMアドレス + 2) = 1 AndAlso M_MAP(ROMアドレス + 1) = 1 Then
            ST4 = "IRQ_CODE" '0101
        ElseIf M_MAP(ROMアドレス + 2) = 1 AndAlso M_MAP(ROMアドレス + 1) = 2 Then
            ST4 = "RST_CODE1" '0102
        ElseIf M_MAP(ROMアドレス + 2) = 1 AndAlso M_MAP(ROMアドレス + 1) = 3 Then
            ST4 = "RST_CODE2" '0103
        ElseIf M_MAP(ROMアドレス + 2) = 2 AndAlso M_MAP(ROMアドレス + 1) >= 0 AndAlso M_MAP(ROMアドレス + 1) <= 255 Then
            ST4 = "OBJ_AREA" '0200-02FF
        ElseIf M_MAP(ROMアドレス + 2) = 3 AndAlso M_MAP(ROMアドレス + 1) >= 0 AndAlso M_MAP(ROMアドレス + 1) <= 255 Then
            ST4 = "VRAM_BUFFER" '0300-03FF
        ElseIf M_MAP(ROMアドレス + 2) = 32 AndAlso M_MAP(ROMアドレス + 1) = 0 Then
            ST4 = "PPU_CONTROL1" '2000
        ElseIf M_MAP(ROMアドレス + 2) = 32 AndAlso M_MAP(ROMアドレス + 1) = 1 Then
            ST4 = "PPU_CONTROL2" '2001
        ElseIf M_MAP(ROMアドレス + 2) = 32 AndAlso M_MAP(ROMアドレス + 1) = 2 Then
            ST4 = "PPU_STATUS" '2002
        ElseIf M_MAP(ROMアドレス + 2) = 32 AndAlso M_MAP(ROMアドレス + 1) = 3 Then
            ST4 = "SPR_RAM_ADD" '2003
        ElseIf M_MAP(ROMアドレス + 2) = 32 AndAlso M_MAP(ROMアドレス + 1) = 4 Then
            ST4 = "SPR_RAM_DATA" '2004
        ElseIf M_MAP(ROMアドレス + 2) = 32 AndAlso M_MAP(ROMアドレス + 1) = 5 Then
            ST4 = "PPU_BG_SCROLL" '2005
        ElseIf M_MAP(ROMアドレス + 2) = 32 AndAlso M_MAP(ROMアドレス + 1) = 6 Then
            ST4 = "VRAM_ADD" '2006
        ElseIf M_MAP(ROMアドレス + 2) = 32 AndAlso M_MAP(ROMアドレス + 1) = 7 Then
            ST4 = "VRAM_DATA" '2007
        ElseIf M_MAP(ROMアドレス + 2) = 64 AndAlso M_MAP(ROMアドレス + 1) = 0 Then
            ST4 = "SND1_VOLUME" '4000
        ElseIf M_MAP(ROMアドレス + 2) = 64 AndAlso M_MAP(ROMアドレス + 1) = 1 Then
            ST4 = "SND1_SWEEP" '4001
        ElseIf M_MAP(ROMアドレス + 2) = 64 AndAlso M_MAP(ROMアドレス + 1) = 2 Then
            ST4 = "SND1_FREQUENCY" '4002
        ElseIf M_MAP(ROMアドレス + 2) = 64 AndAlso M_MAP(ROMアドレス + 1) = 3 Then
            ST4 = "SND1_LENGTH" '4003
        ElseIf M_MAP(ROMアドレス + 2) = 64 AndAlso M_MAP(ROMアドレス + 1) = 4 Then
            ST4 = "SND2_VOLUME" '4004
        ElseIf M_MAP(ROMアドレス + 2) = 64 AndAlso M_MAP(ROMアドレス + 1) = 5 Then
            ST4 = "SND2_SWEEP" '4005
        ElseIf M_MAP(ROMアドレス + 2) = 64 AndAlso M_MAP(ROMアドレス + 1) = 6 Then
            ST4 = "SND2_FREQUENCY" '4006
        ElseIf M_MAP(ROMアドレス + 2) = 64 AndAlso M_MAP(ROMアドレス + 1) = 7 Then
            ST4 = "SND2_LENGTH" '4007
        ElseIf M_MAP(ROMアドレス + 2) = 64 AndAlso M_MAP(ROMアドレス + 1) = 8 Then
            ST4 = "SND3_LINEAR_C" '4008
        ElseIf M_MAP(ROMアドレス + 2) = 64 AndAlso M_MAP(ROMアドレス + 1) = 10 Then
            ST4 = "SND3_FREQUENCY" '400A
        ElseIf M_MAP(ROMアドレス + 2) = 64 AndAlso M_MAP(ROMアドレス + 1) = 11 Then
            ST4 = "SND3_LENGTH" '400B
        ElseIf M_MAP(ROMアドレス + 2) = 64 AndAlso M_MAP(ROMアドレス + 1) = 12 Then
            ST4 = "SND4_VOLUME" '400C
        ElseIf M_MAP(ROMアドレス + 2) = 64 AndAlso M_MAP(ROMアドレス + 1) = 14 Then
            ST4 = "SND4_FREQUENCY" '400E
        ElseIf M_MAP(ROMアドレス + 2) = 64 AndAlso M_MAP(ROMアドレス + 1) = 15 Then
            ST4 = "SND4_LENGTH" '400F
        ElseIf M_MAP(ROMアドレス + 2) = 64 AndAlso M_MAP(ROMアドレス + 1) = 16 Then
            ST4 = "SND5_DMC_PLAY" '4010
        ElseIf M_MAP(ROMアドレス + 2) = 64 AndAlso M_MAP(ROMアドレス + 1) = 17 Then
            ST4 = "SND5_DMC_DELTA" '4011
        ElseIf M_MAP(ROMアドレス + 2) = 64 AndAlso M_MAP(ROMアドレス + 1) = 18 Then
            ST4 = "SND5_DMC_ADD" '4012
        ElseIf M_MAP(ROMアドレス + 2) = 64 AndAlso M_MAP(ROMアドレス + 1) = 19 Then
            ST4 = "SND5_DMC_LEN" '4013
        ElseIf M_MAP(ROMアドレス + 2) = 64 AndAlso M_MAP(ROMアドレス + 1) = 20 Then
            ST4 = "SPR-RAM-DMA" '4014
        ElseIf M_MAP(ROMアドレス + 2) = 64 AndAlso M_MAP(ROMアドレス + 1) = 21 Then
            ST4 = "SND_CH/Key/IRQ" '4015
        ElseIf M_MAP(ROMアドレス + 2) = 64 AndAlso M_MAP(ROMアドレス + 1) = 22 Then
            ST4 = "JOYPAD1" '4016
        ElseIf M_MAP(ROMアドレス + 2) = 64 AndAlso M_MAP(ROMアドレス + 1) = 23 Then
            ST4 = "JOY2/IRQ/F_IRQ" '4017
        ElseIf M_MAP(ROMアドレス + 2) = 64 AndAlso M_MAP(ROMアドレス + 1) = 32 Then
            ST4 = "IRQ_TIMER_L" '4020
        ElseIf M_MAP(ROMアドレス + 2) = 64 AndAlso M_MAP(ROMアドレス + 1) = 33 Then
            ST4 = "IRQ_TIMER_H" '4021
        ElseIf M_MAP(ROMアドレス + 2) = 64 AndAlso M_MAP(ROMアドレス + 1) = 34 Then
            ST4 = "IRQ_TIMER_CNT" '4022
        ElseIf M_MAP(ROMアドレス + 2) = 64 AndAlso M_MAP(ROMアドレス + 1) = 35 Then
            ST4 = "2C33_TIMER_CNT" '4023
        ElseIf M_MAP(ROMアドレス + 2) = 64 AndAlso M_MAP(ROMアドレス + 1) = 36 Then
            ST4 = "DISK_W_DATA" '4024
        ElseIf M_MAP(ROMアドレス + 2) = 64 AndAlso M_MAP(ROMアドレス + 1) = 37 Then
            ST4 = "DISK_CONTROL" '4025
        ElseIf M_MAP(ROMアドレス + 2) = 64 AndAlso M_MAP(ROMアドレス + 1) = 38 Then
            ST4 = "EX_CONECT_O" '4026
        ElseIf M_MAP(ROMアドレス + 2) = 64 AndAlso M_MAP(ROMアドレス + 1) = 48 Then
            ST4 = "DISK_IO_STA" '4030
        ElseIf M_MAP(ROMアドレス + 2) = 64 AndAlso M_MAP(ROMアドレス + 1) = 49 Then
            ST4 = "DISK_R_DATA" '4031
        ElseIf M_MAP(ROMアドレス + 2) = 64 AndAlso M_MAP(ROMアドレス + 1) = 50 Then
            ST4 = "DRIVE_STATUS" '4032
        ElseIf M_MAP(ROMアドレス + 2) = 64 AndAlso M_MAP(ROMアドレス + 1) = 51 Then
            ST4 = "EX_CONECT_I" '4033
        ElseIf M_MAP(ROMアドレス + 2) = 64 AndAlso M_MAP(ROMアドレス + 1) >= 64 AndAlso M_MAP(ROMアドレス + 1) <= 127 Then
            ST4 = "SND6_FDS_WT" '4040-407F
        ElseIf M_MAP(ROMアドレス + 2) = 64 AndAlso M_MAP(ROMアドレス + 1) = 128 Then
            ST4 = "SND6_FDS_VOL" '4080
        ElseIf M_MAP(ROMアドレス + 2) = 64 AndAlso M_MAP(ROMアドレス + 1) = 130 Then
            ST4 = "SND6_FDS_FrL" '4082
        ElseIf M_MAP(ROMアドレス + 2) = 64 AndAlso M_MAP(ROMアドレス + 1) = 131 Then
            ST4 = "SND6_FDS_FrH" '4083
        ElseIf M_MAP(ROMアドレス + 2) = 64 AndAlso M_MAP(ROMアドレス + 1) = 132 Then
            ST4 = "SND6_FDS_Sw" '4084
        ElseIf M_MAP(ROMアドレス + 2) = 64 AndAlso M_MAP(ROMアドレス + 1) = 133 Then
            ST4 = "SND6_FDS_SB" '4085
        ElseIf M_MAP(ROMアドレス + 2) = 64 AndAlso M_MAP(ROMアドレス + 1) = 134 Then
            ST4 = "SND6_FDS_EL" '4086
        ElseIf M_MAP(ROMアドレス + 2) = 64 AndAlso M_MAP(ROMアドレス + 1) = 135 Then
            ST4 = "SND6_FDS_EH" '4087
        ElseIf M_MAP(ROMアドレス + 2) = 64 AndAlso M_MAP(ROMアドレス + 1) = 136 Then
            ST4 = "SND6_FDS_ET" '4088
        ElseIf M_MAP(ROMアドレス + 2) = 64 AndAlso M_MAP(ROMアドレス + 1) = 137 Then
            ST4 = "SND6_FDS_WO" '4089
        ElseIf M_MAP(ROMアドレス + 2) = 64 AndAlso M_MAP(ROMアドレス + 1) = 138 Then
            ST4 = "SND6_FDS_ES" '408A
        ElseIf M_MAP(ROMアドレス + 2) = 64 AndAlso M_MAP(ROMアドレス + 1) = 144 Then
            ST4 = "SND6_FDS_VV" '4090
        ElseIf M_MAP(ROMアドレス + 2) = 64 AndAlso M_MAP(ROMアドレス + 1) = 146 Then
            ST4 = "SND6_FDS_SV" '4092
        End If
    End Sub

    ''' <summary>
    ''' Any exception raised by the chosen search, such as a code column that is not hexadecimal,
    ''' lands in the Catch below, so the searches themselves need no handler.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ROM検索.Click
        Try
            ' With no search kind chosen, a warning is shown and nothing is searched.
            If RadioButton_コードランド.Checked = False AndAlso RadioButton_IOポート.Checked = False AndAlso RadioButton_BIOS.Checked = False AndAlso RadioButton_WRAM.Checked = False Then
                MsgBox("検索するものを選択してください。", MsgBoxStyle.Exclamation, "検索エラー")
                Exit Sub
            End If

            ' The guard passes when any of the three lists has items, but the WRAM search scans
            ' only lists 1 and 2, so lines found only in list 3 give no hits there.
            If ListView_リスト1_アセンブラ表示.Items.Count = 0 AndAlso ListView_リスト2_アセンブラ表示.Items.Count = 0 AndAlso ListView_リスト3_アセンブラ表示.Items.Count = 0 Then
                MsgBox("逆アセンブルリストに何も表示されていません。" + vbNewLine + "表示させてから検索してください", MsgBoxStyle.Exclamation, "検索エラー")
                Exit Sub
            End If

            ' The tests run in this order, so if more than one button were checked only the first
            ' match here would run.
            If RadioButton_IOポート.Checked = True Then
                ROM検索_IOレジスタ()
            ElseIf RadioButton_BIOS.Checked = True Then
                ROM検索_bios()
            ElseIf RadioButton_WRAM.Checked = True Then
                ROM検索_WRAM()
            ElseIf RadioButton_コードランド.Checked = True Then
                ROM検索_コードランド()
            End If
        Catch ex As Exception
            ' The message carries no exception detail; the handler returns, and any rows the
            ' search had already added stay in the result list.
            MsgBox("エラーが発生したため現在の作業を中止します。[ERR40]", MsgBoxStyle.Critical, "エラー")
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Adds 38 entries whose positions 0..37 are the indexes ROM検索_WRAM decodes; inserting or
    ''' reordering an entry here shifts every later index there. Items are appended, not replaced,
    ''' so a second call would duplicate the list.
    ''' </summary>
    Sub WORKRAMコンボ()
        With ComboBox_WRAM.Items
            .Add("0000     :JSR1/DAT_L/PO")
            .Add("0001     :JSR2/DAT_H/PO")
            ' Index 2: a combined entry, searched as the low-byte range 0 through 1.
            .Add("0000-0001:JSR1-JSR2")
            .Add("0002     :JSR3/VRAM_L/F")
            .Add("0003     :JSR4/VRAM_H")
            .Add("0002-0003:JSR3-JSR4")
            .Add("0004     :S_POINT/DAT_LE")
            .Add("0005     :JSR_R_L/VRAM_L")
            .Add("0006     :JSR_R_H/M_FILE")
            .Add("0005-0006:JSR_R")
            .Add("0007     :BLOCK_CODE")
            .Add("0008     :ERR_C/BOOT_LNo")
            .Add("0009     :LOAD_SAVE_CONT")
            .Add("000A     :FILE_TOP_ADD_L")
            .Add("000B     :FILE_TOP_ADD_H")
            .Add("000A-000B:FILE_TOP_ADD")
            .Add("000C     :FILE_LEN_L")
            .Add("000D     :FILE_LEN_H")
            .Add("000C-000D:FILE_LEN")
            .Add("000E     :P_METERE/FILE")
            ' Index 20; the $00F5-$00FF entries are searched as zero-page addresses 245..255.
            .Add("00F5     :JOY1")
            .Add("00F6     :JOY2")
            .Add("00F7     :JOY1_1PUSH")
            .Add("00F8     :JOY2_1PUSH")
            .Add("00F9     :$4026")
            .Add("00FA     :$4025")
            .Add("00FB     :$4016")
            .Add("00FC     :$2005")
            .Add("00FD     :$2005")
            .Add("00FE     :$2001")
            .Add("00FF     :$2000")
            ' From index 31 on, the addresses lie in page 1 or above, so the search matches only
            ' three-byte instructions for them.
            .Add("0100     :NMI_CODE")
            .Add("0101     :IRQ_CODE")
            .Add("0102     :RST_CODE1")
            .Add("0103     :RST_CODE2")
            .Add("0102-0103:RST_CODE")

            ' Indexes 36 and 37 cover whole pages, matching any low byte with high byte 2 or 3.
            .Add("0200-02FF:OBJ_AREA")
            .Add("0300-03FF:VRAM_BUFFER")
        End With
        ' Preselects the first entry so SelectedIndex points to a valid entry before the first
        ' search.
        ComboBox_WRAM.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Finds instructions in disassembly lists 1 and 2 whose operand addresses the work-RAM
    ''' location picked in ComboBox_WRAM. The selection becomes a low-byte range アドレス1..アドレス2, a
    ''' required high byte 中身, and the flag 二バイト目, which is True when the high byte is nonzero and
    ''' two-byte zero-page forms cannot reach the address. Each hit adds a row of the listing
    ''' address and "L&lt;list&gt;:&lt;hex address&gt;"; when nothing matches, one "なし" row with the
    ''' selection label is added.
    ''' </summary>
    Sub ROM検索_WRAM()
        ' Set on the first hit; decides whether the "なし" row is added at the end.
        Dim 結果 As Boolean = False

        ' Inclusive low-byte range; equal values search a single address.
        Dim アドレス1 As Integer
        Dim アドレス2 As Integer
        ' Required high byte of a three-byte operand: 0 for page zero, 1, 2 or 3 for the later
        ' entries.
        Dim 中身 As Integer
        Dim 二バイト目 As Boolean
        ' Holds the selection label for the no-hit row, and is overwritten with the hex address of
        ' each hit.
        Dim 検索ワーク As String = ""

        ' If SelectedIndex is -1 or above 37, no branch runs and the defaults (range 0..0, high
        ' byte 0, flag False, empty label) turn it into a search for $0000 with an empty label.
        ' Index 36, for example, gives range 0..255 with high byte 2, so any absolute operand in
        ' $0200-$02FF matches.
        If ComboBox_WRAM.SelectedIndex = 0 Then '$0000
            二バイト目 = False
            アドレス1 = 0
            アドレス2 = 0
            中身 = 0
            検索ワーク = "$0000"
        ElseIf ComboBox_WRAM.SelectedIndex = 1 Then '$0001
            二バイト目 = False
            アドレス1 = 1
            アドレス2 = 1
            中身 = 0
            検索ワーク = "$0001"
        ElseIf ComboBox_WRAM.SelectedIndex = 2 Then  '$0000-01
            二バイト目 = False
            アドレス1 = 0
            アドレス2 = 1
            中身 = 0
            検索ワーク = "$0000/01"
        ElseIf ComboBox_WRAM.SelectedIndex = 3 Then '$0002
            二バイト目 = False
            アドレス1 = 2
            アドレス2 = 2
            中身 = 0
            検索ワーク = "$0002"
        ElseIf ComboBox_WRAM.SelectedIndex = 4 Then '$0003
            二バイト目 = False
            アドレス1 = 3
            アドレス2 = 3
            中身 = 0
            検索ワーク = "$0003"
        ElseIf ComboBox_WRAM.SelectedIndex = 5 Then  '$0002-03
            二バイト目 = False
            アドレス1 = 2
            アドレス2 = 3
            中身 = 0
            検索ワーク = "$0002/03"

        ElseIf ComboBox_WRAM.SelectedIndex = 6 Then '$0004
            二バイト目 = False
            アドレス1 = 4
            アドレス2 = 4
            中身 = 0
            検索ワーク = "$0004"
        ElseIf ComboBox_WRAM.SelectedIndex = 7 Then '$0005
            二バイト目 = False
            アドレス1 = 5
            アドレス2 = 5
            中身 = 0
            検索ワーク = "$0005"

        ElseIf ComboBox_WRAM.SelectedIndex = 8 Then '$0006
            二バイト目 = False
            アドレス1 = 6
            アドレス2 = 6
            中身 = 0
            検索ワーク = "$0006"
        ElseIf ComboBox_WRAM.SelectedIndex = 9 Then  '$0005-06
            二バイト目 = False
            アドレス1 = 5
            アドレス2 = 6
            中身 = 0
            検索ワーク = "$0005/06"

        ElseIf ComboBox_WRAM.SelectedIndex = 10 Then '$0007
            二バイト目 = False
            アドレス1 = 7
            アドレス2 = 7
            中身 = 0
            検索ワーク = "$0007"
        ElseIf ComboBox_WRAM.SelectedIndex = 11 Then '$0008
            二バイト目 = False
            アドレス1 = 8
            アドレス2 = 8
            中身 = 0
            検索ワーク = "$0008"
        ElseIf ComboBox_WRAM.SelectedIndex = 12 Then '$0009
            二バイト目 = False
            アドレス1 = 9
            アドレス2 = 9
            中身 = 0
            検索ワーク = "$0009"

        ElseIf ComboBox_WRAM.SelectedIndex = 13 Then '$000A
            二バイト目 = False
            アドレス1 = 10
            アドレス2 = 10
            中身 = 0
            検索ワーク = "$000A"
        ElseIf ComboBox_WRAM.SelectedIndex = 14 Then '$000B
            二バイト目 = False
            アドレス1 = 11
            アドレス2 = 11
            中身 = 0
            検索ワーク = "$000B"
        ElseIf ComboBox_WRAM.SelectedIndex = 15 Then '$000A-B
            二バイト目 = False
            アドレス1 = 10
            アドレス2 = 11
            中身 = 0
            検索ワーク = "$000A/B"


        ElseIf ComboBox_WRAM.SelectedIndex = 16 Then '$000C
            二バイト目 = False
            アドレス1 = 12
            アドレス2 = 12
            中身 = 0
            検索ワーク = "$000C"

        ElseIf ComboBox_WRAM.SelectedIndex = 17 Then '$000D
            二バイト目 = False
            アドレス1 = 13
            アドレス2 = 13
            中身 = 0
            検索ワーク = "$000D"

        ElseIf ComboBox_WRAM.SelectedIndex = 18 Then '$000C/D
            二バイト目 = False
            アドレス1 = 12
            アドレス2 = 13
            中身 = 0
            検索ワーク = "$000C/D"

        ElseIf ComboBox_WRAM.SelectedIndex = 19 Then
            二バイト目 = False
            アドレス1 = 14
            アドレス2 = 14
            中身 = 0
            検索ワーク = "$000E"

        ElseIf ComboBox_WRAM.SelectedIndex = 20 Then
            二バイト目 = False
            アドレス1 = 245
            アドレス2 = 245
            中身 = 0
            検索ワーク = "$00F5"

        ElseIf ComboBox_WRAM.SelectedIndex = 21 Then
            二バイト目 = False
            アドレス1 = 246
            アドレス2 = 246
            中身 = 0
            検索ワーク = "$00F6"

        ElseIf ComboBox_WRAM.SelectedIndex = 22 Then
            二バイト目 = False
            アドレス1 = 247
            アドレス2 = 247
            中身 = 0
            検索ワーク = "$00F7"
        ElseIf ComboBox_WRAM.SelectedIndex = 23 Then
            二バイト目 = False
            アドレス1 = 248
            アドレス2 = 248
            中身 = 0
            検索ワーク = "$00F8"
        ElseIf ComboBox_WRAM.SelectedIndex = 24 Then
            二バイト目 = False
            アドレス1 = 249
            アドレス2 = 249
            中身 = 0
            検索ワーク = "$00F9"
        ElseIf ComboBox_WRAM.SelectedIndex = 25 Then
            二バイト目 = False
            アドレス1 = 250
            アドレス2 = 250
            中身 = 0
            検索ワーク = "$00FA"
        ElseIf ComboBox_WRAM.SelectedIndex = 26 Then
            二バイト目 = False
            アドレス1 = 251
            アドレス2 = 251
            中身 = 0
            検索ワーク = "$00FB"
        ElseIf ComboBox_WRAM.SelectedIndex = 27 Then
            二バイト目 = False
            アドレス1 = 252
            アドレス2 = 252
            中身 = 0
            検索ワーク = "$00FC"
        ElseIf ComboBox_WRAM.SelectedIndex = 28 Then
            二バイト目 = False
            アドレス1 = 253
            アドレス2 = 253
            中身 = 0
            検索ワーク = "$00FD"
        ElseIf ComboBox_WRAM.SelectedIndex = 29 Then
            二バイト目 = False
            アドレス1 = 254
            アドレス2 = 254
            中身 = 0
            検索ワーク = "$00FE"
        ElseIf ComboBox_WRAM.SelectedIndex = 30 Then
            二バイト目 = False
            アドレス1 = 255
            アドレス2 = 255
            中身 = 0
            検索ワーク = "$00FF"

        ElseIf ComboBox_WRAM.SelectedIndex = 31 Then
            二バイト目 = True
            アドレス1 = 0
            アドレス2 = 0
            中身 = 1
            検索ワーク = "$0100"
        ElseIf ComboBox_WRAM.SelectedIndex = 32 Then
            二バイト目 = True
            アドレス1 = 1
            アドレス2 = 1
            中身 = 1
            検索ワーク = "$0101"
        ElseIf ComboBox_WRAM.SelectedIndex = 33 Then
            二バイト目 = True
            アドレス1 = 2
            アドレス2 = 2
            中身 = 1
            検索ワーク = "$0102"
        ElseIf ComboBox_WRAM.SelectedIndex = 34 Then
            二バイト目 = True
            アドレス1 = 3
            アドレス2 = 3
            中身 = 1
            検索ワーク = "$0103"
        ElseIf ComboBox_WRAM.SelectedIndex = 35 Then
            二バイト目 = True
            アドレス1 = 2
            アドレス2 = 3
            中身 = 1
            検索ワーク = "$0102/3"

            '------------$0200-02FF
        ElseIf ComboBox_WRAM.SelectedIndex = 36 Then
            二バイト目 = True
            アドレス1 = 0
            アドレス2 = 255
            中身 = 2
            検索ワーク = "OBJ"
            '------------$0300-03FF
        ElseIf ComboBox_WRAM.SelectedIndex = 37 Then
            二バイト目 = True
            アドレス1 = 0
            アドレス2 = 255
            中身 = 3
            検索ワーク = "VRAM"
        End If

        ' Only lists 1 and 2 are scanned; the loop index i + 1 becomes the list number in each
        ' result row.
        Dim ListViewワーク(1) As ListView
        ListViewワーク(0) = ListView_リスト1_アセンブラ表示
        ListViewワーク(1) = ListView_リスト2_アセンブラ表示

        検索毎クリア()

        For i As Integer = 0 To 1 Step 1
            For Each lv As ListViewItem In ListViewワーク(i).Items
                ' Column 0 holds the listing address and column 1 the instruction bytes as
                ' space-separated two-digit hex, so the length tells the instruction size: 5
                ' characters for two bytes, 8 for three.
                Dim アドレス As String = lv.SubItems(0).Text
                Dim コード As String = lv.SubItems(1).Text

                ' One-byte instructions and any other length fall through with no check.
                If コード.Length = 5 Then

                    ' Two-byte forms carry only a low-byte address, so they are checked only when
                    ' the target lies in page zero.
                    If 二バイト目 = False Then

                        ' Characters 0-1 are the opcode and 3-4 the operand; Convert.ToInt32 with
                        ' base 16 throws on non-hex text, which the button handler catches.
                        Dim ワーク1 As Integer = Convert.ToInt32(コード.Substring(0, 2), 16)
                        Dim ワーク As Integer = Convert.ToInt32(コード.Substring(3, 2), 16)

                        '逆アセンブルの書き方が2パターンある""JMP $0011"とか"JMPL $001001"
                        Select Case ワーク1
                            ' Listed opcodes take a one-byte zero-page operand (zp, zp,X, zp,Y,
                            ' (zp,X) or (zp),Y). Matching cases have empty bodies and just leave
                            ' the Select for the range test, while immediate and branch opcodes go
                            ' to KY and are skipped, so "A9 05" is never reported as $0005.
                            Case &H1, &H5, &H6, &H11, &H15, &H16, &H21, &H24, &H25, &H26, &H31, &H35, &H36, &H41, &H45, &H46, &H51, &H55, &H56, &H61, &H65, &H66
                            Case &H71, &H75, &H76, &H81, &H84, &H85, &H86, &H91, &H94, &H95, &H96
                            Case &HA1, &HA4, &HA5, &HA6, &HB1, &HB4, &HB5, &HB6
                            Case &HC1, &HC4, &HC5, &HC6, &HD1, &HD5, &HD6
                            Case &HE1, &HE4, &HE5, &HE6, &HF1, &HF5, &HF6

                        Case Else
                                GoTo KY
                        End Select

                        ' Example: "A5 F5" with index 20 gives range 245..245; 0xF5 = 245 matches
                        ' and the label becomes "00F5". For "A5 05", Hex gives "5" and PadLeft
                        ' makes "05", so the label is "0005".
                        If ワーク >= アドレス1 AndAlso ワーク <= アドレス2 Then
                            結果 = True
                            検索ワーク = "00" + Hex(ワーク).PadLeft(2, "0")

                            Dim itX(1) As String
                            itX(0) = アドレス
                            ' The second column reads like "L1:00F5" for a hit in list 1.
                            itX(1) = "L" + CStr(i + 1) + ":" + 検索ワーク
                            Dim it As String() = itX
                            Dim lvi As New ListViewItem(it)

                            ' Hits are appended in scan order: all of list 1 first, then list 2.
                            ListView_ROMアドレス検索.Items.Add(lvi)
                        End If

' Skipped two-byte opcodes resume here and move on to the next item.
KY:
                    End If

                ElseIf コード.Length() = 8 Then  '"&H20 &H07 &H82"

                    ' Bytes sit at characters 0-1, 3-4 and 6-7: opcode, operand low byte, operand
                    ' high byte.
                    Dim コード1 As Integer = Convert.ToInt32(コード.Substring(0, 2), 16)
                    Dim コード2 As Integer = Convert.ToInt32(コード.Substring(3, 2), 16)
                    Dim コード3 As Integer = Convert.ToInt32(コード.Substring(6, 2), 16)


                    ' Listed opcodes are absolute, absolute,X and absolute,Y data accesses; JMP
                    ' and JSR are not in the list, so jump and call targets are never reported.
                    ' Any other opcode goes to KY2.
                    Select Case コード1
                        Case &HD, &HE, &H19, &H1D, &H1E, &H2C, &H2D, &H2E, &H39, &H3D, &H3E, &H4D, &H4E, &H59, &H5D, &H5E
                            Case &H6D, &H6E, &H79, &H7D, &H7E, &H8C, &H8D, &H8E, &H99, &H9D
                        Case &HAC, &HAD, &HAE, &HB9, &HBC, &HBD, &HBE
                            Case &HCC, &HCD, &HCE, &HD9, &HDD, &HDE
                            Case &HEC, &HED, &HEE, &HF9, &HFD, &HFE

                        Case Else
                            GoTo KY2
                    End Select

                    ' This check runs whatever 二バイト目 holds, so a zero-page target such as $0005
                    ' also matches the absolute form "8D 05 00": コード2 = 5 lies in 5..5 and コード3 =
                    ' 0 equals 中身.
                    If コード2 >= アドレス1 AndAlso コード2 <= アドレス2 Then
                        ' The label is high byte then low byte: for "8D 00 03" with index 37,
                        ' Hex(3) and Hex(0) pad to "03" and "00", giving "0300".
                        If コード3 = 中身 Then
                            結果 = True

                            検索ワーク = Hex(コード3).PadLeft(2, "0") + Hex(コード2).PadLeft(2, "0")

                            Dim itX(1) As String
                            itX(0) = アドレス
                            itX(1) = "L" + CStr(i + 1) + ":" + 検索ワーク
                            Dim it As String() = itX
                            Dim lvi As New ListViewItem(it)

                            ListView_ROMアドレス検索.Items.Add(lvi)
                        End If
                    End If

' Skipped three-byte opcodes resume here.
KY2:
                End If

            Next
        Next

        ' 検索ワーク changes only on a hit, so the no-hit row shows the label the selection set, for
        ' example "なし" beside "$000A/B"; when there are hits, no such row is added.
        If 結果 = False Then
            Dim itX(1) As String
            itX(0) = "なし"
            itX(1) = 検索ワーク
            Dim it1 As String() = itX
            Dim lvi As New ListViewItem(it1)

            ListView_ROMアドレス検索.Items.Add(lvi)
        End If
    End Sub


End Class
