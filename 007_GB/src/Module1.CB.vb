' Builds a Japanese help text for one instruction from the rotate, shift, swap, bit-test,
' bit-reset and bit-set table and leaves it in MSG. The two-character hex string in CODE32_ST
' chooses the instruction. NEM2 supplies the operand text: the rotate, shift and swap branches
' splice it in whole, and the BIT, RES and SET branches split it into a bit digit at index 0 and a
' register letter at index 2. Each instruction has a register branch and a separate branch for the
' code ending in 6 or E, which describes the byte in memory addressed by HL and uses a fixed
' sample address. CODE32_ST and NEM2 must be set before CB runs, and the caller reads MSG
' afterwards; nothing is executed, only text is assembled.
Partial Module Module1

    ''' <summary>
    ''' Each matching branch starts MSG afresh with a plain assignment and then appends lines that
    ''' each end in vbCrLf, so the result never carries text from an earlier call. A code not listed
    ''' in any Case falls through End Select and leaves MSG holding whatever it held before.
    ''' </summary>
    Public Sub CB()
        ' CODE32_ST is compared against exact two-character strings. The low digit picks the
        ' operand: within each run of eight codes, digits 0–5 and 7 (or 8–D and F) go to a
        ' register branch, and 6 or E goes to the branch for memory at HL.
        Select Case CODE32_ST

            ' RLC on a register. NEM2 is spliced in as the register name in the title, the
            ' description, the diagram and both sample lines, so one branch serves all seven
            ' register codes.
            Case "00", "01", "02", "03", "04", "05", "07"
                MSG = "■RLC " & NEM2 & vbCrLf
                MSG = MSG & "「" & NEM2 & "レジスタ」を左ローテートします。" & vbCrLf
                MSG = MSG & "bit0には実行前のbit7が入ります。" & vbCrLf
                MSG = MSG & "キャリーフラグ(Cy)は実行前のbit7が入ります。" & vbCrLf
                MSG = MSG & "結果を「" & NEM2 & "レジスタ」へ返します。" & vbCrLf
                MSG = MSG & vbCrLf
                ' Diagram line: the old bit7 leaves on the left into Cy and also wraps round into
                ' bit0, which is what makes this a rotate rather than a shift.
                MSG = MSG & "Cy << " & NEM2 & " << bit7" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                ' Worked sample: F0 is 11110000 and its bit7 is 1, so rotating left moves that 1
                ' into bit0 and into Cy, giving 11100001 = E1 with Cy = 1, as the next line
                ' prints.
                MSG = MSG & "LD   " & NEM2 & ",#$F0 ; " & NEM2 & "=(11110000) F0" & vbCrLf
                MSG = MSG & "RLC  " & NEM2 & "      ; " & NEM2 & "=(11100001) E1 (S=1 Z=0 H=0 P=1 N=0 Cy=1)" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                ' Flag table: the second row lines up under the first column by column, with * for
                ' a flag that follows the result, 0 for a cleared flag and - for one that is not
                ' affected.
                MSG = MSG & "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG = MSG & "*：*：-：0：-：*：0： *：" & vbCrLf
                ' The bracketed lines give the rule for each starred flag. Only the last one, for
                ' Cy, differs between branches: it names bit7 for the left moves and bit0 for the
                ' right moves.
                MSG = MSG & "S [結果が$00-7F ：S=0、結果が$80-FF：S=1]" & vbCrLf
                MSG = MSG & "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG = MSG & "Cy[実行前のbit7が入ります]" & vbCrLf

            ' Memory form of RLC. The body hard-codes (HL) instead of NEM2, so only the title line
            ' depends on NEM2.
            Case "06"
                MSG = "■RLC " & NEM2 & vbCrLf
                MSG = MSG & "「HLレジスタのメモリ」を左ローテートします。" & vbCrLf
                MSG = MSG & "bit0は実行前のbit7が入ります。" & vbCrLf
                MSG = MSG & "キャリーフラグ(Cy)は実行前のbit7が入ります。" & vbCrLf
                MSG = MSG & "結果を「HLレジスタのメモリ」へ返します。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "Cy << (HL) << bit7" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                ' Memory samples first load HL with the fixed address C000 and then store the test
                ' byte there, so the worked numbers match the register form: F0 rotates to E1 with
                ' Cy = 1.
                MSG = MSG & "LD   HL,#$C000 ; HL=C000" & vbCrLf
                MSG = MSG & "LD   (HL),#$F0 ; $C000=(11110000) F0" & vbCrLf
                MSG = MSG & "RLC  (HL)      ; $C000=(11100001) E1 (S=1 Z=0 H=0 P=1 N=0 Cy=1)" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG = MSG & "*：*：-：0：-：*：0： *：" & vbCrLf
                MSG = MSG & "S [結果が$00-7F ：S=0、結果が$80-FF：S=1]" & vbCrLf
                MSG = MSG & "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG = MSG & "Cy[実行前のbit7が入ります]" & vbCrLf

            ' RRC on a register, the mirror of RLC: bit0 leaves on the right into Cy and wraps
            ' round into bit7.
            Case "08", "09", "0A", "0B", "0C", "0D", "0F"
                MSG = "■RRC " & NEM2 & vbCrLf
                MSG = MSG & "「" & NEM2 & "レジスタ」を右ローテートします。" & vbCrLf
                MSG = MSG & "bit7は実行前のbit0が入ります。" & vbCrLf
                MSG = MSG & "キャリーフラグ(Cy)は実行前のbit0が入ります。" & vbCrLf
                MSG = MSG & "結果を「" & NEM2 & "レジスタ」へ返します。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "bit0 >> " & NEM2 & " >> Cy" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                ' Worked sample: 0F is 00001111 and bit0 is 1, so that 1 moves to bit7 and into
                ' Cy, giving 10000111 = 87 with Cy = 1.
                MSG = MSG & "LD   " & NEM2 & ",#$0F ; " & NEM2 & "=(00001111) 0F" & vbCrLf
                MSG = MSG & "RRC  " & NEM2 & "      ; " & NEM2 & "=(10000111) 87 (S=1 Z=0 H=0 P=1 N=0 Cy=1)" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG = MSG & "*：*：-：0：-：*：0： *：" & vbCrLf
                MSG = MSG & "S [結果が$00-7F ：S=0、結果が$80-FF：S=1]" & vbCrLf
                MSG = MSG & "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG = MSG & "Cy[実行前のbit0が入ります]" & vbCrLf

            ' Memory form of RRC, using the same 0F to 87 sample stored at C000.
            Case "0E"
                MSG = "■RRC " & NEM2 & vbCrLf
                MSG = MSG & "「HLレジスタのメモリ」を右ローテートします。" & vbCrLf
                MSG = MSG & "bit7は実行前のbit0が入ります。" & vbCrLf
                MSG = MSG & "キャリーフラグ(Cy)は実行前のbit0が入ります。" & vbCrLf
                MSG = MSG & "結果を「HLレジスタのメモリ」へ返します。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "bit0 >> (HL) >> Cy" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                MSG = MSG & "LD   HL,#$C000 ; HL=C000" & vbCrLf
                MSG = MSG & "LD   (HL),#$0F ; $C000=(00001111) 0F" & vbCrLf
                MSG = MSG & "RRC  (HL)      ; $C000=(10000111) 87 (S=1 Z=0 H=0 P=1 N=0 Cy=1)" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG = MSG & "*：*：-：0：-：*：0： *：" & vbCrLf
                MSG = MSG & "S [結果が$00-7F ：S=0、結果が$80-FF：S=1]" & vbCrLf
                MSG = MSG & "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG = MSG & "Cy[実行前のbit0が入ります]" & vbCrLf

            ' RL differs from RLC only in what enters bit0: the carry held before the instruction
            ' rather than the old bit7. The branch therefore shows two samples, one for each
            ' starting carry value.
            Case "10", "11", "12", "13", "14", "15", "17"
                MSG = "■RL " & NEM2 & vbCrLf
                MSG = MSG & "「" & NEM2 & "レジスタ」を左ローテートします。" & vbCrLf
                MSG = MSG & "bit0は実行前キャリーフラグ(Cy)が入ります。" & vbCrLf
                MSG = MSG & "キャリーフラグ(Cy)は実行前のbit7が入ります。" & vbCrLf
                MSG = MSG & "結果を「" & NEM2 & "レジスタ」へ返します。" & vbCrLf
                MSG = MSG & vbCrLf
                ' Diagram: the earlier Cy enters on the right, and the old bit7 leaves on the left
                ' as the new Cy.
                MSG = MSG & "Cy << " & NEM2 & " << 実行前Cy" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例1 実行前のキャリーが0の場合" & vbCrLf
                MSG = MSG & "LD   " & NEM2 & ",#$0F ; " & NEM2 & "=(00001111) 0F" & vbCrLf
                ' ORing the register with itself keeps its value and clears the carry, which sets
                ' up sample 1 with a carry of 0.
                MSG = MSG & "OR   " & NEM2 & "      ; (" & NEM2 & "の値を変えずキャリーを0)" & vbCrLf
                ' Carry-0 sample: 00001111 shifted left with 0 entering bit0 gives 00011110 = 1E.
                ' The old bit7 was 0, so the new carry is 0.
                MSG = MSG & "RL   " & NEM2 & "      ; " & NEM2 & "=(00011110) 1E (S=0 Z=0 H=0 P=1 N=0 Cy=0)" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & "■例2 実行前のキャリーが1の場合" & vbCrLf
                MSG = MSG & "LD   " & NEM2 & ",#$0F ; " & NEM2 & "=(00001111) 0F" & vbCrLf
                ' SCF sets the carry to 1 before RL. In sample 2 that 1 enters bit0, so 00001111
                ' becomes 00011111 = 1F, and Cy ends at 0 because the old bit7 was 0.
                MSG = MSG & "SCF         ; (キャリーを1)" & vbCrLf
                MSG = MSG & "RL   " & NEM2 & "      ; " & NEM2 & "=(00011111) 1F (S=0 Z=0 H=0 P=0 N=0 Cy=0)" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG = MSG & "*：*：-：0：-：*：0： *：" & vbCrLf
                MSG = MSG & "S [結果が$00-7F ：S=0、結果が$80-FF：S=1]" & vbCrLf
                MSG = MSG & "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG = MSG & "Cy[実行前のbit7が入ります]" & vbCrLf

            ' Memory form of RL. The OR (HL) and SCF steps prepare the carry the same way as in
            ' the register samples, and the byte at C000 goes through the same 0F to 1E and 0F to
            ' 1F changes.
            Case "16"
                MSG = "■RL " & NEM2 & vbCrLf
                MSG = MSG & "「HLレジスタのメモリ」を左ローテートします。" & vbCrLf
                MSG = MSG & "bit0は実行前キャリーフラグ(Cy)が入ります。" & vbCrLf
                MSG = MSG & "キャリーフラグ(Cy)は実行前のbit7が入ります。" & vbCrLf
                MSG = MSG & "結果を「HLレジスタのメモリ」へ返します。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "Cy << (HL) << 実行前Cy" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例1 実行前のキャリーが0の場合" & vbCrLf
                MSG = MSG & "LD   HL,#$C000 ; HL=C000" & vbCrLf
                MSG = MSG & "LD   (HL),#$0F ; $C000=(00001111) 0F" & vbCrLf
                MSG = MSG & "OR   (HL)      ; ($C000の値を変えずキャリーを0)" & vbCrLf
                MSG = MSG & "RL   (HL)      ; $C000=(00011110) 1E (S=0 Z=0 H=0 P=1 N=0 Cy=0)" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & "■例2 実行前のキャリーが1の場合" & vbCrLf
                MSG = MSG & "LD   HL,#$C000 ; HL=C000" & vbCrLf
                MSG = MSG & "LD   (HL),#$0F ; $C000=(00001111) 0F" & vbCrLf
                MSG = MSG & "SCF            ; (キャリーを1)" & vbCrLf
                MSG = MSG & "RL   (HL)      ; $C000=(00011111) 1F (S=0 Z=0 H=0 P=0 N=0 Cy=0)" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG = MSG & "*：*：-：0：-：*：0： *：" & vbCrLf
                MSG = MSG & "S [結果が$00-7F ：S=0、結果が$80-FF：S=1]" & vbCrLf
                MSG = MSG & "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG = MSG & "Cy[実行前のbit7が入ります]" & vbCrLf

            ' RR on a register: the carry held before the instruction enters bit7, and the old
            ' bit0 becomes the new carry. As with RL, the branch gives one sample per starting
            ' carry value.
            Case "18", "19", "1A", "1B", "1C", "1D", "1F"
                MSG = "■RR " & NEM2 & vbCrLf
                MSG = MSG & "「" & NEM2 & "レジスタ」を右ローテートします。" & vbCrLf
                MSG = MSG & "bit7は実行前キャリーフラグ(Cy)が入ります。" & vbCrLf
                MSG = MSG & "キャリーフラグ(Cy)は実行前のbit0が入ります。" & vbCrLf
                MSG = MSG & "結果を「" & NEM2 & "レジスタ」へ返します。" & vbCrLf
                MSG = MSG & vbCrLf
                ' Diagram: the earlier Cy enters from the left, and bit0 leaves on the right to
                ' become the new Cy.
                MSG = MSG & "実行前Cy >> " & NEM2 & " >> Cy" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例1 実行前のキャリーが0の場合" & vbCrLf
                MSG = MSG & "LD   " & NEM2 & ",#$F0 ; " & NEM2 & "=(11110000) F0" & vbCrLf
                MSG = MSG & "OR   " & NEM2 & "      ; (" & NEM2 & "の値を変えずキャリーを0)" & vbCrLf
                ' Carry-0 sample: 11110000 shifted right with 0 entering bit7 gives 01111000 = 78.
                ' Bit0 was 0, so Cy = 0.
                MSG = MSG & "RR   " & NEM2 & "      ; " & NEM2 & "=(01111000) 78 (S=0 Z=0 H=0 P=1 N=0 Cy=0)" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & "■例2 実行前のキャリーが1の場合" & vbCrLf
                MSG = MSG & "LD   " & NEM2 & ",#$F0 ; " & NEM2 & "=(11110000) F0" & vbCrLf
                MSG = MSG & "SCF         ; (キャリーを1)" & vbCrLf
                ' Carry-1 sample: the 1 set by SCF enters bit7, so 11110000 becomes 11111000 = F8,
                ' and Cy again ends at 0 from the old bit0.
                MSG = MSG & "RR   " & NEM2 & "      ; " & NEM2 & "=(11111000) F8 (S=1 Z=0 H=0 P=0 N=0 Cy=0)" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG = MSG & "*：*：-：0：-：*：0： *：" & vbCrLf
                MSG = MSG & "S [結果が$00-7F ：S=0、結果が$80-FF：S=1]" & vbCrLf
                MSG = MSG & "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG = MSG & "Cy[実行前のbit0が入ります]" & vbCrLf

            ' Memory form of RR, with both F0 samples stored at C000 and the carry prepared as in
            ' the register form.
            Case "1E"
                MSG = "■RR " & NEM2 & vbCrLf
                MSG = MSG & "「HLレジスタのメモリ」を右ローテートします。" & vbCrLf
                MSG = MSG & "bit7は実行前キャリーフラグ(Cy)が入ります。" & vbCrLf
                MSG = MSG & "キャリーフラグ(Cy)は実行前のbit0が入ります。" & vbCrLf
                MSG = MSG & "結果を「HLレジスタのメモリ」へ返します。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "実行前Cy >> (HL) >> Cy" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例1 実行前のキャリーが0の場合" & vbCrLf
                MSG = MSG & "LD   HL,#$C000 ; HL=C000" & vbCrLf
                MSG = MSG & "LD   (HL),#$F0 ; $C000=(11110000) F0" & vbCrLf
                MSG = MSG & "OR   (HL)      ; ($C000の値を変えずキャリーを0)" & vbCrLf
                MSG = MSG & "RR   (HL)      ; $C000=(01111000) 78 (S=0 Z=0 H=0 P=1 N=0 Cy=0)" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & "■例2 実行前のキャリーが1の場合" & vbCrLf
                MSG = MSG & "LD   HL,#$C000 ; HL=C000" & vbCrLf
                MSG = MSG & "LD   (HL),#$F0 ; $C000=(11110000) F0" & vbCrLf
                MSG = MSG & "SCF            ; (キャリーを1)" & vbCrLf
                MSG = MSG & "RR   (HL)      ; $C000=(11111000) F8 (S=1 Z=0 H=0 P=0 N=0 Cy=0)" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG = MSG & "*：*：-：0：-：*：0： *：" & vbCrLf
                MSG = MSG & "S [結果が$00-7F ：S=0、結果が$80-FF：S=1]" & vbCrLf
                MSG = MSG & "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG = MSG & "Cy[実行前のbit0が入ります]" & vbCrLf

            ' SLA is a shift, not a rotate: bit0 always takes 0, and the old bit7 is moved out
            ' into Cy instead of wrapping round.
            Case "20", "21", "22", "23", "24", "25", "27"
                MSG = "■SLA " & NEM2 & vbCrLf
                MSG = MSG & "「" & NEM2 & "レジスタのbit」を左にシフトします。" & vbCrLf
                MSG = MSG & "bit0は0が入ります。" & vbCrLf
                MSG = MSG & "キャリーフラグ(Cy)は実行前のbit7が入ります。" & vbCrLf
                MSG = MSG & "結果を「" & NEM2 & "レジスタ」へ返します。" & vbCrLf
                MSG = MSG & vbCrLf
                ' Diagram: a constant 0 enters on the right, and the old bit7 leaves on the left
                ' into Cy.
                MSG = MSG & "Cy << " & NEM2 & " << 0" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                MSG = MSG & "LD   " & NEM2 & ",#$0F ; " & NEM2 & "=(00001111) 0F" & vbCrLf
                ' Worked sample: 0F shifted left with a 0 entering gives 1E, and Cy = 0 because
                ' bit7 was 0. The numbers equal the RL carry-0 sample, since both feed a 0 into
                ' bit0.
                MSG = MSG & "SLA  " & NEM2 & "      ; " & NEM2 & "=(00011110) 1E (S=0 Z=0 H=0 P=1 N=0 Cy=0)" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG = MSG & "*：*：-：0：-：*：0： *：" & vbCrLf
                MSG = MSG & "S [結果が$00-7F ：S=0、結果が$80-FF：S=1]" & vbCrLf
                MSG = MSG & "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG = MSG & "Cy[実行前のbit7が入ります]" & vbCrLf

            ' Memory form of SLA, with the same 0F to 1E sample stored at C000.
            Case "26"
                MSG = "■SLA " & NEM2 & vbCrLf
                MSG = MSG & "「HLレジスタのメモリのbit」を左にシフトします。" & vbCrLf
                MSG = MSG & "bit0は0が入ります。" & vbCrLf
                MSG = MSG & "キャリーフラグ(Cy)は実行前のbit7が入ります。" & vbCrLf
                MSG = MSG & "結果を「HLレジスタのメモリ」へ返します。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "Cy << (HL) << 0" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                MSG = MSG & "LD   HL,#$C000 ; HL=C000" & vbCrLf
                MSG = MSG & "LD   (HL),#$0F ; $C000=(00001111) 0F" & vbCrLf
                MSG = MSG & "SLA  (HL)      ; $C000=(00011110) 1E (S=0 Z=0 H=0 P=1 N=0 Cy=0)" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG = MSG & "*：*：-：0：-：*：0： *：" & vbCrLf
                MSG = MSG & "S [結果が$00-7F ：S=0、結果が$80-FF：S=1]" & vbCrLf
                MSG = MSG & "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG = MSG & "Cy[実行前のbit7が入ります]" & vbCrLf

            ' SRA shifts right but keeps bit7, so the top bit is copied downward. The two samples
            ' show how bit0 decides the carry.
            Case "28", "29", "2A", "2B", "2C", "2D", "2F"
                MSG = "■SRA " & NEM2 & vbCrLf
                MSG = MSG & "「" & NEM2 & "レジスタ」を右にシフトします。" & vbCrLf
                MSG = MSG & "bit7は変化しません。" & vbCrLf
                MSG = MSG & "キャリーフラグ(Cy)は実行前のbit0が入ります。" & vbCrLf
                MSG = MSG & "結果を「" & NEM2 & "レジスタ」へ返します。" & vbCrLf
                MSG = MSG & vbCrLf
                ' Diagram: bit7 feeds itself on the left while bit0 drops out to Cy.
                MSG = MSG & "bit7 >> " & NEM2 & " >> Cy" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例1" & vbCrLf
                MSG = MSG & "LD   " & NEM2 & ",#$F0 ; " & NEM2 & "=(11110000) F0" & vbCrLf
                ' Sample 1: 11110000 becomes 11111000 = F8. Bit7 (1) is kept and also shifted into
                ' bit6, and bit0 was 0, so Cy = 0.
                MSG = MSG & "SRA  " & NEM2 & "      ; " & NEM2 & "=(11111000) F8 (S=1 Z=0 H=0 P=0 N=0 Cy=0)" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & "■例2" & vbCrLf
                MSG = MSG & "LD   " & NEM2 & ",#$8F ; " & NEM2 & "=(10001111) 8F" & vbCrLf
                ' Sample 2: 10001111 becomes 11000111 = C7. Bit7 is kept as 1, and bit0 was 1, so
                ' Cy = 1.
                MSG = MSG & "SRA  " & NEM2 & "      ; " & NEM2 & "=(11000111) C7 (S=1 Z=0 H=0 P=0 N=0 Cy=1)" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG = MSG & "*：*：-：0：-：*：0： *：" & vbCrLf
                MSG = MSG & "S [結果が$00-7F ：S=0、結果が$80-FF：S=1]" & vbCrLf
                MSG = MSG & "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG = MSG & "Cy[実行前のbit0が入ります]" & vbCrLf

            ' Memory form of SRA, with both the F0 and the 8F samples stored at C000.
            Case "2E"
                MSG = "■SRA " & NEM2 & vbCrLf
                MSG = MSG & "「HLレジスタのメモリ」を右にシフトします。" & vbCrLf
                MSG = MSG & "bit7は変化しません。" & vbCrLf
                MSG = MSG & "キャリーフラグ(Cy)は実行前のbit0が入ります。" & vbCrLf
                MSG = MSG & "結果を「HLレジスタのメモリ」へ返します。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "bit7 >> (HL) >> Cy" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例1" & vbCrLf
                MSG = MSG & "LD   HL,#$C000 ; HL=C000" & vbCrLf
                MSG = MSG & "LD   (HL),#$F0 ; $C000=(11110000) F0" & vbCrLf
                MSG = MSG & "SRA  (HL)      ; $C000=(11111000) F8 (S=1 Z=0 H=0 P=0 N=0 Cy=0)" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & "■例2" & vbCrLf
                MSG = MSG & "LD   HL,#$C000 ; HL=C000" & vbCrLf
                MSG = MSG & "LD   (HL),#$8F ; $C000=(10001111) 8F" & vbCrLf
                MSG = MSG & "SRA  (HL)      ; $C000=(11000111) C7 (S=1 Z=0 H=0 P=0 N=0 Cy=1)" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG = MSG & "*：*：-：0：-：*：0： *：" & vbCrLf
                MSG = MSG & "S [結果が$00-7F ：S=0、結果が$80-FF：S=1]" & vbCrLf
                MSG = MSG & "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG = MSG & "Cy[実行前のbit0が入ります]" & vbCrLf

            ' SWAP exchanges the two 4-bit halves. Z follows the result; N, H and Cy are cleared.
            Case "30", "31", "32", "33", "34", "35", "37"
                MSG = "■SWAP " & NEM2 & vbCrLf
                MSG = MSG & "「" & NEM2 & "レジスタ」を下位4ビットと上位4ビットに入れ替えます。" & vbCrLf
                MSG = MSG & "結果を「" & NEM2 & "レジスタ」へ返します。" & vbCrLf
                MSG = MSG & vbCrLf
                ' Diagram: bits 7–4 and bits 3–0 trade places, so F0 in the sample becomes 0F.
                MSG = MSG & NEM2 & "(7654) ←→ " & NEM2 & "(3210)" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                MSG = MSG & "LD   " & NEM2 & ",#$F0 ; " & NEM2 & "=(11110000) F0" & vbCrLf
                MSG = MSG & "SWAP " & NEM2 & "      ; " & NEM2 & "=(00001111) 0F" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                ' This table uses the P/V heading and marks only Z as depending on the result, so
                ' only the Z explanation line follows it.
                MSG = MSG & "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG = MSG & "-：*：-：0：-： - ：0： 0：" & vbCrLf
                MSG = MSG & "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf

            ' Memory form of SWAP: the byte F0 stored at C000 becomes 0F.
            Case "36"
                MSG = "■SWAP " & NEM2 & vbCrLf
                MSG = MSG & "「HLレジスタのメモリのbit」を下位4ビットと上位4ビットに入れ替えます。" & vbCrLf
                MSG = MSG & "結果を「HLレジスタのメモリ」へ返します。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "(HL)(7654) ←→ (HL)(3210)" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                MSG = MSG & "LD   HL,#$C000 ; HL=C000" & vbCrLf
                MSG = MSG & "LD   (HL),#$F0 ; $C000=(11110000) F0" & vbCrLf
                MSG = MSG & "SWAP (HL)      ; $C000=(00001111) 0F" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG = MSG & "-：*：-：0：-： - ：0： 0：" & vbCrLf
                MSG = MSG & "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf

            ' SRL shifts right with 0 entering bit7, unlike SRA, which keeps bit7. The old bit0
            ' goes to Cy.
            Case "38", "39", "3A", "3B", "3C", "3D", "3F"
                MSG = "■SRL " & NEM2 & vbCrLf
                MSG = MSG & "「" & NEM2 & "レジスタ」を右にシフトします。" & vbCrLf
                MSG = MSG & "bit7は0が入ります。" & vbCrLf
                MSG = MSG & "キャリーフラグ(Cy)は実行前のbit0が入ります。" & vbCrLf
                MSG = MSG & "結果を「" & NEM2 & "レジスタ」へ返します。" & vbCrLf
                MSG = MSG & vbCrLf
                ' Diagram: a constant 0 enters on the left, and bit0 leaves on the right to Cy.
                MSG = MSG & "0 >> " & NEM2 & " >> Cy" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                MSG = MSG & "LD   " & NEM2 & ",#$F0 ; " & NEM2 & "=(11110000) F0" & vbCrLf
                ' Worked sample: 11110000 becomes 01111000 = 78. Bit0 was 0, so Cy = 0; the result
                ' matches the RR carry-0 sample because both feed a 0 into bit7.
                MSG = MSG & "SRL  " & NEM2 & "      ; " & NEM2 & "=(01111000) 78 (S=0 Z=0 H=0 P=1 N=0 Cy=0)" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG = MSG & "*：*：-：0：-：*：0： *：" & vbCrLf
                MSG = MSG & "S [結果が$00-7F ：S=0、結果が$80-FF：S=1]" & vbCrLf
                MSG = MSG & "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG = MSG & "Cy[実行前のbit0が入ります]" & vbCrLf

            ' Memory form of SRL, with the same F0 to 78 sample stored at C000.
            Case "3E"
                MSG = "■SRL " & NEM2 & vbCrLf
                MSG = MSG & "「HLレジスタのメモリ」を右にシフトします。" & vbCrLf
                MSG = MSG & "bit7は0が入ります。" & vbCrLf
                MSG = MSG & "キャリーフラグ(Cy)は実行前のbit0が入ります。" & vbCrLf
                MSG = MSG & "結果を「HLレジスタのメモリ」に返します。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "0 >> (HL) >> Cy" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                MSG = MSG & "LD   HL,#$C000 ; HL=C000" & vbCrLf
                MSG = MSG & "LD   (HL),#$F0 ; $C000=(11110000) F0" & vbCrLf
                MSG = MSG & "SRL  (HL)      ; $C000=(01111000) 78 (S=0 Z=0 H=0 P=1 N=0 Cy=0)" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG = MSG & "*：*：-：0：-：*：0： *：" & vbCrLf
                MSG = MSG & "S [結果が$00-7F ：S=0、結果が$80-FF：S=1]" & vbCrLf
                MSG = MSG & "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG = MSG & "Cy[実行前のbit0が入ります]" & vbCrLf

            ' BIT on a register, covering every register code in rows 40 through 7F. NEM2 is read
            ' as a bit digit at index 0 and a register letter at index 2, with index 1 skipped. It
            ' must be at least three characters long, or Substring throws
            ' ArgumentOutOfRangeException.
            Case "40", "41", "42", "43", "44", "45", "47", "48", "49", "4A", "4B", "4C", "4D", "4F", "50", "51", "52", "53", "54", "55", "57", "58", "59", "5A", "5B", "5C", "5D", "5F", "60", "61", "62", "63", "64", "65", "67", "68", "69", "6A", "6B", "6C", "6D", "6F", "70", "71", "72", "73", "74", "75", "77", "78", "79", "7A", "7B", "7C", "7D", "7F"
                MSG = "■BIT " & NEM2 & vbCrLf
                ' With NEM2 = 3,B, for example, this line names bit3 of the B register.
                MSG = MSG & "「" & NEM2.Substring(2, 1) & "レジスタのbit" & NEM2.Substring(0, 1) & "」が、" & vbCrLf
                MSG = MSG & "「0ならZ=1、1ならZ=0」になります。(フラグのみ変化)" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                ' The sample loads a value with only the tested bit set, which is 1 shifted left
                ' by the digit: bit 5 gives 00100000 = 20. Because that bit is 1, the BIT line
                ' below can report Z = 0 for every digit. A digit outside 0–7 adds no load line.
                If NEM2.Substring(0, 1) = "0" Then
                    MSG = MSG & "LD   " & NEM2.Substring(2, 1) & ",#$01 ; " & NEM2.Substring(2, 1) & "=(00000001) 01" & vbCrLf
                ElseIf NEM2.Substring(0, 1) = "1" Then
                    MSG = MSG & "LD   " & NEM2.Substring(2, 1) & ",#$02 ; " & NEM2.Substring(2, 1) & "=(00000010) 02" & vbCrLf
                ElseIf NEM2.Substring(0, 1) = "2" Then
                    MSG = MSG & "LD   " & NEM2.Substring(2, 1) & ",#$04 ; " & NEM2.Substring(2, 1) & "=(00000100) 04" & vbCrLf
                ElseIf NEM2.Substring(0, 1) = "3" Then
                    MSG = MSG & "LD   " & NEM2.Substring(2, 1) & ",#$08 ; " & NEM2.Substring(2, 1) & "=(00001000) 08" & vbCrLf
                ElseIf NEM2.Substring(0, 1) = "4" Then
                    MSG = MSG & "LD   " & NEM2.Substring(2, 1) & ",#$10 ; " & NEM2.Substring(2, 1) & "=(00010000) 10" & vbCrLf
                ElseIf NEM2.Substring(0, 1) = "5" Then
                    MSG = MSG & "LD   " & NEM2.Substring(2, 1) & ",#$20 ; " & NEM2.Substring(2, 1) & "=(00100000) 20" & vbCrLf
                ElseIf NEM2.Substring(0, 1) = "6" Then
                    MSG = MSG & "LD   " & NEM2.Substring(2, 1) & ",#$40 ; " & NEM2.Substring(2, 1) & "=(01000000) 40" & vbCrLf
                ElseIf NEM2.Substring(0, 1) = "7" Then
                    MSG = MSG & "LD   " & NEM2.Substring(2, 1) & ",#$80 ; " & NEM2.Substring(2, 1) & "=(10000000) 80" & vbCrLf
                End If
                ' This comment text repeats the same digit, so the sample and its note name the
                ' same bit.
                MSG = MSG & "BIT  " & NEM2 & "    ; bit" & NEM2.Substring(0, 1) & "が1なのでZ=0" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                ' Unlike the shift group, this table lists H as 1 and Cy as unchanged, so the
                ' explanation lines end at N with no Cy line.
                MSG = MSG & "*：*：-：1：-：*：0： -：" & vbCrLf
                MSG = MSG & "S [結果が$00-7F ：S=0、結果が$80-FF：S=1]" & vbCrLf
                MSG = MSG & "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            ' Memory form of BIT for the codes ending in 6 or E in rows 40 through 7F. NEM2 is
            ' printed whole in the title and the BIT line, and only its first character is read as
            ' the bit number.
            Case "46", "4E", "56", "5E", "66", "6E", "76", "7E"
                MSG = "■BIT " & NEM2 & vbCrLf
                MSG = MSG & "「HLレジスタのメモリのbit" & NEM2.Substring(0, 1) & "」が、" & vbCrLf
                MSG = MSG & "「0ならZ=1、1ならZ=0」になります。(フラグのみ変化)" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                MSG = MSG & "LD   HL,#$C000 ; HL=C000" & vbCrLf
                ' Same one-bit sample as the register form, stored at C000: bit 2 gives 00000100 =
                ' 04.
                If NEM2.Substring(0, 1) = "0" Then
                    MSG = MSG & "LD   (HL),#$01 ; $C000=(00000001) 01" & vbCrLf
                ElseIf NEM2.Substring(0, 1) = "1" Then
                    MSG = MSG & "LD   (HL),#$02 ; $C000=(00000010) 02" & vbCrLf
                ElseIf NEM2.Substring(0, 1) = "2" Then
                    MSG = MSG & "LD   (HL),#$04 ; $C000=(00000100) 04" & vbCrLf
                ElseIf NEM2.Substring(0, 1) = "3" Then
                    MSG = MSG & "LD   (HL),#$08 ; $C000=(00001000) 08" & vbCrLf
                ElseIf NEM2.Substring(0, 1) = "4" Then
                    MSG = MSG & "LD   (HL),#$10 ; $C000=(00010000) 10" & vbCrLf
                ElseIf NEM2.Substring(0, 1) = "5" Then
                    MSG = MSG & "LD   (HL),#$20 ; $C000=(00100000) 20" & vbCrLf
                ElseIf NEM2.Substring(0, 1) = "6" Then
                    MSG = MSG & "LD   (HL),#$40 ; $C000=(01000000) 40" & vbCrLf
                ElseIf NEM2.Substring(0, 1) = "7" Then
                    MSG = MSG & "LD   (HL),#$80 ; $C000=(10000000) 80" & vbCrLf
                End If
                ' Because the stored byte always has the tested bit set, the Z = 0 note holds for
                ' each digit 0–7.
                MSG = MSG & "BIT  " & NEM2 & "    ; bit" & NEM2.Substring(0, 1) & "が1なのでZ=0" & vbCrLf
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG = MSG & "*：*：-：1：-：*：0： -：" & vbCrLf
                MSG = MSG & "S [結果が$00-7F ：S=0、結果が$80-FF：S=1]" & vbCrLf
                MSG = MSG & "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG = MSG & "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG = MSG & "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG = MSG & "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            ' RES on a register. As with BIT, index 0 of NEM2 gives the bit and index 2 gives the
            ' register letter, so the same length requirement applies.
            Case "80", "81", "82", "83", "84", "85", "87", "88", "89", "8A", "8B", "8C", "8D", "8F", "90", "91", "92", "93", "94", "95", "97", "98", "99", "9A", "9B", "9C", "9D", "9F", "A0", "A1", "A2", "A3", "A4", "A5", "A7", "A8", "A9", "AA", "AB", "AC", "AD", "AF", "B0", "B1", "B2", "B3", "B4", "B5", "B7", "B8", "B9", "BA", "BB", "BC", "BD", "BF"
                MSG = "■RES " & NEM2 & vbCrLf
                MSG = MSG & "「" & NEM2.Substring(2, 1) & "レジスタのbit" & NEM2.Substring(0, 1) & "」を0にします。" & vbCrLf
                MSG = MSG & "結果を「" & NEM2.Substring(2, 1) & "レジスタ」へ返します。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                ' The sample starts from FF, so the single cleared bit stands out in the binary
                ' result.
                MSG = MSG & "LD   " & NEM2.Substring(2, 1) & ",FF ; " & NEM2.Substring(2, 1) & "=(11111111) FF" & vbCrLf
                ' The result is FF with the chosen bit cleared, i.e. FF minus 1 shifted left by
                ' the digit: bit 3 gives FF − 08 = F7 = 11110111. A digit outside 0–7 adds no RES
                ' line.
                If NEM2.Substring(0, 1) = "0" Then
                    MSG = MSG & "RES  " & NEM2 & "  ; " & NEM2.Substring(2, 1) & "=(11111110) FE" & vbCrLf
                ElseIf NEM2.Substring(0, 1) = "1" Then
                    MSG = MSG & "RES  " & NEM2 & "  ; " & NEM2.Substring(2, 1) & "=(11111101) FD" & vbCrLf
                ElseIf NEM2.Substring(0, 1) = "2" Then
                    MSG = MSG & "RES  " & NEM2 & "  ; " & NEM2.Substring(2, 1) & "=(11111011) FB" & vbCrLf
                ElseIf NEM2.Substring(0, 1) = "3" Then
                    MSG = MSG & "RES  " & NEM2 & "  ; " & NEM2.Substring(2, 1) & "=(11110111) F7" & vbCrLf
                ElseIf NEM2.Substring(0, 1) = "4" Then
                    MSG = MSG & "RES  " & NEM2 & "  ; " & NEM2.Substring(2, 1) & "=(11101111) EF" & vbCrLf
                ElseIf NEM2.Substring(0, 1) = "5" Then
                    MSG = MSG & "RES  " & NEM2 & "  ; " & NEM2.Substring(2, 1) & "=(11011111) DF" & vbCrLf
                ElseIf NEM2.Substring(0, 1) = "6" Then
                    MSG = MSG & "RES  " & NEM2 & "  ; " & NEM2.Substring(2, 1) & "=(10111111) BF" & vbCrLf
                ElseIf NEM2.Substring(0, 1) = "7" Then
                    MSG = MSG & "RES  " & NEM2 & "  ; " & NEM2.Substring(2, 1) & "=(01111111) 7F" & vbCrLf
                End If
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                ' RES leaves every flag as it was, so the table row is all dashes and is followed
                ' only by the no-change line.
                MSG = MSG & "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG = MSG & "変化なし" & vbCrLf

            ' Memory form of RES. Its RES lines are written out in full with (HL), so NEM2
            ' supplies only the title and the bit digit.
            Case "86", "8E", "96", "9E", "A6", "AE", "B6", "BE"
                MSG = "■RES " & NEM2 & vbCrLf
                MSG = MSG & "「HLレジスタのメモリのbit" & NEM2.Substring(0, 1) & "」を0にします。" & vbCrLf
                MSG = MSG & "結果を「HLレジスタのメモリ」へ返します。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                MSG = MSG & "LD   HL,#$C000 ; HL=C000" & vbCrLf
                MSG = MSG & "LD   (HL),#$FF ; $C000=(11111111) FF" & vbCrLf
                If NEM2.Substring(0, 1) = "0" Then
                    ' Bit 0 sample: FF − 01 = FE. Each later branch clears the next bit up, ending
                    ' with bit 7, where FF − 80 = 7F.
                    MSG = MSG & "RES  0,(HL)    ; $C000=(11111110) FE" & vbCrLf
                ElseIf NEM2.Substring(0, 1) = "1" Then
                    MSG = MSG & "RES  1,(HL)    ; $C000=(11111101) FD" & vbCrLf
                ElseIf NEM2.Substring(0, 1) = "2" Then
                    MSG = MSG & "RES  2,(HL)    ; $C000=(11111011) FB" & vbCrLf
                ElseIf NEM2.Substring(0, 1) = "3" Then
                    MSG = MSG & "RES  3,(HL)    ; $C000=(11110111) F7" & vbCrLf
                ElseIf NEM2.Substring(0, 1) = "4" Then
                    MSG = MSG & "RES  4,(HL)    ; $C000=(11101111) EF" & vbCrLf
                ElseIf NEM2.Substring(0, 1) = "5" Then
                    MSG = MSG & "RES  5,(HL)    ; $C000=(11011111) DF" & vbCrLf
                ElseIf NEM2.Substring(0, 1) = "6" Then
                    MSG = MSG & "RES  6,(HL)    ; $C000=(10111111) BF" & vbCrLf
                ElseIf NEM2.Substring(0, 1) = "7" Then
                    MSG = MSG & "RES  7,(HL)    ; $C000=(01111111) 7F" & vbCrLf
                End If
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG = MSG & "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG = MSG & "変化なし" & vbCrLf

            ' SET on a register, with the same NEM2 layout as BIT and RES: bit digit at index 0
            ' and register letter at index 2.
            Case "C0", "C1", "C2", "C3", "C4", "C5", "C7", "C8", "C9", "CA", "CB", "CC", "CD", "CF", "D0", "D1", "D2", "D3", "D4", "D5", "D7", "D8", "D9", "DA", "DB", "DC", "DD", "DF", "E0", "E1", "E2", "E3", "E4", "E5", "E7", "E8", "E9", "EA", "EB", "EC", "ED", "EF", "F0", "F1", "F2", "F3", "F4", "F5", "F7", "F8", "F9", "FA", "FB", "FC", "FD", "FF"
                MSG = "■SET " & NEM2 & vbCrLf
                MSG = MSG & "「" & NEM2.Substring(2, 1) & "レジスタのbit" & NEM2.Substring(0, 1) & "」を1にします。" & vbCrLf
                MSG = MSG & "結果を「" & NEM2.Substring(2, 1) & "レジスタ」へ返します。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                ' The sample starts from 00, so the set bit is the only 1 in the result.
                MSG = MSG & "LD   " & NEM2.Substring(2, 1) & ",00 ; " & NEM2.Substring(2, 1) & "=(00000000) 00" & vbCrLf
                ' The result is 1 shifted left by the digit: bit 6 gives 01000000 = 40. A digit
                ' outside 0–7 adds no SET line, so the sample is left with only the load and RET.
                If NEM2.Substring(0, 1) = "0" Then
                    MSG = MSG & "SET  " & NEM2 & "  ; " & NEM2.Substring(2, 1) & "=(00000001) 01" & vbCrLf
                ElseIf NEM2.Substring(0, 1) = "1" Then
                    MSG = MSG & "SET  " & NEM2 & "  ; " & NEM2.Substring(2, 1) & "=(00000010) 02" & vbCrLf
                ElseIf NEM2.Substring(0, 1) = "2" Then
                    MSG = MSG & "SET  " & NEM2 & "  ; " & NEM2.Substring(2, 1) & "=(00000100) 04" & vbCrLf
                ElseIf NEM2.Substring(0, 1) = "3" Then
                    MSG = MSG & "SET  " & NEM2 & "  ; " & NEM2.Substring(2, 1) & "=(00001000) 08" & vbCrLf
                ElseIf NEM2.Substring(0, 1) = "4" Then
                    MSG = MSG & "SET  " & NEM2 & "  ; " & NEM2.Substring(2, 1) & "=(00010000) 10" & vbCrLf
                ElseIf NEM2.Substring(0, 1) = "5" Then
                    MSG = MSG & "SET  " & NEM2 & "  ; " & NEM2.Substring(2, 1) & "=(00100000) 20" & vbCrLf
                ElseIf NEM2.Substring(0, 1) = "6" Then
                    MSG = MSG & "SET  " & NEM2 & "  ; " & NEM2.Substring(2, 1) & "=(01000000) 40" & vbCrLf
                ElseIf NEM2.Substring(0, 1) = "7" Then
                    MSG = MSG & "SET  " & NEM2 & "  ; " & NEM2.Substring(2, 1) & "=(10000000) 80" & vbCrLf
                End If
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                MSG = MSG & "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG = MSG & "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG = MSG & "変化なし" & vbCrLf

            ' Memory form of SET, written out with (HL). The byte at C000 starts at 00 and ends
            ' with only the chosen bit set; for example, bit 4 gives 00010000 = 10.
            Case "C6", "CE", "D6", "DE", "E6", "EE", "F6", "FE"
                MSG = "■SET " & NEM2 & vbCrLf
                MSG = MSG & "「HLレジスタのメモリのbit" & NEM2.Substring(0, 1) & "」を1にします。" & vbCrLf
                MSG = MSG & "結果を「HLレジスタのメモリ」へ返します。" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■例" & vbCrLf
                MSG = MSG & "LD   HL,#$C000 ; HL=C000" & vbCrLf
                MSG = MSG & "LD   (HL),#$00 ; $C000=(00000000) 00" & vbCrLf
                If NEM2.Substring(0, 1) = "0" Then
                    MSG = MSG & "SET  0,(HL)    ; $C000=(00000001) 01" & vbCrLf
                ElseIf NEM2.Substring(0, 1) = "1" Then
                    MSG = MSG & "SET  1,(HL)    ; $C000=(00000010) 02" & vbCrLf
                ElseIf NEM2.Substring(0, 1) = "2" Then
                    MSG = MSG & "SET  2,(HL)    ; $C000=(00000100) 04" & vbCrLf
                ElseIf NEM2.Substring(0, 1) = "3" Then
                    MSG = MSG & "SET  3,(HL)    ; $C000=(00001000) 08" & vbCrLf
                ElseIf NEM2.Substring(0, 1) = "4" Then
                    MSG = MSG & "SET  4,(HL)    ; $C000=(00010000) 10" & vbCrLf
                ElseIf NEM2.Substring(0, 1) = "5" Then
                    MSG = MSG & "SET  5,(HL)    ; $C000=(00100000) 20" & vbCrLf
                ElseIf NEM2.Substring(0, 1) = "6" Then
                    MSG = MSG & "SET  6,(HL)    ; $C000=(01000000) 40" & vbCrLf
                ElseIf NEM2.Substring(0, 1) = "7" Then
                    MSG = MSG & "SET  7,(HL)    ; $C000=(10000000) 80" & vbCrLf
                End If
                MSG = MSG & "RET" & vbCrLf
                MSG = MSG & vbCrLf
                MSG = MSG & "■フラグレジスタ" & vbCrLf
                ' As with RES, SET changes no flag, so this branch ends with the same all-dash
                ' table and the no-change line.
                MSG = MSG & "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG = MSG & "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG = MSG & "変化なし" & vbCrLf
        End Select
    End Sub

End Module
