' Decodes one instruction from the byte array ArDataPCE at ROM_ADD and stores the result in shared
' form fields: ST1 gets the raw bytes as spaced hex, ST2 the mnemonic, ST3 the operand text, ST4 a
' note, and 次アドレス the number of bytes consumed. The first byte picks the lookup table. Unprefixed
' bytes use opcode. The CB, ED, DD and FD prefixes use opcode_CB, opcode_ED, opcode_DD and
' opcode_FD, and the four-byte DD CB and FD CB forms use oc_DDCB. In each row, column 0 is the
' mnemonic, column 1 is fixed operand text, column 2 is an operand-format code, column 3 is the
' byte length and column 4 is a peripheral flag that can call helpers such as C_BIOS判定, C_IO判定,
' MSX_BANK or the PSG checks. When an instruction would run past END_ROM_ADD, or a prefixed byte's
' row has no mnemonic, only the first byte is emitted, as a DB line of length 1.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ROM_ADD indexes the first byte in ArDataPCE, and END_ROM_ADD is the last index that may be
    ''' consumed, inclusive. Nothing is returned; all results go into ST1 to ST4 and 次アドレス, so they
    ''' must be read before the next call overwrites them.
    ''' </summary>
    Sub 逆アセ内部処理(ByVal ROM_ADD As Integer, ByVal END_ROM_ADD As Integer)

        '                           通常(CB/ED/DD/FD) 以外の、通常の逆アセ動作
        '-----------------------------------------------------------------------------------------
        If ArDataPCE(ROM_ADD) <> &HCB And ArDataPCE(ROM_ADD) <> &HDD And ArDataPCE(ROM_ADD) <> &HED And ArDataPCE(ROM_ADD) <> &HFD Then

            '***************************************************************************************************************************************
            '       逆アセンブルしようとした命令のバイト数＋現在の値が、終了アドレスを越えている場合は、db命令として表示する 2021.01.24****
            '***************************************************************************************************************************************

            '*** バイト数がopcode_xx(x).csv に対して、終了アドレスを越えている場合対策 2021.2.10(wed)*******************************

            If ROM_ADD + opcode(ArDataPCE(ROM_ADD), 3) > (END_ROM_ADD + 1) Then

                ' The opcode row's column 3 says how many bytes the instruction needs, but fewer
                ' remain up to END_ROM_ADD. Column 3 is compared as text elsewhere but added as a
                ' number here. Example: END_ROM_ADD = &H100F, ROM_ADD = &H100E and a 3-byte row
                ' give &H1011 > &H1010, so the byte becomes DB. A 2-byte row gives &H1010, which
                ' is not greater, so it decodes normally from &H100E and &H100F.
                ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0")
                次アドレス = 1

                ' The DB fallback follows the same lowercase menu setting as real mnemonics, so
                ' the listing stays in one case.
                If ToolStripMenuItem_小文字.Checked = True Then

                    ST2 = "db"

                Else

                    ST2 = "DB" '命令の設定

                End If

                ' A DB line has no operand. Clearing ST4 here keeps a note from the previously
                ' decoded instruction from carrying over.
                ST3 = ""
                ST4 = ""

                ' 次アドレス = 1 reports that only this single byte was consumed, not the truncated
                ' instruction's full length.
                Exit Sub

            Else

                '-----------------------------------------------------------------------------------------------------------------------

                If opcode(ArDataPCE(ROM_ADD), 3) = "1" Then

                    ' Column 3 is the length. ST1 lists exactly that many bytes and 次アドレス matches
                    ' it, e.g. a 3-byte row shows C3 34 12 and sets 3.
                    ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0")
                    次アドレス = 1

                ElseIf opcode(ArDataPCE(ROM_ADD), 3) = "2" Then

                    ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0") & " " + Hex(ArDataPCE(ROM_ADD + 1)).PadLeft(2, "0")
                    次アドレス = 2

                ElseIf opcode(ArDataPCE(ROM_ADD), 3) = "3" Then

                    ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0") & " " + Hex(ArDataPCE(ROM_ADD + 1)).PadLeft(2, "0") + " " + Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0")
                    次アドレス = 3

                End If

                If ToolStripMenuItem_小文字.Checked = True Then

                    ' Only the mnemonic is lowercased. Hex() produces uppercase digits, so the
                    ' operand text in ST3 keeps its table case and uppercase hex.
                    ST2 = opcode(ArDataPCE(ROM_ADD), 0).ToLower

                Else

                    ST2 = opcode(ArDataPCE(ROM_ADD), 0) '命令の設定

                End If

                If opcode(ArDataPCE(ROM_ADD), 2) = "0" Then

                    ' Column 2 chooses how the operand is built. Code 0 means column 1 already
                    ' holds the complete operand.
                    ST3 = opcode(ArDataPCE(ROM_ADD), 1)

                ElseIf opcode(ArDataPCE(ROM_ADD), 2) = "1" Then

                    ' Code 1: column 1 is a prefix and the single byte after the opcode is
                    ' appended as two hex digits.
                    ST3 = opcode(ArDataPCE(ROM_ADD), 1) + Hex(ArDataPCE(ROM_ADD + 1)).PadLeft(2, "0")

                ElseIf opcode(ArDataPCE(ROM_ADD), 2) = "2" Then

                    ' Code 2: a 16-bit little-endian value, so the byte at ROM_ADD + 2 is printed
                    ' first. Bytes 34 12 after the opcode give 1234.
                    ST3 = opcode(ArDataPCE(ROM_ADD), 1) + Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") + Hex(ArDataPCE(ROM_ADD + 1)).PadLeft(2, "0")

                ElseIf opcode(ArDataPCE(ROM_ADD), 2) = "3" Then

                    ' Code 3: a one-byte relative displacement, turned into an absolute target
                    ' based on 開始アドレス rather than ROM_ADD. Below &H80 it is forward: 開始アドレス + d +
                    ' 2, where 2 covers this two-byte instruction. Example: 開始アドレス &H4000 and d =
                    ' &H05 give 4007.
                    If ArDataPCE(ROM_ADD + 1) < &H80 Then

                        ST3 = opcode(ArDataPCE(ROM_ADD), 1) + Hex(開始アドレス + ArDataPCE(ROM_ADD + 1) + 2).PadLeft(4, "0")

                    Else

                        ' At &H80 and above the displacement is negative. 開始アドレス - (255 - d) + 1
                        ' equals 開始アドレス + (d - 256) + 2. So &HFE with 開始アドレス &H4000 gives 4000,
                        ' the instruction's own address, and &H80 gives 開始アドレス - 126.
                        ST3 = opcode(ArDataPCE(ROM_ADD), 1) + Hex(開始アドレス - (255 - ArDataPCE(ROM_ADD + 1)) + 1).PadLeft(4, "0")

                    End If

                ElseIf opcode(ArDataPCE(ROM_ADD), 2) = "4" Then

                    ' Code 4: a 16-bit address in parentheses, high byte first. Column 1 supplies
                    ' the text that closes the operand after the address.
                    ST3 = "(" + "$" + Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") + Hex(ArDataPCE(ROM_ADD + 1)).PadLeft(2, "0") + opcode(ArDataPCE(ROM_ADD), 1) ' ---> データは逆に

                ElseIf opcode(ArDataPCE(ROM_ADD), 2) = "5" Then

                    ' Code 5: the reverse layout. Column 1 is the leading text, and the address is
                    ' closed with ')' here.
                    ST3 = opcode(ArDataPCE(ROM_ADD), 1) + Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") + Hex(ArDataPCE(ROM_ADD + 1)).PadLeft(2, "0") + ")" ' ---> データは逆に

                ElseIf opcode(ArDataPCE(ROM_ADD), 2) = "6" Then

                    ' Codes 6 and 7 put the single byte after the opcode in parentheses, with A
                    ' after it (code 6) or before it (code 7).
                    ST3 = "(#$" + Hex(ArDataPCE(ROM_ADD + 1)).PadLeft(2, "0") + ")," + "A"

                ElseIf opcode(ArDataPCE(ROM_ADD), 2) = "7" Then

                    ST3 = "A," + "(#$" + Hex(ArDataPCE(ROM_ADD + 1)).PadLeft(2, "0") + ")"

                End If

                ' Reset before the column 4 check, so no note from an earlier instruction survives
                ' into this one.
                ST4 = ""

                If opcode(ArDataPCE(ROM_ADD), 4) = "1" Then

                    ' Flag 1 passes the two bytes after the opcode, low byte then high byte, to
                    ' C_BIOS判定.
                    C_BIOS判定(ArDataPCE(ROM_ADD + 1), ArDataPCE(ROM_ADD + 2))

                ElseIf opcode(ArDataPCE(ROM_ADD), 4) = "2" Then '一応ペリフェラル情報のフラグに"2"指定があった場合という意味

                    ' Flags 2 and 3 both pass the single operand byte to C_IO判定. The two values
                    ' are handled identically here.
                    C_IO判定(ArDataPCE(ROM_ADD + 1))

                ElseIf opcode(ArDataPCE(ROM_ADD), 4) = "3" Then

                    C_IO判定(ArDataPCE(ROM_ADD + 1))

                ElseIf opcode(ArDataPCE(ROM_ADD), 4) = "4" Then '一応周辺情報のフラグに"4"指定があったときは、というかたち

                    ' Flag 4 calls MSX_BANK with no arguments, so it works only from the form's
                    ' shared state.
                    MSX_BANK()

                ElseIf opcode(ArDataPCE(ROM_ADD), 4) = "5" Then

                    ' Flags 5 and 6 pass the position and the end bound instead of byte values.
                    PSG_A_REG判定(ROM_ADD, END_ROM_ADD) 'ToolStripMenuItem8_A_PSG_ADとあわせて 2016.09.22

                ElseIf opcode(ArDataPCE(ROM_ADD), 4) = "6" Then 'ToolStripMenuItem9_PSG-DATA ADと併せて判定

                    PSG_DATA判定(ROM_ADD, END_ROM_ADD) 'ToolStripMenuItem9_PSG-DATA ADと併せて判定

                End If

            End If

        Else

            ' Each prefixed branch first rejects a prefix that is the last byte in range, because
            ' its second byte would lie past END_ROM_ADD.
            If ArDataPCE(ROM_ADD) = &HCB Then

                '-------------------------------------------------------------------------------------------------------------------------

                If ROM_ADD = END_ROM_ADD Then

                    ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0")
                    次アドレス = 1

                    If ToolStripMenuItem_小文字.Checked = True Then

                        ST2 = "db"

                    Else

                        ST2 = "DB" '命令の設定

                    End If

                    ST3 = ""
                    ST4 = ""

                    Exit Sub

                End If

                '------------------------------------------------------------------------------------------------

                If (ROM_ADD + opcode_CB(ArDataPCE(ROM_ADD), 3)) > (END_ROM_ADD + 1) Then

                    ' For CB, the length check reads column 3 of the opcode_CB row for the prefix
                    ' byte itself at ROM_ADD.
                    ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0")
                    次アドレス = 1

                    If ToolStripMenuItem_小文字.Checked = True Then

                        ST2 = "db"

                    Else

                        ST2 = "DB" '命令の設定

                    End If

                    ST3 = ""
                    ST4 = ""

                    Exit Sub

                End If

                '------------------------------------------------------------------------------------------------

                If opcode_CB(ArDataPCE(ROM_ADD + 1), 0) = "" Then

                    ' The second byte selects the opcode_CB row. An empty mnemonic there means no
                    ' instruction is defined, so only the prefix is consumed and shown as DB.
                    ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0")
                    次アドレス = 1

                    If ToolStripMenuItem_小文字.Checked = True Then

                        ST2 = "db"

                    Else

                        ST2 = "DB" '命令の設定

                    End If

                    ST3 = ""
                    ST4 = ""

                    Exit Sub

                End If

                ' A defined CB instruction is always two bytes and takes its operand straight from
                ' column 1. No format code or peripheral flag is checked.
                ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0") + " " + Hex(ArDataPCE(ROM_ADD + 1)).PadLeft(2, "0")
                次アドレス = 2

                If ToolStripMenuItem_小文字.Checked = True Then

                    ST2 = opcode_CB(ArDataPCE(ROM_ADD + 1), 0).ToLower

                Else

                    ST2 = opcode_CB(ArDataPCE(ROM_ADD + 1), 0) '命令の設定

                End If

                ST3 = opcode_CB(ArDataPCE(ROM_ADD + 1), 1)
                ST4 = ""

            ElseIf ArDataPCE(ROM_ADD) = &HED Then

                '********************************************************************************************************************

                If ROM_ADD = END_ROM_ADD Then '2021.09.21_TUE

                    ' An ED prefix as the final byte has no second byte to select a row, so it
                    ' becomes DB.
                    ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0")
                    次アドレス = 1

                    If ToolStripMenuItem_小文字.Checked = True Then

                        ST2 = "db"

                    Else

                        ST2 = "DB" '命令の設定

                    End If

                    ST3 = ""
                    ST4 = ""

                    Exit Sub

                End If

                '****************************************************************************************************

                If (ROM_ADD + opcode_ED(ArDataPCE(ROM_ADD + 1), 3)) > (END_ROM_ADD + 1) Then

                    ' ED takes its length from the row of the second byte. Example: ROM_ADD =
                    ' END_ROM_ADD - 2 with a 4-byte row gives END_ROM_ADD + 2, which exceeds
                    ' END_ROM_ADD + 1.
                    ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0")
                    次アドレス = 1

                    If ToolStripMenuItem_小文字.Checked = True Then

                        ST2 = "db"

                    Else

                        ST2 = "DB" '命令の設定

                    End If

                    ST3 = ""
                    ST4 = ""

                    Exit Sub

                End If


                '------------------------------------------------------------------------------------------------------------

                If (opcode_ED(ArDataPCE(ROM_ADD + 1), 0) = "") Then

                    ' Here the empty-mnemonic test comes after the length test. The DD and FD
                    ' branches do these two checks in the opposite order.
                    ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0")
                    次アドレス = 1

                    If ToolStripMenuItem_小文字.Checked = True Then

                        ST2 = "db"

                    Else

                        ST2 = "DB" '命令の設定

                    End If

                    ST3 = ""
                    ST4 = ""

                    Exit Sub 'ループへ

                ElseIf (opcode_ED(ArDataPCE(ROM_ADD + 1), 3) = "2") Then

                    ' ED rows are laid out as 2 bytes (prefix and opcode) or 4 bytes (prefix,
                    ' opcode and a 16-bit address).
                    ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0") & " " + Hex(ArDataPCE(ROM_ADD + 1)).PadLeft(2, "0")
                    次アドレス = 2

                ElseIf (opcode_ED(ArDataPCE(ROM_ADD + 1), 3) = "4") Then

                    ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0") & " " + Hex(ArDataPCE(ROM_ADD + 1)).PadLeft(2, "0") & " " + Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") & " " + Hex(ArDataPCE(ROM_ADD + 3)).PadLeft(2, "0")
                    次アドレス = 4

                End If

                If ToolStripMenuItem_小文字.Checked = True Then

                    ST2 = opcode_ED(ArDataPCE(ROM_ADD + 1), 0).ToLower

                Else

                    ST2 = opcode_ED(ArDataPCE(ROM_ADD + 1), 0) '命令の設定

                End If

                '------------------------------------------------------------------------------------------------------------

                If opcode_ED(ArDataPCE(ROM_ADD + 1), 2) = "0" Then

                    ' ED format 0: column 1 is the whole operand.
                    ST3 = opcode_ED(ArDataPCE(ROM_ADD + 1), 1)

                ElseIf opcode_ED(ArDataPCE(ROM_ADD + 1), 2) = "ED1" Then

                    ' ED1: the address sits at ROM_ADD + 2 (low) and ROM_ADD + 3 (high), so bytes
                    ' 00 C0 give ($C000, followed by column 1's closing text.
                    ST3 = "(" & "$" + Hex(ArDataPCE(ROM_ADD + 3)).PadLeft(2, "0") + Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") + opcode_ED(ArDataPCE(ROM_ADD + 1), 1) ' ---> データは逆に

                ElseIf opcode_ED(ArDataPCE(ROM_ADD + 1), 2) = "ED2" Then

                    ' ED2: column 1 leads, and the address is closed with ')'.
                    ST3 = opcode_ED(ArDataPCE(ROM_ADD + 1), 1) + Hex(ArDataPCE(ROM_ADD + 3)).PadLeft(2, "0") + Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") + ")" ' ---> データは逆に

                End If

                ST4 = ""

                If opcode_ED(ArDataPCE(ROM_ADD + 1), 4) = "3" Then

                    ' Unlike the unprefixed path, ED's I/O flags write fixed note text into ST4
                    ' instead of calling C_IO判定: 3 marks a read and 2 marks a write.
                    ST4 = "I/O PORT-R"

                ElseIf opcode_ED(ArDataPCE(ROM_ADD + 1), 4) = "2" Then

                    ST4 = "I/O PORT-W"

                ElseIf opcode_ED(ArDataPCE(ROM_ADD + 1), 4) = "4" Then '一応周辺情報のフラグに"BANK-CHANGE"があったときは、というかたち

                    ' Flag 4 calls MSX_BANK_DDED rather than MSX_BANK. The DD and FD branches use
                    ' the same helper.
                    MSX_BANK_DDED()

                End If

            ElseIf ArDataPCE(ROM_ADD) = &HDD Then

                '-------------------------------------------------------------------------------------------------------------------

                If ROM_ADD = END_ROM_ADD Then

                    ' A DD prefix as the final byte cannot be paired with a second byte, so it
                    ' becomes DB.
                    ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0")
                    次アドレス = 1

                    If ToolStripMenuItem_小文字.Checked = True Then

                        ST2 = "db"

                    Else

                        ST2 = "DB" '命令の設定

                    End If

                    ST3 = ""
                    ST4 = ""

                    Exit Sub

                End If

                '------------------------------------------------------------------------------------------------------------

                If (opcode_DD(ArDataPCE(ROM_ADD + 1), 0) = "") Then

                    ' DD tests for an empty mnemonic before the length, so an undefined second
                    ' byte never reaches the length comparison.
                    ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0")
                    次アドレス = 1

                    If ToolStripMenuItem_小文字.Checked = True Then

                        ST2 = "db"

                    Else

                        ST2 = "DB" '命令の設定

                    End If

                    ST3 = ""
                    ST4 = ""

                    Exit Sub 'ループへ

                ElseIf (ROM_ADD + opcode_DD(ArDataPCE(ROM_ADD + 1), 3)) > (END_ROM_ADD + 1) Then

                    ' The row's length would overrun END_ROM_ADD, so only the prefix is shown, as
                    ' DB.
                    ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0")
                    次アドレス = 1

                    If ToolStripMenuItem_小文字.Checked = True Then

                        ST2 = "db"

                    Else

                        ST2 = "DB" '命令の設定

                    End If

                    ST3 = ""
                    ST4 = ""

                    Exit Sub 'ループへ

                ElseIf (opcode_DD((ArDataPCE(ROM_ADD + 1)), 3) = "2") Then

                    ' DD rows may be 2, 3 or 4 bytes. ST1 and 次アドレス are set before the DD CB test
                    ' below, so the DD CB form takes its length from the opcode_DD row for &HCB.
                    ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0") & " " + Hex(ArDataPCE(ROM_ADD + 1)).PadLeft(2, "0")
                    次アドレス = 2

                ElseIf (opcode_DD((ArDataPCE(ROM_ADD + 1)), 3) = "3") Then

                    ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0") & " " + Hex(ArDataPCE(ROM_ADD + 1)).PadLeft(2, "0") & " " + Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0")
                    次アドレス = 3

                ElseIf (opcode_DD((ArDataPCE(ROM_ADD + 1)), 3) = "4") Then

                    ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0") & " " & Hex(ArDataPCE(ROM_ADD + 1)).PadLeft(2, "0") & " " + Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") & " " + Hex(ArDataPCE(ROM_ADD + 3)).PadLeft(2, "0")
                    次アドレス = 4

                End If

                '------------------------------------------------------------------------------------------------------------

                If ArDataPCE(ROM_ADD + 1) = &HCB Then

                    ' In the DD CB form the displacement is at ROM_ADD + 2 and the selecting
                    ' opcode at ROM_ADD + 3, so oc_DDCB is indexed by the fourth byte. An empty
                    ' row falls back to DB and overrides the length set just above.
                    If (oc_DDCB(ArDataPCE(ROM_ADD + 3), 0) = "") Then

                        ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0")
                        次アドレス = 1

                        If ToolStripMenuItem_小文字.Checked = True Then

                            ST2 = "db"

                        Else

                            ST2 = "DB" '命令の設定

                        End If

                        ST3 = ""
                        ST4 = ""

                        Exit Sub

                    Else

                        If ToolStripMenuItem_小文字.Checked = True Then

                            ' Here the mnemonic comes from oc_DDCB, not opcode_DD.
                            ST2 = oc_DDCB(ArDataPCE(ROM_ADD + 3), 0).ToLower

                        Else

                            ST2 = oc_DDCB(ArDataPCE(ROM_ADD + 3), 0)

                        End If

                        If oc_DDCB(ArDataPCE(ROM_ADD + 3), 2) = "DDCB1" Then
                            ' DDCB1: the operand is only the indexed location. The displacement is
                            ' a signed byte: below &H80 it prints as +d, otherwise as -(256 - d).
                            ' So &HFE becomes (IX-02) and &H80 becomes (IX-80).
                            If ArDataPCE(ROM_ADD + 2) < &H80 Then
                                ST3 = "(IX+" & Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") + ")"
                            Else
                                Dim offset As Integer = 256 - ArDataPCE(ROM_ADD + 2)
                                ST3 = "(IX-" & Hex(offset).PadLeft(2, "0") + ")"
                            End If

                        ElseIf oc_DDCB(ArDataPCE(ROM_ADD + 3), 2) = "DDCB2" Then

                            If ArDataPCE(ROM_ADD + 2) < &H80 Then
                                ' DDCB2: column 1 is the leading text, and this appends the
                                ' indexed location with the same signed-displacement rule and a
                                ' closing ')'.
                                ST3 = oc_DDCB(ArDataPCE(ROM_ADD + 3), 1) + "IX+" & Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") + ")"
                            Else
                                Dim offset As Integer = 256 - ArDataPCE(ROM_ADD + 2)
                                ST3 = oc_DDCB(ArDataPCE(ROM_ADD + 3), 1) + "IX-" & Hex(offset).PadLeft(2, "0") + ")"
                            End If

                        End If

                    End If

                    ' The DD CB form returns here, so it never reaches the operand formats or the
                    ' bank flag below.
                    ST4 = ""

                    Exit Sub

                ElseIf ToolStripMenuItem_小文字.Checked = True Then

                    ' This lowercase test is chained to the CB test above, so ST2 is set from
                    ' opcode_DD only when the second byte is not &HCB.
                    ST2 = opcode_DD(ArDataPCE(ROM_ADD + 1), 0).ToLower

                Else

                    ST2 = opcode_DD(ArDataPCE(ROM_ADD + 1), 0) ' 命令の設定

                End If

                '------------------------------------------------------------------------------------------------------------

                If opcode_DD(ArDataPCE(ROM_ADD + 1), 2) = "0" Then

                    ' DD format 0: column 1 is the whole operand.
                    ST3 = opcode_DD(ArDataPCE(ROM_ADD + 1), 1)

                ElseIf opcode_DD(ArDataPCE(ROM_ADD + 1), 2) = "DD1" Then

                    If ArDataPCE(ROM_ADD + 2) < &H80 Then

                        ' DD1: column 1 is the text before the sign. The displacement at ROM_ADD +
                        ' 2 and ')' are appended, e.g. &H05 adds +05).
                        ST3 = opcode_DD(ArDataPCE(ROM_ADD + 1), 1) + "+" + Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") + ")"

                    Else

                        Dim offset As Integer = 256 - ArDataPCE(ROM_ADD + 2)

                        ' A negative displacement prints as its magnitude, so &HF0 gives -10).
                        ST3 = opcode_DD(ArDataPCE(ROM_ADD + 1), 1) + "-" + Hex(offset).PadLeft(2, "0") + ")"

                    End If

                ElseIf opcode_DD(ArDataPCE(ROM_ADD + 1), 2) = "DD2" Then
                    If ArDataPCE(ROM_ADD + 2) < &H80 Then

                        ' DD2: the signed displacement comes first, and column 1 supplies the
                        ' closing text after it.
                        ST3 = "(IX+" & Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") + opcode_DD(ArDataPCE(ROM_ADD + 1), 1)
                    Else

                        Dim offset As Integer = 256 - ArDataPCE(ROM_ADD + 2)

                        ST3 = "(IX-" & Hex(offset).PadLeft(2, "0") + opcode_DD(ArDataPCE(ROM_ADD + 1), 1)

                    End If

                ElseIf opcode_DD(ArDataPCE(ROM_ADD + 1), 2) = "DD3" Then

                    ' DD3: a 16-bit immediate, high byte first, so bytes 00 40 give IX,#$4000.
                    ST3 = "IX,#$" & Hex(ArDataPCE(ROM_ADD + 3)).PadLeft(2, "0") + Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0")

                ElseIf opcode_DD(ArDataPCE(ROM_ADD + 1), 2) = "DD4" Then

                    ' DD4: the 16-bit address comes first and IX second.
                    ST3 = "(" + "$" + Hex(ArDataPCE(ROM_ADD + 3)).PadLeft(2, "0") + Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") + ")" & ",IX"

                ElseIf opcode_DD(ArDataPCE(ROM_ADD + 1), 2) = "DD5" Then

                    ' DD5: IX comes first and the 16-bit address second, in parentheses.
                    ST3 = "IX" & ",(" + "$" + Hex(ArDataPCE(ROM_ADD + 3)).PadLeft(2, "0") + Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") + ")"

                ElseIf opcode_DD(ArDataPCE(ROM_ADD + 1), 2) = "DD6" Then

                    If ArDataPCE(ROM_ADD + 2) < &H80 Then

                        ' DD6 uses two operand bytes: the signed displacement at ROM_ADD + 2 and
                        ' an immediate at ROM_ADD + 3. Displacement 05 with value 3F gives
                        ' (IX+05),#$3F.
                        ST3 = "(IX+" & Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") + ")" & ",#$" & Hex(ArDataPCE(ROM_ADD + 3)).PadLeft(2, "0")

                    Else

                        Dim offset As Integer = 256 - ArDataPCE(ROM_ADD + 2)
                        ST3 = "(IX-" & Hex(offset).PadLeft(2, "0") + ")" & ",#$" & Hex(ArDataPCE(ROM_ADD + 3)).PadLeft(2, "0")

                    End If

                End If

                ' Cleared before the bank flag check, so ST4 does not keep an earlier
                ' instruction's note.
                ST4 = ""

                ' Only flag 4 is acted on for DD rows. Other column 4 values leave ST4 empty.
                If opcode_DD(ArDataPCE(ROM_ADD + 1), 4) = "4" Then '一応周辺情報のフラグに4"があったときは、というかたち

                    MSX_BANK_DDED()

                End If

            ElseIf ArDataPCE(ROM_ADD) = &HFD Then

                '----------------------------------------------------------------------------------------------

                If ROM_ADD = END_ROM_ADD Then

                    ' The FD branch mirrors DD step for step, but with IY and opcode_FD. A
                    ' final-byte prefix becomes DB.
                    ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0")
                    次アドレス = 1

                    If ToolStripMenuItem_小文字.Checked = True Then

                        ST2 = "db"

                    Else

                        ST2 = "DB" '命令の設定

                    End If

                    ST3 = ""
                    ST4 = ""

                    Exit Sub

                End If

                '----------------------------------------------------------------------------------------------

                If (opcode_FD(ArDataPCE(ROM_ADD + 1), 0) = "") Then

                    ' As in DD, the empty-mnemonic test comes before the length test.
                    ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0")
                    次アドレス = 1

                    If ToolStripMenuItem_小文字.Checked = True Then

                        ST2 = "db"

                    Else

                        ST2 = "DB" '命令の設定

                    End If

                    ST3 = ""
                    ST4 = ""

                    Exit Sub

                ElseIf (ROM_ADD + opcode_FD(ArDataPCE(ROM_ADD + 1), 3)) > (END_ROM_ADD + 1) Then

                    ' The opcode_FD row's length would overrun END_ROM_ADD, so only the prefix is
                    ' consumed.
                    ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0")
                    次アドレス = 1

                    If ToolStripMenuItem_小文字.Checked = True Then

                        ST2 = "db"

                    Else

                        ST2 = "DB" '命令の設定

                    End If

                    ST3 = ""
                    ST4 = ""

                    Exit Sub

                End If


                '----------------------------------------------------------------------------------------------

                If (opcode_FD(ArDataPCE(ROM_ADD + 1), 3) = "2") Then

                    ' FD rows may be 2, 3 or 4 bytes. FD CB reuses the opcode_FD row for &HCB to
                    ' get its length.
                    ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0") & " " + Hex(ArDataPCE(ROM_ADD + 1)).PadLeft(2, "0")
                    次アドレス = 2

                ElseIf (opcode_FD(ArDataPCE(ROM_ADD + 1), 3) = "3") Then

                    ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0") & " " + Hex(ArDataPCE(ROM_ADD + 1)).PadLeft(2, "0") & " " + Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0")
                    次アドレス = 3

                ElseIf (opcode_FD(ArDataPCE(ROM_ADD + 1), 3) = "4") Then

                    ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0") & " " + Hex(ArDataPCE(ROM_ADD + 1)).PadLeft(2, "0") & " " + Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") & " " + Hex(ArDataPCE(ROM_ADD + 3)).PadLeft(2, "0")
                    次アドレス = 4

                End If
                '-----------------------------------------------------------------------------------------------

                If ArDataPCE(ROM_ADD + 1) = &HCB Then

                    ' FD CB shares oc_DDCB with the DD CB form, indexed by the fourth byte. Only
                    ' the register text changes to IY.
                    If (oc_DDCB(ArDataPCE(ROM_ADD + 3), 0) = "") Then

                        ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0")
                        次アドレス = 1

                        If ToolStripMenuItem_小文字.Checked = True Then

                            ST2 = "db"

                        Else

                            ST2 = "DB" '命令の設定

                        End If

                        ST3 = ""
                        ST4 = ""

                        Exit Sub

                    Else

                        If ToolStripMenuItem_小文字.Checked = True Then

                            ST2 = oc_DDCB(ArDataPCE(ROM_ADD + 3), 0).ToLower

                        Else

                            ST2 = oc_DDCB(ArDataPCE(ROM_ADD + 3), 0)

                        End If

                        ' The signed displacement at ROM_ADD + 2 follows the same rule as the IX
                        ' forms, e.g. &HFE becomes (IY-02).
                        If oc_DDCB(ArDataPCE(ROM_ADD + 3), 2) = "DDCB1" Then
                            If ArDataPCE(ROM_ADD + 2) < &H80 Then
                                ST3 = "(IY+" & Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") + ")"
                            Else
                                Dim offset As Integer = 256 - ArDataPCE(ROM_ADD + 2)
                                ST3 = "(IY-" & Hex(offset).PadLeft(2, "0") + ")"
                            End If
                        ElseIf oc_DDCB(ArDataPCE(ROM_ADD + 3), 2) = "DDCB2" Then
                            If ArDataPCE(ROM_ADD + 2) < &H80 Then
                                ST3 = oc_DDCB(ArDataPCE(ROM_ADD + 3), 1) + "IY+" & Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") + ")"

                            Else
                                Dim offset As Integer = 256 - ArDataPCE(ROM_ADD + 2)
                                ST3 = oc_DDCB(ArDataPCE(ROM_ADD + 3), 1) + "IY-" & Hex(offset).PadLeft(2, "0") + ")"

                            End If


                        End If

                    End If

                    ' Returning here skips the FD operand formats and the bank flag, just as in
                    ' the DD CB case.
                    ST4 = ""

                    Exit Sub

                ElseIf ToolStripMenuItem_小文字.Checked = True Then

                    ' As in DD, this test is chained to the CB test, so ST2 comes from opcode_FD
                    ' only for non-CB second bytes.
                    ST2 = opcode_FD(ArDataPCE(ROM_ADD + 1), 0).ToLower

                Else

                    ST2 = opcode_FD(ArDataPCE(ROM_ADD + 1), 0) '命令の設定

                End If

                '----------------------------------------------------------------------------------------------

                If opcode_FD(ArDataPCE(ROM_ADD + 1), 2) = "0" Then

                    ST3 = opcode_FD(ArDataPCE(ROM_ADD + 1), 1)

                ElseIf opcode_FD(ArDataPCE(ROM_ADD + 1), 2) = "FD1" Then

                    ' FD1: column 1 is the text before the sign, followed by the signed
                    ' displacement and ')'.
                    If ArDataPCE(ROM_ADD + 2) < &H80 Then

                        ST3 = opcode_FD(ArDataPCE(ROM_ADD + 1), 1) + "+" + Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") + ")"

                    Else

                        Dim offset As Integer = 256 - ArDataPCE(ROM_ADD + 2)
                        ST3 = opcode_FD(ArDataPCE(ROM_ADD + 1), 1) + "-" + Hex(offset).PadLeft(2, "0") + ")"

                    End If

                ElseIf opcode_FD(ArDataPCE(ROM_ADD + 1), 2) = "FD2" Then

                    ' FD2: the displacement comes first, and column 1 closes the operand.
                    If ArDataPCE(ROM_ADD + 2) < &H80 Then

                        ST3 = "(IY+" & Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") + opcode_FD(ArDataPCE(ROM_ADD + 1), 1)

                    Else

                        Dim offset As Integer = 256 - ArDataPCE(ROM_ADD + 2)

                        ST3 = "(IY-" & Hex(offset).PadLeft(2, "0") + opcode_FD(ArDataPCE(ROM_ADD + 1), 1)

                    End If

                ElseIf opcode_FD(ArDataPCE(ROM_ADD + 1), 2) = "FD3" Then

                    ' FD3: a 16-bit immediate, high byte first, so bytes 00 40 give IY,#$4000.
                    ST3 = "IY,#$" & Hex(ArDataPCE(ROM_ADD + 3)).PadLeft(2, "0") + Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0")

                ElseIf opcode_FD(ArDataPCE(ROM_ADD + 1), 2) = "FD4" Then

                    ' FD4 and FD5 place a 16-bit address before or after IY, high byte printed
                    ' first.
                    ST3 = "(" + "$" + Hex(ArDataPCE(ROM_ADD + 3)).PadLeft(2, "0") + Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") + ")" & ",IY"

                ElseIf opcode_FD(ArDataPCE(ROM_ADD + 1), 2) = "FD5" Then

                    ST3 = "IY" & ",(" + "$" + Hex(ArDataPCE(ROM_ADD + 3)).PadLeft(2, "0") + Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") + ")"

                ElseIf opcode_FD(ArDataPCE(ROM_ADD + 1), 2) = "FD6" Then

                    ' FD6: displacement at ROM_ADD + 2 and immediate at ROM_ADD + 3, e.g. 80 and
                    ' 01 give (IY-80),#$01.
                    If ArDataPCE(ROM_ADD + 2) < &H80 Then

                        ST3 = "(IY+" & Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") + ")" & ",#$" & Hex(ArDataPCE(ROM_ADD + 3)).PadLeft(2, "0")

                    Else

                        Dim offset As Integer = 256 - ArDataPCE(ROM_ADD + 2)
                        ST3 = "(IY-" & Hex(offset).PadLeft(2, "0") + ")" & ",#$" & Hex(ArDataPCE(ROM_ADD + 3)).PadLeft(2, "0")

                    End If

                End If

                ST4 = ""

                ' As with DD and ED, flag 4 is the only peripheral flag handled for FD rows.
                If opcode_FD(ArDataPCE(ROM_ADD + 1), 4) = "4" Then '周辺情報のフラグ"BANK-CHANGE"

                    MSX_BANK_DDED()

                End If

            End If

        End If

    End Sub

End Class
