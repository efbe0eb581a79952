' Builds the rows of a Z80 disassembly listing for the byte image in ArDataPCE, fills its label
' column from byte patterns, and runs byte-pattern searches over the same image. アセンブラ表示 turns the
' shared strings ST1 to ST4 into one row of list and then moves ROMアドレス and 開始アドレス forward, so
' whatever the labelling routines left in ST4 at that moment is what the row shows. The labelling
' routines read only raw bytes around an address and overwrite ST4 when a pattern matches,
' otherwise leaving it as it was. The ROM search button reads the chosen option, clears earlier
' results through 検索毎クリア for the scans it runs itself, and lists each hit as a six-digit hex
' address with a label, or a なし row when nothing matched.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


	''' <summary>
	''' Emits one listing row from the shared fields: 開始アドレス in hex, then ST1 through ST4 as they
	''' stand at call time, so ST4 has to be set before this call for the row to carry a label.
	''' After the row is added, the ROM index and the displayed address both advance by the same
	''' 次アドレス, which keeps the two in step even when they differ by a fixed base.
	''' </summary>
	Sub アセンブラ表示()

        ' Only the mnemonic column ST2 is lowercased, and the lowered text is written back into
        ' ST2 itself; operands and labels keep their case.
        If ToolStripMenuItem_小文字.Checked Then
            ST2 = ST2.ToLower
        End If

        ' The address column is padded to four hex digits here, while the search results further
        ' down use six.
        Dim item1 As New ListViewItem(New String() {Hex(開始アドレス).PadLeft(4, "0"), ST1, ST2, ST3, ST4})
        list.Items.Add(item1)

        ' The test reads the byte at ROMアドレス before it is advanced, which is the first byte of the
        ' row just added; &HC9 is the Z80 RET opcode, so returns stand out in blue.
        If ArDataPCE(ROMアドレス) = &HC9 Then
            list.Items(list.Items.Count - 1).ForeColor = Color.Blue
        End If

        ' Both counters move here, so a 次アドレス of 0 would leave the next row at the same address.
        ROMアドレス += 次アドレス
        開始アドレス += 次アドレス

	End Sub

    ''' <summary>
    ''' ST4 ends up exactly as BIOS returns it for the two address bytes, discarding any label set
    ''' earlier for this row.
    ''' </summary>
    Sub C_BIOS判定(ByVal ADD1 As Integer, ByVal ADD2 As Integer)

        ST4 = ""
        ST4 = BIOS(ADD1, ADD2)

	End Sub

    ''' <summary>
    ''' Same as C_BIOS判定 but for a single port value: ST4 becomes whatever MSXIO returns.
    ''' </summary>
    Sub C_IO判定(ByVal ADD1 As Integer)

        ST4 = ""
        ST4 = MSXIO(ADD1)

	End Sub

    ''' <summary>
    ''' Names a PSG register from the byte at ROM_ADDR + 1. This happens when a CALL (&amp;HCD) or
    ''' JP (&amp;HC3) whose low target byte is &amp;H93 follows, either directly at ROM_ADDR + 2 or
    ''' two bytes further on at ROM_ADDR + 4. Only the low byte of the target is compared. Values 0
    ''' to 15 map to fixed labels; any other value, or no matching call, leaves ST4 untouched.
    ''' </summary>
    Sub PSG_A_REG判定(ByVal ROM_ADDR As Integer, ByVal END_ADDR As Integer)

        ' ROM_ADDR + 6 <= END_ADDR + 1 means the six bytes ROM_ADDR through ROM_ADDR + 5 all lie
        ' in range, which covers the furthest byte the test reads. With ROM_ADDR = &H100 and
        ' END_ADDR = &H104 the check fails (&H106 > &H105) and nothing is labelled.
        If ROM_ADDR + 6 <= END_ADDR + 1 Then

            '１ByteバイトA
            If ((ArDataPCE(ROM_ADDR + 4) = &HCD OrElse ArDataPCE(ROM_ADDR + 4) = &HC3) _
                    AndAlso ArDataPCE(ROM_ADDR + 5) = &H93) _
                    OrElse ((ArDataPCE(ROM_ADDR + 2) = &HCD OrElse ArDataPCE(ROM_ADDR + 2) = &HC3) _
                    AndAlso ArDataPCE(ROM_ADDR + 3) = &H93) Then

                ' Example: bytes 3E 07 CD 93 00 at ROM_ADDR match the second form (+2 = &HCD, +3 =
                ' &H93), and the 07 at +1 selects TONE/NOISE ENA.
                If ArDataPCE(ROM_ADDR + 1) = 0 Then
                    ST4 = "CH-A FRE-L"
                ElseIf ArDataPCE(ROM_ADDR + 1) = 1 Then
                    ST4 = "CH-A FREQ-H"
                ElseIf ArDataPCE(ROM_ADDR + 1) = 2 Then
                    ST4 = "CH-B FREQ-L"
                ElseIf ArDataPCE(ROM_ADDR + 1) = 3 Then
                    ST4 = "CH-B FREQ-H"
                ElseIf ArDataPCE(ROM_ADDR + 1) = 4 Then
                    ST4 = "CH-C FREQ-L"
                ElseIf ArDataPCE(ROM_ADDR + 1) = 5 Then
                    ST4 = "CH-C FREQ-H"
                ElseIf ArDataPCE(ROM_ADDR + 1) = 6 Then
                    ST4 = "NOISE FREQ"
                ElseIf ArDataPCE(ROM_ADDR + 1) = 7 Then
                    ST4 = "TONE/NOISE ENA"
                ElseIf ArDataPCE(ROM_ADDR + 1) = 8 Then
                    ST4 = "CH-A VOL"
                ElseIf ArDataPCE(ROM_ADDR + 1) = 9 Then
                    ST4 = "CH-B VOL"
                ElseIf ArDataPCE(ROM_ADDR + 1) = 10 Then
                    ST4 = "CH-C VOL"
                ElseIf ArDataPCE(ROM_ADDR + 1) = 11 Then
                    ST4 = "ENV FREQ-L"
                ElseIf ArDataPCE(ROM_ADDR + 1) = 12 Then
                    ST4 = "ENV FREQ-H"
                ElseIf ArDataPCE(ROM_ADDR + 1) = 13 Then
                    ST4 = "ENV PATTERN"
                ElseIf ArDataPCE(ROM_ADDR + 1) = 14 Then
                    ST4 = "JOY1"
                ElseIf ArDataPCE(ROM_ADDR + 1) = 15 Then
                    ST4 = "JOY2"
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Uses the same six-byte window and call test as PSG_A_REG判定, but only marks the row DATA
    ''' without looking at the value at ROM_ADDR + 1; without the pattern, ST4 stays as it was.
    ''' </summary>
    Sub PSG_DATA判定(ByVal ROM_ADDR As Integer, ByVal END_ADDR As Integer)

        If ROM_ADDR + 6 <= END_ADDR + 1 Then

            'オペランドが１ByteOPの場合
            If ((ArDataPCE(ROM_ADDR + 4) = &HCD OrElse ArDataPCE(ROM_ADDR + 4) = &HC3) _
                    AndAlso ArDataPCE(ROM_ADDR + 5) = &H93) _
                    OrElse ((ArDataPCE(ROM_ADDR + 2) = &HCD OrElse ArDataPCE(ROM_ADDR + 2) = &HC3) _
                    AndAlso ArDataPCE(ROM_ADDR + 3) = &H93) Then

                ST4 = "DATA"

            End If

        End If

    End Sub

    ''' <summary>
    ''' Labels an instruction whose 16-bit operand sits little-endian at ROMアドレス + 1 (low) and
    ''' ROMアドレス + 2 (high). Branches match whole 256-byte pages (60xx, 68xx, 70xx, 78xx) or single
    ''' addresses such as 6400, 67F8 or 7FFF as BANK, and 5000, 8000/9000 and A000/B000 with their
    ''' window name. The first true branch wins, and no match keeps ST4 unchanged.
    ''' </summary>
    Sub MSX_BANK()

        ' The 0 to &HFF range test on the low byte accepts every byte value, so this branch fires
        ' on the high byte alone: bytes 32 34 60 form 6034 and give BANK.
        If ArDataPCE(ROMアドレス + 2) = &H60 AndAlso 0 <= ArDataPCE(ROMアドレス + 1) AndAlso ArDataPCE(ROMアドレス + 1) <= &HFF Then
            ST4 = "BANK"
        ElseIf ArDataPCE(ROMアドレス + 2) = &H64 AndAlso ArDataPCE(ROMアドレス + 1) = 0 Then
            ST4 = "BANK"
        ElseIf ArDataPCE(ROMアドレス + 2) = &H67 AndAlso ArDataPCE(ROMアドレス + 1) = &HF8 Then
            ST4 = "BANK"
        ElseIf ArDataPCE(ROMアドレス + 2) = &H67 AndAlso ArDataPCE(ROMアドレス + 1) = &HFF Then
            ST4 = "BANK"
        ElseIf ArDataPCE(ROMアドレス + 2) = &H68 AndAlso 0 <= ArDataPCE(ROMアドレス + 1) AndAlso ArDataPCE(ROMアドレス + 1) <= &HFF Then
            ST4 = "BANK"
        ElseIf ArDataPCE(ROMアドレス + 2) = &H6A AndAlso ArDataPCE(ROMアドレス + 1) = 0 Then
            ST4 = "BANK"
        ElseIf ArDataPCE(ROMアドレス + 2) = &H6F AndAlso ArDataPCE(ROMアドレス + 1) = &HF8 Then
            ST4 = "BANK"
        ElseIf ArDataPCE(ROMアドレス + 2) = &H6F AndAlso ArDataPCE(ROMアドレス + 1) = &HFF Then
            ST4 = "BANK"
        ElseIf ArDataPCE(ROMアドレス + 2) = &H70 AndAlso 0 <= ArDataPCE(ROMアドレス + 1) AndAlso ArDataPCE(ROMアドレス + 1) <= &HFF Then
            ST4 = "BANK"
        ElseIf ArDataPCE(ROMアドレス + 2) = &H74 AndAlso ArDataPCE(ROMアドレス + 1) = 0 Then
            ST4 = "BANK"
        ElseIf ArDataPCE(ROMアドレス + 2) = &H77 AndAlso ArDataPCE(ROMアドレス + 1) = &HF8 Then
            ST4 = "BANK"
        ElseIf ArDataPCE(ROMアドレス + 2) = &H77 AndAlso ArDataPCE(ROMアドレス + 1) = &HFF Then
            ST4 = "BANK"
        ElseIf ArDataPCE(ROMアドレス + 2) = &H78 AndAlso 0 <= ArDataPCE(ROMアドレス + 1) AndAlso ArDataPCE(ROMアドレス + 1) <= &HFF Then
            ST4 = "BANK"
        ElseIf ArDataPCE(ROMアドレス + 2) = &H7A AndAlso ArDataPCE(ROMアドレス + 1) = 0 Then
            ST4 = "BANK"
        ElseIf ArDataPCE(ROMアドレス + 2) = &H7F AndAlso ArDataPCE(ROMアドレス + 1) = &HF6 Then
            ST4 = "BANK"
        ElseIf ArDataPCE(ROMアドレス + 2) = &H7F AndAlso ArDataPCE(ROMアドレス + 1) = &HF8 Then
            ST4 = "BANK"
        ElseIf ArDataPCE(ROMアドレス + 2) = &H7F AndAlso ArDataPCE(ROMアドレス + 1) = &HFF Then
            ST4 = "BANK"

        ElseIf ArDataPCE(ROMアドレス + 2) = &H50 AndAlso ArDataPCE(ROMアドレス + 1) = 0 Then
            ST4 = "BANK-4000"
        ElseIf ArDataPCE(ROMアドレス + 2) = &H80 AndAlso ArDataPCE(ROMアドレス + 1) = 0 Then
            ST4 = "BANK-8000"
        ElseIf ArDataPCE(ROMアドレス + 2) = &H90 AndAlso ArDataPCE(ROMアドレス + 1) = 0 Then
            ST4 = "BANK-8000"
        ElseIf ArDataPCE(ROMアドレス + 2) = &HA0 AndAlso ArDataPCE(ROMアドレス + 1) = 0 Then
            ST4 = "BANK-A000"
        ElseIf ArDataPCE(ROMアドレス + 2) = &HB0 AndAlso ArDataPCE(ROMアドレス + 1) = 0 Then
            ST4 = "BANK-A000"
        End If

    End Sub

    ''' <summary>
    ''' Same table as MSX_BANK shifted one byte on, for an instruction with a two-byte opcode whose
    ''' address sits at ROMアドレス + 2 (low) and + 3 (high). Example: bytes ED 53 00 70 form 7000 and
    ''' give BANK.
    ''' </summary>
    Sub MSX_BANK_DDED()

        ' This branch tests only ROMアドレス + 3, so any operand with high byte &H60 is labelled BANK.
        If ArDataPCE(ROMアドレス + 3) = &H60 AndAlso 0 <= ArDataPCE(ROMアドレス + 3) AndAlso ArDataPCE(ROMアドレス + 3) <= &HFF Then
            ST4 = "BANK"
        ElseIf ArDataPCE(ROMアドレス + 3) = &H64 AndAlso ArDataPCE(ROMアドレス + 2) = 0 Then
            ST4 = "BANK"
        ElseIf ArDataPCE(ROMアドレス + 3) = &H67 AndAlso ArDataPCE(ROMアドレス + 2) = &HF8 Then
            ST4 = "BANK"
        ElseIf ArDataPCE(ROMアドレス + 3) = &H67 AndAlso ArDataPCE(ROMアドレス + 2) = &HFF Then
            ST4 = "BANK"
        ElseIf ArDataPCE(ROMアドレス + 3) = &H68 AndAlso 0 <= ArDataPCE(ROMアドレス + 2) AndAlso ArDataPCE(ROMアドレス + 2) <= &HFF Then
            ST4 = "BANK"
        ElseIf ArDataPCE(ROMアドレス + 3) = &H6A AndAlso ArDataPCE(ROMアドレス + 2) = 0 Then
            ST4 = "BANK"
        ElseIf ArDataPCE(ROMアドレス + 3) = &H6F AndAlso ArDataPCE(ROMアドレス + 2) = &HF8 Then
            ST4 = "BANK"
        ElseIf ArDataPCE(ROMアドレス + 3) = &H6F AndAlso ArDataPCE(ROMアドレス + 2) = &HFF Then
            ST4 = "BANK"
        ElseIf ArDataPCE(ROMアドレス + 3) = &H70 AndAlso 0 <= ArDataPCE(ROMアドレス + 2) AndAlso ArDataPCE(ROMアドレス + 2) <= &HFF Then
            ST4 = "BANK"
        ElseIf ArDataPCE(ROMアドレス + 3) = &H74 AndAlso ArDataPCE(ROMアドレス + 2) = 0 Then
            ST4 = "BANK"
        ElseIf ArDataPCE(ROMアドレス + 3) = &H77 AndAlso ArDataPCE(ROMアドレス + 2) = &HF8 Then
            ST4 = "BANK"
        ElseIf ArDataPCE(ROMアドレス + 3) = &H77 AndAlso ArDataPCE(ROMアドレス + 2) = &HFF Then
            ST4 = "BANK"
        ElseIf ArDataPCE(ROMアドレス + 3) = &H78 AndAlso 0 <= ArDataPCE(ROMアドレス + 2) AndAlso ArDataPCE(ROMアドレス + 1) <= &HFF Then
            ST4 = "BANK"
        ElseIf ArDataPCE(ROMアドレス + 3) = &H7A AndAlso ArDataPCE(ROMアドレス + 2) = 0 Then
            ST4 = "BANK"
        ElseIf ArDataPCE(ROMアドレス + 3) = &H7F AndAlso ArDataPCE(ROMアドレス + 2) = &HF6 Then
            ST4 = "BANK"
        ElseIf ArDataPCE(ROMアドレス + 3) = &H7F AndAlso ArDataPCE(ROMアドレス + 2) = &HF8 Then
            ST4 = "BANK"
        ElseIf ArDataPCE(ROMアドレス + 3) = &H7F AndAlso ArDataPCE(ROMアドレス + 2) = &HFF Then
            ST4 = "BANK"

        ElseIf ArDataPCE(ROMアドレス + 3) = &H50 AndAlso ArDataPCE(ROMアドレス + 2) = 0 Then
            ST4 = "BANK-4000"
        ElseIf ArDataPCE(ROMアドレス + 3) = &H80 AndAlso ArDataPCE(ROMアドレス + 2) = 0 Then
            ST4 = "BANK-8000"
        ElseIf ArDataPCE(ROMアドレス + 3) = &H90 AndAlso ArDataPCE(ROMアドレス + 2) = 0 Then
            ST4 = "BANK-8000"
        ElseIf ArDataPCE(ROMアドレス + 3) = &HA0 AndAlso ArDataPCE(ROMアドレス + 2) = 0 Then
            ST4 = "BANK-A000"
        ElseIf ArDataPCE(ROMアドレス + 3) = &HB0 AndAlso ArDataPCE(ROMアドレス + 2) = 0 Then
            ST4 = "BANK-A000"

        End If

    End Sub

#Region "ROMアドレス検索"

    ''' <summary>
    ''' Runs each checked search option in turn and fills ListView_ROMアドレス検索. The register, bank and
    ''' IO options hand off to their own routines. The others scan ArDataPCE one byte at a time
    ''' rather than by instruction, so operand or data bytes that happen to match also count as
    ''' hits.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ROM検索.Click
        ' Any exception ends the whole search with the ERR40 message, for example a non-hex entry
        ' rejected by Convert.ToInt32 or an index outside ArDataPCE. Rows already added stay in
        ' the list.
        Try
            ' If no option is checked, a warning is shown and nothing is cleared or searched.
            If RadioButton_レジスタ.Checked = False AndAlso RadioButton_コードデータ.Checked = False AndAlso _
                RadioButton_コード3行.Checked = False AndAlso RadioButton_CALL別1000単位.Checked = False AndAlso _
                RadioButton_IO.Checked = False AndAlso RadioButton_bank.Checked = False Then
                MsgBox("検索するものを選択してください。", vbExclamation, "選択エラー")
                Exit Sub
            End If

            Const seek_CALL = "CALL"
            Const seek_JP = "JP"
            Const seek_HL = "HL"
            Const seek_BC = "BC"
            Const seek_DE = "DE"
            Const seek_SP = "SP"
            Const seek_IX = "IX"
            Const seek_IY = "IY"

            ' flg_CALL is shared by every scan below and only ever set to True; at the end of a
            ' scan it decides whether the なし row is added.
            Dim flg_CALL As Boolean = False
            Dim ADD As Integer

            Dim ST_CALL As String
            Dim int_CALL As Integer
            ' &H3E7 serves as a marker for a one-byte opcode. For IX and IY it is replaced by the
            ' second opcode byte &H21, which switches the loop to its two-byte test.
            Dim int_1000 As Integer = &H3E7
            Dim Find_PCE_ADD As Integer    '該当アドレス
            Dim Find_Op_Data As String   'オペランド
            Dim Find_Data As Integer    'データ
            Dim end_ADD As Integer

            If RadioButton_レジスタ.Checked = True Then
                MSX_BIOS検索()
            End If

            If RadioButton_bank.Checked = True Then
                BANK検索()
            End If

            If RadioButton_IO.Checked = True Then
                IO検索()
            End If

            If RadioButton_CALL別1000単位.Checked = True Then

                検索毎クリア()

                ' The combo index picks the opcode and label: 0 gives CALL &HCD and 1 gives JP
                ' &HC3. Indexes 2 to 5 give &H21, &H01, &H11 and &H31, labelled HL, BC, DE and SP.
                ' Index 6 gives IX as &HDD &H21, and any other index, including -1 when nothing is
                ' selected, gives IY as &HFD &H21.
                If ComboBox_CALL別1000単位.SelectedIndex = 0 Then
                    int_CALL = &HCD
                    ST_CALL = seek_CALL
                ElseIf ComboBox_CALL別1000単位.SelectedIndex = 1 Then
                    int_CALL = &HC3
                    ST_CALL = seek_JP
                ElseIf ComboBox_CALL別1000単位.SelectedIndex = 2 Then
                    int_CALL = &H21
                    ST_CALL = seek_HL
                ElseIf ComboBox_CALL別1000単位.SelectedIndex = 3 Then
                    int_CALL = &H1
                    ST_CALL = seek_BC
                ElseIf ComboBox_CALL別1000単位.SelectedIndex = 4 Then
                    int_CALL = &H11
                    ST_CALL = seek_DE
                ElseIf ComboBox_CALL別1000単位.SelectedIndex = 5 Then
                    int_CALL = &H31
                    ST_CALL = seek_SP
                ElseIf ComboBox_CALL別1000単位.SelectedIndex = 6 Then
                    int_CALL = &HDD
                    int_1000 = &H21
                    ST_CALL = seek_IX
                Else
                    int_CALL = &HFD
                    int_1000 = &H21
                    ST_CALL = seek_IY
                End If

                ' The spin value picks a 4096-byte block, so value 2 scans start positions &H2000
                ' to &H2FFC. Stopping four short keeps the furthest read, Find_PCE_ADD + 3 in the
                ' IX/IY case, at &H2FFF inside the block, so an instruction straddling the block
                ' end is not found.
                Find_PCE_ADD = NumericUpDown_CALL別1000単位.Value * 4096
                end_ADD = Find_PCE_ADD + 4096 - 4

                Do While Find_PCE_ADD <= end_ADD

                    If int_1000 = &H3E7 Then
                        If ArDataPCE(Find_PCE_ADD) = int_CALL Then
                            flg_CALL = True
                            ' The operand is shown high byte first: bytes CD 34 12 at &H2010
                            ' become the row 002010 / CALL 1234.
                            Find_Op_Data = Hex(ArDataPCE(Find_PCE_ADD + 2)).PadLeft(2, "0") _
                                        & Hex(ArDataPCE(Find_PCE_ADD + 1)).PadLeft(2, "0")

                            ' With the no-duplicates box checked, the first hit is added directly,
                            ' and later hits are added only when no row already carries the same
                            ' label and operand. Each target is then listed once, at its first
                            ' address.
                            If CheckBox_CALL別1000単位_重複.Checked = True Then
                                If ListView_ROMアドレス検索.Items.Count = 0 Then
                                    Dim item1 As New ListViewItem(New String() {Hex(Find_PCE_ADD).PadLeft(6, "0"), _
                                                                   ST_CALL & " " & Find_Op_Data})
                                    ListView_ROMアドレス検索.Items.Add(item1)
                                Else
                                    ' With the checkbox set, a hit is added only when
                                    ' FindItemWithText, searching subitems for an exact match,
                                    ' finds no item for this operand text.
                                    If ListView_ROMアドレス検索.FindItemWithText(ST_CALL & " " & Find_Op_Data, True, 0, False) Is Nothing Then
                                        Dim item1 As New ListViewItem(New String() {Hex(Find_PCE_ADD).PadLeft(6, "0"), _
                                                                   ST_CALL & " " & Find_Op_Data})
                                        ListView_ROMアドレス検索.Items.Add(item1)
                                    End If
                                End If
                            Else
                                Dim item1 As New ListViewItem(New String() {Hex(Find_PCE_ADD).PadLeft(6, "0"), _
                                                   ST_CALL & " " & Find_Op_Data})
                                ListView_ROMアドレス検索.Items.Add(item1)
                            End If

                        End If

                    Else

                        ' In the two-byte opcode case both opcode bytes must match and the operand
                        ' starts one byte later, so DD 21 00 C0 gives IX C000.
                        If ArDataPCE(Find_PCE_ADD) = int_CALL AndAlso ArDataPCE(Find_PCE_ADD + 1) = int_1000 Then
                            flg_CALL = True
                            Find_Op_Data = Hex(ArDataPCE(Find_PCE_ADD + 3)).PadLeft(2, "0") _
                                        & Hex(ArDataPCE(Find_PCE_ADD + 2)).PadLeft(2, "0")

                            If CheckBox_CALL別1000単位_重複.Checked = True Then
                                If ListView_ROMアドレス検索.Items.Count = 0 Then
                                    Dim item1 As New ListViewItem(New String() {Hex(Find_PCE_ADD).PadLeft(6, "0"), _
                                                                   ST_CALL & " " & Find_Op_Data})
                                    ListView_ROMアドレス検索.Items.Add(item1)
                                Else
                                    If ListView_ROMアドレス検索.FindItemWithText(ST_CALL & " " & Find_Op_Data, True, 0, False) Is Nothing Then
                                        Dim item1 As New ListViewItem(New String() {Hex(Find_PCE_ADD).PadLeft(6, "0"), _
                                                                   ST_CALL & " " & Find_Op_Data})
                                        ListView_ROMアドレス検索.Items.Add(item1)
                                    End If
                                End If
                            Else
                                Dim item1 As New ListViewItem(New String() {Hex(Find_PCE_ADD).PadLeft(6, "0"), _
                                                   ST_CALL & " " & Find_Op_Data})
                                ListView_ROMアドレス検索.Items.Add(item1)
                            End If

                        End If

                    End If


                    Find_PCE_ADD += 1

                Loop

                ' This is checked after the whole block, so なし appears only when the block had no
                ' hit at all.
                If flg_CALL = False Then
                    Dim item1 As New ListViewItem(New String() {"なし", ST_CALL})
                    ListView_ROMアドレス検索.Items.Add(item1)
                End If
            End If

            ' Searches for a value, optionally preceded by an opcode byte. DATA of three or more
            ' hex digits is treated as a 16-bit word stored low byte first; anything shorter is
            ' treated as a single byte.
            If RadioButton_コードデータ.Checked = True Then

                ' An empty DATA box stops the search before the previous results are cleared.
                If TextBox_コードデータ_DATA.Text = "" Then
                    MsgBox("オペランドを入力してください。", vbExclamation, "入力エラー")
                    Exit Sub
                End If

                検索毎クリア()

                ' ALL scans the whole image; otherwise the spin value picks a 4096-byte block.
                ' end_ADD starts one past the last index, and each search below subtracts its
                ' pattern length so the last start position still fits inside the range.
                If CheckBox_コードデータ_ALL.Checked = True Then
                    ADD = 0
                    end_ADD = ArDataPCE.Length
                Else
                    ADD = NumericUpDown_コードデータ_1000h.Value * 4096
                    end_ADD = ADD + 4096
                End If

                If TextBox_コードデータ_OP.Text = "" Then
                    If TextBox_コードデータ_DATA.TextLength >= 3 Then
                        ' Example: DATA 1234 splits into 12 and 34 and is matched as bytes 34 12,
                        ' while DATA 234 is first padded to 0234. Only the first four characters
                        ' are used.
                        Dim ST_Data As String = TextBox_コードデータ_DATA.Text.PadLeft(4, "0")
                        Dim ST_Data_0 As String = ST_Data.Substring(0, 2)
                        Dim ST_Data_1 As String = ST_Data.Substring(2, 2)
                        Dim int_Data_0 As Integer = Convert.ToInt32(ST_Data_1, 16)
                        Dim int_Data_1 As Integer = Convert.ToInt32(ST_Data_0, 16)
                        ST_CALL = ST_Data
                        ' This is a two-byte pattern, so the last start is end_ADD - 2 and ADD + 1
                        ' stays below the original end.
                        end_ADD -= 2
                        Do While ADD <= end_ADD
                            If ArDataPCE(ADD) = int_Data_0 AndAlso ArDataPCE(ADD + 1) = int_Data_1 Then
                                flg_CALL = True
                                Dim item1 As New ListViewItem(New String() {Hex(ADD).PadLeft(6, "0"), ST_CALL})
                                ListView_ROMアドレス検索.Items.Add(item1)
                            End If
                            ADD += 1
                        Loop
                        If flg_CALL = False Then
                            Dim item1 As New ListViewItem(New String() {"なし", ST_CALL})
                            ListView_ROMアドレス検索.Items.Add(item1)
                        End If
                    Else
                        ' 6 equals vbYes, so a search limited to one block goes ahead without
                        ' asking. Only the whole-image single-byte search, which can return very
                        ' many rows, asks first.
                        Dim ans_1 As Integer = 6
                        If CheckBox_コードデータ_ALL.Checked = True Then
                            ans_1 = MsgBox("検索数がかなり多くなることが予想されます。" & Chr(13) & "検索しますか？" _
                        & Chr(13) & "(かなり時間がかかります。フリーズ状態に見えますが検索終了までお待ち下さい。)", vbQuestion + vbYesNo, "検索しますか？")
                        End If

                        If ans_1 = vbYes Then
                            Dim ST_Data As String = TextBox_コードデータ_DATA.Text.PadLeft(2, "0")
                            Dim int_Data As Integer = Convert.ToInt32(ST_Data, 16)
                            ST_CALL = ST_Data
                            end_ADD -= 1
                            Do While ADD <= end_ADD
                                If ArDataPCE(ADD) = int_Data Then
                                    flg_CALL = True
                                    Dim item1 As New ListViewItem(New String() {Hex(ADD).PadLeft(6, "0"), ST_CALL})
                                    ListView_ROMアドレス検索.Items.Add(item1)
                                End If
                                ADD += 1
                            Loop
                            If flg_CALL = False Then
                                Dim item1 As New ListViewItem(New String() {"なし", ST_CALL})
                                ListView_ROMアドレス検索.Items.Add(item1)
                            End If
                        Else
                            ' Declining ends here, and the list has already been cleared.
                            Exit Sub
                        End If
                    End If
                Else
                    ' With an opcode given, the pattern is the opcode byte followed by the data
                    ' bytes, labelled OP:DATA; OP 3A with DATA 8000 looks for 3A 00 80.
                    If TextBox_コードデータ_DATA.TextLength >= 3 Then
                        Dim ST_OP As String = TextBox_コードデータ_OP.Text.PadLeft(2, "0")
                        Dim ST_Data As String = TextBox_コードデータ_DATA.Text.PadLeft(4, "0")
                        Dim ST_Data_0 As String = ST_Data.Substring(0, 2)
                        Dim ST_Data_1 As String = ST_Data.Substring(2, 2)
                        Dim int_OP As Integer = Convert.ToInt32(ST_OP, 16)
                        Dim int_Data_0 As Integer = Convert.ToInt32(ST_Data_1, 16)
                        Dim int_Data_1 As Integer = Convert.ToInt32(ST_Data_0, 16)
                        ST_CALL = ST_OP & ":" & ST_Data
                        ' This is a three-byte pattern, so the last start is three below the
                        ' original end and ADD + 2 stays inside the range.
                        end_ADD -= 3
                        Do While ADD <= end_ADD
                            If ArDataPCE(ADD) = int_OP AndAlso ArDataPCE(ADD + 1) = int_Data_0 AndAlso ArDataPCE(ADD + 2) = int_Data_1 Then
                                flg_CALL = True
                                Dim item1 As New ListViewItem(New String() {Hex(ADD).PadLeft(6, "0"), ST_CALL})
                                ListView_ROMアドレス検索.Items.Add(item1)
                            End If
                            ADD += 1
                        Loop
                        If flg_CALL = False Then
                            Dim item1 As New ListViewItem(New String() {"なし", ST_CALL})
                            ListView_ROMアドレス検索.Items.Add(item1)
                        End If
                    Else
                        ' Short DATA with an opcode gives a two-byte pattern: OP 3E with DATA 7
                        ' looks for 3E 07, labelled 3E:07.
                        Dim ST_OP As String = TextBox_コードデータ_OP.Text.PadLeft(2, "0")
                        Dim ST_Data As String = TextBox_コードデータ_DATA.Text.PadLeft(2, "0")
                        Dim int_OP As Integer = Convert.ToInt32(ST_OP, 16)
                        Dim int_Data As Integer = Convert.ToInt32(ST_Data, 16)
                        ST_CALL = ST_OP & ":" & ST_Data
                        end_ADD -= 2
                        Do While ADD <= end_ADD
                            If ArDataPCE(ADD) = int_OP AndAlso ArDataPCE(ADD + 1) = int_Data Then
                                flg_CALL = True
                                Dim item1 As New ListViewItem(New String() {Hex(ADD).PadLeft(6, "0"), ST_CALL})
                                ListView_ROMアドレス検索.Items.Add(item1)
                            End If
                            ADD += 1
                        Loop
                        If flg_CALL = False Then
                            Dim item1 As New ListViewItem(New String() {"なし", ST_CALL})
                            ListView_ROMアドレス検索.Items.Add(item1)
                        End If
                    End If
                End If
            End If

            ' Looks for a first byte and a second byte a set distance after it, optionally with a
            ' third byte a further distance after the second, always across the whole image.
            If RadioButton_コード3行.Checked = True Then

                検索毎クリア()

                ' The results are cleared before this check, so an incomplete entry still empties
                ' the previous list.
                If TextBox_コード3行_1行.Text = "" OrElse TextBox_コード3行_2行.Text = "" Then
                    MsgBox("1行目または2行目のオペコードを入力してください。", vbExclamation, "入力エラー")
                    Exit Sub
                End If

                ST_CALL = "OPcode3行"

                If TextBox_コード3行_3行.Text = "" Then

                    Dim int_1 As Integer = Convert.ToInt32(TextBox_コード3行_1行.Text, 16)
                    Dim int_2 As Integer = Convert.ToInt32(TextBox_コード3行_2行.Text, 16)
                    Dim Num_1 As Integer = Convert.ToInt32(NumericUpDown_コード3行_1行.Value)
                    ' This limit keeps Num_1 + Find_Data at most the last index. With bytes 3E and
                    ' CD at distance 2, a hit at x needs ArDataPCE(x) = &H3E and ArDataPCE(x + 2)
                    ' = &HCD.
                    end_ADD = ArDataPCE.Length - (Num_1 + 1)

                    Find_Data = 0

                    Do While Find_Data <= end_ADD
                        If ArDataPCE(Find_Data) = int_1 AndAlso ArDataPCE(Num_1 + Find_Data) = int_2 Then
                            flg_CALL = True
                            Dim item1 As New ListViewItem(New String() {Hex(Find_Data).PadLeft(6, "0"), ST_CALL})
                            ListView_ROMアドレス検索.Items.Add(item1)
                        End If
                        Find_Data += 1
                    Loop
                    If flg_CALL = False Then
                        Dim item1 As New ListViewItem(New String() {"なし", ST_CALL})
                        ListView_ROMアドレス検索.Items.Add(item1)

                    End If

                Else

                    Dim int_1 As Integer = Convert.ToInt32(TextBox_コード3行_1行.Text, 16)
                    Dim int_2 As Integer = Convert.ToInt32(TextBox_コード3行_2行.Text, 16)
                    Dim int_3 As Integer = Convert.ToInt32(TextBox_コード3行_3行.Text, 16)
                    Dim Num_1 As Integer = Convert.ToInt32(NumericUpDown_コード3行_1行.Value)
                    Dim Num_2 As Integer = Convert.ToInt32(NumericUpDown_コード3行_2行.Value)
                    ' Distances add up: the third byte is checked at Find_Data + Num_1 + Num_2,
                    ' and this limit leaves room for that read. With Num_1 = 2 and Num_2 = 3 the
                    ' bytes sit at x, x + 2 and x + 5.
                    end_ADD = ArDataPCE.Length - (Num_1 + Num_2 + 1)

                    Find_Data = 0

                    Do While Find_Data <= end_ADD
                        If ArDataPCE(Find_Data) = int_1 AndAlso ArDataPCE(Num_1 + Find_Data) = int_2 AndAlso _
                        ArDataPCE(Num_1 + Num_2 + Find_Data) = int_3 Then
                            flg_CALL = True
                            Dim item1 As New ListViewItem(New String() {Hex(Find_Data).PadLeft(6, "0"), ST_CALL})
                            ListView_ROMアドレス検索.Items.Add(item1)
                        End If
                        Find_Data += 1
                    Loop
                    If flg_CALL = False Then
                        Dim item1 As New ListViewItem(New String() {"なし", ST_CALL})
                        ListView_ROMアドレス検索.Items.Add(item1)
                    End If

                End If
            End If

        Catch ex As Exception
            MsgBox("エラーが発生したため現在の作業を中止します。[ERR40]", vbCritical, "エラー")
            Exit Sub
        End Try

    End Sub

#End Region

End Class
