Partial Module Module1

    ''' <summary>
    ''' Builds the Japanese help text for the opcode byte after an ED prefix, selected by CODE32_ST.
    ''' Every branch replaces MSG as a whole. MSG is the only value the Sub assigns, and it returns
    ''' nothing.
    ''' </summary>
    Public Sub ED()

        ' The labels are two-character uppercase hex strings. Under the default Option Compare
        ' Binary, a lowercase or one-digit value matches no label and falls to Case Else.
        Select Case CODE32_ST

            ' The Case labels are compared as plain strings, and Select Case runs only the first
            ' label that matches. A duplicate label would therefore never be reached. To add help
            ' for another opcode, add a Case with its two-digit hex text. The trailing 'EDxx
            ' remarks on some labels have no effect on matching.
            Case "40" 'ED40
                ' Each Case opens with "=" so MSG is reset, and every later line appends with "&".
                ' Making the first line an append would leave the previous opcode's text in front
                ' of this one.
                MSG = "■IN " & NEM2 & vbCrLf
                ' The IN text is built in a fixed order: header, description, transfer formula,
                ' example, flag table and flag legend, with a blank vbCrLf line between sections.
                ' Cases 48, 50, 58, 60, 68 and 78 repeat this sequence and change only the
                ' destination register. A wording change made here must be copied into each of
                ' them by hand.
                MSG = MSG & "(C)はCレジスタでポート番号となります。" & vbCrLf
                MSG = MSG & "「I/Oポート $(Cレジスタ)」の値を「Bレジスタ」に読込ます。" & vbCrLf
                MSG = MSG & vbCrLf
                ' The arrow shows the direction of the transfer, from the port into B. The
                ' matching OUT case, 41, reverses it as "I/Oポート ← B". Keep the two consistent when
                ' editing either one.
                MSG = MSG & "B ← I/Oポート" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                ' Writing 90 to port 7F and reading it back makes the IN result known. 90 is 1001
                ' 0000: bit 7 is set (S=1), the value is non-zero (Z=0), and its two 1 bits give
                ' even parity (P=1).
                MSG = MSG & "LD  B,#$90    ; B=90" & vbCrLf
                ' Inside the example text, "#$" marks an immediate value and a bare "$" marks an
                ' address. Everything after ";" is the annotation shown to the reader. The same
                ' notation is used in every example in this Sub.
                MSG = MSG & "LD  C,#$7F    ; C=7F" & vbCrLf
                MSG = MSG & "OUT (C),B     ; ポート7F=90 (S=1 Z=0 H=0 P=1 N=0)" & vbCrLf
                MSG = MSG & "IN  B,(C)     ; B=90 (S=1 Z=0 H=0 P=1 N=0)" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                ' Every documented case that has a flag section opens it with this same heading.
                ' The displayed text therefore has a predictable structure from one opcode to the
                ' next.
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                ' The second row lines up field by field under this header. "*" means the flag
                ' follows the result, "0" or "1" means it is always cleared or set, and "-" means
                ' it is left as it was. Both rows must keep the same number of fields and
                ' separators.
                MSG = MSG & "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG = MSG & "*：*：-：*：-：*：0： -：" & vbCrLf
                ' The legend uses byte ranges such as $00-7F and $80-FF because IN produces a
                ' single byte. The 16-bit ADC and SBC cases switch to $0000-7FFF and $8000-FFFF.
                MSG = MSG & "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG = MSG & "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                ' The legend explains only flags that can change. Cy is marked "-" in the row
                ' above, so no Cy line is appended here. Cases that mark Cy with "*" add a
                ' "Cy[...]" line at the end.
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            ' OUT (C),B reuses the exact example of case 40, so the two help texts read as a pair.
            ' In both, the program writes 90 to port 7F and reads it back through the same
            ' register.
            Case "41" 'ED41
                MSG = "■OUT " & NEM2 & vbCrLf
                MSG = MSG & "(C)はCレジスタでポート番号となります。" & vbCrLf
                MSG = MSG & "「I/Oポート $(Cレジスタ)」に「Bレジスタ」を書込みます。" & vbCrLf
                MSG = MSG & vbCrLf
                ' Here the arrow runs from B to the port, the reverse of the IN text in case 40.
                MSG = MSG & "I/Oポート ← B" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                MSG = MSG & "LD  B,#$90    ; B=90" & vbCrLf
                MSG = MSG & "LD  C,#$7F    ; C=7F" & vbCrLf
                MSG = MSG & "OUT (C),B     ; ポート7F=90 (S=1 Z=0 H=0 P=1 N=0)" & vbCrLf
                MSG = MSG & "IN  B,(C)     ; B=90 (S=1 Z=0 H=0 P=1 N=0)" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                ' The OUT flag rows are copied from the matching IN case. If one row is corrected,
                ' change the other as well so the pair stays alike.
                MSG = MSG & "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG = MSG & "*：*：-：*：-：*：0： -：" & vbCrLf
                MSG = MSG & "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG = MSG & "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            ' 16-bit subtract with carry, first of four sibling cases. 52 (DE), 62 (HL) and 72
            ' (SP) follow the same layout. 4A, 5A, 6A and 7A are the matching ADC cases. Each case
            ' writes its register pair into the text literally, and NEM2 supplies only the operand
            ' shown in the header.
            Case "42"
                MSG = "■SBC " & NEM2 & vbCrLf
                MSG = MSG & "「HLレジスタ」から「BCレジスタ」と「キャリーフラグ(Cy)」を減算します。" & vbCrLf
                MSG = MSG & "結果を「HLレジスタ」へ返します。" & vbCrLf
                MSG = MSG & vbCrLf
                ' The carry is subtracted after the register pair. Because of this, the SCF at the
                ' start of the example lowers the result by exactly one.
                MSG = MSG & "HL ← HL - BC - Cy" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                ' SCF sets Cy=1 first so the example shows the carry taking part; without it the
                ' result would be 7000, not 6FFF.
                MSG = MSG & "SCF           ; Cy=1" & vbCrLf
                MSG = MSG & "LD  HL,#$8000 ; HL=8000" & vbCrLf
                MSG = MSG & "LD  BC,#$1000 ; BC=1000" & vbCrLf
                ' The carry makes this 8000 - 1000 - 1 = 6FFF. Taking a positive value from 8000,
                ' the most negative 16-bit value, yields a positive result, so V=1. There is no
                ' borrow out of bit 15, so Cy=0.
                MSG = MSG & "SBC HL,BC     ; HL=6FFF (S=0 Z=0 H=1 V=1 N=1 Cy=0)" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                ' For 16-bit ADC and SBC the sixth field is V (overflow) rather than P. N is fixed
                ' at 1 for SBC and at 0 for ADC.
                MSG = MSG & "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                ' The last field is "*" here, while the IN and OUT rows show "-". SBC writes a
                ' borrow into Cy, so a "Cy[...]" legend line is appended below. A case gets that
                ' line only when this field is "*".
                MSG = MSG & "*：*：-：*：-：*：1： *：" & vbCrLf
                ' S follows bit 15 of the 16-bit result. The example's 6FFF lies in $0000-7FFF, so
                ' S=0. A result of 8000 or more would set it.
                MSG = MSG & "S [結果が$0000-7FFF：N=0、結果が$8000-FFFF：N=1]" & vbCrLf
                MSG = MSG & "Z [結果が$0000以外 ：Z=0、結果が$0000     ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit7からbit8へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                ' The overflow rule is read as crossing the 7FFF/8000 boundary. In the example,
                ' going from 8000 down to 6FFF crosses it, which matches V=1 in the annotation.
                MSG = MSG & "V [結果が$7FFF-8000をまたがない：V=0、結果が$7FFF-8000をまたぐ：V=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                ' For SBC the bit-16 carry means a borrow. 8000 is not smaller than 1000 plus the
                ' carry of 1, so nothing is borrowed and Cy=0.
                MSG = MSG & "Cy[bit16繰上がりなし：C=0、bit16繰上がりあり：C=1]" & vbCrLf

            ' Cases 43, 4B, 53, 5B, 63, 6B, 73 and 7B are the only ones that read CODE92_ST and
            ' CODE62_ST, and only to concatenate them into an address. This Sub never assigns
            ' those values, nor CODE32_ST or NEM2. The caller must set all of them for the current
            ' instruction before calling ED, or stale text appears.
            Case "43"
                MSG = "■LD " & NEM2 & vbCrLf
                MSG = MSG & "「(※)メモリ」に「BCレジスタ」を転送します。" & vbCrLf
                MSG = MSG & vbCrLf
                ' This label refers back to the "(※)" in the description line above. The address
                ' lines that follow show which memory bytes are meant.
                MSG = MSG & "(※)メモリ" & vbCrLf
                ' The printed address is CODE92_ST followed by CODE62_ST, and swapping them swaps
                ' their places in the text. The +1 line names the high register and the +0 line
                ' the low one, because the Z80 stores the low byte at the lower address.
                MSG = MSG & "  ($ " & CODE92_ST & CODE62_ST & " + 1 ) ← B" & vbCrLf
                MSG = MSG & "  ($ " & CODE92_ST & CODE62_ST & " + 0 ) ← C" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                ' With BC=8010, the low byte 10 goes to $C000 and the high byte 80 to $C001, as
                ' the two address lines above state.
                MSG = MSG & "LD  BC,#$8010  ; B=80 C=10" & vbCrLf
                MSG = MSG & "LD  ($C000),BC ; $C001=80 $C000=10" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                ' The P/V field is wider than the others, so the second row pads its "-" with
                ' spaces to stay under its header.
                MSG = MSG & "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG = MSG & "-：-：-：-：-： - ：-： -：" & vbCrLf
                ' All eight fields in the row above are "-", and this line says the same in words.
                ' The LD cases therefore append no legend lines.
                MSG = MSG & "変化なし" & vbCrLf

            ' NEG takes no operand, so its header leaves out NEM2. RETN, RETI and the block
            ' instructions from A0 onward do the same. Only headers built with NEM2 show operand
            ' text.
            Case "44"
                MSG = "■NEG" & vbCrLf
                MSG = MSG & "「Aレジスタの全bit」を反転して1を足します。" & vbCrLf
                MSG = MSG & "結果を「Aレジスタ」に返します。" & vbCrLf
                MSG = MSG & vbCrLf
                ' NOT A + 1 is the two's complement, the same value as 0 - A. Example: 0F inverts
                ' to F0, and adding 1 gives F1.
                MSG = MSG & "A ← NOT A + 1" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                MSG = MSG & "LD  A,#$0F ; A=(00001111) 0F" & vbCrLf
                ' Tracing the flags for A=0F: F1 has bit 7 set, so S=1. It is non-zero, so Z=0.
                ' Taking 0F from 0 borrows out of the low nibble, so H=1. Any non-zero A gives
                ' Cy=1. V=0 because only A=80 overflows.
                MSG = MSG & "NEG        ; A=(11110000) F0 + 1 = F1 (S=1 Z=0 H=1 V=0 N=1 Cy=1)" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                ' N is fixed at 1 because NEG is treated as a subtraction from zero. As in the
                ' 16-bit ADC and SBC rows, the sixth field is V rather than P.
                MSG = MSG & "*：*：-：*：-：*：1： *：" & vbCrLf
                MSG = MSG & "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG = MSG & "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                ' For one byte the overflow boundary is 7F/80, not the 7FFF/8000 used in the
                ' 16-bit cases. The V text must match the width of the instruction.
                MSG = MSG & "V [結果が$7F-80をまたがない：V=0、結果が$7F-80をまたぐ：V=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                ' This line is appended because the row above marks Cy with "*". The rule for
                ' adding a Cy legend is the same one described for case 42.
                MSG = MSG & "Cy[bit8繰上がりなし：C=0、bit8繰上がりあり：C=1]" & vbCrLf

            ' RETN gets only a header and one line, with no example and no flag table. RETI (4D)
            ' has the same short form, so both texts are much shorter than the others.
            Case "45"
                MSG = "■RETN" & vbCrLf
                MSG = MSG & "NMIからリターンします。" & vbCrLf

            Case "46"
                MSG = "■IM " & NEM2 & vbCrLf
                MSG = MSG & "(未編集)" & vbCrLf

            Case "47"
                MSG = "■LD " & NEM2 & vbCrLf
                MSG = MSG & "(未編集)" & vbCrLf

            ' Here C is both the port number and the destination. The example writes 7F to port
            ' 7F, so reading it back leaves C unchanged. 7F has bit 7 clear (S=0) and seven 1
            ' bits, an odd count, so P=0.
            Case "48"
                MSG = "■IN " & NEM2 & vbCrLf
                MSG = MSG & "(C)はCレジスタでポート番号となります。" & vbCrLf
                MSG = MSG & "「I/Oポート $(Cレジスタ)」の値を「Cレジスタ」に読込ます。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "C ← I/Oポート" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                MSG = MSG & "LD  C,#$7F    ; C=7F" & vbCrLf
                MSG = MSG & "OUT (C),C     ; ポート7F=7F (S=0 Z=0 H=0 P=0 N=0)" & vbCrLf
                MSG = MSG & "IN  C,(C)     ; C=7F (S=0 Z=0 H=0 P=0 N=0)" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG = MSG & "*：*：-：*：-：*：0： -：" & vbCrLf
                MSG = MSG & "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG = MSG & "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            ' OUT (C),C sends the port number itself as the data. In the example, port 7F receives
            ' 7F.
            Case "49" 'ED49
                MSG = "■OUT " & NEM2 & vbCrLf
                MSG = MSG & "(C)はCレジスタでポート番号となります。" & vbCrLf
                MSG = MSG & "「I/Oポート $(Cレジスタ)」に「Cレジスタ」を書込みます。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "I/Oポート ← C" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                MSG = MSG & "LD  C,#$7F    ; C=7F" & vbCrLf
                MSG = MSG & "OUT (C),C     ; ポート7F=7F (S=0 Z=0 H=0 P=1 N=0)" & vbCrLf
                MSG = MSG & "IN  C,(C)     ; C=7F (S=0 Z=0 H=0 P=1 N=0)" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG = MSG & "*：*：-：*：-：*：0： -：" & vbCrLf
                MSG = MSG & "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG = MSG & "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            ' ADC uses the same starting values as SBC case 42, SCF then HL=8000 and BC=1000. The
            ' reader can compare 9001 here with 6FFF there.
            Case "4A"
                MSG = "■ADC " & NEM2 & vbCrLf
                MSG = MSG & "「HLレジスタ」と「BCレジスタ」と「キャリーフラグ(Cy)」を加算します。" & vbCrLf
                MSG = MSG & "結果を「HLレジスタ」へ返します。" & vbCrLf
                MSG = MSG & vbCrLf
                ' As in the SBC formula, Cy is added after the register pair. With Cy=1 the sum
                ' grows by one: 8000 + 1000 + 1.
                MSG = MSG & "HL ← HL + BC + Cy" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                MSG = MSG & "SCF           ; Cy=1" & vbCrLf
                MSG = MSG & "LD  HL,#$8000 ; HL=8000" & vbCrLf
                MSG = MSG & "LD  BC,#$1000 ; BC=1000" & vbCrLf
                ' 8000 + 1000 + 1 = 9001. Bit 15 stays set so S=1, and nothing is carried out of
                ' bit 15 so Cy=0. A negative plus a positive cannot overflow, so V=0.
                MSG = MSG & "ADC HL,BC     ; HL=9001 (S=1 Z=0 H=0 V=0 N=0 Cy=0)" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                ' N is fixed at 0 because ADC is an addition. This is the only field that differs
                ' from the SBC row, where it is 1.
                MSG = MSG & "*：*：-：*：-：*：0： *：" & vbCrLf
                MSG = MSG & "S [結果が$0000-7FFF：N=0、結果が$8000-FFFF：N=1]" & vbCrLf
                MSG = MSG & "Z [結果が$0000以外 ：Z=0、結果が$0000     ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit7からbit8へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "V [結果が$7FFF-8000をまたがない：V=0、結果が$7FFF-8000をまたぐ：V=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG = MSG & "Cy[bit16繰上がりなし：C=0、bit16繰上がりあり：C=1]" & vbCrLf

            ' This mirrors case 43 with the arrows reversed. B is loaded from address +1 and C
            ' from +0, following the same low-byte-first order.
            Case "4B"
                MSG = "■LD " & NEM2 & vbCrLf
                MSG = MSG & "「BCレジスタ」に「(※)メモリ」を転送します。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "(※)メモリ" & vbCrLf
                MSG = MSG & "  B ← ($ " & CODE92_ST & CODE62_ST & " + 1 )" & vbCrLf
                MSG = MSG & "  C ← ($ " & CODE92_ST & CODE62_ST & " + 0 )" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                ' The first example line is there only to put known bytes at $C000 and $C001
                ' before the load, so the result in the next line can be stated exactly.
                MSG = MSG & "LD  ($C000),#$8010 ; $C001=80 $C000=10" & vbCrLf
                ' BC=8010 is read back from $C001=80 as the high byte and $C000=10 as the low
                ' byte. This is the reverse of the store shown in case 43.
                MSG = MSG & "LD  BC,($C000)     ; B=80 C=10 (BC=8010)" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG = MSG & "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG = MSG & "変化なし" & vbCrLf

            ' Like RETN, RETI gets a header and one sentence only, with no example or flag table.
            Case "4D"
                MSG = "■RETI" & vbCrLf
                MSG = MSG & "割り込みからリターンします。" & vbCrLf

            Case "4F" 'ED4F
                MSG = "■LD " & NEM2 & vbCrLf
                MSG = MSG & "(未編集)" & vbCrLf

            ' The IN and OUT cases go up in steps of 8, one per destination register: 40/41 B,
            ' 48/49 C, 50/51 D, 58/59 E, 60/61 H, 68/69 L, 78/79 A. Position 70/71 gets only the
            ' undefined note.
            Case "50"
                MSG = "■IN " & NEM2 & vbCrLf
                MSG = MSG & "(C)はCレジスタでポート番号となります。" & vbCrLf
                MSG = MSG & "「I/Oポート $(Cレジスタ)」の値を「Dレジスタ」に読込ます。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "D ← I/Oポート" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                ' The example repeats case 40 with D in place of B. The value 90 and port 7F stay
                ' the same, so the flag annotations are identical.
                MSG = MSG & "LD  D,#$90    ; D=90" & vbCrLf
                MSG = MSG & "LD  C,#$7F    ; C=7F" & vbCrLf
                MSG = MSG & "OUT (C),D     ; ポート7F=90 (S=1 Z=0 H=0 P=1 N=0)" & vbCrLf
                MSG = MSG & "IN  D,(C)     ; D=90 (S=1 Z=0 H=0 P=1 N=0)" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG = MSG & "*：*：-：*：-：*：0： -：" & vbCrLf
                MSG = MSG & "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG = MSG & "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            ' OUT (C),D writes D to the port numbered by C. C stays the port in every OUT case,
            ' whatever register supplies the data.
            Case "51" 'ED51
                MSG = "■OUT " & NEM2 & vbCrLf
                MSG = MSG & "(C)はCレジスタでポート番号となります。" & vbCrLf
                MSG = MSG & "「I/Oポート $(Cレジスタ)」に「Dレジスタ」を書込みます。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "I/Oポート ← D" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                MSG = MSG & "LD  D,#$90    ; D=90" & vbCrLf
                MSG = MSG & "LD  C,#$7F    ; C=7F" & vbCrLf
                MSG = MSG & "OUT (C),D     ; ポート7F=90 (S=1 Z=0 H=0 P=1 N=0)" & vbCrLf
                MSG = MSG & "IN  D,(C)     ; D=90 (S=1 Z=0 H=0 P=1 N=0)" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG = MSG & "*：*：-：*：-：*：0： -：" & vbCrLf
                MSG = MSG & "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG = MSG & "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            ' Same as case 42 with DE as the subtrahend. The register name is written literally in
            ' the description and formula, so only the header depends on NEM2.
            Case "52"
                MSG = "■SBC " & NEM2 & vbCrLf
                MSG = MSG & "「HLレジスタ」から「DEレジスタ」と「キャリーフラグ(Cy)」を減算します。" & vbCrLf
                MSG = MSG & "結果を「HLレジスタ」へ返します。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "HL ← HL - DE - Cy" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                ' The example values match case 42 exactly, so the result 6FFF and its flags are
                ' identical. Only the register named on the load and SBC lines changes.
                MSG = MSG & "SCF           ; Cy=1" & vbCrLf
                MSG = MSG & "LD  HL,#$8000 ; HL=8000" & vbCrLf
                MSG = MSG & "LD  DE,#$1000 ; DE=1000" & vbCrLf
                MSG = MSG & "SBC HL,DE     ; HL=6FFF (S=0 Z=0 H=1 V=1 N=1 Cy=0)" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                MSG = MSG & "*：*：-：*：-：*：1： *：" & vbCrLf
                MSG = MSG & "S [結果が$0000-7FFF：N=0、結果が$8000-FFFF：N=1]" & vbCrLf
                MSG = MSG & "Z [結果が$0000以外 ：Z=0、結果が$0000     ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit7からbit8へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "V [結果が$7FFF-8000をまたがない：V=0、結果が$7FFF-8000をまたぐ：V=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG = MSG & "Cy[bit16繰上がりなし：C=0、bit16繰上がりあり：C=1]" & vbCrLf

            ' This has the same form as case 43 with D at +1 and E at +0. The example 8010 puts 10
            ' at $C000 and 80 at $C001.
            Case "53"
                MSG = "■LD " & NEM2 & vbCrLf
                MSG = MSG & "「(※)メモリ」に「DEレジスタ」を転送します。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "(※)メモリ" & vbCrLf
                MSG = MSG & "  ($ " & CODE92_ST & CODE62_ST & " + 1 ) ← D" & vbCrLf
                MSG = MSG & "  ($ " & CODE92_ST & CODE62_ST & " + 0 ) ← E" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                MSG = MSG & "LD  DE,#$8010  ; D=80 E=10" & vbCrLf
                MSG = MSG & "LD  ($C000),DE ; $C001=80 $C000=10" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG = MSG & "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG = MSG & "変化なし" & vbCrLf

            Case "56"
                MSG = "■IM " & NEM2 & vbCrLf
                MSG = MSG & "(未編集)" & vbCrLf

            Case "57" 'ED57
                MSG = "■LD " & NEM2 & vbCrLf
                MSG = MSG & "(未編集)" & vbCrLf

            ' IN E,(C) follows the step-of-8 pattern: 58 is the E slot between D at 50 and H at
            ' 60.
            Case "58" 'ED58
                MSG = "■IN " & NEM2 & vbCrLf
                MSG = MSG & "(C)はCレジスタでポート番号となります。" & vbCrLf
                MSG = MSG & "「I/Oポート $(Cレジスタ)」の値を「Eレジスタ」に読込ます。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "E ← I/Oポート" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                MSG = MSG & "LD  E,#$90    ; E=90" & vbCrLf
                MSG = MSG & "LD  C,#$7F    ; C=7F" & vbCrLf
                MSG = MSG & "OUT (C),E     ; ポート7F=90 (S=1 Z=0 H=0 P=1 N=0)" & vbCrLf
                MSG = MSG & "IN  E,(C)     ; E=90 (S=1 Z=0 H=0 P=1 N=0)" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG = MSG & "*：*：-：*：-：*：0： -：" & vbCrLf
                MSG = MSG & "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG = MSG & "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            ' The OUT counterpart for E. The example writes 90 from E to port 7F and reads it back
            ' into E.
            Case "59" 'ED59
                MSG = "■OUT " & NEM2 & vbCrLf
                MSG = MSG & "(C)はCレジスタでポート番号となります。" & vbCrLf
                MSG = MSG & "「I/Oポート $(Cレジスタ)」に「Eレジスタ」を書込みます。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "I/Oポート ← E" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                MSG = MSG & "LD  E,#$90    ; E=90" & vbCrLf
                MSG = MSG & "LD  C,#$7F    ; C=7F" & vbCrLf
                MSG = MSG & "OUT (C),E     ; ポート7F=90 (S=1 Z=0 H=0 P=1 N=0)" & vbCrLf
                MSG = MSG & "IN  E,(C)     ; E=90 (S=1 Z=0 H=0 P=1 N=0)" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG = MSG & "*：*：-：*：-：*：0： -：" & vbCrLf
                MSG = MSG & "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG = MSG & "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            ' ADC HL,DE with the same numbers as case 4A. 8000 + 1000 + 1 gives 9001.
            Case "5A"
                MSG = "■ADC " & NEM2 & vbCrLf
                MSG = MSG & "「HLレジスタ」に「DEレジスタ」と「キャリーフラグ(Cy)」を加算します。" & vbCrLf
                MSG = MSG & "結果を「HLレジスタ」へ返します。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "HL← HL + DE + Cy" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                MSG = MSG & "SCF           ; Cy=1" & vbCrLf
                MSG = MSG & "LD  HL,#$8000 ; HL=8000" & vbCrLf
                MSG = MSG & "LD  DE,#$1000 ; DE=1000" & vbCrLf
                MSG = MSG & "ADC HL,DE     ; HL=9001 (S=1 Z=0 H=0 V=0 N=0 Cy=0)" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                MSG = MSG & "*：*：-：*：-：*：0： *：" & vbCrLf
                MSG = MSG & "S [結果が$0000-7FFF：N=0、結果が$8000-FFFF：N=1]" & vbCrLf
                MSG = MSG & "Z [結果が$0000以外 ：Z=0、結果が$0000     ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit7からbit8へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "V [結果が$7FFF-8000をまたがない：V=0、結果が$7FFF-8000をまたぐ：V=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG = MSG & "Cy[bit16繰上がりなし：C=0、bit16繰上がりあり：C=1]" & vbCrLf

            ' DE is loaded low byte first: E from address +0 and D from address +1. The example
            ' ends with DE=8010.
            Case "5B"
                MSG = "■LD " & NEM2 & vbCrLf
                MSG = MSG & "「DEレジスタ」に「(※)メモリ」を転送します。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "(※)メモリ" & vbCrLf
                MSG = MSG & "  D ← ($ " & CODE92_ST & CODE62_ST & " + 1 )" & vbCrLf
                MSG = MSG & "  E ← ($ " & CODE92_ST & CODE62_ST & " + 0 )" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                MSG = MSG & "LD  ($C000),#$8010 ; $C001=80 $C000=10" & vbCrLf
                MSG = MSG & "LD  DE,($C000)     ; D=80 E=10 (DE=8010)" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG = MSG & "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG = MSG & "変化なし" & vbCrLf

            Case "5E"
                MSG = "■IM " & NEM2 & vbCrLf
                MSG = MSG & "(未編集)" & vbCrLf

            Case "5F" 'ED5F
                MSG = "■LD " & NEM2 & vbCrLf
                MSG = MSG & "(未編集)" & vbCrLf

            ' IN H,(C) repeats the shared IN example with H as the register. The flag annotations
            ' are the same as in case 40.
            Case "60" 'ED60
                MSG = "■IN " & NEM2 & vbCrLf
                MSG = MSG & "(C)はCレジスタでポート番号となります。" & vbCrLf
                MSG = MSG & "「I/Oポート $(Cレジスタ)」の値を「Hレジスタ」に読込ます。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "H ← I/Oポート" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                MSG = MSG & "LD  H,#$90    ; H=90" & vbCrLf
                MSG = MSG & "LD  C,#$7F    ; C=7F" & vbCrLf
                MSG = MSG & "OUT (C),H     ; ポート7F=90 (S=1 Z=0 H=0 P=1 N=0)" & vbCrLf
                MSG = MSG & "IN  H,(C)     ; H=90 (S=1 Z=0 H=0 P=1 N=0)" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG = MSG & "*：*：-：*：-：*：0： -：" & vbCrLf
                MSG = MSG & "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG = MSG & "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            ' OUT (C),H writes H to the port numbered by C.
            Case "61" 'ED61
                MSG = "■OUT " & NEM2 & vbCrLf
                MSG = MSG & "(C)はCレジスタでポート番号となります。" & vbCrLf
                MSG = MSG & "「I/Oポート $(Cレジスタ)」に「Hレジスタ」を書込みます。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "I/Oポート ← H" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                MSG = MSG & "LD  H,#$90    ; H=90" & vbCrLf
                MSG = MSG & "LD  C,#$7F    ; C=7F" & vbCrLf
                MSG = MSG & "OUT (C),H     ; ポート7F=90 (S=1 Z=0 H=0 P=1 N=0)" & vbCrLf
                MSG = MSG & "IN  H,(C)     ; H=90 (S=1 Z=0 H=0 P=1 N=0)" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG = MSG & "*：*：-：*：-：*：0： -：" & vbCrLf
                MSG = MSG & "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG = MSG & "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            ' HL - HL is always zero, so the result depends only on Cy. Cy=0 gives 0000 and Cy=1
            ' gives FFFF. This makes SBC HL,HL a way to copy the carry into all 16 bits of HL.
            Case "62"
                MSG = "■SBC " & NEM2 & vbCrLf
                MSG = MSG & "「HLレジスタ」から「HLレジスタ」と「キャリーフラグ(Cy)」を減算します。" & vbCrLf
                MSG = MSG & "結果を「HLレジスタ」へ返します。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "HL ← HL - HL - Cy" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                MSG = MSG & "SCF           ; Cy=1" & vbCrLf
                MSG = MSG & "LD  HL,#$8000 ; HL=8000" & vbCrLf
                ' With Cy=1, HL - HL - 1 is FFFF whatever HL holds, and the borrow sets Cy=1. With
                ' Cy=0 the same instruction gives 0000.
                MSG = MSG & "SBC HL,HL     ; HL=FFFF (S=1 Z=0 H=1 V=0 N=1 Cy=1)" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                ' Same row as the other SBC cases. In the example, Cy=1 in the result comes from
                ' the borrow when 1 is taken from zero.
                MSG = MSG & "*：*：-：*：-：*：1： *：" & vbCrLf
                MSG = MSG & "S [結果が$0000-7FFF：N=0、結果が$8000-FFFF：N=1]" & vbCrLf
                MSG = MSG & "Z [結果が$0000以外 ：Z=0、結果が$0000     ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit7からbit8へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "V [結果が$7FFF-8000をまたがない：V=0、結果が$7FFF-8000をまたぐ：V=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG = MSG & "Cy[bit16繰上がりなし：C=0、bit16繰上がりあり：C=1]" & vbCrLf

            ' H goes to address +1 and L to +0. The example HL=8010 therefore stores 80 at $C001
            ' and 10 at $C000.
            Case "63"
                MSG = "■LD " & NEM2 & vbCrLf
                MSG = MSG & "「(※)メモリ」に「HLレジスタ」を転送します。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "(※)メモリ" & vbCrLf
                MSG = MSG & "  ($ " & CODE92_ST & CODE62_ST & " + 1 ) ← H" & vbCrLf
                MSG = MSG & "  ($ " & CODE92_ST & CODE62_ST & " + 0 ) ← L" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                MSG = MSG & "LD  HL,#$8010  ; H=80 L=10" & vbCrLf
                MSG = MSG & "LD  ($C000),HL ; $C001=80 $C000=10" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG = MSG & "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG = MSG & "変化なし" & vbCrLf

            ' The RRD header still appends NEM2, unlike NEG, RETN and the block instructions. The
            ' header shows whatever text the caller put in NEM2.
            Case "67"
                MSG = "■RRD " & NEM2 & vbCrLf
                MSG = MSG & "「Aレジスタ」と「HLレジスタのメモリ」を２バイトとし、" & vbCrLf
                MSG = MSG & "「Aレジスタ」の上位4bitは変化させず、" & vbCrLf
                MSG = MSG & "4bit単位で右ローテートします。" & vbCrLf
                MSG = MSG & "結果を「Aレジスタ」と「HLレジスタのメモリ」へ返します。" & vbCrLf
                MSG = MSG & vbCrLf
                ' A's upper nibble AAAA stays put while the other three nibbles rotate right. D
                ' moves into A's low nibble, B into the high nibble of (HL), and C into the low
                ' nibble of (HL). H is shown fixed at 0 in the flag row.
                MSG = MSG & "|---A---| |- (HL)-|" & vbCrLf
                MSG = MSG & "AAAA BBBB CCCC DDDD" & vbCrLf
                MSG = MSG & "    |  -> ↓  ->  |" & vbCrLf
                MSG = MSG & "AAAA DDDD BBBB CCCC" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                MSG = MSG & "LD  HL,#$C000 ; HL=C000" & vbCrLf
                MSG = MSG & "LD  A,#$F0    ; A=F0" & vbCrLf
                MSG = MSG & "LD  (HL),#$0F ; $C000=0F" & vbCrLf
                ' With A=F0 and (HL)=0F, the low nibble F of (HL) moves into A, giving FF. A's old
                ' low nibble 0 and the old high nibble 0 of (HL) leave (HL)=00.
                MSG = MSG & "RRD           ;  |  F0   | |   0F  |  " & vbCrLf
                MSG = MSG & "              ;  1111 0000 0000 1111" & vbCrLf
                MSG = MSG & "              ;          ↓" & vbCrLf
                MSG = MSG & "              ;  1111 1111 0000 0000" & vbCrLf
                MSG = MSG & "              ; 結果　A=FF $C000=00" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                ' H and N are fixed at 0 and Cy is untouched. S, Z and P follow the new A. In the
                ' example A=FF gives S=1, Z=0 and P=1, since FF has eight 1 bits, an even count.
                MSG = MSG & "*：*：-：0：-：*：0： -：" & vbCrLf
                MSG = MSG & "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG = MSG & "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            ' IN L,(C): 68 is the L slot in the step-of-8 pattern, between H at 60 and the
            ' undefined 70.
            Case "68"
                MSG = "■IN " & NEM2 & vbCrLf
                MSG = MSG & "(C)はCレジスタでポート番号となります。" & vbCrLf
                MSG = MSG & "「I/Oポート $(Cレジスタ)」の値を「Lレジスタ」に読込ます。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "L ← I/Oポート" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                MSG = MSG & "LD  L,#$90    ; L=90" & vbCrLf
                MSG = MSG & "LD  C,#$7F    ; C=7F" & vbCrLf
                MSG = MSG & "OUT (C),L     ; ポート7F=90 (S=1 Z=0 H=0 P=1 N=0)" & vbCrLf
                MSG = MSG & "IN  L,(C)     ; L=90 (S=1 Z=0 H=0 P=1 N=0)" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG = MSG & "*：*：-：*：-：*：0： -：" & vbCrLf
                MSG = MSG & "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG = MSG & "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            ' The OUT counterpart for L. It uses the same example values as the other OUT cases.
            Case "69" 'ED69
                MSG = "■OUT " & NEM2 & vbCrLf
                MSG = MSG & "(C)はCレジスタでポート番号となります。" & vbCrLf
                MSG = MSG & "「I/Oポート $(Cレジスタ)」に「Lレジスタ」を書込みます。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "I/Oポート ← L" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                MSG = MSG & "LD  L,#$90    ; L=90" & vbCrLf
                MSG = MSG & "LD  C,#$7F    ; C=7F" & vbCrLf
                MSG = MSG & "OUT (C),L     ; ポート7F=90 (S=1 Z=0 H=0 P=1 N=0)" & vbCrLf
                MSG = MSG & "IN  L,(C)     ; L=90 (S=1 Z=0 H=0 P=1 N=0)" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG = MSG & "*：*：-：*：-：*：0： -：" & vbCrLf
                MSG = MSG & "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG = MSG & "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            ' HL + HL is a left shift by one bit, and Cy then enters bit 0. So ADC HL,HL acts as a
            ' 16-bit shift left with the carry shifted in.
            Case "6A"
                MSG = "■ADC " & NEM2 & vbCrLf
                MSG = MSG & "「HLレジスタ」と「HLレジスタ」と「キャリーフラグ(Cy)」を加算します。" & vbCrLf
                MSG = MSG & "結果を「HLレジスタ」に返します。" & vbCrLf
                MSG = MSG & vbCrLf
                ' Tracing the example's V: 8000 is negative as a 16-bit signed value. Adding two
                ' negatives and getting the positive 0001 is an overflow, which is why the
                ' annotation shows V=1 alongside Cy=1.
                MSG = MSG & "HL ← HL + HL + Cy" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                MSG = MSG & "SCF           ; Cy=1" & vbCrLf
                MSG = MSG & "LD  HL,#$8000 ; HL=8000" & vbCrLf
                ' 8000 + 8000 + 1 = 10001. HL keeps only the low 16 bits, 0001, and the bit
                ' carried out of bit 15 sets Cy=1.
                MSG = MSG & "ADC HL,HL     ; HL=0001 (S=0 Z=0 H=0 V=1 N=0 Cy=1)" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                MSG = MSG & "*：*：-：*：-：*：0： *：" & vbCrLf
                MSG = MSG & "S [結果が$0000-7FFF：N=0、結果が$8000-FFFF：N=1]" & vbCrLf
                MSG = MSG & "Z [結果が$0000以外 ：Z=0、結果が$0000     ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit7からbit8へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "V [結果が$7FFF-8000をまたがない：V=0、結果が$7FFF-8000をまたぐ：V=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG = MSG & "Cy[bit16繰上がりなし：C=0、bit16繰上がりあり：C=1]" & vbCrLf

            ' H comes from address +1 and L from +0. The example reads $C001=80 and $C000=10 into
            ' HL=8010.
            Case "6B"
                MSG = "■LD " & NEM2 & vbCrLf
                MSG = MSG & "「HLレジスタ」に「(※)メモリ」を転送します。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "(※)メモリ" & vbCrLf
                MSG = MSG & "  H ← ($ " & CODE92_ST & CODE62_ST & " + 1 )" & vbCrLf
                MSG = MSG & "  L ← ($ " & CODE92_ST & CODE62_ST & " + 0 )" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                MSG = MSG & "LD  ($C000),#$8010 ; $C001=80 $C000=10" & vbCrLf
                MSG = MSG & "LD  HL,($C000)     ; H=80 L=10 HL=8010" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG = MSG & "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG = MSG & "変化なし" & vbCrLf

            ' Like RRD, the RLD header includes NEM2 and its flag row has the same shape.
            Case "6F"
                MSG = "■RLD " & NEM2 & vbCrLf
                MSG = MSG & "「Aレジスタ」と「HLレジスタのメモリ」を２バイトとし、" & vbCrLf
                MSG = MSG & "「Aレジスタ」の上位4bitは変化させず、" & vbCrLf
                MSG = MSG & "4bit単位で左ローテートします。" & vbCrLf
                MSG = MSG & "結果を「Aレジスタ」と「HLレジスタのメモリ」へ返します。" & vbCrLf
                MSG = MSG & vbCrLf
                ' The rotation runs the other way from RRD. C moves into A's low nibble, D into
                ' the high nibble of (HL), and B into the low nibble of (HL); AAAA stays
                ' unchanged.
                MSG = MSG & "|---A---| |- (HL)-|" & vbCrLf
                MSG = MSG & "AAAA BBBB CCCC DDDD" & vbCrLf
                MSG = MSG & "    | <-  ↓  <-  |" & vbCrLf
                MSG = MSG & "AAAA CCCC DDDD BBBB" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                MSG = MSG & "LD  HL,#$C000 ; HL=C000" & vbCrLf
                MSG = MSG & "LD  A,#$F0    ; A=F0" & vbCrLf
                MSG = MSG & "LD  (HL),#$0F ; $C000=0F" & vbCrLf
                ' With A=F0 and (HL)=0F, the high nibble 0 of (HL) goes into A, so A stays F0. The
                ' F moves up and A's old 0 fills the bottom, giving (HL)=F0.
                MSG = MSG & "RLD           ;  |  F0   | |   0F  |  " & vbCrLf
                MSG = MSG & "              ;  1111 0000 0000 1111" & vbCrLf
                MSG = MSG & "              ;          ↓" & vbCrLf
                ' Flags for the new A=F0: bit 7 is set so S=1, it is non-zero so Z=0, and it has
                ' four 1 bits, an even count, so P=1.
                MSG = MSG & "              ;  1111 0000 1111 0000" & vbCrLf
                MSG = MSG & "              ; 結果　A=F0 $C000=F0" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG = MSG & "*：*：-：0：-：*：0： -：" & vbCrLf
                MSG = MSG & "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG = MSG & "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            ' 70 and 71 still build a header from NEM2 but carry the undefined note. Codes with no
            ' Case of their own get no header from NEM2.
            Case "70"
                MSG = "■IN " & NEM2 & vbCrLf
                MSG = MSG & "(Z80 未定義)" & vbCrLf

            Case "71"
                MSG = "■OUT " & NEM2 & vbCrLf
                MSG = MSG & "(Z80 未定義)" & vbCrLf

            ' SBC HL,SP uses the same numbers as cases 42 and 52, so it shows the same 6FFF and
            ' the same flags.
            Case "72"
                MSG = "■SBC " & NEM2 & vbCrLf
                MSG = MSG & "「HLレジスタ」から「SPレジスタ」と「キャリーフラグ(Cy)」を減算します。" & vbCrLf
                MSG = MSG & "結果を「HLレジスタ」へ返します。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "HL ← HL - SP - Cy" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                MSG = MSG & "SCF           ; Cy=1" & vbCrLf
                MSG = MSG & "LD  HL,#$8000 ; HL=8000" & vbCrLf
                MSG = MSG & "LD  SP,#$1000 ; SP=1000" & vbCrLf
                MSG = MSG & "SBC HL,SP     ; HL=6FFF (S=0 Z=0 H=1 V=1 N=1 Cy=0)" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                MSG = MSG & "*：*：-：*：-：*：1： *：" & vbCrLf
                MSG = MSG & "S [結果が$0000-7FFF：N=0、結果が$8000-FFFF：N=1]" & vbCrLf
                MSG = MSG & "Z [結果が$0000以外 ：Z=0、結果が$0000     ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit7からbit8へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "V [結果が$7FFF-8000をまたがない：V=0、結果が$7FFF-8000をまたぐ：V=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG = MSG & "Cy[bit16繰上がりなし：C=0、bit16繰上がりあり：C=1]" & vbCrLf

            ' SP is not split into named 8-bit registers, so the text labels its high and low
            ' bytes SPH and SPL. They are stored high to +1 and low to +0, like the other pairs.
            Case "73"
                MSG = "■LD " & NEM2 & vbCrLf
                MSG = MSG & "「(※)メモリ」に「SPレジスタ」を転送します。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "(※)メモリ" & vbCrLf
                MSG = MSG & "  ($ " & CODE92_ST & CODE62_ST & " + 1 ) ← SPH" & vbCrLf
                MSG = MSG & "  ($ " & CODE92_ST & CODE62_ST & " + 0 ) ← SPL" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                MSG = MSG & "LD  SP,#$8010  ; SPH=80 SPL=10" & vbCrLf
                MSG = MSG & "LD  ($C000),SP ; $C001=80 $C000=10" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG = MSG & "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG = MSG & "変化なし" & vbCrLf

            ' IN A,(C) is the last IN case, the A slot at 78 in the step-of-8 pattern.
            Case "78"
                MSG = "■IN " & NEM2 & vbCrLf
                MSG = MSG & "(C)はCレジスタでポート番号となります。" & vbCrLf
                MSG = MSG & "「I/Oポート $(Cレジスタ)」の値を「Aレジスタ」に読込ます。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "A ← I/Oポート" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                MSG = MSG & "LD  A,#$90    ; A=90" & vbCrLf
                MSG = MSG & "LD  C,#$7F    ; C=7F" & vbCrLf
                MSG = MSG & "OUT (C),A     ; ポート7F=90 (S=1 Z=0 H=0 P=1 N=0)" & vbCrLf
                MSG = MSG & "IN  A,(C)     ; A=90 (S=1 Z=0 H=0 P=1 N=0)" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG = MSG & "*：*：-：*：-：*：0： -：" & vbCrLf
                MSG = MSG & "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG = MSG & "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            ' OUT (C),A closes the OUT group with the same example shape, writing 90 from A to
            ' port 7F.
            Case "79" 'ED79
                MSG = "■OUT " & NEM2 & vbCrLf
                MSG = MSG & "(C)はCレジスタでポート番号となります。" & vbCrLf
                MSG = MSG & "「I/Oポート $(Cレジスタ)」に「Aレジスタ」を書込みます。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "I/Oポート ← A" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                MSG = MSG & "LD  A,#$90    ; A=90" & vbCrLf
                MSG = MSG & "LD  C,#$7F    ; C=7F" & vbCrLf
                MSG = MSG & "OUT (C),A     ; ポート7F=90 (S=1 Z=0 H=0 P=1 N=0)" & vbCrLf
                MSG = MSG & "IN  A,(C)     ; A=90 (S=1 Z=0 H=0 P=1 N=0)" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG = MSG & "*：*：-：*：-：*：0： -：" & vbCrLf
                MSG = MSG & "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG = MSG & "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            ' ADC HL,SP gives 9001 from the same inputs as case 4A.
            Case "7A"
                MSG = "■ADC " & NEM2 & vbCrLf
                MSG = MSG & "「HLレジスタ」と「SPレジスタ」と「キャリーフラグ(Cy)」を加算します。" & vbCrLf
                MSG = MSG & "結果を「HLレジスタ」へ返します。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "HL ← HL + SP + Cy" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                MSG = MSG & "SCF           ; Cy=1" & vbCrLf
                MSG = MSG & "LD  HL,#$8000 ; HL=8000" & vbCrLf
                MSG = MSG & "LD  SP,#$1000 ; SP=1000" & vbCrLf
                MSG = MSG & "ADC HL,SP     ; HL=9001 (S=1 Z=0 H=0 V=0 N=0 Cy=0)" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                MSG = MSG & "*：*：-：*：-：*：0： *：" & vbCrLf
                MSG = MSG & "S [結果が$0000-7FFF：N=0、結果が$8000-FFFF：N=1]" & vbCrLf
                MSG = MSG & "Z [結果が$0000以外 ：Z=0、結果が$0000     ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit7からbit8へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "V [結果が$7FFF-8000をまたがない：V=0、結果が$7FFF-8000をまたぐ：V=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG = MSG & "Cy[bit16繰上がりなし：C=0、bit16繰上がりあり：C=1]" & vbCrLf

            ' This is the reverse of case 73. SPL comes from address +0 and SPH from +1, and the
            ' example ends with SP=8010.
            Case "7B"
                MSG = "■LD " & NEM2 & vbCrLf
                MSG = MSG & "「SPレジスタ」に「(※)メモリ」を転送します。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "(※)メモリ" & vbCrLf
                MSG = MSG & "  SPH ← ($ " & CODE92_ST & CODE62_ST & " + 1 )" & vbCrLf
                MSG = MSG & "  SPL ← ($ " & CODE92_ST & CODE62_ST & " + 0 )" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                MSG = MSG & "LD  ($C000),#$8010 ; $C001=80 $C000=10" & vbCrLf
                MSG = MSG & "LD  SP,($C000)     ; SP=8010 (SPH=80 SPL=10)" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG = MSG & "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG = MSG & "変化なし" & vbCrLf

            ' Block instructions have no operand, so the header has no NEM2. The Cases pair up:
            ' A0-A3 step addresses upward one at a time, A8-AB step downward, and B0-B3 and B8-BB
            ' are the repeating forms of each.
            Case "A0"
                MSG = "■LDI " & vbCrLf
                MSG = MSG & "ブロック転送" & vbCrLf
                MSG = MSG & "HL : 転送元アドレス" & vbCrLf
                MSG = MSG & "DE : 転送先アドレス" & vbCrLf
                MSG = MSG & "BC : 転送するデータの数" & vbCrLf
                MSG = MSG & vbCrLf
                ' The copy happens first and the pointers and count change afterwards. Each step
                ' therefore reads (HL) and writes (DE) using the values from before that step.
                MSG = MSG & "「DEレジスタのメモリ」に「HLレジスタのメモリ」の値を転送します。" & vbCrLf
                MSG = MSG & "その後「DEレジスタ」と「HLレジスタ」を1増やし、" & vbCrLf
                MSG = MSG & "「BCレジスタ」を1減らします。" & vbCrLf
                ' P/V here flags whether BC is still non-zero, not parity. In the example BC goes
                ' 3, 2, 1, 0. JP PO falls through while P/V=1 and exits to $001A after the third
                ' copy.
                MSG = MSG & "「BCレジスタ」が0になった時はP/Vフラグ(P)が0になります。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "(DE) ← (HL)" & vbCrLf
                MSG = MSG & "DE ← DE + 1" & vbCrLf
                MSG = MSG & "HL ← HL + 1" & vbCrLf
                MSG = MSG & "BC ← BC - 1" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                ' The first three lines only put known bytes at $8000-$8002, so the copy's result
                ' can be shown in full at the end.
                MSG = MSG & "0000 LD ($8000),#$00 ; $8000=00" & vbCrLf
                MSG = MSG & "0003 LD ($8001),#$01 ; $8001=01" & vbCrLf
                MSG = MSG & "0006 LD ($8002),#$02 ; $8002=02" & vbCrLf
                ' The listing addresses advance by instruction length: LDI takes two bytes (0012
                ' to 0014) and each JP takes three (0014 to 0017 to 001A). A jump target must name
                ' one of these addresses.
                MSG = MSG & "0009 LD  HL,#$8000   ; HL=8000 転送元アドレス" & vbCrLf
                MSG = MSG & "000C LD  DE,#$A000   ; DE=A000 転送先アドレス" & vbCrLf
                MSG = MSG & "000F LD  BC,#$0003   ; BC=0003 転送するデータの数" & vbCrLf
                ' The LDI line lists all three copies the loop makes, not only the first one.
                MSG = MSG & "0012 LDI             ; $A000=00 $A001=01 $A002=02" & vbCrLf
                MSG = MSG & "0014 JP PO,$001A     ; P=0なら $001Aへジャンプ" & vbCrLf
                ' The unconditional jump returns to the LDI at 0012 while P/V is still 1. With
                ' BC=3 the loop runs three times before JP PO leaves.
                MSG = MSG & "0017 JP $0012        ;" & vbCrLf
                MSG = MSG & "001A RET" & vbCrLf
                MSG = MSG & vbCrLf
                ' The result diagram shows the source bytes unchanged. LDI copies and does not
                ' move, so $8000-$8002 keep their values.
                MSG = MSG & "結果" & vbCrLf
                MSG = MSG & "$8000=00 $8001=01 $8002=02" & vbCrLf
                MSG = MSG & "      ↓       ↓       ↓" & vbCrLf
                MSG = MSG & "$A000=00 $A001=01 $A002=02" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                ' S and Z are "-", H and N are fixed at 0, and only the P/V field follows the
                ' operation. It reports whether BC is still non-zero, as the description line
                ' above states.
                MSG = MSG & "-：-：-：0：-：*：0： -：" & vbCrLf
                MSG = MSG & "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            ' CPI stores nothing. A and memory are left as they were, and only the flags, HL and
            ' BC change. N is fixed at 1 because the compare is a subtraction.
            Case "A1"
                MSG = "■CPI " & vbCrLf
                MSG = MSG & "ブロック検索" & vbCrLf
                MSG = MSG & "A  : 検索するデータ" & vbCrLf
                MSG = MSG & "HL : 開始アドレス" & vbCrLf
                MSG = MSG & "BC : 検索するデータの数" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "「Aレジスタ」から「HLレジスタのメモリ」を減算します。" & vbCrLf
                MSG = MSG & "その後「HLレジスタ」を1増やし、" & vbCrLf
                MSG = MSG & "「BCレジスタ」を1減らします。" & vbCrLf
                MSG = MSG & "「BCレジスタ」が0になった時はP/Vフラグ(P)が0になります。" & vbCrLf
                MSG = MSG & vbCrLf
                ' The brackets mean the difference A - (HL) only sets these flags and is then
                ' discarded, unlike the assignment arrows in the other formulas.
                MSG = MSG & "[S Z H P N] ← A - (HL)" & vbCrLf
                MSG = MSG & "HL ← HL + 1" & vbCrLf
                MSG = MSG & "BC ← BC - 1" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                MSG = MSG & "0000 LD ($8000),#$00 ; $8000=00" & vbCrLf
                MSG = MSG & "0003 LD ($8001),#$10 ; $8001=10" & vbCrLf
                MSG = MSG & "0006 LD ($8002),#$20 ; $8002=20" & vbCrLf
                MSG = MSG & "0009 LD  A,#$20      ; A=20 検索するデータ" & vbCrLf
                MSG = MSG & "000B LD  HL,#$8000   ; HL=8000 開始アドレス" & vbCrLf
                MSG = MSG & "000E LD  BC,#$0003   ; BC=0003 検索するデータの数" & vbCrLf
                ' A=20 differs from $8000 (00) and from $8001 (10), so the loop goes round twice.
                ' The third compare meets $8002=20 just as BC reaches 0, which sets both Z=1 and
                ' P/V=0. JP Z is tested before JP PO, so the match branch is the one taken.
                MSG = MSG & "0011 CPI             ; $8000-$8002とAを比較" & vbCrLf
                MSG = MSG & "0013 JP  Z,$001C     ; Aと一致する(A-(HL)=0)データがあった場合$001Cへジャンプ" & vbCrLf
                MSG = MSG & "0016 JP  PO,$0020    ; P=0なら $0020へジャンプ" & vbCrLf
                MSG = MSG & "0019 JP  $0011       ;" & vbCrLf
                ' When control reaches 001C, HL already points one past the match, because it was
                ' incremented after the compare. In the example the match is at $8002, so HL=8003
                ' and BC=0.
                MSG = MSG & "001C (処理)          ;" & vbCrLf
                MSG = MSG & "0020 RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG = MSG & "*：*：-：*：-：*：1： -：" & vbCrLf
                MSG = MSG & "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG = MSG & "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            ' INI is driven by three registers: C for the port, B as the count, and HL for the
            ' memory address. B is an 8-bit counter, so it reaches zero after at most 256 steps.
            Case "A2"
                MSG = "■INI" & vbCrLf
                MSG = MSG & "C  : I/Oポート指定" & vbCrLf
                MSG = MSG & "B  : ループ回数" & vbCrLf
                MSG = MSG & "HL : データ取得先アドレス" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "「Cレジスタ」の値がポート番号となります。" & vbCrLf
                MSG = MSG & "「HLレジスタのメモリ」に「I/Oポート(Cレジスタ)」の値を読込ます。" & vbCrLf
                MSG = MSG & "その後「Bレジスタ」を1減らし、「HLレジスタ」を1増やします。" & vbCrLf
                MSG = MSG & "「Bレジスタ」が0になった時にゼロフラグが立つようになっています(Z=1)。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "(HL) ← IN(C)" & vbCrLf
                MSG = MSG & "B ← B - 1" & vbCrLf
                MSG = MSG & "HL ← HL + 1" & vbCrLf
                MSG = MSG & vbCrLf
                ' INC C after each INI steps to the next port. Three rounds read ports 7D, 7E and
                ' 7F into $1000, $1001 and $1002 while B counts from 3 down to 0.
                MSG = MSG & "■例 ポート7D=11 ポート7E=22 ポート7F=33の場合" & vbCrLf
                MSG = MSG & "0000 LD  C,#$7D    ; C=7D I/Oポート指定" & vbCrLf
                MSG = MSG & "0002 LD  B,#$03    ; B=03 ループ回数" & vbCrLf
                MSG = MSG & "0004 LD  HL,#$1000 ; HL=1000 データ取得先アドレス" & vbCrLf
                ' The annotation lists the result of all three rounds together: port 7D into
                ' $1000, 7E into $1001 and 7F into $1002.
                MSG = MSG & "0007 INI           ; $1000=11 $1001=22 $1002=33" & vbCrLf
                MSG = MSG & "0008 INC C         ; C=C+1" & vbCrLf
                MSG = MSG & "0009 JR NZ,$0007   ; Z=0なら$0007" & vbCrLf
                MSG = MSG & "000B RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG = MSG & "*：*：-：*：-：*：1： -：" & vbCrLf
                MSG = MSG & "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG = MSG & "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            ' OUTI is INI with the direction reversed. Memory at (HL) is the source and the port
            ' numbered by C is the destination, with the same count in B.
            Case "A3"
                MSG = "■OUTI" & vbCrLf
                MSG = MSG & "C  : I/Oポート指定" & vbCrLf
                MSG = MSG & "B  : ループ回数" & vbCrLf
                MSG = MSG & "HL : データ取得先アドレス" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "「Cレジスタ」の値がポート番号となります。" & vbCrLf
                MSG = MSG & "「HLレジスタのメモリ」を「I/Oポート(Cレジスタ)」に書込みます。" & vbCrLf
                MSG = MSG & "その後「Bレジスタ」を1減らし、「HLレジスタ」を1増やします。" & vbCrLf
                MSG = MSG & "「Bレジスタ」が0になった時にゼロフラグが立つようになっています(Z=1)。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "OUT(C) ← (HL)" & vbCrLf
                MSG = MSG & "B ← B - 1" & vbCrLf
                MSG = MSG & "HL ← HL + 1" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例 $1000=11 $1001=22 $1002=33の場合" & vbCrLf
                MSG = MSG & "0000 LD  C,#$7D    ; C=7D I/Oポート指定" & vbCrLf
                MSG = MSG & "0002 LD  B,#$03    ; B=03 ループ回数" & vbCrLf
                MSG = MSG & "0004 LD  HL,#$1000 ; HL=1000 データ取得元アドレス" & vbCrLf
                ' The three rounds send $1000=11 to port 7D, $1001=22 to 7E and $1002=33 to 7F,
                ' because C and HL both step up by one each time.
                MSG = MSG & "0007 OUTI          ; ポート7D=11 ポート7E=22 ポート7F=33" & vbCrLf
                MSG = MSG & "0008 INC C         ; C=C+1" & vbCrLf
                MSG = MSG & "0009 JR NZ,$0007   ; Z=0なら$0007" & vbCrLf
                MSG = MSG & "000B RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG = MSG & "*：*：-：*：-：*：1： -：" & vbCrLf
                MSG = MSG & "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG = MSG & "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            ' LDD walks downward, so HL and DE start at the last byte of each block rather than
            ' the first. This is why the example loads 8002 and A002.
            Case "A8"
                MSG = "■LDD " & vbCrLf
                MSG = MSG & "ブロック転送" & vbCrLf
                MSG = MSG & "HL : 転送元アドレス" & vbCrLf
                MSG = MSG & "DE : 転送先アドレス" & vbCrLf
                MSG = MSG & "BC : 転送するデータの数" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "「DEレジスタのメモリ」に「HLレジスタのメモリ」の値を転送します。" & vbCrLf
                MSG = MSG & "その後「DEレジスタ」と「HLレジスタ」と「BCレジスタ」を1減らします。" & vbCrLf
                MSG = MSG & "「BCレジスタ」が0になった時はP/Vフラグ(P)が0になります。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "(DE) ← (HL)" & vbCrLf
                MSG = MSG & "DE ← DE - 1" & vbCrLf
                MSG = MSG & "HL ← HL - 1" & vbCrLf
                MSG = MSG & "BC ← BC - 1" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                MSG = MSG & "0000 LD ($8000),#$00 ; $8000=00" & vbCrLf
                MSG = MSG & "0003 LD ($8001),#$01 ; $8001=01" & vbCrLf
                MSG = MSG & "0006 LD ($8002),#$02 ; $8002=02" & vbCrLf
                MSG = MSG & "0009 LD  HL,#$8002   ; HL=8002 転送元アドレス" & vbCrLf
                MSG = MSG & "000C LD  DE,#$A002   ; DE=A002 転送先アドレス" & vbCrLf
                MSG = MSG & "000F LD  BC,#$0003   ; BC=0003 転送するデータの数" & vbCrLf
                ' The copies happen in the order $A002, $A001, $A000, but the final result is the
                ' same as in the LDI example.
                MSG = MSG & "0012 LDD             ; $A002=02 $A001=01 $A000=00" & vbCrLf
                MSG = MSG & "0014 JP PO,$001A     ; P=0なら $001Aへジャンプ" & vbCrLf
                MSG = MSG & "0017 JP $0012        ;" & vbCrLf
                MSG = MSG & "001A RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "結果" & vbCrLf
                MSG = MSG & "$8000=00 $8001=01 $8002=02" & vbCrLf
                MSG = MSG & "      ↓       ↓       ↓" & vbCrLf
                MSG = MSG & "$A000=00 $A001=01 $A002=02" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG = MSG & "-：-：-：0：-：*：0： -：" & vbCrLf
                MSG = MSG & "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            ' CPD is CPI walking downward. Memory is compared from the high end, and HL and BC
            ' both decrease after each compare.
            Case "A9"
                MSG = "■CPD " & vbCrLf
                MSG = MSG & "ブロック検索" & vbCrLf
                MSG = MSG & "A  : 検索するデータ" & vbCrLf
                MSG = MSG & "HL : 開始アドレス" & vbCrLf
                MSG = MSG & "BC : 検索するデータの数" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "「Aレジスタ」から「HLレジスタのメモリ」を減算します。" & vbCrLf
                MSG = MSG & "その後「HLレジスタ」と「BCレジスタ」を1減らします。" & vbCrLf
                MSG = MSG & "「BCレジスタ」が0になった時はP/Vフラグ(P)が0になります。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "[S Z H P N] ← A - (HL)" & vbCrLf
                MSG = MSG & "HL ← HL - 1" & vbCrLf
                MSG = MSG & "BC ← BC - 1" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                MSG = MSG & "0000 LD ($8000),#$00 ; $8000=00" & vbCrLf
                MSG = MSG & "0003 LD ($8001),#$10 ; $8001=10" & vbCrLf
                MSG = MSG & "0006 LD ($8002),#$20 ; $8002=20" & vbCrLf
                MSG = MSG & "0009 LD  A,#$20      ; A=20 検索するデータ" & vbCrLf
                ' HL starts at the top of the block, $8002, and the search moves toward $8000.
                MSG = MSG & "000B LD  HL,#$8002   ; HL=8002 開始アドレス" & vbCrLf
                MSG = MSG & "000E LD  BC,#$0003   ; BC=0003 検索するデータの数" & vbCrLf
                ' The search starts at $8002 and counts down, so the first compare already meets
                ' 20 = A. Z=1 on the first pass and JP Z is taken with BC=2.
                MSG = MSG & "0011 CPD             ; $8002-$8000とAを比較" & vbCrLf
                MSG = MSG & "0013 JP  Z,$001C     ; Aと一致する(A-(HL)=0)データがあった場合$001Cへジャンプ" & vbCrLf
                MSG = MSG & "0016 JP  PO,$0020    ; P=0なら $0020へジャンプ" & vbCrLf
                MSG = MSG & "0019 JP  $0011       ;" & vbCrLf
                ' In this example a match at the first compare leaves HL=8001 and BC=2 when
                ' control reaches 001C.
                MSG = MSG & "001C (処理)          ;" & vbCrLf
                MSG = MSG & "0020 RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG = MSG & "*：*：-：*：-：*：1： -：" & vbCrLf
                MSG = MSG & "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG = MSG & "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            ' IND is INI with HL decreasing. Bytes are stored from the given address downward
            ' while C still steps upward in the example loop.
            Case "AA"
                MSG = "■IND" & vbCrLf
                MSG = MSG & "C  : I/Oポート指定" & vbCrLf
                MSG = MSG & "B  : ループ回数" & vbCrLf
                MSG = MSG & "HL : データ取得先アドレス" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "「Cレジスタ」の値がポート番号となります。" & vbCrLf
                MSG = MSG & "「HLレジスタのメモリ」に「I/Oポート(Cレジスタ)」の値を読込ます。" & vbCrLf
                MSG = MSG & "その後「Bレジスタ」「HLレジスタ」を1減らします。" & vbCrLf
                MSG = MSG & "「Bレジスタ」が0になった時にゼロフラグが立つようになっています(Z=1)。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "(HL) ← IN(C)" & vbCrLf
                MSG = MSG & "B ← B - 1" & vbCrLf
                MSG = MSG & "HL ← HL - 1" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例 ポート7D=11 ポート7E=22 ポート7F=33の場合" & vbCrLf
                MSG = MSG & "0000 LD  C,#$7D    ; C=7D I/Oポート指定" & vbCrLf
                MSG = MSG & "0002 LD  B,#$03    ; B=03 ループ回数" & vbCrLf
                ' HL is set to the top address, 1002, so the three reads fill $1002 down to $1000.
                MSG = MSG & "0004 LD  HL,#$1002 ; HL=1002 データ取得先アドレス" & vbCrLf
                ' HL counts down from 1002, so the first port read (7D) lands at the highest
                ' address: $1002=11, $1001=22, $1000=33.
                MSG = MSG & "0007 IND           ; $1002=11 $1001=22 $1000=33" & vbCrLf
                MSG = MSG & "0008 INC C         ; C=C+1" & vbCrLf
                MSG = MSG & "0009 JR NZ,$0007   ; Z=0なら$0007" & vbCrLf
                MSG = MSG & "000B RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG = MSG & "*：*：-：*：-：*：1： -：" & vbCrLf
                MSG = MSG & "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG = MSG & "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            ' OUTD is OUTI walking downward. It sends (HL) to the port numbered by C, then
            ' decrements B and HL.
            Case "AB"
                MSG = "■OUTD" & vbCrLf
                MSG = MSG & "C  : I/Oポート指定" & vbCrLf
                MSG = MSG & "B  : ループ回数" & vbCrLf
                MSG = MSG & "HL : データ取得先アドレス" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "「Cレジスタ」の値がポート番号となります。" & vbCrLf
                MSG = MSG & "「HLレジスタのメモリ」を「I/Oポート(Cレジスタ)」に書込みます。" & vbCrLf
                MSG = MSG & "その後「Bレジスタ」「HLレジスタ」を1減らします。" & vbCrLf
                MSG = MSG & "「Bレジスタ」が0になった時にゼロフラグが立つようになっています(Z=1)。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "OUT(C) ← (HL)" & vbCrLf
                MSG = MSG & "B ← B - 1" & vbCrLf
                MSG = MSG & "HL ← HL - 1" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例 $1000=11 $1001=22 $1002=33の場合" & vbCrLf
                MSG = MSG & "0000 LD  C,#$7D    ; C=7D I/Oポート指定" & vbCrLf
                MSG = MSG & "0002 LD  B,#$03    ; B=03 ループ回数" & vbCrLf
                MSG = MSG & "0004 LD  HL,#$1002 ; HL=1002 データ取得元アドレス" & vbCrLf
                ' HL starts at $1002, so the first output sends 33 to port 7D. Then 22 goes to 7E
                ' and 11 to 7F, the reverse of the OUTI example.
                MSG = MSG & "0007 OUTD          ; ポート7D=33 ポート7E=22 ポート7F=11" & vbCrLf
                MSG = MSG & "0008 INC C         ; C=C+1" & vbCrLf
                MSG = MSG & "0009 JR NZ,$0007   ; Z=0なら$0007" & vbCrLf
                MSG = MSG & "000B RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG = MSG & "*：*：-：*：-：*：1： -：" & vbCrLf
                MSG = MSG & "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG = MSG & "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            ' LDIR is LDI repeated inside one instruction. Its text therefore has no example
            ' program and no JP loop.
            Case "B0"
                MSG = "■LDIR " & vbCrLf
                MSG = MSG & "ブロック転送" & vbCrLf
                MSG = MSG & "HL : 転送元アドレス" & vbCrLf
                MSG = MSG & "DE : 転送先アドレス" & vbCrLf
                MSG = MSG & "BC : 転送するデータの数" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "「DEレジスタのメモリ」に「HLレジスタのメモリ」の値を転送します。" & vbCrLf
                MSG = MSG & "その後「DEレジスタ」と「HLレジスタ」を1増やし、" & vbCrLf
                MSG = MSG & "「BCレジスタ」を1減らします。" & vbCrLf
                ' The instruction only finishes once BC is 0, which is why the flag row shows P
                ' fixed at 0 rather than "*".
                MSG = MSG & "「BCレジスタ」が0になるまで繰り返します。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "(DE) ← (HL)" & vbCrLf
                MSG = MSG & "DE ← DE + 1" & vbCrLf
                MSG = MSG & "HL ← HL + 1" & vbCrLf
                MSG = MSG & "BC ← BC - 1" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                ' The row is LDI's with the P field fixed at 0, since the instruction ends only
                ' after BC reaches 0.
                MSG = MSG & "-：-：-：0：-：0：0： -：" & vbCrLf
                MSG = MSG & "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            ' CPIR repeats CPI within one instruction. Its description adds the match as a second
            ' exit alongside BC reaching 0.
            Case "B1"
                MSG = "■CPIR " & vbCrLf
                MSG = MSG & "ブロック検索" & vbCrLf
                MSG = MSG & "A  : 検索するデータ" & vbCrLf
                MSG = MSG & "HL : 開始アドレス" & vbCrLf
                MSG = MSG & "BC : 検索するデータの数" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "「Aレジスタ」から「HLレジスタのメモリ」を減算します。" & vbCrLf
                MSG = MSG & "その後「HLレジスタ」を1増やし、「BCレジスタ」を1減らします。" & vbCrLf
                ' The repeat has two exits: a match (Z=1) or BC reaching 0 (P/V=0). Both can hold
                ' at once when the last byte compared is the match, so callers test Z before P/V.
                MSG = MSG & "「Aレジスタ」と「HLレジスタのメモリ」が一致、" & vbCrLf
                MSG = MSG & "または「BCレジスタ」が0になるまで繰り返します。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "[S Z H P N] ← A - (HL)" & vbCrLf
                MSG = MSG & "HL ← HL + 1" & vbCrLf
                MSG = MSG & "BC ← BC - 1" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG = MSG & "*：*：-：*：-：*：1： -：" & vbCrLf
                MSG = MSG & "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG = MSG & "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            ' INIR repeats INI until B is 0. Unlike the single-step version, it has no example.
            Case "B2"
                MSG = "■INIR" & vbCrLf
                MSG = MSG & "C  : I/Oポート指定" & vbCrLf
                MSG = MSG & "B  : ループ回数" & vbCrLf
                MSG = MSG & "HL : データ取得先アドレス" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "「Cレジスタ」の値がポート番号となります。" & vbCrLf
                MSG = MSG & "「HLレジスタのメモリ」に「I/Oポート(Cレジスタ)」の値を読込ます。" & vbCrLf
                MSG = MSG & "その後「Bレジスタ」を1減らし、「HLレジスタ」を1増やします。" & vbCrLf
                MSG = MSG & "「Bレジスタ」が0になるまで繰り返します。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "(HL) ← IN(C)" & vbCrLf
                MSG = MSG & "B ← B - 1" & vbCrLf
                MSG = MSG & "HL ← HL + 1" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                ' The repeat ends only when B reaches 0, so Z is shown fixed at 1 instead of
                ' following each step.
                MSG = MSG & "*：1：-：*：-：*：1： -：" & vbCrLf
                MSG = MSG & "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG = MSG & "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            ' OTIR is the repeating form of OUTI. The repeat ends at B=0, so its row shows Z fixed
            ' at 1 like INIR.
            Case "B3"
                MSG = "■OTIR" & vbCrLf
                MSG = MSG & "C  : I/Oポート指定" & vbCrLf
                MSG = MSG & "B  : ループ回数" & vbCrLf
                MSG = MSG & "HL : データ取得先アドレス" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "「Cレジスタ」の値がポート番号となります。「" & vbCrLf
                MSG = MSG & "「HLレジスタのメモリ」を「I/Oポート(Cレジスタ)」に書込みます。。" & vbCrLf
                MSG = MSG & "その後「Bレジスタ」を1減らし、「HLレジスタ」を1増やします。" & vbCrLf
                MSG = MSG & "「Bレジスタ」が0になるまで繰り返します。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "OUT(C) ← (HL)" & vbCrLf
                MSG = MSG & "B ← B - 1" & vbCrLf
                MSG = MSG & "HL ← HL + 1" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG = MSG & "*：1：-：*：-：*：1： -：" & vbCrLf
                MSG = MSG & "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG = MSG & "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            ' LDDR repeats LDD until BC is 0. Its flag row matches LDIR's, with P fixed at 0.
            Case "B8"
                MSG = "■LDDR " & vbCrLf
                MSG = MSG & "ブロック転送" & vbCrLf
                MSG = MSG & "HL : 転送元アドレス" & vbCrLf
                MSG = MSG & "DE : 転送先アドレス" & vbCrLf
                MSG = MSG & "BC : 転送するデータの数" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "「DEレジスタのメモリ」に「HLレジスタのメモリ」の値を転送します。" & vbCrLf
                MSG = MSG & "その後「DEレジスタ」と「HLレジスタ」と「BCレジスタ」を1減らします。" & vbCrLf
                MSG = MSG & "「BCレジスタ」が0になるまで繰り返します。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "(DE) ← (HL)" & vbCrLf
                MSG = MSG & "DE ← DE - 1" & vbCrLf
                MSG = MSG & "HL ← HL - 1" & vbCrLf
                MSG = MSG & "BC ← BC - 1" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                ' The rows for LDIR and LDDR are identical. Only the direction of HL and DE
                ' differs between the two instructions.
                MSG = MSG & "-：-：-：0：-：0：0： -：" & vbCrLf
                MSG = MSG & "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            ' CPDR repeats CPD. It stops on a match or when BC reaches 0, like CPIR but walking
            ' downward.
            Case "B9"
                MSG = "■CPDR" & vbCrLf
                MSG = MSG & "ブロック検索" & vbCrLf
                MSG = MSG & "A  : 検索するデータ" & vbCrLf
                MSG = MSG & "HL : 開始アドレス" & vbCrLf
                MSG = MSG & "BC : 検索するデータの数" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "「Aレジスタ」から「HLレジスタのメモリ」を減算します。" & vbCrLf
                MSG = MSG & "その後「HLレジスタ」と「BCレジスタ」を1減らします。" & vbCrLf
                MSG = MSG & "「Aレジスタ」と「HLレジスタのメモリ」が一致、" & vbCrLf
                MSG = MSG & "または「BCレジスタ」が0になるまで繰り返します。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "[S Z H P N] ← A - (HL)" & vbCrLf
                MSG = MSG & "HL ← HL - 1" & vbCrLf
                MSG = MSG & "BC ← BC - 1" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG = MSG & "*：*：-：*：-：*：1： -：" & vbCrLf
                MSG = MSG & "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG = MSG & "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            ' INDR repeats IND until B reaches 0. HL moves downward while the port stays the one
            ' numbered by C.
            Case "BA"
                MSG = "■INDR" & vbCrLf
                MSG = MSG & "C  : I/Oポート指定" & vbCrLf
                MSG = MSG & "B  : ループ回数" & vbCrLf
                MSG = MSG & "HL : データ取得先アドレス" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "「Cレジスタ」の値がポート番号となります。" & vbCrLf
                MSG = MSG & "「HLレジスタのメモリ」に「I/Oポート(Cレジスタ)」の値を読込ます。" & vbCrLf
                MSG = MSG & "その後「Bレジスタ」「HLレジスタ」を1減らします。" & vbCrLf
                MSG = MSG & "「Bレジスタ」が0になるまで繰り返します。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "(HL) ← IN(C)" & vbCrLf
                MSG = MSG & "B ← B - 1" & vbCrLf
                MSG = MSG & "HL ← HL - 1" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG = MSG & "*：1：-：*：-：*：1： -：" & vbCrLf
                MSG = MSG & "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG = MSG & "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            ' OTDR repeats OUTD. It is the last documented opcode, and its Z=1 row matches the
            ' other repeating I/O cases.
            Case "BB"
                MSG = "■OTDR" & vbCrLf
                MSG = MSG & "C  : I/Oポート指定" & vbCrLf
                MSG = MSG & "B  : ループ回数" & vbCrLf
                MSG = MSG & "HL : データ取得先アドレス" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "「Cレジスタ」の値がポート番号となります。" & vbCrLf
                MSG = MSG & "「HLレジスタのメモリ」を「I/Oポート(Cレジスタ)」に書込みます。" & vbCrLf
                MSG = MSG & "その後「Bレジスタ」「HLレジスタ」を1減らします。" & vbCrLf
                MSG = MSG & "「Bレジスタ」が0になるまで繰り返します。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "OUT(C) ← (HL)" & vbCrLf
                MSG = MSG & "B ← B - 1" & vbCrLf
                MSG = MSG & "HL ← HL - 1" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG = MSG & "*：1：-：*：-：*：1： -：" & vbCrLf
                MSG = MSG & "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG = MSG & "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            ' Opcodes without a Case, such as 4C, 54 or 80, land here and are reported as
            ' undefined.
            Case Else
                ' The fallback header prints CODE, not NEM2 or CODE32_ST, under a "CODE/RAND:"
                ' label. It has no "■" mark, so it stands apart from the headers of documented
                ' opcodes. This branch reads CODE but sets nothing apart from MSG.
                MSG = "CODE/RAND:" & CODE & vbCrLf
                MSG = MSG & "(Z80 未定義)" & vbCrLf

        End Select

    End Sub

End Module
