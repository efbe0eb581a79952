' Builds the Japanese help text for one index-register instruction, with IXIY spliced in wherever
' the register name appears. DD_FD reads only shared state. CODE32_ST picks the instruction.
' CODE92_ST either picks the bit or shift operation under CB or is quoted as an immediate byte.
' Slices of NEM2 supply operand text. Each branch rebuilds MSG from scratch as a heading, a
' description, a transfer formula, a worked assembly example and a flag table, so callers set
' those fields before the call and read MSG afterwards.
Partial Module Module1

    ''' <summary>
    ''' Takes no parameters and returns nothing; its only output is MSG. Every branch of both Select
    ''' blocks opens with a plain assignment to MSG, so a call that returns normally never leaves
    ''' text from an earlier call behind. The only way out without a fresh MSG is an exception,
    ''' which the NEM2 slices below raise when NEM2 is Nothing or shorter than the slice needs.
    ''' </summary>
    Sub DD_FD()
        ' CODE32_ST is matched against two-character hexadecimal strings written with a leading
        ' zero and uppercase letters, so a value such as 9 matches nothing and lands in the final
        ' Case Else. Outside the bit-operation branches NEM2 is printed as given rather than
        ' compared with the case, so the heading shows whatever NEM2 holds.
        Select Case CODE32_ST
            ' Sixteen-bit add of BC into the index register. The heading joins the mnemonic with
            ' NEM2, so if NEM2 held IX,BC the first line would read ■ADD IX,BC. The order used
            ' here, description, blank line, formula, blank line, example, blank line, flag table,
            ' is repeated by the branches that follow.
            Case "09"
                ' Plain assignment rather than +=, so this line discards whatever MSG held before;
                ' moving an append above it would leak text from the previous call into this one.
                MSG = "■ADD " & NEM2 & vbCrLf
                ' IXIY is spliced into the text both as a register name and, further down, with H
                ' or L appended to name its halves; if IXIY held IX those would read IXH and IXL.
                MSG = MSG & "「" & IXIY & "レジスタ」に「BCレジスタ」を加算します。" & vbCrLf
                MSG = MSG & "結果を「" & IXIY & "レジスタ」に返します。" & vbCrLf
                MSG += vbCrLf
                ' Transfer formula: destination on the left of the arrow, source expression on the
                ' right, built with & so the register name appears at both ends.
                MSG = MSG & IXIY & " ← " & IXIY & " + BC" & vbCrLf
                MSG += vbCrLf
                MSG += "■例" & vbCrLf
                ' Worked example: 1122 + 3344 = 4466 in hexadecimal. No digit sum reaches 10h, so
                ' the quoted H=0 and Cy=0 follow, and N=0 because it is an addition.
                MSG = MSG & "LD  " & IXIY & ",#$1122 ; " & IXIY & "=1122" & vbCrLf
                MSG += "LD  BC,#$3344 ; BC=3344" & vbCrLf
                MSG = MSG & "ADD " & IXIY & ",BC     ; " & IXIY & "=4466 (H=0 N=0 Cy=0)" & vbCrLf
                MSG += "RET" & vbCrLf
                MSG += vbCrLf
                MSG += "■フラグレジスタ" & vbCrLf
                ' The header row names the eight flag positions S, Z, unused, H, unused, V, N, Cy.
                ' The row beneath marks each column with - for unchanged, * for set from the
                ' result, or a fixed 0 or 1. Full-width colons keep the two rows in step, so an
                ' edit to one row needs the same column count in the other.
                MSG += "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                MSG += "-：-：-：*：-：-：0： *：" & vbCrLf
                ' Explanation lines follow for the starred columns and for N, in header order;
                ' columns marked - get none.
                MSG += "H [bit11からbit12へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG += "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG += "Cy[bit16繰上がりなし：C=0、bit16繰上がりあり：C=1]" & vbCrLf
            ' Same layout as the BC branch with DE as the source register; the example again sums
            ' 1122 and 3344 to 4466.
            Case "19"
                MSG = "■ADD " & NEM2 & vbCrLf
                MSG = MSG & "「" & IXIY & "レジスタ」に「DEレジスタ」を加算します。" & vbCrLf
                MSG = MSG & "結果を「" & IXIY & "レジスタ」に返します。" & vbCrLf
                MSG += vbCrLf
                MSG = MSG & IXIY & " ← " & IXIY & " + DE" & vbCrLf
                MSG += vbCrLf
                MSG += "■例" & vbCrLf
                MSG = MSG & "LD  " & IXIY & ",#$1122 ; " & IXIY & "=1122" & vbCrLf
                MSG += "LD  DE,#$3344 ; DE=3344" & vbCrLf
                MSG = MSG & "ADD " & IXIY & ",DE     ; " & IXIY & "=4466 (H=0 N=0 Cy=0)" & vbCrLf
                MSG += "RET" & vbCrLf
                MSG += vbCrLf
                MSG += "■フラグレジスタ" & vbCrLf
                MSG += "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                MSG += "-：-：-：*：-：-：0： *：" & vbCrLf
                MSG += "H [bit7からbit8へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG += "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG += "Cy[bit16繰上がりなし：C=0、bit16繰上がりあり：C=1]" & vbCrLf

            ' Loads a 16-bit immediate into the index register. The immediate named in the
            ' description is cut out of NEM2, not taken from any opcode byte.
            Case "21"
                MSG = "■LD " & NEM2 & vbCrLf
                ' Substring(5, 4) expects four hex digits starting at index 5. For NEM2 =
                ' IX,#$1122, indexes 0 to 4 hold I, X, comma, # and $, so the slice is 1122. A
                ' NEM2 shorter than nine characters makes Substring throw
                ' ArgumentOutOfRangeException, and Nothing throws NullReferenceException.
                MSG = MSG & "「" & IXIY & "レジスタ」に「即値" & NEM2.Substring(5, 4) & "」を転送します。" & vbCrLf
                MSG += vbCrLf
                MSG = MSG & IXIY & " ← 即値" & vbCrLf
                MSG += vbCrLf
                MSG += "■フラグレジスタ" & vbCrLf
                MSG += "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG += "-：-：-：-：-：-：-： -：" & vbCrLf
                MSG += "変化なし" & vbCrLf
            ' Stores the index register to an absolute address. The address sits at the start of
            ' the operand here, so the slice below starts at index 2 instead of 5.
            Case "22"

                MSG = "■LD " & NEM2 & vbCrLf
                ' The (※) marker in the description points to the memory lines beneath it, which
                ' spell out the two addresses written.
                MSG = MSG & "「(※)メモリ」に「" & IXIY & "レジスタ」を転送します。" & vbCrLf
                MSG += vbCrLf
                MSG += "(※)メモリ" & vbCrLf
                ' Substring(2, 4) skips two characters; with NEM2 = ($C000),IX the ( and $ are
                ' skipped and C000 remains. The high half goes to address+1 and the low half to
                ' address+0, the little-endian order the example repeats.
                MSG = MSG & "  ($ " & NEM2.Substring(2, 4) & " + 1 ) ← " & IXIY & "H" & vbCrLf
                MSG = MSG & "  ($ " & NEM2.Substring(2, 4) & " + 0 ) ← " & IXIY & "L" & vbCrLf
                MSG += vbCrLf
                MSG += "■例" & vbCrLf
                MSG = MSG & "LD  " & IXIY & ",#$1122    ; " & IXIY & "=1122" & vbCrLf
                ' With the register at 1122, the low byte 22 lands in C000 and the high byte 11 in
                ' C001.
                MSG = MSG & "LD  ($C000)," & IXIY & "   ; $C000=22 $C001=11" & vbCrLf
                MSG += "RET" & vbCrLf
                MSG += vbCrLf
                MSG += "■フラグレジスタ" & vbCrLf
                MSG += "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG += "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG += "変化なし" & vbCrLf

            ' Sixteen-bit increment. Its flag table marks every column unchanged, unlike the
            ' eight-bit memory increment further down, which sets S, Z, H and V.
            Case "23"
                MSG = "■INC " & NEM2 & vbCrLf
                MSG = MSG & "「" & IXIY & "レジスタ」を1つ加算します。" & vbCrLf
                MSG = MSG & "結果を「" & IXIY & "レジスタ」に返します。" & vbCrLf
                MSG += vbCrLf
                MSG = MSG & IXIY & " ← " & IXIY & " + 1" & vbCrLf
                MSG += vbCrLf
                MSG += "■例" & vbCrLf
                MSG = MSG & "LD  " & IXIY & ",#$1122 ; " & IXIY & "=1122" & vbCrLf
                MSG = MSG & "INC " & IXIY & "        ; " & IXIY & "=1123" & vbCrLf
                MSG += "RET" & vbCrLf
                MSG += vbCrLf
                MSG += "■フラグレジスタ" & vbCrLf
                MSG += "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG += "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG += "変化なし" & vbCrLf

            ' Adds the index register to itself, which doubles it, so the description names IXIY
            ' as both operands.
            Case "29"
                MSG = "■ADD " & NEM2 & vbCrLf
                MSG = MSG & "「" & IXIY & "レジスタ」に「" & IXIY & "レジスタ」を加算します。" & vbCrLf
                MSG = MSG & "結果を「" & IXIY & "レジスタ」に返します。" & vbCrLf
                MSG += vbCrLf
                MSG = MSG & IXIY & " ← " & IXIY & " + " & IXIY & vbCrLf
                MSG += vbCrLf
                MSG += "■例" & vbCrLf
                MSG = MSG & "LD  " & IXIY & ",#$1122 ; " & IXIY & "=1122" & vbCrLf
                ' 1122 doubled is 2244; each digit doubles without reaching 10h, so H and Cy stay
                ' 0.
                MSG = MSG & "ADD " & IXIY & "," & IXIY & "     ; " & IXIY & "=2244 (H=0 N=0 Cy=0)" & vbCrLf
                MSG += "RET" & vbCrLf
                MSG += vbCrLf
                MSG += "■フラグレジスタ" & vbCrLf
                MSG += "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                MSG += "-：-：-：*：-：-：0： *：" & vbCrLf
                MSG += "H [bit7からbit8へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG += "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG += "Cy[bit16繰上がりなし：C=0、bit16繰上がりあり：C=1]" & vbCrLf

            ' Loads the index register from an absolute address, the reverse of the store branch
            ' above.
            Case "2A"
                MSG = "■LD " & NEM2 & vbCrLf
                MSG = MSG & "「" & IXIY & "レジスタ」に「(※)メモリ」を転送します。" & vbCrLf
                MSG += vbCrLf
                MSG += "(※)メモリ" & vbCrLf
                ' The address follows the register name and the bracket, so the slice starts at
                ' index 5 as in the immediate load; with NEM2 = IX,($C000) it yields C000. The
                ' high half comes from address+1 and the low half from address+0.
                MSG = MSG & "  " & IXIY & "H ← ($ " & NEM2.Substring(5, 4) & " + 1 )" & vbCrLf
                MSG = MSG & "  " & IXIY & "L ← ($ " & NEM2.Substring(5, 4) & " + 0 )" & vbCrLf
                MSG += vbCrLf
                MSG += "■例" & vbCrLf
                ' The example seeds C000 with 22 and C001 with 11 so that the load assembles them
                ' little-endian into 1122, high byte 11 and low byte 22.
                MSG += "LD  C000,#$22    ; $C000=22" & vbCrLf
                MSG += "LD  C001,#$11    ; $C001=11" & vbCrLf
                MSG = MSG & "LD  " & IXIY & ",($C000)   ; " & IXIY & "=1122 (" & IXIY & "H=11 " & IXIY & "L=22)" & vbCrLf
                MSG += "RET" & vbCrLf
                MSG += vbCrLf
                MSG += "■フラグレジスタ" & vbCrLf
                MSG += "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG += "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG += "変化なし" & vbCrLf

            ' Sixteen-bit decrement, mirroring the increment branch. The example takes 1122 to
            ' 1121 and, like the increment, reports every flag as unchanged.
            Case "2B"
                MSG = "■DEC " & NEM2 & vbCrLf
                MSG = MSG & "「" & IXIY & "レジスタ」を1つ減算します。" & vbCrLf
                MSG = MSG & "結果を「" & IXIY & "レジスタ」に返します。" & vbCrLf
                MSG = MSG & IXIY & " ← " & IXIY & " - 1" & vbCrLf
                MSG += vbCrLf
                MSG += "■例" & vbCrLf
                MSG = MSG & "LD  " & IXIY & ",#$1122 ; " & IXIY & "=1122" & vbCrLf
                MSG = MSG & "DEC " & IXIY & "        ; " & IXIY & "=1121" & vbCrLf
                MSG += "RET" & vbCrLf
                MSG += vbCrLf
                MSG += "■フラグレジスタ" & vbCrLf
                MSG += "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG += "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG += "変化なし" & vbCrLf

            ' Increments the byte at the index register plus a signed displacement. Many of the
            ' following branches address memory the same way, and each repeats the same three
            ' notes on how the displacement byte is read.
            Case "34"
                MSG = "■INC " & NEM2 & vbCrLf
                ' The description wraps the displaced address in parentheses to mark memory, and
                ' the formula uses ± because the sign comes from the displacement byte.
                MSG = MSG & "「(" & IXIY & "レジスタ±符号付値)のメモリ」を1つ加算します。" & vbCrLf
                MSG = MSG & "結果を「(" & IXIY & "レジスタ±符号付値)のメモリ」に返します。" & vbCrLf
                MSG += vbCrLf
                MSG = MSG & "( " & IXIY & " ± 符号付値 ) ← ( " & IXIY & " ± 符号付値 ) + 1" & vbCrLf
                ' Displacement mapping in two's complement: 00 adds nothing, 01 to 7F add +1 to
                ' +127, and 80 to FF subtract. For example, FE reads as -2, so with the register
                ' at C000 the address is BFFE.
                MSG += "※[00     : 符号付値は 00]" & vbCrLf
                MSG += "※[01～7F : 符号付値は +01～+7F]" & vbCrLf
                MSG += "※[80～FF : 符号付値は -80～-01]" & vbCrLf
                MSG += vbCrLf
                MSG += "■例" & vbCrLf
                ' Trace: register C000 plus displacement 02 addresses C002, which holds 56. Adding
                ' 1 gives 57, which is positive and nonzero with no carry out of the low digit 6,
                ' hence S=0, Z=0, H=0 and V=0.
                MSG = MSG & "LD  " & IXIY & ",#$C000    ; " & IXIY & "=C000" & vbCrLf
                MSG += "LD  ($C002),#$56 ; $C002=56" & vbCrLf
                MSG = MSG & "INC (" & IXIY & "+02)      ; $C002=57 (S=0 Z=0 H=0 V=0 N=0)" & vbCrLf
                MSG += "RET" & vbCrLf
                MSG += vbCrLf
                MSG += "■フラグレジスタ" & vbCrLf
                MSG += "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                ' Cy is marked -: the eight-bit increment leaves the carry as it was, while S, Z,
                ' H and V follow the result and N is forced to 0.
                MSG += "*：*：-：*：-：*：0： -：" & vbCrLf
                MSG += "S [結果が$00-7F ：S=0、結果が$80-FF：S=1]" & vbCrLf
                MSG += "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG += "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG += "V [結果が$7F-80をまたがない：V=0、結果が$7F-80をまたぐ：V=1]" & vbCrLf
                MSG += "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            ' Decrement counterpart of the increment branch. Its flag row forces N to 1 instead of
            ' 0, and the example takes 56 at C002 down to 55.
            Case "35"
                MSG = "■DEC " & NEM2 & vbCrLf
                MSG = MSG & "「(" & IXIY & "レジスタ±符号付値)のメモリ」を1つ減算します。" & vbCrLf
                MSG = MSG & "結果を「(" & IXIY & "レジスタ±符号付値)のメモリ」に返します。" & vbCrLf
                MSG += vbCrLf
                MSG = MSG & "( " & IXIY & " ± 符号付値 ) ← ( " & IXIY & " ± 符号付値 ) - 1" & vbCrLf
                MSG += "※[00     : 符号付値は 00]" & vbCrLf
                MSG += "※[01～7F : 符号付値は +01～+7F]" & vbCrLf
                MSG += "※[80～FF : 符号付値は -80～-01]" & vbCrLf
                MSG += vbCrLf
                MSG += "■例" & vbCrLf
                MSG = MSG & "LD  " & IXIY & ",#$C000    ; " & IXIY & "=C000" & vbCrLf
                MSG += "LD  ($C002),#$56 ; $C002=56" & vbCrLf
                MSG = MSG & "DEC (" & IXIY & "+02)      ; $C002=55 (S=0 Z=0 H=0 V=0 N=1)" & vbCrLf
                MSG += "RET" & vbCrLf
                MSG += vbCrLf
                MSG += "■フラグレジスタ" & vbCrLf
                MSG += "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                MSG += "*：*：-：*：-：*：1： -：" & vbCrLf
                MSG += "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG += "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG += "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG += "V [結果が$7F-80をまたがない：V=0、結果が$7F-80をまたぐ：V=1]" & vbCrLf
                MSG += "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

            ' Stores an immediate byte at the displaced address. Here CODE92_ST is quoted in the
            ' description as the immediate value itself, whereas under CB it selects the
            ' operation, so its meaning depends on which CODE32_ST branch reads it.
            Case "36"
                MSG = "■LD " & NEM2 & vbCrLf
                MSG = MSG & "「(" & IXIY & "レジスタ±符号付値)のメモリ」に「即値" & CODE92_ST & "」を転送します。" & vbCrLf
                MSG += vbCrLf
                MSG = MSG & "( " & IXIY & " ± 符号付値 ) ← 即値" & vbCrLf
                MSG += "※[00     : 符号付値は 00]" & vbCrLf
                MSG += "※[01～7F : 符号付値は +01～+7F]" & vbCrLf
                MSG += "※[80～FF : 符号付値は -80～-01]" & vbCrLf
                MSG += vbCrLf
                MSG += "■例" & vbCrLf
                MSG = MSG & "LD  " & IXIY & ",#$C000    ; " & IXIY & "=C000" & vbCrLf
                ' With the register at C000, displacement 02 and immediate 82, the byte 82 is
                ' stored at C002.
                MSG = MSG & "LD  (" & IXIY & "+02),#$82 ; $C002=82" & vbCrLf
                MSG += "RET" & vbCrLf
                MSG += vbCrLf
                MSG += "■フラグレジスタ" & vbCrLf
                MSG += "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG += "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG += "変化なし" & vbCrLf

            ' Adds SP into the index register, with the same layout and sums as the BC and DE
            ' branches, here with SP loaded to 3344.
            Case "39"
                MSG = "■ADD " & NEM2 & vbCrLf
                MSG = MSG & "「" & IXIY & "レジスタ」に「SPレジスタ」を加算します。" & vbCrLf
                MSG = MSG & "結果を「" & IXIY & "レジスタ」に返します。" & vbCrLf
                MSG += vbCrLf
                MSG = MSG & IXIY & " ← " & IXIY & " + SP" & vbCrLf
                MSG += vbCrLf
                MSG += "■例" & vbCrLf
                MSG = MSG & "LD  " & IXIY & ",#$1122 ; " & IXIY & "=1122" & vbCrLf
                MSG += "LD  SP,#$3344 ; SP=3344" & vbCrLf
                MSG = MSG & "ADD " & IXIY & ",SP     ; " & IXIY & "=4466 (H=0 N=0 Cy=0)" & vbCrLf
                MSG += "RET" & vbCrLf
                MSG += vbCrLf
                MSG += "■フラグレジスタ" & vbCrLf
                MSG += "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                MSG += "-：-：-：*：-：-：0： *：" & vbCrLf
                MSG += "H [bit7からbit8へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG += "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG += "Cy[bit16繰上がりなし：C=0、bit16繰上がりあり：C=1]" & vbCrLf

            ' With 4E, 56, 5E, 66, 6E and, after the store group, 7E, this forms seven branches
            ' that load one eight-bit register from the displaced address. Their text differs only
            ' in the register letter, B, C, D, E, H, L or A.
            Case "46"

                MSG = "■LD " & NEM2 & vbCrLf
                MSG = MSG & "「Bレジスタ」に「(" & IXIY & "レジスタ±符号付値)のメモリ」を転送します。" & vbCrLf
                MSG += vbCrLf
                ' The register is on the left and the displaced memory operand on the right; the
                ' store group further down reverses this.
                MSG = MSG & "B ← ( " & IXIY & " ± 符号付値 )" & vbCrLf
                MSG += "※[00     : 符号付値は 00]" & vbCrLf
                MSG += "※[01～7F : 符号付値は +01～+7F]" & vbCrLf
                MSG += "※[80～FF : 符号付値は -80～-01]" & vbCrLf
                MSG += vbCrLf
                MSG += "■例" & vbCrLf
                MSG = MSG & "LD  " & IXIY & ",#$C000    ; " & IXIY & "=C000" & vbCrLf
                MSG += "LD  ($C002),#$98 ; $C002=98" & vbCrLf
                ' The example places 98 at C002 first, then reads it back through C000 + 02 into
                ' B, so B=98.
                MSG = MSG & "LD  B,(" & IXIY & "+02)    ; B=98" & vbCrLf
                MSG += "RET" & vbCrLf
                MSG += vbCrLf
                MSG += "■フラグレジスタ" & vbCrLf
                MSG += "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG += "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG += "変化なし" & vbCrLf
            Case "4E"
                MSG = "■LD " & NEM2 & vbCrLf
                MSG = MSG & "「Cレジスタ」に「(" & IXIY & "レジスタ±符号付値)のメモリ」を転送します。" & vbCrLf
                MSG += vbCrLf
                MSG = MSG & "C ← ( " & IXIY & " ± 符号付値 )" & vbCrLf
                MSG += "※[00     : 符号付値は 00]" & vbCrLf
                MSG += "※[01～7F : 符号付値は +01～+7F]" & vbCrLf
                MSG += "※[80～FF : 符号付値は -80～-01]" & vbCrLf
                MSG += vbCrLf
                MSG += "■例" & vbCrLf
                MSG = MSG & "LD  " & IXIY & ",#$C000    ; " & IXIY & "=C000" & vbCrLf
                MSG += "LD  ($C002),#$98 ; $C002=98" & vbCrLf
                MSG = MSG & "LD  C,(" & IXIY & "+02)    ; C=98" & vbCrLf
                MSG += "RET" & vbCrLf
                MSG += vbCrLf
                MSG += "■フラグレジスタ" & vbCrLf
                MSG += "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG += "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG += "変化なし" & vbCrLf
            Case "56"
                MSG = "■LD " & NEM2 & vbCrLf
                MSG = MSG & "「Dレジスタ」に「(" & IXIY & "レジスタ±符号付値)のメモリ」を転送します。" & vbCrLf
                MSG += vbCrLf
                MSG = MSG & "D ← ( " & IXIY & " ± 符号付値 )" & vbCrLf
                MSG += "※[00     : 符号付値は 00]" & vbCrLf
                MSG += "※[01～7F : 符号付値は +01～+7F]" & vbCrLf
                MSG += "※[80～FF : 符号付値は -80～-01]" & vbCrLf
                MSG += vbCrLf
                MSG += "■例" & vbCrLf
                MSG = MSG & "LD  " & IXIY & ",#$C000    ; " & IXIY & "=C000" & vbCrLf
                MSG += "LD  ($C002),#$98 ; $C002=98" & vbCrLf
                MSG = MSG & "LD  D,(" & IXIY & "+02)    ; D=98" & vbCrLf
                MSG += "RET" & vbCrLf
                MSG += vbCrLf
                MSG += "■フラグレジスタ" & vbCrLf
                MSG += "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG += "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG += "変化なし" & vbCrLf
            Case "5E"
                MSG = "■LD " & NEM2 & vbCrLf
                MSG = MSG & "「Eレジスタ」に「(" & IXIY & "レジスタ±符号付値)のメモリ」を転送します。" & vbCrLf
                MSG += vbCrLf
                MSG = MSG & "E ← ( " & IXIY & " ± 符号付値 )" & vbCrLf
                MSG += "※[00     : 符号付値は 00]" & vbCrLf
                MSG += "※[01～7F : 符号付値は +01～+7F]" & vbCrLf
                MSG += "※[80～FF : 符号付値は -80～-01]" & vbCrLf
                MSG += vbCrLf
                MSG += "■例" & vbCrLf
                MSG = MSG & "LD  " & IXIY & ",#$C000    ; " & IXIY & "=C000" & vbCrLf
                MSG += "LD  ($C002),#$98 ; $C002=98" & vbCrLf
                MSG = MSG & "LD  E,(" & IXIY & "+02)    ; E=98" & vbCrLf
                MSG += "RET" & vbCrLf
                MSG += vbCrLf
                MSG += "■フラグレジスタ" & vbCrLf
                MSG += "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG += "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG += "変化なし" & vbCrLf
            Case "66"
                MSG = "■LD " & NEM2 & vbCrLf
                MSG = MSG & "「Hレジスタ」に「(" & IXIY & "レジスタ±符号付値)のメモリ」を転送します。" & vbCrLf
                MSG += vbCrLf
                MSG = MSG & "H ← ( " & IXIY & " ± 符号付値 )" & vbCrLf
                MSG += "※[00     : 符号付値は 00]" & vbCrLf
                MSG += "※[01～7F : 符号付値は +01～+7F]" & vbCrLf
                MSG += "※[80～FF : 符号付値は -80～-01]" & vbCrLf
                MSG += vbCrLf
                MSG += "■例" & vbCrLf
                MSG = MSG & "LD  " & IXIY & ",#$C000    ; " & IXIY & "=C000" & vbCrLf
                MSG += "LD  ($C002),#$98 ; $C002=98" & vbCrLf
                MSG = MSG & "LD  H,(" & IXIY & "+02)    ; H=98" & vbCrLf
                MSG += "RET" & vbCrLf
                MSG += vbCrLf
                MSG += "■フラグレジスタ" & vbCrLf
                MSG += "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG += "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG += "変化なし" & vbCrLf
            Case "6E"
                MSG = "■LD " & NEM2 & vbCrLf
                MSG = MSG & "「Lレジスタ」に「(" & IXIY & "レジスタ±符号付値)のメモリ」を転送します。" & vbCrLf
                MSG += vbCrLf
                MSG = MSG & "L ← ( " & IXIY & " ± 符号付値 )" & vbCrLf
                MSG += "※[00     : 符号付値は 00]" & vbCrLf
                MSG += "※[01～7F : 符号付値は +01～+7F]" & vbCrLf
                MSG += "※[80～FF : 符号付値は -80～-01]" & vbCrLf
                MSG += vbCrLf
                MSG += "■例" & vbCrLf
                MSG = MSG & "LD  " & IXIY & ",#$C000    ; " & IXIY & "=C000" & vbCrLf
                MSG += "LD  ($C002),#$98 ; $C002=98" & vbCrLf
                MSG = MSG & "LD  L,(" & IXIY & "+02)    ; L=98" & vbCrLf
                MSG += "RET" & vbCrLf
                MSG += vbCrLf
                MSG += "■フラグレジスタ" & vbCrLf
                MSG += "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG += "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG += "変化なし" & vbCrLf
            ' First of seven stores, 70 to 75 and 77, writing B, C, D, E, H, L or A to the
            ' displaced address; their text differs only in the register letter. Code 76 has no
            ' branch and falls to the final Case Else.
            Case "70"
                MSG = "■LD " & NEM2 & vbCrLf
                MSG = MSG & "「(" & IXIY & "レジスタ±符号付値)のメモリ」に「Bレジスタ」を転送します。" & vbCrLf
                MSG += vbCrLf
                MSG = MSG & "( " & IXIY & " ± 符号付値 ) ← B" & vbCrLf
                MSG += "※[00     : 符号付値は 00]" & vbCrLf
                MSG += "※[01～7F : 符号付値は +01～+7F]" & vbCrLf
                MSG += "※[80～FF : 符号付値は -80～-01]" & vbCrLf
                MSG += vbCrLf
                MSG += "■例" & vbCrLf
                ' In the store examples the source register is loaded before the index register,
                ' the reverse of the load examples, but 98 still ends up at C002.
                MSG += "LD  B,#$98      ; B=98" & vbCrLf
                MSG = MSG & "LD  " & IXIY & ",#$C000   ; " & IXIY & "=C000" & vbCrLf
                MSG = MSG & "LD  (" & IXIY & "+02),B   ; $C002=98" & vbCrLf
                MSG += "RET" & vbCrLf
                MSG += vbCrLf
                MSG += "■フラグレジスタ" & vbCrLf
                MSG += "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG += "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG += "変化なし" & vbCrLf
            Case "71"
                MSG = "■LD " & NEM2 & vbCrLf
                MSG = MSG & "「(" & IXIY & "レジスタ±符号付値)のメモリ」に「Cレジスタ」を転送します。" & vbCrLf
                MSG += vbCrLf
                MSG = MSG & "( " & IXIY & " ± 符号付値 ) ← C" & vbCrLf
                MSG += "※[00     : 符号付値は 00]" & vbCrLf
                MSG += "※[01～7F : 符号付値は +01～+7F]" & vbCrLf
                MSG += "※[80～FF : 符号付値は -80～-01]" & vbCrLf
                MSG += vbCrLf
                MSG += "■例" & vbCrLf
                MSG += "LD  C,#$98      ; C=98" & vbCrLf
                MSG = MSG & "LD  " & IXIY & ",#$C000   ; " & IXIY & "=C000" & vbCrLf
                MSG = MSG & "LD  (" & IXIY & "+02),C   ; $C002=98" & vbCrLf
                MSG += "RET" & vbCrLf
                MSG += vbCrLf
                MSG += "■フラグレジスタ" & vbCrLf
                MSG += "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG += "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG += "変化なし" & vbCrLf
            Case "72"
                MSG = "■LD " & NEM2 & vbCrLf
                MSG = MSG & "「(" & IXIY & "レジスタ±符号付値)のメモリ」に「Dレジスタ」を転送します。" & vbCrLf
                MSG += vbCrLf
                MSG = MSG & "( " & IXIY & " ± 符号付値 ) ← D" & vbCrLf
                MSG += "※[00     : 符号付値は 00]" & vbCrLf
                MSG += "※[01～7F : 符号付値は +01～+7F]" & vbCrLf
                MSG += "※[80～FF : 符号付値は -80～-01]" & vbCrLf
                MSG += vbCrLf
                MSG += "■例" & vbCrLf
                MSG += "LD  D,#$98      ; D=98" & vbCrLf
                MSG = MSG & "LD  " & IXIY & ",#$C000   ; " & IXIY & "=C000" & vbCrLf
                MSG = MSG & "LD  (" & IXIY & "+02),D   ; $C002=98" & vbCrLf
                MSG += "RET" & vbCrLf
                MSG += vbCrLf
                MSG += "■フラグレジスタ" & vbCrLf
                MSG += "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG += "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG += "変化なし" & vbCrLf
            Case "73"
                MSG = "■LD " & NEM2 & vbCrLf
                MSG = MSG & "「(" & IXIY & "レジスタ±符号付値)のメモリ」に「Eレジスタ」を転送します。" & vbCrLf
                MSG += vbCrLf
                MSG = MSG & "( " & IXIY & " ± 符号付値 ) ← E" & vbCrLf
                MSG += "※[00     : 符号付値は 00]" & vbCrLf
                MSG += "※[01～7F : 符号付値は +01～+7F]" & vbCrLf
                MSG += "※[80～FF : 符号付値は -80～-01]" & vbCrLf
                MSG += vbCrLf
                MSG += "■例" & vbCrLf
                MSG += "LD  E,#$98      ; E=98" & vbCrLf
                MSG = MSG & "LD  " & IXIY & ",#$C000   ; " & IXIY & "=C000" & vbCrLf
                MSG = MSG & "LD  (" & IXIY & "+02),E   ; $C002=98" & vbCrLf
                MSG += "RET" & vbCrLf
                MSG += vbCrLf
                MSG += "■フラグレジスタ" & vbCrLf
                MSG += "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG += "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG += "変化なし" & vbCrLf
            Case "74"
                MSG = "■LD " & NEM2 & vbCrLf
                MSG = MSG & "「(" & IXIY & "レジスタ±符号付値)のメモリ」に「Hレジスタ」を転送します。" & vbCrLf
                MSG += vbCrLf
                MSG = MSG & "( " & IXIY & " ± 符号付値 ) ← H" & vbCrLf
                MSG += "※[00     : 符号付値は 00]" & vbCrLf
                MSG += "※[01～7F : 符号付値は +01～+7F]" & vbCrLf
                MSG += "※[80～FF : 符号付値は -80～-01]" & vbCrLf
                MSG += vbCrLf
                MSG += "■例" & vbCrLf
                MSG += "LD  H,#$98      ; H=98" & vbCrLf
                MSG = MSG & "LD  " & IXIY & ",#$C000   ; " & IXIY & "=C000" & vbCrLf
                MSG = MSG & "LD  (" & IXIY & "+02),H   ; $C002=98" & vbCrLf
                MSG += "RET" & vbCrLf
                MSG += vbCrLf
                MSG += "■フラグレジスタ" & vbCrLf
                MSG += "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG += "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG += "変化なし" & vbCrLf
            Case "75"
                MSG = "■LD " & NEM2 & vbCrLf
                MSG = MSG & "「(" & IXIY & "レジスタ±符号付値)のメモリ」に「Lレジスタ」を転送します。" & vbCrLf
                MSG += vbCrLf
                MSG = MSG & "( " & IXIY & " ± 符号付値 ) ← L" & vbCrLf
                MSG += "※[00     : 符号付値は 00]" & vbCrLf
                MSG += "※[01～7F : 符号付値は +01～+7F]" & vbCrLf
                MSG += "※[80～FF : 符号付値は -80～-01]" & vbCrLf
                MSG += vbCrLf
                MSG += "■例" & vbCrLf
                MSG += "LD  L,#$98      ; L=98" & vbCrLf
                MSG = MSG & "LD  " & IXIY & ",#$C000   ; " & IXIY & "=C000" & vbCrLf
                MSG = MSG & "LD  (" & IXIY & "+02),L   ; $C002=98" & vbCrLf
                MSG += "RET" & vbCrLf
                MSG += vbCrLf
                MSG += "■フラグレジスタ" & vbCrLf
                MSG += "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG += "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG += "変化なし" & vbCrLf
            Case "77"
                MSG = "■LD " & NEM2 & vbCrLf
                MSG = MSG & "「(" & IXIY & "レジスタ±符号付値)のメモリ」に「Aレジスタ」を転送します。" & vbCrLf
                MSG += vbCrLf
                MSG = MSG & "( " & IXIY & " ± 符号付値 ) ← A" & vbCrLf
                MSG += "※[00     : 符号付値は 00]" & vbCrLf
                MSG += "※[01～7F : 符号付値は +01～+7F]" & vbCrLf
                MSG += "※[80～FF : 符号付値は -80～-01]" & vbCrLf
                MSG += vbCrLf
                MSG += "■例" & vbCrLf
                MSG += "LD  A,#$98      ; A=98" & vbCrLf
                MSG = MSG & "LD  " & IXIY & ",#$C000   ; " & IXIY & "=C000" & vbCrLf
                MSG = MSG & "LD  (" & IXIY & "+02),A   ; $C002=98" & vbCrLf
                MSG += "RET" & vbCrLf
                MSG += vbCrLf
                MSG += "■フラグレジスタ" & vbCrLf
                MSG += "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG += "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG += "変化なし" & vbCrLf
            Case "7E"
                MSG = "■LD " & NEM2 & vbCrLf
                MSG = MSG & "「Aレジスタ」に「(" & IXIY & "レジスタ±符号付値)のメモリ」を転送します。" & vbCrLf
                MSG += vbCrLf
                MSG = MSG & "A ← ( " & IXIY & " ± 符号付値 )" & vbCrLf
                MSG += "※[00     : 符号付値は 00]" & vbCrLf
                MSG += "※[01～7F : 符号付値は +01～+7F]" & vbCrLf
                MSG += "※[80～FF : 符号付値は -80～-01]" & vbCrLf
                MSG += vbCrLf
                MSG += "■例" & vbCrLf
                MSG = MSG & "LD  " & IXIY & ",#$C000    ; " & IXIY & "=C000" & vbCrLf
                MSG += "LD  ($C002),#$98 ; $C002=98" & vbCrLf
                MSG = MSG & "LD  A,(" & IXIY & "+02)    ; A=98" & vbCrLf
                MSG += "RET" & vbCrLf
                MSG += vbCrLf
                MSG += "■フラグレジスタ" & vbCrLf
                MSG += "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG += "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG += "変化なし" & vbCrLf
            ' Eight-bit add of the displaced byte into A. The ADC, SUB, SBC, AND, XOR, OR and CP
            ' branches below share this layout and the three displacement notes.
            Case "86"
                MSG = "■ADD " & NEM2 & vbCrLf
                MSG = MSG & "「Aレジスタ」に「(" & IXIY & "レジスタ±符号付値)のメモリ」を加算します。" & vbCrLf
                MSG += "「結果を「Aレジスタ」に返します。" & vbCrLf
                MSG += vbCrLf
                MSG = MSG & "A ← A + ( " & IXIY & " ± 符号付値 )" & vbCrLf
                MSG += "※[00     : 符号付値は 00]" & vbCrLf
                MSG += "※[01～7F : 符号付値は +01～+7F]" & vbCrLf
                MSG += "※[80～FF : 符号付値は -80～-01]" & vbCrLf
                MSG += vbCrLf
                MSG += "■例" & vbCrLf
                MSG += "LD  A,#$55       ; A=55" & vbCrLf
                MSG += "LD  ($C002),#$12 ; $C002=12" & vbCrLf
                MSG = MSG & "LD  " & IXIY & ",#$C000    ; " & IXIY & "=C000" & vbCrLf
                ' Trace: 55 + 12 = 67. The low digits 5 + 2 = 7 stay below 10h, so H=0, and the
                ' sum stays below 100h, so Cy=0.
                MSG = MSG & "ADD A,(" & IXIY & "+02)    ; A=55+12=67 (H=0 N=0 Cy=0)" & vbCrLf
                MSG += "RET" & vbCrLf
                MSG += vbCrLf
                MSG += "■フラグレジスタ" & vbCrLf
                MSG += "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                MSG += "*：*：-：*：-：*：0： *：" & vbCrLf
                MSG += "S [結果が$00-7F ：S=0、結果が$80-FF：S=1]" & vbCrLf
                MSG += "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG += "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG += "V [結果が$7F-80をまたがない：V=0、結果が$7F-80をまたぐ：V=1]" & vbCrLf
                MSG += "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG += "Cy[bit8繰上がりなし：C=0、bit8繰上がりあり：C=1]" & vbCrLf
            ' Add with carry. Two examples are given because the result depends on the carry
            ' before the instruction: one run clears it and one sets it.
            Case "8E"
                MSG = "■ADC " & NEM2 & vbCrLf
                MSG = MSG & "「Aレジスタ」に「(" & IXIY & "レジスタ±符号付値)のメモリ」と「キャリーフラグ(Cy)」を加算します。" & vbCrLf
                MSG += "結果を「Aレジスタ」に返します。" & vbCrLf
                MSG += vbCrLf
                ' Cy is a third addend worth 0 or 1, so the result differs from plain ADD by at
                ' most one.
                MSG = MSG & "A ← A + ( " & IXIY & " ± 符号付値 ) + Cy" & vbCrLf
                MSG += "※[00     : 符号付値は 00]" & vbCrLf
                MSG += "※[01～7F : 符号付値は +01～+7F]" & vbCrLf
                MSG += "※[80～FF : 符号付値は -80～-01]" & vbCrLf
                MSG += vbCrLf
                MSG += "■例1 実行前のキャリーが0の場合" & vbCrLf
                MSG += "LD  A,#$25       ; A=25" & vbCrLf
                MSG += "LD  ($C002),#$78 ; $C002=78" & vbCrLf
                MSG = MSG & "LD  " & IXIY & ",#$C000    ; " & IXIY & "=C000" & vbCrLf
                ' OR A leaves A as it is but clears the carry, so the first run starts from Cy=0:
                ' 25 + 78 = 9D.
                MSG += "OR  A            ; (Aの値を変えずキャリーを0)" & vbCrLf
                MSG = MSG & "ADC A,(" & IXIY & "+02)    ; A=9D (S=1 Z=0 H=0 V=1 N=0 Cy=0)" & vbCrLf
                MSG += "RET" & vbCrLf
                MSG += "■例2 実行前のキャリーが1の場合" & vbCrLf
                MSG += "LD  A,#$25       ; A=25" & vbCrLf
                MSG += "LD  ($C002),#$78 ; $C002=78" & vbCrLf
                MSG = MSG & "LD  " & IXIY & ",#$C000    ; " & IXIY & "=C000" & vbCrLf
                ' SCF sets the carry, so the same operands give 25 + 78 + 1 = 9E. In both results
                ' bit 7 becomes set from two operands below 80, hence S=1 and V=1.
                MSG += "SCF              ; (キャリーを1)" & vbCrLf
                MSG = MSG & "ADC A,(" & IXIY & "+02)    ; A=9E (S=1 Z=0 H=0 V=1 N=0 Cy=0)" & vbCrLf
                MSG += "RET" & vbCrLf
                MSG += vbCrLf
                MSG += "■フラグレジスタ" & vbCrLf
                MSG += "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                MSG += "*：*：-：*：-：*：0： *：" & vbCrLf
                MSG += "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG += "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG += "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG += "V [結果が$7F-80をまたがない：V=0、結果が$7F-80をまたぐ：V=1]" & vbCrLf
                MSG += "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG += "Cy[bit8繰上がりなし：C=0、bit8繰上がりあり：C=1]" & vbCrLf

            ' Subtraction from A; N is fixed at 1 in its flag row.
            Case "96"
                MSG = "■SUB " & NEM2 & vbCrLf
                MSG = MSG & "「Aレジスタ」から「(" & IXIY & "レジスタ±符号付値)のメモリ」を減算します。" & vbCrLf
                MSG += "結果を「Aレジスタ」に返します。" & vbCrLf
                MSG += vbCrLf
                MSG = MSG & "A ← A - ( " & IXIY & " ± 符号付値 )" & vbCrLf
                MSG += "※[00     : 符号付値は 00]" & vbCrLf
                MSG += "※[01～7F : 符号付値は +01～+7F]" & vbCrLf
                MSG += "※[80～FF : 符号付値は -80～-01]" & vbCrLf
                MSG += vbCrLf
                MSG += "■例" & vbCrLf
                MSG += "LD  A,#$46 ; A=46" & vbCrLf
                MSG += "LD  ($C002),#$28 ; $C002=28" & vbCrLf
                MSG = MSG & "LD  " & IXIY & ",#$C000    ; " & IXIY & "=C000" & vbCrLf
                ' Trace: 46 - 28 = 1E. The low digit 6 is smaller than 8, so a borrow crosses into
                ' bit 4 and H=1. 46 is not smaller than 28, so Cy=0.
                MSG = MSG & "SUB (" & IXIY & "+02)      ; A=1E (S=0 Z=0 H=1 V=0 N=1 Cy=0)" & vbCrLf
                MSG += "RET" & vbCrLf
                MSG += vbCrLf
                MSG += "■フラグレジスタ" & vbCrLf
                MSG += "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                MSG += "*：*：-：*：-：*：1： *：" & vbCrLf
                MSG += "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG += "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG += "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG += "V [結果が$7F-80をまたがない：V=0、結果が$7F-80をまたぐ：V=1]" & vbCrLf
                MSG += "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG += "Cy[bit8繰上がりなし：C=0、bit8繰上がりあり：C=1]" & vbCrLf

            ' Subtract with carry; like ADC it shows a cleared-carry run and a set-carry run.
            Case "9E"
                MSG = "■SBC " & NEM2 & vbCrLf
                MSG = MSG & "「Aレジスタ」から「(" & IXIY & "レジスタ±符号付値)のメモリ」と「キャリーフラグ(Cy)」を減算します。" & vbCrLf
                MSG += "結果を「Aレジスタ」に返します。" & vbCrLf
                MSG += vbCrLf
                ' Cy is a further subtrahend here, so a set carry lowers the result by one.
                MSG = MSG & "A ← A - ( " & IXIY & " ± 符号付値 ) - Cy" & vbCrLf
                MSG += "※[00     : 符号付値は 00]" & vbCrLf
                MSG += "※[01～7F : 符号付値は +01～+7F]" & vbCrLf
                MSG += "※[80～FF : 符号付値は -80～-01]" & vbCrLf
                MSG += vbCrLf
                MSG += "■例1 実行前のキャリーが0の場合" & vbCrLf
                MSG += "LD  A,#$46       ; A=46" & vbCrLf
                MSG += "LD  ($C002),#$28 ; $C002=28" & vbCrLf
                MSG = MSG & "LD  " & IXIY & ",#$C000    ; " & IXIY & "=C000" & vbCrLf
                MSG += "OR  A            ; (Aの値を変えずキャリーを0)" & vbCrLf
                MSG = MSG & "SBC A,(" & IXIY & "+02)  ; A=1E (S=0 Z=0 H=1 V=0 N=1 Cy=0)" & vbCrLf
                MSG += "RET" & vbCrLf
                MSG += "■例2 実行前のキャリーが1の場合" & vbCrLf
                MSG += "LD  A,#$46       ; A=46" & vbCrLf
                MSG += "LD  ($C002),#$28 ; $C002=28" & vbCrLf
                MSG = MSG & "LD  " & IXIY & ",#$C000    ; " & IXIY & "=C000" & vbCrLf
                MSG += "SCF              ; (キャリーを1)" & vbCrLf
                ' With the carry set, 46 - 28 - 1 = 1D, one less than the cleared-carry result 1E
                ' above.
                MSG = MSG & "SBC A,(" & IXIY & "+02)    ; A=1D (S=0 Z=0 H=1 V=0 N=1 Cy=0)" & vbCrLf
                MSG += "RET" & vbCrLf
                MSG += vbCrLf
                MSG += "■フラグレジスタ" & vbCrLf
                MSG += "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                MSG += "*：*：-：*：-：*：1： *：" & vbCrLf
                MSG += "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG += "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG += "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG += "V [結果が$7F-80をまたがない：V=0、結果が$7F-80をまたぐ：V=1]" & vbCrLf
                MSG += "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG += "Cy[bit8繰上がりなし：C=0、bit8繰上がりあり：C=1]" & vbCrLf

            ' AND of A with the displaced byte. The three logic branches add a truth table between
            ' the formula and the example, one row per input pair A, B with its OUT.
            Case "A6"
                MSG = "■AND " & NEM2 & vbCrLf
                MSG = MSG & "「Aレジスタ」と「(" & IXIY & "レジスタ±符号付値)のメモリ」をAND演算をします。" & vbCrLf
                MSG += "結果を「Aレジスタ」に返します。" & vbCrLf
                MSG += vbCrLf
                ' AND, XOR and OR write their result to A; only CP, further down, discards it.
                MSG = MSG & "A ← A AND ( " & IXIY & " ± 符号付値 )" & vbCrLf
                MSG += "※[00     : 符号付値は 00]" & vbCrLf
                MSG += "※[01～7F : 符号付値は +01～+7F]" & vbCrLf
                MSG += "※[80～FF : 符号付値は -80～-01]" & vbCrLf
                MSG += vbCrLf
                MSG += "■AND 真理値表" & vbCrLf
                MSG += "A B OUT" & vbCrLf
                MSG += "0 0  0" & vbCrLf
                MSG += "0 1  0" & vbCrLf
                MSG += "1 0  0" & vbCrLf
                MSG += "1 1  1" & vbCrLf
                MSG += vbCrLf
                MSG += "■例" & vbCrLf
                MSG = MSG & "LD  " & IXIY & ",#$C000    ; " & IXIY & "=C000" & vbCrLf
                MSG += "LD  A,#$55       ; A=    (01010101) 55" & vbCrLf
                MSG += "LD  ($C002),#$01 ; $C002=(00000001) 01" & vbCrLf
                ' In binary, 01010101 AND 00000001 = 00000001. That is one set bit, an odd count,
                ' so P=0 by the parity line below.
                MSG = MSG & "AND (" & IXIY & "+02)      ; A=    (00000001) 01 (S=0 Z=0 H=1 P=0 N=0 Cy=0)" & vbCrLf
                MSG += "RET" & vbCrLf
                MSG += vbCrLf
                MSG += "■フラグレジスタ" & vbCrLf
                MSG += "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                ' H is forced to 1 and Cy to 0 for AND, whereas XOR and OR below force H to 0.
                MSG += "*：*：-：1：-：*：0： 0：" & vbCrLf
                MSG += "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG += "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG += "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG += "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG += "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG += "Cy[bit8繰上がりなし：C=0、bit8繰上がりあり：C=1]" & vbCrLf

            Case "AE"
                MSG = "■XOR " & NEM2 & vbCrLf
                MSG = MSG & "「Aレジスタ」と「(" & IXIY & "レジスタ±符号付値)のメモリ」をXOR演算をします。" & vbCrLf
                MSG += "結果を「Aレジスタ」に返します。" & vbCrLf
                MSG += vbCrLf
                MSG = MSG & "A ← A XOR ( " & IXIY & " ± 符号付値 )" & vbCrLf
                MSG += "※[00     : 符号付値は 00]" & vbCrLf
                MSG += "※[01～7F : 符号付値は +01～+7F]" & vbCrLf
                MSG += "※[80～FF : 符号付値は -80～-01]" & vbCrLf
                MSG += vbCrLf
                MSG += "■XOR 真理値表" & vbCrLf
                MSG += "A B OUT" & vbCrLf
                MSG += "0 0  0" & vbCrLf
                MSG += "0 1  1" & vbCrLf
                MSG += "1 0  1" & vbCrLf
                MSG += "1 1  0" & vbCrLf
                MSG += vbCrLf
                MSG += "■例" & vbCrLf
                MSG = MSG & "LD  " & IXIY & ",#$C000    ; " & IXIY & "=C000" & vbCrLf
                MSG += "LD  A,#$55       ; A=    (01010101) 55" & vbCrLf
                MSG += "LD  ($C002),#$01 ; $C002=(00000001) 01" & vbCrLf
                ' 01010101 XOR 00000001 flips only bit 0, giving 01010100 = 54; three set bits, so
                ' P=0.
                MSG = MSG & "XOR (" & IXIY & "+02)      ; A=    (01010100) 54 (S=0 Z=0 H=0 P=0 N=0 Cy=0)" & vbCrLf
                MSG += "RET" & vbCrLf
                MSG += vbCrLf
                MSG += "■フラグレジスタ" & vbCrLf
                MSG += "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG += "*：*：-：0：-：*：0： 0：" & vbCrLf
                MSG += "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG += "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG += "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG += "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG += "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG += "Cy[bit8繰上がりなし：C=0、bit8繰上がりあり：C=1]" & vbCrLf

            Case "B6"
                MSG = "■OR " & NEM2 & vbCrLf
                MSG = MSG & "「Aレジスタ」と「(" & IXIY & "レジスタ±符号付値)のメモリ」をOR演算をします。" & vbCrLf
                MSG += "結果を「Aレジスタ」に返します。" & vbCrLf
                MSG += vbCrLf
                MSG = MSG & "A ← A OR ( " & IXIY & " ± 符号付値 )" & vbCrLf
                MSG += "※[00     : 符号付値は 00]" & vbCrLf
                MSG += "※[01～7F : 符号付値は +01～+7F]" & vbCrLf
                MSG += "※[80～FF : 符号付値は -80～-01]" & vbCrLf
                MSG += vbCrLf
                MSG += "■OR 真理値表" & vbCrLf
                MSG += "A B OUT" & vbCrLf
                MSG += "0 0  0" & vbCrLf
                MSG += "0 1  1" & vbCrLf
                MSG += "1 0  1" & vbCrLf
                MSG += "1 1  1" & vbCrLf
                MSG += vbCrLf
                MSG += "■例" & vbCrLf
                MSG = MSG & "LD  " & IXIY & ",#$C000    ; " & IXIY & "=C000" & vbCrLf
                MSG += "LD  A,#$55       ; A=    (01010101) 55" & vbCrLf
                MSG += "LD  ($C002),#$02 ; $C002=(00000010) 02" & vbCrLf
                ' 01010101 OR 00000010 sets bit 1, giving 01010111 = 57; five set bits, so P=0.
                MSG = MSG & "OR  (" & IXIY & "+02)      ; A=    (01010111) 57 (S=0 Z=0 H=0 P=0 N=0 Cy=0)" & vbCrLf
                MSG += "RET" & vbCrLf
                MSG += vbCrLf
                MSG += "■フラグレジスタ" & vbCrLf
                MSG += "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                MSG += "*：*：-：0：-：*：0： 0：" & vbCrLf
                MSG += "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG += "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG += "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG += "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                MSG += "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG += "Cy[bit8繰上がりなし：C=0、bit8繰上がりあり：C=1]" & vbCrLf

            ' Compare: the subtraction happens only for its flags and A keeps its value, which is
            ' why the formula puts the flag list on the left of the arrow.
            Case "BE"
                MSG = "■CP " & NEM2 & vbCrLf
                MSG = MSG & "「Aレジスタ」から「(" & IXIY & "レジスタ±符号付値)のメモリ」を減算します。" & vbCrLf
                MSG += "結果をフラグへ返します。(フラグのみ変化)" & vbCrLf
                MSG += vbCrLf
                MSG = MSG & "[S Z H V N Cy] ← A - ( " & IXIY & " ± 符号付値)" & vbCrLf
                MSG += "※[00     : 符号付値は 00]" & vbCrLf
                MSG += "※[01～7F : 符号付値は +01～+7F]" & vbCrLf
                MSG += "※[80～FF : 符号付値は -80～-01]" & vbCrLf
                MSG += vbCrLf
                MSG += "■例1" & vbCrLf
                MSG += "LD  A,#$55       ; A=55" & vbCrLf
                MSG += "LD  ($C002),#$55 ; $C002=55" & vbCrLf
                MSG = MSG & "LD  " & IXIY & ",#$C000    ; " & IXIY & "=C000" & vbCrLf
                ' Equal operands: 55 - 55 = 0 gives Z=1, which the next line uses for a
                ' conditional jump.
                MSG = MSG & "CP  (" & IXIY & "+02)      ; (55-55=0) [S=0 Z=1 H=0 V=0 N=1 Cy=0)]" & vbCrLf
                MSG += "JP  Z,$A000      ; Z=1なので、$A000にジャンプします。" & vbCrLf
                MSG += "RET" & vbCrLf
                MSG += "■例2" & vbCrLf
                MSG += "LD  A,#$55       ; A=55" & vbCrLf
                MSG += "LD  ($C002),#$60 ; $C002=60" & vbCrLf
                MSG = MSG & "LD  " & IXIY & ",#$C000    ; " & IXIY & "=C000" & vbCrLf
                ' 55 - 60 wraps to F5 with a borrow, so Cy=1 and bit 7 gives S=1; the following
                ' jump tests that carry.
                MSG = MSG & "CP  (" & IXIY & "+02)      ; (55-60=F5) [S=1 Z=0 H=0 V=0 N=1 Cy=1]" & vbCrLf
                MSG += "JP  C,$A000      ; Cy=1なので、$A000にジャンプします。" & vbCrLf
                MSG += "RET" & vbCrLf
                MSG += vbCrLf
                MSG += "■フラグレジスタ" & vbCrLf
                MSG += "S：Z：-：H：-：V：N：Cy：" & vbCrLf
                MSG += "*：*：-：*：-：*：1： *：" & vbCrLf
                MSG += "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                MSG += "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                MSG += "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                MSG += "V [結果が$7F-80をまたがない：V=0、結果が$7F-80をまたぐ：V=1]" & vbCrLf
                MSG += "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                MSG += "Cy[bit8繰上がりなし：C=0、bit8繰上がりあり：C=1]" & vbCrLf

            ' CB hands the choice of operation to CODE92_ST; this outer branch writes nothing
            ' itself, and only the nested Select assigns MSG.
            Case "CB"


                ' Every sub-code listed below ends in 6 or E. Rotates and shifts come first, then
                ' BIT, RES and SET, each a group of eight sub-codes, one per bit.
                Select Case CODE92_ST
                    Case "06"
                        ' Rotate left circular on the displaced byte.
                        MSG = "■RLC " & NEM2 & vbCrLf
                        MSG = MSG & "「(" & IXIY & "レジスタ±符号付値)のメモリ」を左ローテートします。" & vbCrLf
                        MSG += "bit0は実行前のbit7が入ります。" & vbCrLf
                        MSG += "キャリーフラグ(Cy)は実行前のbit7が入ります。" & vbCrLf
                        MSG = MSG & "結果を「(" & IXIY & "レジスタ±符号付値)のメモリ」に返します。" & vbCrLf
                        MSG += vbCrLf

                        ' The arrow line sketches the data path: bit 7 leaves to Cy and also
                        ' re-enters at bit 0.
                        MSG += "Cy << M << bit7" & vbCrLf
                        MSG += vbCrLf
                        MSG += "※[00     : 符号付値は 00]" & vbCrLf
                        MSG += "※[01～7F : 符号付値は +01～+7F]" & vbCrLf
                        MSG += "※[80～FF : 符号付値は -80～-01]" & vbCrLf
                        MSG += vbCrLf
                        MSG += "■例" & vbCrLf
                        MSG = MSG & "LD  " & IXIY & ",#$C000    ; " & IXIY & "=C000" & vbCrLf
                        MSG += "LD  ($C002),#$F0 ; $C002=(11110000) F0" & vbCrLf
                        ' Trace: 11110000 rotated left gives 11100001 = E1. The old bit 7 was 1,
                        ' so Cy=1 and bit 0 becomes 1, and four set bits give P=1.
                        MSG = MSG & "RLC (" & IXIY & "+02)      ; $C002=(11100001) E1 (S=1 Z=0 H=0 P=1 N=0 Cy=1)" & vbCrLf
                        MSG += "RET" & vbCrLf
                        MSG += vbCrLf
                        MSG += "■フラグレジスタ" & vbCrLf
                        MSG += "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                        MSG += "*：*：-：0：-：*：0： *：" & vbCrLf
                        MSG += "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                        MSG += "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                        MSG += "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                        MSG += "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                        MSG += "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                        MSG += "Cy[実行前のbit7が入ります]" & vbCrLf

                    Case "0E"
                        ' Rotate right circular, the mirror of RLC: bit 0 goes both to Cy and to
                        ' bit 7.
                        MSG = "■RRC " & NEM2 & vbCrLf
                        MSG = MSG & "「(" & IXIY & "レジスタ±符号付値)のメモリ」を右ローテートします。" & vbCrLf
                        MSG += "bit7は実行前のbit0が入ります。" & vbCrLf
                        MSG += "キャリーフラグ(Cy)は実行前のbit0が入ります。" & vbCrLf
                        MSG = MSG & "結果を「(" & IXIY & "レジスタ±符号付値)のメモリ」に返します。" & vbCrLf
                        MSG += vbCrLf

                        MSG += "bit0 >> M >> Cy" & vbCrLf
                        MSG += vbCrLf
                        MSG += "※[00     : 符号付値は 00]" & vbCrLf
                        MSG += "※[01～7F : 符号付値は +01～+7F]" & vbCrLf
                        MSG += "※[80～FF : 符号付値は -80～-01]" & vbCrLf
                        MSG += vbCrLf
                        MSG += "■例" & vbCrLf
                        MSG = MSG & "LD  " & IXIY & ",#$C000    ; " & IXIY & "=C000" & vbCrLf
                        MSG += "LD  ($C002),#$0F ; $C002=(00001111) 0F" & vbCrLf
                        ' 00001111 rotated right gives 10000111 = 87. The old bit 0 was 1, so Cy=1
                        ' and S=1.
                        MSG = MSG & "RRC (" & IXIY & "+02)      ; $C002=(10000111) 87 (S=1 Z=0 H=0 P=1 N=0 Cy=1)" & vbCrLf
                        MSG += "RET" & vbCrLf
                        MSG += vbCrLf
                        MSG += "■フラグレジスタ" & vbCrLf
                        MSG += "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                        MSG += "*：*：-：0：-：*：0： *：" & vbCrLf
                        MSG += "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                        MSG += "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                        MSG += "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                        MSG += "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                        MSG += "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                        MSG += "Cy[実行前のbit0が入ります]" & vbCrLf

                    ' Rotate left through the carry: the old Cy enters bit 0 and the old bit 7
                    ' becomes the new Cy, so two examples cover Cy=0 and Cy=1 beforehand.
                    Case "16"
                        MSG = "■RL " & NEM2 & vbCrLf
                        MSG = MSG & "「(" & IXIY & "レジスタ±符号付値)のメモリ」を左ローテートします。" & vbCrLf
                        MSG += "bit0は実行前キャリーフラグ(Cy)が入ります。" & vbCrLf
                        MSG += "キャリーフラグ(Cy)は実行前のbit7が入ります。" & vbCrLf
                        MSG = MSG & "結果を「(" & IXIY & "レジスタ±符号付値)のメモリ」に返します。" & vbCrLf
                        MSG += vbCrLf
                        MSG += "Cy << M << 実行前Cy" & vbCrLf
                        MSG += vbCrLf
                        MSG += "※[00     : 符号付値は 00]" & vbCrLf
                        MSG += "※[01～7F : 符号付値は +01～+7F]" & vbCrLf
                        MSG += "※[80～FF : 符号付値は -80～-01]" & vbCrLf
                        MSG += vbCrLf
                        MSG += "■例1 実行前のキャリーが0の場合" & vbCrLf
                        MSG = MSG & "LD  " & IXIY & ",#$C000    ; " & IXIY & "=C000" & vbCrLf
                        MSG += "LD  ($C002),#$0F ; $C002=(00001111) 0F" & vbCrLf
                        MSG = MSG & "OR  (" & IXIY & "+02)      ; ($C002の値を変えずキャリーを0)" & vbCrLf

                        ' With Cy cleared, 00001111 shifts to 00011110 = 1E; bit 7 was 0, so the
                        ' new Cy is 0.
                        MSG = MSG & "RL  (" & IXIY & "+02)      ; $C002=(00011110) 1E (S=0 Z=0 H=0 P=1 N=0 Cy=0)" & vbCrLf
                        MSG += "RET" & vbCrLf
                        MSG += "■例2 実行前のキャリーが1の場合" & vbCrLf
                        MSG = MSG & "LD  " & IXIY & ",#$C000    ; " & IXIY & "=C000" & vbCrLf
                        MSG += "LD  ($C002),#$0F ; $C002=(00001111) 0F" & vbCrLf
                        MSG += "SCF              ; (キャリーを1)" & vbCrLf
                        ' With Cy set by SCF, the incoming 1 fills bit 0, giving 00011111 = 1F.
                        ' Five set bits make P=0, and Cy is again 0 from the old bit 7.
                        MSG = MSG & "RL  (" & IXIY & "+02)      ; $C002=(00011111) 1F (S=0 Z=0 H=0 P=0 N=0 Cy=0)" & vbCrLf
                        MSG += "RET" & vbCrLf
                        MSG += vbCrLf
                        MSG += "■フラグレジスタ" & vbCrLf
                        MSG += "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                        MSG += "*：*：-：0：-：*：0： *：" & vbCrLf
                        MSG += "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                        MSG += "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                        MSG += "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                        MSG += "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                        MSG += "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                        MSG += "Cy[実行前のbit7が入ります]" & vbCrLf

                    ' Rotate right through the carry, the mirror of RL: the old Cy enters bit 7
                    ' and the old bit 0 becomes the new Cy.
                    Case "1E"
                        MSG = "■RR " & NEM2 & vbCrLf
                        MSG = MSG & "「(" & IXIY & "レジスタ±符号付値)のメモリ」を右ローテートします。" & vbCrLf
                        MSG += "bit7は実行前キャリーフラグ(Cy)が入ります。" & vbCrLf
                        MSG += "キャリーフラグ(Cy)は実行前のbit0が入ります。" & vbCrLf
                        MSG = MSG & "結果を「(" & IXIY & "レジスタ±符号付値)のメモリ」に返します。" & vbCrLf
                        MSG += vbCrLf
                        MSG += "実行前Cy >> M >> Cy" & vbCrLf
                        MSG += vbCrLf
                        MSG += "※[00     : 符号付値は 00]" & vbCrLf
                        MSG += "※[01～7F : 符号付値は +01～+7F]" & vbCrLf
                        MSG += "※[80～FF : 符号付値は -80～-01]" & vbCrLf
                        MSG += vbCrLf
                        MSG += "■例1 実行前のキャリーが0の場合" & vbCrLf
                        MSG = MSG & "LD  " & IXIY & ",#$C000    ; " & IXIY & "=C000" & vbCrLf
                        MSG += "LD  ($C002),#$F0 ; $C002=(11110000) F0" & vbCrLf
                        MSG = MSG & "OR  (" & IXIY & ",02)      ; ($C002の値を変えずキャリーを0)" & vbCrLf
                        ' Cy=0 beforehand: 11110000 shifts right to 01111000 = 78.
                        MSG = MSG & "RR  (" & IXIY & ",02)      ; $C002=(01111000) 78 (S=0 Z=0 H=0 P=1 N=0 Cy=0)" & vbCrLf
                        MSG += "RET" & vbCrLf
                        MSG += "■例2 実行前のキャリーが1の場合" & vbCrLf
                        MSG = MSG & "LD  " & IXIY & ",#$C000    ; " & IXIY & "=C000" & vbCrLf
                        MSG += "LD  ($C002),#$F0 ; $C002=(11110000) F0" & vbCrLf
                        MSG += "SCF              ; (キャリーを1)" & vbCrLf
                        ' Cy=1 beforehand fills bit 7, giving 11111000 = F8 with S=1. The old bit
                        ' 0 was 0, so Cy ends at 0.
                        MSG = MSG & "RR  (" & IXIY & ",02)      ; $C002=(11111000) F8 (S=1 Z=0 H=0 P=0 N=0 Cy=0)" & vbCrLf
                        MSG += "RET" & vbCrLf
                        MSG += vbCrLf
                        MSG += "■フラグレジスタ" & vbCrLf
                        MSG += "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                        MSG += "*：*：-：0：-：*：0： *：" & vbCrLf
                        MSG += "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                        MSG += "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                        MSG += "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                        MSG += "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                        MSG += "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                        MSG += "Cy[実行前のbit0が入ります]" & vbCrLf


                    ' Arithmetic shift left: 0 enters bit 0 and bit 7 goes to Cy.
                    Case "26"
                        MSG = "■SLA " & NEM2 & vbCrLf
                        MSG = MSG & "「(" & IXIY & "レジスタ±符号付値)のメモリ」を左にシフトします。" & vbCrLf
                        MSG += "bit0は0が入ります。" & vbCrLf
                        MSG += "キャリーフラグ(Cy)は実行前のbit7が入ります。" & vbCrLf
                        MSG = MSG & "結果を「(" & IXIY & "レジスタ±符号付値)のメモリ」に返します。" & vbCrLf
                        MSG += vbCrLf

                        MSG += "Cy << M << 0" & vbCrLf
                        MSG += vbCrLf
                        MSG += "※[00     : 符号付値は 00]" & vbCrLf
                        MSG += "※[01～7F : 符号付値は +01～+7F]" & vbCrLf
                        MSG += "※[80～FF : 符号付値は -80～-01]" & vbCrLf
                        MSG += vbCrLf
                        MSG += "■例" & vbCrLf
                        MSG = MSG & "LD  " & IXIY & ",#$C000    ; " & IXIY & "=C000" & vbCrLf
                        MSG += "LD  ($C002),#$0F ; $C002=(00001111) 0F" & vbCrLf
                        ' 00001111 doubles to 00011110 = 1E; bit 7 was 0, so Cy=0.
                        MSG = MSG & "SLA (" & IXIY & ",02)      ; $C002=(00011110) 1E (S=0 Z=0 H=0 P=1 N=0 Cy=0)" & vbCrLf
                        MSG += "RET" & vbCrLf
                        MSG += vbCrLf
                        MSG += "■フラグレジスタ" & vbCrLf
                        MSG += "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                        MSG += "*：*：-：0：-：*：0： *：" & vbCrLf
                        MSG += "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                        MSG += "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                        MSG += "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                        MSG += "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                        MSG += "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                        MSG += "Cy[実行前のbit7が入ります]" & vbCrLf

                    ' Arithmetic shift right: bit 7 is copied back into itself, keeping the sign
                    ' of a signed byte, and bit 0 goes to Cy. Two examples cover a set bit 7 and a
                    ' set bit 0.
                    Case "2E"
                        MSG = "■SRA " & NEM2 & vbCrLf
                        MSG = MSG & "「(" & IXIY & "レジスタ±符号付値)のメモリ」を右にシフトします。" & vbCrLf
                        MSG += "bit7は変化しません。" & vbCrLf
                        MSG += "キャリーフラグ(Cy)は実行前のbit0が入ります。" & vbCrLf
                        MSG = MSG & "結果を「(" & IXIY & "レジスタ±符号付値)のメモリ」に返します。" & vbCrLf
                        MSG += vbCrLf

                        MSG += "bit7 >> M >> Cy" & vbCrLf
                        MSG += vbCrLf
                        MSG += "※[00     : 符号付値は 00]" & vbCrLf
                        MSG += "※[01～7F : 符号付値は +01～+7F]" & vbCrLf
                        MSG += "※[80～FF : 符号付値は -80～-01]" & vbCrLf
                        MSG += vbCrLf
                        MSG += "■例1" & vbCrLf
                        MSG = MSG & "LD  " & IXIY & ",#$C000    ; " & IXIY & "=C000" & vbCrLf
                        MSG += "LD  ($C002),#$F0 ; $C002=(11110000) F0" & vbCrLf
                        ' 11110000 becomes 11111000 = F8; the old bit 0 is 0, so Cy=0.
                        MSG = MSG & "SRA (" & IXIY & "+02)      ; $C002=(11111000) F8 (S=1 Z=0 H=0 P=0 N=0 Cy=0)" & vbCrLf
                        MSG += "RET" & vbCrLf
                        MSG += "■例2" & vbCrLf
                        MSG = MSG & "LD  " & IXIY & ",#$C000    ; " & IXIY & "=C000" & vbCrLf
                        MSG += "LD  ($C002),#$8F ; $C002=(10001111) 8F" & vbCrLf
                        ' 10001111 becomes 11000111 = C7: bit 7 stays 1, and the old bit 0, a 1,
                        ' goes to Cy.
                        MSG = MSG & "SRA (" & IXIY & "+02)      ; $C002=(11000111) C7 (S=1 Z=0 H=0 P=0 N=0 Cy=1)" & vbCrLf
                        MSG += "RET" & vbCrLf
                        MSG += vbCrLf
                        MSG += "■フラグレジスタ" & vbCrLf
                        MSG += "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                        MSG += "*：*：-：0：-：*：0： *：" & vbCrLf
                        MSG += "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                        MSG += "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                        MSG += "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                        MSG += "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                        MSG += "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                        MSG += "Cy[実行前のbit0が入ります]" & vbCrLf

                    Case "36"
                        MSG = "■SLL " & NEM2 & vbCrLf
                        MSG += "(未編集)" & vbCrLf

                    ' Logical shift right: unlike SRA, 0 enters bit 7, so F0 becomes 78 rather
                    ' than F8.
                    Case "3E"
                        MSG = "■SRL " & NEM2 & vbCrLf
                        MSG = MSG & "「(" & IXIY & "レジスタ±符号付値)のメモリ」を右にシフトします。" & vbCrLf
                        MSG += "bit7は0が入ります。" & vbCrLf
                        MSG += "キャリーフラグ(Cy)は実行前のbit0が入ります。" & vbCrLf
                        MSG = MSG & "結果を「(" & IXIY & "レジスタ±符号付値)のメモリ」に返します。" & vbCrLf
                        MSG += vbCrLf

                        MSG += "0 >> M >> Cy" & vbCrLf
                        MSG += vbCrLf
                        MSG += "※[00     : 符号付値は 00]" & vbCrLf
                        MSG += "※[01～7F : 符号付値は +01～+7F]" & vbCrLf
                        MSG += "※[80～FF : 符号付値は -80～-01]" & vbCrLf
                        MSG += vbCrLf
                        MSG += "■例" & vbCrLf
                        MSG = MSG & "LD  " & IXIY & ",#$C000    ; " & IXIY & "=C000" & vbCrLf
                        MSG += "LD  ($C002),#$F0 ; $C002=(11110000) F0" & vbCrLf
                        MSG = MSG & "SRL (" & IXIY & ",02)      ; $C002=(01111000) 78 (S=0 Z=0 H=0 P=1 N=0 Cy=0)" & vbCrLf
                        MSG += "RET" & vbCrLf
                        MSG += vbCrLf
                        MSG += "■フラグレジスタ" & vbCrLf
                        MSG += "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                        MSG += "*：*：-：0：-：*：0： *：" & vbCrLf
                        MSG += "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                        MSG += "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                        MSG += "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                        MSG += "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                        MSG += "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf
                        MSG += "Cy[実行前のbit0が入ります]" & vbCrLf

                    ' These eight sub-codes step by 8 from 46 to 7E, one per bit 0 to 7, yet the
                    ' bit shown is read from the first character of NEM2 rather than computed from
                    ' CODE92_ST; the two must agree for the text to match the code. For example,
                    ' sub-code 5E is 46 + 3 × 8, bit 3, so NEM2 should start with 3.
                    Case "46", "4E", "56", "5E", "66", "6E", "76", "7E"
                        MSG = "■BIT " & NEM2 & vbCrLf
                        ' Substring(0, 1) throws ArgumentOutOfRangeException on an empty NEM2,
                        ' before any example is chosen.
                        MSG = MSG & "「(" & IXIY & "レジスタ±符号付値)のメモリ」のbit" & NEM2.Substring(0, 1) & "が、" & vbCrLf
                        ' Z reports the complement of the tested bit, and the byte itself is not
                        ' written back, unlike RES and SET.
                        MSG += "「0ならZ=1、1ならZ=0」になります。(フラグのみ変化)" & vbCrLf
                        MSG += vbCrLf
                        MSG += "※[00     : 符号付値は 00]" & vbCrLf
                        MSG += "※[01～7F : 符号付値は +01～+7F]" & vbCrLf
                        MSG += "※[80～FF : 符号付値は -80～-01]" & vbCrLf
                        MSG += vbCrLf
                        MSG += "■例" & vbCrLf
                        MSG = MSG & "LD  " & IXIY & ",C000   ; " & IXIY & "=C000" & vbCrLf
                        ' The chain picks an example byte with only the tested bit set, 2 raised
                        ' to the bit number, so each example ends with Z=0. A first character
                        ' outside 0 to 7 matches no branch, and the example goes from the LD line
                        ' straight to RET.
                        If NEM2.Substring(0, 1) = "0" Then
                            MSG += "LD  $C002,#$01  ; $C002=(00000001) 01" & vbCrLf
                            MSG = MSG & "BIT 0,(" & IXIY & "+02)   ; bit0が1なのでZ=0" & vbCrLf
                        ElseIf NEM2.Substring(0, 1) = "1" Then
                            MSG += "LD  $C002,#$02  ; $C002=(00000010) 02" & vbCrLf
                            MSG = MSG & "BIT 1,(" & IXIY & "+02)   ; bit1が1なのでZ=0" & vbCrLf
                        ElseIf NEM2.Substring(0, 1) = "2" Then
                            MSG += "LD  $C002,#$04  ; $C002=(00000100) 04" & vbCrLf
                            MSG = MSG & "BIT 2,(" & IXIY & "+02)   ; bit2が1なのでZ=0" & vbCrLf
                        ElseIf NEM2.Substring(0, 1) = "3" Then
                            MSG += "LD  $C002,#$08  ; $C002=(00001000) 08" & vbCrLf
                            MSG = MSG & "BIT 3,(" & IXIY & "+02)   ; bit3が1なのでZ=0" & vbCrLf
                        ElseIf NEM2.Substring(0, 1) = "4" Then
                            MSG += "LD  $C002,#$10  ; $C002=(00010000) 10" & vbCrLf
                            MSG = MSG & "BIT 4,(" & IXIY & "+02)   ; bit4が1なのでZ=0" & vbCrLf
                        ElseIf NEM2.Substring(0, 1) = "5" Then
                            MSG += "LD  $C002,#$20  ; $C002=(00100000) 20" & vbCrLf
                            MSG = MSG & "BIT 5,(" & IXIY & "+02)   ; bit5が1なのでZ=0" & vbCrLf
                        ElseIf NEM2.Substring(0, 1) = "6" Then
                            MSG += "LD  $C002,#$40  ; $C002=(01000000) 40" & vbCrLf
                            MSG = MSG & "BIT 6,(" & IXIY & "+02)   ; bit6が1なのでZ=0" & vbCrLf
                        ElseIf NEM2.Substring(0, 1) = "7" Then
                            MSG += "LD  $C002,#$80  ; $C002=(10000000) 80" & vbCrLf
                            MSG = MSG & "BIT 7,(" & IXIY & "+02)   ; bit7が1なのでZ=0" & vbCrLf
                        End If
                        MSG += "RET" & vbCrLf
                        MSG += vbCrLf
                        MSG += "■フラグレジスタ" & vbCrLf
                        MSG += "S：Z：-：H：-：P：N：Cy：" & vbCrLf
                        ' H is forced to 1 and Cy is marked unchanged for BIT.
                        MSG += "*：*：-：1：-：*：0： -：" & vbCrLf
                        MSG += "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" & vbCrLf
                        MSG += "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" & vbCrLf
                        MSG += "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" & vbCrLf
                        MSG += "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" & vbCrLf
                        MSG += "N [減算をしない ：N=0、減算をした  ：N=1]" & vbCrLf

                    ' RES group: sub-codes 86 to BE, one per bit, with the bit number taken from
                    ' NEM2's first character as in BIT, including the same exception on an empty
                    ' NEM2.
                    Case "86", "8E", "96", "9E", "A6", "AE", "B6", "BE"
                        MSG = "■RES " & NEM2 & vbCrLf
                        MSG = MSG & "「(" & IXIY & "レジスタ±符号付値)のメモリ」のbit" & NEM2.Substring(0, 1) & "を0にします。" & vbCrLf
                        MSG = MSG & "結果を「(" & IXIY & "レジスタ±符号付値)のメモリ」に返します。" & vbCrLf
                        MSG += vbCrLf
                        MSG += "※[00     : 符号付値は 00]" & vbCrLf
                        MSG += "※[01～7F : 符号付値は +01～+7F]" & vbCrLf
                        MSG += "※[80～FF : 符号付値は -80～-01]" & vbCrLf
                        MSG += vbCrLf
                        MSG += "■例" & vbCrLf
                        MSG = MSG & "LD  " & IXIY & ",C000   ; " & IXIY & "=C000" & vbCrLf
                        ' Starting from FF makes the cleared bit the only 0 in the result.
                        MSG += "LD  $C002,FF  ; $C002=(11111111) FF" & vbCrLf
                        ' Each result is FF with one bit cleared, that is FF minus 2 to the bit
                        ' number; for bit 3, FF - 08 = F7 = 11110111.
                        If NEM2.Substring(0, 1) = "0" Then
                            MSG = MSG & "RES 0,(" & IXIY & "+02) ; $C002=(11111110) FE" & vbCrLf
                        ElseIf NEM2.Substring(0, 1) = "1" Then
                            MSG = MSG & "RES 1,(" & IXIY & "+02) ; $C002=(11111101) FD" & vbCrLf
                        ElseIf NEM2.Substring(0, 1) = "2" Then
                            MSG = MSG & "RES 2,(" & IXIY & "+02) ; $C002=(11111011) FB" & vbCrLf
                        ElseIf NEM2.Substring(0, 1) = "3" Then
                            MSG = MSG & "RES 3,(" & IXIY & "+02) ; $C002=(11110111) F7" & vbCrLf
                        ElseIf NEM2.Substring(0, 1) = "4" Then
                            MSG = MSG & "RES 4,(" & IXIY & "+02) ; $C002=(11101111) EF" & vbCrLf
                        ElseIf NEM2.Substring(0, 1) = "5" Then
                            MSG = MSG & "RES 5,(" & IXIY & "+02) ; $C002=(11011111) DF" & vbCrLf
                        ElseIf NEM2.Substring(0, 1) = "6" Then
                            MSG = MSG & "RES 6,(" & IXIY & "+02) ; $C002=(10111111) BF" & vbCrLf
                        ElseIf NEM2.Substring(0, 1) = "7" Then
                            MSG = MSG & "RES 7,(" & IXIY & "+02) ; $C002=(01111111) 7F" & vbCrLf
                        End If
                        MSG += "RET" & vbCrLf
                        MSG += vbCrLf
                        MSG += "■フラグレジスタ" & vbCrLf
                        MSG += "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                        ' RES and SET change memory but leave every flag as it was.
                        MSG += "-：-：-：-：-： - ：-： -：" & vbCrLf
                        MSG += "変化なし" & vbCrLf
                    ' SET group: sub-codes C6 to FE, the counterpart of RES, with the same NEM2
                    ' first-character rule.
                    Case "C6", "CE", "D6", "DE", "E6", "EE", "F6", "FE"
                        MSG = "■SET " & NEM2 & vbCrLf
                        MSG = MSG & "「(" & IXIY & "レジスタ±符号付値)のメモリ」のbit" & NEM2.Substring(0, 1) & "を1にします。" & vbCrLf
                        MSG = MSG & "結果を「(" & IXIY & "レジスタ±符号付値)のメモリ」に返します。" & vbCrLf
                        MSG += vbCrLf
                        MSG += "※[00     : 符号付値は 00]" & vbCrLf
                        MSG += "※[01～7F : 符号付値は +01～+7F]" & vbCrLf
                        MSG += "※[80～FF : 符号付値は -80～-01]" & vbCrLf
                        MSG += vbCrLf
                        MSG += "■例" & vbCrLf
                        MSG = MSG & "LD  " & IXIY & ",C000   ; " & IXIY & "=C000" & vbCrLf
                        ' Starting from 00 makes the set bit the only 1, so each result is 2 to
                        ' the bit number; bit 5 gives 20 = 00100000.
                        MSG += "LD  $C002,00  ; $C002=(00000000) 00" & vbCrLf
                        If NEM2.Substring(0, 1) = "0" Then
                            MSG = MSG & "SET 0,(" & IXIY & "+02) ; $C002=(00000001) 01" & vbCrLf
                        ElseIf NEM2.Substring(0, 1) = "1" Then
                            MSG = MSG & "SET 1,(" & IXIY & "+02) ; $C002=(00000010) 02" & vbCrLf
                        ElseIf NEM2.Substring(0, 1) = "2" Then
                            MSG = MSG & "SET 2,(" & IXIY & "+02) ; $C002=(00000100) 04" & vbCrLf
                        ElseIf NEM2.Substring(0, 1) = "3" Then
                            MSG = MSG & "SET 3,(" & IXIY & "+02) ; $C002=(00001000) 08" & vbCrLf
                        ElseIf NEM2.Substring(0, 1) = "4" Then
                            MSG = MSG & "SET 4,(" & IXIY & "+02) ; $C002=(00010000) 10" & vbCrLf
                        ElseIf NEM2.Substring(0, 1) = "5" Then
                            MSG = MSG & "SET 5,(" & IXIY & "+02) ; $C002=(00100000) 20" & vbCrLf
                        ElseIf NEM2.Substring(0, 1) = "6" Then
                            MSG = MSG & "SET 6,(" & IXIY & "+02) ; $C002=(01000000) 40" & vbCrLf
                        ElseIf NEM2.Substring(0, 1) = "7" Then
                            MSG = MSG & "SET 7,(" & IXIY & "+02) ; $C002=(10000000) 80" & vbCrLf
                        End If
                        MSG += "RET" & vbCrLf
                        MSG += vbCrLf
                        MSG += "■フラグレジスタ" & vbCrLf
                        MSG += "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                        MSG += "-：-：-：-：-： - ：-： -：" & vbCrLf
                        MSG += "変化なし" & vbCrLf

                    ' Reached for any CB sub-code not listed above. The message shows CODE, which
                    ' is read only in this fallback and the outer one.
                    Case Else
                        MSG = "CODE/RAND:" & CODE & vbCrLf
                        MSG += "(未編集)" & vbCrLf

                End Select


            ' Pops the index register from the stack. The example pushes six pairs, pops them in
            ' reverse, then draws the stack bytes as a memory dump.
            Case "E1"

                MSG = "■POP " & NEM2 & vbCrLf
                MSG = MSG & "「" & IXIY & "レジスタ」を「SP(スタックポイント)のメモリ」から取り出します。" & vbCrLf
                MSG += vbCrLf
                ' The low half comes from (SP) and the high half from (SP + 1), and then SP moves
                ' up by 2. For SP = BFF4 the register reads BB from BFF4 and AA from BFF5, and SP
                ' becomes BFF6.
                MSG = MSG & IXIY & "H ← (SP + 1) " & vbCrLf
                MSG = MSG & IXIY & "L ← (SP)" & vbCrLf
                MSG += "SP ← SP + 2" & vbCrLf
                MSG += vbCrLf
                MSG += "■例" & vbCrLf
                MSG += "LD SP,#$C000 ; SP=C000" & vbCrLf
                MSG += "LD A,#$00    ; A=00" & vbCrLf
                MSG += "(フラグ)     ; F=11" & vbCrLf
                MSG += "LD BC,#$2233 ; BC=2233 (B=22 C=33)" & vbCrLf
                MSG += "LD DE,#$4455 ; DE=4455 (D=44 E=55)" & vbCrLf
                MSG += "LD HL,#$6677 ; HL=6677 (H=66 L=77)" & vbCrLf
                MSG += "LD IX,#$8899 ; IX=8899 (IXH=88 IXL=99)" & vbCrLf
                MSG += "LD IY,#$AABB ; IY=AABB (IYH=AA IYL=BB)" & vbCrLf
                MSG += vbCrLf
                ' SP starts at C000, and each PUSH stores the high byte at SP - 1 and the low byte
                ' at SP - 2. The first push puts A=00 at BFFF and F=11 at BFFE, leaving SP = BFFE,
                ' and six pushes bring SP to BFF4.
                MSG += "PUSH AF      ; A -> $BFFF=00  F -> $BFFE=11  SP=BFFE" & vbCrLf
                MSG += "PUSH BC      ; B -> $BFFD=22  C -> $BFFC=33  SP=BFFC" & vbCrLf
                MSG += "PUSH DE      ; D -> $BFFB=44  E -> $BFFA=55  SP=BFFA" & vbCrLf
                MSG += "PUSH HL      ; H -> $BFF9=66  L -> $BFF8=77  SP=BFF8" & vbCrLf
                MSG += "PUSH IX      ; IXH->$BFF7=88  IXL->$BFF6=99  SP=BFF6" & vbCrLf
                MSG += "PUSH IY      ; IYH->$BFF5=AA  IYL->$BFF4=BB  SP=BFF4" & vbCrLf
                MSG += "(処理)       ;" & vbCrLf
                ' Pops run in the opposite order to the pushes, since the last pair pushed sits at
                ' the lowest address; each POP raises SP by 2 until it returns to C000.
                MSG += "POP  IY      ; $BFF4->IYL=BB  $BFF5->IYH=AA  SP=BFF6" & vbCrLf
                MSG += "POP  IX      ; $BFF6->IXL=99  $BFF7->IXH=88  SP=BFF8" & vbCrLf
                MSG += "POP  HL      ; $BFF8 -> L=77  $BFF9 -> H=66  SP=BFFA" & vbCrLf
                MSG += "POP  DE      ; $BFFA -> E=55  $BFFB -> D=44  SP=BFFC" & vbCrLf
                MSG += "POP  BC      ; $BFFC -> C=33  $BFFD -> B=22  SP=BFFE" & vbCrLf
                MSG += "POP  AF      ; $BFFE -> F=11  $BFFF -> A=00  SP=C000" & vbCrLf
                MSG += "RET" & vbCrLf
                MSG += vbCrLf
                ' Columns 00 to 0F are offsets from BFF0, so column 04 is BFF4, holding the IY low
                ' byte BB, and column 0F is BFFF, holding A=00. The arrow and label rows beneath
                ' must keep their spacing to stay under the right columns. Offsets 00 to 03 show
                ' -- because nothing was pushed there.
                MSG += "     00 01 02 03 04 05 06 07 08 09 0A 0B 0C 0D 0E 0F" & vbCrLf
                MSG += "BFF0 -- -- -- -- BB AA 99 88 77 66 55 44 33 22 11 00" & vbCrLf
                MSG += "                 ↑ ↑ ↑ ↑ ↑ ↑ ↑ ↑ ↑ ↑ ↑ ↑" & vbCrLf
                MSG += "                 YL YH XL XH  L  H  E  D  C  B  F  A" & vbCrLf
                MSG += vbCrLf

                MSG += "■フラグレジスタ" & vbCrLf
                MSG += "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG += "-：-：-：-：-： - ：-： -：" & vbCrLf

                MSG += "変化なし" & vbCrLf

            ' Swaps the two bytes at the top of the stack with the index register's halves, low
            ' with (SP) and high with (SP + 1). SP itself does not change in the formula shown,
            ' and this branch gives no example.
            Case "E3"
                MSG = "■EX " & NEM2 & vbCrLf
                MSG = MSG & "「SPレジスタのメモリ」と「" & IXIY & "レジスタ」を交換します。" & vbCrLf
                MSG += vbCrLf
                MSG = MSG & IXIY & "H ←→ (SP + 1)" & vbCrLf
                MSG = MSG & IXIY & "L ←→ (SP)" & vbCrLf
                MSG += vbCrLf
                MSG += "■フラグレジスタ" & vbCrLf
                MSG += "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG += "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG += "変化なし" & vbCrLf

            Case "E5"

                ' Push counterpart of POP; its example block is the same text as the POP branch,
                ' word for word.
                MSG = "■PUSH " & NEM2 & vbCrLf
                MSG = MSG & "「" & IXIY & "レジスタ」を「SP(スタックポイント)のメモリ」に格納します。" & vbCrLf
                MSG += vbCrLf
                ' The high half is written first, to SP - 1, and the low half to SP - 2, so the
                ' pair lies low byte first in memory, the order POP reads it back.
                MSG = MSG & "(SP - 1) ← " & IXIY & "H" & vbCrLf
                MSG = MSG & "(SP - 2) ← " & IXIY & "L" & vbCrLf
                MSG += " SP ← SP - 2" & vbCrLf
                MSG += vbCrLf
                MSG += "■例" & vbCrLf
                MSG += "LD SP,#$C000 ; SP=C000" & vbCrLf
                MSG += "LD A,#$00    ; A=00" & vbCrLf
                MSG += "(フラグ)     ; F=11" & vbCrLf
                MSG += "LD BC,#$2233 ; BC=2233 (B=22 C=33)" & vbCrLf
                MSG += "LD DE,#$4455 ; DE=4455 (D=44 E=55)" & vbCrLf
                MSG += "LD HL,#$6677 ; HL=6677 (H=66 L=77)" & vbCrLf
                MSG += "LD IX,#$8899 ; IX=8899 (IXH=88 IXL=99)" & vbCrLf
                MSG += "LD IY,#$AABB ; IY=AABB (IYH=AA IYL=BB)" & vbCrLf
                MSG += vbCrLf
                MSG += "PUSH AF      ; A -> $BFFF=00  F -> $BFFE=11  SP=BFFE" & vbCrLf
                MSG += "PUSH BC      ; B -> $BFFD=22  C -> $BFFC=33  SP=BFFC" & vbCrLf
                MSG += "PUSH DE      ; D -> $BFFB=44  E -> $BFFA=55  SP=BFFA" & vbCrLf
                MSG += "PUSH HL      ; H -> $BFF9=66  L -> $BFF8=77  SP=BFF8" & vbCrLf
                MSG += "PUSH IX      ; IXH->$BFF7=88  IXL->$BFF6=99  SP=BFF6" & vbCrLf
                MSG += "PUSH IY      ; IYH->$BFF5=AA  IYL->$BFF4=BB  SP=BFF4" & vbCrLf
                MSG += "(処理)       ;" & vbCrLf
                MSG += "POP  IY      ; $BFF4->IYL=BB  $BFF5->IYH=AA  SP=BFF6" & vbCrLf
                MSG += "POP  IX      ; $BFF6->IXL=99  $BFF7->IXH=88  SP=BFF8" & vbCrLf
                MSG += "POP  HL      ; $BFF8 -> L=77  $BFF9 -> H=66  SP=BFFA" & vbCrLf
                MSG += "POP  DE      ; $BFFA -> E=55  $BFFB -> D=44  SP=BFFC" & vbCrLf
                MSG += "POP  BC      ; $BFFC -> C=33  $BFFD -> B=22  SP=BFFE" & vbCrLf
                MSG += "POP  AF      ; $BFFE -> F=11  $BFFF -> A=00  SP=C000" & vbCrLf
                MSG += "RET" & vbCrLf
                MSG += vbCrLf
                MSG += "     00 01 02 03 04 05 06 07 08 09 0A 0B 0C 0D 0E 0F" & vbCrLf
                MSG += "BFF0 -- -- -- -- BB AA 99 88 77 66 55 44 33 22 11 00" & vbCrLf
                MSG += "                 ↑ ↑ ↑ ↑ ↑ ↑ ↑ ↑ ↑ ↑ ↑ ↑" & vbCrLf
                MSG += "                 YL YH XL XH  L  H  E  D  C  B  F  A" & vbCrLf
                MSG += vbCrLf

                MSG += "■フラグレジスタ" & vbCrLf
                MSG += "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG += "-：-：-：-：-： - ：-： -：" & vbCrLf

                MSG += "変化なし" & vbCrLf

            Case "E9"

                ' Jumps to the address held in the index register, not to the memory it points at;
                ' with the register at 8000, control goes to 8000.
                MSG = "■JP " & NEM2 & vbCrLf
                MSG = MSG & "「" & IXIY & "レジスタ」にジャンプします。" & vbCrLf
                MSG += vbCrLf
                MSG += "■例" & vbCrLf
                MSG = MSG & "LD " & IXIY & ",#$8000 ; " & IXIY & "=8000" & vbCrLf
                MSG = MSG & "JP " & IXIY & "        ; $8000にジャンプ" & vbCrLf
                MSG += "RET" & vbCrLf
                MSG += vbCrLf
                MSG += "■フラグレジスタ" & vbCrLf
                MSG += "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG += "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG += "変化なし" & vbCrLf

            Case "F9"
                ' Copies the index register into SP; the example sets SP to C000, the same stack
                ' top the PUSH and POP examples start from.
                MSG = "■LD " & NEM2 & vbCrLf
                MSG = MSG & "「SPレジスタ」に「" & IXIY & "レジスタ」を転送します。" & vbCrLf
                MSG += vbCrLf
                MSG = MSG & "SP ← " & IXIY & vbCrLf
                MSG += vbCrLf

                MSG += "■例" & vbCrLf
                MSG = MSG & "LD " & IXIY & ",#$C000 ; " & IXIY & "=C000" & vbCrLf
                MSG = MSG & "LD SP," & IXIY & "     ; SP=C000" & vbCrLf
                MSG += vbCrLf
                MSG += "■フラグレジスタ" & vbCrLf
                MSG += "S：Z：-：H：-：P/V：N：Cy：" & vbCrLf
                MSG += "-：-：-：-：-： - ：-： -：" & vbCrLf
                MSG += "変化なし" & vbCrLf

            ' Fallback for any CODE32_ST without a branch, including 76 and codes such as 00. It
            ' reports CODE rather than CODE32_ST and marks the code as undefined for the Z80.
            Case Else
                MSG = "CODE/RAND:" & CODE & vbCrLf
                MSG += "(Z80 未定義)" & vbCrLf
        End Select
    End Sub

End Module
