' Searches the bytes in ArDataPCE for Z80 I/O instructions and lists every offset where one occurs
' in ListView_ROMアドレス検索. MSX_IO_combo fills ComboBox_INOUT with port numbers, port ranges and
' mnemonics. IO検索 turns the selected index into a search mode, a byte range and a label, then
' scans the array once. The two methods are linked by index alone, so the order of the Add calls
' in MSX_IO_combo must match the ElseIf chain in IO検索 entry for entry. MSX_BANK_combo fills
' ComboBox_bank with bank-switch address choices in the same header-and-entry layout.
Imports System.Text

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "MSX IO 検索コンボ"
    ''' <summary>
    ''' Appends to the existing items rather than replacing them, so a second call duplicates the
    ''' whole list. Indices 0 and 62 are section headers, 1 to 61 are ports or port ranges, and 63
    ''' to 88 are mnemonics; each position is the number IO検索 tests for.
    ''' </summary>
    Sub MSX_IO_combo()

        ' Every Add in this block goes to the same Items collection. Inserting, removing or moving
        ' an entry shifts all later indices and makes IO検索 search for the wrong pattern.
        With ComboBox_INOUT.Items
            ' Index 0 is a header that IO検索 has no branch for, so selecting it searches nothing.
            .Add("====== I/O Port ======")
            ' The hex port or range before the colon is display text only. IO検索 hard-codes the
            ' same numbers in CD1 and CD2, so editing the text here does not change what is
            ' searched.
            .Add("7C   :YM2413_INDEX")
            .Add("7D   :YM2413_DATA")
            .Add("7C-7D:ALL-YM2413")
            .Add("80   :8251_DATA")
            .Add("81   :8251_STATUS")
            .Add("82   :8251_STA_READ")
            .Add("80-82:8251")
            .Add("84-85:8253")
            ' Index 9, the range 80-87, overlaps indices 4 to 8 and also covers ports $83, $86 and
            ' $87, which have no entry of their own.
            .Add("80-87:RS232")
            .Add("88-8B:VDP_IO_PORT")
            .Add("8C-8D:MODEM")
            .Add("90   :PRINTER_OUT")
            .Add("91   :PRINTER_DATA")
            .Add("90-91:PRINTER")
            .Add("98   :VDP_VRAM")
            .Add("99   :VDP_COMMAND")
            .Add("9A   :VDP_PALETTE")
            .Add("9B   :VDP_REG")
            .Add("98-9B:VDP")
            .Add("A0   :PSG_ADD_LATCH")
            .Add("A1   :PSG_WRITE")
            .Add("A2   :PSG_READ")
            .Add("A0-A2:PSG")
            .Add("A8   :P_PORT_A")
            .Add("A9   :P_PORT_B")
            .Add("AA   :P_PORT_C")
            .Add("AB   :P_PORT_MODE")
            .Add("A8-AB:P_POR")
            .Add("B0   :S_P_PORT_A")
            .Add("B1   :S_P_PORT_B")
            .Add("B2   :S_P_PORT_C")
            .Add("B3   :S_P_PORT_MODE")
            .Add("B0-B3:S_P_PORT")
            .Add("B4   :CLOCK_IC_ADD")
            .Add("B5   :CLOCK_IC_DATA")
            .Add("B4-B5:CLOCK_IC")
            .Add("B8   :LIGHT_PEN_WR")
            .Add("B9   :LIGHT_PEN_WR")
            .Add("BA   :LIGHT_PEN_WR")
            .Add("BB   :LIGHT_PEN_R")
            .Add("B8-BB:LIGHT_PEN")
            .Add("BC   :VHD_PORTA")
            .Add("BD   :VHD_PORTB")
            .Add("BE   :VHD_PORTC")
            .Add("BF   :VHD_MODE")
            .Add("BC-BF:VHD")
            ' Indices 47 to 49 and 53 are ranges with no single-port entries, so each of them
            ' reports hits on any port inside the range.
            .Add("C0-C1:MSX_AUDIO")
            .Add("C8-CF:MSX_INTERFACE")
            .Add("D0-D7:F_DISK_CONTROL")
            .Add("D8   :KANJI_Lo")
            .Add("D9   :KANJI_Hi")
            .Add("D8-D9:KANJI")
            .Add("E5-E7:MSX_ENGINE")
            .Add("F5   :SYSTEM_CONTROLL")
            .Add("F6   :COLOR_BUS")
            .Add("F7   :AUDIO/VIDEO")
            .Add("FC   :RAM_BANK$0000")
            .Add("FD   :RAM_BANK$4000")
            .Add("FE   :RAM_BANK$8000")
            .Add("FF   :RAM_BANK$C000")
            .Add("FC-FF:RAM_BANK")


            ' Index 62 is the second header. Like index 0, it leaves the search mode at 0 in IO検索.
            .Add("==== ニーモニック ====")
            ' Indices 63 to 69 are the single-register OUT (C),r forms, and index 70, the B-A
            ' entry, stands for all seven at once.
            .Add("OUT (C),B")
            .Add("OUT (C),C")
            .Add("OUT (C),D")
            .Add("OUT (C),E")
            .Add("OUT (C),H")
            .Add("OUT (C),L")
            .Add("OUT (C),A")
            .Add("OUT (C),B-A")
            ' Indices 71 to 77 are the single-register IN r,(C) forms, and index 78 searches all
            ' seven.
            .Add("IN B,(C)")
            .Add("IN C,(C)")
            .Add("IN D,(C)")
            .Add("IN E,(C)")
            .Add("IN H,(C)")
            .Add("IN L,(C)")
            .Add("IN A,(C)")
            .Add("IN B-A,(C)")

            ' Indices 79 to 82 are the block outputs and 83 searches all four of them; indices 84
            ' to 87 are the block inputs and 88 searches all four.
            .Add("OUTI")
            .Add("OUTD")
            .Add("OTIR")
            .Add("OTDR")
            .Add("OUTI-DR")
            .Add("INI")
            .Add("IND")
            .Add("INIR")
            .Add("INDR")
            .Add("INI-DR")

        End With
        ' Leaves the first header selected, so a search run before the user picks an entry adds no
        ' result rows.
        ComboBox_INOUT.SelectedIndex = 0
    End Sub
#End Region
#Region "I/Oポート検索"
    ''' <summary>
    ''' Works in two steps. The ElseIf chain maps ComboBox_INOUT.SelectedIndex to a mode, an
    ''' inclusive byte range CD1..CD2, a prefix byte cd where needed, and a label code. A single
    ''' pass over ArDataPCE for that mode then adds a row per hit, or one なし row when nothing
    ''' matched. Matching is on raw bytes with no disassembly, so bytes that are data, or that are
    ''' the operand of another instruction, are reported as well. Each reported address is a
    ''' position in the array.
    ''' </summary>
    Sub IO検索()

        Call 検索毎クリア()

        Dim cd As Int32
        Dim CD1 As Int32
        Dim CD2 As Int32
        Dim I As Int32
        Dim code As String
        ' flg becomes True on the first hit and decides after the scan whether the なし row is
        ' needed.
        Dim flg As Boolean = False
        ' mode stays 0 for indices 0 and 62, for -1 when nothing is selected, and for any index
        ' the chain does not list. No branch below handles 0, so in those cases no rows are added.
        Dim mode As Int32 = 0

        ' code is only the label shown in the result rows and plays no part in matching.
        code = ""
        ' Port selections, indices 1 to 61, all use mode 4. CD1 and CD2 are the lowest and highest
        ' port to accept, and they are equal when a single port is chosen.
        If ComboBox_INOUT.SelectedIndex = 1 Then
            CD1 = &H7C
            CD2 = &H7C
            code = "$7C"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 2 Then
            CD1 = &H7D
            CD2 = &H7D
            code = "$7D"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 3 Then
            CD1 = &H7C
            CD2 = &H7D
            code = "$7C-7D"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 4 Then
            CD1 = &H80
            CD2 = &H80
            code = "$80"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 5 Then
            CD1 = &H81
            CD2 = &H81
            code = "$81"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 6 Then
            CD1 = &H82
            CD2 = &H82
            code = "$82"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 7 Then
            CD1 = &H80
            CD2 = &H82
            code = "$80-82"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 8 Then
            CD1 = &H84
            CD2 = &H85
            code = "$84-85"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 9 Then
            ' $80 to $87 is checked as one inclusive range, so an access to port $81 is reported
            ' here as well as under indices 5 and 7.
            CD1 = &H80
            CD2 = &H87
            code = "$80-87"
            mode = 4



        ElseIf ComboBox_INOUT.SelectedIndex = 10 Then
            CD1 = &H88
            CD2 = &H8B
            code = "$88-8B"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 11 Then
            CD1 = &H8C
            CD2 = &H8D
            code = "$8C-8D"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 12 Then
            CD1 = &H90
            CD2 = &H90
            code = "$90"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 13 Then
            CD1 = &H91
            CD2 = &H91
            code = "$91"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 14 Then
            CD1 = &H90
            CD2 = &H91
            code = "$90-91"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 15 Then
            CD1 = &H98
            CD2 = &H98
            code = "$98"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 16 Then
            CD1 = &H99
            CD2 = &H99
            code = "$99"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 17 Then
            CD1 = &H9A
            CD2 = &H9A
            code = "$9A"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 18 Then
            CD1 = &H9B
            CD2 = &H9B
            code = "$9B"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 19 Then
            CD1 = &H98
            CD2 = &H9B
            code = "$98-9B"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 20 Then
            CD1 = &HA0
            CD2 = &HA0
            code = "$A0"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 21 Then
            CD1 = &HA1
            CD2 = &HA1
            code = "$A1"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 22 Then
            CD1 = &HA2
            CD2 = &HA2
            code = "$A2"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 23 Then
            CD1 = &HA0
            CD2 = &HA2
            code = "$A0-A2"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 24 Then
            CD1 = &HA8
            CD2 = &HA8
            code = "$A8"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 25 Then
            CD1 = &HA9
            CD2 = &HA9
            code = "$A9"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 26 Then
            CD1 = &HAA
            CD2 = &HAA
            code = "$AA"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 27 Then
            CD1 = &HAB
            CD2 = &HAB
            code = "$AB"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 28 Then
            CD1 = &HA8
            CD2 = &HAB
            code = "$A8-AB"
            mode = 4

        ElseIf ComboBox_INOUT.SelectedIndex = 29 Then
            CD1 = &HB0
            CD2 = &HB0
            code = "$B0"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 30 Then
            CD1 = &HB1
            CD2 = &HB1
            code = "$B1"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 31 Then
            CD1 = &HB2
            CD2 = &HB2
            code = "$B2"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 32 Then
            CD1 = &HB3
            CD2 = &HB3
            code = "$B3"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 33 Then
            CD1 = &HB0
            CD2 = &HB3
            code = "$B0-B3"
            mode = 4


        ElseIf ComboBox_INOUT.SelectedIndex = 34 Then
            CD1 = &HB4
            CD2 = &HB4
            code = "$B4"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 35 Then
            CD1 = &HB5
            CD2 = &HB5
            code = "$B5"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 36 Then
            CD1 = &HB4
            CD2 = &HB5
            code = "$B4-B5"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 37 Then
            CD1 = &HB8
            CD2 = &HB8
            code = "$B8"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 38 Then
            CD1 = &HB9
            CD2 = &HB9
            code = "$B9"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 39 Then
            CD1 = &HBA
            CD2 = &HBA
            code = "$BA"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 40 Then
            CD1 = &HBB
            CD2 = &HBB
            code = "$BB"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 41 Then
            CD1 = &HB8
            CD2 = &HBB
            code = "$B8-BB"
            mode = 4

        ElseIf ComboBox_INOUT.SelectedIndex = 42 Then
            CD1 = &HBC
            CD2 = &HBC
            code = "$BC"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 43 Then
            CD1 = &HBD
            CD2 = &HBD
            code = "$BD"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 44 Then
            CD1 = &HBE
            CD2 = &HBE
            code = "$BE"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 45 Then
            CD1 = &HBF
            CD2 = &HBF
            code = "$BF"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 46 Then
            CD1 = &HBC
            CD2 = &HBF
            code = "$BC-BF"
            mode = 4

        ElseIf ComboBox_INOUT.SelectedIndex = 47 Then
            CD1 = &HC0
            CD2 = &HC1
            code = "$C0-C1"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 48 Then
            CD1 = &HC8
            CD2 = &HCF
            code = "$C8-CF"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 49 Then
            CD1 = &HD0
            CD2 = &HD7
            code = "$D0-D7"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 50 Then
            CD1 = &HD8
            CD2 = &HD8
            code = "$D8"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 51 Then
            CD1 = &HD9
            CD2 = &HD9
            code = "$D9"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 52 Then
            CD1 = &HD8
            CD2 = &HD9
            code = "$D8-D9"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 53 Then
            CD1 = &HE5
            CD2 = &HE7
            code = "$E5-E7"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 54 Then
            CD1 = &HF5
            CD2 = &HF5
            code = "$F5"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 55 Then
            CD1 = &HF6
            CD2 = &HF6
            code = "$F6"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 56 Then
            CD1 = &HF7
            CD2 = &HF7
            code = "$F7"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 57 Then
            CD1 = &HFC
            CD2 = &HFC
            code = "$FC"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 58 Then
            CD1 = &HFD
            CD2 = &HFD
            code = "$FD"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 59 Then
            CD1 = &HFE
            CD2 = &HFE
            code = "$FE"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 60 Then
            CD1 = &HFF
            CD2 = &HFF
            code = "$FF"
            mode = 4
        ElseIf ComboBox_INOUT.SelectedIndex = 61 Then
            ' Index 61 is the last port entry. Index 62 is the mnemonic header and has no branch,
            ' so the chain jumps from 61 to 63.
            CD1 = &HFC
            CD2 = &HFF
            code = "$FC-FF"
            mode = 4
            '====================

        ElseIf ComboBox_INOUT.SelectedIndex = 63 Then
            '"OUT (C),B"
            cd = &HED
            ' Mnemonic selections match the two-byte Z80 form &HED followed by a second byte. For
            ' IN r,(C) that byte is &H40 plus 8 times the register code (B 0, C 1, D 2, E 3, H 4,
            ' L 5, A 7), and OUT (C),r is one higher. So OUT (C),B is &H41, and OUT (C),A is &H40
            ' + &H38 + 1 = &H79.
            CD1 = &H41
            CD2 = &H41
            code = "OUT (C),B"
            ' mode 1 compares the byte after cd with CD1..CD2. Every mode 1 branch sets both
            ' bounds to the same value, so exactly one opcode is searched.
            mode = 1
        ElseIf ComboBox_INOUT.SelectedIndex = 64 Then
            '"OUT (C),C"
            cd = &HED
            CD1 = &H49
            CD2 = &H49
            code = "OUT (C),C"
            mode = 1
        ElseIf ComboBox_INOUT.SelectedIndex = 65 Then
            '"OUT (C),D"
            cd = &HED
            CD1 = &H51
            CD2 = &H51
            code = "OUT (C),D"
            mode = 1
        ElseIf ComboBox_INOUT.SelectedIndex = 66 Then
            '"OUT (C),E"
            cd = &HED
            CD1 = &H59
            CD2 = &H59
            code = "OUT (C),E"
            mode = 1
        ElseIf ComboBox_INOUT.SelectedIndex = 67 Then
            '"OUT (C),H"
            cd = &HED
            CD1 = &H61
            CD2 = &H61
            code = "OUT (C),H"
            mode = 1
        ElseIf ComboBox_INOUT.SelectedIndex = 68 Then
            '"OUT (C),L"
            cd = &HED
            CD1 = &H69
            CD2 = &H69
            code = "OUT (C),L"
            mode = 1
        ElseIf ComboBox_INOUT.SelectedIndex = 69 Then
            '"OUT (C),A"
            cd = &HED
            CD1 = &H79
            CD2 = &H79
            code = "OUT (C),A"
            mode = 1
        ElseIf ComboBox_INOUT.SelectedIndex = 70 Then
            '"OUT (C),B-A"
            code = "OUT ALL"
            ' mode 3 lists the seven OUT (C),r second bytes itself, so cd, CD1 and CD2 are not set
            ' for this entry.
            mode = 3
            '=========================
        ElseIf ComboBox_INOUT.SelectedIndex = 71 Then
            '"IN B,(C)"
            cd = &HED
            ' IN B,(C) is register code 0, so its second byte is &H40 + 8 * 0 = &H40.
            CD1 = &H40
            CD2 = &H40
            code = "IN B,(C)"
            mode = 1
        ElseIf ComboBox_INOUT.SelectedIndex = 72 Then
            '"IN C,(C)"
            cd = &HED
            CD1 = &H48
            CD2 = &H48
            code = "IN C,(C)"
            mode = 1
        ElseIf ComboBox_INOUT.SelectedIndex = 73 Then
            '"IN D,(C)"
            cd = &HED
            CD1 = &H50
            CD2 = &H50
            code = "IN D,(C)"
            mode = 1
        ElseIf ComboBox_INOUT.SelectedIndex = 74 Then
            '"IN E,(C)"
            cd = &HED
            CD1 = &H58
            CD2 = &H58
            code = "IN E,(C)"
            mode = 1
        ElseIf ComboBox_INOUT.SelectedIndex = 75 Then
            '"IN H,(C)"
            cd = &HED
            CD1 = &H60
            CD2 = &H60
            code = "IN H,(C)"
            mode = 1
        ElseIf ComboBox_INOUT.SelectedIndex = 76 Then
            '"IN L,(C)"
            cd = &HED
            CD1 = &H68
            CD2 = &H68
            code = "IN L,(C)"
            mode = 1
        ElseIf ComboBox_INOUT.SelectedIndex = 77 Then
            '"IN A,(C)"
            cd = &HED
            CD1 = &H78
            CD2 = &H78
            code = "IN A,(C)"
            mode = 1
        ElseIf ComboBox_INOUT.SelectedIndex = 78 Then
            '"IN B-A,(C)"
            code = "IN ALL"
            ' mode 2 is the IN counterpart of mode 3 and, like it, ignores cd, CD1 and CD2.
            mode = 2
            '=========================
        ElseIf ComboBox_INOUT.SelectedIndex = 79 Then
            '"OUTI"
            cd = &HED
            ' Block I/O second bytes: bit 0 set means output, +8 means decrement, +&H10 means
            ' repeat. So OUTI &HA3, OUTD &HAB, OTIR &HB3, OTDR &HBB, and the inputs are the same
            ' values minus 1.
            CD1 = &HA3
            CD2 = &HA3
            code = "OUTI"
            mode = 1
        ElseIf ComboBox_INOUT.SelectedIndex = 80 Then
            '"OUTD"
            cd = &HED
            CD1 = &HAB
            CD2 = &HAB
            code = "OUTD"
            mode = 1
        ElseIf ComboBox_INOUT.SelectedIndex = 81 Then
            '"OTIR"
            cd = &HED
            CD1 = &HB3
            CD2 = &HB3
            code = "OTIR"
            mode = 1
        ElseIf ComboBox_INOUT.SelectedIndex = 82 Then
            '"OTDR"
            cd = &HED
            CD1 = &HBB
            CD2 = &HBB
            code = "OTDR"
            mode = 1
        ElseIf ComboBox_INOUT.SelectedIndex = 83 Then
            '"OUTI-DR ALL"
            code = "OUTI-DR ALL"
            ' mode 31 checks the four block-output second bytes itself and labels every hit
            ' OUTI-DR ALL.
            mode = 31
            '=========================

        ElseIf ComboBox_INOUT.SelectedIndex = 84 Then
            '"INI"
            cd = &HED
            CD1 = &HA2
            CD2 = &HA2
            code = "INI"
            mode = 1
        ElseIf ComboBox_INOUT.SelectedIndex = 85 Then
            '"IND"
            cd = &HED
            CD1 = &HAA
            CD2 = &HAA
            code = "IND"
            mode = 1
        ElseIf ComboBox_INOUT.SelectedIndex = 86 Then
            '"INIR"
            cd = &HED
            CD1 = &HB2
            CD2 = &HB2
            code = "INIR"
            mode = 1
        ElseIf ComboBox_INOUT.SelectedIndex = 87 Then
            '"INDR"
            cd = &HED
            CD1 = &HBA
            CD2 = &HBA
            code = "INDR"
            mode = 1
        ElseIf ComboBox_INOUT.SelectedIndex = 88 Then
            '"INI-DR ALL"
            code = "INI-DR ALL"
            ' mode 21 does the same for the four block-input second bytes.
            mode = 21

        End If

        'mode = 21,31 INI-DR,OUTI-DR

        If mode = 1 Then

            ' The loop stops at Length - 2 so that I + 1 is always a valid index. An array of zero
            ' or one byte makes the loop run no times and ends with the なし row. For example, bytes
            ' ED 78 at offset &H1234 with index 77 selected give the row 001234, IN A,(C); the
            ' offset is that of the ED byte.
            For I = 0 To ArDataPCE.Length - 2
                'ONE
                If ArDataPCE(I) = cd And ArDataPCE(I + 1) >= CD1 And ArDataPCE(I + 1) <= CD2 Then
                    flg = True
                    Dim LVI(1) As String
                    ' Hex gives uppercase digits with no prefix, padded to six places, so offset
                    ' 4660 shows as 001234. Offsets of &H1000000 or more print seven or more
                    ' digits, because PadLeft never shortens a string.
                    LVI(0) = Hex(I).PadLeft(6, "0"c)

                    LVI(1) = code
                    ListView_ROMアドレス検索.Items.Add(New ListViewItem(LVI))
                End If
            Next

            ' A single なし row stands for an empty result, so a search that ran never leaves the
            ' list without a row of its own.
            If flg = False Then
                Dim LVI(1) As String
                LVI(0) = "なし"
                LVI(1) = code
                ListView_ROMアドレス検索.Items.Add(New ListViewItem(LVI))
            End If

        ElseIf mode = 2 Then

            For I = 0 To ArDataPCE.Length - 2
                'ALL
                If ArDataPCE(I) = &HED Then

                    ' These are the seven IN r,(C) second bytes, &H40 plus 8 times the code for B,
                    ' C, D, E, H, L and A. Every hit gets the same label, IN ALL, so the row does
                    ' not show which register matched.
                    If ArDataPCE(I + 1) = &H40 Or
                        ArDataPCE(I + 1) = &H48 Or
                        ArDataPCE(I + 1) = &H50 Or
                        ArDataPCE(I + 1) = &H58 Or
                        ArDataPCE(I + 1) = &H60 Or
                        ArDataPCE(I + 1) = &H68 Or
                        ArDataPCE(I + 1) = &H78 Then
                        flg = True
                        Dim LVI(1) As String
                        LVI(0) = Hex(I).PadLeft(6, "0"c)

                        LVI(1) = code
                        ListView_ROMアドレス検索.Items.Add(New ListViewItem(LVI))
                    End If

                End If
            Next

            If flg = False Then
                Dim LVI(1) As String
                LVI(0) = "なし"
                LVI(1) = code
                ListView_ROMアドレス検索.Items.Add(New ListViewItem(LVI))
            End If

        ElseIf mode = 21 Then

            For I = 0 To ArDataPCE.Length - 2
                'ALL
                If ArDataPCE(I) = &HED Then

                    ' INI, IND, INIR and INDR. As in mode 2, one shared label is used, so the four
                    ' are not told apart in the list.
                    If ArDataPCE(I + 1) = &HA2 Or
                        ArDataPCE(I + 1) = &HAA Or
                        ArDataPCE(I + 1) = &HB2 Or
                        ArDataPCE(I + 1) = &HBA Then
                        flg = True
                        Dim LVI(1) As String
                        LVI(0) = Hex(I).PadLeft(6, "0"c)

                        LVI(1) = code
                        ListView_ROMアドレス検索.Items.Add(New ListViewItem(LVI))
                    End If

                End If
            Next

            If flg = False Then
                Dim LVI(1) As String
                LVI(0) = "なし"
                LVI(1) = code
                ListView_ROMアドレス検索.Items.Add(New ListViewItem(LVI))
            End If
        ElseIf mode = 3 Then

            For I = 0 To ArDataPCE.Length - 2
                'ALL
                If ArDataPCE(I) = &HED Then

                    ' These are the OUT (C),r forms, each one the matching mode 2 value plus 1,
                    ' e.g. &H40 becomes &H41.
                    If ArDataPCE(I + 1) = &H41 Or
                        ArDataPCE(I + 1) = &H49 Or
                        ArDataPCE(I + 1) = &H51 Or
                        ArDataPCE(I + 1) = &H59 Or
                        ArDataPCE(I + 1) = &H61 Or
                        ArDataPCE(I + 1) = &H69 Or
                        ArDataPCE(I + 1) = &H79 Then
                        flg = True
                        Dim LVI(1) As String
                        LVI(0) = Hex(I).PadLeft(6, "0"c)

                        LVI(1) = code
                        ListView_ROMアドレス検索.Items.Add(New ListViewItem(LVI))
                    End If

                End If
            Next

            If flg = False Then
                Dim LVI(1) As String
                LVI(0) = "なし"
                LVI(1) = code
                ListView_ROMアドレス検索.Items.Add(New ListViewItem(LVI))
            End If

        ElseIf mode = 31 Then

            ' Same scan as mode 21 but for the output block instructions. The test against &HED
            ' runs first, so the second byte is only read after a prefix match.
            For I = 0 To ArDataPCE.Length - 2
                'ALL
                If ArDataPCE(I) = &HED Then

                    ' The block output bytes OUTI, OUTD, OTIR, OTDR, as in the single branches
                    ' 79 to 82.
                    If ArDataPCE(I + 1) = &HA3 Or
                        ArDataPCE(I + 1) = &HAB Or
                        ArDataPCE(I + 1) = &HB3 Or
                        ArDataPCE(I + 1) = &HBB Then
                        flg = True
                        Dim LVI(1) As String
                        LVI(0) = Hex(I).PadLeft(6, "0"c)

                        LVI(1) = code
                        ListView_ROMアドレス検索.Items.Add(New ListViewItem(LVI))
                    End If
                End If
            Next

            If flg = False Then
                Dim LVI(1) As String
                LVI(0) = "なし"
                LVI(1) = code
                ListView_ROMアドレス検索.Items.Add(New ListViewItem(LVI))
            End If

        ElseIf mode = 4 Then
            ' Port search. &HD3 is the Z80 OUT (n),A opcode and &HDB is IN A,(n), each followed by
            ' the port byte n. A hit is either opcode whose next byte lies in CD1..CD2 inclusive.
            For I = 0 To ArDataPCE.Length - 2

                If ArDataPCE(I) = &HD3 OrElse ArDataPCE(I) = &HDB Then
                    If ArDataPCE(I + 1) >= CD1 And ArDataPCE(I + 1) <= CD2 Then
                        flg = True
                        ' code is overwritten with the port actually found, so a range search
                        ' shows which port each hit used. For example, D3 99 at offset &H4010 with
                        ' index 19 (98-9B) gives the row 004010, $99-W. Ports below &H10 are
                        ' padded, so 7 shows as $07.
                        code = "$" & Hex(ArDataPCE(I + 1)).PadLeft(2, "0"c)

                        ' -W marks the OUT opcode &HD3, which writes to the port; the else branch
                        ' marks the IN opcode &HDB, which reads it, with -R.
                        If ArDataPCE(I) = &HD3 Then

                            Dim LVI(1) As String
                            LVI(0) = Hex(I).PadLeft(6, "0"c)
                            LVI(1) = code & "-W"
                            ListView_ROMアドレス検索.Items.Add(New ListViewItem(LVI))
                        Else
                            Dim LVI(1) As String
                            LVI(0) = Hex(I).PadLeft(6, "0"c)
                            LVI(1) = code & "-R"
                            ListView_ROMアドレス検索.Items.Add(New ListViewItem(LVI))
                        End If
                    End If
                End If
            Next

            ' When nothing matched, code still holds the label set by the ElseIf chain, e.g.
            ' $80-82, because only a hit overwrites it.
            If flg = False Then
                Dim LVI(1) As String
                LVI(0) = "なし"
                LVI(1) = code
                ListView_ROMアドレス検索.Items.Add(New ListViewItem(LVI))
            End If

        End If
    End Sub
#End Region
#Region "MSX BANK 検索 コンボ"
    ''' <summary>
    ''' Fills ComboBox_bank with bank-switch address choices grouped by mapper type. Each group is
    ''' led by a header and followed by an empty string as a spacer. Like MSX_IO_combo, it appends
    ''' to the list, so a second call duplicates every item. Headers and spacers take indices 0, 6,
    ''' 7, 11, 12, 16, 17, 24 and 25, so the entries that name an area are 1-5, 8-10, 13-15, 18-23
    ''' and 26.
    ''' </summary>
    Sub MSX_BANK_combo()

        With ComboBox_bank.Items
            .Add("=====  ASCII 8K =====")
            ' The text before the parentheses is a bank address. The parentheses hold a single
            ' address or a range written in the same four-digit hex form.
            .Add("ROM 4000 (6000-67FF)")
            .Add("ROM 6000 (6800-6FFF)")
            .Add("ROM 8000 (7000-7FFF)")
            .Add("ROM A000 (7800-7FFF)")
            ' This entry names two separate ranges in one item, so anything reading it gets both
            ' at once.
            .Add("RAM (4000-5FFF 8000-BFFF)")
            .Add("")
            .Add("===== ASCII 16K =====")
            .Add("ROM 4000 (6000-67FF)")
            .Add("ROM 8000 (7000-77FF)")
            .Add("RAM      (8000-BFFF)")
            .Add("")
            .Add("===== KONAMI 8K =====")
            .Add("ROM 6000 (6000)")
            .Add("ROM 8000 (8000)")
            .Add("ROM A000 (A000)")
            .Add("")
            .Add("=== KONAMI SCC 8K ===")
            .Add("ROM 4000 (5000-57FF)")
            .Add("ROM 6000 (7000-77FF)")
            .Add("ROM 8000 (9000-97FF)")
            .Add("ROM A000 (B000-B7FF)")
            .Add("RAM      (9800-AFFF)")
            .Add("SCC      (8000-87FF)")
            .Add("")
            .Add("======= OTHER =======")
            ' The last entry, index 26, covers the whole span 4000-BFFF in one item.
            .Add("ALL      (4000-BFFF)")

        End With
        ' Leaves the first header selected rather than having no selection, as MSX_IO_combo does
        ' for its own list.
        ComboBox_bank.SelectedIndex = 0
    End Sub
#End Region

End Class
