Partial Module Module1

    'オペコード詳細()
    Sub オペコード詳細()

        ' CHECK_LV1 and CHECK_LV2 are scratch strings that belong to one call. Only a few cases
        ' fill them. The register-to-register and (HL) loads cut register letters out of NEM2 into
        ' them, and the Z80 absolute load/store case builds a register name and a bracketed
        ' address in them. Every other case leaves them empty and never reads them.
        Dim CHECK_LV1 As String = ""
        ' Wherever CHECK_LV2 is used it holds the second piece of the instruction. In the 40–7F
        ' register loads that is the source register letter. In the Z80 22/2A/32/3A case it is the
        ' "($nnnn)" address text.
        Dim CHECK_LV2 As String = ""

        'ポインタ
        Dim CheckItem As ListViewItem = New ListViewItem


        'ヘッダが一件も無い時は処理を中止
        If Form1.リスト(Form1.TabControl1.SelectedIndex).Items.Count = 0 Then Exit Sub


        'ポインタ設定
        CheckItem = Form1.リスト(Form1.TabControl1.SelectedIndex).SelectedItems.Item(0)
        ' CODE comes from sub-item 1 of the selected row, as hex byte pairs with one separator
        ' between them, e.g. "01 00 10". It needs at least two characters, or the Substring(0, 2)
        ' that cuts out the opcode throws ArgumentOutOfRangeException. NEM2 comes from sub-item 3.
        ' The cases below print it as operand text and cut fixed positions out of it, so its
        ' layout has to stay as the listing writes it.
        CODE = CheckItem.SubItems.Item(1).Text
        ' NEM1 is sub-item 2 of the selected row. In this routine only the Z80 case for the
        ' conditional RET, JP and CALL opcodes reads it. That case upper-cases it to choose the
        ' heading and to decide whether the sentence ends with a return, a jump or a call. Every
        ' other case builds its heading from fixed text and NEM2.
        NEM1 = CheckItem.SubItems.Item(2).Text
        ' NEM2 is used in three ways. It appears whole in headings and sentences. It is sliced by
        ' position in the JR, LDH and immediate-operand cases. It also stands alone as a register
        ' name in the 80–BD arithmetic lists. A change to how the listing writes operands
        ' therefore has to be checked against every Substring call on NEM2 below, not only against
        ' the headings.
        NEM2 = CheckItem.SubItems.Item(3).Text


        'CODE 先頭2文字
        CODE02_ST = CODE.Substring(0, 2)

        'CODE 先頭4～5文字
        If CODE.Length >= 5 Then
            ' Index 2 is the separator after the opcode, so characters 3–4 are the second byte.
            ' For "01 00 10" CODE32_ST is "00". When CODE is shorter, CODE32_ST, CODE62_ST and
            ' CODE92_ST are not assigned here and keep what an earlier call left in them. Only
            ' cases for instructions that carry that many bytes should read them.
            CODE32_ST = CODE.Substring(3, 2)

            'CODE 先頭7～8文字
            If CODE.Length >= 8 Then
                ' Third byte, characters 6–7 after the separator at index 5; for "01 00 10" this
                ' is "10". Operands are stored low byte first. That is why every case that prints
                ' a 16-bit value writes CODE62_ST before CODE32_ST: "01 00 10" is shown as 1000.
                CODE62_ST = CODE.Substring(6, 2)

                'CODE 先頭10～11文字
                If CODE.Length >= 11 Then
                    ' Fourth byte, characters 9–10, set only when CODE has at least 11 characters.
                    CODE92_ST = CODE.Substring(9, 2)
                End If
            End If
        End If


        '------------------------------------------------------------------------------
#If Z80 Then
        ' 変化なし is declared only when Z80 is defined, so only the cases inside the same #If block
        ' can name it. The GB cases below write the same block out line by line instead. It holds
        ' the header row, an all "-" row and the closing 変化なし line. It has vbCrLf before and
        ' after, so it can be appended straight after a formula line.
        Dim 変化なし As String = vbCrLf & "■フラグレジスタ" & vbCrLf & "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf & "-：-：-：-：-： - ：-： -：" & vbCrLf & "変化なし" & vbCrLf
#End If
        ' The selector is the opcode byte alone, so the operand bytes of longer instructions never
        ' take part in the match. The Z80 cases come first, so defining Z80 makes the GB cases for
        ' 08, 10, 22, 2A, 32, 3A, D3, D9, DB, DD, E0, E2, E3, E4, E8, EA, EB, EC, F0, F2, F4, F8,
        ' FA, FC and FD unreachable. That includes all ten GB cases that print the 未定義 note.
        Select Case CODE02_ST
#If Z80 Then
            ' The Z80 parts (011, 008) define Z80. These cases give the Z80 meaning where it
            ' differs from the GB text below; Select Case runs the first case that matches.
            Case "08"
                ' Under Z80, opcode 08 is a one-byte register swap. Its text needs no operand
                ' bytes and reads no CODE field, and NEM2 supplies the operand text shown in the
                ' heading.
                MSG = "■EX " & NEM2 & vbCrLf
                MSG &= "「AFレジスタ」と「裏レジスタAF'」を交換します。" & vbCrLf & vbCrLf
                MSG &= "AF ⇔ AF'" & vbCrLf & vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                ' The flag row is all "*" because the swap brings in a whole new F. Every flag
                ' takes the value F' held, as the closing line says, rather than being computed
                ' from a result.
                MSG &= "*：*：-：*：-： * ：*： *：" & vbCrLf
                MSG &= "F'の値になります" & vbCrLf
            Case "10"
                ' DJNZ uses B as a loop counter: it lowers B by one and branches while B has not
                ' reached zero. Worked: with B=03 the branch is taken twice (B=02, then B=01), and
                ' execution falls through on the third pass when B becomes 00.
                MSG = "■DJNZ " & NEM2 & vbCrLf
                MSG &= "「Bレジスタ」を1つ減算し、0以外なら「" & NEM2 & "」にジャンプします。" & vbCrLf & vbCrLf
                ' The decrement inside DJNZ does not touch F. That is why this case appends 変化なし
                ' instead of the flag rows that the GB case for opcode 05 prints for DEC B.
                MSG &= "B ← B - 1" & vbCrLf & 変化なし
            Case "22", "2A", "32", "3A"
                ' 22 and 2A move HL (L at the address, H at the address + 1), 32 and 3A move A.
                CHECK_LV1 = If(CODE02_ST(0) = "2"c, "HL", "A")
                ' The address is rebuilt high byte first from the little-endian operand bytes and
                ' wrapped in brackets. CODE "32 00 C0" gives CHECK_LV2 = "($C000)". Both sentence
                ' variants below use it as the memory side of the transfer, so one string serves
                ' loads and stores alike.
                CHECK_LV2 = "($" & CODE62_ST & CODE32_ST & ")"
                MSG = "■LD " & NEM2 & vbCrLf
                ' The second hex digit gives the direction. 22 and 32 end in "2" and are stores to
                ' memory; 2A and 3A end in "A" and are loads from memory. For 3A with CODE "3A 00
                ' C0", the Else branch runs and prints "A ← ($C000)".
                If CODE02_ST(1) = "2"c Then
                    ' In the store form the memory operand is the destination, so CHECK_LV2 stands
                    ' left of the arrow. For 22 with CODE "22 00 C0" the formula reads "($C000) ←
                    ' HL".
                    MSG &= "「" & CHECK_LV2 & "のメモリ」に「" & CHECK_LV1 & "レジスタ」を転送します。" & vbCrLf & vbCrLf & CHECK_LV2 & " ← " & CHECK_LV1 & vbCrLf & 変化なし
                Else
                    MSG &= "「" & CHECK_LV1 & "レジスタ」に「" & CHECK_LV2 & "のメモリ」を転送します。" & vbCrLf & vbCrLf & CHECK_LV1 & " ← " & CHECK_LV2 & vbCrLf & 変化なし
                End If
            Case "D3"
                ' The port number of OUT is the single operand byte. CODE "D3 10" gives CODE32_ST
                ' "10", and the text names port $10. The instruction is two bytes long, so
                ' CODE62_ST is not read and may still hold a value from an earlier selection
                ' without affecting this text.
                MSG = "■OUT " & NEM2 & vbCrLf
                MSG &= "「ポート$" & CODE32_ST & "」に「Aレジスタ」を出力します。" & vbCrLf & 変化なし
            Case "DB"
                ' IN mirrors OUT with the direction reversed: the same second byte is the port
                ' number, and A is the destination instead of the source.
                MSG = "■IN " & NEM2 & vbCrLf
                MSG &= "「Aレジスタ」に「ポート$" & CODE32_ST & "」から入力します。" & vbCrLf & 変化なし
            Case "D9"
                ' EXX swaps three register pairs at once and takes no operand, so the heading is
                ' fixed text and does not include NEM2.
                MSG = "■EXX" & vbCrLf
                MSG &= "「BC・DE・HLレジスタ」と「裏レジスタBC'・DE'・HL'」を交換します。" & vbCrLf & 変化なし
            Case "E3", "EB"
                ' E3 and EB share this branch, so the register names cannot be fixed text. Both
                ' operands come from NEM2, which the Replace below splits into two bracketed
                ' names.
                MSG = "■EX " & NEM2 & vbCrLf
                MSG &= "「" & NEM2.Replace(",", "」と「") & "」を交換します。" & vbCrLf & 変化なし
            Case "DD", "FD"
                ' IXIY is written before the call, so the index register name is in place when
                ' DD_FD runs: DD selects "IX" and FD selects "IY". The two prefixes share one
                ' handler and differ only in this string.
                IXIY = If(CODE02_ST = "DD", "IX", "IY")
                ' Like the CB and ED branches further down, this branch does not assign MSG
                ' itself. The text displayed afterwards is what MSG holds once DD_FD returns.
                DD_FD()
            Case "E0", "E2", "E4", "E8", "EA", "EC", "F0", "F2", "F4", "F8", "FA", "FC"
                ' E0-EC test P/V (PO, PE), F0-FC test S (P, M); the low digit 0/8 is RET, 2/A JP, 4/C CALL.
                MSG = "■" & NEM1.ToUpper & " " & NEM2 & vbCrLf
                ' Two character tests pick the condition. A first digit E means P/V and F means S.
                ' The second digit sets the expected flag value by character comparison: "0", "2"
                ' and "4" sort below "8" and give 0, while "8", "A" and "C" do not and give 1.
                ' Worked: EA gives P/V=1, and F2 gives S=0.
                MSG &= If(CODE02_ST(0) = "E"c, "パリティ/オーバーフローフラグ(P/V=", "サインフラグ(S=") & If(CODE02_ST(1) < "8"c, "0", "1") & ")なら、"
                ' For RET the sentence ends with a plain return. For JP and CALL it names a target
                ' built from the third and second bytes, so CODE "FA 00 10" prints $1000 followed
                ' by the jump wording. The RET opcodes here (E0, E8, F0, F8) are one byte long,
                ' and only the JP and CALL paths read CODE62_ST and CODE32_ST.
                MSG &= If(NEM1.ToUpper = "RET", "戻ります。", "「$" & CODE62_ST & CODE32_ST & If(NEM1.ToUpper = "JP", "」にジャンプします。", "」を呼び出します。")) & vbCrLf & 変化なし
#End If
            ' Opcodes are matched as two upper-case hex digits. Every case starts with MSG =
            ' rather than &=, which discards the text from the previous selection. An opcode with
            ' no case leaves MSG untouched, so the earlier description is shown again.
            Case "00"

                ' Each line ends in vbCrLf because a multi-line WinForms TextBox starts a new line
                ' only on CR LF. A bare LF would not break the line.
                MSG = "■NOP" & vbCrLf
                ' NOP changes no register and no flag. That is why its text has no formula line
                ' and no example, only the sentence and the unchanged flag block.
                MSG &= "何もしません。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                ' The flag block is two rows that line up column for column under S, Z, -, H, -,
                ' P/V, N, Cy, separated by full-width colons. "-" means the flag is unchanged, "*"
                ' means it follows the result, and "0" or "1" means it is forced. Keep both rows
                ' the same width when editing.
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                ' This closing line is used by instructions that change no flag.
                MSG &= "変化なし" & vbCrLf

            Case "01"

                MSG = "■LD " & NEM2 & vbCrLf
                ' The 16-bit immediate is the third byte (high) followed by the second byte (low).
                ' CODE "01 00 10" prints 1000, with B ← 10 and C ← 00.
                MSG &= "「BCレジスタ」に「即値" & CODE62_ST & CODE32_ST & "」を転送します。" & vbCrLf
                MSG &= vbCrLf
                ' The pair line and the two half lines print the same two bytes. BC shows them
                ' joined high first, then B gets the left pair and C the right pair. A byte-order
                ' slip in one line would show up as a mismatch with the other two.
                MSG &= "BC ← " & CODE62_ST & CODE32_ST & vbCrLf
                MSG &= "B ← " & CODE62_ST & vbCrLf
                MSG &= "C ← " & CODE32_ST & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                ' 1000 splits into B=10 (high) and C=00 (low), matching the two lines above.
                MSG &= "LD  BC,#$1000 ; BC=1000 B=10 C=00" & vbCrLf
                ' RET closes the example routine and plays no part in the worked values. It
                ' follows most examples so that each one reads as a complete routine.
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "02"

                MSG = "■LD " & NEM2 & vbCrLf
                MSG &= "「BCレジスタのメモリ」に「Aレジスタ」を転送します。" & vbCrLf
                MSG &= vbCrLf
                ' (BC) in the formula means the byte at the address BC holds, not BC itself. In
                ' the example below BC=C000, so the 25 from A lands at $C000 and BC keeps the
                ' value C000.
                MSG &= "(BC) ← A" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  A,#$25    ; A=25" & vbCrLf
                MSG &= "LD  BC,#$C000 ; BC=C000" & vbCrLf
                ' The example order matters. A and BC both have to be loaded before this store
                ' reads them, so a reordered example would store a different byte or write to a
                ' different address.
                MSG &= "LD  (BC),A    ; $C000=25" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "03"

                MSG = "■INC " & NEM2 & vbCrLf
                ' The 16-bit increment wraps without reporting it. FFFF+1 gives 0000, and Z keeps
                ' whatever value it had, unlike the 8-bit INC cases where a wrap to 00 sets Z.
                MSG &= "「BCレジスタ」を1つ加算します。" & vbCrLf
                MSG &= "結果を「BCレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "BC ← BC + 1" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  BC,#$C000 ; BC=C000" & vbCrLf
                ' 16-bit INC and DEC leave every flag unchanged, which is why this case ends with
                ' "変化なし". C000+1 gives C001.
                MSG &= "INC BC        ; BC=C000+1=C001" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "04"

                MSG = "■INC " & NEM2 & vbCrLf
                MSG &= "「Bレジスタ」を1つ加算します。" & vbCrLf
                MSG &= "結果を「Bレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                ' The result goes back into B itself. Worked: B=0F becomes 10, and B=FF wraps to
                ' 00, which sets Z=1 while Cy keeps its value because 8-bit INC does not touch the
                ' carry.
                MSG &= "B ← B + 1" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  B,#$7F ; B=7F" & vbCrLf
                ' 7F+1=80. The low nibble F+1 carries into bit 4 (H=1), the result has bit 7 set
                ' (S=1), and the value crosses from 7F to 80 (V=1).
                MSG &= "INC B      ; B=80 (S=1 Z=0 H=1 V=1 N=0)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                ' This header labels the parity/overflow column "V" rather than "P/V" because INC
                ' uses it as the signed overflow flag, which the V legend explains. Each case
                ' labels that column with the meaning that applies to it.
                MSG &= "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                ' The N column is forced to 0 for 8-bit INC. The DEC cases force it to 1.
                MSG &= "*：*：-：*：-：*：0： -：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                ' Z follows the eight-bit result, so a wrap counts as zero. INC from FF gives 00
                ' and Z=1, even though the true sum is 100.
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                ' H is set only when the low nibble was F before the increment. 0F+1 and 7F+1
                ' carry into bit 4; 25+1 does not.
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                ' For INC the only crossing of the signed boundary is 7F to 80, and for DEC only
                ' 80 to 7F. So V=1 happens for exactly one starting value in each instruction.
                MSG &= "V [結果が$7F-80をまたがない：V=0、結果が$7F-80をまたぐ：V=1]" & vbCrLf
                ' N records whether the last operation was a subtraction, so that a later decimal
                ' adjust (DAA, opcode 27) knows which correction to apply.
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            Case "05"

                MSG = "■DEC " & NEM2 & vbCrLf
                MSG &= "「Bレジスタ」を1つ減算します。" & vbCrLf
                MSG &= "結果を「Bレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                ' The decrement wraps as well. B=00 gives FF, which sets S=1 and needs a borrow
                ' into the low nibble (H=1), while Z=0.
                MSG &= "B ← B - 1" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  B,#$80 ; B=80" & vbCrLf
                ' 80-1=7F. The low nibble 0 must borrow from bit 4 (H=1), the value crosses from
                ' 80 to 7F (V=1), and bit 7 is now clear (S=0).
                MSG &= "DEC B      ; B=7F (S=0 Z=0 H=1 V=1 N=1)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                ' N is forced to 1 here because DEC is a subtraction.
                MSG &= "*：*：-：*：-：*：1： -：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                ' This legend is shared word for word with the INC cases. For a decrement the
                ' carry it names is read as a borrow into bit 3 from bit 4.
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "V [結果が$7F-80をまたがない：V=0、結果が$7F-80をまたぐ：V=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            Case "06"

                MSG = "■LD " & NEM2 & vbCrLf
                ' A two-byte instruction: the 8-bit immediate is the second byte alone, so only
                ' CODE32_ST is read.
                MSG &= "「Bレジスタ」に「即値" & CODE32_ST & "」を転送します。" & vbCrLf
                MSG &= vbCrLf
                ' The formula line keeps the generic word 即値, while the sentence above shows the
                ' actual byte. For CODE "06 3C" the sentence names 即値3C and this line stays
                ' generic.
                MSG &= "B ← 即値" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                ' The example value is fixed text and does not come from CODE. It stays 0F
                ' whichever row is selected.
                MSG &= "LD  B,#$0F ; B=0F" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "07"

                MSG = "■RLCA" & vbCrLf
                MSG &= "「Aレジスタ」を左ローテートします。" & vbCrLf
                ' Bit 7 is copied to bit 0 as well as to Cy, so RLCA never loses a bit. Eight
                ' RLCAs in a row bring A back to its starting value.
                MSG &= "bit0は実行前のbit7が入ります。" & vbCrLf
                MSG &= "キャリーフラグ(Cy)は実行前のbit7が入ります。" & vbCrLf
                MSG &= vbCrLf
                ' The diagram reads right to left. The old bit 7 leaves the top of A and feeds
                ' both Cy, shown on the left, and bit 0.
                MSG &= "Cy << A << bit7" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  A,#$F0 ; A=(11110000) F0" & vbCrLf
                ' F0 = 11110000. Bit 7 (1) is copied into both bit 0 and Cy, giving 11100001 = E1
                ' with Cy=1.
                MSG &= "RLCA       ; A=(11100001) E1 (H=0 N=0 Cy=1)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                ' RLCA forces H and N to 0 and loads Cy from bit 7; S, Z and P/V stay unchanged.
                MSG &= "-：-：-：0：-： - ：0： *：" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                ' Cy takes a copy of bit 7, not an arithmetic carry. Worked: A=7F (bit 7 clear)
                ' gives A=FE and Cy=0.
                MSG &= "Cy[実行前のbit7が入ります]" & vbCrLf

            Case "08"

                MSG = "■LD " & NEM2 & vbCrLf
                MSG &= "「(※)メモリ」に「SPレジスタ」を代入します。" & vbCrLf
                MSG &= vbCrLf
                ' (※) points back to the marker in the sentence above. The two lines below expand
                ' it into the two bytes that are written, one address apart.
                MSG &= "(※)メモリ" & vbCrLf
                ' LD (nn),SP writes the low byte of SP at nn and the high byte at nn+1. The
                ' address is printed from the third and second bytes.
                MSG &= "  ($ " & CODE62_ST & CODE32_ST & " + 1 ) ← SPH" & vbCrLf
                ' "+ 0" is the lower address, which receives SP's low byte. Worked: CODE "08 00
                ' C0" prints "($ C000 + 1 )" for SPH and "($ C000 + 0 )" for SPL.
                MSG &= "  ($ " & CODE62_ST & CODE32_ST & " + 0 ) ← SPL" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  SP,#$8010  ; SPH=80 SPL=10" & vbCrLf
                ' SP=8010 splits into SPL=10, written at $C000, and SPH=80, written at $C001.
                MSG &= "LD  ($C000),SP ; $C001=80 $C000=10" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "09"

                MSG = "■ADD " & NEM2 & vbCrLf
                MSG &= "「HLレジスタ」に「BCレジスタ」を加算します。" & vbCrLf
                MSG &= "結果を「HLレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                ' HL acts as the accumulator for 16-bit adds. The source pair keeps its value and
                ' only HL receives the sum.
                MSG &= "HL ← HL + BC" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  HL,#$C000 ; HL=C000" & vbCrLf
                MSG &= "LD  BC,#$1000 ; BC=1000" & vbCrLf
                ' C000+1000=D000. There is no carry at either position the legend below names, so
                ' H=0 and Cy=0.
                MSG &= "ADD HL,BC     ; HL=D000 (H=0 N=0 Cy=0)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                ' Only H, N and Cy move in these 16-bit adds; S, Z and P/V show "-". So an HL
                ' result of 0000 does not set Z. All four HL adds (09, 19, 29, 39) carry this same
                ' row.
                MSG &= "-：-：-：*：-： - ：0： *：" & vbCrLf
                MSG &= "H [bit7からbit8へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                ' For 16-bit adds, Cy is the carry out of the 16-bit result.
                MSG &= "Cy[bit16繰上がりなし：C=0、bit16繰上がりあり：C=1]" & vbCrLf

            Case "0A"

                MSG = "■LD " & NEM2 & vbCrLf
                MSG &= "「Aレジスタ」に「BCレジスタのメモリ」を転送します。" & vbCrLf
                MSG &= vbCrLf
                ' The load reads through BC without changing it. BC still holds the address
                ' afterwards, so a following load through BC reads the same byte again.
                MSG &= "A ← (BC)" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  BC,#$C000 ; BC=C000" & vbCrLf
                MSG &= "LD  (BC),#$25 ; $C000=25" & vbCrLf
                ' The example stores 25 through BC first, so the final load has a known byte to
                ' read back and the result A=25 can be checked.
                MSG &= "LD  A,(BC)    ; A=25" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "0B"

                MSG = "■DEC " & NEM2 & vbCrLf
                MSG &= "「BCレジスタ」を1つ減算します。" & vbCrLf
                MSG &= "結果を「BCレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "BC ← BC - 1" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  BC,#$C000 ; BC=C000" & vbCrLf
                ' C000-1 borrows through every lower digit, giving BFFF, and leaves the flags
                ' untouched.
                MSG &= "DEC BC        ; BC=BFFF" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "0C"

                MSG = "■INC " & NEM2 & vbCrLf
                MSG &= "「Cレジスタ」を1つ加算します。" & vbCrLf
                MSG &= "結果を「Cレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "C ← C + 1" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  C,#$0F ; C=0F" & vbCrLf
                ' 0F+1=10. The carry from bit 3 into bit 4 sets H=1. The value stays within 00–7F,
                ' so V=0.
                MSG &= "INC C      ; C=10 (S=0 Z=0 H=1 V=0 N=0)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                MSG &= "*：*：-：*：-：*：0： -：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "V [結果が$7F-80をまたがない：V=0、結果が$7F-80をまたぐ：V=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            Case "0D"

                MSG = "■DEC " & NEM2 & vbCrLf
                MSG &= "「Cレジスタ」を1つ減算します。" & vbCrLf
                MSG &= "結果を「Cレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "C ← C - 1" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  C,#$0F ; C=0F" & vbCrLf
                ' 0F-1=0E. The low nibble F needs no borrow from bit 4, so H=0.
                MSG &= "DEC C      ; C=0E (S=0 Z=0 H=0 V=0 N=1)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                MSG &= "*：*：-：*：-：*：1： -：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "V [結果が$7F-80をまたがない：V=0、結果が$7F-80をまたぐ：V=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            Case "0E"

                MSG = "■LD " & NEM2 & vbCrLf
                ' Same second-byte cut as opcode 06; only the register name differs. For CODE "0E
                ' 44" the sentence names 即値44.
                MSG &= "「Cレジスタ」に「即値" & CODE32_ST & "」を転送します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "C ← 即値" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  C,#$0F ; C=0F" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "0F"

                MSG = "■RRCA" & vbCrLf
                MSG &= "「Aレジスタ」を右ローテートします。" & vbCrLf
                MSG &= "bit7は実行前のbit0が入ります。" & vbCrLf
                MSG &= "キャリーフラグ(Cy)は実行前のbit0が入ります。" & vbCrLf
                MSG &= vbCrLf
                ' The diagram mirrors the one for RLCA. The old bit 0 leaves the bottom of A and
                ' goes both into bit 7 and into Cy.
                MSG &= "bit0 >> A >> Cy " & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  A,#$0F ; A=(00001111) 0F" & vbCrLf
                ' 0F = 00001111. Bit 0 (1) goes into both bit 7 and Cy, giving 10000111 = 87 with
                ' Cy=1.
                MSG &= "RRCA       ; A=(10000111) 87 (H=0 N=0 Cy=1)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：0：-： - ：0： *：" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                ' Worked: the example's 0F has bit 0 set, so Cy=1. An even value such as F0 would
                ' give A=78 with Cy=0.
                MSG &= "Cy[実行前のbit0が入ります]" & vbCrLf

            Case "10"

                MSG = "■STOP" & vbCrLf
                MSG &= "(未編集)"

            Case "11"

                MSG = "■LD " & NEM2 & vbCrLf
                MSG &= "「DEレジスタ」に「即値" & CODE62_ST & CODE32_ST & "」を転送します。" & vbCrLf
                MSG &= vbCrLf
                ' Worked: CODE "11 34 12" prints DE ← 1234 here, then D ← 12 and E ← 34 on the
                ' next two lines.
                MSG &= "DE ← " & CODE62_ST & CODE32_ST & vbCrLf
                ' As with BC, D takes the third byte (high) and E takes the second (low).
                MSG &= "D ← " & CODE62_ST & vbCrLf
                MSG &= "E ← " & CODE32_ST & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  DE,#$1000 ; DE=1000 D=10 E=00" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "12"

                MSG = "■LD " & NEM2 & vbCrLf
                ' Same pattern as opcode 02 with DE as the pointer. The byte goes to the address
                ' DE holds, and DE itself keeps its value.
                MSG &= "「DEレジスタのメモリ」に「Aレジスタ」を転送します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "(DE) ← A" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  A,#$25    ; A=25" & vbCrLf
                MSG &= "LD  DE,#$C000 ; DE=C000" & vbCrLf
                MSG &= "LD  (DE),A    ; $C000=25" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "13"

                MSG = "■INC " & NEM2 & vbCrLf
                MSG &= "「DEレジスタ」を1つ加算します。" & vbCrLf
                MSG &= "結果を「DEレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "DE ← DE + 1" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  DE,#$C000 ; DE=C000" & vbCrLf
                ' C000+1 gives C001. As with INC BC, this 16-bit increment leaves every flag as it
                ' was.
                MSG &= "INC DE        ; DE=C001" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "14"

                MSG = "■INC " & NEM2 & vbCrLf
                MSG &= "「Dレジスタ」を1つ加算します。" & vbCrLf
                MSG &= "結果を「Dレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "D ← D + 1" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  D,#$7F ; D=7F" & vbCrLf
                ' 7F+1=80 is the same edge as in INC B, so H, S and V all come out 1 while Z stays
                ' 0.
                MSG &= "INC D      ; D=80 (S=1 Z=0 H=1 V=1 N=0)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                MSG &= "*：*：-：*：-：*：0： -：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "V [結果が$7F-80をまたがない：V=0、結果が$7F-80をまたぐ：V=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            Case "15"

                MSG = "■DEC " & NEM2 & vbCrLf
                MSG &= "「Dレジスタ」を1つ減算します。" & vbCrLf
                MSG &= "結果を「Dレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "D ← D - 1" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  D,#$80 ; D=80" & vbCrLf
                ' 80-1=7F mirrors DEC B. The low nibble borrows from bit 4 (H=1), the value
                ' crosses from 80 to 7F (V=1), and bit 7 is now clear (S=0).
                MSG &= "DEC D      ; D=7F (S=0 Z=0 H=1 V=1 N=1)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                MSG &= "*：*：-：*：-：*：1： -：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "V [結果が$7F-80をまたがない：V=0、結果が$7F-80をまたぐ：V=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            Case "16"

                MSG = "■LD " & NEM2 & vbCrLf
                MSG &= "「Dレジスタ」に「即値" & CODE32_ST & "」を転送します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "D ← 即値" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                ' As in the other 8-bit immediate loads, the example value is fixed text and does
                ' not come from the selected row.
                MSG &= "LD  D,#$7F ; D=7F" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "17"

                MSG = "■RLA" & vbCrLf
                MSG &= "「Aレジスタ」を左ローテートします。" & vbCrLf
                ' RLA differs from RLCA only in what enters bit 0: the carry from before the
                ' instruction, not the bit that just left. A and Cy therefore act as one nine-bit
                ' ring.
                MSG &= "bit0は実行前のキャリーフラグ(Cy)が入ります。" & vbCrLf
                MSG &= "キャリーフラグ(Cy)は実行前のbit7が入ります。" & vbCrLf
                MSG &= vbCrLf
                ' In this diagram, 実行前Cy on the right is the old carry entering bit 0, and Cy on
                ' the left is the new carry taken from bit 7.
                MSG &= "Cy << A << 実行前Cy " & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例1" & vbCrLf
                ' SCF followed by CCF sets Cy and then inverts it, so example 1 starts from Cy=0.
                MSG &= "SCF        ; Cy=1" & vbCrLf
                MSG &= "CCF        ; キャリー反転 Cy=0" & vbCrLf
                MSG &= "LD  A,#$F0 ; A=(11110000) F0" & vbCrLf
                ' With Cy=0 going in, F0 becomes 11100000 = E0, and the old bit 7 (1) moves into
                ' Cy.
                MSG &= "RLA        ; A=(11100000) E0 (H=0 N=0 Cy=1)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= "■例2" & vbCrLf
                ' Example 2 leaves out CCF, so Cy=1 goes into the RLA and lands in bit 0.
                MSG &= "SCF        ; Cy=1" & vbCrLf
                MSG &= "LD  A,#$F0 ; A=(11110000) F0" & vbCrLf
                ' With Cy=1 going in, the same F0 becomes E1; only bit 0 differs from example 1.
                MSG &= "RLA        ; A=(11100001) E1 (H=0 N=0 Cy=1)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：0：-： - ：0： *：" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                ' The Cy legend is the same as for RLCA. In both, the new Cy is the old bit 7;
                ' only the value entering bit 0 differs.
                MSG &= "Cy[実行前のbit7が入ります]" & vbCrLf

            Case "18"

                MSG = "■JR " & NEM2 & vbCrLf
                ' The unconditional JR has no condition prefix, so NEM2 is printed whole as the
                ' target.
                MSG &= "「" & NEM2 & "」にジャンプします。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "19"

                MSG = "■ADD " & NEM2 & vbCrLf
                MSG &= "「HLレジスタ」に「DEレジスタ」を加算します。" & vbCrLf
                MSG &= "結果を「HLレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                ' The sum goes to HL, and DE keeps its value. C000+1000 gives D000, as in opcode
                ' 09.
                MSG &= "HL ← HL + DE" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  HL,#$C000 ; HL=C000" & vbCrLf
                MSG &= "LD  DE,#$1000 ; DE=1000" & vbCrLf
                MSG &= "ADD HL,DE  　 ; HL=D000 (H=0 N=0 Cy=0)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：*：-： - ：0： *：" & vbCrLf
                MSG &= "H [bit7からbit8へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG &= "Cy[bit16繰上がりなし：C=0、bit16繰上がりあり：C=1]" & vbCrLf

            Case "1A"

                MSG = "■LD " & NEM2 & vbCrLf
                MSG &= "「Aレジスタ」に「DEレジスタのメモリ」を転送します。" & vbCrLf
                MSG &= vbCrLf
                ' The load reads through DE and leaves DE unchanged, the same as opcode 0A does
                ' with BC.
                MSG &= "A ← (DE)" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  DE,#$C000 ; DE=C000" & vbCrLf
                MSG &= "LD  (DE),#$25 ; $C000=25" & vbCrLf
                MSG &= "LD  A,(DE)    ; A=25" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "1B"

                MSG = "■DEC " & NEM2 & vbCrLf
                MSG &= "「DEレジスタ」を1つ減算します。" & vbCrLf
                MSG &= "結果を「DEレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "DE ← DE - 1" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  DE,#$C000 ; DE=C000" & vbCrLf
                ' C000-1 borrows through three zero digits to give BFFF, as in DEC BC. No flag
                ' changes.
                MSG &= "DEC DE        ; DE=BFFF" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "1C"

                MSG = "■INC " & vbCrLf
                MSG &= "「Eレジスタ」を1つ加算します。" & vbCrLf
                MSG &= "結果を「Eレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "E ← E + 1" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  E,#$0F ; E=0F" & vbCrLf
                ' 0F+1=10 as in INC C. The carry out of bit 3 sets H=1, and the value stays within
                ' 00–7F, so V=0.
                MSG &= "INC E      ; E=10 (S=0 Z=0 H=1 V=0 N=0)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                MSG &= "*：*：-：*：-：*：0： -：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "V [結果が$7F-80をまたがない：V=0、結果が$7F-80をまたぐ：V=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            Case "1D"

                MSG = "■DEC" & vbCrLf
                MSG &= "「Eレジスタ」を1つ減算します。" & vbCrLf
                MSG &= "結果を「Eレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "E ← E - 1" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  E,#$0F ; E=0F" & vbCrLf
                ' 0F-1=0E. The low nibble F needs no borrow from bit 4, so H=0, and N=1 because
                ' this is a decrement.
                MSG &= "DEC E      ; E=0E (S=0 Z=0 H=0 V=0 N=1)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                MSG &= "*：*：-：*：-：*：1： -：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "V [結果が$7F-80をまたがない：V=0、結果が$7F-80をまたぐ：V=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            Case "1E"

                MSG = "■LD " & NEM2 & vbCrLf
                ' Same second-byte cut as the other 8-bit immediate loads; CODE "1E 05" prints
                ' 即値05.
                MSG &= "「Eレジスタ」に「即値" & CODE32_ST & "」を転送します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "E ← 即値" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  E,#$0F ; E=0F" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "1F"

                MSG = "■RRA" & vbCrLf
                MSG &= "「Aレジスタ」を右ローテートします。" & vbCrLf
                MSG &= "bit7は実行前のキャリーフラグ(Cy)が入ります。" & vbCrLf
                MSG &= "キャリーフラグ(Cy)は実行前のbit0が入ります。" & vbCrLf
                MSG &= vbCrLf
                ' The diagram shows the old Cy entering bit 7 on the left and the old bit 0
                ' leaving on the right into the new Cy.
                MSG &= "実行前Cy >> A >> Cy " & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例1" & vbCrLf
                MSG &= "SCF        ; Cy=1" & vbCrLf
                MSG &= "CCF        ; キャリー反転 Cy=0" & vbCrLf
                MSG &= "LD  A,#$0F ; A=(00001111) 0F" & vbCrLf
                ' With Cy=0, 0F shifts to 00000111 = 07, and the old bit 0 (1) moves into Cy.
                MSG &= "RRA        ; A=(00000111) 07 (H=0 N=0 Cy=1)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= "■例2" & vbCrLf
                MSG &= "SCF        ; Cy=1" & vbCrLf
                MSG &= "LD  A,#$0F ; A=(00001111) 0F" & vbCrLf
                ' With Cy=1, the old carry enters bit 7: 10000111 = 87.
                MSG &= "RRA        ; A=(10000111) 87 (H=0 N=0 Cy=1)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：0：-： - ：0： *：" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                ' The new Cy is the old bit 0, as in RRCA; only the value entering bit 7 differs.
                MSG &= "Cy[実行前のbit0が入ります]" & vbCrLf


            Case "20"

                MSG = "■JR " & NEM2 & vbCrLf
                ' Each opcode has a fixed condition. 20 is always NZ, so the sentence states Z=0
                ' without reading F or NEM2 for it.
                MSG &= "演算結果が0以外(ゼロフラグZ=0)なら、" & vbCrLf
                ' NEM2 here begins with the three characters "NZ,", so Substring(3, 5) keeps a
                ' five-character target such as "$1000". NEM2 must be at least 8 characters long,
                ' or Substring throws.
                MSG &= "「" & NEM2.Substring(3, 5) & "」にジャンプします。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD   A,#$01   ; A=01" & vbCrLf
                MSG &= "LD   B,#$02   ; B=02" & vbCrLf
                ' 01+02=03 is non-zero, so Z=0 and the NZ jump is taken.
                MSG &= "ADD  A,B    　; A=01+02=03 (Z=0)" & vbCrLf
                ' The example's jump target is fixed text. Only the sentence above uses the target
                ' cut from NEM2, so the example reads the same for every row.
                MSG &= "JR   NZ,$1000 ; Z=0なので$1000にジャンプします" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "21"

                MSG = "■LD " & NEM2 & vbCrLf
                ' HL takes the third byte as H and the second as L. Worked: CODE "21 00 C0" prints
                ' HL ← C000, H ← C0 and L ← 00.
                MSG &= "「HLレジスタ」に「即値" & CODE62_ST & CODE32_ST & "」を転送します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "HL ← " & CODE62_ST & CODE32_ST & vbCrLf
                MSG &= "H ← " & CODE62_ST & vbCrLf
                MSG &= "L ← " & CODE32_ST & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  HL,#$1000 ; HL=1000 H=10 L=00" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "22"

                ' The store uses HL before the increment. From HL=C000, $C000 gets 25 and HL
                ' becomes C001.
                MSG = "■LDI " & NEM2 & vbCrLf
                MSG &= "「HLレジスタのメモリ」に「Aレジスタ」を代入し、" & vbCrLf
                ' The increment comes after the store, so the byte goes to the old HL address and
                ' HL then points at the next byte.
                MSG &= "その後「HLレジスタ」に1を加算します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "(HL) ← A" & vbCrLf
                MSG &= "HL ← HL + 1" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  A,#$25    ; A=25" & vbCrLf
                MSG &= "LD  HL,#$C000 ; HL=C000" & vbCrLf
                ' (HL+) is how the assembly line writes this post-increment form; the heading uses
                ' LDI with NEM2 instead.
                MSG &= "LD  (HL+),A   ; $C000=25 (S=0 Z=0 H=0 V=0 N=0)" & vbCrLf
                ' This line only continues the comment column of the instruction above. It is not
                ' an instruction; it shows HL after the increment.
                MSG &= "              ; HL=C001" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                MSG &= "*：*：-：*：-：*：0： -：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "V [結果が$7F-80をまたがない：V=0、結果が$7F-80をまたぐ：V=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            Case "23"

                MSG = "■INC " & NEM2 & vbCrLf
                MSG &= "「HLレジスタ」を1つ加算します。" & vbCrLf
                MSG &= "結果を「HLレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "HL ← HL + 1" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  HL,#$C000 ; HL=C000" & vbCrLf
                ' C000+1=C001. The pair increment leaves the flags untouched, as in opcodes 03 and
                ' 13.
                MSG &= "INC HL        ; HL=C001" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "24"

                MSG = "■INC " & NEM2 & vbCrLf
                MSG &= "「Hレジスタ」を1つ加算します。" & vbCrLf
                MSG &= "結果を「Hレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "H ← H + 1" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  H,#$7F ; H=7F" & vbCrLf
                ' 7F+1=80 once more: the low-nibble carry sets H, bit 7 sets S, and crossing 7F to
                ' 80 sets V.
                MSG &= "INC H      ; H=80 (S=1 Z=0 H=1 V=1 N=0)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                MSG &= "*：*：-：*：-：*：0： -：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "V [結果が$7F-80をまたがない：V=0、結果が$7F-80をまたぐ：V=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            Case "25"

                MSG = "■DEC " & NEM2 & vbCrLf
                MSG &= "「Hレジスタ」を1つ減算します。" & vbCrLf
                MSG &= "結果を「Hレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "H ← H - 1" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  H,#$80 ; H=80" & vbCrLf
                ' 80-1=7F: borrow into the low nibble (H=1), crossing from 80 to 7F (V=1), S=0.
                MSG &= "DEC H      ; H=7F (S=0 Z=0 H=1 V=1 N=1)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                MSG &= "*：*：-：*：-：*：1： -：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "V [結果が$7F-80をまたがない：V=0、結果が$7F-80をまたぐ：V=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            Case "26"

                MSG = "■LD " & NEM2 & vbCrLf
                MSG &= "「Hレジスタ」に「即値" & CODE32_ST & "」を転送します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "H ← 即値" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                ' The example value is fixed text and does not come from the selected row.
                MSG &= "LD  H,#$80 ; H=80" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "27"

                MSG = "■DAA" & vbCrLf
                ' DAA corrects A after a BCD add or subtract, so that each nibble is again a
                ' decimal digit 0–9.
                MSG &= "「Aレジスタ」を2進化10進数(BCD)補正します。" & vbCrLf
                MSG &= "結果を「Aレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD A,#$13 ; A=13" & vbCrLf
                MSG &= "LD B,#$29 ; B=29" & vbCrLf
                ' 13+29 in hex is 3C. That is not a valid BCD value, because the low digit C is
                ' above 9.
                MSG &= "ADD A,B   ; A=3C(13+29) 16進の和" & vbCrLf
                ' DAA adds 06 to correct the low digit: 3C+06=42, the decimal answer to 13+29. The
                ' high digit 4 is already valid, so nothing is added to it and Cy=0.
                MSG &= "DAA       ; A=42(13+29) BCD補正 (S=0 Z=0 H=1 P=1 Cy=0)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                ' The column is labelled P here because after DAA that bit holds parity, not
                ' overflow; the P legend below explains how it is counted.
                MSG &= "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                ' N shows "-" because DAA only reads N, to choose between add and subtract
                ' correction, and leaves it as it found it.
                MSG &= "*：*：-：*：-：*：-： *：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                ' P counts the 1 bits in the result: an even count gives P=1, an odd count gives
                ' P=0.
                MSG &= "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                ' Cy=1 means the corrected value passed 99. Worked: 99+01 gives 9A, both digits
                ' are corrected, and the result is 00 with Cy=1.
                MSG &= "Cy[bit8繰上がりなし：C=0、bit8繰上がりあり：C=1]" & vbCrLf

            Case "28"

                MSG = "■JR " & NEM2 & vbCrLf
                MSG &= "演算結果が0(ゼロフラグZ=1)なら、" & vbCrLf
                ' The "Z," prefix is two characters, so the start index is 2 here, against 3 for
                ' NZ. NEM2 must be at least 7 characters long.
                MSG &= "「" & NEM2.Substring(2, 5) & "」にジャンプします。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD   A,#$01  ; A=01" & vbCrLf
                MSG &= "LD   B,#$FF  ; B=FF" & vbCrLf
                ' 01+FF=100. Only the low eight bits, 00, remain, so Z=1.
                MSG &= "ADD  A,B     ; A=01+FF=00 (Z=1)" & vbCrLf
                ' This example jumps to the same fixed $1000 as the JR NZ example, so the two can
                ' be compared side by side.
                MSG &= "JR   Z,$1000 ; Z=1なので$1000にジャンプします" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "29"

                MSG = "■ADD " & NEM2 & vbCrLf
                MSG &= "「HLレジスタ」を「HLレジスタ」に加算します。" & vbCrLf
                MSG &= "結果を「HLレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "HL ← HL + HL" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  HL,#$1000 ; HL=1000" & vbCrLf
                ' Adding HL to itself doubles it: 1000+1000=2000, the same as a one-bit left
                ' shift.
                MSG &= "ADD HL,HL     ; HL=2000 (H=0 N=0 Cy=0)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                ' Same row as opcode 09. Doubling HL can carry out of bit 15, so Cy follows the
                ' result; S, Z and P/V do not move.
                MSG &= "-：-：-：*：-： - ：0： *：" & vbCrLf
                MSG &= "H [bit7からbit8へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG &= "Cy[bit16繰上がりなし：C=0、bit16繰上がりあり：C=1]" & vbCrLf

            Case "2A"

                MSG = "■LDI " & NEM2 & vbCrLf
                MSG &= "「Aレジスタ」に「HLレジスタのメモリ」を代入し、" & vbCrLf
                MSG &= "その後「HLレジスタ」に1を加算します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "A ← (HL)" & vbCrLf
                ' The load reads (HL) first and only then increments HL, so A gets the byte at
                ' C000.
                MSG &= "HL ← HL + 1" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  HL,#$C000 ; HL=C000" & vbCrLf
                MSG &= "LD  (HL),#$25 ; $C000=25" & vbCrLf
                ' A gets 25, the byte at C000, and only then does HL move on to C001.
                MSG &= "LD  A,(HL+)   ; A=25 (S=0 Z=0 H=0 V=0 N=0)" & vbCrLf
                MSG &= "              ; HL=C001" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                MSG &= "*：*：-：*：-：*：0： -：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "V [結果が$7F-80をまたがない：V=0、結果が$7F-80をまたぐ：V=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            Case "2B"

                MSG = "■DEC " & NEM2 & vbCrLf
                MSG &= "「HLレジスタ」を1つ減算します。" & vbCrLf
                MSG &= "結果を「HLレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "HL ← HL - 1" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  HL,#$C000 ; HL=C000" & vbCrLf
                ' C000-1=BFFF with no flag change, as for the other pair decrements.
                MSG &= "DEC HL        ; HL=BFFF" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "2C"

                MSG = "■INC " & NEM2 & vbCrLf
                MSG &= "「Lレジスタ」を1つ加算します。" & vbCrLf
                MSG &= "結果を「Lレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "L ← L + 1" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  L,#$0F ; L=0F" & vbCrLf
                ' 0F+1=10, as in INC C: H=1 from the carry out of bit 3, and V=0.
                MSG &= "INC L      ; L=10 (S=0 Z=0 H=1 V=0 N=0)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                MSG &= "*：*：-：*：-：*：0： -：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "V [結果が$7F-80をまたがない：V=0、結果が$7F-80をまたぐ：V=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            Case "2D"

                MSG = "■DEC " & NEM2 & vbCrLf
                MSG &= "「Lレジスタ」を1つ減算します。" & vbCrLf
                MSG &= "結果を「Lレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "L ← L - 1" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  L,#$0F ; L=0F" & vbCrLf
                ' 0F-1=0E, as in DEC C: no borrow from bit 4, so H=0.
                MSG &= "DEC L      ; L=0E (S=0 Z=0 H=0 V=0 N=1)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                MSG &= "*：*：-：*：-：*：1： -：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "V [結果が$7F-80をまたがない：V=0、結果が$7F-80をまたぐ：V=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            Case "2E"

                MSG = "■LD " & NEM2 & vbCrLf
                MSG &= "「Lレジスタ」に「即値" & CODE32_ST & "」を転送します。" & vbCrLf
                MSG &= vbCrLf
                ' For CODE "2E 80" the sentence above names 即値80; this formula line stays generic.
                MSG &= "L ← 即値" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  L,#$0F ; L=0F" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "2F"

                MSG = "■CPL" & vbCrLf
                ' CPL inverts each of the eight bits of A, which gives the same result as A XOR
                ' FF.
                MSG &= "「Aレジスタのbit」を反転します。" & vbCrLf
                MSG &= "結果を「Aレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "A ← NOT A" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD A,#$0F ; A=(00001111) 0F" & vbCrLf
                ' 0F = 00001111 inverted bit by bit is 11110000 = F0.
                MSG &= "CPL       ; A=(11110000) F0 (H=1 N=1)" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                ' CPL forces H and N to 1 and leaves S, Z, P/V and Cy as they were. Complementing
                ' A=FF to 00 therefore does not set Z.
                MSG &= "-：-：-：1：-： - ：1： -：" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            Case "30"

                MSG = "■JR " & NEM2 & vbCrLf
                ' Cy=0 covers both an addition without a carry out and a subtraction without a
                ' borrow, hence the (下) in the wording.
                MSG &= "演算結果が桁上(下)がりなし(キャリーフラグCy=0)なら、" & vbCrLf
                ' Same cut as JR NZ: "NC," is three characters, so the target starts at index 3
                ' and NEM2 needs at least 8 characters.
                MSG &= "「" & NEM2.Substring(3, 5) & "」にジャンプします。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD   A,#$80   ; A=80" & vbCrLf
                MSG &= "LD   B,#$7F   ; B=7F" & vbCrLf
                ' 80+7F=FF fits in eight bits, so no carry leaves bit 7. Cy=0 and the NC jump is
                ' taken.
                MSG &= "ADD  A,B      ; A=80+7F=FF (Cy=0)" & vbCrLf
                MSG &= "JR   NC,$1000 ; Cy=0なので$1000にジャンプします" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "31"

                MSG = "■LD " & NEM2 & vbCrLf
                MSG &= "「SPレジスタ」に「即値" & CODE62_ST & CODE32_ST & "」を転送します。" & vbCrLf
                MSG &= vbCrLf
                ' SP receives the full 16-bit value and has no 8-bit halves of its own. So unlike
                ' the BC, DE and HL loads, no split lines follow.
                MSG &= "SP ← " & CODE62_ST & CODE32_ST & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  SP,#$C000 ; SP=C000" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "32"

                MSG = "■LDD " & NEM2 & vbCrLf
                MSG &= "「HLレジスタのメモリ」に「Aレジスタ」を代入し、" & vbCrLf
                MSG &= "その後「HLレジスタ」に1を減算します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "(HL) ← A" & vbCrLf
                ' The decrement comes after the store, so the byte goes to the old HL address, and
                ' HL then points one byte lower.
                MSG &= "HL ← HL - 1" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  A,#$25    ; A=25" & vbCrLf
                MSG &= "LD  HL,#$C000 ; HL=C000" & vbCrLf
                ' HL is used as the address and then decremented: $C000=25, then HL=BFFF.
                MSG &= "LD  (HL-),A   ; $C000=25" & vbCrLf
                MSG &= "              ; HL=BFFF" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "33"

                MSG = "■INC " & NEM2 & vbCrLf
                MSG &= "「SPレジスタ」を1つ加算します。" & vbCrLf
                MSG &= "結果を「SPレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "SP ← SP + 1" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  SP,#$C000 ; SP=C000" & vbCrLf
                ' C000+1=C001 with no flag change, as for the other pair increments.
                MSG &= "INC SP        ; SP=C001" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "34"

                MSG = "■INC " & NEM2 & vbCrLf
                ' The byte at HL is read, incremented and written back. HL itself keeps its value.
                MSG &= "「HLレジスタのメモリ」を1つ加算します。" & vbCrLf
                MSG &= "結果を「HLレジスタのメモリ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "(HL) ← (HL) + 1" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  HL,#$C000 ; HL=C000" & vbCrLf
                MSG &= "LD  (HL),#$25 ; $C000=25" & vbCrLf
                ' 25+1=26. The low nibble 5+1 does not carry out of bit 3, so H=0.
                MSG &= "INC (HL)      ; $C000=26 (S=0 Z=0 H=0 V=0 N=0)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                MSG &= "*：*：-：*：-：*：0： -：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "V [結果が$7F-80をまたがない：V=0、結果が$7F-80をまたぐ：V=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            Case "35"

                MSG = "■DEC " & NEM2 & vbCrLf
                MSG &= "「HLレジスタのメモリ」を1つ減算します。" & vbCrLf
                MSG &= "結果を「HLレジスタのメモリ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                ' The byte is read, decremented and written back; HL still points at the same
                ' address afterwards.
                MSG &= "(HL) ← (HL) - 1" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  HL,#$C000 ; HL=C000" & vbCrLf
                MSG &= "LD  (HL),#$25 ; $C000=25" & vbCrLf
                ' 25-1=24. The low nibble 5 needs no borrow, so H=0.
                MSG &= "DEC (HL)      ; $C000=24 (S=0 Z=0 H=0 V=0 N=1)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                MSG &= "*：*：-：*：-：*：1： -：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "V [結果が$7F-80をまたがない：V=0、結果が$7F-80をまたぐ：V=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            Case "36"

                MSG = "■LD " & NEM2 & vbCrLf
                ' The stored immediate is the second byte, CODE32_ST, as in the 8-bit register
                ' loads.
                MSG &= "「HLレジスタのメモリ」に「即値" & CODE32_ST & "」を転送します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "(HL) ← 即値" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  HL,#$C000 ; HL=C000" & vbCrLf
                ' 80 is stored as it is. Loading a byte sets no flag, even though 80 has bit 7
                ' set.
                MSG &= "LD  (HL),#$80 ; $C000=80" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "37"

                MSG = "■SCF" & vbCrLf
                MSG &= "キャリーフラグ(Cy)をセット(Cy=1)にします。" & vbCrLf
                MSG &= vbCrLf
                ' Cy becomes 1 whatever it was before, so SCF followed by CCF is a way to reach
                ' Cy=0, as the RLA and RRA examples do.
                MSG &= "Cy ← 1" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                ' SCF forces H and N to 0 and Cy to 1, whatever their previous state.
                MSG &= "-：-：-：0：-： - ：0： 1：" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                ' SCF always ends with Cy=1, so the carry condition in this legend does not decide
                ' the value here.
                MSG &= "Cy[bit8繰上がりなし：C=0、bit8繰上がりあり：C=1]" & vbCrLf

            Case "38"

                MSG = "■JR " & NEM2 & vbCrLf
                ' Cy=1 covers both a carry out of an addition and a borrow in a subtraction.
                MSG &= "演算結果が桁上(下)がり(キャリーフラグCy=1)なら、" & vbCrLf
                ' "C," is two characters, so the target starts at index 2 and NEM2 needs at least
                ' 7 characters.
                MSG &= "「" & NEM2.Substring(2, 5) & "」にジャンプします。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD   A,#$80  ; A=80" & vbCrLf
                MSG &= "LD   B,#$81  ; B=81" & vbCrLf
                ' 80+81=101. Only the low byte 01 is kept, and the ninth bit goes to Cy, so Cy=1
                ' and the jump is taken.
                MSG &= "ADD  A,B     ; A=80+81=01 (Cy=1)" & vbCrLf
                MSG &= "JR   C,$1000 ; Cy=1なので$1000にジャンプします" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "39"

                MSG = "■ADD " & NEM2 & vbCrLf
                MSG &= "「HLレジスタ」に「SPレジスタ」を加算します。" & vbCrLf
                MSG &= "結果を「HLレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "HL ← HL + SP" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  HL,#$C000 ; HL=C000" & vbCrLf
                MSG &= "LD  SP,#$1000 ; SP=1000" & vbCrLf
                ' C000+1000=D000, as in opcode 09, with SP as the value added.
                MSG &= "ADD HL,SP     ; HL=D000 (H=0 N=0 Cy=0)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：*：-： - ：0： *：" & vbCrLf
                MSG &= "H [bit7からbit8へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG &= "Cy[bit16繰上がりなし：C=0、bit16繰上がりあり：C=1]" & vbCrLf

            Case "3A"

                MSG = "■LDD " & NEM2 & vbCrLf
                MSG &= "「Aレジスタ」に「HLレジスタのメモリ」を代入し、" & vbCrLf
                MSG &= "その後「HLレジスタ」に1を減算します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "A ← (HL)" & vbCrLf
                MSG &= "HL ← HL - 1" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  HL,#$C000 ; HL=C000" & vbCrLf
                MSG &= "LD  (HL),#$25 ; $C000=25" & vbCrLf
                ' A gets 25 from C000 before HL drops to BFFF.
                MSG &= "LD  A,(HL-)   ; A=25" & vbCrLf
                MSG &= "              ; HL=BFFF" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "3B"

                MSG = "■DEC " & NEM2 & vbCrLf
                MSG &= "「SPレジスタ」を1つ減算します。" & vbCrLf
                MSG &= "結果を「SPレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "SP ← SP - 1" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  SP,#$C000 ; SP=C000" & vbCrLf
                ' C000-1=BFFF, the same borrow chain as DEC BC, with SP as the register.
                MSG &= "DEC SP        ; SP=BFFF" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "3C"

                MSG = "■INC " & vbCrLf
                MSG &= "「Aレジスタ」を1つ加算します。" & vbCrLf
                MSG &= "結果を「Aレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "A ← A + 1" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  A,#$0F ; A=0F" & vbCrLf
                ' 0F+1=10: the carry out of bit 3 sets H=1, and V=0.
                MSG &= "INC A      ; A=10 (S=0 Z=0 H=1 V=0 N=0)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                MSG &= "*：*：-：*：-：*：0： -：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "V [結果が$7F-80をまたがない：V=0、結果が$7F-80をまたぐ：V=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            Case "3D"

                MSG = "■DEC" & vbCrLf
                MSG &= "「Aレジスタ」を1つ減算します。" & vbCrLf
                MSG &= "結果を「Aレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "A ← A - 1" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  A,#$0F ; A=0F" & vbCrLf
                ' 0F-1=0E: no borrow from bit 4, so H=0, and N=1 because this is a decrement.
                MSG &= "DEC A      ; A=0E (S=0 Z=0 H=0 V=0 N=1)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                MSG &= "*：*：-：*：-：*：1： -：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "V [結果が$7F-80をまたがない：V=0、結果が$7F-80をまたぐ：V=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            Case "3E"

                MSG = "■LD " & NEM2 & vbCrLf
                ' Same second-byte cut as the other 8-bit immediate loads. For CODE "3E 0F" the
                ' sentence names 即値0F.
                MSG &= "「即値" & CODE32_ST & "」を「Aレジスタ」に転送します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "A ← 即値" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  A,#$0F ; A=0F" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "3F"

                MSG = "■CCF" & vbCrLf
                MSG &= "「キャリーフラグ(Cy)」を反転します。" & vbCrLf
                MSG &= vbCrLf
                ' The two lines show both directions of the inversion: 0 becomes 1 and 1 becomes
                ' 0.
                MSG &= "Cy=1 ← Cy=0" & vbCrLf
                MSG &= "Cy=0 ← Cy=1" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "SCF      ; Cy=1" & vbCrLf
                ' After SCF sets Cy=1, CCF flips it to 0. A second CCF would flip it back to 1.
                MSG &= "CCF      ; Cy=0" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：*：-： - ：0： *：" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                ' The legend explains what a 0 or 1 in Cy means; the value CCF leaves is always
                ' the inverse of what Cy held before.
                MSG &= "Cy[bit8繰上がりなし：C=0、bit8繰上がりあり：C=1]" & vbCrLf

                '------------------------------------------------------------------------------

            Case "40", "41", "42", "43", "44", "45", "47",
                "48", "49", "4A", "4B", "4C", "4D", "4F",
                "50", "51", "52", "53", "54", "55", "57",
                "58", "59", "5A", "5B", "5C", "5D", "5F",
                "60", "61", "62", "63", "64", "65", "67",
                "68", "69", "6A", "6B", "6C", "6D", "6F",
                "78", "79", "7A", "7B", "7C", "7D", "7F"

                'ニーモニック一部
                CHECK_LV1 = NEM2.Substring(0, 1)
                ' For NEM2 "B,C", index 0 gives the destination "B" and index 2 the source "C",
                ' skipping the comma at index 1. Only one-letter register names fit this cut. That
                ' is why the (HL) loads, the (HL) stores and 76 are left out of this case list and
                ' handled below.
                CHECK_LV2 = NEM2.Substring(2, 1)

                ' The list also holds the self-loads 40, 49, 52, 5B, 64, 6D and 7F. For 40 (B,B)
                ' the same text reads "B ← B", a transfer that leaves B unchanged.
                MSG = "■LD " & NEM2 & vbCrLf
                MSG &= "「" & CHECK_LV1 & "レジスタ」に「" & CHECK_LV2 & "レジスタ」を転送します。" & vbCrLf
                MSG &= vbCrLf
                ' Destination on the left and source on the right, in the same order as in NEM2:
                ' "B,C" gives "B ← C".
                MSG &= CHECK_LV1 & " ← " & CHECK_LV2 & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  " & CHECK_LV2 & ",#$0F ; " & CHECK_LV2 & "=0F" & vbCrLf
                ' For opcode 41 (B,C) these two lines print "LD C,#$0F" and then "LD B,C ; B=0F";
                ' the example is built only from the two letters.
                MSG &= "LD  " & CHECK_LV1 & "," & CHECK_LV2 & "    ; " & CHECK_LV1 & "=0F" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                ' A register-to-register copy sets no flag, so every opcode in this list shares
                ' the unchanged row.
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf


            ' These seven opcodes load a register from (HL). With NEM2 "B,(HL)", index 0 gives
            ' "B".
            Case "46", "4E", "56", "5E", "66", "6E", "7E"

                'ニーモニック一部
                CHECK_LV1 = NEM2.Substring(0, 1)

                MSG = "■LD " & NEM2 & vbCrLf
                ' The source is always the byte at HL, so only the destination letter varies
                ' across the seven opcodes.
                MSG &= "「" & CHECK_LV1 & "レジスタ」に「HLレジスタのメモリ」を転送します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= CHECK_LV1 & " ← (HL)" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  A,#$0F    ; A=0F" & vbCrLf
                MSG &= "LD  ($C000),A ; $C000=0F" & vbCrLf
                MSG &= "LD  HL,#$C000 ; HL=C000" & vbCrLf
                ' For 46, CHECK_LV1 is "B" and this line prints "LD B,(HL) ; B=0F". The three
                ' lines above prepare the 0F at C000 that it reads.
                MSG &= "LD  " & CHECK_LV1 & ",(HL)    ; " & CHECK_LV1 & "=0F" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf


            ' Stores of a register to (HL). With NEM2 "(HL),B", index 5 gives the source letter
            ' "B". 76 sits inside this range but is HALT, so it is left out here.
            Case "70", "71", "72", "73", "74", "75", "77"

                'ニーモニック一部
                CHECK_LV1 = NEM2.Substring(5, 1)

                MSG = "■LD " & NEM2 & vbCrLf
                MSG &= "「HLレジスタのメモリ」に「" & CHECK_LV1 & "レジスタ」を転送します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "(HL) ← " & CHECK_LV1 & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                ' For 77, CHECK_LV1 is "A", so the example loads A with 0F and then stores it to
                ' C000.
                MSG &= "LD  " & CHECK_LV1 & ",#$0F    ; " & CHECK_LV1 & "=0F" & vbCrLf
                MSG &= "LD  HL,#$C000 ; HL=C000" & vbCrLf
                MSG &= "LD  (HL)," & CHECK_LV1 & "    ; C000=0F" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf


            ' 76 falls among the LD opcodes but is HALT, which is why neither the 70 list nor the
            ' 40–7F list names it.
            Case "76"

                MSG = "■HALT" & vbCrLf
                ' HALT only stops execution until an interrupt arrives. It takes no operand and
                ' changes no flag.
                MSG &= "CPUの動作を停止し、割り込みの発生を待ちます。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf


            ' NEM2 is used as the source register name on its own here, in the heading, the text
            ' and the example. 86 (HL) and 87 A are written out separately.
            Case "80", "81", "82", "83", "84", "85"

                MSG = "■ADD " & NEM2 & vbCrLf
                MSG &= "「Aレジスタ」に「" & NEM2 & "レジスタ」を加算します。" & vbCrLf
                MSG &= "結果を「Aレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                ' For 80 with NEM2 "B" this prints "A ← A + B". The same NEM2 then names the
                ' register loaded in the example.
                MSG &= "A ← A + " & NEM2 & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  A,#$25 ; A=25" & vbCrLf
                ' The example loads the operand register with 78, so the add below has fixed
                ' inputs 25 and 78 whichever of 80–85 is selected.
                MSG &= "LD  " & NEM2 & ",#$78 ; " & NEM2 & "=78" & vbCrLf
                ' 25+78=9D. 5+8=D does not carry out of bit 3 (H=0). 9D has bit 7 set (S=1). Two
                ' values below 80 giving one above sets V=1. Nothing carries out of bit 7 (Cy=0).
                MSG &= "ADD " & NEM2 & "      ; A=9D (S=1 Z=0 H=0 V=1 N=0 Cy=0)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                MSG &= "*：*：-：*：-：*：0： *：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "V [結果が$7F-80をまたがない：V=0、結果が$7F-80をまたぐ：V=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                ' Cy is the carry out of bit 7. 25+78=9D stays below 100, so Cy=0.
                MSG &= "Cy[bit8繰上がりなし：C=0、bit8繰上がりあり：C=1]" & vbCrLf

            Case "86"

                MSG = "■ADD " & NEM2 & vbCrLf
                MSG &= "「Aレジスタ」に「HLレジスタのメモリ」を加算します。" & vbCrLf
                MSG &= "結果を「Aレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "A ← A + (HL)" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  A,#$25    ; A=25" & vbCrLf
                MSG &= "LD  HL,#$C000 ; HL=C000" & vbCrLf
                MSG &= "LD  (HL),#$78 ; $C000=78" & vbCrLf
                ' Same numbers as the register form, with 78 read through HL from C000, so the
                ' result and the flags match.
                MSG &= "ADD (HL)      ; A=9D (S=1 Z=0 H=0 V=1 N=0 Cy=0)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                MSG &= "*：*：-：*：-：*：0： *：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "V [結果が$7F-80をまたがない：V=0、結果が$7F-80をまたぐ：V=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG &= "Cy[bit8繰上がりなし：C=0、bit8繰上がりあり：C=1]" & vbCrLf

            Case "87"

                ' The heading is fixed text rather than NEM2, since 87 adds A to itself and always
                ' names A.
                MSG = "■ADD A" & vbCrLf
                MSG &= "「Aレジスタ」と「Aレジスタ」を加算します。" & vbCrLf
                MSG &= "結果を「Aレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "A ← A + A" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  A,#$1B ; A=1B" & vbCrLf
                ' 1B+1B=36. B+B=16 hex carries out of the low nibble, so H=1.
                MSG &= "ADD A      ; A=36 (S=0 Z=0 H=1 V=0 N=0 Cy=0)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                MSG &= "*：*：-：*：-：*：0： *：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "V [結果が$7F-80をまたがない：V=0、結果が$7F-80をまたぐ：V=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG &= "Cy[bit8繰上がりなし：C=0、bit8繰上がりあり：C=1]" & vbCrLf

            Case "88", "89", "8A", "8B", "8C", "8D"

                MSG = "■ADC " & NEM2 & vbCrLf
                ' ADC adds the incoming carry as a third term. That is how a multi-byte sum passes
                ' a carry from one byte to the next.
                MSG &= "「Aレジスタ」と「" & NEM2 & "レジスタ」と「キャリーフラグ(Cy)」を加算します。" & vbCrLf
                MSG &= "結果を「Aレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "A ← A + " & NEM2 & " + Cy" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例1 実行前のキャリーが0の場合" & vbCrLf
                MSG &= "LD  A,#$25    ; A=25" & vbCrLf
                MSG &= "LD  " & NEM2 & ",#$78 ; " & NEM2 & "=78" & vbCrLf
                ' OR A leaves A as it is but clears Cy, so example 1 is known to start from Cy=0.
                MSG &= "OR  A      ; (Aの値を変えずキャリーを0)" & vbCrLf
                ' With Cy cleared by OR A, 25+78+0=9D, the same result as ADD.
                MSG &= "ADC " & NEM2 & "      ; A=9D (S=1 Z=0 H=0 V=1 N=0 Cy=0)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= "■例2 実行前のキャリーが1の場合" & vbCrLf
                MSG &= "LD  A,#$25    ; A=25" & vbCrLf
                MSG &= "LD  " & NEM2 & ",#$78 ; " & NEM2 & "=78" & vbCrLf
                ' SCF sets Cy=1, so example 2 adds one extra unit to the same operands.
                MSG &= "SCF        ; (キャリーを1)" & vbCrLf
                ' Same operands as example 1 plus the carry: 25+78+1=9E.
                MSG &= "ADC " & NEM2 & "      ; A=9E (S=1 Z=0 H=0 V=1 N=0 Cy=0)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                MSG &= "*：*：-：*：-：*：0： *：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "V [結果が$7F-80をまたがない：V=0、結果が$7F-80をまたぐ：V=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG &= "Cy[bit8繰上がりなし：C=0、bit8繰上がりあり：C=1]" & vbCrLf

            Case "8E"

                MSG = "■ADC (HL)" & vbCrLf
                MSG &= "「Aレジスタ」と「HLレジスタのメモリ」と「キャリーフラグ(Cy)」を加算します。" & vbCrLf
                MSG &= "結果を「Aレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "A ← A + (HL) + Cy" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例1 実行前のキャリーが0の場合" & vbCrLf
                MSG &= "LD  A,#$25    ; A=25" & vbCrLf
                MSG &= "LD  HL,#$C000 ; HL=C000" & vbCrLf
                MSG &= "LD  (HL),#$78 ; $C000=78" & vbCrLf
                MSG &= "OR  A         ; (Aの値を変えずキャリーを0)" & vbCrLf
                ' Same numbers as 88–8D with 78 read from C000: 9D with Cy=0 coming in, 9E with
                ' Cy=1.
                MSG &= "ADC (HL)      ; A=9D (S=1 Z=0 H=0 V=1 N=0 Cy=0)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= "■例2 実行前のキャリーが1の場合" & vbCrLf
                MSG &= "LD  A,#$25    ; A=25" & vbCrLf
                MSG &= "LD  HL,#$C000 ; HL=C000" & vbCrLf
                MSG &= "LD  (HL),#$78 ; $C000=78" & vbCrLf
                MSG &= "SCF           ; (キャリーを1)" & vbCrLf
                MSG &= "ADC (HL)      ; A=9E (S=1 Z=0 H=0 V=1 N=0 Cy=0)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                MSG &= "*：*：-：*：-：*：0： *：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "V [結果が$7F-80をまたがない：V=0、結果が$7F-80をまたぐ：V=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG &= "Cy[bit8繰上がりなし：C=0、bit8繰上がりあり：C=1]" & vbCrLf

            Case "8F"

                MSG = "■ADC A" & vbCrLf
                MSG &= "「Aレジスタ」と「Aレジスタ」と「キャリーフラグ(Cy)」を加算します。" & vbCrLf
                MSG &= "結果を「Aレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "A ← A + A + Cy" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例1 実行前のキャリーが0の場合" & vbCrLf
                MSG &= "LD  A,#$1B ; A=1B" & vbCrLf
                MSG &= "OR  A      ; (Aの値を変えずキャリーを0)" & vbCrLf
                ' 1B+1B+0=36. B+B=16 hex carries out of the low nibble, so H=1.
                MSG &= "ADC A      ; A=36 (S=0 Z=0 H=1 V=0 N=0 Cy=0)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= "■例2 実行前のキャリーが1の場合" & vbCrLf
                MSG &= "LD  A,#$1B ; A=1B" & vbCrLf
                MSG &= "SCF        ; (キャリーを1)" & vbCrLf
                ' 1B+1B+1=37, one more than example 1 because of the incoming carry.
                MSG &= "ADC A      ; A=37 (S=0 Z=0 H=1 V=0 N=0 Cy=0)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                MSG &= "*：*：-：*：-：*：0： *：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "V [結果が$7F-80をまたがない：V=0、結果が$7F-80をまたぐ：V=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG &= "Cy[bit8繰上がりなし：C=0、bit8繰上がりあり：C=1]" & vbCrLf

            Case "90", "91", "92", "93", "94", "95"

                MSG = "■SUB " & NEM2 & vbCrLf
                ' SUB keeps the result in A. This is what separates it from CP, which does the
                ' same subtraction but changes only F.
                MSG &= "「Aレジスタ」から「" & NEM2 & "レジスタ」を減算します。" & vbCrLf
                MSG &= "結果を「Aレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "A ← A - " & NEM2 & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                ' The pair 46 and 28 recurs in SUB (HL), SBC, SBC (HL) and the immediate forms, so
                ' the results can be compared across them.
                MSG &= "LD  A,#$46 ; A=46" & vbCrLf
                MSG &= "LD  " & NEM2 & ",#$28 ; " & NEM2 & "=28" & vbCrLf
                ' 46-28=1E. The low nibble 6-8 borrows from bit 4 (H=1). 46 is not below 28, so
                ' there is no full borrow (Cy=0).
                MSG &= "SUB " & NEM2 & "      ; A=1E (S=0 Z=0 H=1 V=0 N=1 Cy=0)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                MSG &= "*：*：-：*：-：*：1： *：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "V [結果が$7F-80をまたがない：V=0、結果が$7F-80をまたぐ：V=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG &= "Cy[bit8繰上がりなし：C=0、bit8繰上がりあり：C=1]" & vbCrLf

            Case "96"

                MSG = "■SUB " & NEM2 & vbCrLf
                MSG &= "「Aレジスタ」から「HLレジスタのメモリ」を減算します。" & vbCrLf
                MSG &= "結果を「Aレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "A ← A - (HL)" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  A,#$46    ; A=46" & vbCrLf
                MSG &= "LD  HL,#$C000 ; HL=C000" & vbCrLf
                MSG &= "LD  (HL),#$28 ; $C000=28" & vbCrLf
                ' 46-28=1E, as in the register form: a borrow into the low nibble (H=1), no full
                ' borrow (Cy=0).
                MSG &= "SUB (HL)      ; A=1E (S=0 Z=0 H=1 V=0 N=1 Cy=0)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                MSG &= "*：*：-：*：-：*：1： *：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "V [結果が$7F-80をまたがない：V=0、結果が$7F-80をまたぐ：V=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG &= "Cy[bit8繰上がりなし：C=0、bit8繰上がりあり：C=1]" & vbCrLf

            Case "97"

                MSG = "■SUB A" & vbCrLf
                MSG &= "「Aレジスタ」から「Aレジスタ」を減算します。" & vbCrLf
                MSG &= "結果を「Aレジスタ」へ返します。" & vbCrLf
                ' A minus itself is always 00, whatever A held, so Z=1 every time.
                MSG &= "(必ずAレジスタは0になります)" & vbCrLf
                MSG &= vbCrLf
                MSG &= "A ← A - A" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  A,#$46 ; A=46" & vbCrLf
                ' A-A is 00 for any A, so Z=1 and the result is always zero.
                MSG &= "SUB A      ; A=0 (S=0 Z=1 H=0 V=0 N=1 Cy=0)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                MSG &= "*：*：-：*：-：*：1： *：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "V [結果が$7F-80をまたがない：V=0、結果が$7F-80をまたぐ：V=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG &= "Cy[bit8繰上がりなし：C=0、bit8繰上がりあり：C=1]" & vbCrLf

            Case "98", "99", "9A", "9B", "9C", "9D"

                MSG = "■SBC " & NEM2 & vbCrLf
                MSG &= "「Aレジスタ」から「" & NEM2 & "レジスタ」と「キャリーフラグ(Cy)」を減算します。" & vbCrLf
                MSG &= "結果を「Aレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "A ← A - " & NEM2 & " - Cy" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例1 実行前のキャリーが0の場合" & vbCrLf
                MSG &= "LD  A,#$46 ; A=46" & vbCrLf
                MSG &= "LD  " & NEM2 & ",#$28 ; " & NEM2 & "=28" & vbCrLf
                MSG &= "OR  A      ; (Aの値を変えずキャリーを0)" & vbCrLf
                ' With Cy cleared by OR A, 46-28-0=1E, the same result as SUB.
                MSG &= "SBC " & NEM2 & "      ; A=1E (S=0 Z=0 H=1 V=0 N=1 Cy=0)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= "■例2 実行前のキャリーが1の場合" & vbCrLf
                MSG &= "LD  A,#$46 ; A=46" & vbCrLf
                MSG &= "LD  " & NEM2 & ",#$28 ; " & NEM2 & "=28" & vbCrLf
                MSG &= "SCF        ; (キャリーを1)" & vbCrLf
                ' 46-28-1=1D, one less than example 1 because of the incoming carry.
                MSG &= "SBC " & NEM2 & "      ; A=1D (S=0 Z=0 H=1 V=0 N=1 Cy=0)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                MSG &= "*：*：-：*：-：*：1： *：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "V [結果が$7F-80をまたがない：V=0、結果が$7F-80をまたぐ：V=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG &= "Cy[bit8繰上がりなし：C=0、bit8繰上がりあり：C=1]" & vbCrLf

            Case "9E"

                MSG = "■SBC (HL)" & vbCrLf
                MSG &= "「Aレジスタ」から「HLレジスタのメモリ」と「キャリーフラグ(Cy)」を減算します。" & vbCrLf
                MSG &= "結果を「Aレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "A ← A - (HL) - Cy" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例1 実行前のキャリーが0の場合" & vbCrLf
                MSG &= "LD  A,#$46    ; A=46" & vbCrLf
                MSG &= "LD  HL,#$C000 ; HL=C000" & vbCrLf
                MSG &= "LD  (HL),#$28 ; $C000=28" & vbCrLf
                MSG &= "OR  A         ; (Aの値を変えずキャリーを0)" & vbCrLf
                ' Same 46 and 28 as the register form, read through HL: 1E with Cy=0 coming in, 1D
                ' with Cy=1.
                MSG &= "SBC (HL)      ; A=1E (S=0 Z=0 H=1 V=0 N=1 Cy=0)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= "■例2 実行前のキャリーが1の場合" & vbCrLf
                MSG &= "LD  A,#$46    ; A=46" & vbCrLf
                MSG &= "LD  HL,#$C000 ; HL=C000" & vbCrLf
                MSG &= "LD  (HL),#$28 ; $C000=28" & vbCrLf
                MSG &= "SCF           ; (キャリーを1)" & vbCrLf
                MSG &= "SBC (HL)      ; A=1D (S=0 Z=0 H=1 V=0 N=1 Cy=0)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                MSG &= "*：*：-：*：-：*：1： *：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "V [結果が$7F-80をまたがない：V=0、結果が$7F-80をまたぐ：V=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG &= "Cy[bit8繰上がりなし：C=0、bit8繰上がりあり：C=1]" & vbCrLf

            Case "9F"

                MSG = "■SBC " & NEM2 & vbCrLf
                MSG &= "「Aレジスタ」から「Aレジスタ」と「キャリーフラグ(Cy)」を減算します。" & vbCrLf
                MSG &= "結果を「Aレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "A ← A - A - Cy" & vbCrLf
                MSG &= vbCrLf
                ' With Cy=0, A-A-0 is 00 for any A, as the heading note says.
                MSG &= "■例1 実行前のキャリーが0の場合(Aは必ず0になります)" & vbCrLf
                MSG &= "LD  A,#$46 ; A=46" & vbCrLf
                MSG &= "OR  A      ; (Aの値を変えずキャリーを0)" & vbCrLf
                ' 46-46=00, so Z=1. There is no borrow, so Cy=0.
                MSG &= "SBC A      ; A=0 (S=0 Z=1 H=0 V=0 N=1 Cy=0)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= "■例2 実行前のキャリーが1の場合(Aは必ずFFになります)" & vbCrLf
                MSG &= "LD  A,#$46 ; A=46" & vbCrLf
                MSG &= "SCF        ; (キャリーを1)" & vbCrLf
                ' With Cy=1, A-A-1 is -1 for any A, which gives FF. The borrow sets Cy=1 and bit 7
                ' sets S=1.
                MSG &= "SBC A      ; A=FF (S=1 Z=0 H=1 V=0 N=1 Cy=1)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                MSG &= "*：*：-：*：-：*：1： *：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "V [結果が$7F-80をまたがない：V=0、結果が$7F-80をまたぐ：V=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG &= "Cy[bit8繰上がりなし：C=0、bit8繰上がりあり：C=1]" & vbCrLf

            Case "A0", "A1", "A2", "A3", "A4", "A5"

                MSG = "■AND " & NEM2 & vbCrLf
                MSG &= "「Aレジスタ」と「" & NEM2 & "レジスタ」をAND演算します。" & vbCrLf
                MSG &= "結果を「Aレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "A ← A AND " & NEM2 & vbCrLf
                MSG &= vbCrLf
                MSG &= "■AND 真理値表" & vbCrLf
                MSG &= "A B OUT" & vbCrLf
                MSG &= "0 0  0" & vbCrLf
                MSG &= "0 1  0" & vbCrLf
                MSG &= "1 0  0" & vbCrLf
                ' Only the 1-1 row gives 1, so AND keeps a bit only where both inputs have it. 55
                ' AND 01 keeps bit 0 alone.
                MSG &= "1 1  1" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  A,#$55 ; A=(01010101) 55" & vbCrLf
                MSG &= "LD  " & NEM2 & ",#$01 ; " & NEM2 & "=(00000001) 01" & vbCrLf
                ' 55 AND 01 = 01. 01 has one set bit, an odd count, so P=0.
                MSG &= "AND " & NEM2 & "      ; A=(00000001) 01 (S=0 Z=0 H=1 P=0 N=0 Cy=0)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                ' AND forces H to 1 and N and Cy to 0, unlike OR and XOR, which force H to 0.
                MSG &= "*：*：-：1：-：*：0： 0：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG &= "Cy[bit8繰上がりなし：C=0、bit8繰上がりあり：C=1]" & vbCrLf

            Case "A6"

                MSG = "■AND (HL)" & vbCrLf
                MSG &= "「Aレジスタ」と「HLレジスタのメモリ」をAND演算します。" & vbCrLf
                MSG &= "結果を「Aレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "A ← A AND (HL)" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■AND 真理値表" & vbCrLf
                MSG &= "A B OUT" & vbCrLf
                MSG &= "0 0  0" & vbCrLf
                MSG &= "0 1  0" & vbCrLf
                MSG &= "1 0  0" & vbCrLf
                MSG &= "1 1  1" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  HL,#$C000 ; HL=C000" & vbCrLf
                MSG &= "LD  A,#$55    ; A=    (01010101) 55" & vbCrLf
                MSG &= "LD  (HL),#$01 ; $C000=(00000001) 01" & vbCrLf
                ' Same 55 AND 01 = 01 as the register form, with 01 read through HL.
                MSG &= "AND (HL)      ; A=    (00000001) 01 (S=0 Z=0 H=1 P=0 N=0 Cy=0)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG &= "*：*：-：1：-：*：0： 0：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG &= "Cy[bit8繰上がりなし：C=0、bit8繰上がりあり：C=1]" & vbCrLf

            Case "A7"

                MSG = "■AND A" & vbCrLf
                MSG &= "「Aレジスタ」と「Aレジスタ」をAND演算します。" & vbCrLf
                MSG &= "結果を「Aレジスタ」へ返します。" & vbCrLf
                ' ANDing A with itself returns the same bits, so A keeps its value while H, N and
                ' Cy are still forced.
                MSG &= "(値は変わらず、Cyが0になります。)" & vbCrLf
                MSG &= vbCrLf
                MSG &= "A ← A AND A" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■AND 真理値表" & vbCrLf
                MSG &= "A B OUT" & vbCrLf
                MSG &= "0 0  0" & vbCrLf
                MSG &= "0 1  0" & vbCrLf
                MSG &= "1 0  0" & vbCrLf
                MSG &= "1 1  1" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  A,#$55 ; A=(01010101) 55" & vbCrLf
                ' This comment-only line stands where the other AND examples load the second
                ' operand. For AND A that operand is A itself, so it repeats 55.
                MSG &= "           ; A=(01010101) 55" & vbCrLf
                ' AND A leaves A unchanged and forces Cy=0. 55 = 01010101 has four set bits, an
                ' even count, so P=1.
                MSG &= "AND A      ; A=(01010101) 55 (S=0 Z=0 H=1 P=1 N=0 Cy=0)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG &= "*：*：-：1：-：*：0： 0：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG &= "Cy[bit8繰上がりなし：C=0、bit8繰上がりあり：C=1]" & vbCrLf

            Case "A8", "A9", "AA", "AB", "AC", "AD"

                MSG = "■XOR " & NEM2 & vbCrLf
                MSG &= "「Aレジスタ」と「" & NEM2 & "レジスタ」をXOR演算します。" & vbCrLf
                MSG &= "結果を「Aレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "A ← A XOR " & NEM2 & vbCrLf
                MSG &= vbCrLf
                MSG &= "■XOR 真理値表" & vbCrLf
                MSG &= "A B OUT" & vbCrLf
                MSG &= "0 0  0" & vbCrLf
                MSG &= "0 1  1" & vbCrLf
                MSG &= "1 0  1" & vbCrLf
                ' XOR gives 1 only where the inputs differ, so XOR with 01 flips bit 0 and keeps
                ' the rest.
                MSG &= "1 1  0" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  A,#$55 ; A=(01010101) 55" & vbCrLf
                MSG &= "LD  " & NEM2 & ",#$01 ; " & NEM2 & "=(00000001) 01" & vbCrLf
                ' 55 XOR 01 = 54 = 01010100. Three set bits is an odd count, so P=0.
                MSG &= "XOR " & NEM2 & "      ; A=(01010100) 54 (S=0 Z=0 H=0 P=0 N=0 Cy=0)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                ' XOR forces H, N and Cy to 0; only S, Z and P follow the result.
                MSG &= "*：*：-：0：-：*：0： 0：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG &= "Cy[bit8繰上がりなし：C=0、bit8繰上がりあり：C=1]" & vbCrLf

            Case "AE"

                MSG = "■XOR (HL)" & vbCrLf
                MSG &= "「Aレジスタ」と「HLレジスタのメモリ」をXOR演算します。" & vbCrLf
                MSG &= "結果を「Aレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "A ← A XOR (HL)" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■XOR 真理値表" & vbCrLf
                MSG &= "A B OUT" & vbCrLf
                MSG &= "0 0  0" & vbCrLf
                MSG &= "0 1  1" & vbCrLf
                MSG &= "1 0  1" & vbCrLf
                MSG &= "1 1  0" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  HL,#$C000 ; HL=C000" & vbCrLf
                MSG &= "LD  A,#$55    ; A=    (01010101) 55" & vbCrLf
                MSG &= "LD  (HL),#$01 ; $C000=(00000001) 01" & vbCrLf
                ' 55 XOR 01 = 54, as in the register form.
                MSG &= "XOR (HL)      ; A=    (01010100) 54 (S=0 Z=0 H=0 P=0 N=0 Cy=0)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG &= "*：*：-：0：-：*：0： 0：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG &= "Cy[bit8繰上がりなし：C=0、bit8繰上がりあり：C=1]" & vbCrLf

            Case "AF"

                MSG = "■XOR A" & vbCrLf
                MSG &= "「Aレジスタ」と「Aレジスタ」をXOR演算します。" & vbCrLf
                MSG &= "結果を「Aレジスタ」へ返します。" & vbCrLf
                ' Every bit equals itself, so every XOR bit is 0. XOR A is a one-byte way to clear
                ' A and Cy together.
                MSG &= "(結果は0になります。Cyも0になります。)" & vbCrLf
                MSG &= vbCrLf
                MSG &= "A ← A XOR A" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■XOR 真理値表" & vbCrLf
                MSG &= "A B OUT" & vbCrLf
                MSG &= "0 0  0" & vbCrLf
                MSG &= "0 1  1" & vbCrLf
                MSG &= "1 0  1" & vbCrLf
                MSG &= "1 1  0" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  A,#$55 ; A=(01010101) 55" & vbCrLf
                MSG &= "           ; A=(01010101) 55" & vbCrLf
                ' A XOR A is 00 for any A, so Z=1 and P=1 (zero set bits counts as even). That is
                ' why the flag row below shows fixed values.
                MSG &= "XOR A      ; A=(00000000) 00 (S=0 Z=1 H=0 P=1 N=0 Cy=0)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG &= "0：1：-：0：-：1：0： 0：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG &= "Cy[bit8繰上がりなし：C=0、bit8繰上がりあり：C=1]" & vbCrLf

            Case "B0", "B1", "B2", "B3", "B4", "B5"

                MSG = "■OR " & NEM2 & vbCrLf
                MSG &= "「Aレジスタ」と「" & NEM2 & "レジスタ」をOR演算します。" & vbCrLf
                MSG &= "結果を「Aレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "A ← A OR " & NEM2 & vbCrLf
                MSG &= vbCrLf
                MSG &= "■OR 真理値表" & vbCrLf
                MSG &= "A B OUT" & vbCrLf
                MSG &= "0 0  0" & vbCrLf
                MSG &= "0 1  1" & vbCrLf
                MSG &= "1 0  1" & vbCrLf
                ' OR gives 0 only in the 0-0 row, so ORing with 02 sets bit 1 and keeps every
                ' other bit.
                MSG &= "1 1  1" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  A,#$55 ; A=(01010101) 55" & vbCrLf
                MSG &= "LD  " & NEM2 & ",#$02 ; " & NEM2 & "=(00000010) 02" & vbCrLf
                ' 55 OR 02 = 57 = 01010111. Five set bits is an odd count, so P=0.
                MSG &= "OR  " & NEM2 & "      ; A=(01010111) 57 (S=0 Z=0 H=0 P=0 N=0 Cy=0)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                ' Same forced values as XOR: H, N and Cy are 0, while S, Z and P follow the
                ' result.
                MSG &= "*：*：-：0：-：*：0： 0：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG &= "Cy[bit8繰上がりなし：C=0、bit8繰上がりあり：C=1]" & vbCrLf

            Case "B6"

                MSG = "■OR (HL)" & vbCrLf
                MSG &= "「Aレジスタ」と「HLレジスタのメモリ」をOR演算します。" & vbCrLf
                MSG &= "結果を「Aレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "A ← A OR (HL)" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■OR 真理値表" & vbCrLf
                MSG &= "A B OUT" & vbCrLf
                MSG &= "0 0  0" & vbCrLf
                MSG &= "0 1  1" & vbCrLf
                MSG &= "1 0  1" & vbCrLf
                MSG &= "1 1  1" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  HL,#$C000 ; HL=C000" & vbCrLf
                MSG &= "LD  A,#$55    ; A=    (01010101) 55" & vbCrLf
                MSG &= "LD  (HL),#$02 ; $C000=(00000010) 02" & vbCrLf
                ' 55 OR 02 = 57, as in the register form.
                MSG &= "OR  (HL)      ; A=    (01010111) 57 (S=0 Z=0 H=0 P=0 N=0 Cy=0)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG &= "*：*：-：0：-：*：0： 0：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG &= "Cy[bit8繰上がりなし：C=0、bit8繰上がりあり：C=1]" & vbCrLf

            Case "B7"

                MSG = "■OR A" & vbCrLf
                MSG &= "「Aレジスタ」と「Aレジスタ」をOR演算します。" & vbCrLf
                MSG &= "結果を「Aレジスタ」へ返します。" & vbCrLf
                MSG &= "(値は変わらず、Cyが0になります。)" & vbCrLf
                MSG &= vbCrLf
                MSG &= "A ← A OR A" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■OR 真理値表" & vbCrLf
                MSG &= "A B OUT" & vbCrLf
                MSG &= "0 0  0" & vbCrLf
                MSG &= "0 1  1" & vbCrLf
                MSG &= "1 0  1" & vbCrLf
                MSG &= "1 1  1" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  A,#$55 ; A=(01010101) 55" & vbCrLf
                MSG &= "           ; A=(01010101) 55" & vbCrLf
                ' 55 has four set bits, an even count, so P=1. A and Cy come out as for AND A, but
                ' H=0, as in every OR.
                MSG &= "OR A       ; A=(01010101) 55 (S=0 Z=0 H=0 P=1 N=0 Cy=0)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG &= "*：*：-：0：-：*：0： 0：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG &= "Cy[bit8繰上がりなし：C=0、bit8繰上がりあり：C=1]" & vbCrLf

            Case "B8", "B9", "BA", "BB", "BC", "BD"

                MSG = "■CP " & NEM2 & vbCrLf
                MSG &= "「Aレジスタ」から「" & NEM2 & "レジスタ」を減算します。" & vbCrLf
                ' CP computes the subtraction only for its flags, so A still holds its value for
                ' the next comparison.
                MSG &= "結果をフラグへ返します。(フラグのみ変化)" & vbCrLf
                MSG &= vbCrLf
                ' CP computes A minus the operand only to set the flags; A keeps its value. That
                ' is why the examples follow it with a conditional jump.
                MSG &= "[S Z H V N Cy] ← A - " & NEM2 & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例1" & vbCrLf
                MSG &= "LD  A,#$55    ; A=55" & vbCrLf
                MSG &= "LD  " & NEM2 & ",#$55    ; " & NEM2 & "=55" & vbCrLf
                ' 55-55=00, so Z=1 and the JP Z branch is taken.
                MSG &= "CP  " & NEM2 & "         ; (A-" & NEM2 & "=55-55=0) [S=0 Z=1 H=0 V=0 N=1 Cy=0]" & vbCrLf
                ' JP Z tests the Z left by CP. Since A still holds 55, the same A could be
                ' compared again with another value.
                MSG &= "JP  Z,$A000   ; Z=1なので、$A000にジャンプします。" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= "■例2" & vbCrLf
                MSG &= "LD  A,#$55    ; A=55" & vbCrLf
                MSG &= "LD  " & NEM2 & ",#$60    ; A=60" & vbCrLf
                ' 55-60 needs a borrow: 155-60=F5. So Cy=1, and bit 7 of F5 gives S=1.
                MSG &= "CP  " & NEM2 & "         ; (A-" & NEM2 & "=55-60=F5) [S=1 Z=0 H=0 V=0 N=1 Cy=1]" & vbCrLf
                ' JP C is taken because A (55) is below the operand (60). CP sets Cy when A is the
                ' smaller, which is how an unsigned less-than is tested.
                MSG &= "JP  C,$A000   ; Cy=1なので、$A000にジャンプします。" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                ' N is always 1 for CP because it is a subtraction; the other columns follow A
                ' minus the operand.
                MSG &= "*：*：-：*：-：*：1： *：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "V [結果が$7F-80をまたがない：V=0、結果が$7F-80をまたぐ：V=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG &= "Cy[bit8繰上がりなし：C=0、bit8繰上がりあり：C=1]" & vbCrLf

            Case "BE"

                MSG = "■CP (HL)" & vbCrLf
                MSG &= "「Aレジスタ」から「HLレジスタのメモリ」を減算します。" & vbCrLf
                MSG &= "結果をフラグへ返します。(フラグのみ変化)" & vbCrLf
                MSG &= vbCrLf
                MSG &= "[S Z H V N Cy] ← A - (HL)" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例1" & vbCrLf
                MSG &= "LD  HL,#$C000 ; HL=C000" & vbCrLf
                MSG &= "LD  A,#$55    ; A=55" & vbCrLf
                MSG &= "LD  (HL),#$55 ; $C000=55" & vbCrLf
                ' The same numbers as CP r, with the operand read through HL from $C000.
                MSG &= "CP  (HL)      ; (A-(HL)=55-55=0) [S=0 Z=1 H=0 V=0 N=1 Cy=0]" & vbCrLf
                MSG &= "JP  Z,$A000   ; Z=1なので、$A000にジャンプします。" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= "■例2" & vbCrLf
                MSG &= "LD  HL,#$C000 ; HL=C000" & vbCrLf
                MSG &= "LD  A,#$55    ; A=55" & vbCrLf
                MSG &= "LD  (HL),#$60 ; $C000=60" & vbCrLf
                ' 55-60 borrows and gives F5, so Cy=1, as in the register form.
                MSG &= "CP  (HL)      ; (A-(HL)=55-60=F5) [S=1 Z=0 H=0 V=0 N=1 Cy=1]" & vbCrLf
                MSG &= "JP  C,$A000   ; Cy=1なので、$A000にジャンプします。" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                MSG &= "*：*：-：*：-：*：1： *：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "V [結果が$7F-80をまたがない：V=0、結果が$7F-80をまたぐ：V=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG &= "Cy[bit8繰上がりなし：C=0、bit8繰上がりあり：C=1]" & vbCrLf

            Case "BF"

                MSG = "■CP A" & vbCrLf
                MSG &= "「Aレジスタ」から「Aレジスタ」を減算します。" & vbCrLf
                MSG &= "結果をフラグへ返します。(フラグのみ変化)" & vbCrLf
                MSG &= vbCrLf
                MSG &= "[S Z H V N Cy] ← A - A" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  A,#$55  ; A=55" & vbCrLf
                ' A-A is 00, so Z=1 for any A, and the JP Z below is always taken.
                MSG &= "CP  A       ; (A-A=55-55=0) [S=0 Z=1 H=0 V=0 N=1 Cy=0]" & vbCrLf
                MSG &= "JP  Z,$A000 ; Z=1なので、$A000にジャンプします。" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                ' CP A always subtracts a value from itself, so every flag in this row is fixed.
                MSG &= "0：1：-：0：-：0：1： 0：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "V [結果が$7F-80をまたがない：V=0、結果が$7F-80をまたぐ：V=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG &= "Cy[bit8繰上がりなし：C=0、bit8繰上がりあり：C=1]" & vbCrLf

            Case "C0"

                MSG = "■RET " & NEM2 & vbCrLf
                ' A conditional return tests Z only and changes no flag.
                MSG &= "演算結果が0以外(ゼロフラグZ=0)なら、戻ります。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD   A,#$01 ; A=01" & vbCrLf
                MSG &= "LD   B,#$02 ; B=02" & vbCrLf
                ' 01+02=03 is not zero, so Z=0 and RET NZ returns.
                MSG &= "ADD  A,B    ; A=01+02=03 (Z=0)" & vbCrLf
                MSG &= "RET  NZ     ; Z=0なのでリターンします" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "C1"

                MSG = "■POP " & NEM2 & vbCrLf
                MSG &= "「BCレジスタ」を「SP(スタックポイント)のメモリ」から取り出します。" & vbCrLf
                MSG &= vbCrLf
                ' POP reads the low byte from (SP) and the high byte from (SP + 1), then raises SP
                ' by 2. In the example, POP BC at SP=BFFC takes C=33 from BFFC and B=22 from BFFD,
                ' leaving SP=BFFE.
                MSG &= "B ← (SP + 1)" & vbCrLf
                MSG &= "C ← (SP)" & vbCrLf
                ' SP rises by 2 after the two reads, so the next POP reads the pair pushed before
                ' this one.
                MSG &= "SP ← SP + 2" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                ' The same example program and memory dump appear under C1, C5, D1, D5, E1, E5, F1
                ' and F5. An edit to one copy has to be repeated in the other seven to keep them
                ' matching.
                MSG &= "LD SP,#$C000 ; SP=C000" & vbCrLf
                MSG &= "LD A,#$00    ; A=00" & vbCrLf
                ' The (フラグ) line is not an instruction. It records that F holds 11 at this point,
                ' the value PUSH AF later writes at $BFFE.
                MSG &= "(フラグ)     ; F=11" & vbCrLf
                MSG &= "LD BC,#$2233 ; BC=2233 (B=22 C=33)" & vbCrLf
                MSG &= "LD DE,#$4455 ; DE=4455 (D=44 E=55)" & vbCrLf
                MSG &= "LD HL,#$6677 ; HL=6677 (H=66 L=77)" & vbCrLf
                ' IX and IY are pushed after HL, so their bytes sit below HL's: BFF6–BFF7 for IX
                ' and BFF4–BFF5 for IY.
                MSG &= "LD IX,#$8899 ; IX=8899 (IXH=88 IXL=99)" & vbCrLf
                MSG &= "LD IY,#$AABB ; IY=AABB (IYH=AA IYL=BB)" & vbCrLf
                MSG &= vbCrLf
                ' Each PUSH writes the high byte at SP-1 and the low byte at SP-2, then lowers SP
                ' by 2. From SP=C000, PUSH AF puts A at BFFF and F at BFFE and leaves SP=BFFE.
                MSG &= "PUSH AF      ; A -> $BFFF=00  F -> $BFFE=11  SP=BFFE" & vbCrLf
                MSG &= "PUSH BC      ; B -> $BFFD=22  C -> $BFFC=33  SP=BFFC" & vbCrLf
                MSG &= "PUSH DE      ; D -> $BFFB=44  E -> $BFFA=55  SP=BFFA" & vbCrLf
                MSG &= "PUSH HL      ; H -> $BFF9=66  L -> $BFF8=77  SP=BFF8" & vbCrLf
                MSG &= "PUSH IX      ; IXH->$BFF7=88  IXL->$BFF6=99  SP=BFF6" & vbCrLf
                MSG &= "PUSH IY      ; IYH->$BFF5=AA  IYL->$BFF4=BB  SP=BFF4" & vbCrLf
                ' (処理) is not an instruction; it marks where the routine's own work would go
                ' between saving and restoring the registers.
                MSG &= "(処理)       ;" & vbCrLf
                ' The POPs run in the reverse order of the PUSHes, IY first. Each pair returns to
                ' the register it came from, and SP ends back at C000.
                MSG &= "POP  IY      ; $BFF4->IYL=BB  $BFF5->IYH=AA  SP=BFF6" & vbCrLf
                MSG &= "POP  IX      ; $BFF6->IXL=99  $BFF7->IXH=88  SP=BFF8" & vbCrLf
                MSG &= "POP  HL      ; $BFF8 -> L=77  $BFF9 -> H=66  SP=BFFA" & vbCrLf
                MSG &= "POP  DE      ; $BFFA -> E=55  $BFFB -> D=44  SP=BFFC" & vbCrLf
                MSG &= "POP  BC      ; $BFFC -> C=33  $BFFD -> B=22  SP=BFFE" & vbCrLf
                MSG &= "POP  AF      ; $BFFE -> F=11  $BFFF -> A=00  SP=C000" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                ' This dump shows row BFF0. Columns 04–0F hold the twelve pushed bytes, and the
                ' lowest address, BFF4, holds the last byte pushed (IY low, BB).
                MSG &= "     00 01 02 03 04 05 06 07 08 09 0A 0B 0C 0D 0E 0F" & vbCrLf
                ' Read left to right, this row gives the bytes in ascending address order, which
                ' is the reverse of push order: BB at BFF4 is the last byte pushed and 00 at BFFF
                ' the first.
                MSG &= "BFF0 -- -- -- -- BB AA 99 88 77 66 55 44 33 22 11 00" & vbCrLf
                MSG &= "                 ↑ ↑ ↑ ↑ ↑ ↑ ↑ ↑ ↑ ↑ ↑ ↑" & vbCrLf
                ' YL, YH, XL and XH abbreviate the halves of IY and IX. Each label sits under the
                ' byte it names.
                MSG &= "                 YL YH XL XH  L  H  E  D  C  B  F  A" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "C2"

                MSG = "■JP " & NEM2 & vbCrLf
                MSG &= "演算結果が0以外(ゼロフラグZ=0)なら、" & vbCrLf
                ' The jump target is the third byte followed by the second. CODE "C2 00 10" prints
                ' $1000.
                MSG &= "「$" & CODE62_ST & CODE32_ST & "」にジャンプします。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD   A,#$01   ; A=01" & vbCrLf
                MSG &= "LD   B,#$02   ; B=02" & vbCrLf
                MSG &= "ADD  A,B      ; A=01+02=03 (Z=0)" & vbCrLf
                ' 01+02=03 gives Z=0, so the NZ jump is taken to the fixed example target $1000.
                MSG &= "JP   NZ,$1000 ; Z=0なので$1000にジャンプします" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf


            Case "C3"


                MSG = "■JP " & NEM2 & vbCrLf
                ' Unconditional JP nn: the same byte order, with no flag test and no flag change.
                MSG &= "「$" & CODE62_ST & CODE32_ST & "」にジャンプします。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "C4"

                MSG = "■CALL " & NEM2 & vbCrLf
                MSG &= "演算結果が0以外(ゼロフラグZ=0)なら、" & vbCrLf
                ' The call target uses the same third-then-second byte order as JP.
                MSG &= "「$" & CODE62_ST & CODE32_ST & "」を呼び出します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD   A,#$01   ; A=01" & vbCrLf
                MSG &= "LD   B,#$02   ; B=02" & vbCrLf
                MSG &= "ADD  A,B      ; A=01+02=03 (Z=0)" & vbCrLf
                ' Same sum as the JP NZ example. Z=0, so the call is made and the return address
                ' is pushed.
                MSG &= "CALL NZ,$1000 ; Z=0なので$1000を呼び出します" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "C5"

                MSG = "■PUSH " & NEM2 & vbCrLf
                MSG &= "「BCレジスタ」を「SP(スタックポイント)のメモリ」に格納します。" & vbCrLf
                MSG &= vbCrLf
                ' PUSH writes the high half first, at SP-1, then the low half at SP-2, and only
                ' then lowers SP. In the example SP=BFFE after PUSH AF, so B goes to BFFD and C to
                ' BFFC.
                MSG &= "(SP - 1) ← B" & vbCrLf
                MSG &= "(SP - 2) ← C" & vbCrLf
                MSG &= " SP ← SP - 2" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD SP,#$C000 ; SP=C000" & vbCrLf
                MSG &= "LD A,#$00    ; A=00" & vbCrLf
                MSG &= "(フラグ)     ; F=11" & vbCrLf
                MSG &= "LD BC,#$2233 ; BC=2233 (B=22 C=33)" & vbCrLf
                MSG &= "LD DE,#$4455 ; DE=4455 (D=44 E=55)" & vbCrLf
                MSG &= "LD HL,#$6677 ; HL=6677 (H=66 L=77)" & vbCrLf
                MSG &= "LD IX,#$8899 ; IX=8899 (IXH=88 IXL=99)" & vbCrLf
                MSG &= "LD IY,#$AABB ; IY=AABB (IYH=AA IYL=BB)" & vbCrLf
                MSG &= vbCrLf
                MSG &= "PUSH AF      ; A -> $BFFF=00  F -> $BFFE=11  SP=BFFE" & vbCrLf
                MSG &= "PUSH BC      ; B -> $BFFD=22  C -> $BFFC=33  SP=BFFC" & vbCrLf
                MSG &= "PUSH DE      ; D -> $BFFB=44  E -> $BFFA=55  SP=BFFA" & vbCrLf
                MSG &= "PUSH HL      ; H -> $BFF9=66  L -> $BFF8=77  SP=BFF8" & vbCrLf
                MSG &= "PUSH IX      ; IXH->$BFF7=88  IXL->$BFF6=99  SP=BFF6" & vbCrLf
                MSG &= "PUSH IY      ; IYH->$BFF5=AA  IYL->$BFF4=BB  SP=BFF4" & vbCrLf
                MSG &= "(処理)       ;" & vbCrLf
                MSG &= "POP  IY      ; $BFF4->IYL=BB  $BFF5->IYH=AA  SP=BFF6" & vbCrLf
                MSG &= "POP  IX      ; $BFF6->IXL=99  $BFF7->IXH=88  SP=BFF8" & vbCrLf
                MSG &= "POP  HL      ; $BFF8 -> L=77  $BFF9 -> H=66  SP=BFFA" & vbCrLf
                MSG &= "POP  DE      ; $BFFA -> E=55  $BFFB -> D=44  SP=BFFC" & vbCrLf
                MSG &= "POP  BC      ; $BFFC -> C=33  $BFFD -> B=22  SP=BFFE" & vbCrLf
                MSG &= "POP  AF      ; $BFFE -> F=11  $BFFF -> A=00  SP=C000" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "     00 01 02 03 04 05 06 07 08 09 0A 0B 0C 0D 0E 0F" & vbCrLf
                MSG &= "BFF0 -- -- -- -- BB AA 99 88 77 66 55 44 33 22 11 00" & vbCrLf
                MSG &= "                 ↑ ↑ ↑ ↑ ↑ ↑ ↑ ↑ ↑ ↑ ↑ ↑" & vbCrLf
                MSG &= "                 YL YH XL XH  L  H  E  D  C  B  F  A" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "C6"

                MSG = "■ADD " & NEM2 & vbCrLf
                ' The immediate shown here is cut from NEM2, positions 2–3, not taken from
                ' CODE32_ST. NEM2 needs at least four characters.
                MSG &= "「Aレジスタ」に「即値" & NEM2.Substring(2, 2) & "」を加算します。" & vbCrLf
                MSG &= "結果を「Aレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "A ← A + 即値" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  A,#$25 ; A=25" & vbCrLf
                ' The example adds the same 78 to 25 as the ADD r form, so the result 9D and the
                ' flags match.
                MSG &= "ADD #$78   ; A=9D (S=1 Z=0 H=0 V=1 N=0 Cy=0)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                MSG &= "*：*：-：*：-：*：0： *：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "V [結果が$7F-80をまたがない：V=0、結果が$7F-80をまたぐ：V=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG &= "Cy[bit8繰上がりなし：C=0、bit8繰上がりあり：C=1]" & vbCrLf

            Case "C7"

                ' RST is a one-byte call to a fixed address, so no operand byte is read. The
                ' target is written into the text of each RST case.
                MSG = "■RST " & NEM2 & vbCrLf
                ' Each RST target equals the opcode AND 38 hex. C7 gives 0000, CF gives 0008, D7
                ' gives 0010, up to FF giving 0038. Worked: CF = 11001111, AND 00111000, gives
                ' 00001000 = 08.
                MSG &= "「$0000」を呼び出します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "C8"

                MSG = "■RET " & NEM2 & vbCrLf
                MSG &= "演算結果が0(ゼロフラグZ=1)なら、戻ります。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD   A,#$01 ; A=01" & vbCrLf
                MSG &= "LD   B,#$FF ; B=FF" & vbCrLf
                ' 01+FF=100. The low byte 00 gives Z=1, so the return is taken.
                MSG &= "ADD  A,B    ; A=01+FF=00 (Z=1)" & vbCrLf
                ' 01+FF leaves 00 with Z=1, so RET Z returns.
                MSG &= "RET  Z      ; Z=1なのでリターンします" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "C9"

                MSG = "■RET" & vbCrLf
                ' RET takes its return address from the stack and has no operand bytes, so no CODE
                ' field is read.
                MSG &= "リターンします。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "CA"

                MSG = "■JP " & NEM2 & vbCrLf
                MSG &= "演算結果が0(ゼロフラグZ=1)なら、" & vbCrLf
                ' Same target cut as JP NZ. CODE "CA 34 12" prints $1234.
                MSG &= "「$" & CODE62_ST & CODE32_ST & "」にジャンプします。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD   A,#$01  ; A=01" & vbCrLf
                MSG &= "LD   B,#$FF  ; B=FF" & vbCrLf
                ' 01+FF=100. Only 00 remains, so Z=1 and JP Z is taken.
                MSG &= "ADD  A,B     ; A=01+FF=00 (Z=1)" & vbCrLf
                MSG &= "JP   Z,$1000 ; Z=1なので$1000にジャンプします" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "CB"

                ' This branch assigns nothing to MSG. The text displayed after the Select is
                ' whatever MSG holds once CB() returns.
                CB()

            Case "CC"

                MSG = "■CALL " & NEM2 & vbCrLf
                MSG &= "演算結果が0(ゼロフラグZ=1)なら、" & vbCrLf
                MSG &= "「$" & CODE62_ST & CODE32_ST & "」を呼び出します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD   A,#$01  ; A=01" & vbCrLf
                MSG &= "LD   B,#$FF  ; B=FF" & vbCrLf
                MSG &= "ADD  A,B     ; A=01+FF=00 (Z=1)" & vbCrLf
                ' Z=1 after the wrap, so the call is made to the fixed example target $1000.
                MSG &= "CALL Z,$1000 ; Z=1なので$1000を呼び出します" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "CD"


                MSG = "■CALL " & NEM2 & vbCrLf
                ' Unconditional CALL uses the same third-then-second byte order. CODE "CD 00 40"
                ' prints $4000.
                MSG &= "「$" & CODE62_ST & CODE32_ST & "」を呼び出します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "CE"


                MSG = "■ADC " & NEM2 & vbCrLf
                ' The immediate is cut from NEM2 as in ADD (C6), so NEM2 again needs at least four
                ' characters.
                MSG &= "「Aレジスタ」と「即値" & NEM2.Substring(2, 2) & "」と「キャリーフラグ(Cy)」を加算します。" & vbCrLf
                MSG &= "結果を「Aレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "A ← A + 即値 + Cy" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例1 実行前のキャリーが0の場合" & vbCrLf
                MSG &= "LD  A,#$25 ; A=25" & vbCrLf
                MSG &= "OR  A      ; (Aの値を変えずキャリーを0)" & vbCrLf
                ' 25+78+0=9D with Cy cleared first. Example 2 adds the carry and gets 9E.
                MSG &= "ADC #$78   ; A=9D (S=1 Z=0 H=0 V=1 N=0 Cy=0)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= "■例2 実行前のキャリーが1の場合" & vbCrLf
                MSG &= "LD  A,#$25 ; A=25" & vbCrLf
                MSG &= "SCF        ; (キャリーを1)" & vbCrLf
                MSG &= "ADC #$78   ; A=9E (S=1 Z=0 H=0 V=1 N=0 Cy=0)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                MSG &= "*：*：-：*：-：*：0： *：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "V [結果が$7F-80をまたがない：V=0、結果が$7F-80をまたぐ：V=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG &= "Cy[bit8繰上がりなし：C=0、bit8繰上がりあり：C=1]" & vbCrLf

            Case "CF"

                MSG = "■RST " & NEM2 & vbCrLf
                ' CF AND 38 gives 08, matching the $0008 printed here.
                MSG &= "「$0008」を呼び出します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

                '--------------------------------------------------------------------

            Case "D0"

                MSG = "■RET " & NEM2 & vbCrLf
                ' Cy=0 covers both an addition without a carry and a subtraction without a borrow.
                MSG &= "演算結果が桁上(下)がりなし(キャリーフラグCy=0)なら、リターンします。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD   A,#$80 ; A=80" & vbCrLf
                MSG &= "LD   B,#$7F ; B=7F" & vbCrLf
                ' 80+7F=FF fits in eight bits, so Cy=0 and the NC branch is taken.
                MSG &= "ADD  A,B    ; A=80+7F=FF (Cy=0)" & vbCrLf
                ' 80+7F=FF leaves Cy=0, so RET NC returns.
                MSG &= "RET  NC     ; Cy=0なのでリターンします" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "D1"

                MSG = "■POP " & NEM2 & vbCrLf
                MSG &= "「DEレジスタ」を「SP(スタックポイント)のメモリ」から取り出します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "D ← (SP + 1)" & vbCrLf
                MSG &= "E ← (SP)" & vbCrLf
                MSG &= "SP ← SP + 2" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD SP,#$C000 ; SP=C000" & vbCrLf
                MSG &= "LD A,#$00    ; A=00" & vbCrLf
                MSG &= "(フラグ)     ; F=11" & vbCrLf
                MSG &= "LD BC,#$2233 ; BC=2233 (B=22 C=33)" & vbCrLf
                MSG &= "LD DE,#$4455 ; DE=4455 (D=44 E=55)" & vbCrLf
                MSG &= "LD HL,#$6677 ; HL=6677 (H=66 L=77)" & vbCrLf
                MSG &= "LD IX,#$8899 ; IX=8899 (IXH=88 IXL=99)" & vbCrLf
                MSG &= "LD IY,#$AABB ; IY=AABB (IYH=AA IYL=BB)" & vbCrLf
                MSG &= vbCrLf
                MSG &= "PUSH AF      ; A -> $BFFF=00  F -> $BFFE=11  SP=BFFE" & vbCrLf
                MSG &= "PUSH BC      ; B -> $BFFD=22  C -> $BFFC=33  SP=BFFC" & vbCrLf
                MSG &= "PUSH DE      ; D -> $BFFB=44  E -> $BFFA=55  SP=BFFA" & vbCrLf
                MSG &= "PUSH HL      ; H -> $BFF9=66  L -> $BFF8=77  SP=BFF8" & vbCrLf
                MSG &= "PUSH IX      ; IXH->$BFF7=88  IXL->$BFF6=99  SP=BFF6" & vbCrLf
                MSG &= "PUSH IY      ; IYH->$BFF5=AA  IYL->$BFF4=BB  SP=BFF4" & vbCrLf
                MSG &= "(処理)       ;" & vbCrLf
                MSG &= "POP  IY      ; $BFF4->IYL=BB  $BFF5->IYH=AA  SP=BFF6" & vbCrLf
                MSG &= "POP  IX      ; $BFF6->IXL=99  $BFF7->IXH=88  SP=BFF8" & vbCrLf
                MSG &= "POP  HL      ; $BFF8 -> L=77  $BFF9 -> H=66  SP=BFFA" & vbCrLf
                MSG &= "POP  DE      ; $BFFA -> E=55  $BFFB -> D=44  SP=BFFC" & vbCrLf
                MSG &= "POP  BC      ; $BFFC -> C=33  $BFFD -> B=22  SP=BFFE" & vbCrLf
                MSG &= "POP  AF      ; $BFFE -> F=11  $BFFF -> A=00  SP=C000" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "     00 01 02 03 04 05 06 07 08 09 0A 0B 0C 0D 0E 0F" & vbCrLf
                MSG &= "BFF0 -- -- -- -- BB AA 99 88 77 66 55 44 33 22 11 00" & vbCrLf
                MSG &= "                 ↑ ↑ ↑ ↑ ↑ ↑ ↑ ↑ ↑ ↑ ↑ ↑" & vbCrLf
                MSG &= "                 YL YH XL XH  L  H  E  D  C  B  F  A" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "D2"

                MSG = "■JP " & NEM2 & vbCrLf
                MSG &= "演算結果が桁上(下)がりなし(キャリーフラグCy=0)なら、" & vbCrLf
                ' Same target cut as the other JP cases. CODE "D2 00 10" prints $1000.
                MSG &= "「$" & CODE62_ST & CODE32_ST & "」にジャンプします。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD   A,#$80   ; A=80" & vbCrLf
                MSG &= "LD   B,#$7F   ; B=7F" & vbCrLf
                ' 80+7F=FF without a carry, so Cy=0 and JP NC is taken.
                MSG &= "ADD  A,B      ; A=80+7F=FF (Cy=0)" & vbCrLf
                MSG &= "JP   NC,$1000 ; Cy=0なので$1000にジャンプします" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "D3"

                MSG = "■D3 " & NEM2 & vbCrLf
                ' This opcode is marked as having no instruction. The heading repeats the opcode
                ' because there is no mnemonic; DB, DD, E3, E4, EB, EC, F4, FC and FD use the same
                ' text.
                MSG &= "(ゲームボーイ 未定義)" & vbCrLf

            Case "D4"

                MSG = "■CALL " & NEM2 & vbCrLf
                MSG &= "演算結果が桁上(下)がりなし(キャリーフラグCy=0)なら、" & vbCrLf
                MSG &= "「$" & CODE62_ST & CODE32_ST & "」を呼び出します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD   A,#$80   ; A=80" & vbCrLf
                MSG &= "LD   B,#$7F   ; B=7F" & vbCrLf
                ' Same sum as the JP NC example. Cy=0, so the call to $1000 is made.
                MSG &= "ADD  A,B      ; A=80+7F=FF (Cy=0)" & vbCrLf
                MSG &= "CALL NC,$1000 ; Cy=0なので$1000を呼び出します" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "D5"

                MSG = "■PUSH " & NEM2 & vbCrLf
                MSG &= "「DEレジスタ」を「SP(スタックポイント)のメモリ」に格納します。" & vbCrLf
                MSG &= vbCrLf
                ' For PUSH DE, D goes to the higher address and E to the lower one, the same
                ' high-first order as PUSH BC.
                MSG &= "(SP - 1) ← D" & vbCrLf
                MSG &= "(SP - 2) ← E" & vbCrLf
                MSG &= " SP ← SP - 2" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD SP,#$C000 ; SP=C000" & vbCrLf
                MSG &= "LD A,#$00    ; A=00" & vbCrLf
                MSG &= "(フラグ)     ; F=11" & vbCrLf
                MSG &= "LD BC,#$2233 ; BC=2233 (B=22 C=33)" & vbCrLf
                MSG &= "LD DE,#$4455 ; DE=4455 (D=44 E=55)" & vbCrLf
                MSG &= "LD HL,#$6677 ; HL=6677 (H=66 L=77)" & vbCrLf
                MSG &= "LD IX,#$8899 ; IX=8899 (IXH=88 IXL=99)" & vbCrLf
                MSG &= "LD IY,#$AABB ; IY=AABB (IYH=AA IYL=BB)" & vbCrLf
                MSG &= vbCrLf
                MSG &= "PUSH AF      ; A -> $BFFF=00  F -> $BFFE=11  SP=BFFE" & vbCrLf
                MSG &= "PUSH BC      ; B -> $BFFD=22  C -> $BFFC=33  SP=BFFC" & vbCrLf
                MSG &= "PUSH DE      ; D -> $BFFB=44  E -> $BFFA=55  SP=BFFA" & vbCrLf
                MSG &= "PUSH HL      ; H -> $BFF9=66  L -> $BFF8=77  SP=BFF8" & vbCrLf
                MSG &= "PUSH IX      ; IXH->$BFF7=88  IXL->$BFF6=99  SP=BFF6" & vbCrLf
                MSG &= "PUSH IY      ; IYH->$BFF5=AA  IYL->$BFF4=BB  SP=BFF4" & vbCrLf
                MSG &= "(処理)       ;" & vbCrLf
                MSG &= "POP  IY      ; $BFF4->IYL=BB  $BFF5->IYH=AA  SP=BFF6" & vbCrLf
                MSG &= "POP  IX      ; $BFF6->IXL=99  $BFF7->IXH=88  SP=BFF8" & vbCrLf
                MSG &= "POP  HL      ; $BFF8 -> L=77  $BFF9 -> H=66  SP=BFFA" & vbCrLf
                MSG &= "POP  DE      ; $BFFA -> E=55  $BFFB -> D=44  SP=BFFC" & vbCrLf
                MSG &= "POP  BC      ; $BFFC -> C=33  $BFFD -> B=22  SP=BFFE" & vbCrLf
                MSG &= "POP  AF      ; $BFFE -> F=11  $BFFF -> A=00  SP=C000" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "     00 01 02 03 04 05 06 07 08 09 0A 0B 0C 0D 0E 0F" & vbCrLf
                MSG &= "BFF0 -- -- -- -- BB AA 99 88 77 66 55 44 33 22 11 00" & vbCrLf
                MSG &= "                 ↑ ↑ ↑ ↑ ↑ ↑ ↑ ↑ ↑ ↑ ↑ ↑" & vbCrLf
                MSG &= "                 YL YH XL XH  L  H  E  D  C  B  F  A" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "D6"

                MSG = "■SUB " & NEM2 & vbCrLf
                ' The immediate is cut from NEM2 as in C6, so NEM2 needs at least four characters
                ' here too.
                MSG &= "「Aレジスタ」から「即値" & NEM2.Substring(2, 2) & "」を減算します。" & vbCrLf
                MSG &= "結果を「Aレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "A ← A - 即値" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  A,#$46 ; A=46" & vbCrLf
                ' 46-28=1E, as in SUB r. H=1 comes from the borrow into the low nibble.
                MSG &= "SUB #$28   ; A=1E (S=0 Z=0 H=1 V=0 N=1 Cy=0)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                MSG &= "*：*：-：*：-：*：1： *：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "V [結果が$7F-80をまたがない：V=0、結果が$7F-80をまたぐ：V=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG &= "Cy[bit8繰上がりなし：C=0、bit8繰上がりあり：C=1]" & vbCrLf

            Case "D7"

                MSG = "■RST " & NEM2 & vbCrLf
                ' D7 AND 38: 11010111 AND 00111000 = 00010000, which gives the $0010 printed here.
                MSG &= "「$0010」を呼び出します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "D8"

                MSG = "■RET " & NEM2 & vbCrLf
                MSG &= "演算結果が桁上(下)がり(キャリーフラグCy=1)なら、リターンします。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD   A,#$80 ; A=80" & vbCrLf
                MSG &= "LD   B,#$81 ; B=81" & vbCrLf
                ' 80+81=101. The ninth bit sets Cy=1, so the C branch is taken.
                MSG &= "ADD  A,B    ; A=80+81=01 (Cy=1)" & vbCrLf
                ' 80+81 leaves 01 with Cy=1, so RET C returns.
                MSG &= "RET  C      ; Cy=1なのでリターンします" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "D9"

                MSG = "■RETI " & NEM2 & vbCrLf
                ' RETI returns and re-enables interrupts in one step; no flag changes.
                MSG &= "割り込みからリターンします。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "DA"

                MSG = "■JP " & NEM2 & vbCrLf
                MSG &= "演算結果が桁上(下)がり(キャリーフラグCy=1)なら、" & vbCrLf
                MSG &= "「$" & CODE62_ST & CODE32_ST & "」にジャンプします。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD   A,#$80  ; A=80" & vbCrLf
                MSG &= "LD   B,#$81  ; B=81" & vbCrLf
                ' 80+81=101. The ninth bit sets Cy=1, so JP C is taken.
                MSG &= "ADD  A,B     ; A=80+81=01 (Cy=1)" & vbCrLf
                MSG &= "JP   C,$1000 ; Cy=1なので$1000にジャンプします" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "DB"

                MSG = "■DB " & NEM2 & vbCrLf
                MSG &= "(ゲームボーイ 未定義)" & vbCrLf

            Case "DC"

                MSG = "■CALL " & NEM2 & vbCrLf
                MSG &= "演算結果が桁上(下)がり(キャリーフラグCy=1)なら、" & vbCrLf
                MSG &= "「$" & CODE62_ST & CODE32_ST & "」を呼び出します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD   A,#$80  ; A=80" & vbCrLf
                MSG &= "LD   B,#$81  ; B=81" & vbCrLf
                MSG &= "ADD  A,B     ; A=80+81=01 (Cy=1)" & vbCrLf
                ' Same sum as the JP C example. Cy=1, so the call to $1000 is made.
                MSG &= "CALL C,$1000 ; Cy=1なので$1000を呼び出します" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "DD"

                MSG = "■DD " & NEM2 & vbCrLf
                MSG &= "(ゲームボーイ 未定義)" & vbCrLf

            Case "DE"

                MSG = "■SBC " & NEM2 & vbCrLf
                ' Same NEM2 cut as C6 and CE for the immediate byte.
                MSG &= "「Aレジスタ」から「即値" & NEM2.Substring(2, 2) & "」と「キャリーフラグ(Cy)」を減算します。" & vbCrLf
                MSG &= "結果を「Aレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "A ← A - 即値 - Cy" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例1 実行前のキャリーが0の場合" & vbCrLf
                MSG &= "LD  A,#$46 ; A=46" & vbCrLf
                MSG &= "OR  A      ; (Aの値を変えずキャリーを0)" & vbCrLf
                ' With Cy cleared by OR A, 46-28-0=1E.
                MSG &= "SBC #$28   ; A=1E (S=0 Z=0 H=1 V=0 N=1 Cy=0)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= "■例2 実行前のキャリーが1の場合" & vbCrLf
                MSG &= "LD  A,#$46 ; A=46" & vbCrLf
                MSG &= "SCF        ; (キャリーを1)" & vbCrLf
                ' With Cy set by SCF, 46-28-1=1D, one less than example 1.
                MSG &= "SBC #$28   ; A=1D (S=0 Z=0 H=1 V=0 N=1 Cy=0)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                MSG &= "*：*：-：*：-：*：1： *：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "V [結果が$7F-80をまたがない：V=0、結果が$7F-80をまたぐ：V=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG &= "Cy[bit8繰上がりなし：C=0、bit8繰上がりあり：C=1]" & vbCrLf

            Case "DF"

                MSG = "■RST " & NEM2 & vbCrLf
                ' DF AND 38: 11011111 AND 00111000 = 00011000, which gives $0018.
                MSG &= "「$0018」を呼び出します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

                '--------------------------------------------------------------------

            Case "E0"

                MSG = "■LDH " & NEM2 & vbCrLf
                ' With NEM2 written like "($FF12),A", Substring(1, 5) drops the opening bracket
                ' and keeps "$FF12". NEM2 needs at least 6 characters.
                MSG &= "「" & NEM2.Substring(1, 5) & "のメモリ」に「Aレジスタ」を代入します。" & vbCrLf
                MSG &= vbCrLf
                ' The formula reuses the same five characters, so "($FF12),A" prints "($FF12) ←
                ' A".
                MSG &= "(" & NEM2.Substring(1, 5) & ") ← A" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  A,#$38    ; A=38" & vbCrLf
                ' LDH reaches only FF00–FFFF, which is why the example address starts with FF.
                MSG &= "LDH ($FF12),A ; $FF12=38" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "E1"

                MSG = "■POP " & NEM2 & vbCrLf
                MSG &= "「HLレジスタ」を「SP(スタックポイント)のメモリ」から取り出します。" & vbCrLf
                MSG &= vbCrLf
                ' POP HL takes H from (SP + 1) and L from (SP), the same order as the other POPs.
                MSG &= "H ← (SP + 1)" & vbCrLf
                MSG &= "L ← (SP)" & vbCrLf
                MSG &= "SP ← SP + 2" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD SP,#$C000 ; SP=C000" & vbCrLf
                MSG &= "LD A,#$00    ; A=00" & vbCrLf
                MSG &= "(フラグ)     ; F=11" & vbCrLf
                MSG &= "LD BC,#$2233 ; BC=2233 (B=22 C=33)" & vbCrLf
                MSG &= "LD DE,#$4455 ; DE=4455 (D=44 E=55)" & vbCrLf
                MSG &= "LD HL,#$6677 ; HL=6677 (H=66 L=77)" & vbCrLf
                MSG &= "LD IX,#$8899 ; IX=8899 (IXH=88 IXL=99)" & vbCrLf
                MSG &= "LD IY,#$AABB ; IY=AABB (IYH=AA IYL=BB)" & vbCrLf
                MSG &= vbCrLf
                MSG &= "PUSH AF      ; A -> $BFFF=00  F -> $BFFE=11  SP=BFFE" & vbCrLf
                MSG &= "PUSH BC      ; B -> $BFFD=22  C -> $BFFC=33  SP=BFFC" & vbCrLf
                MSG &= "PUSH DE      ; D -> $BFFB=44  E -> $BFFA=55  SP=BFFA" & vbCrLf
                MSG &= "PUSH HL      ; H -> $BFF9=66  L -> $BFF8=77  SP=BFF8" & vbCrLf
                MSG &= "PUSH IX      ; IXH->$BFF7=88  IXL->$BFF6=99  SP=BFF6" & vbCrLf
                MSG &= "PUSH IY      ; IYH->$BFF5=AA  IYL->$BFF4=BB  SP=BFF4" & vbCrLf
                MSG &= "(処理)       ;" & vbCrLf
                MSG &= "POP  IY      ; $BFF4->IYL=BB  $BFF5->IYH=AA  SP=BFF6" & vbCrLf
                MSG &= "POP  IX      ; $BFF6->IXL=99  $BFF7->IXH=88  SP=BFF8" & vbCrLf
                MSG &= "POP  HL      ; $BFF8 -> L=77  $BFF9 -> H=66  SP=BFFA" & vbCrLf
                MSG &= "POP  DE      ; $BFFA -> E=55  $BFFB -> D=44  SP=BFFC" & vbCrLf
                MSG &= "POP  BC      ; $BFFC -> C=33  $BFFD -> B=22  SP=BFFE" & vbCrLf
                MSG &= "POP  AF      ; $BFFE -> F=11  $BFFF -> A=00  SP=C000" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "     00 01 02 03 04 05 06 07 08 09 0A 0B 0C 0D 0E 0F" & vbCrLf
                MSG &= "BFF0 -- -- -- -- BB AA 99 88 77 66 55 44 33 22 11 00" & vbCrLf
                MSG &= "                 ↑ ↑ ↑ ↑ ↑ ↑ ↑ ↑ ↑ ↑ ↑ ↑" & vbCrLf
                MSG &= "                 YL YH XL XH  L  H  E  D  C  B  F  A" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "E2"

                MSG = "■LDH " & NEM2 & vbCrLf
                ' The address is FF00 plus C, so C selects one of the 256 bytes from FF00 to FFFF.
                MSG &= "「($FF00+Cレジスタ)のメモリ」に「Aレジスタ」を代入します。" & vbCrLf
                MSG &= vbCrLf
                ' Worked: with C=12 the byte from A goes to $FF12.
                MSG &= "($FF00+C) ← A" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD   C,#$80      ; C=80" & vbCrLf
                MSG &= "LD   A,#$01      ; A=01" & vbCrLf
                ' C=80 gives FF00+80=FF80.
                MSG &= "LDH  ($FF00+C),A ; $FF80=01" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "E3"

                MSG = "■E3 " & NEM2 & vbCrLf
                MSG &= "(ゲームボーイ 未定義)" & vbCrLf

            Case "E4"

                MSG = "■E4 " & NEM2 & vbCrLf
                MSG &= "(ゲームボーイ 未定義)" & vbCrLf

            Case "E5"

                MSG = "■PUSH " & NEM2 & vbCrLf
                MSG &= "「HLレジスタ」を「SP(スタックポイント)のメモリ」に格納します。" & vbCrLf
                MSG &= vbCrLf
                ' H goes to SP-1 and L to SP-2, so L sits at the lower address, as the dump shows
                ' for 77 at BFF8.
                MSG &= "(SP - 1) ← H" & vbCrLf
                MSG &= "(SP - 2) ← L" & vbCrLf
                MSG &= " SP ← SP - 2" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD SP,#$C000 ; SP=C000" & vbCrLf
                MSG &= "LD A,#$00    ; A=00" & vbCrLf
                MSG &= "(フラグ)     ; F=11" & vbCrLf
                MSG &= "LD BC,#$2233 ; BC=2233 (B=22 C=33)" & vbCrLf
                MSG &= "LD DE,#$4455 ; DE=4455 (D=44 E=55)" & vbCrLf
                MSG &= "LD HL,#$6677 ; HL=6677 (H=66 L=77)" & vbCrLf
                MSG &= "LD IX,#$8899 ; IX=8899 (IXH=88 IXL=99)" & vbCrLf
                MSG &= "LD IY,#$AABB ; IY=AABB (IYH=AA IYL=BB)" & vbCrLf
                MSG &= vbCrLf
                MSG &= "PUSH AF      ; A -> $BFFF=00  F -> $BFFE=11  SP=BFFE" & vbCrLf
                MSG &= "PUSH BC      ; B -> $BFFD=22  C -> $BFFC=33  SP=BFFC" & vbCrLf
                MSG &= "PUSH DE      ; D -> $BFFB=44  E -> $BFFA=55  SP=BFFA" & vbCrLf
                MSG &= "PUSH HL      ; H -> $BFF9=66  L -> $BFF8=77  SP=BFF8" & vbCrLf
                MSG &= "PUSH IX      ; IXH->$BFF7=88  IXL->$BFF6=99  SP=BFF6" & vbCrLf
                MSG &= "PUSH IY      ; IYH->$BFF5=AA  IYL->$BFF4=BB  SP=BFF4" & vbCrLf
                MSG &= "(処理)       ;" & vbCrLf
                MSG &= "POP  IY      ; $BFF4->IYL=BB  $BFF5->IYH=AA  SP=BFF6" & vbCrLf
                MSG &= "POP  IX      ; $BFF6->IXL=99  $BFF7->IXH=88  SP=BFF8" & vbCrLf
                MSG &= "POP  HL      ; $BFF8 -> L=77  $BFF9 -> H=66  SP=BFFA" & vbCrLf
                MSG &= "POP  DE      ; $BFFA -> E=55  $BFFB -> D=44  SP=BFFC" & vbCrLf
                MSG &= "POP  BC      ; $BFFC -> C=33  $BFFD -> B=22  SP=BFFE" & vbCrLf
                MSG &= "POP  AF      ; $BFFE -> F=11  $BFFF -> A=00  SP=C000" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "     00 01 02 03 04 05 06 07 08 09 0A 0B 0C 0D 0E 0F" & vbCrLf
                MSG &= "BFF0 -- -- -- -- BB AA 99 88 77 66 55 44 33 22 11 00" & vbCrLf
                MSG &= "                 ↑ ↑ ↑ ↑ ↑ ↑ ↑ ↑ ↑ ↑ ↑ ↑" & vbCrLf
                MSG &= "                 YL YH XL XH  L  H  E  D  C  B  F  A" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "E6"

                MSG = "■AND " & NEM2 & vbCrLf
                ' Same NEM2 cut as the other immediate ALU cases.
                MSG &= "「Aレジスタ」と「即値" & NEM2.Substring(2, 2) & "」をAND演算します。" & vbCrLf
                MSG &= "結果を「Aレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "A ← A AND 即値" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■AND 真理値表" & vbCrLf
                MSG &= "A B OUT" & vbCrLf
                MSG &= "0 0  0" & vbCrLf
                MSG &= "0 1  0" & vbCrLf
                MSG &= "1 0  0" & vbCrLf
                MSG &= "1 1  1" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  A,#$55 ; A=(01010101) 55" & vbCrLf
                ' This pseudo-line shows the immediate in binary beside A; it is not an
                ' instruction.
                MSG &= "(即値01)   ;   (00000001) 01" & vbCrLf
                ' 55 AND 01 = 01, as in the register form, with H forced to 1.
                MSG &= "AND #$01   ; A=(00000001) 01 (S=0 Z=0 H=1 P=0 N=0 Cy=0)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG &= "*：*：-：1：-：*：0： 0：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG &= "Cy[bit8繰上がりなし：C=0、bit8繰上がりあり：C=1]" & vbCrLf

            Case "E7"

                MSG = "■RST " & NEM2 & vbCrLf
                ' E7 AND 38: 11100111 AND 00111000 = 00100000, which gives $0020.
                MSG &= "「$0020」を呼び出します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "E8"

                MSG = "■ADD " & NEM2 & vbCrLf
                ' The operand is read as a signed byte, so one opcode can both add to SP and
                ' subtract from it.
                MSG &= "「SPレジスタ」と「符号付値」を加算または減算します。" & vbCrLf
                MSG &= "結果を「SPレジスタ」へ返します。" & vbCrLf
                MSG &= "※ #$00から7F は符号付で +00から+7F となります" & vbCrLf
                ' In two's complement, a byte from 80 to FF stands for its value minus 100 hex.
                ' #$FE means -2 and #$80 means -80.
                MSG &= "※ #$80からFF は符号付で -80から-01 となります" & vbCrLf
                MSG &= vbCrLf
                ' The ± means that the operand's sign decides: SP=C000 with #$FE gives BFFE, and
                ' with #$02 gives C002.
                MSG &= "SP ← SP ± 符号付値" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "(未編集)" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "(未編集)" & vbCrLf

            Case "E9"

                MSG = "■JP " & NEM2 & vbCrLf
                ' The jump goes to the address held in HL itself: HL=8000 jumps to $8000.
                MSG &= "「HLレジスタのメモリ」にジャンプします。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  HL,#$8000 ; HL=8000" & vbCrLf
                ' HL=8000, so execution continues at $8000. No memory is read to find the target.
                MSG &= "JP (HL)       ; $8000にジャンプ" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "EA"

                MSG = "■LD " & NEM2 & vbCrLf
                ' The 16-bit address is built high byte first from the little-endian operand. CODE
                ' "EA 12 FF" prints $FF12.
                MSG &= "「$" & CODE62_ST & CODE32_ST & "のメモリ」に「Aレジスタ」を代入します。" & vbCrLf
                MSG &= vbCrLf
                ' The formula repeats the address from the sentence: CODE "EA 12 FF" gives ($FF12)
                ' ← A.
                MSG &= "($" & CODE62_ST & CODE32_ST & ") ← A" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  A,#$38    ; A=38" & vbCrLf
                ' Unlike LDH, this form carries a full 16-bit address, so it can reach any
                ' address, not only FF00–FFFF.
                MSG &= "LD  ($FF12),A ; $FF12=38" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "EB"

                MSG = "■EB " & NEM2 & vbCrLf
                MSG &= "(ゲームボーイ 未定義)" & vbCrLf

            Case "EC"

                MSG = "■EC " & NEM2 & vbCrLf
                MSG &= "(ゲームボーイ 未定義)" & vbCrLf

            Case "ED"

                ' As with CB(), this branch assigns nothing to MSG itself. The text displayed is
                ' whatever MSG holds after ED() returns.
                ED()

            Case "EE"

                MSG = "■XOR " & NEM2 & vbCrLf
                MSG &= "「Aレジスタ」と「即値" & NEM2.Substring(2, 2) & "」をXOR演算します。" & vbCrLf
                MSG &= "結果を「Aレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "A ← A XOR 即値" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■XOR 真理値表" & vbCrLf
                MSG &= "A B OUT" & vbCrLf
                MSG &= "0 0  0" & vbCrLf
                MSG &= "0 1  1" & vbCrLf
                MSG &= "1 0  1" & vbCrLf
                MSG &= "1 1  0" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  A,#$55 ; A=(01010101) 55" & vbCrLf
                MSG &= "(即値01)   ;   (00000001) 01" & vbCrLf
                ' 55 XOR 01 = 54, as in the register form.
                MSG &= "XOR #$01   ; A=(01010100) 54 (S=0 Z=0 H=0 P=0 N=0 Cy=0)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG &= "*：*：-：0：-：*：0： 0：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG &= "Cy[bit8繰上がりなし：C=0、bit8繰上がりあり：C=1]" & vbCrLf

            Case "EF"

                MSG = "■RST " & NEM2 & vbCrLf
                ' EF AND 38: 11101111 AND 00111000 = 00101000, which gives $0028.
                MSG &= "「$0028」を呼び出します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

                '--------------------------------------------------------------------

            Case "F0"

                MSG = "■LDH " & NEM2 & vbCrLf
                ' With NEM2 written like "A,($FF12)", index 3 skips "A,(" and the next five
                ' characters give "$FF12". NEM2 needs at least 8 characters.
                MSG &= "「Aレジスタ」に「" & NEM2.Substring(3, 5) & "のメモリ」を代入します。" & vbCrLf
                ' The same five characters form the formula: "A,($FF12)" prints "A ← ($FF12)".
                MSG &= "A ← (" & NEM2.Substring(3, 5) & ")" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  A,#$38    ; A=38" & vbCrLf
                MSG &= "LD  ($FF12),A ; $FF12=38" & vbCrLf
                MSG &= "LD  A,#$00    ; A=00" & vbCrLf
                ' The example first stores 38 and clears A, so this LDH shows 38 coming back from
                ' $FF12.
                MSG &= "LDH A,($FF12) ; A=38" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "F1"

                MSG = "■POP " & NEM2 & vbCrLf
                MSG &= "「AFレジスタ」を「SP(スタックポイント)のメモリ」から取り出します。" & vbCrLf
                MSG &= vbCrLf
                ' POP AF follows the same order as the other POPs: F from (SP), A from (SP + 1).
                MSG &= "A ← (SP + 1)" & vbCrLf
                MSG &= "F ← (SP)" & vbCrLf
                ' SP rises by 2, which undoes the lowering done by PUSH AF.
                MSG &= "SP ← SP + 2" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD SP,#$C000 ; SP=C000" & vbCrLf
                MSG &= "LD A,#$00    ; A=00" & vbCrLf
                MSG &= "(フラグ)     ; F=11" & vbCrLf
                MSG &= "LD BC,#$2233 ; BC=2233 (B=22 C=33)" & vbCrLf
                MSG &= "LD DE,#$4455 ; DE=4455 (D=44 E=55)" & vbCrLf
                MSG &= "LD HL,#$6677 ; HL=6677 (H=66 L=77)" & vbCrLf
                MSG &= "LD IX,#$8899 ; IX=8899 (IXH=88 IXL=99)" & vbCrLf
                MSG &= "LD IY,#$AABB ; IY=AABB (IYH=AA IYL=BB)" & vbCrLf
                MSG &= vbCrLf
                MSG &= "PUSH AF      ; A -> $BFFF=00  F -> $BFFE=11  SP=BFFE" & vbCrLf
                MSG &= "PUSH BC      ; B -> $BFFD=22  C -> $BFFC=33  SP=BFFC" & vbCrLf
                MSG &= "PUSH DE      ; D -> $BFFB=44  E -> $BFFA=55  SP=BFFA" & vbCrLf
                MSG &= "PUSH HL      ; H -> $BFF9=66  L -> $BFF8=77  SP=BFF8" & vbCrLf
                MSG &= "PUSH IX      ; IXH->$BFF7=88  IXL->$BFF6=99  SP=BFF6" & vbCrLf
                MSG &= "PUSH IY      ; IYH->$BFF5=AA  IYL->$BFF4=BB  SP=BFF4" & vbCrLf
                MSG &= "(処理)       ;" & vbCrLf
                MSG &= "POP  IY      ; $BFF4->IYL=BB  $BFF5->IYH=AA  SP=BFF6" & vbCrLf
                MSG &= "POP  IX      ; $BFF6->IXL=99  $BFF7->IXH=88  SP=BFF8" & vbCrLf
                MSG &= "POP  HL      ; $BFF8 -> L=77  $BFF9 -> H=66  SP=BFFA" & vbCrLf
                MSG &= "POP  DE      ; $BFFA -> E=55  $BFFB -> D=44  SP=BFFC" & vbCrLf
                MSG &= "POP  BC      ; $BFFC -> C=33  $BFFD -> B=22  SP=BFFE" & vbCrLf
                MSG &= "POP  AF      ; $BFFE -> F=11  $BFFF -> A=00  SP=C000" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "     00 01 02 03 04 05 06 07 08 09 0A 0B 0C 0D 0E 0F" & vbCrLf
                MSG &= "BFF0 -- -- -- -- BB AA 99 88 77 66 55 44 33 22 11 00" & vbCrLf
                MSG &= "                 ↑ ↑ ↑ ↑ ↑ ↑ ↑ ↑ ↑ ↑ ↑ ↑" & vbCrLf
                MSG &= "                 YL YH XL XH  L  H  E  D  C  B  F  A" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "F2"

                MSG = "■LDH " & NEM2 & vbCrLf
                MSG &= "「Aレジスタ」に「($FF00+Cレジスタ)のメモリ」を代入します。" & vbCrLf
                MSG &= vbCrLf
                ' The same FF00+C addressing as E2, with the transfer in the other direction: C=80
                ' reads $FF80.
                MSG &= "A ← ($FF00+C)" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD   C,#$80       ; C=80" & vbCrLf
                MSG &= "LD   (FF80),#$01  ; $FF80=01" & vbCrLf
                ' C=80 selects FF80, which the line before set to 01, so A ends as 01.
                MSG &= "LDH  A,(FF00+C)   ; A=01" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "F3"

                MSG = "■DI" & vbCrLf
                ' DI and EI change only interrupt acceptance, not the flag register.
                MSG &= "割り込みを禁止します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "F4"

                MSG = "■F4 " & NEM2 & vbCrLf
                MSG &= "(ゲームボーイ 未定義)" & vbCrLf

            Case "F5"

                MSG = "■PUSH " & NEM2 & vbCrLf
                MSG &= "「AFレジスタ」を「SP(スタックポイント)のメモリ」に格納します。" & vbCrLf
                MSG &= vbCrLf
                ' PUSH AF puts A at SP-1 and F at SP-2, so F sits at the lower address. From
                ' SP=C000, A goes to BFFF and F to BFFE.
                MSG &= "(SP - 1) ← A" & vbCrLf
                MSG &= "(SP - 2) ← F" & vbCrLf
                MSG &= " SP ← SP - 2" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD SP,#$C000 ; SP=C000" & vbCrLf
                MSG &= "LD A,#$00    ; A=00" & vbCrLf
                MSG &= "(フラグ)     ; F=11" & vbCrLf
                MSG &= "LD BC,#$2233 ; BC=2233 (B=22 C=33)" & vbCrLf
                MSG &= "LD DE,#$4455 ; DE=4455 (D=44 E=55)" & vbCrLf
                MSG &= "LD HL,#$6677 ; HL=6677 (H=66 L=77)" & vbCrLf
                MSG &= "LD IX,#$8899 ; IX=8899 (IXH=88 IXL=99)" & vbCrLf
                MSG &= "LD IY,#$AABB ; IY=AABB (IYH=AA IYL=BB)" & vbCrLf
                MSG &= vbCrLf
                MSG &= "PUSH AF      ; A -> $BFFF=00  F -> $BFFE=11  SP=BFFE" & vbCrLf
                MSG &= "PUSH BC      ; B -> $BFFD=22  C -> $BFFC=33  SP=BFFC" & vbCrLf
                MSG &= "PUSH DE      ; D -> $BFFB=44  E -> $BFFA=55  SP=BFFA" & vbCrLf
                MSG &= "PUSH HL      ; H -> $BFF9=66  L -> $BFF8=77  SP=BFF8" & vbCrLf
                MSG &= "PUSH IX      ; IXH->$BFF7=88  IXL->$BFF6=99  SP=BFF6" & vbCrLf
                MSG &= "PUSH IY      ; IYH->$BFF5=AA  IYL->$BFF4=BB  SP=BFF4" & vbCrLf
                MSG &= "(処理)       ;" & vbCrLf
                MSG &= "POP  IY      ; $BFF4->IYL=BB  $BFF5->IYH=AA  SP=BFF6" & vbCrLf
                MSG &= "POP  IX      ; $BFF6->IXL=99  $BFF7->IXH=88  SP=BFF8" & vbCrLf
                MSG &= "POP  HL      ; $BFF8 -> L=77  $BFF9 -> H=66  SP=BFFA" & vbCrLf
                MSG &= "POP  DE      ; $BFFA -> E=55  $BFFB -> D=44  SP=BFFC" & vbCrLf
                MSG &= "POP  BC      ; $BFFC -> C=33  $BFFD -> B=22  SP=BFFE" & vbCrLf
                MSG &= "POP  AF      ; $BFFE -> F=11  $BFFF -> A=00  SP=C000" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "     00 01 02 03 04 05 06 07 08 09 0A 0B 0C 0D 0E 0F" & vbCrLf
                MSG &= "BFF0 -- -- -- -- BB AA 99 88 77 66 55 44 33 22 11 00" & vbCrLf
                MSG &= "                 ↑ ↑ ↑ ↑ ↑ ↑ ↑ ↑ ↑ ↑ ↑ ↑" & vbCrLf
                MSG &= "                 YL YH XL XH  L  H  E  D  C  B  F  A" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "F6"

                MSG = "■OR " & NEM2 & vbCrLf
                MSG &= "「Aレジスタ」と「即値" & NEM2.Substring(2, 2) & "」をOR演算します。" & vbCrLf
                MSG &= "結果を「Aレジスタ」へ返します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "A ← A OR 即値" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■OR 真理値表" & vbCrLf
                MSG &= "A B OUT" & vbCrLf
                MSG &= "0 0  0" & vbCrLf
                MSG &= "0 1  1" & vbCrLf
                MSG &= "1 0  1" & vbCrLf
                MSG &= "1 1  1" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD  A,#$55 ; A=(01010101) 55" & vbCrLf
                MSG &= "(即値02)   ;   (00000010) 02" & vbCrLf
                ' 55 OR 02 = 57, as in the register form.
                MSG &= "OR  #$02   ; A=(01010111) 57 (S=0 Z=0 H=0 P=0 N=0 Cy=0)" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG &= "*：*：-：0：-：*：0： 0：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG &= "Cy[bit8繰上がりなし：C=0、bit8繰上がりあり：C=1]" & vbCrLf

            Case "F7"

                MSG = "■RST " & NEM2 & vbCrLf
                ' F7 AND 38: 11110111 AND 00111000 = 00110000, which gives $0030.
                MSG &= "「$0030」を呼び出します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "F8"

                MSG = "■LDHL " & NEM2 & vbCrLf
                ' The sum goes to HL while SP keeps its value, unlike E8, which writes back into
                ' SP.
                MSG &= "「SPレジスタ」と「符号付値」を加算または減算します。" & vbCrLf
                MSG &= "結果を「HLレジスタ」へ返します。" & vbCrLf
                MSG &= "※ #$00から7F は符号付で +00から+7F となります" & vbCrLf
                MSG &= "※ #$80からFF は符号付で -80から-01 となります" & vbCrLf
                MSG &= vbCrLf
                ' Worked: SP=C000 with #$02 gives HL=C002, and with #$FE (-2) gives HL=BFFE.
                MSG &= "HL ← SP ± 符号付値" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "(未編集)" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "(未編集)" & vbCrLf

            Case "F9"

                MSG = "■LD " & NEM2 & vbCrLf
                ' SP takes a copy of HL, and HL keeps its value.
                MSG &= "「SPレジスタ」に「HLレジスタ」を転送します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "SP ← HL" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD   HL,#$C000 ; HL=C000" & vbCrLf
                ' Loading SP through HL lets an address held in a register become the top of the
                ' stack.
                MSG &= "LD   SP,HL     ; SP=C000" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "FA"

                MSG = "■LD " & NEM2 & vbCrLf
                ' Same address build as EA, with the transfer in the other direction.
                MSG &= "「Aレジスタ」に「($" & CODE62_ST & CODE32_ST & ")のメモリ」を代入します。" & vbCrLf
                MSG &= vbCrLf
                ' CODE "FA 12 FF" prints A ← ($FF12), the same address build as EA.
                MSG &= "A ← ($" & CODE62_ST & CODE32_ST & ")" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例" & vbCrLf
                MSG &= "LD   A,#$38    ; A=38" & vbCrLf
                MSG &= "LD   ($FF12),A ; $FF12=38" & vbCrLf
                MSG &= "LD   A,#$00    ; A=00" & vbCrLf
                ' The example stores 38, clears A and then reads the byte back, so the last load
                ' shows 38 returning.
                MSG &= "LD   A,($FF12) ; A=38" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "FB"

                MSG = "■EI" & vbCrLf
                MSG &= "割り込みを許可します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

            Case "FC"

                MSG = "■FC " & NEM2 & vbCrLf
                MSG &= "(ゲームボーイ 未定義)" & vbCrLf

            Case "FD"

                MSG = "■FD " & NEM2 & vbCrLf
                MSG &= "(ゲームボーイ 未定義)" & vbCrLf

            Case "FE"

                MSG = "■CP " & NEM2 & vbCrLf
                ' Same NEM2 cut as the other immediate cases. CP then compares A with this byte
                ' and changes only F.
                MSG &= "「Aレジスタ」から「即値" & NEM2.Substring(2, 2) & "」を減算します。" & vbCrLf
                MSG &= "結果をフラグへ返します。(フラグのみ変化)" & vbCrLf
                MSG &= vbCrLf
                ' The immediate form of CP: A is compared with the byte cut from NEM2, and only
                ' the flags change.
                MSG &= "[S Z H V N C] ← A - 即値" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■例1" & vbCrLf
                MSG &= "LD  A,#$55  ; A=55" & vbCrLf
                ' 55-55=00, so Z=1 and the JP Z branch is taken.
                MSG &= "CP  #$55    ; (55-55=0) [S=0 Z=1 H=0 V=0 N=1 Cy=0]" & vbCrLf
                MSG &= "JP  Z,$A000 ; Z=1なので、$A000にジャンプします。" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= "■例2" & vbCrLf
                MSG &= "LD  A,#$55  ; A=55" & vbCrLf
                ' 55-60 borrows and gives F5, so Cy=1 and S=1.
                MSG &= "CP  #$60    ; (55-60=F5) [S=1 Z=0 H=0 V=0 N=1 Cy=1]" & vbCrLf
                MSG &= "JP  C,$A000 ; Cy=1なので、$A000にジャンプします。" & vbCrLf
                MSG &= "RET" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                ' N is forced to 1 because CP is a subtraction; the other columns follow A minus
                ' the immediate byte.
                MSG &= "*：*：-：*：-：*：1： *：" & vbCrLf
                MSG &= "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG &= "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG &= "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG &= "V [結果が$7F-80をまたがない：V=0、結果が$7F-80をまたぐ：V=1]" & vbCrLf
                MSG &= "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG &= "Cy[bit8繰上がりなし：C=0、bit8繰上がりあり：C=1]" & vbCrLf

            Case "FF"

                MSG = "■RST " & NEM2 & vbCrLf
                ' FF AND 38 = 38, the highest of the eight RST targets.
                MSG &= "「$0038」を呼び出します。" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG &= "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG &= "変化なし" & vbCrLf

        End Select


        'フォーム請求
        ニーモニック詳細.Txt_ニーモニック詳細.Text = MSG
        ニーモニック詳細.Text = "ニーモニック詳細 (CODE/RAND：" & CODE & ")"
        ニーモニック詳細.Btn_閉じる.Focus()
        ニーモニック詳細.Show()

    End Sub

End Module
