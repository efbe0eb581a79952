' Decodes one Z80 instruction from the ArDataPCE byte buffer into form-level fields instead of
' returning a value. ST1 gets the raw bytes as spaced hex, ST2 the mnemonic, ST3 the operand text,
' ST4 an annotation, and 次アドレス the number of bytes consumed. Unprefixed bytes are looked up in
' opcode, while the CB, ED, DD and FD prefixes switch to opcode_CB, opcode_ED, opcode_DD,
' opcode_FD and, for the indexed bit forms, oc_DDCB. Each table is read by column: mnemonic,
' operand text, operand format code, length and annotation code. When an instruction would run
' past END_ROM_ADD, or a table entry is blank, only the first byte is emitted, as a one-byte DB
' line; the lowercase menu item sets the case of DB and of mnemonics.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ROM_ADD is the index of the first byte to decode and END_ROM_ADD the last index that the
    ''' checks below let an instruction reach; relative targets are computed from the 開始アドレス field,
    ''' not from ROM_ADD.
    ''' </summary>
    Public Sub 逆アセ内部処理(ROM_ADD As Integer, END_ROM_ADD As Integer)

        ' Holds intermediate numbers only: branch targets and the magnitude of negative index
        ' displacements.
        Dim TMP As Integer

        ' Any byte other than the four prefixes is decoded through the single opcode table; the
        ' prefixed forms are handled in the Else part.
        If &HCB <> ArDataPCE(ROM_ADD) AndAlso &HDD <> ArDataPCE(ROM_ADD) AndAlso &HED <> ArDataPCE(ROM_ADD) AndAlso &HFD <> ArDataPCE(ROM_ADD) Then

            ' The instruction fits when its last byte, ROM_ADD + length - 1, is at most
            ' END_ROM_ADD. Example: with ROM_ADD 7FFE and END_ROM_ADD 7FFF, length 2 gives 8000,
            ' which is not greater, so it is decoded; length 3 gives 8001 and falls back to DB.
            If ROM_ADD + opcode(ArDataPCE(ROM_ADD), 3) > END_ROM_ADD + 1 Then
                'ROMが超えたらそこでＤＢ文としてだす（２の場合を想定）
                ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0")
                次アドレス = 1
                ' The DB fallback consumes only the first byte, so the bytes after it are not
                ' swallowed into a truncated instruction.
                If ToolStripMenuItem_小文字.Checked = True Then
                    ST2 = "db"
                Else
                    ST2 = "DB"
                End If
                ' ST3 and ST4 are fields that keep the previous instruction's text, so every early
                ' exit clears them.
                ST3 = ""
                ST4 = ""
                Exit Sub
            End If

            ' The length column picks how many raw bytes go into ST1, each as two-digit uppercase
            ' hex; bytes 3E and 05 give "3E 05" with 次アドレス 2.
            If opcode(ArDataPCE(ROM_ADD), 3) = "1" Then
                ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0")
                次アドレス = 1
            ElseIf opcode(ArDataPCE(ROM_ADD), 3) = "2" Then
                ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0") & " " & Hex(ArDataPCE(ROM_ADD + 1)).PadLeft(2, "0")
                次アドレス = 2
            ElseIf opcode(ArDataPCE(ROM_ADD), 3) = "3" Then
                ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0") & " " & Hex(ArDataPCE(ROM_ADD + 1)).PadLeft(2, "0") & " " & Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0")
                次アドレス = 3
            End If

            ' The lowercase option changes only the mnemonic; the operand text taken from the
            ' table and the hex digits keep their case.
            If ToolStripMenuItem_小文字.Checked = True Then
                ST2 = opcode(ArDataPCE(ROM_ADD), 0).ToLower
            Else
                ST2 = opcode(ArDataPCE(ROM_ADD), 0)
            End If

            ' The format column selects how the operand bytes are rendered: "0" uses the table's
            ' operand text unchanged, and the other codes append to or wrap the hex of the
            ' following bytes.
            If opcode(ArDataPCE(ROM_ADD), 2) = "0" Then
                ST3 = opcode(ArDataPCE(ROM_ADD), 1)
            ElseIf opcode(ArDataPCE(ROM_ADD), 2) = "1" Then
                ' Format "1": one byte follows the table's operand prefix, so an operand byte of
                ' 05 appends "05".
                ST3 = opcode(ArDataPCE(ROM_ADD), 1) & Hex(ArDataPCE(ROM_ADD + 1)).PadLeft(2, "0")
            ElseIf opcode(ArDataPCE(ROM_ADD), 2) = "2" Then
               ' Format "2": a 16-bit little-endian operand; the high byte at ROM_ADD+2 is printed
               ' first, so bytes 34 12 give "1234".
               ST3 = opcode(ArDataPCE(ROM_ADD), 1) & Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") & Hex(ArDataPCE(ROM_ADD + 1)).PadLeft(2, "0")

            ElseIf opcode(ArDataPCE(ROM_ADD), 2) = "3" Then
               
                ' Format "3": the byte at ROM_ADD+1 is a signed displacement, and the target is
                ' counted from the address just after the two-byte instruction.
                If ArDataPCE(ROM_ADD + 1) < 128 Then
                    ' Example: 開始アドレス 0100 with displacement 05 gives 0100 + 5 + 2 = 0107, printed
                    ' with four digits.
                    TMP = 開始アドレス + ArDataPCE(ROM_ADD + 1) + 2
                    ST3 = opcode(ArDataPCE(ROM_ADD), 1) & Hex(TMP).PadLeft(4, "0")
                Else
                    ' Subtracting 255 - d and then adding 1 equals adding d - 256 + 2.
                    ' Displacement FE with 開始アドレス 0100 gives 0100 - 1 + 1 = 0100, a branch to
                    ' itself.
                    TMP = 開始アドレス - (255 - ArDataPCE(ROM_ADD + 1)) + 1
                    ST3 = opcode(ArDataPCE(ROM_ADD), 1) & Hex(TMP).PadLeft(4, "0")
                End If
            ElseIf opcode(ArDataPCE(ROM_ADD), 2) = "4" Then
                ' Format "4": the address is written first as "($hhll", and the table's operand
                ' text follows it, so that column supplies the closing parenthesis and any second
                ' operand.
                ST3 = "($" & Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") & Hex(ArDataPCE(ROM_ADD + 1)).PadLeft(2, "0") & opcode(ArDataPCE(ROM_ADD), 1)

            ElseIf opcode(ArDataPCE(ROM_ADD), 2) = "5" Then
               ' Format "5" is the mirror of "4": the table text comes first, and the code appends
               ' the address and the ")".
               ST3 = opcode(ArDataPCE(ROM_ADD), 1) & Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") & Hex(ArDataPCE(ROM_ADD + 1)).PadLeft(2, "0") & ")"
            ElseIf opcode(ArDataPCE(ROM_ADD), 2) = "6" Then
                ' Formats "6" and "7" ignore the table's operand column and build a parenthesised
                ' immediate byte, with A on the written side.
                ST3 = "(#$" & Hex(ArDataPCE(ROM_ADD + 1)).PadLeft(2, "0") & "),A"
            ElseIf opcode(ArDataPCE(ROM_ADD), 2) = "7" Then
                ST3 = "A,(#$" & Hex(ArDataPCE(ROM_ADD + 1)).PadLeft(2, "0") & ")"
            End If

            ' ST4 is cleared before the annotation code is examined, so codes with no branch,
            ' including a blank one, leave no stale annotation.
            ST4 = ""
            ' The annotation column selects one of the SEGA_ helper routines; for these codes this
            ' method itself writes nothing further to ST4.
            If opcode(ArDataPCE(ROM_ADD), 4) = "1" Then
                SEGA_IN()
            ElseIf opcode(ArDataPCE(ROM_ADD), 4) = "2" Then
                SEGA_OUT()
            ElseIf opcode(ArDataPCE(ROM_ADD), 4) = "3" Then
                SEGA_BANK00()
            ElseIf opcode(ArDataPCE(ROM_ADD), 4) = "4" Then
                SEGA_BANK00_W()
            ElseIf opcode(ArDataPCE(ROM_ADD), 4) = "5" Then
                SEGA_BANK00_R()
            End If


        Else 'CBかEDかDDかFD
            ' CB prefix: the second byte selects the opcode_CB entry, and a decoded CB instruction
            ' always consumes two bytes.
            If &HCB = ArDataPCE(ROM_ADD) Then
                ' When the prefix is the last byte, ROM_ADD+1 must not be read, so this check
                ' comes before any lookup on the next byte.
                If ROM_ADD = END_ROM_ADD Then
                    'ROMが最後の場合
                    ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0")
                    次アドレス = 1
                    If ToolStripMenuItem_小文字.Checked = True Then
                        ST2 = "db"
                    Else
                        ST2 = "DB"
                    End If
                    ST3 = ""
                    ST4 = ""
                    Exit Sub

                ElseIf ROM_ADD + opcode_CB(ArDataPCE(ROM_ADD), 3) > END_ROM_ADD + 1 Then
                    'ROMが超えたらそこでＤＢ文としてだす
                    ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0")
                    次アドレス = 1
                    If ToolStripMenuItem_小文字.Checked = True Then
                        ST2 = "db"
                    Else
                        ST2 = "DB"
                    End If
                    ST3 = ""
                    ST4 = ""
                    Exit Sub
                ElseIf opcode_CB(ArDataPCE(ROM_ADD + 1), 0) = "" Then
                    ' A blank mnemonic for the second byte marks a combination the table does not
                    ' define; the prefix alone is emitted as DB, with 次アドレス 1.
                    ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0")
                    次アドレス = 1
                    If ToolStripMenuItem_小文字.Checked = True Then
                        ST2 = "db"
                    Else
                        ST2 = "DB"
                    End If
                    ST3 = ""
                    ST4 = ""
                    Exit Sub
                Else
                    ' Only the two bytes are shown here, matching 次アドレス 2.
                    ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0") & " " & Hex(ArDataPCE(ROM_ADD + 1)).PadLeft(2, "0")
                    次アドレス = 2
                End If

                If ToolStripMenuItem_小文字.Checked = True Then
                    ST2 = opcode_CB(ArDataPCE(ROM_ADD + 1), 0).ToLower
                Else
                    ST2 = opcode_CB(ArDataPCE(ROM_ADD + 1), 0)
                End If

                ' CB entries carry their complete operand text, so no format code is applied and
                ' ST4 stays empty.
                ST3 = opcode_CB(ArDataPCE(ROM_ADD + 1), 1)
                ST4 = ""

            ElseIf &HED = ArDataPCE(ROM_ADD) Then
                ' ED prefix: the opcode_ED length for the second byte is used both for the bounds
                ' test and for the raw-byte text, and only lengths 2 and 4 set ST1 and 次アドレス.
                If ROM_ADD = END_ROM_ADD Then
                    'ROMが最後の場合
                    ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0")
                    次アドレス = 1
                    If ToolStripMenuItem_小文字.Checked = True Then
                        ST2 = "db"
                    Else
                        ST2 = "DB"
                    End If
                    ST3 = ""
                    ST4 = ""
                    Exit Sub

                ElseIf ROM_ADD + opcode_ED(ArDataPCE(ROM_ADD + 1), 3) > END_ROM_ADD + 1 Then
                    'ROMが超えたらそこでＤＢ文としてだす
                    ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0")
                    次アドレス = 1
                    If ToolStripMenuItem_小文字.Checked = True Then
                        ST2 = "db"
                    Else
                        ST2 = "DB"
                    End If
                    ST3 = ""
                    ST4 = ""
                    Exit Sub
                ElseIf opcode_ED(ArDataPCE(ROM_ADD + 1), 0) = "" Then
                    ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0")
                    次アドレス = 1
                    If ToolStripMenuItem_小文字.Checked = True Then
                        ST2 = "db"
                    Else
                        ST2 = "DB"
                    End If
                    ST3 = ""
                    ST4 = ""
                    Exit Sub
                ElseIf opcode_ED(ArDataPCE(ROM_ADD + 1), 3) = "2" Then
                    ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0") & " " & Hex(ArDataPCE(ROM_ADD + 1)).PadLeft(2, "0")
                    次アドレス = 2
                ElseIf opcode_ED(ArDataPCE(ROM_ADD + 1), 3) = "4" Then
                    ' Four-byte ED forms carry a 16-bit address in the third and fourth bytes.
                    ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0") & " " & Hex(ArDataPCE(ROM_ADD + 1)).PadLeft(2, "0") & " " & Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") & " " & Hex(ArDataPCE(ROM_ADD + 3)).PadLeft(2, "0")
                    次アドレス = 4
                End If

                If ToolStripMenuItem_小文字.Checked = True Then
                    ST2 = opcode_ED(ArDataPCE(ROM_ADD + 1), 0).ToLower
                Else
                    ST2 = opcode_ED(ArDataPCE(ROM_ADD + 1), 0)
                End If

                ' ED1 and ED2 follow the unprefixed formats "4" and "5", but the prefix shifts the
                ' address by one byte: the low byte is at ROM_ADD+2 and the high byte at
                ' ROM_ADD+3.
                If opcode_ED(ArDataPCE(ROM_ADD + 1), 2) = "0" Then
                    ST3 = opcode_ED(ArDataPCE(ROM_ADD + 1), 1)
                ElseIf opcode_ED(ArDataPCE(ROM_ADD + 1), 2) = "ED1" Then
                    ST3 = "($" & Hex(ArDataPCE(ROM_ADD + 3)).PadLeft(2, "0") & Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") & opcode_ED(ArDataPCE(ROM_ADD + 1), 1)
                ElseIf opcode_ED(ArDataPCE(ROM_ADD + 1), 2) = "ED2" Then
                    ST3 = opcode_ED(ArDataPCE(ROM_ADD + 1), 1) & Hex(ArDataPCE(ROM_ADD + 3)).PadLeft(2, "0") & Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") & ")"
                End If

                ST4 = ""
                ' Codes 1 and 2 set a fixed port-direction annotation here, 4 and 5 defer to the
                ' write and read helpers shared with DD, and 3 leaves the annotation empty.
                If opcode_ED(ArDataPCE(ROM_ADD + 1), 4) = "1" Then
                    ST4 = "I/O PORT-R"
                ElseIf opcode_ED(ArDataPCE(ROM_ADD + 1), 4) = "2" Then
                    ST4 = "I/O PORT-W"
                ElseIf opcode_ED(ArDataPCE(ROM_ADD + 1), 4) = "3" Then
                    ST4 = ""
                ElseIf opcode_ED(ArDataPCE(ROM_ADD + 1), 4) = "4" Then
                    SEGA_BANKDDED_W()
                ElseIf opcode_ED(ArDataPCE(ROM_ADD + 1), 4) = "5" Then
                    SEGA_BANKDDED_R()
                End If


            ElseIf &HDD = ArDataPCE(ROM_ADD) Then 'DDCB命令がある
                ' DD prefix: this branch covers both the IX forms in opcode_DD and the DD CB bit
                ' forms in oc_DDCB.
                If ROM_ADD = END_ROM_ADD Then
                    'ROMが最後の場合
                    ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0")
                    次アドレス = 1
                    If ToolStripMenuItem_小文字.Checked = True Then
                        ST2 = "db"
                    Else
                        ST2 = "DB"
                    End If
                    ST3 = ""
                    ST4 = ""
                    Exit Sub

                ElseIf opcode_DD(ArDataPCE(ROM_ADD + 1), 0) = "" Then
                    ' Here the blank-entry test runs before the bounds test, unlike the CB and ED
                    ' branches, so a second byte with no entry is emitted as DB whatever length
                    ' remains.
                    ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0")
                    次アドレス = 1
                    If ToolStripMenuItem_小文字.Checked = True Then
                        ST2 = "db"
                    Else
                        ST2 = "DB"
                    End If
                    ST3 = ""
                    ST4 = ""
                    Exit Sub
                ElseIf ROM_ADD + opcode_DD(ArDataPCE(ROM_ADD + 1), 3) > END_ROM_ADD + 1 Then
                    'ROMが超えたらそこでＤＢ文としてだす
                    ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0")
                    次アドレス = 1
                    If ToolStripMenuItem_小文字.Checked = True Then
                        ST2 = "db"
                    Else
                        ST2 = "DB"
                    End If
                    ST3 = ""
                    ST4 = ""
                    Exit Sub

                ElseIf opcode_DD(ArDataPCE(ROM_ADD + 1), 3) = "2" Then
                    ' ST1 and 次アドレス are set from the opcode_DD length even for DD CB, so the
                    ' opcode_DD entry for CB decides how many bytes a DD CB instruction consumes.
                    ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0") & " " & Hex(ArDataPCE(ROM_ADD + 1)).PadLeft(2, "0")
                    次アドレス = 2
                ElseIf opcode_DD(ArDataPCE(ROM_ADD + 1), 3) = "3" Then
                    ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0") & " " & Hex(ArDataPCE(ROM_ADD + 1)).PadLeft(2, "0") & " " & Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0")
                    次アドレス = 3

                ElseIf opcode_DD(ArDataPCE(ROM_ADD + 1), 3) = "4" Then
                    ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0") & " " & Hex(ArDataPCE(ROM_ADD + 1)).PadLeft(2, "0") & " " & Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") & " " & Hex(ArDataPCE(ROM_ADD + 3)).PadLeft(2, "0")
                    次アドレス = 4

                End If
                ' In DD CB the displacement sits at ROM_ADD+2 and the operation byte at ROM_ADD+3,
                ' which is the oc_DDCB index.
                If &HCB = ArDataPCE(ROM_ADD + 1) Then
                    'DDCBだーー byte位置の違いあり
                    If oc_DDCB(ArDataPCE(ROM_ADD + 3), 0) = "" Then
                        ' An undefined DD CB operation replaces the byte text already built with
                        ' the prefix alone as DB.
                        ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0")
                        次アドレス = 1
                        If ToolStripMenuItem_小文字.Checked = True Then
                            ST2 = "db"
                        Else
                            ST2 = "DB"
                        End If
                        ST3 = ""
                        ST4 = ""
                        Exit Sub
                    End If

                    If ToolStripMenuItem_小文字.Checked = True Then
                        ST2 = oc_DDCB(ArDataPCE(ROM_ADD + 3), 0).ToLower
                    Else
                        ST2 = oc_DDCB(ArDataPCE(ROM_ADD + 3), 0)
                    End If

                    ' DDCB1 renders only the indexed operand. DDCB2 puts oc_DDCB's operand text in
                    ' front of it, and only ")" is appended, so that text carries the opening
                    ' parenthesis.
                    If oc_DDCB(ArDataPCE(ROM_ADD + 3), 2) = "DDCB1" Then

                        ' The displacement is a signed byte: below 128 it is printed as is after
                        ' "+", otherwise its magnitude 256 - d is printed after "-".
                        If ArDataPCE(ROM_ADD + 2) < 128 Then
                            '正の値の場合
                            ST3 = "(IX+" & Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") & ")"
                        Else
                            ' Example: displacement F0 gives 256 - 240 = 16, printed as "(IX-10)".
                            TMP = 256 - ArDataPCE(ROM_ADD + 2)
                            ST3 = "(IX" & "-" & Hex(TMP).PadLeft(2, "0") & ")"
                        End If

                    ElseIf oc_DDCB(ArDataPCE(ROM_ADD + 3), 2) = "DDCB2" Then

                        If ArDataPCE(ROM_ADD + 2) < 128 Then
                            '正の値の場合
                            ST3 = oc_DDCB(ArDataPCE(ROM_ADD + 3), 1) & "IX+" & Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") & ")"
                        Else
                            TMP = 256 - ArDataPCE(ROM_ADD + 2)
                            ST3 = oc_DDCB(ArDataPCE(ROM_ADD + 3), 1) & "IX" & "-" & Hex(TMP).PadLeft(2, "0") & ")"
                        End If

                    End If

                    ST4 = ""


                Else 'ＤＤものーー

                    ' The plain DD forms take their mnemonic and operand parts from opcode_DD,
                    ' indexed by the second byte.
                    If ToolStripMenuItem_小文字.Checked = True Then
                        ST2 = opcode_DD(ArDataPCE(ROM_ADD + 1), 0).ToLower
                    Else
                        ST2 = opcode_DD(ArDataPCE(ROM_ADD + 1), 0)
                    End If

                    ' DD1 and DD2 place the signed displacement at ROM_ADD+2 after or before the
                    ' table text. DD3 to DD5 read a little-endian word from ROM_ADD+2 and
                    ' ROM_ADD+3. DD6 combines a displacement with an immediate byte at ROM_ADD+3.
                    If opcode_DD(ArDataPCE(ROM_ADD + 1), 2) = "0" Then
                        ST3 = opcode_DD(ArDataPCE(ROM_ADD + 1), 1)

                    ElseIf opcode_DD(ArDataPCE(ROM_ADD + 1), 2) = "DD1" Then
                        If ArDataPCE(ROM_ADD + 2) < 128 Then
                            '正の値の場合
                            ST3 = opcode_DD(ArDataPCE(ROM_ADD + 1), 1) & "+" & Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") & ")"
                        Else
                            TMP = 256 - ArDataPCE(ROM_ADD + 2)
                            ST3 = opcode_DD(ArDataPCE(ROM_ADD + 1), 1) & "-" & Hex(TMP).PadLeft(2, "0") & ")"
                        End If

                    ElseIf opcode_DD(ArDataPCE(ROM_ADD + 1), 2) = "DD2" Then
                        If ArDataPCE(ROM_ADD + 2) < 128 Then
                            '正の値の場合
                            ST3 = "(IX+" & Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") & opcode_DD(ArDataPCE(ROM_ADD + 1), 1)
                        Else
                            TMP = 256 - ArDataPCE(ROM_ADD + 2)
                            ST3 = "(IX" & "-" & Hex(TMP).PadLeft(2, "0") & opcode_DD(ArDataPCE(ROM_ADD + 1), 1)
                        End If

                    ElseIf opcode_DD(ArDataPCE(ROM_ADD + 1), 2) = "DD3" Then
                        ' Example: bytes 34 and 12 at ROM_ADD+2 and ROM_ADD+3 give "IX,#$1234".
                        ST3 = "IX,#$" & Hex(ArDataPCE(ROM_ADD + 3)).PadLeft(2, "0") & Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0")

                    ElseIf opcode_DD(ArDataPCE(ROM_ADD + 1), 2) = "DD4" Then
                        ST3 = "($" & Hex(ArDataPCE(ROM_ADD + 3)).PadLeft(2, "0") & Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") & "),IX"
                    ElseIf opcode_DD(ArDataPCE(ROM_ADD + 1), 2) = "DD5" Then
                        ST3 = "IX,($" & Hex(ArDataPCE(ROM_ADD + 3)).PadLeft(2, "0") & Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") & ")"
                    ElseIf opcode_DD(ArDataPCE(ROM_ADD + 1), 2) = "DD6" Then
                        ' Example: displacement 05 and immediate 7F give "(IX+05),#$7F";
                        ' displacement FB gives "(IX-05),#$7F".
                        If ArDataPCE(ROM_ADD + 2) < 128 Then
                            '正の値の場合
                            ST3 = "(IX+" & Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") & "),#$" & Hex(ArDataPCE(ROM_ADD + 3)).PadLeft(2, "0")
                        Else
                            TMP = 256 - ArDataPCE(ROM_ADD + 2)
                            ST3 = "(IX" & "-" & Hex(TMP).PadLeft(2, "0") & "),#$" & Hex(ArDataPCE(ROM_ADD + 3)).PadLeft(2, "0")
                        End If

                    End If

                    ST4 = ""
                    ' In the DD branch, codes 1 and 2 produce no annotation, while 3 to 5 call
                    ' helpers; the write and read helpers are shared with ED.
                    If opcode_DD(ArDataPCE(ROM_ADD + 1), 4) = "1" Then
                        ST4 = ""
                    ElseIf opcode_DD(ArDataPCE(ROM_ADD + 1), 4) = "2" Then
                        ST4 = ""
                    ElseIf opcode_DD(ArDataPCE(ROM_ADD + 1), 4) = "3" Then
                        SEGA_BANKDD()
                    ElseIf opcode_DD(ArDataPCE(ROM_ADD + 1), 4) = "4" Then
                        SEGA_BANKDDED_W()
                    ElseIf opcode_DD(ArDataPCE(ROM_ADD + 1), 4) = "5" Then
                        SEGA_BANKDDED_R()
                    End If

                End If


            ElseIf &HFD = ArDataPCE(ROM_ADD) Then 'FDCB命令がある
                ' FD prefix: the same flow as DD with IY in place of IX, using opcode_FD, and
                ' oc_DDCB again for the FD CB forms.
                If ROM_ADD = END_ROM_ADD Then
                    'ROMが最後の場合
                    ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0")
                    次アドレス = 1
                    If ToolStripMenuItem_小文字.Checked = True Then
                        ST2 = "db"
                    Else
                        ST2 = "DB"
                    End If
                    ST3 = ""
                    ST4 = ""
                    Exit Sub

                ElseIf opcode_FD(ArDataPCE(ROM_ADD + 1), 0) = "" Then
                    ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0")
                    次アドレス = 1
                    If ToolStripMenuItem_小文字.Checked = True Then
                        ST2 = "db"
                    Else
                        ST2 = "DB"
                    End If
                    ST3 = ""
                    ST4 = ""
                    Exit Sub
                ElseIf ROM_ADD + opcode_FD(ArDataPCE(ROM_ADD + 1), 3) > END_ROM_ADD + 1 Then
                    'ROMが超えたらそこでＤＢ文としてだす
                    ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0")
                    次アドレス = 1
                    If ToolStripMenuItem_小文字.Checked = True Then
                        ST2 = "db"
                    Else
                        ST2 = "DB"
                    End If
                    ST3 = ""
                    ST4 = ""
                    Exit Sub

                ElseIf opcode_FD(ArDataPCE(ROM_ADD + 1), 3) = "2" Then
                    ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0") & " " & Hex(ArDataPCE(ROM_ADD + 1)).PadLeft(2, "0")
                    次アドレス = 2
                ElseIf opcode_FD(ArDataPCE(ROM_ADD + 1), 3) = "3" Then
                    ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0") & " " & Hex(ArDataPCE(ROM_ADD + 1)).PadLeft(2, "0") & " " & Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0")
                    次アドレス = 3

                ElseIf opcode_FD(ArDataPCE(ROM_ADD + 1), 3) = "4" Then
                    ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0") & " " & Hex(ArDataPCE(ROM_ADD + 1)).PadLeft(2, "0") & " " & Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") & " " & Hex(ArDataPCE(ROM_ADD + 3)).PadLeft(2, "0")
                    次アドレス = 4

                End If
                ' FD CB uses the same byte layout and the same oc_DDCB table as DD CB; only the
                ' register name written into ST3 differs.
                If &HCB = ArDataPCE(ROM_ADD + 1) Then
                    'FDCBだーー byte位置の違いあり
                    If oc_DDCB(ArDataPCE(ROM_ADD + 3), 0) = "" Then
                        ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0")
                        次アドレス = 1
                        If ToolStripMenuItem_小文字.Checked = True Then
                            ST2 = "db"
                        Else
                            ST2 = "DB"
                        End If
                        ST3 = ""
                        ST4 = ""
                        Exit Sub
                    End If

                    If ToolStripMenuItem_小文字.Checked = True Then
                        ST2 = oc_DDCB(ArDataPCE(ROM_ADD + 3), 0).ToLower
                    Else
                        ST2 = oc_DDCB(ArDataPCE(ROM_ADD + 3), 0)
                    End If

                    If oc_DDCB(ArDataPCE(ROM_ADD + 3), 2) = "DDCB1" Then

                        If ArDataPCE(ROM_ADD + 2) < 128 Then
                            '正の値の場合
                            ST3 = "(IY+" & Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") & ")"
                        Else
                            ' Same signed handling as for IX: displacement 80 gives 256 - 128 =
                            ' 128, printed as "(IY-80)".
                            TMP = 256 - ArDataPCE(ROM_ADD + 2)
                            ST3 = "(IY" & "-" & Hex(TMP).PadLeft(2, "0") & ")"
                        End If

                    ElseIf oc_DDCB(ArDataPCE(ROM_ADD + 3), 2) = "DDCB2" Then

                        If ArDataPCE(ROM_ADD + 2) < 128 Then
                            '正の値の場合
                            ST3 = oc_DDCB(ArDataPCE(ROM_ADD + 3), 1) & "IY+" & Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") & ")"
                        Else
                            TMP = 256 - ArDataPCE(ROM_ADD + 2)
                            ST3 = oc_DDCB(ArDataPCE(ROM_ADD + 3), 1) & "IY" & "-" & Hex(TMP).PadLeft(2, "0") & ")"
                        End If

                    End If 'FD

                    ST4 = ""


                Else 'ＤＤものーー

                    If ToolStripMenuItem_小文字.Checked = True Then
                        ST2 = opcode_FD(ArDataPCE(ROM_ADD + 1), 0).ToLower
                    Else
                        ST2 = opcode_FD(ArDataPCE(ROM_ADD + 1), 0)
                    End If

                    ' FD1 to FD6 mirror DD1 to DD6, with IY written in place of IX.
                    If opcode_FD(ArDataPCE(ROM_ADD + 1), 2) = "0" Then
                        ST3 = opcode_FD(ArDataPCE(ROM_ADD + 1), 1)

                    ElseIf opcode_FD(ArDataPCE(ROM_ADD + 1), 2) = "FD1" Then
                        If ArDataPCE(ROM_ADD + 2) < 128 Then
                            '正の値の場合
                            ST3 = opcode_FD(ArDataPCE(ROM_ADD + 1), 1) & "+" & Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") & ")"
                        Else
                            TMP = 256 - ArDataPCE(ROM_ADD + 2)
                            ST3 = opcode_FD(ArDataPCE(ROM_ADD + 1), 1) & "-" & Hex(TMP).PadLeft(2, "0") & ")"
                        End If

                    ElseIf opcode_FD(ArDataPCE(ROM_ADD + 1), 2) = "FD2" Then
                        If ArDataPCE(ROM_ADD + 2) < 128 Then
                            '正の値の場合
                            ST3 = "(IY+" & Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") & opcode_FD(ArDataPCE(ROM_ADD + 1), 1)
                        Else
                            TMP = 256 - ArDataPCE(ROM_ADD + 2)
                            ST3 = "(IY" & "-" & Hex(TMP).PadLeft(2, "0") & opcode_FD(ArDataPCE(ROM_ADD + 1), 1)
                        End If

                    ElseIf opcode_FD(ArDataPCE(ROM_ADD + 1), 2) = "FD3" Then
                        ' Same little-endian order as DD3: the high byte from ROM_ADD+3 is printed
                        ' first.
                        ST3 = "IY,#$" & Hex(ArDataPCE(ROM_ADD + 3)).PadLeft(2, "0") & Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0")

                    ElseIf opcode_FD(ArDataPCE(ROM_ADD + 1), 2) = "FD4" Then
                        ST3 = "($" & Hex(ArDataPCE(ROM_ADD + 3)).PadLeft(2, "0") & Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") & "),IY"
                    ElseIf opcode_FD(ArDataPCE(ROM_ADD + 1), 2) = "FD5" Then
                        ST3 = "IY,($" & Hex(ArDataPCE(ROM_ADD + 3)).PadLeft(2, "0") & Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") & ")"
                    ElseIf opcode_FD(ArDataPCE(ROM_ADD + 1), 2) = "FD6" Then
                        If ArDataPCE(ROM_ADD + 2) < 128 Then
                            '正の値の場合
                            ST3 = "(IY+" & Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") & "),#$" & Hex(ArDataPCE(ROM_ADD + 3)).PadLeft(2, "0")
                        Else
                            TMP = 256 - ArDataPCE(ROM_ADD + 2)
                            ST3 = "(IY" & "-" & Hex(TMP).PadLeft(2, "0") & "),#$" & Hex(ArDataPCE(ROM_ADD + 3)).PadLeft(2, "0")
                        End If

                    End If

                    ST4 = ""
                    ' The annotation codes map to the same helpers as in the DD branch, including
                    ' SEGA_BANKDD for code 3.
                    If opcode_FD(ArDataPCE(ROM_ADD + 1), 4) = "1" Then
                        ST4 = ""
                    ElseIf opcode_FD(ArDataPCE(ROM_ADD + 1), 4) = "2" Then
                        ST4 = ""
                    ElseIf opcode_FD(ArDataPCE(ROM_ADD + 1), 4) = "3" Then
                        SEGA_BANKDD()
                    ElseIf opcode_FD(ArDataPCE(ROM_ADD + 1), 4) = "4" Then
                        SEGA_BANKDDED_W()
                    ElseIf opcode_FD(ArDataPCE(ROM_ADD + 1), 4) = "5" Then
                        SEGA_BANKDDED_R()
                    End If

                End If

            End If

        End If
    End Sub

End Class
