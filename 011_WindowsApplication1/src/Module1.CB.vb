' Builds a Japanese help text for one CB-prefixed Z80 instruction and leaves it in the shared MSG
' string instead of returning it. CB reads the instruction's second byte as a two-character hex
' string from CODE32_ST, and a Select Case jumps to one label per operation and operand kind. Each
' label's block writes a description, a bit-flow diagram, a worked assembly example and a flag
' table, with the operand text from NEM2 spliced in. CODE32_ST and NEM2 must both be set before
' the call, and the caller reads MSG afterwards. Every block replaces MSG outright, except when
' the string matches no case, where MSG keeps its previous text.
Partial Module Module1
    '------------------------------------------------------------
    'CBh用 アセンブラチェック処理
    '------------------------------------------------------------
    Public Sub CB()
        ' The cases follow the byte's layout in blocks of eight values. The high digit, together
        ' with whether the low digit is below 8, picks the operation. A low digit of 6 or E marks
        ' the memory-at-HL operand, which gets its own label because its wording and example
        ' differ. For instance, "1E" lies in the 18-1F block, which is RR, and ends in E, so it
        ' goes to RR_HL. The register name never comes from the case itself; the blocks read it
        ' from NEM2.
        Select Case CODE32_ST
            ' Values 00-05 and 07 all lead to the same register text for RLC. Only NEM2 tells them
            ' apart in the output, so these cases need no separate handling.
            Case "00"
                GoTo RLC
            Case "01"
                GoTo RLC
            Case "02"
                GoTo RLC
            Case "03"
                GoTo RLC
            Case "04"
                GoTo RLC
            Case "05"
                GoTo RLC
            Case "07"
                GoTo RLC

            ' 06 is the only value in 00-07 whose operand is memory at HL. It goes to a block that
            ' hard-codes that wording and its own example.
            Case "06"
                GoTo RLC_HL

            Case "08", "09", "0A", "0B", "0C", "0D", "0F"
                GoTo RRC
            Case "0E"
                GoTo RRC_HL

            Case "10", "11", "12", "13", "14", "15", "17"
                GoTo RL
            Case "16"
                GoTo RL_HL
            Case "18", "19", "1A", "1B", "1C", "1D", "1F"
                GoTo RR
            Case "1E"
                GoTo RR_HL

            Case "20", "21", "22", "23", "24", "25", "27"
                GoTo SLA
            Case "26"
                GoTo SLA_HL
            Case "28", "29", "2A", "2B", "2C", "2D", "2F"
                GoTo SRA
            Case "2E"
                GoTo SRA_HL

            ' Every value from 30 to 37, including 36, goes to the undefined message. This range
            ' has no separate (HL) label.
            Case "30", "31", "32", "33", "34", "35", "36", "37"
                GoTo ERROR50
            Case "38", "39", "3A", "3B", "3C", "3D", "3F"
                GoTo SRL
            Case "3E"
                GoTo SRL_HL

            ' For BIT, RES and SET, each register list covers the 56 values of its 64-value block
            ' that do not end in 6 or E. Those blocks do not decode the bit number from the byte;
            ' they read it from the first character of NEM2.
            Case "40", "41", "42", "43", "44", "45", "47", "48", "49", "4A", "4B", "4C", "4D", "4F", "50", "51", "52", "53", "54", "55", "57", "58", "59", "5A", "5B", "5C", "5D", "5F", "60", "61", "62", "63", "64", "65", "67", "68", "69", "6A", "6B", "6C", "6D", "6F", "70", "71", "72", "73", "74", "75", "77", "78", "79", "7A", "7B", "7C", "7D", "7F"
                GoTo BIT

            Case "46", "4E", "56", "5E", "66", "6E", "76", "7E"
                GoTo BIT_HL

            Case "80", "81", "82", "83", "84", "85", "87", "88", "89", "8A", "8B", "8C", "8D", "8F", "90", "91", "92", "93", "94", "95", "97", "98", "99", "9A", "9B", "9C", "9D", "9F", "A0", "A1", "A2", "A3", "A4", "A5", "A7", "A8", "A9", "AA", "AB", "AC", "AD", "AF", "B0", "B1", "B2", "B3", "B4", "B5", "B7", "B8", "B9", "BA", "BB", "BC", "BD", "BF"
                GoTo RES

            Case "86", "8E", "96", "9E", "A6", "AE", "B6", "BE"
                GoTo RES_HL

            Case "C0", "C1", "C2", "C3", "C4", "C5", "C7", "C8", "C9", "CA", "CB", "CC", "CD", "CF", "D0", "D1", "D2", "D3", "D4", "D5", "D7", "D8", "D9", "DA", "DB", "DC", "DD", "DF", "E0", "E1", "E2", "E3", "E4", "E5", "E7", "E8", "E9", "EA", "EB", "EC", "ED", "EF", "F0", "F1", "F2", "F3", "F4", "F5", "F7", "F8", "F9", "FA", "FB", "FC", "FD", "FF"
                GoTo [SET]
            Case "C6", "CE", "D6", "DE", "E6", "EE", "F6", "FE"
                GoTo SET_HL

            ' Every uppercase two-digit value from 00 to FF is listed above, so only other strings
            ' end up here. That includes a lowercase "cb" under binary comparison and any string
            ' of another length. The sub then returns without assigning MSG, so the caller still
            ' sees whatever text an earlier call left there.
            Case Else
                Exit Sub
        End Select

' Each label block starts with a plain assignment to MSG, which discards earlier text, and later
' lines append. Each block ends with Exit Sub so that control does not run on into the next label
' below it.
RLC:
        MSG = "■RLC " + NEM2 + vbCrLf
        MSG += "「" + NEM2 + "レジスタ」を左ローテートします。" + vbCrLf
        MSG += "bit0には実行前のbit7が入ります。" + vbCrLf
        MSG += "キャリーフラグ(Cy)は実行前のbit7が入ります。" + vbCrLf
        MSG += "結果を「" + NEM2 + "レジスタ」へ返します。" + vbCrLf
        MSG += vbCrLf
        ' The arrow line shows the direction the bits travel. Here, bit 7 leaves on the left into
        ' Cy and also re-enters on the right as bit 0.
        MSG += "Cy << " + NEM2 + " << bit7" + vbCrLf
        MSG += vbCrLf
        MSG += "■例" + vbCrLf
        MSG += "LD   " + NEM2 + ",#$F0 ; " + NEM2 + "=(11110000) F0" + vbCrLf
        ' Worked example: F0 is 11110000. Bit 7 (a 1) goes both to Cy and into bit 0 while the
        ' other bits move up one place, giving 11100001 = E1 with Cy=1. E1 has four 1 bits, so the
        ' text shows P=1 and, because bit 7 is set, S=1.
        MSG += "RLC  " + NEM2 + "      ; " + NEM2 + "=(11100001) E1 (S=1 Z=0 H=0 P=1 N=0 Cy=1)" + vbCrLf
        MSG += "RET" + vbCrLf
        MSG += vbCrLf
        MSG += "■フラグレジスタ" + vbCrLf
        ' The second row of the flag table is aligned column by column under this header row.
        ' Editing one row without the other puts the marks under the wrong flags.
        MSG += "S：Z：-：H：-：P：N：Cy：" + vbCrLf
        MSG += "*：*：-：0：-：*：0： *：" + vbCrLf
        MSG += "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" + vbCrLf
        MSG += "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" + vbCrLf
        MSG += "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" + vbCrLf
        MSG += "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" + vbCrLf
        MSG += "N [減算をしない ：N=0、減算をした  ：N=1]" + vbCrLf
        MSG += "Cy[実行前のbit7が入ります]" + vbCrLf
        Exit Sub

RLC_HL:
        ' The heading still takes NEM2, but the description, the diagram and the example hard-code
        ' the HL memory wording. The example uses the fixed address C000, so the text reads the
        ' same whatever NEM2 holds beyond the heading.
        MSG = "■RLC " + NEM2 + vbCrLf
        MSG += "「HLレジスタのメモリ」を左ローテートします。" + vbCrLf
        MSG += "bit0は実行前のbit7が入ります。" + vbCrLf
        MSG += "キャリーフラグ(Cy)は実行前のbit7が入ります。" + vbCrLf
        MSG += "結果を「HLレジスタのメモリ」へ返します。" + vbCrLf
        MSG += vbCrLf
        MSG += "Cy << (HL) << bit7" + vbCrLf
        MSG += vbCrLf
        MSG += "■例" + vbCrLf
        ' The example first points HL at C000 and stores F0 there. The RLC (HL) line then shows
        ' the same E1 result as the register form.
        MSG += "LD   HL,#$C000 ; HL=C000" + vbCrLf
        MSG += "LD   (HL),#$F0 ; $C000=(11110000) F0" + vbCrLf
        MSG += "RLC  (HL)      ; $C000=(11100001) E1 (S=1 Z=0 H=0 P=1 N=0 Cy=1)" + vbCrLf
        MSG += "RET" + vbCrLf
        MSG += vbCrLf
        MSG += "■フラグレジスタ" + vbCrLf
        MSG += "S：Z：-：H：-：P：N：Cy：" + vbCrLf
        MSG += "*：*：-：0：-：*：0： *：" + vbCrLf
        MSG += "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" + vbCrLf
        MSG += "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" + vbCrLf
        MSG += "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" + vbCrLf
        MSG += "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" + vbCrLf
        MSG += "N [減算をしない ：N=0、減算をした  ：N=1]" + vbCrLf
        MSG += "Cy[実行前のbit7が入ります]" + vbCrLf
        Exit Sub

RRC:
        MSG = "■RRC " + NEM2 + vbCrLf
        MSG += "「" + NEM2 + "レジスタ」を右ローテートします。" + vbCrLf
        MSG += "bit7は実行前のbit0が入ります。" + vbCrLf
        MSG += "キャリーフラグ(Cy)は実行前のbit0が入ります。" + vbCrLf
        MSG += "結果を「" + NEM2 + "レジスタ」へ返します。" + vbCrLf
        MSG += vbCrLf
        ' For RRC the flow runs the other way: bit 0 leaves on the right into Cy and re-enters on
        ' the left as bit 7.
        MSG += "bit0 >> " + NEM2 + " >> Cy" + vbCrLf
        MSG += vbCrLf
        MSG += "■例" + vbCrLf
        MSG += "LD   " + NEM2 + ",#$0F ; " + NEM2 + "=(00001111) 0F" + vbCrLf
        ' Worked example: 0F is 00001111. Bit 0 (a 1) goes both to Cy and into bit 7, giving
        ' 10000111 = 87 with Cy=1. That result has four 1 bits, so P=1, and bit 7 is set, so S=1.
        MSG += "RRC  " + NEM2 + "      ; " + NEM2 + "=(10000111) 87 (S=1 Z=0 H=0 P=1 N=0 Cy=1)" + vbCrLf
        MSG += "RET" + vbCrLf
        MSG += vbCrLf
        MSG += "■フラグレジスタ" + vbCrLf
        MSG += "S：Z：-：H：-：P：N：Cy：" + vbCrLf
        MSG += "*：*：-：0：-：*：0： *：" + vbCrLf
        MSG += "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" + vbCrLf
        MSG += "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" + vbCrLf
        MSG += "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" + vbCrLf
        MSG += "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" + vbCrLf
        MSG += "N [減算をしない ：N=0、減算をした  ：N=1]" + vbCrLf
        MSG += "Cy[実行前のbit0が入ります]" + vbCrLf
        Exit Sub

RRC_HL:
        MSG = "■RRC " + NEM2 + vbCrLf
        MSG += "「HLレジスタのメモリ」を右ローテートします。" + vbCrLf
        MSG += "bit7は実行前のbit0が入ります。" + vbCrLf
        MSG += "キャリーフラグ(Cy)は実行前のbit0が入ります。" + vbCrLf
        MSG += "結果を「HLレジスタのメモリ」へ返します。" + vbCrLf
        MSG += vbCrLf
        MSG += "bit0 >> (HL) >> Cy" + vbCrLf
        MSG += vbCrLf
        MSG += "■例" + vbCrLf
        MSG += "LD   HL,#$C000 ; HL=C000" + vbCrLf
        MSG += "LD   (HL),#$0F ; $C000=(00001111) 0F" + vbCrLf
        MSG += "RRC  (HL)      ; $C000=(10000111) 87 (S=1 Z=0 H=0 P=1 N=0 Cy=1)" + vbCrLf
        MSG += "RET" + vbCrLf
        MSG += vbCrLf
        MSG += "■フラグレジスタ" + vbCrLf
        MSG += "S：Z：-：H：-：P：N：Cy：" + vbCrLf
        MSG += "*：*：-：0：-：*：0： *：" + vbCrLf
        MSG += "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" + vbCrLf
        MSG += "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" + vbCrLf
        MSG += "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" + vbCrLf
        MSG += "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" + vbCrLf
        MSG += "N [減算をしない ：N=0、減算をした  ：N=1]" + vbCrLf
        MSG += "Cy[実行前のbit0が入ります]" + vbCrLf
        Exit Sub

RL:
        ' RL differs from RLC in what enters bit 0: the carry held before the instruction, not bit
        ' 7. For that reason this block carries two examples, one for each starting carry.
        MSG = "■RL " + NEM2 + vbCrLf
        MSG += "「" + NEM2 + "レジスタ」を左ローテートします。" + vbCrLf
        MSG += "bit0は実行前キャリーフラグ(Cy)が入ります。" + vbCrLf
        MSG += "キャリーフラグ(Cy)は実行前のbit7が入ります。" + vbCrLf
        MSG += "結果を「" + NEM2 + "レジスタ」へ返します。" + vbCrLf
        MSG += vbCrLf
        MSG += "Cy << " + NEM2 + " << 実行前Cy" + vbCrLf
        MSG += vbCrLf
        MSG += "■例1 実行前のキャリーが0の場合" + vbCrLf
        MSG += "LD   " + NEM2 + ",#$0F ; " + NEM2 + "=(00001111) 0F" + vbCrLf
        ' The first example uses OR of the register with itself to clear the carry without
        ' changing the value, so the rotate starts with Cy=0. 0F then becomes 1E, since bit 0
        ' receives 0 and the old bit 7 (0) goes to Cy.
        MSG += "OR   " + NEM2 + "      ; (" + NEM2 + "の値を変えずキャリーを0)" + vbCrLf
        MSG += "RL   " + NEM2 + "      ; " + NEM2 + "=(00011110) 1E (S=0 Z=0 H=0 P=1 N=0 Cy=0)" + vbCrLf
        MSG += "RET" + vbCrLf
        MSG += "■例2 実行前のキャリーが1の場合" + vbCrLf
        MSG += "LD   " + NEM2 + ",#$0F ; " + NEM2 + "=(00001111) 0F" + vbCrLf
        ' In the second example, SCF sets the carry first. The same 0F therefore becomes 1F, since
        ' bit 0 now receives 1. 1F has five 1 bits, so P=0 in that line.
        MSG += "SCF         ; (キャリーを1)" + vbCrLf
        MSG += "RL   " + NEM2 + "      ; " + NEM2 + "=(00011111) 1F (S=0 Z=0 H=0 P=0 N=0 Cy=0)" + vbCrLf
        MSG += "RET" + vbCrLf
        MSG += vbCrLf
        MSG += "■フラグレジスタ" + vbCrLf
        MSG += "S：Z：-：H：-：P：N：Cy：" + vbCrLf
        MSG += "*：*：-：0：-：*：0： *：" + vbCrLf
        MSG += "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" + vbCrLf
        MSG += "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" + vbCrLf
        MSG += "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" + vbCrLf
        MSG += "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" + vbCrLf
        MSG += "N [減算をしない ：N=0、減算をした  ：N=1]" + vbCrLf
        MSG += "Cy[実行前のbit7が入ります]" + vbCrLf
        Exit Sub

RL_HL:
        MSG = "■RL " + NEM2 + vbCrLf
        MSG += "「HLレジスタのメモリ」を左ローテートします。" + vbCrLf
        MSG += "bit0は実行前キャリーフラグ(Cy)が入ります。" + vbCrLf
        MSG += "キャリーフラグ(Cy)は実行前のbit7が入ります。" + vbCrLf
        MSG += "結果を「HLレジスタのメモリ」へ返します。" + vbCrLf
        MSG += vbCrLf
        MSG += "Cy << (HL) << 実行前Cy" + vbCrLf
        MSG += vbCrLf
        MSG += "■例1 実行前のキャリーが0の場合" + vbCrLf
        MSG += "LD   HL,#$C000 ; HL=C000" + vbCrLf
        MSG += "LD   (HL),#$0F ; $C000=(00001111) 0F" + vbCrLf
        MSG += "OR   (HL)      ; ($C000の値を変えずキャリーを0)" + vbCrLf
        MSG += "RL   (HL)      ; $C000=(00011110) 1E (S=0 Z=0 H=0 P=1 N=0 Cy=0)" + vbCrLf
        MSG += "RET" + vbCrLf

        ' The second example is appended straight after the first RET with no blank line between
        ' them. The output therefore shows the two examples as adjacent blocks.
        MSG += "■例2 実行前のキャリーが1の場合" + vbCrLf
        MSG += "LD   HL,#$C000 ; HL=C000" + vbCrLf
        MSG += "LD   (HL),#$0F ; $C000=(00001111) 0F" + vbCrLf
        MSG += "SCF            ; (キャリーを1)" + vbCrLf
        MSG += "RL   (HL)      ; $C000=(00011111) 1F (S=0 Z=0 H=0 P=0 N=0 Cy=0)" + vbCrLf
        MSG += "RET" + vbCrLf
        MSG += vbCrLf
        MSG += "■フラグレジスタ" + vbCrLf
        MSG += "S：Z：-：H：-：P：N：Cy：" + vbCrLf
        MSG += "*：*：-：0：-：*：0： *：" + vbCrLf
        MSG += "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" + vbCrLf
        MSG += "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" + vbCrLf
        MSG += "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" + vbCrLf
        MSG += "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" + vbCrLf
        MSG += "N [減算をしない ：N=0、減算をした  ：N=1]" + vbCrLf
        MSG += "Cy[実行前のbit7が入ります]" + vbCrLf
        Exit Sub

RR:
        ' RR mirrors RL: the old carry enters bit 7 and bit 0 leaves into Cy. Its two examples
        ' also start from the two carry states.
        MSG = "■RR " + NEM2 + vbCrLf
        MSG += "「" + NEM2 + "レジスタ」を右ローテートします。" + vbCrLf
        MSG += "bit7は実行前キャリーフラグ(Cy)が入ります。" + vbCrLf
        MSG += "キャリーフラグ(Cy)は実行前のbit0が入ります。" + vbCrLf
        MSG += "結果を「" + NEM2 + "レジスタ」へ返します。" + vbCrLf
        MSG += vbCrLf
        MSG += "実行前Cy >> " + NEM2 + " >> Cy" + vbCrLf
        MSG += vbCrLf
        MSG += "■例1 実行前のキャリーが0の場合" + vbCrLf
        MSG += "LD   " + NEM2 + ",#$F0 ; " + NEM2 + "=(11110000) F0" + vbCrLf
        MSG += "OR   " + NEM2 + "      ; (" + NEM2 + "の値を変えずキャリーを0)" + vbCrLf
        ' With Cy cleared, F0 (11110000) shifts right to 01111000 = 78, and bit 0 (0) goes to Cy.
        ' With Cy set by SCF in the second example, bit 7 becomes 1, giving F8 with S=1 and five 1
        ' bits, so P=0.
        MSG += "RR   " + NEM2 + "      ; " + NEM2 + "=(01111000) 78 (S=0 Z=0 H=0 P=1 N=0 Cy=0)" + vbCrLf
        MSG += "RET" + vbCrLf

        MSG += "■例2 実行前のキャリーが1の場合" + vbCrLf
        MSG += "LD   " + NEM2 + ",#$F0 ; " + NEM2 + "=(11110000) F0" + vbCrLf
        MSG += "SCF         ; (キャリーを1)" + vbCrLf
        MSG += "RR   " + NEM2 + "      ; " + NEM2 + "=(11111000) F8 (S=1 Z=0 H=0 P=0 N=0 Cy=0)" + vbCrLf
        MSG += "RET" + vbCrLf
        MSG += vbCrLf
        MSG += "■フラグレジスタ" + vbCrLf
        MSG += "S：Z：-：H：-：P：N：Cy：" + vbCrLf
        MSG += "*：*：-：0：-：*：0： *：" + vbCrLf
        MSG += "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" + vbCrLf
        MSG += "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" + vbCrLf
        MSG += "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" + vbCrLf
        MSG += "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" + vbCrLf
        MSG += "N [減算をしない ：N=0、減算をした  ：N=1]" + vbCrLf
        MSG += "Cy[実行前のbit0が入ります]" + vbCrLf
        Exit Sub

RR_HL:
        MSG = "■RR " + NEM2 + vbCrLf
        MSG += "「HLレジスタのメモリ」を右ローテートします。" + vbCrLf
        MSG += "bit7は実行前キャリーフラグ(Cy)が入ります。" + vbCrLf
        MSG += "キャリーフラグ(Cy)は実行前のbit0が入ります。" + vbCrLf
        MSG += "結果を「HLレジスタのメモリ」へ返します。" + vbCrLf
        MSG += vbCrLf
        MSG += "実行前Cy >> (HL) >> Cy" + vbCrLf
        MSG += vbCrLf
        MSG += "■例1 実行前のキャリーが0の場合" + vbCrLf
        MSG += "LD   HL,#$C000 ; HL=C000" + vbCrLf
        MSG += "LD   (HL),#$F0 ; $C000=(11110000) F0" + vbCrLf
        MSG += "OR   (HL)      ; ($C000の値を変えずキャリーを0)" + vbCrLf
        MSG += "RR   (HL)      ; $C000=(01111000) 78 (S=0 Z=0 H=0 P=1 N=0 Cy=0)" + vbCrLf
        MSG += "RET" + vbCrLf

        MSG += "■例2 実行前のキャリーが1の場合" + vbCrLf
        MSG += "LD   HL,#$C000 ; HL=C000" + vbCrLf
        MSG += "LD   (HL),#$F0 ; $C000=(11110000) F0" + vbCrLf
        MSG += "SCF            ; (キャリーを1)" + vbCrLf
        MSG += "RR   (HL)      ; $C000=(11111000) F8 (S=1 Z=0 H=0 P=0 N=0 Cy=0)" + vbCrLf
        MSG += "RET" + vbCrLf
        MSG += vbCrLf
        MSG += "■フラグレジスタ" + vbCrLf
        MSG += "S：Z：-：H：-：P：N：Cy：" + vbCrLf
        MSG += "*：*：-：0：-：*：0： *：" + vbCrLf
        MSG += "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" + vbCrLf
        MSG += "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" + vbCrLf
        MSG += "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" + vbCrLf
        MSG += "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" + vbCrLf
        MSG += "N [減算をしない ：N=0、減算をした  ：N=1]" + vbCrLf
        MSG += "Cy[実行前のbit0が入ります]" + vbCrLf
        Exit Sub

SLA:
        ' SLA is a shift, not a rotate: bit 0 always receives 0, and the old bit 7 is pushed out
        ' into Cy.
        MSG = "■SLA " + NEM2 + vbCrLf
        MSG += "「" + NEM2 + "レジスタのbit」を左にシフトします。" + vbCrLf
        MSG += "bit0は0が入ります。" + vbCrLf
        MSG += "キャリーフラグ(Cy)は実行前のbit7が入ります。" + vbCrLf
        MSG += "結果を「" + NEM2 + "レジスタ」へ返します。" + vbCrLf
        MSG += vbCrLf
        MSG += "Cy << " + NEM2 + " << 0" + vbCrLf
        MSG += vbCrLf
        MSG += "■例" + vbCrLf
        MSG += "LD   " + NEM2 + ",#$0F ; " + NEM2 + "=(00001111) 0F" + vbCrLf
        ' Worked example: 0F is 00001111, which shifts to 00011110 = 1E. The old bit 7 was 0, so
        ' Cy=0, and four 1 bits give P=1.
        MSG += "SLA  " + NEM2 + "      ; " + NEM2 + "=(00011110) 1E (S=0 Z=0 H=0 P=1 N=0 Cy=0)" + vbCrLf
        MSG += "RET" + vbCrLf
        MSG += vbCrLf
        MSG += "■フラグレジスタ" + vbCrLf
        MSG += "S：Z：-：H：-：P：N：Cy：" + vbCrLf
        MSG += "*：*：-：0：-：*：0： *：" + vbCrLf
        MSG += "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" + vbCrLf
        MSG += "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" + vbCrLf
        MSG += "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" + vbCrLf
        MSG += "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" + vbCrLf
        MSG += "N [減算をしない ：N=0、減算をした  ：N=1]" + vbCrLf
        MSG += "Cy[実行前のbit7が入ります]" + vbCrLf
        Exit Sub

SLA_HL:
        MSG = "■SLA " + NEM2 + vbCrLf
        MSG += "「HLレジスタのメモリのbit」を左にシフトします。" + vbCrLf
        MSG += "bit0は0が入ります。" + vbCrLf
        MSG += "キャリーフラグ(Cy)は実行前のbit7が入ります。" + vbCrLf
        MSG += "結果を「HLレジスタのメモリ」へ返します。" + vbCrLf
        MSG += vbCrLf
        MSG += "Cy << (HL) << 0" + vbCrLf
        MSG += vbCrLf
        MSG += "■例" + vbCrLf
        MSG += "LD   HL,#$C000 ; HL=C000" + vbCrLf
        MSG += "LD   (HL),#$0F ; $C000=(00001111) 0F" + vbCrLf
        MSG += "SLA  (HL)      ; $C000=(00011110) 1E (S=0 Z=0 H=0 P=1 N=0 Cy=0)" + vbCrLf
        MSG += "RET" + vbCrLf
        MSG += vbCrLf
        MSG += "■フラグレジスタ" + vbCrLf
        MSG += "S：Z：-：H：-：P：N：Cy：" + vbCrLf
        MSG += "*：*：-：0：-：*：0： *：" + vbCrLf
        MSG += "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" + vbCrLf
        MSG += "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" + vbCrLf
        MSG += "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" + vbCrLf
        MSG += "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" + vbCrLf
        MSG += "N [減算をしない ：N=0、減算をした  ：N=1]" + vbCrLf
        MSG += "Cy[実行前のbit7が入ります]" + vbCrLf
        Exit Sub

SRA:
        ' SRA keeps bit 7 as it was while shifting right, so the sign of a signed byte is
        ' preserved. Bit 0 goes to Cy.
        MSG = "■SRA " + NEM2 + vbCrLf
        MSG += "「" + NEM2 + "レジスタ」を右にシフトします。" + vbCrLf
        MSG += "bit7は変化しません。" + vbCrLf
        MSG += "キャリーフラグ(Cy)は実行前のbit0が入ります。" + vbCrLf
        MSG += "結果を「" + NEM2 + "レジスタ」へ返します。" + vbCrLf
        MSG += vbCrLf
        MSG += "bit7 >> " + NEM2 + " >> Cy" + vbCrLf
        MSG += vbCrLf
        MSG += "■例1" + vbCrLf
        MSG += "LD   " + NEM2 + ",#$F0 ; " + NEM2 + "=(11110000) F0" + vbCrLf
        ' The two examples show the kept bit 7 in two cases. F0 becomes F8 with Cy=0. 8F
        ' (10001111) becomes 11000111 = C7 with Cy=1, because its old bit 0 was 1.
        MSG += "SRA  " + NEM2 + "      ; " + NEM2 + "=(11111000) F8 (S=1 Z=0 H=0 P=0 N=0 Cy=0)" + vbCrLf
        MSG += "RET" + vbCrLf
        MSG += "■例2" + vbCrLf
        MSG += "LD   " + NEM2 + ",#$8F ; " + NEM2 + "=(10001111) 8F" + vbCrLf
        MSG += "SRA  " + NEM2 + "      ; " + NEM2 + "=(11000111) C7 (S=1 Z=0 H=0 P=0 N=0 Cy=1)" + vbCrLf
        MSG += "RET" + vbCrLf
        MSG += vbCrLf
        MSG += "■フラグレジスタ" + vbCrLf
        MSG += "S：Z：-：H：-：P：N：Cy：" + vbCrLf
        MSG += "*：*：-：0：-：*：0： *：" + vbCrLf
        MSG += "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" + vbCrLf
        MSG += "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" + vbCrLf
        MSG += "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" + vbCrLf
        MSG += "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" + vbCrLf
        MSG += "N [減算をしない ：N=0、減算をした  ：N=1]" + vbCrLf
        MSG += "Cy[実行前のbit0が入ります]" + vbCrLf
        Exit Sub

SRA_HL:
        MSG = "■SRA " + NEM2 + vbCrLf
        ' Like the other memory blocks, this one repeats the register text with (HL) and the C000
        ' example in place of NEM2.
        MSG += "「HLレジスタのメモリ」を右にシフトします。" + vbCrLf
        MSG += "bit7は変化しません。" + vbCrLf
        MSG += "キャリーフラグ(Cy)は実行前のbit0が入ります。" + vbCrLf
        MSG += "結果を「HLレジスタのメモリ」へ返します。" + vbCrLf
        MSG += vbCrLf
        MSG += "bit7 >> (HL) >> Cy" + vbCrLf
        MSG += vbCrLf
        MSG += "■例1" + vbCrLf
        MSG += "LD   HL,#$C000 ; HL=C000" + vbCrLf
        MSG += "LD   (HL),#$F0 ; $C000=(11110000) F0" + vbCrLf
        MSG += "SRA  (HL)      ; $C000=(11111000) F8 (S=1 Z=0 H=0 P=0 N=0 Cy=0)" + vbCrLf
        MSG += "RET" + vbCrLf
        MSG += "■例2" + vbCrLf
        MSG += "LD   HL,#$C000 ; HL=C000" + vbCrLf
        MSG += "LD   (HL),#$8F ; $C000=(10001111) 8F" + vbCrLf
        MSG += "SRA  (HL)      ; $C000=(11000111) C7 (S=1 Z=0 H=0 P=0 N=0 Cy=1)" + vbCrLf
        MSG += "RET" + vbCrLf
        MSG += vbCrLf
        MSG += "■フラグレジスタ" + vbCrLf
        MSG += "S：Z：-：H：-：P：N：Cy：" + vbCrLf
        MSG += "*：*：-：0：-：*：0： *：" + vbCrLf
        MSG += "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" + vbCrLf
        MSG += "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" + vbCrLf
        MSG += "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" + vbCrLf
        MSG += "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" + vbCrLf
        MSG += "N [減算をしない ：N=0、減算をした  ：N=1]" + vbCrLf
        MSG += "Cy[実行前のbit0が入ります]" + vbCrLf
        Exit Sub

ERROR50:
        ' The undefined range gets only this single line: no example and no flag table. The caller
        ' therefore receives a much shorter MSG for 30-37.
        MSG = "■(Z80 未定義)" + vbCrLf
        Exit Sub

SRL:
        ' SRL differs from SRA only in what enters bit 7, which is always 0 here. The same input
        ' F0 therefore yields 78 here but F8 under SRA.
        MSG = "■SRL " + NEM2 + vbCrLf
        MSG += "「" + NEM2 + "レジスタ」を右にシフトします。" + vbCrLf
        MSG += "bit7は0が入ります。" + vbCrLf
        MSG += "キャリーフラグ(Cy)は実行前のbit0が入ります。" + vbCrLf
        MSG += "結果を「" + NEM2 + "レジスタ」へ返します。" + vbCrLf
        MSG += vbCrLf
        MSG += "0 >> " + NEM2 + " >> Cy" + vbCrLf
        MSG += vbCrLf
        MSG += "■例" + vbCrLf
        MSG += "LD   " + NEM2 + ",#$F0 ; " + NEM2 + "=(11110000) F0" + vbCrLf
        ' Worked example: F0 (11110000) becomes 01111000 = 78. The old bit 0 was 0, so Cy=0, and
        ' four 1 bits give P=1.
        MSG += "SRL  " + NEM2 + "      ; " + NEM2 + "=(01111000) 78 (S=0 Z=0 H=0 P=1 N=0 Cy=0)" + vbCrLf
        MSG += "RET" + vbCrLf
        MSG += vbCrLf
        MSG += "■フラグレジスタ" + vbCrLf
        MSG += "S：Z：-：H：-：P：N：Cy：" + vbCrLf
        MSG += "*：*：-：0：-：*：0： *：" + vbCrLf
        MSG += "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" + vbCrLf
        MSG += "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" + vbCrLf
        MSG += "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" + vbCrLf
        MSG += "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" + vbCrLf
        MSG += "N [減算をしない ：N=0、減算をした  ：N=1]" + vbCrLf
        MSG += "Cy[実行前のbit0が入ります]" + vbCrLf
        Exit Sub

SRL_HL:
        MSG = "■SRL " + NEM2 + vbCrLf
        MSG += "「HLレジスタのメモリ」を右にシフトします。" + vbCrLf
        MSG += "bit7は0が入ります。" + vbCrLf
        MSG += "キャリーフラグ(Cy)は実行前のbit0が入ります。" + vbCrLf
        MSG += "結果を「HLレジスタのメモリ」に返します。" + vbCrLf
        MSG += vbCrLf
        MSG += "0 >> (HL) >> Cy" + vbCrLf
        MSG += vbCrLf
        MSG += "■例" + vbCrLf
        MSG += "LD   HL,#$C000 ; HL=C000" + vbCrLf
        MSG += "LD   (HL),#$F0 ; $C000=(11110000) F0" + vbCrLf
        MSG += "SRL  (HL)      ; $C000=(01111000) 78 (S=0 Z=0 H=0 P=1 N=0 Cy=0)" + vbCrLf
        MSG += "RET" + vbCrLf
        MSG += vbCrLf
        MSG += "■フラグレジスタ" + vbCrLf
        MSG += "S：Z：-：H：-：P：N：Cy：" + vbCrLf
        MSG += "*：*：-：0：-：*：0： *：" + vbCrLf
        MSG += "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" + vbCrLf
        MSG += "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" + vbCrLf
        MSG += "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" + vbCrLf
        MSG += "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" + vbCrLf
        MSG += "N [減算をしない ：N=0、減算をした  ：N=1]" + vbCrLf
        MSG += "Cy[実行前のbit0が入ります]" + vbCrLf
        Exit Sub

BIT:
        MSG = "■BIT " + NEM2 + vbCrLf
        ' From here to the end, NEM2 must hold at least three characters in the form bit digit,
        ' separator, register letter, such as "3,B". Character 0 is taken as the bit number and
        ' character 2 as the register. A shorter string makes Substring throw
        ' ArgumentOutOfRangeException. With "3,B" this line produces the text for bit 3 of
        ' register B.
        MSG += "「" + NEM2.Substring(2, 1) + "レジスタのbit" + NEM2.Substring(0, 1) + "」が、" + vbCrLf
        MSG += "「0ならZ=1、1ならZ=0」になります。(フラグのみ変化)" + vbCrLf
        MSG += vbCrLf
        MSG += "■例" + vbCrLf
        ' The example loads a value with only the tested bit set, which is 2 to the power of the
        ' bit number. For example, bit 5 gives 20 hex = 00100000. This is why the BIT line below
        ' can always say the bit is 1 and Z=0. A first character outside 0-7 matches no branch,
        ' and the LD line is simply left out.
        If NEM2.Substring(0, 1) = "0" Then
            MSG += "LD   " + NEM2.Substring(2, 1) + ",#$01 ; " + NEM2.Substring(2, 1) + "=(00000001) 01" + vbCrLf
        ElseIf NEM2.Substring(0, 1) = "1" Then
            MSG += "LD   " + NEM2.Substring(2, 1) + ",#$02 ; " + NEM2.Substring(2, 1) + "=(00000010) 02" + vbCrLf
        ElseIf NEM2.Substring(0, 1) = "2" Then
            MSG += "LD   " + NEM2.Substring(2, 1) + ",#$04 ; " + NEM2.Substring(2, 1) + "=(00000100) 04" + vbCrLf
        ElseIf NEM2.Substring(0, 1) = "3" Then
            MSG += "LD   " + NEM2.Substring(2, 1) + ",#$08 ; " + NEM2.Substring(2, 1) + "=(00001000) 08" + vbCrLf
        ElseIf NEM2.Substring(0, 1) = "4" Then
            MSG += "LD   " + NEM2.Substring(2, 1) + ",#$10 ; " + NEM2.Substring(2, 1) + "=(00010000) 10" + vbCrLf
        ElseIf NEM2.Substring(0, 1) = "5" Then
            MSG += "LD   " + NEM2.Substring(2, 1) + ",#$20 ; " + NEM2.Substring(2, 1) + "=(00100000) 20" + vbCrLf
        ElseIf NEM2.Substring(0, 1) = "6" Then
            MSG += "LD   " + NEM2.Substring(2, 1) + ",#$40 ; " + NEM2.Substring(2, 1) + "=(01000000) 40" + vbCrLf
        ElseIf NEM2.Substring(0, 1) = "7" Then
            MSG += "LD   " + NEM2.Substring(2, 1) + ",#$80 ; " + NEM2.Substring(2, 1) + "=(10000000) 80" + vbCrLf
        End If
        ' This line is appended whether or not a branch above added the LD line. The whole NEM2 is
        ' repeated here, so the bit and register appear exactly as the caller supplied them.
        MSG += "BIT  " + NEM2 + "    ; bit" + NEM2.Substring(0, 1) + "が1なのでZ=0" + vbCrLf
        MSG += "RET" + vbCrLf
        MSG += vbCrLf
        MSG += "■フラグレジスタ" + vbCrLf
        MSG += "S：Z：-：H：-：P：N：Cy：" + vbCrLf
        ' Unlike the rotate and shift tables, this one marks H as 1 and Cy as unaffected. For that
        ' reason the list below it has no Cy line.
        MSG += "*：*：-：1：-：*：0： -：" + vbCrLf
        MSG += "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" + vbCrLf
        MSG += "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" + vbCrLf
        MSG += "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" + vbCrLf
        MSG += "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" + vbCrLf
        MSG += "N [減算をしない ：N=0、減算をした  ：N=1]" + vbCrLf
        Exit Sub

BIT_HL:
        MSG = "■BIT " + NEM2 + vbCrLf
        ' Only character 0 of NEM2 is read here, because the operand is always memory at HL. NEM2
        ' as a whole still appears in the heading and in the BIT line.
        MSG += "「HLレジスタのメモリのbit" + NEM2.Substring(0, 1) + "」が、" + vbCrLf
        MSG += "「0ならZ=1、1ならZ=0」になります。(フラグのみ変化)" + vbCrLf
        MSG += vbCrLf
        MSG += "■例" + vbCrLf
        MSG += "LD   HL,#$C000 ; HL=C000" + vbCrLf
        ' The memory example stores the same single-bit values as the register block. Bit 0 gives
        ' 01, and each higher bit doubles the value, up to 80 for bit 7.
        If NEM2.Substring(0, 1) = "0" Then
            MSG += "LD   (HL),#$01 ; $C000=(00000001) 01" + vbCrLf
        ElseIf NEM2.Substring(0, 1) = "1" Then
            MSG += "LD   (HL),#$02 ; $C000=(00000010) 02" + vbCrLf
        ElseIf NEM2.Substring(0, 1) = "2" Then
            MSG += "LD   (HL),#$04 ; $C000=(00000100) 04" + vbCrLf
        ElseIf NEM2.Substring(0, 1) = "3" Then
            MSG += "LD   (HL),#$08 ; $C000=(00001000) 08" + vbCrLf
        ElseIf NEM2.Substring(0, 1) = "4" Then
            MSG += "LD   (HL),#$10 ; $C000=(00010000) 10" + vbCrLf
        ElseIf NEM2.Substring(0, 1) = "5" Then
            MSG += "LD   (HL),#$20 ; $C000=(00100000) 20" + vbCrLf
        ElseIf NEM2.Substring(0, 1) = "6" Then
            MSG += "LD   (HL),#$40 ; $C000=(01000000) 40" + vbCrLf
        ElseIf NEM2.Substring(0, 1) = "7" Then
            MSG += "LD   (HL),#$80 ; $C000=(10000000) 80" + vbCrLf
        End If
        MSG += "BIT  " + NEM2 + "    ; bit" + NEM2.Substring(0, 1) + "が1なのでZ=0" + vbCrLf
        MSG += "RET" + vbCrLf
        MSG += vbCrLf
        MSG += "■フラグレジスタ" + vbCrLf
        MSG += "S：Z：-：H：-：P：N：Cy：" + vbCrLf
        MSG += "*：*：-：1：-：*：0： -：" + vbCrLf
        MSG += "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" + vbCrLf
        MSG += "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" + vbCrLf
        MSG += "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" + vbCrLf
        MSG += "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" + vbCrLf
        MSG += "N [減算をしない ：N=0、減算をした  ：N=1]" + vbCrLf
        Exit Sub

RES:
        MSG = "■RES " + NEM2 + vbCrLf
        MSG += "「" + NEM2.Substring(2, 1) + "レジスタのbit" + NEM2.Substring(0, 1) + "」を0にします。" + vbCrLf
        MSG += "結果を「" + NEM2.Substring(2, 1) + "レジスタ」へ返します。" + vbCrLf
        MSG += vbCrLf
        MSG += "■例" + vbCrLf
        ' RES examples start from FF so that the cleared bit stands out. Clearing bit n removes 2
        ' to the power of n. For example, bit 3 gives FF minus 08 = F7 = 11110111.
        MSG += "LD   " + NEM2.Substring(2, 1) + ",FF ; " + NEM2.Substring(2, 1) + "=(11111111) FF" + vbCrLf
        If NEM2.Substring(0, 1) = "0" Then
            MSG += "RES  " + NEM2 + "  ; " + NEM2.Substring(2, 1) + "=(11111110) FE" + vbCrLf
        ElseIf NEM2.Substring(0, 1) = "1" Then
            MSG += "RES  " + NEM2 + "  ; " + NEM2.Substring(2, 1) + "=(11111101) FD" + vbCrLf
        ElseIf NEM2.Substring(0, 1) = "2" Then
            MSG += "RES  " + NEM2 + "  ; " + NEM2.Substring(2, 1) + "=(11111011) FB" + vbCrLf
        ElseIf NEM2.Substring(0, 1) = "3" Then
            MSG += "RES  " + NEM2 + "  ; " + NEM2.Substring(2, 1) + "=(11110111) F7" + vbCrLf
        ElseIf NEM2.Substring(0, 1) = "4" Then
            MSG += "RES  " + NEM2 + "  ; " + NEM2.Substring(2, 1) + "=(11101111) EF" + vbCrLf
        ElseIf NEM2.Substring(0, 1) = "5" Then
            MSG += "RES  " + NEM2 + "  ; " + NEM2.Substring(2, 1) + "=(11011111) DF" + vbCrLf
        ElseIf NEM2.Substring(0, 1) = "6" Then
            MSG += "RES  " + NEM2 + "  ; " + NEM2.Substring(2, 1) + "=(10111111) BF" + vbCrLf
        ElseIf NEM2.Substring(0, 1) = "7" Then
            MSG += "RES  " + NEM2 + "  ; " + NEM2.Substring(2, 1) + "=(01111111) 7F" + vbCrLf
        End If
        MSG += "RET" + vbCrLf
        MSG += vbCrLf
        MSG += "■フラグレジスタ" + vbCrLf
        MSG += "S：Z：-：H：-：P/V：N：Cy：" + vbCrLf
        ' RES and SET leave every flag as it was. Their tables therefore show only dashes and
        ' carry no per-flag explanation lines.
        MSG += "-：-：-：-：-： - ：-： -：" + vbCrLf
        MSG += "変化なし" + vbCrLf
        Exit Sub

RES_HL:
        MSG = "■RES " + NEM2 + vbCrLf
        MSG += "「HLレジスタのメモリのbit" + NEM2.Substring(0, 1) + "」を0にします。" + vbCrLf
        MSG += "結果を「HLレジスタのメモリ」へ返します。" + vbCrLf
        MSG += vbCrLf
        MSG += "■例" + vbCrLf
        MSG += "LD   HL,#$C000 ; HL=C000" + vbCrLf
        MSG += "LD   (HL),#$FF ; $C000=(11111111) FF" + vbCrLf
        ' In the memory variants the RES line hard-codes the digit and "(HL)" instead of repeating
        ' NEM2. This keeps the padding before the semicolon fixed.
        If NEM2.Substring(0, 1) = "0" Then
            MSG += "RES  0,(HL)    ; $C000=(11111110) FE" + vbCrLf
        ElseIf NEM2.Substring(0, 1) = "1" Then
            MSG += "RES  1,(HL)    ; $C000=(11111101) FD" + vbCrLf
        ElseIf NEM2.Substring(0, 1) = "2" Then
            MSG += "RES  2,(HL)    ; $C000=(11111011) FB" + vbCrLf
        ElseIf NEM2.Substring(0, 1) = "3" Then
            MSG += "RES  3,(HL)    ; $C000=(11110111) F7" + vbCrLf
        ElseIf NEM2.Substring(0, 1) = "4" Then
            MSG += "RES  4,(HL)    ; $C000=(11101111) EF" + vbCrLf
        ElseIf NEM2.Substring(0, 1) = "5" Then
            MSG += "RES  5,(HL)    ; $C000=(11011111) DF" + vbCrLf
        ElseIf NEM2.Substring(0, 1) = "6" Then
            MSG += "RES  6,(HL)    ; $C000=(10111111) BF" + vbCrLf
        ElseIf NEM2.Substring(0, 1) = "7" Then
            MSG += "RES  7,(HL)    ; $C000=(01111111) 7F" + vbCrLf
        End If
        MSG += "RET" + vbCrLf
        MSG += vbCrLf
        MSG += "■フラグレジスタ" + vbCrLf
        MSG += "S：Z：-：H：-：P/V：N：Cy：" + vbCrLf
        MSG += "-：-：-：-：-： - ：-： -：" + vbCrLf
        MSG += "変化なし" + vbCrLf
        Exit Sub

' The label is bracketed because SET is a Visual Basic keyword. The GoTo [SET] in the Select Case
' must use the same bracketed form.
[SET]:
        MSG = "■SET " + NEM2 + vbCrLf
        MSG += "「" + NEM2.Substring(2, 1) + "レジスタのbit" + NEM2.Substring(0, 1) + "」を1にします。" + vbCrLf
        MSG += "結果を「" + NEM2.Substring(2, 1) + "レジスタ」へ返します。" + vbCrLf
        MSG += vbCrLf
        MSG += "■例" + vbCrLf
        ' SET examples start from 00 so that the one bit being set is the whole result. That
        ' result is the same power-of-two table used by BIT: bit 0 gives 01, up to 80 for bit 7.
        MSG += "LD   " + NEM2.Substring(2, 1) + ",00 ; " + NEM2.Substring(2, 1) + "=(00000000) 00" + vbCrLf
        If NEM2.Substring(0, 1) = "0" Then
            MSG += "SET  " + NEM2 + "  ; " + NEM2.Substring(2, 1) + "=(00000001) 01" + vbCrLf
        ElseIf NEM2.Substring(0, 1) = "1" Then
            MSG += "SET  " + NEM2 + "  ; " + NEM2.Substring(2, 1) + "=(00000010) 02" + vbCrLf
        ElseIf NEM2.Substring(0, 1) = "2" Then
            MSG += "SET  " + NEM2 + "  ; " + NEM2.Substring(2, 1) + "=(00000100) 04" + vbCrLf
        ElseIf NEM2.Substring(0, 1) = "3" Then
            MSG += "SET  " + NEM2 + "  ; " + NEM2.Substring(2, 1) + "=(00001000) 08" + vbCrLf
        ElseIf NEM2.Substring(0, 1) = "4" Then
            MSG += "SET  " + NEM2 + "  ; " + NEM2.Substring(2, 1) + "=(00010000) 10" + vbCrLf
        ElseIf NEM2.Substring(0, 1) = "5" Then
            MSG += "SET  " + NEM2 + "  ; " + NEM2.Substring(2, 1) + "=(00100000) 20" + vbCrLf
        ElseIf NEM2.Substring(0, 1) = "6" Then
            MSG += "SET  " + NEM2 + "  ; " + NEM2.Substring(2, 1) + "=(01000000) 40" + vbCrLf
        ElseIf NEM2.Substring(0, 1) = "7" Then
            MSG += "SET  " + NEM2 + "  ; " + NEM2.Substring(2, 1) + "=(10000000) 80" + vbCrLf
        End If
        MSG += "RET" + vbCrLf
        MSG += vbCrLf
        MSG += "■フラグレジスタ" + vbCrLf
        MSG += "S：Z：-：H：-：P/V：N：Cy：" + vbCrLf
        MSG += "-：-：-：-：-： - ：-： -：" + vbCrLf
        MSG += "変化なし" + vbCrLf
        Exit Sub

SET_HL:
        MSG = "■SET " + NEM2 + vbCrLf
        MSG += "「HLレジスタのメモリのbit" + NEM2.Substring(0, 1) + "」を1にします。" + vbCrLf
        MSG += "結果を「HLレジスタのメモリ」へ返します。" + vbCrLf
        MSG += vbCrLf
        MSG += "■例" + vbCrLf
        MSG += "LD   HL,#$C000 ; HL=C000" + vbCrLf
        MSG += "LD   (HL),#$00 ; $C000=(00000000) 00" + vbCrLf
        ' As in RES_HL, the SET (HL) lines hard-code the bit digit taken from character 0 of NEM2,
        ' with the fixed address C000 in the comment text.
        If NEM2.Substring(0, 1) = "0" Then
            MSG += "SET  0,(HL)    ; $C000=(00000001) 01" + vbCrLf
        ElseIf NEM2.Substring(0, 1) = "1" Then
            MSG += "SET  1,(HL)    ; $C000=(00000010) 02" + vbCrLf
        ElseIf NEM2.Substring(0, 1) = "2" Then
            MSG += "SET  2,(HL)    ; $C000=(00000100) 04" + vbCrLf
        ElseIf NEM2.Substring(0, 1) = "3" Then
            MSG += "SET  3,(HL)    ; $C000=(00001000) 08" + vbCrLf
        ElseIf NEM2.Substring(0, 1) = "4" Then
            MSG += "SET  4,(HL)    ; $C000=(00010000) 10" + vbCrLf
        ElseIf NEM2.Substring(0, 1) = "5" Then
            MSG += "SET  5,(HL)    ; $C000=(00100000) 20" + vbCrLf
        ElseIf NEM2.Substring(0, 1) = "6" Then
            MSG += "SET  6,(HL)    ; $C000=(01000000) 40" + vbCrLf
        ElseIf NEM2.Substring(0, 1) = "7" Then
            MSG += "SET  7,(HL)    ; $C000=(10000000) 80" + vbCrLf
        End If
        MSG += "RET" + vbCrLf
        MSG += vbCrLf
        MSG += "■フラグレジスタ" + vbCrLf
        MSG += "S：Z：-：H：-：P/V：N：Cy：" + vbCrLf
        MSG += "-：-：-：-：-： - ：-： -：" + vbCrLf
        ' This last block has no Exit Sub and ends by reaching End Sub. A new label added after it
        ' would need an Exit Sub here, or SET_HL text would run into it.
        MSG += "変化なし" + vbCrLf

    End Sub

End Module
