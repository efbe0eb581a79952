' Searches the loaded ROM byte array ArDataPCE for Z80 port input and output instructions, and
' keeps the search panel's controls enabled or disabled to match the chosen search mode.
' SEGA_combo fills ComboBox_レジスタ with a fixed list, and SEGA_検索 reads the selection back by its
' index, so the two must be edited together. SEGA_検索 turns the selected index into a first byte, a
' range for the second byte, a label and a scan mode. It then appends one ListView row per hit
' (the hex offset and a label), or a single なし row when nothing matched. The CheckedChanged and
' ValueChanged handlers only toggle Enabled and label text, and the clear button empties the
' result list.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the register combo in a fixed order, and SEGA_検索 identifies each entry only by its
    ''' position: for example, index 12 is DC and index 37 is OUT (C),B. Inserting or removing an
    ''' item therefore shifts every later mapping. Indices 0 and 36 are section headers that SEGA_検索
    ''' gives no scan mode, so searching on them adds no rows.
    ''' </summary>
    Sub SEGA_combo()
        ComboBox_レジスタ.Items.Add("====== I/O Port ======")
        ComboBox_レジスタ.Items.Add("00   :JOY/COUNTLY(GG)")
        ComboBox_レジスタ.Items.Add("01-06:?(GG)")
        ComboBox_レジスタ.Items.Add("3E   :RAM-BANK(MASTER)")
        ComboBox_レジスタ.Items.Add("3F   :CONTROL")
        ComboBox_レジスタ.Items.Add("7E   :V-COUNTER")
        ComboBox_レジスタ.Items.Add("7F   :H-COUNTER")
        ComboBox_レジスタ.Items.Add("7E-7F:COUNTER-ALL")
        ComboBox_レジスタ.Items.Add("7F   :PSG-W")
        ComboBox_レジスタ.Items.Add("BE   :VDP-DATA")
        ComboBox_レジスタ.Items.Add("BF   :VDP-CONTL")
        ComboBox_レジスタ.Items.Add("BE-BF:VDP-ALL")
        ComboBox_レジスタ.Items.Add("DC   :JOY1/SK1")
        ComboBox_レジスタ.Items.Add("DD   :JOY2/SK2/EX/C")
        ComboBox_レジスタ.Items.Add("DC-DD:JOYPAD-ALL")
        ComboBox_レジスタ.Items.Add("DE   :SK3/FG-JOY1")
        ComboBox_レジスタ.Items.Add("DF   :SK4/FG-JOY2")
        ComboBox_レジスタ.Items.Add("DC-DF:SK-1100-ALL")
        ComboBox_レジスタ.Items.Add("E0   :FG-JOY3")
        ComboBox_レジスタ.Items.Add("E1   :FG-JOY4")
        ComboBox_レジスタ.Items.Add("E2   :FG-JOY5")
        ComboBox_レジスタ.Items.Add("E3   :FG-JOY6")
        ComboBox_レジスタ.Items.Add("DE-E3:FG-2000-JOY-ALL")
        ComboBox_レジスタ.Items.Add("E4   :SF-7000-1")
        ComboBox_レジスタ.Items.Add("E5   :SF-7000-2")
        ComboBox_レジスタ.Items.Add("E6   :SF-7000-3")
        ComboBox_レジスタ.Items.Add("E7   :SF-7000-4")
        ComboBox_レジスタ.Items.Add("E8   :SF-7000-5")
        ComboBox_レジスタ.Items.Add("E9   :SF-7000-6")
        ComboBox_レジスタ.Items.Add("E4-E9:SF-7000-ALL")
        ComboBox_レジスタ.Items.Add("F0   :FM-70-1")
        ComboBox_レジスタ.Items.Add("F1   :FM-70-2")
        ComboBox_レジスタ.Items.Add("F2   :FM-70-3")
        ComboBox_レジスタ.Items.Add("F0-F2:FM-70-ALL")
        ComboBox_レジスタ.Items.Add("00-FF:OUT-ALL")
        ComboBox_レジスタ.Items.Add("00-FF:IN-ALL")
        ComboBox_レジスタ.Items.Add("==== ニーモニック ====")
        ComboBox_レジスタ.Items.Add("OUT (C),B")
        ComboBox_レジスタ.Items.Add("OUT (C),C")
        ComboBox_レジスタ.Items.Add("OUT (C),D")
        ComboBox_レジスタ.Items.Add("OUT (C),E")
        ComboBox_レジスタ.Items.Add("OUT (C),H")
        ComboBox_レジスタ.Items.Add("OUT (C),L")
        ComboBox_レジスタ.Items.Add("OUT (C),A")
        ComboBox_レジスタ.Items.Add("OUT (C),* (*:B-A ALL)")
        ComboBox_レジスタ.Items.Add("IN B,(C)")
        ComboBox_レジスタ.Items.Add("IN C,(C)")
        ComboBox_レジスタ.Items.Add("IN D,(C)")
        ComboBox_レジスタ.Items.Add("IN E,(C)")
        ComboBox_レジスタ.Items.Add("IN H,(C)")
        ComboBox_レジスタ.Items.Add("IN L,(C)")
        ComboBox_レジスタ.Items.Add("IN A,(C)")
        ComboBox_レジスタ.Items.Add("IN *,(C) (*:B-A ALL)")
        ComboBox_レジスタ.Items.Add("OUTI")
        ComboBox_レジスタ.Items.Add("OUTD")
        ComboBox_レジスタ.Items.Add("OTIR")
        ComboBox_レジスタ.Items.Add("OTDR")
        ComboBox_レジスタ.Items.Add("OUTI-DR")
        ComboBox_レジスタ.Items.Add("INI")
        ComboBox_レジスタ.Items.Add("IND")
        ComboBox_レジスタ.Items.Add("INIR")
        ComboBox_レジスタ.Items.Add("INDR")
        ComboBox_レジスタ.Items.Add("INI-DR")
        ' Starts on the first header, which produces no search results until another entry is
        ' chosen.
        ComboBox_レジスタ.SelectedIndex = 0
    End Sub

    Sub SEGA_検索()

        '========== POPUPメニューリセット ==========
        検索毎クリア()


        ' Holds the selection's label, which becomes the second column. In scan modes 1 and 2 it
        ' is overwritten with each hit's port, so the なし row shows the original label only when
        ' nothing was found.
        Dim 検索名$ = ""
        Dim i As Integer, f As Boolean
        ' ba is the byte that must come first, and l1..l2 is the inclusive range allowed for the
        ' byte after it. Modes that test fixed byte sets leave these at zero and never read them.
        Dim l1%, l2%, ba%
        ' cnt picks the scan below. 1 means ba followed by a byte in l1..l2. 2 means D3 or DB
        ' followed by a port in l1..l2. 3 and 4 mean ED followed by one of seven IN or OUT (C),r
        ' second bytes. 21 and 31 mean ED followed by one of four block input or output bytes. 0
        ' matches no branch, so nothing is added.
        Dim cnt% = 0

        ' Mode 2 entries set no ba because that scan hard-codes both D3 (OUT (n),A) and DB (IN
        ' A,(n)), so one port range finds reads and writes together.
        If ComboBox_レジスタ.SelectedIndex = 1 Then
            l1 = 0
            l2 = 0
            検索名 = "J/C"
            cnt = 2
        ElseIf ComboBox_レジスタ.SelectedIndex = 2 Then
            ' Any port from 01 to 06 inclusive matches this entry.
            l1 = 1
            l2 = 6
            検索名 = "?"
            cnt = 2
        ElseIf ComboBox_レジスタ.SelectedIndex = 3 Then
            ' These two entries give the ports in decimal: 62 is 3E and 63 is 3F.
            l1 = 62
            l2 = 62
            検索名 = "R-BANK"
            cnt = 2
        ElseIf ComboBox_レジスタ.SelectedIndex = 4 Then
            l1 = 63
            l2 = 63
            検索名 = "CTLY"
            cnt = 2
        ElseIf ComboBox_レジスタ.SelectedIndex = 5 Then
            ' The counters are searched only as reads, so ba is DB with scan mode 1. This entry
            ' matches only the pair DB 7E.
            ba = &HDB
            l1 = &H7E
            l2 = &H7E
            検索名 = "V-CNT"
            cnt = 1
        ElseIf ComboBox_レジスタ.SelectedIndex = 6 Then
            ba = &HDB
            l1 = &H7F
            l2 = &H7F
            検索名 = "H-CNT"
            cnt = 1
        ElseIf ComboBox_レジスタ.SelectedIndex = 7 Then
            ba = &HDB
            l1 = &H7E
            l2 = &H7F
            検索名 = "COUT-ALL"
            cnt = 1
        ElseIf ComboBox_レジスタ.SelectedIndex = 8 Then
            ' Port 7F is searched as a write here (D3 7F). That separates the PSG entry from the
            ' H-counter entry at index 6, which looks for DB 7F.
            ba = &HD3
            l1 = &H7F
            l2 = &H7F
            検索名 = "PSG"
            cnt = 1
        ElseIf ComboBox_レジスタ.SelectedIndex = 9 Then
            l1 = &HBE
            l2 = &HBE
            検索名 = "VDP-D"
            cnt = 2
        ElseIf ComboBox_レジスタ.SelectedIndex = 10 Then
            l1 = &HBF
            l2 = &HBF
            検索名 = "VDP-C"
            cnt = 2
        ElseIf ComboBox_レジスタ.SelectedIndex = 11 Then
            l1 = &HBE
            l2 = &HBF
            検索名 = "VDP-ALL"
            cnt = 2
        ElseIf ComboBox_レジスタ.SelectedIndex = 12 Then
            l1 = &HDC
            l2 = &HDC
            検索名 = "JOY1"
            cnt = 2
        ElseIf ComboBox_レジスタ.SelectedIndex = 13 Then
            l1 = &HDD
            l2 = &HDD
            検索名 = "JOY2"
            cnt = 2
        ElseIf ComboBox_レジスタ.SelectedIndex = 14 Then
            l1 = &HDC
            l2 = &HDD
            検索名 = "JOY1-2"
            cnt = 2
        ElseIf ComboBox_レジスタ.SelectedIndex = 15 Then
            l1 = &HDE
            l2 = &HDE
            検索名 = "SK3/FG1"
            cnt = 2
        ElseIf ComboBox_レジスタ.SelectedIndex = 16 Then
            l1 = &HDF
            l2 = &HDF
            検索名 = "SK4/FG2"
            cnt = 2
        ElseIf ComboBox_レジスタ.SelectedIndex = 17 Then
            l1 = &HDC
            l2 = &HDF
            検索名 = "SK-ALL"
            cnt = 2
        ElseIf ComboBox_レジスタ.SelectedIndex = 18 Then
            l1 = &HE0
            l2 = &HE0
            検索名 = "FG-JOY3"
            cnt = 2
        ElseIf ComboBox_レジスタ.SelectedIndex = 19 Then
            l1 = &HE1
            l2 = &HE1
            検索名 = "FG-JOY4"
            cnt = 2
        ElseIf ComboBox_レジスタ.SelectedIndex = 20 Then
            l1 = &HE2
            l2 = &HE2
            検索名 = "FG-JOY5"
            cnt = 2
        ElseIf ComboBox_レジスタ.SelectedIndex = 21 Then
            l1 = &HE3
            l2 = &HE3
            検索名 = "FG-JOY6"
            cnt = 2
        ElseIf ComboBox_レジスタ.SelectedIndex = 22 Then
            l1 = &HDE
            l2 = &HE3
            検索名 = "FG-ALL"
            cnt = 2
        ElseIf ComboBox_レジスタ.SelectedIndex = 23 Then
            l1 = &HE4
            l2 = &HE4
            検索名 = "SF1"
            cnt = 2
        ElseIf ComboBox_レジスタ.SelectedIndex = 24 Then
            l1 = &HE5
            l2 = &HE5
            検索名 = "SF2"
            cnt = 2
        ElseIf ComboBox_レジスタ.SelectedIndex = 25 Then
            l1 = &HE6
            l2 = &HE6
            検索名 = "SF3"
            cnt = 2
        ElseIf ComboBox_レジスタ.SelectedIndex = 26 Then
            l1 = &HE7
            l2 = &HE7
            検索名 = "SF4"
            cnt = 2
        ElseIf ComboBox_レジスタ.SelectedIndex = 27 Then
            l1 = &HE8
            l2 = &HE8
            検索名 = "SF5"
            cnt = 2
        ElseIf ComboBox_レジスタ.SelectedIndex = 28 Then
            l1 = &HE9
            l2 = &HE9
            検索名 = "SF6"
            cnt = 2
        ElseIf ComboBox_レジスタ.SelectedIndex = 29 Then
            l1 = &HE4
            l2 = &HE9
            検索名 = "SF-7000"
            cnt = 2
        ElseIf ComboBox_レジスタ.SelectedIndex = 30 Then
            l1 = &HF0
            l2 = &HF0
            検索名 = "FM-70-1"
            cnt = 2
        ElseIf ComboBox_レジスタ.SelectedIndex = 31 Then
            l1 = &HF1
            l2 = &HF1
            検索名 = "FM-70-2"
            cnt = 2
        ElseIf ComboBox_レジスタ.SelectedIndex = 32 Then
            l1 = &HF2
            l2 = &HF2
            検索名 = "FM-70-3"
            cnt = 2
        ElseIf ComboBox_レジスタ.SelectedIndex = 33 Then
            l1 = &HF0
            l2 = &HF2
            検索名 = "FM-70"
            cnt = 2

        ElseIf ComboBox_レジスタ.SelectedIndex = 34 Then
            ' A range of 0 to FF covers every port, so this lists each D3 xx pair in the ROM;
            ' index 35 does the same for DB xx.
            ba = &HD3
            l1 = &H0
            l2 = &HFF
            検索名 = "ALL-OUT"
            cnt = 1
        ElseIf ComboBox_レジスタ.SelectedIndex = 35 Then
            ba = &HDB
            l1 = &H0
            l2 = &HFF
            検索名 = "ALL-IN"
            cnt = 1

        ElseIf ComboBox_レジスタ.SelectedIndex = 37 Then
            ' ED 41 is OUT (C),B. The second byte steps by 8 per register (49 C, 51 D, 59 E, 61 H,
            ' 69 L, 79 A), and each IN form below is the same value minus 1.
            ba = &HED
            l1 = &H41
            l2 = &H41
            検索名 = "OUT B"
            cnt = 1
        ElseIf ComboBox_レジスタ.SelectedIndex = 38 Then
            ba = &HED
            l1 = &H49
            l2 = &H49
            検索名 = "OUT C"
            cnt = 1
        ElseIf ComboBox_レジスタ.SelectedIndex = 39 Then
            ba = &HED
            l1 = &H51
            l2 = &H51
            検索名 = "OUT D"
            cnt = 1
        ElseIf ComboBox_レジスタ.SelectedIndex = 40 Then
            ba = &HED
            l1 = &H59
            l2 = &H59
            検索名 = "OUT E"
            cnt = 1
        ElseIf ComboBox_レジスタ.SelectedIndex = 41 Then
            ba = &HED
            l1 = &H61
            l2 = &H61
            検索名 = "OUT H"
            cnt = 1
        ElseIf ComboBox_レジスタ.SelectedIndex = 42 Then
            ba = &HED
            l1 = &H69
            l2 = &H69
            検索名 = "OUT L"
            cnt = 1
        ElseIf ComboBox_レジスタ.SelectedIndex = 43 Then
            ba = &HED
            l1 = &H79
            l2 = &H79
            検索名 = "OUT A"
            cnt = 1

        ElseIf ComboBox_レジスタ.SelectedIndex = 44 Then 'OUT B-A
            検索名 = "OUT B-A"
            ' No bytes are set here because mode 4 tests ED followed by any of the seven OUT (C),r
            ' second bytes used by indices 37 to 43.
            cnt = 4

        ElseIf ComboBox_レジスタ.SelectedIndex = 45 Then
            ba = &HED
            l1 = &H40
            l2 = &H40
            検索名 = "IN B"
            cnt = 1
        ElseIf ComboBox_レジスタ.SelectedIndex = 46 Then
            ba = &HED
            l1 = &H48
            l2 = &H48
            検索名 = "IN C"
            cnt = 1
        ElseIf ComboBox_レジスタ.SelectedIndex = 47 Then
            ba = &HED
            l1 = &H50
            l2 = &H50
            検索名 = "IN D"
            cnt = 1
        ElseIf ComboBox_レジスタ.SelectedIndex = 48 Then
            ba = &HED
            l1 = &H58
            l2 = &H58
            検索名 = "IN E"
            cnt = 1
        ElseIf ComboBox_レジスタ.SelectedIndex = 49 Then
            ba = &HED
            l1 = &H60
            l2 = &H60
            検索名 = "IN H"
            cnt = 1
        ElseIf ComboBox_レジスタ.SelectedIndex = 50 Then
            ba = &HED
            l1 = &H68
            l2 = &H68
            検索名 = "IN L"
            cnt = 1
        ElseIf ComboBox_レジスタ.SelectedIndex = 51 Then
            ba = &HED
            l1 = &H78
            l2 = &H78
            検索名 = "IN A"
            cnt = 1

        ElseIf ComboBox_レジスタ.SelectedIndex = 52 Then 'IN B-A
            検索名 = "IN B-A"
            ' No bytes are set here because mode 3 tests ED followed by any of the seven IN r,(C)
            ' second bytes used by indices 45 to 51.
            cnt = 3

        ElseIf ComboBox_レジスタ.SelectedIndex = 53 Then
            ' ED A3, AB, B3 and BB are OUTI, OUTD, OTIR and OTDR; each input counterpart at
            ' indices 58 to 61 is one lower.
            ba = &HED
            l1 = &HA3
            l2 = &HA3
            検索名 = "OUTI"
            cnt = 1
        ElseIf ComboBox_レジスタ.SelectedIndex = 54 Then
            ba = &HED
            l1 = &HAB
            l2 = &HAB
            検索名 = "OUTD"
            cnt = 1
        ElseIf ComboBox_レジスタ.SelectedIndex = 55 Then
            ba = &HED
            l1 = &HB3
            l2 = &HB3
            検索名 = "OTIR"
            cnt = 1
        ElseIf ComboBox_レジスタ.SelectedIndex = 56 Then
            ba = &HED
            l1 = &HBB
            l2 = &HBB
            検索名 = "OTDR"
            cnt = 1

        ElseIf ComboBox_レジスタ.SelectedIndex = 57 Then
            検索名 = "OUTI-DR ALL"
            ' Mode 31 accepts all four output block opcodes at once and labels every hit OUTI-DR
            ' ALL rather than naming the specific instruction.
            cnt = 31

        ElseIf ComboBox_レジスタ.SelectedIndex = 58 Then
            ba = &HED
            l1 = &HA2
            l2 = &HA2
            検索名 = "INI"
            cnt = 1
        ElseIf ComboBox_レジスタ.SelectedIndex = 59 Then
            ba = &HED
            l1 = &HAA
            l2 = &HAA
            検索名 = "IND"
            cnt = 1
        ElseIf ComboBox_レジスタ.SelectedIndex = 60 Then
            ba = &HED
            l1 = &HB2
            l2 = &HB2
            検索名 = "INIR"
            cnt = 1
        ElseIf ComboBox_レジスタ.SelectedIndex = 61 Then
            ba = &HED
            l1 = &HBA
            l2 = &HBA
            検索名 = "INDR"
            cnt = 1

        ElseIf ComboBox_レジスタ.SelectedIndex = 62 Then
            検索名 = "INI-DR ALL"
            ' Mode 21 accepts all four input block opcodes at once and labels every hit INI-DR
            ' ALL.
            cnt = 21


        End If


        If cnt = 1 Then 'I/O
            ' Stops at Length - 2 so that ArDataPCE(i + 1) stays in range; an array shorter than
            ' two bytes runs no iterations and yields only the なし row. Every offset is tested, not
            ' just instruction starts, so a matching pair inside another instruction's operands is
            ' listed as well.
            For i = 0 To ArDataPCE.Length - 2
                If ArDataPCE(i) = ba AndAlso ArDataPCE(i + 1) >= l1 AndAlso ArDataPCE(i + 1) <= l2 Then
                    f = True
                    検索名 = "$" & Hex(ArDataPCE(i + 1)).PadLeft(2, "0"c)
                    ' The first column is the array index in hex, left-padded with zeros to six
                    ' digits.
                    Dim i1() As String = {Hex(i).PadLeft(6, "0"c), 検索名}
                    ListView_ROMアドレス検索.Items.Add(New ListViewItem(i1))
                End If
            Next
            ' f stays False only when no pair matched anywhere in the scan.
            If f = False Then
                Dim i1() As String = {"なし", 検索名}
                ListView_ROMアドレス検索.Items.Add(New ListViewItem(i1))
            End If

        ElseIf cnt = 2 Then 'I/O R/W
            ' Uses the same bounds as mode 1, so reading the pair never runs past the array.
            For i = 0 To ArDataPCE.Length - 2

                'INとOUTがある
                If (ArDataPCE(i) = &HD3 AndAlso ArDataPCE(i + 1) >= l1 AndAlso ArDataPCE(i + 1) <= l2) OrElse (ArDataPCE(i) = &HDB AndAlso ArDataPCE(i + 1) >= l1 AndAlso ArDataPCE(i + 1) <= l2) Then
                    f = True
                    ' For example, under VDP-ALL the bytes D3 BF become $BF-W and DB BF become
                    ' $BF-R.
                    If ArDataPCE(i) = &HD3 Then
                        検索名 = "$" & Hex(ArDataPCE(i + 1)).PadLeft(2, "0"c) & "-W"
                    Else
                        検索名 = "$" & Hex(ArDataPCE(i + 1)).PadLeft(2, "0"c) & "-R"
                    End If
                    Dim i1() As String = {Hex(i).PadLeft(6, "0"c), 検索名}
                    ListView_ROMアドレス検索.Items.Add(New ListViewItem(i1))
                End If
            Next
            If f = False Then
                Dim i1() As String = {"なし", 検索名}
                ListView_ROMアドレス検索.Items.Add(New ListViewItem(i1))
            End If

        ElseIf cnt = 21 Then 'INI DR
            For i = 0 To ArDataPCE.Length - 2
                If ArDataPCE(i) = &HED Then
                    ' Any of the four input block opcodes matches, and the row keeps the fixed
                    ' label, so the specific instruction has to be read from the ROM at that
                    ' offset.
                    If ArDataPCE(i + 1) = &HA2 OrElse ArDataPCE(i + 1) = &HAA OrElse ArDataPCE(i + 1) = &HB2 OrElse ArDataPCE(i + 1) = &HBA Then
                        f = True
                        Dim i1() As String = {Hex(i).PadLeft(6, "0"c), 検索名}
                        ListView_ROMアドレス検索.Items.Add(New ListViewItem(i1))
                    End If
                End If
            Next
            If f = False Then
                Dim i1() As String = {"なし", 検索名}
                ListView_ROMアドレス検索.Items.Add(New ListViewItem(i1))
            End If

        ElseIf cnt = 3 Then 'IN B-A
            For i = 0 To ArDataPCE.Length - 2
                If ArDataPCE(i) = &HED Then
                    ' The second bytes 40 to 78 step by 8 for B, C, D, E, H, L and A. 70 is not in
                    ' the set, matching the seven register entries in the combo.
                    If ArDataPCE(i + 1) = &H40 OrElse ArDataPCE(i + 1) = &H48 OrElse ArDataPCE(i + 1) = &H50 OrElse ArDataPCE(i + 1) = &H58 OrElse ArDataPCE(i + 1) = &H60 OrElse ArDataPCE(i + 1) = &H68 OrElse ArDataPCE(i + 1) = &H78 Then
                        f = True
                        Dim i1() As String = {Hex(i).PadLeft(6, "0"c), 検索名}
                        ListView_ROMアドレス検索.Items.Add(New ListViewItem(i1))
                    End If
                End If
            Next
            If f = False Then
                Dim i1() As String = {"なし", 検索名}
                ListView_ROMアドレス検索.Items.Add(New ListViewItem(i1))
            End If

        ElseIf cnt = 31 Then 'OUTI DR ALL
            For i = 0 To ArDataPCE.Length - 2
                If ArDataPCE(i) = &HED Then
                    ' Any of the four output block opcodes matches, and each row carries the fixed
                    ' OUTI-DR ALL label.
                    If ArDataPCE(i + 1) = &HA3 OrElse ArDataPCE(i + 1) = &HAB OrElse ArDataPCE(i + 1) = &HB3 OrElse ArDataPCE(i + 1) = &HBB Then
                        f = True
                        Dim i1() As String = {Hex(i).PadLeft(6, "0"c), 検索名}
                        ListView_ROMアドレス検索.Items.Add(New ListViewItem(i1))
                    End If
                End If
            Next
            If f = False Then
                Dim i1() As String = {"なし", 検索名}
                ListView_ROMアドレス検索.Items.Add(New ListViewItem(i1))
            End If

        ElseIf cnt = 4 Then 'OUT B-A
            For i = 0 To ArDataPCE.Length - 2
                If ArDataPCE(i) = &HED Then
                    ' Second bytes 41 to 79 step by 8 for B through A, with 71 excluded, matching
                    ' the seven OUT (C),r entries.
                    If ArDataPCE(i + 1) = &H41 OrElse ArDataPCE(i + 1) = &H49 OrElse ArDataPCE(i + 1) = &H51 OrElse ArDataPCE(i + 1) = &H59 OrElse ArDataPCE(i + 1) = &H61 OrElse ArDataPCE(i + 1) = &H69 OrElse ArDataPCE(i + 1) = &H79 Then
                        f = True
                        Dim i1() As String = {Hex(i).PadLeft(6, "0"c), 検索名}
                        ListView_ROMアドレス検索.Items.Add(New ListViewItem(i1))
                    End If
                End If
            Next
            If f = False Then
                Dim i1() As String = {"なし", 検索名}
                ListView_ROMアドレス検索.Items.Add(New ListViewItem(i1))
            End If

        End If

    End Sub


    Private Sub RadioButton_レジスタ_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_レジスタ.CheckedChanged
        ' The register combo is usable only while its radio button is selected.
        If RadioButton_レジスタ.Checked = True Then
            ComboBox_レジスタ.Enabled = True
        Else
            ComboBox_レジスタ.Enabled = False
        End If
    End Sub

    Private Sub RadioButton_セガバンク_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_セガバンク.CheckedChanged
        ' The bank combo is usable only while its radio button is selected.
        If RadioButton_セガバンク.Checked = True Then
            ComboBox_セガバンク.Enabled = True
        Else
            ComboBox_セガバンク.Enabled = False
        End If
    End Sub

    Private Sub RadioButton_任意検索2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_コード3行.CheckedChanged
        ' The three code text boxes and the two numeric fields of the three-line search are
        ' enabled only while this radio button is selected.
        If RadioButton_コード3行.Checked = True Then
            TextBox_コード3行_1行.Enabled = True
            TextBox_コード3行_2行.Enabled = True
            TextBox_コード3行_3行.Enabled = True
            NumericUpDown_コード3行_1行.Enabled = True
            NumericUpDown_コード3行_2行.Enabled = True
        Else
            TextBox_コード3行_1行.Enabled = False
            TextBox_コード3行_2行.Enabled = False
            TextBox_コード3行_3行.Enabled = False
            NumericUpDown_コード3行_1行.Enabled = False
            NumericUpDown_コード3行_2行.Enabled = False
        End If
    End Sub

    Private Sub RadioButton_任意検索_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_コードデータ.CheckedChanged
        ' When this mode is selected, the 1000h range controls follow the ALL checkbox and stay
        ' disabled while ALL is checked. When it is deselected, every control in this group is
        ' disabled.
        If RadioButton_コードデータ.Checked = True Then
            If CheckBox_コードデータ_ALL.Checked = True Then
                NumericUpDown_コードデータ_1000h.Enabled = False
                Label2_コードデータ_1000h.Enabled = False
                Label1_コードデータ_1000h.Enabled = False
            Else
                NumericUpDown_コードデータ_1000h.Enabled = True
                Label1_コードデータ_1000h.Enabled = True
                Label2_コードデータ_1000h.Enabled = True
            End If

            CheckBox_コードデータ_ALL.Enabled = True
            CheckBox_コードデータ_1000h.Enabled = True
            TextBox_コードデータ_OP.Enabled = True
            TextBox_コードデータ_DATA.Enabled = True
            Label_オペコード.Enabled = True
            Label_オペランド.Enabled = True
        Else
            CheckBox_コードデータ_ALL.Enabled = False
            CheckBox_コードデータ_1000h.Enabled = False
            NumericUpDown_コードデータ_1000h.Enabled = False
            Label2_コードデータ_1000h.Enabled = False
            Label1_コードデータ_1000h.Enabled = False
            TextBox_コードデータ_OP.Enabled = False
            TextBox_コードデータ_DATA.Enabled = False
            Label_オペコード.Enabled = False
            Label_オペランド.Enabled = False
        End If
    End Sub


    Private Sub NumericUpDown3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_CALL別1000単位.ValueChanged
        ' Shows the range picked in 0x1000 blocks. For example, value 3 gives 000 - $3FFF and
        ' value 26 gives 000 - $1AFFF.
        Label_CALL別1000単位_2.Text = "000 - $" & Hex(NumericUpDown_CALL別1000単位.Value) & "FFF"
    End Sub
    Private Sub NumericUpDown4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_コードデータ_1000h.ValueChanged
        ' Same label form as the CALL range: for example, value 5 shows 000 - $5FFF.
        Label2_コードデータ_1000h.Text = "000 - $" & Hex(NumericUpDown_コードデータ_1000h.Value) & "FFF"
    End Sub

    Private Sub RadioButton_1000call_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_CALL別1000単位.CheckedChanged
        ' All five CALL-by-block controls are enabled or disabled together with this radio button.
        If RadioButton_CALL別1000単位.Checked = True Then
            CheckBox_CALL別1000単位_重複.Enabled = True
            ComboBox_CALL別1000単位.Enabled = True
            Label_CALL別1000単位_1.Enabled = True
            NumericUpDown_CALL別1000単位.Enabled = True
            Label_CALL別1000単位_2.Enabled = True
        Else
            CheckBox_CALL別1000単位_重複.Enabled = False
            ComboBox_CALL別1000単位.Enabled = False
            Label_CALL別1000単位_1.Enabled = False
            NumericUpDown_CALL別1000単位.Enabled = False
            Label_CALL別1000単位_2.Enabled = False
        End If
    End Sub
    Private Sub CheckBox_任意検索1_全体_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_コードデータ_ALL.CheckedChanged
        ' ALL and 1000h are kept mutually exclusive. Checking ALL unchecks 1000h, whose handler
        ' then sets ALL to True; since ALL is already True, no further event fires. Unchecking ALL
        ' checks 1000h instead, so exactly one of the two is checked after any click.
        If CheckBox_コードデータ_ALL.Checked = True Then
            CheckBox_コードデータ_1000h.Checked = False
            Label1_コードデータ_1000h.Enabled = False
            NumericUpDown_コードデータ_1000h.Enabled = False
            Label2_コードデータ_1000h.Enabled = False
        Else
            CheckBox_コードデータ_1000h.Checked = True
        End If
    End Sub
    Private Sub CheckBox_任意検索1_1000h単位_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_コードデータ_1000h.CheckedChanged
        ' Mirrors the ALL handler, and checking 1000h also re-enables the range controls that the
        ' ALL handler disables.
        If CheckBox_コードデータ_1000h.Checked = True Then
            CheckBox_コードデータ_ALL.Checked = False
            Label1_コードデータ_1000h.Enabled = True
            NumericUpDown_コードデータ_1000h.Enabled = True
            Label2_コードデータ_1000h.Enabled = True
        Else
            CheckBox_コードデータ_ALL.Checked = True
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ROM検索_クリア.Click
        ' Removes every row from the result list, including any なし row.
        ListView_ROMアドレス検索.Items.Clear()
    End Sub
End Class
