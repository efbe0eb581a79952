' Builds a Japanese help text for one instruction, chosen by the two-digit hex string in
' CODE32_ST, and leaves it in the shared MSG. It returns nothing, so the caller first sets
' CODE32_ST, calls ED, then reads MSG. NEM1, NEM2, CODE92_ST and CODE62_ST are also read, but only
' by the branches that print them. The fuller branches lay out the same sections in order: a
' heading with the mnemonic, an explanation in words, a register-transfer formula, a worked
' assembly example and a flag table. The shorter branches print only a heading and a sentence or
' two. Any key not listed falls to a generic line made from NEM1 and NEM2.
Partial Module Module1

    ''' <summary>
    ''' ED only reads the module-level members and writes MSG. Every branch starts with a plain "MSG
    ''' =" rather than "MSG = MSG +", so earlier contents are dropped. Calling ED twice with the
    ''' same inputs therefore yields the same text, not a doubled one.
    ''' </summary>
    Public Sub ED()

        ' The labels are uppercase two-character strings compared as text, not numbers, so the key
        ' must match exactly. "4A" selects the ADC branch. Under the default binary string
        ' comparison, "4a" or " 4A" falls through to Case Else.
        Select Case CODE32_ST

            ' The heading is "■SBC " followed by NEM2, so if NEM2 holds "HL,BC" the first line
            ' reads "■SBC HL,BC". The body names BC on its own, so the operand in the body is
            ' fixed here no matter what NEM2 says.
            Case "42"
                MSG = "■SBC " + NEM2 + vbNewLine
                MSG = MSG + "「HLレジスタ」から「BCレジスタ」と「キャリーフラグ(Cy)」を減算します。" + vbNewLine
                MSG = MSG + "結果を「HLレジスタ」へ返します。" + vbNewLine
                ' The blank lines between sections are bare vbNewLine appends. Since every text
                ' line also ends with vbNewLine, MSG always ends with a line break.
                MSG = MSG + vbNewLine
                MSG = MSG + "HL ← HL - BC - Cy" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "■例" + vbNewLine
                ' Tracing the example: SCF sets Cy=1, so HL = 8000 - 1000 - 1 = 6FFF. No borrow
                ' leaves bit 15 because 8000 is larger than 1001, hence Cy=0. The top bit goes
                ' from 1 in 8000 to 0 in 6FFF, so the value crosses the 7FFF/8000 line that the V
                ' rule describes, giving V=1 and S=0.
                MSG = MSG + "SCF           ; Cy=1" + vbNewLine
                MSG = MSG + "LD  HL,#$8000 ; HL=8000" + vbNewLine
                MSG = MSG + "LD  BC,#$1000 ; BC=1000" + vbNewLine
                MSG = MSG + "SBC HL,BC     ; HL=6FFF (S=0 Z=0 H=1 V=1 N=1 Cy=0)" + vbNewLine
                MSG = MSG + "RET" + vbNewLine
                MSG = MSG + vbNewLine
                ' Every flag table follows the same convention. The first row names the flags,
                ' with '-' for unused positions. The second row shows '*' for a flag set from the
                ' result, a digit for a flag forced to that value, and '-' for a flag left alone.
                ' The bracketed lines after it explain exactly the flags not marked '-'.
                MSG = MSG + "■フラグレジスタ" + vbNewLine
                MSG = MSG + "S：Z：-：H：-：V：N：Cy：" + vbNewLine
                ' N is printed as a fixed 1 because SBC always subtracts. The matching ADC
                ' branches print 0 in the same column.
                MSG = MSG + "*：*：-：*：-：*：1： *：" + vbNewLine
                ' The S, Z, V and Cy ranges here are 16-bit ($0000-FFFF, carry out of bit16)
                ' because the operands are register pairs. The 8-bit branches print $00-FF ranges
                ' instead.
                MSG = MSG + "S [結果が$0000-7FFF：N=0、結果が$8000-FFFF：N=1]" + vbNewLine
                MSG = MSG + "Z [結果が$0000以外 ：Z=0、結果が$0000     ：Z=1]" + vbNewLine
                MSG = MSG + "H [bit7からbit8へ繰上がりなし：H=0、繰上がりあり：H=1]" + vbNewLine
                MSG = MSG + "V [結果が$7FFF-8000をまたがない：V=0、結果が$7FFF-8000をまたぐ：V=1]" + vbNewLine
                MSG = MSG + "N [減算をしない ：N=0、減算をした  ：N=1]" + vbNewLine
                MSG = MSG + "Cy[bit16繰上がりなし：C=0、bit16繰上がりあり：C=1]" + vbNewLine

            ' This branch and "4B", "53", "5B", "73" and "7B" are the load-to/from-memory
            ' variants. They are the only ones that build an address from CODE92_ST and CODE62_ST.
            Case "43"
                MSG = "■LD " + NEM2 + vbNewLine
                MSG = MSG + "「(※)メモリ」に「BCレジスタ」を転送します。" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "(※)メモリ" + vbNewLine
                ' The address text is "$ " followed by CODE92_ST, then CODE62_ST. With CODE92_ST =
                ' "C0" and CODE62_ST = "00" the two lines read "($ C000 + 1 ) ← B" and "($ C000 +
                ' 0 ) ← C". Swapping the two operands would swap the printed digit groups.
                MSG = MSG + "  ($ " + CODE92_ST + CODE62_ST + " + 1 ) ← B" + vbNewLine
                MSG = MSG + "  ($ " + CODE92_ST + CODE62_ST + " + 0 ) ← C" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "■例" + vbNewLine
                ' The low byte goes to the lower address. BC=8010 stores C=10 at $C000 and B=80 at
                ' $C001, the same split the two address lines above show.
                MSG = MSG + "LD  BC,#$8010  ; B=80 C=10" + vbNewLine
                MSG = MSG + "LD  ($C000),BC ; $C001=80 $C000=10" + vbNewLine
                MSG = MSG + "RET" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "■フラグレジスタ" + vbNewLine
                MSG = MSG + "S：Z：-：H：-：P/V：N：Cy：" + vbNewLine
                ' Every position is '-' because a transfer between a register pair and memory
                ' changes no flag, as the following line also states in words.
                MSG = MSG + "-：-：-：-：-： - ：-： -：" + vbNewLine
                MSG = MSG + "変化なし" + vbNewLine

            ' The heading omits NEM2 because NEG takes no operand; the text works on A alone.
            Case "44"
                MSG = "■NEG" + vbNewLine
                MSG = MSG + "「Aレジスタの全bit」を反転して1を足します。" + vbNewLine
                MSG = MSG + "結果を「Aレジスタ」に返します。" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "A ← NOT A + 1" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "■例" + vbNewLine
                ' Tracing the example: NOT 0F = F0, plus 1 gives F1, the same as 00 - 0F in 8
                ' bits. The top bit of F1 is 1, so S=1. Both the low nibble and the whole byte
                ' need a borrow when subtracting 0F from 00, which is why H=1 and Cy=1.
                MSG = MSG + "LD  A,#$0F ; A=(00001111) 0F" + vbNewLine
                MSG = MSG + "NEG        ; A=(11110000) F0 + 1 = F1 (S=1 Z=0 H=1 V=0 N=1 Cy=1)" + vbNewLine
                MSG = MSG + "RET" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "■フラグレジスタ" + vbNewLine
                MSG = MSG + "S：Z：-：H：-：V：N：Cy：" + vbNewLine
                MSG = MSG + "*：*：-：*：-：*：1： *：" + vbNewLine
                ' This table uses 8-bit ranges ($00-FF, bit3 to bit4, bit8) because the result
                ' lives in A.
                MSG = MSG + "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" + vbNewLine
                MSG = MSG + "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" + vbNewLine
                MSG = MSG + "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" + vbNewLine
                MSG = MSG + "V [結果が$7F-80をまたがない：V=0、結果が$7F-80をまたぐ：V=1]" + vbNewLine
                MSG = MSG + "N [減算をしない ：N=0、減算をした  ：N=1]" + vbNewLine
                MSG = MSG + "Cy[bit8繰上がりなし：C=0、bit8繰上がりあり：C=1]" + vbNewLine

            ' The return branches ("45" and "4D") carry only a heading and one sentence, with no
            ' formula, example or flag table. MSG is just two lines for them.
            Case "45"
                MSG = "■RETN" + vbNewLine
                MSG = MSG + "NMIからリターンします。" + vbNewLine

            Case "46"
                MSG = "■IM " + NEM2 + vbNewLine
                MSG = MSG + "(未編集)" + vbNewLine

            Case "47"
                MSG = "■LD " + NEM2 + vbNewLine
                MSG = MSG + "(未編集)" + vbNewLine

            ' Addition counterpart of "42", with the same layout and the N column fixed at 0.
            Case "4A"
                MSG = "■ADC " + NEM2 + vbNewLine
                MSG = MSG + "「HLレジスタ」と「BCレジスタ」と「キャリーフラグ(Cy)」を加算します。" + vbNewLine
                MSG = MSG + "結果を「HLレジスタ」へ返します。" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "HL ← HL + BC + Cy" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "■例" + vbNewLine
                ' Tracing the example: SCF sets Cy=1, so 8000 + 1000 + 1 = 9001. This fits in 16
                ' bits, so Cy=0. The top bit stays 1, so S=1, and no sign crossing occurs, so V=0.
                MSG = MSG + "SCF           ; Cy=1" + vbNewLine
                MSG = MSG + "LD  HL,#$8000 ; HL=8000" + vbNewLine
                MSG = MSG + "LD  BC,#$1000 ; BC=1000" + vbNewLine
                MSG = MSG + "ADC HL,BC     ; HL=9001 (S=1 Z=0 H=0 V=0 N=0 Cy=0)" + vbNewLine
                MSG = MSG + "RET" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "■フラグレジスタ" + vbNewLine
                MSG = MSG + "S：Z：-：H：-：V：N：Cy：" + vbNewLine
                MSG = MSG + "*：*：-：*：-：*：0： *：" + vbNewLine
                MSG = MSG + "S [結果が$0000-7FFF：N=0、結果が$8000-FFFF：N=1]" + vbNewLine
                MSG = MSG + "Z [結果が$0000以外 ：Z=0、結果が$0000     ：Z=1]" + vbNewLine
                MSG = MSG + "H [bit7からbit8へ繰上がりなし：H=0、繰上がりあり：H=1]" + vbNewLine
                MSG = MSG + "V [結果が$7FFF-8000をまたがない：V=0、結果が$7FFF-8000をまたぐ：V=1]" + vbNewLine
                MSG = MSG + "N [減算をしない ：N=0、減算をした  ：N=1]" + vbNewLine
                MSG = MSG + "Cy[bit16繰上がりなし：C=0、bit16繰上がりあり：C=1]" + vbNewLine

            ' Mirror of "43": the same CODE92_ST + CODE62_ST address, but the arrows point into B
            ' and C, with B taken from the +1 byte.
            Case "4B"
                MSG = "■LD " + NEM2 + vbNewLine
                MSG = MSG + "「BCレジスタ」に「(※)メモリ」を転送します。" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "(※)メモリ" + vbNewLine
                MSG = MSG + "  B ← ($ " + CODE92_ST + CODE62_ST + " + 1 )" + vbNewLine
                MSG = MSG + "  C ← ($ " + CODE92_ST + CODE62_ST + " + 0 )" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "■例" + vbNewLine
                ' The example stores 10 at $C000 and 80 at $C001, then reads them back into C and
                ' B, rebuilding BC=8010.
                MSG = MSG + "LD  ($C000),#$8010 ; $C001=80 $C000=10" + vbNewLine
                MSG = MSG + "LD  BC,($C000)     ; B=80 C=10 (BC=8010)" + vbNewLine
                MSG = MSG + "RET" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "■フラグレジスタ" + vbNewLine
                MSG = MSG + "S：Z：-：H：-：P/V：N：Cy：" + vbNewLine
                MSG = MSG + "-：-：-：-：-： - ：-： -：" + vbNewLine
                MSG = MSG + "変化なし" + vbNewLine

            ' Return branch like "45", differing only in the heading and its one sentence.
            Case "4D"
                MSG = "■RETI" + vbNewLine
                MSG = MSG + "割り込みからリターンします。" + vbNewLine

            Case "4F"
                MSG = "■LD " + NEM2 + vbNewLine
                MSG = MSG + "(未編集)" + vbNewLine

            ' Same layout and numbers as "42", with DE in place of BC. Each SBC branch ("42",
            ' "52", "62", "72") builds its own copy of the flag lines, so a wording change to them
            ' has to be made in every one. The same holds for the ADC branches.
            Case "52"
                MSG = "■SBC " + NEM2 + vbNewLine
                MSG = MSG + "「HLレジスタ」から「DEレジスタ」と「キャリーフラグ(Cy)」を減算します。" + vbNewLine
                MSG = MSG + "結果を「HLレジスタ」へ返します。" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "HL ← HL - DE - Cy" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "■例" + vbNewLine
                ' With Cy=1: 8000 - 1000 - 1 = 6FFF, no borrow out of bit 15, and the sign changes
                ' from 1 to 0, matching the flags shown for "42".
                MSG = MSG + "SCF           ; Cy=1" + vbNewLine
                MSG = MSG + "LD  HL,#$8000 ; HL=8000" + vbNewLine
                MSG = MSG + "LD  DE,#$1000 ; DE=1000" + vbNewLine
                MSG = MSG + "SBC HL,DE     ; HL=6FFF (S=0 Z=0 H=1 V=1 N=1 Cy=0)" + vbNewLine
                MSG = MSG + "RET" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "■フラグレジスタ" + vbNewLine
                MSG = MSG + "S：Z：-：H：-：V：N：Cy：" + vbNewLine
                MSG = MSG + "*：*：-：*：-：*：1： *：" + vbNewLine
                MSG = MSG + "S [結果が$0000-7FFF：N=0、結果が$8000-FFFF：N=1]" + vbNewLine
                MSG = MSG + "Z [結果が$0000以外 ：Z=0、結果が$0000     ：Z=1]" + vbNewLine
                MSG = MSG + "H [bit7からbit8へ繰上がりなし：H=0、繰上がりあり：H=1]" + vbNewLine
                MSG = MSG + "V [結果が$7FFF-8000をまたがない：V=0、結果が$7FFF-8000をまたぐ：V=1]" + vbNewLine
                MSG = MSG + "N [減算をしない ：N=0、減算をした  ：N=1]" + vbNewLine
                MSG = MSG + "Cy[bit16繰上がりなし：C=0、bit16繰上がりあり：C=1]" + vbNewLine

            ' D, the high byte, lands at address+1 and E at address+0, the same split as the BC
            ' and SP variants.
            Case "53"
                MSG = "■LD " + NEM2 + vbNewLine
                MSG = MSG + "「(※)メモリ」に「DEレジスタ」を転送します。" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "(※)メモリ" + vbNewLine
                ' As in "43", this builds the address from CODE92_ST followed by CODE62_ST. "C0"
                ' and "00" print "($ C000 + 1 ) ← D".
                MSG = MSG + "  ($ " + CODE92_ST + CODE62_ST + " + 1 ) ← D" + vbNewLine
                MSG = MSG + "  ($ " + CODE92_ST + CODE62_ST + " + 0 ) ← E" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "■例" + vbNewLine
                MSG = MSG + "LD  DE,#$8010  ; D=80 E=10" + vbNewLine
                MSG = MSG + "LD  ($C000),DE ; $C001=80 $C000=10" + vbNewLine
                MSG = MSG + "RET" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "■フラグレジスタ" + vbNewLine
                MSG = MSG + "S：Z：-：H：-：P/V：N：Cy：" + vbNewLine
                MSG = MSG + "-：-：-：-：-： - ：-： -：" + vbNewLine
                MSG = MSG + "変化なし" + vbNewLine

            Case "56"
                MSG = "■IM " + NEM2 + vbNewLine
                MSG = MSG + "(未編集)" + vbNewLine

            Case "57"
                MSG = "■LD " + NEM2 + vbNewLine
                MSG = MSG + "(未編集)" + vbNewLine

            ' ADC with DE. The example numbers are the same as "4A": 8000 + 1000 + 1 = 9001, with
            ' S=1 and Cy=0.
            Case "5A"
                MSG = "■ADC " + NEM2 + vbNewLine
                MSG = MSG + "「HLレジスタ」に「DEレジスタ」と「キャリーフラグ(Cy)」を加算します。" + vbNewLine
                MSG = MSG + "結果を「HLレジスタ」へ返します。" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "HL← HL + DE + Cy" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "■例" + vbNewLine
                MSG = MSG + "SCF           ; Cy=1" + vbNewLine
                MSG = MSG + "LD  HL,#$8000 ; HL=8000" + vbNewLine
                MSG = MSG + "LD  DE,#$1000 ; DE=1000" + vbNewLine
                MSG = MSG + "ADC HL,DE     ; HL=9001 (S=1 Z=0 H=0 V=0 N=0 Cy=0)" + vbNewLine
                MSG = MSG + "RET" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "■フラグレジスタ" + vbNewLine
                MSG = MSG + "S：Z：-：H：-：V：N：Cy：" + vbNewLine
                MSG = MSG + "*：*：-：*：-：*：0： *：" + vbNewLine
                MSG = MSG + "S [結果が$0000-7FFF：N=0、結果が$8000-FFFF：N=1]" + vbNewLine
                MSG = MSG + "Z [結果が$0000以外 ：Z=0、結果が$0000     ：Z=1]" + vbNewLine
                MSG = MSG + "H [bit7からbit8へ繰上がりなし：H=0、繰上がりあり：H=1]" + vbNewLine
                MSG = MSG + "V [結果が$7FFF-8000をまたがない：V=0、結果が$7FFF-8000をまたぐ：V=1]" + vbNewLine
                MSG = MSG + "N [減算をしない ：N=0、減算をした  ：N=1]" + vbNewLine
                MSG = MSG + "Cy[bit16繰上がりなし：C=0、bit16繰上がりあり：C=1]" + vbNewLine

            ' Loads DE from the CODE92_ST + CODE62_ST address, with D from the +1 byte and E from
            ' the +0 byte.
            Case "5B"
                MSG = "■LD " + NEM2 + vbNewLine
                MSG = MSG + "「DEレジスタ」に「(※)メモリ」を転送します。" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "(※)メモリ" + vbNewLine
                MSG = MSG + "  D ← ($ " + CODE92_ST + CODE62_ST + " + 1 )" + vbNewLine
                MSG = MSG + "  E ← ($ " + CODE92_ST + CODE62_ST + " + 0 )" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "■例" + vbNewLine
                ' The example reads 10 from $C000 into E and 80 from $C001 into D, giving DE=8010.
                MSG = MSG + "LD  ($C000),#$8010 ; $C001=80 $C000=10" + vbNewLine
                MSG = MSG + "LD  DE,($C000)     ; D=80 E=10 (DE=8010)" + vbNewLine
                MSG = MSG + "RET" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "■フラグレジスタ" + vbNewLine
                MSG = MSG + "S：Z：-：H：-：P/V：N：Cy：" + vbNewLine
                MSG = MSG + "-：-：-：-：-： - ：-： -：" + vbNewLine
                MSG = MSG + "変化なし" + vbNewLine

            Case "5E"
                MSG = "■IM " + NEM2 + vbNewLine
                MSG = MSG + "(未編集)" + vbNewLine

            Case "5F"
                MSG = "■LD " + NEM2 + vbNewLine
                MSG = MSG + "(未編集)" + vbNewLine

            ' Subtracting HL from itself always cancels, so the result depends only on Cy. With
            ' Cy=1 it is 0000 - 1 = FFFF with a borrow, which gives Cy=1 and S=1. With Cy=0 it
            ' would be 0000 with Z=1. The example's starting HL of 8000 does not affect the
            ' result, which is why no second register is loaded.
            Case "62"
                MSG = "■SBC " + NEM2 + vbNewLine
                MSG = MSG + "「HLレジスタ」から「HLレジスタ」と「キャリーフラグ(Cy)」を減算します。" + vbNewLine
                MSG = MSG + "結果を「HLレジスタ」へ返します。" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "HL ← HL - HL - Cy" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "■例" + vbNewLine
                MSG = MSG + "SCF           ; Cy=1" + vbNewLine
                MSG = MSG + "LD  HL,#$8000 ; HL=8000" + vbNewLine
                ' FFFF has its top bit set, so S=1. The result is not 0000, so Z=0. The borrow out
                ' of bit 16 gives Cy=1.
                MSG = MSG + "SBC HL,HL     ; HL=FFFF (S=1 Z=0 H=1 V=0 N=1 Cy=1)" + vbNewLine
                MSG = MSG + "RET" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "■フラグレジスタ" + vbNewLine
                MSG = MSG + "S：Z：-：H：-：V：N：Cy：" + vbNewLine
                MSG = MSG + "*：*：-：*：-：*：1： *：" + vbNewLine
                MSG = MSG + "S [結果が$0000-7FFF：N=0、結果が$8000-FFFF：N=1]" + vbNewLine
                MSG = MSG + "Z [結果が$0000以外 ：Z=0、結果が$0000     ：Z=1]" + vbNewLine
                MSG = MSG + "H [bit7からbit8へ繰上がりなし：H=0、繰上がりあり：H=1]" + vbNewLine
                MSG = MSG + "V [結果が$7FFF-8000をまたがない：V=0、結果が$7FFF-8000をまたぐ：V=1]" + vbNewLine
                MSG = MSG + "N [減算をしない ：N=0、減算をした  ：N=1]" + vbNewLine
                MSG = MSG + "Cy[bit16繰上がりなし：C=0、bit16繰上がりあり：C=1]" + vbNewLine

            ' Tracing the example with A=F0 and (HL)=0F: A's low nibble 0 moves to the high nibble
            ' of (HL), the old high nibble of (HL) (0) moves to its low nibble, and its old low
            ' nibble F moves into A's low nibble. A's high nibble F is untouched, which gives A=FF
            ' and (HL)=00.
            Case "67"
                MSG = "■RRD " + NEM2 + vbNewLine
                MSG = MSG + "「Aレジスタ」と「HLレジスタのメモリ」を２バイトとし、" + vbNewLine
                MSG = MSG + "「Aレジスタ」の上位4bitは変化させず、" + vbNewLine
                MSG = MSG + "4bit単位で右ローテートします。" + vbNewLine
                MSG = MSG + "結果を「Aレジスタ」と「HLレジスタのメモリ」へ返します。" + vbNewLine
                MSG = MSG + vbNewLine
                ' The ASCII diagram and the bit rows below depend on column alignment. The arrows
                ' line up with the nibble groups only in a fixed-width display, so keep the
                ' spacing when editing these strings.
                MSG = MSG + "|---A---| |- (HL)-|" + vbNewLine
                MSG = MSG + "AAAA BBBB CCCC DDDD" + vbNewLine
                MSG = MSG + "    |  -> ↓  ->  |" + vbNewLine
                MSG = MSG + "AAAA DDDD BBBB CCCC" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "■例" + vbNewLine
                MSG = MSG + "LD  HL,#$C000 ; HL=C000" + vbNewLine
                MSG = MSG + "LD  A,#$F0    ; A=F0" + vbNewLine
                MSG = MSG + "LD  (HL),#$0F ; $C000=0F" + vbNewLine
                MSG = MSG + "RRD           ;  |  F0   | |   0F  |  " + vbNewLine
                MSG = MSG + "              ;  1111 0000 0000 1111" + vbNewLine
                MSG = MSG + "              ;          ↓" + vbNewLine
                MSG = MSG + "              ;  1111 1111 0000 0000" + vbNewLine
                MSG = MSG + "              ; 結果　A=FF $C000=00" + vbNewLine
                MSG = MSG + "RET" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "■フラグレジスタ" + vbNewLine
                ' P follows the 1-bit count of the result: A=FF has eight 1 bits (even), so P=1 by
                ' the rule line. Cy is '-' because a nibble rotate does not touch it.
                MSG = MSG + "S：Z：-：H：-：P：N：Cy：" + vbNewLine
                MSG = MSG + "*：*：-：0：-：*：0： -：" + vbNewLine
                MSG = MSG + "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" + vbNewLine
                MSG = MSG + "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" + vbNewLine
                MSG = MSG + "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" + vbNewLine
                MSG = MSG + "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" + vbNewLine
                MSG = MSG + "N [減算をしない ：N=0、減算をした  ：N=1]" + vbNewLine

            ' HL + HL + Cy doubles HL and adds the carry. 8000 + 8000 + 1 = 10001, so 16 bits keep
            ' 0001 and the carry out of bit 16 sets Cy=1. Two values with the top bit set produce
            ' one without it, which is why V=1 and S=0.
            Case "6A"
                MSG = "■ADC " + NEM2 + vbNewLine
                MSG = MSG + "「HLレジスタ」と「HLレジスタ」と「キャリーフラグ(Cy)」を加算します。" + vbNewLine
                MSG = MSG + "結果を「HLレジスタ」に返します。" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "HL ← HL + HL + Cy" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "■例" + vbNewLine
                MSG = MSG + "SCF           ; Cy=1" + vbNewLine
                MSG = MSG + "LD  HL,#$8000 ; HL=8000" + vbNewLine
                MSG = MSG + "ADC HL,HL     ; HL=0001 (S=0 Z=0 H=0 V=1 N=0 Cy=1)" + vbNewLine
                MSG = MSG + "RET" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "■フラグレジスタ" + vbNewLine
                MSG = MSG + "S：Z：-：H：-：V：N：Cy：" + vbNewLine
                MSG = MSG + "*：*：-：*：-：*：0： *：" + vbNewLine
                MSG = MSG + "S [結果が$0000-7FFF：N=0、結果が$8000-FFFF：N=1]" + vbNewLine
                MSG = MSG + "Z [結果が$0000以外 ：Z=0、結果が$0000     ：Z=1]" + vbNewLine
                MSG = MSG + "H [bit7からbit8へ繰上がりなし：H=0、繰上がりあり：H=1]" + vbNewLine
                MSG = MSG + "V [結果が$7FFF-8000をまたがない：V=0、結果が$7FFF-8000をまたぐ：V=1]" + vbNewLine
                MSG = MSG + "N [減算をしない ：N=0、減算をした  ：N=1]" + vbNewLine
                MSG = MSG + "Cy[bit16繰上がりなし：C=0、bit16繰上がりあり：C=1]" + vbNewLine

            ' Tracing the example with A=F0 and (HL)=0F: (HL)'s high nibble 0 moves into A's low
            ' nibble, its low nibble F moves up to its high nibble, and A's old low nibble 0 fills
            ' (HL)'s low nibble. That gives A=F0 and (HL)=F0, with A's high nibble kept.
            Case "6F"
                MSG = "■RLD " + NEM2 + vbNewLine
                MSG = MSG + "「Aレジスタ」と「HLレジスタのメモリ」を２バイトとし、" + vbNewLine
                MSG = MSG + "「Aレジスタ」の上位4bitは変化させず、" + vbNewLine
                MSG = MSG + "4bit単位で左ローテートします。" + vbNewLine
                MSG = MSG + "結果を「Aレジスタ」と「HLレジスタのメモリ」へ返します。" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "|---A---| |- (HL)-|" + vbNewLine
                MSG = MSG + "AAAA BBBB CCCC DDDD" + vbNewLine
                MSG = MSG + "    | <-  ↓  <-  |" + vbNewLine
                MSG = MSG + "AAAA CCCC DDDD BBBB" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "■例" + vbNewLine
                MSG = MSG + "LD  HL,#$C000 ; HL=C000" + vbNewLine
                MSG = MSG + "LD  A,#$F0    ; A=F0" + vbNewLine
                MSG = MSG + "LD  (HL),#$0F ; $C000=0F" + vbNewLine
                MSG = MSG + "RLD           ;  |  F0   | |   0F  |  " + vbNewLine
                MSG = MSG + "              ;  1111 0000 0000 1111" + vbNewLine
                MSG = MSG + "              ;          ↓" + vbNewLine
                ' Compared with "67", the same starting values end differently (A=F0, $C000=F0
                ' instead of A=FF, $C000=00) because the nibbles move the other way around the
                ' 12-bit ring.
                MSG = MSG + "              ;  1111 0000 1111 0000" + vbNewLine
                MSG = MSG + "              ; 結果　A=F0 $C000=F0" + vbNewLine
                MSG = MSG + "RET" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "■フラグレジスタ" + vbNewLine
                MSG = MSG + "S：Z：-：H：-：P：N：Cy：" + vbNewLine
                MSG = MSG + "*：*：-：0：-：*：0： -：" + vbNewLine
                MSG = MSG + "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" + vbNewLine
                MSG = MSG + "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" + vbNewLine
                MSG = MSG + "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" + vbNewLine
                MSG = MSG + "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" + vbNewLine
                MSG = MSG + "N [減算をしない ：N=0、減算をした  ：N=1]" + vbNewLine

            ' SP variant of "42". Here SP is treated as one 16-bit operand, while the load
            ' branches split it into SPH and SPL.
            Case "72"
                MSG = "■SBC " + NEM2 + vbNewLine
                MSG = MSG + "「HLレジスタ」から「SPレジスタ」と「キャリーフラグ(Cy)」を減算します。" + vbNewLine
                MSG = MSG + "結果を「HLレジスタ」へ返します。" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "HL ← HL - SP - Cy" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "■例" + vbNewLine
                ' Same arithmetic as the BC and DE cases: 8000 - 1000 - 1 = 6FFF, with Cy=0 and
                ' V=1.
                MSG = MSG + "SCF           ; Cy=1" + vbNewLine
                MSG = MSG + "LD  HL,#$8000 ; HL=8000" + vbNewLine
                MSG = MSG + "LD  SP,#$1000 ; SP=1000" + vbNewLine
                MSG = MSG + "SBC HL,SP     ; HL=6FFF (S=0 Z=0 H=1 V=1 N=1 Cy=0)" + vbNewLine
                MSG = MSG + "RET" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "■フラグレジスタ" + vbNewLine
                MSG = MSG + "S：Z：-：H：-：V：N：Cy：" + vbNewLine
                MSG = MSG + "*：*：-：*：-：*：1： *：" + vbNewLine
                MSG = MSG + "S [結果が$0000-7FFF：N=0、結果が$8000-FFFF：N=1]" + vbNewLine
                MSG = MSG + "Z [結果が$0000以外 ：Z=0、結果が$0000     ：Z=1]" + vbNewLine
                MSG = MSG + "H [bit7からbit8へ繰上がりなし：H=0、繰上がりあり：H=1]" + vbNewLine
                MSG = MSG + "V [結果が$7FFF-8000をまたがない：V=0、結果が$7FFF-8000をまたぐ：V=1]" + vbNewLine
                MSG = MSG + "N [減算をしない ：N=0、減算をした  ：N=1]" + vbNewLine
                MSG = MSG + "Cy[bit16繰上がりなし：C=0、bit16繰上がりあり：C=1]" + vbNewLine

            ' Stores SP in two bytes: SPH at address+1 and SPL at address+0, with the address
            ' again built from CODE92_ST followed by CODE62_ST.
            Case "73"
                MSG = "■LD " + NEM2 + vbNewLine
                MSG = MSG + "「(※)メモリ」に「SPレジスタ」を転送します。" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "(※)メモリ" + vbNewLine
                MSG = MSG + "  ($ " + CODE92_ST + CODE62_ST + " + 1 ) ← SPH" + vbNewLine
                MSG = MSG + "  ($ " + CODE92_ST + CODE62_ST + " + 0 ) ← SPL" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "■例" + vbNewLine
                ' SP=8010 splits into SPH=80 and SPL=10, stored at $C001 and $C000 respectively.
                MSG = MSG + "LD  SP,#$8010  ; SPH=80 SPL=10" + vbNewLine
                MSG = MSG + "LD  ($C000),SP ; $C001=80 $C000=10" + vbNewLine
                MSG = MSG + "RET" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "■フラグレジスタ" + vbNewLine
                MSG = MSG + "S：Z：-：H：-：P/V：N：Cy：" + vbNewLine
                MSG = MSG + "-：-：-：-：-： - ：-： -：" + vbNewLine
                MSG = MSG + "変化なし" + vbNewLine

            ' ADC with SP. With Cy=1, 8000 + 1000 + 1 = 9001, as in "4A" and "5A".
            Case "7A"
                MSG = "■ADC " + NEM2 + vbNewLine
                MSG = MSG + "「HLレジスタ」と「SPレジスタ」と「キャリーフラグ(Cy)」を加算します。" + vbNewLine
                MSG = MSG + "結果を「HLレジスタ」へ返します。" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "HL ← HL + SP + Cy" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "■例" + vbNewLine
                MSG = MSG + "SCF           ; Cy=1" + vbNewLine
                MSG = MSG + "LD  HL,#$8000 ; HL=8000" + vbNewLine
                MSG = MSG + "LD  SP,#$1000 ; SP=1000" + vbNewLine
                MSG = MSG + "ADC HL,SP     ; HL=9001 (S=1 Z=0 H=0 V=0 N=0 Cy=0)" + vbNewLine
                MSG = MSG + "RET" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "■フラグレジスタ" + vbNewLine
                MSG = MSG + "S：Z：-：H：-：V：N：Cy：" + vbNewLine
                MSG = MSG + "*：*：-：*：-：*：0： *：" + vbNewLine
                MSG = MSG + "S [結果が$0000-7FFF：N=0、結果が$8000-FFFF：N=1]" + vbNewLine
                MSG = MSG + "Z [結果が$0000以外 ：Z=0、結果が$0000     ：Z=1]" + vbNewLine
                MSG = MSG + "H [bit7からbit8へ繰上がりなし：H=0、繰上がりあり：H=1]" + vbNewLine
                MSG = MSG + "V [結果が$7FFF-8000をまたがない：V=0、結果が$7FFF-8000をまたぐ：V=1]" + vbNewLine
                MSG = MSG + "N [減算をしない ：N=0、減算をした  ：N=1]" + vbNewLine
                MSG = MSG + "Cy[bit16繰上がりなし：C=0、bit16繰上がりあり：C=1]" + vbNewLine

            ' Reverse of "73": SPH comes from address+1 and SPL from address+0.
            Case "7B"
                MSG = "■LD " + NEM2 + vbNewLine
                MSG = MSG + "「SPレジスタ」に「(※)メモリ」を転送します。" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "(※)メモリ" + vbNewLine
                MSG = MSG + "  SPH ← ($ " + CODE92_ST + CODE62_ST + " + 1 )" + vbNewLine
                MSG = MSG + "  SPL ← ($ " + CODE92_ST + CODE62_ST + " + 0 )" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "■例" + vbNewLine
                MSG = MSG + "LD  ($C000),#$8010 ; $C001=80 $C000=10" + vbNewLine
                MSG = MSG + "LD  SP,($C000)     ; SP=8010 (SPH=80 SPL=10)" + vbNewLine
                MSG = MSG + "RET" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "■フラグレジスタ" + vbNewLine
                MSG = MSG + "S：Z：-：H：-：P/V：N：Cy：" + vbNewLine
                MSG = MSG + "-：-：-：-：-： - ：-： -：" + vbNewLine
                MSG = MSG + "変化なし" + vbNewLine

            ' Single-step copy; the example builds the loop by hand. With BC=0003, the first pass
            ' copies $8000 to $A000 and leaves BC=0002, the second copies $8001 to $A001 with
            ' BC=0001, and the third copies $8002 to $A002 with BC=0000. Only then is P cleared,
            ' so JP PO at 0014 exits to RET at 001A; on the earlier passes JP $0012 runs LDI
            ' again.
            Case "A0"
                MSG = "■LDI " + vbNewLine
                MSG = MSG + "ブロック転送" + vbNewLine
                MSG = MSG + "HL : 転送元アドレス" + vbNewLine
                MSG = MSG + "DE : 転送先アドレス" + vbNewLine
                MSG = MSG + "BC : 転送するデータの数" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "「DEレジスタのメモリ」に「HLレジスタのメモリ」の値を転送します。" + vbNewLine
                MSG = MSG + "その後「DEレジスタ」と「HLレジスタ」を1増やし、" + vbNewLine
                MSG = MSG + "「BCレジスタ」を1減らします。" + vbNewLine
                MSG = MSG + "「BCレジスタ」が0になった時はP/Vフラグ(P)が0になります。" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "(DE) ← (HL)" + vbNewLine
                MSG = MSG + "DE ← DE + 1" + vbNewLine
                MSG = MSG + "HL ← HL + 1" + vbNewLine
                MSG = MSG + "BC ← BC - 1" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "■例" + vbNewLine
                ' The left column is each instruction's address. From 0009 the steps are 3 after
                ' each LD and JP and 2 after LDI, so JP $0012 lands back on the LDI line.
                MSG = MSG + "0000 LD ($8000),#$00 ; $8000=00" + vbNewLine
                MSG = MSG + "0003 LD ($8001),#$01 ; $8001=01" + vbNewLine
                MSG = MSG + "0006 LD ($8002),#$02 ; $8002=02" + vbNewLine
                MSG = MSG + "0009 LD  HL,#$8000   ; HL=8000 転送元アドレス" + vbNewLine
                MSG = MSG + "000C LD  DE,#$A000   ; DE=A000 転送先アドレス" + vbNewLine
                MSG = MSG + "000F LD  BC,#$0003   ; BC=0003 転送するデータの数" + vbNewLine
                MSG = MSG + "0012 LDI             ; $A000=00 $A001=01 $A002=02" + vbNewLine
                MSG = MSG + "0014 JP PO,$001A     ; P=0なら $001Aへジャンプ" + vbNewLine
                MSG = MSG + "0017 JP $0012        ;" + vbNewLine
                MSG = MSG + "001A RET" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "結果" + vbNewLine
                MSG = MSG + "$8000=00 $8001=01 $8002=02" + vbNewLine
                MSG = MSG + "      ↓       ↓       ↓" + vbNewLine
                MSG = MSG + "$A000=00 $A001=01 $A002=02" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "■フラグレジスタ" + vbNewLine
                MSG = MSG + "S：Z：-：H：-：P：N：Cy：" + vbNewLine
                MSG = MSG + "-：-：-：0：-：*：0： -：" + vbNewLine
                MSG = MSG + "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" + vbNewLine
                MSG = MSG + "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" + vbNewLine
                MSG = MSG + "N [減算をしない ：N=0、減算をした  ：N=1]" + vbNewLine

            ' Tracing the example with A=20: $8000=00 gives Z=0 and BC=0002, $8001=10 gives Z=0
            ' and BC=0001, and $8002=20 gives A-(HL)=0, Z=1 and BC=0000. Because JP Z at 0013 is
            ' tested before JP PO, the match on the third pass wins even though BC reached zero on
            ' that same pass.
            Case "A1"
                MSG = "■CPI " + vbNewLine
                MSG = MSG + "ブロック検索" + vbNewLine
                MSG = MSG + "A  : 検索するデータ" + vbNewLine
                MSG = MSG + "HL : 開始アドレス" + vbNewLine
                MSG = MSG + "BC : 検索するデータの数" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "「Aレジスタ」から「HLレジスタのメモリ」を減算します。" + vbNewLine
                MSG = MSG + "その後「HLレジスタ」を1増やし、" + vbNewLine
                MSG = MSG + "「BCレジスタ」を1減らします。" + vbNewLine
                MSG = MSG + "「BCレジスタ」が0になった時はP/Vフラグ(P)が0になります。" + vbNewLine
                MSG = MSG + vbNewLine
                ' Only flags are written from A - (HL); A and memory keep their values, so the
                ' same A can be compared again on each pass.
                MSG = MSG + "[S Z H P N] ← A - (HL)" + vbNewLine
                MSG = MSG + "HL ← HL + 1" + vbNewLine
                MSG = MSG + "BC ← BC - 1" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "■例" + vbNewLine
                MSG = MSG + "0000 LD ($8000),#$00 ; $8000=00" + vbNewLine
                MSG = MSG + "0003 LD ($8001),#$10 ; $8001=10" + vbNewLine
                MSG = MSG + "0006 LD ($8002),#$20 ; $8002=20" + vbNewLine
                MSG = MSG + "0009 LD  A,#$20      ; A=20 検索するデータ" + vbNewLine
                MSG = MSG + "000B LD  HL,#$8000   ; HL=8000 開始アドレス" + vbNewLine
                MSG = MSG + "000E LD  BC,#$0003   ; BC=0003 検索するデータの数" + vbNewLine
                MSG = MSG + "0011 CPI             ; $8000-$8002とAを比較" + vbNewLine
                MSG = MSG + "0013 JP  Z,$001C     ; Aと一致する(A-(HL)=0)データがあった場合$001Cへジャンプ" + vbNewLine
                MSG = MSG + "0016 JP  PO,$0020    ; P=0なら $0020へジャンプ" + vbNewLine
                MSG = MSG + "0019 JP  $0011       ;" + vbNewLine
                MSG = MSG + "0020 RET" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "■フラグレジスタ" + vbNewLine
                MSG = MSG + "S：Z：-：H：-：P：N：Cy：" + vbNewLine
                MSG = MSG + "*：*：-：*：-：*：1： -：" + vbNewLine
                MSG = MSG + "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" + vbNewLine
                MSG = MSG + "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" + vbNewLine
                MSG = MSG + "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" + vbNewLine
                MSG = MSG + "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" + vbNewLine
                MSG = MSG + "N [減算をしない ：N=0、減算をした  ：N=1]" + vbNewLine

            ' Decrementing variant of "A0": DE, HL and BC each drop by 1 per pass, so the
            ' destination fills from the address in DE downward. In the example DE starts at A002,
            ' so the first byte copied lands at $A002.
            Case "A8"
                MSG = "■LDD " + vbNewLine
                MSG = MSG + "ブロック転送" + vbNewLine
                MSG = MSG + "HL : 転送元アドレス" + vbNewLine
                MSG = MSG + "DE : 転送先アドレス" + vbNewLine
                MSG = MSG + "BC : 転送するデータの数" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "「DEレジスタのメモリ」に「HLレジスタのメモリ」の値を転送します。" + vbNewLine
                MSG = MSG + "その後「DEレジスタ」と「HLレジスタ」と「BCレジスタ」を1減らします。" + vbNewLine
                MSG = MSG + "「BCレジスタ」が0になった時はP/Vフラグ(P)が0になります。" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "(DE) ← (HL)" + vbNewLine
                MSG = MSG + "DE ← DE - 1" + vbNewLine
                MSG = MSG + "HL ← HL - 1" + vbNewLine
                MSG = MSG + "BC ← BC - 1" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "■例" + vbNewLine
                MSG = MSG + "0000 LD ($8000),#$00 ; $8000=00" + vbNewLine
                MSG = MSG + "0003 LD ($8001),#$01 ; $8001=01" + vbNewLine
                MSG = MSG + "0006 LD ($8002),#$02 ; $8002=02" + vbNewLine
                MSG = MSG + "0009 LD  HL,#$8000   ; HL=8000 転送元アドレス" + vbNewLine
                MSG = MSG + "000C LD  DE,#$A002   ; DE=A002 転送先アドレス" + vbNewLine
                MSG = MSG + "000F LD  BC,#$0003   ; BC=0003 転送するデータの数" + vbNewLine
                MSG = MSG + "0012 LDD             ; $A002=00 $A001=01 $A000=02" + vbNewLine
                MSG = MSG + "0014 JP PO,$001A     ; P=0なら $001Aへジャンプ" + vbNewLine
                MSG = MSG + "0017 JP $0012        ;" + vbNewLine
                MSG = MSG + "001A RET" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "結果" + vbNewLine
                MSG = MSG + "$8000=00 $8001=01 $8002=02" + vbNewLine
                MSG = MSG + "      ↓       ↓       ↓" + vbNewLine
                MSG = MSG + "$A002=00 $A001=01 $A000=02" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "■フラグレジスタ" + vbNewLine
                MSG = MSG + "S：Z：-：H：-：P：N：Cy：" + vbNewLine
                MSG = MSG + "-：-：-：0：-：*：0： -：" + vbNewLine
                MSG = MSG + "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" + vbNewLine
                MSG = MSG + "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" + vbNewLine
                MSG = MSG + "N [減算をしない ：N=0、減算をした  ：N=1]" + vbNewLine

            ' Decrementing search. HL starts at 8002, so the first pass compares A=20 with
            ' $8002=20, giving Z=1 with BC=0002, and JP Z at 0013 leaves the loop on that first
            ' pass.
            Case "A9"
                MSG = "■CPD " + vbNewLine
                MSG = MSG + "ブロック検索" + vbNewLine
                MSG = MSG + "A  : 検索するデータ" + vbNewLine
                MSG = MSG + "HL : 開始アドレス" + vbNewLine
                MSG = MSG + "BC : 検索するデータの数" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "「Aレジスタ」から「HLレジスタのメモリ」を減算します。" + vbNewLine
                MSG = MSG + "その後「HLレジスタ」と「BCレジスタ」を1減らします。" + vbNewLine
                MSG = MSG + "「BCレジスタ」が0になった時はP/Vフラグ(P)が0になります。" + vbNewLine
                MSG = MSG + vbNewLine
                ' As with CPI, A is compared but not changed. Only the flags, HL and BC move.
                MSG = MSG + "[S Z H P N] ← A - (HL)" + vbNewLine
                MSG = MSG + "HL ← HL - 1" + vbNewLine
                MSG = MSG + "BC ← BC - 1" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "■例" + vbNewLine
                MSG = MSG + "0000 LD ($8000),#$00 ; $8000=00" + vbNewLine
                MSG = MSG + "0003 LD ($8001),#$10 ; $8001=10" + vbNewLine
                MSG = MSG + "0006 LD ($8002),#$20 ; $8002=20" + vbNewLine
                MSG = MSG + "0009 LD  A,#$20      ; A=20 検索するデータ" + vbNewLine
                MSG = MSG + "000B LD  HL,#$8002   ; HL=8002 開始アドレス" + vbNewLine
                MSG = MSG + "000E LD  BC,#$0003   ; BC=0003 検索するデータの数" + vbNewLine
                MSG = MSG + "0011 CPD             ; $8002-$8000とAを比較" + vbNewLine
                MSG = MSG + "0013 JP  Z,$001C     ; Aと一致する(A-(HL)=0)データがあった場合$001Cへジャンプ" + vbNewLine
                MSG = MSG + "0016 JP  PO,$0020    ; P=0なら $0020へジャンプ" + vbNewLine
                MSG = MSG + "0019 JP  $0011       ;" + vbNewLine
                MSG = MSG + "001C (処理)          ;" + vbNewLine
                MSG = MSG + "0020 RET" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "■フラグレジスタ" + vbNewLine
                MSG = MSG + "S：Z：-：H：-：P：N：Cy：" + vbNewLine
                MSG = MSG + "*：*：-：*：-：*：1： -：" + vbNewLine
                MSG = MSG + "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" + vbNewLine
                MSG = MSG + "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" + vbNewLine
                MSG = MSG + "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" + vbNewLine
                MSG = MSG + "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" + vbNewLine
                MSG = MSG + "N [減算をしない ：N=0、減算をした  ：N=1]" + vbNewLine

            ' Repeating form of "A0": the single instruction does the loop that the LDI example
            ' builds with JP PO and JP $0012, so no example is printed. P is shown as a fixed 0
            ' because the repetition stops only when BC is 0.
            Case "B0"
                MSG = "■LDIR " + vbNewLine
                MSG = MSG + "ブロック転送" + vbNewLine
                MSG = MSG + "HL : 転送元アドレス" + vbNewLine
                MSG = MSG + "DE : 転送先アドレス" + vbNewLine
                MSG = MSG + "BC : 転送するデータの数" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "「DEレジスタのメモリ」に「HLレジスタのメモリ」の値を転送します。" + vbNewLine
                MSG = MSG + "その後「DEレジスタ」と「HLレジスタ」を1増やし、" + vbNewLine
                MSG = MSG + "「BCレジスタ」を1減らします。" + vbNewLine
                MSG = MSG + "「BCレジスタ」が0になるまで繰り返します。" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "(DE) ← (HL)" + vbNewLine
                MSG = MSG + "DE ← DE + 1" + vbNewLine
                MSG = MSG + "HL ← HL + 1" + vbNewLine
                MSG = MSG + "BC ← BC - 1" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "■フラグレジスタ" + vbNewLine
                MSG = MSG + "S：Z：-：H：-：P：N：Cy：" + vbNewLine
                MSG = MSG + "-：-：-：0：-：0：0： -：" + vbNewLine
                MSG = MSG + "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" + vbNewLine
                MSG = MSG + "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" + vbNewLine
                MSG = MSG + "N [減算をしない ：N=0、減算をした  ：N=1]" + vbNewLine

            ' Repeats CPI until a match is found or BC reaches 0. Afterwards Z=1 marks a match and
            ' P=0 marks an exhausted count, the same two tests the CPI example makes with JP Z and
            ' JP PO.
            Case "B1"
                MSG = "■CPIR " + vbNewLine
                MSG = MSG + "ブロック検索" + vbNewLine
                MSG = MSG + "A  : 検索するデータ" + vbNewLine
                MSG = MSG + "HL : 開始アドレス" + vbNewLine
                MSG = MSG + "BC : 検索するデータの数" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "「Aレジスタ」から「HLレジスタのメモリ」を減算します。" + vbNewLine
                MSG = MSG + "その後「HLレジスタ」を1増やし、「BCレジスタ」を1減らします。" + vbNewLine
                MSG = MSG + "「Aレジスタ」と「HLレジスタのメモリ」が一致、" + vbNewLine
                MSG = MSG + "または「BCレジスタ」が0になるまで繰り返します。" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "[S Z H P N] ← A - (HL)" + vbNewLine
                MSG = MSG + "HL ← HL + 1" + vbNewLine
                MSG = MSG + "BC ← BC - 1" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "■フラグレジスタ" + vbNewLine
                MSG = MSG + "S：Z：-：H：-：P：N：Cy：" + vbNewLine
                MSG = MSG + "*：*：-：*：-：*：1： -：" + vbNewLine
                MSG = MSG + "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" + vbNewLine
                MSG = MSG + "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" + vbNewLine
                MSG = MSG + "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" + vbNewLine
                MSG = MSG + "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" + vbNewLine
                MSG = MSG + "N [減算をしない ：N=0、減算をした  ：N=1]" + vbNewLine

            ' Repeating form of "A8": it copies downward until BC is 0, so HL and DE should point
            ' at the last byte of each area. With HL=8002, DE=A002 and BC=0003, it copies $8002,
            ' $8001 and $8000 in that order.
            Case "B8"
                MSG = "■LDDR " + vbNewLine
                MSG = MSG + "ブロック転送" + vbNewLine
                MSG = MSG + "HL : 転送元アドレス" + vbNewLine
                MSG = MSG + "DE : 転送先アドレス" + vbNewLine
                MSG = MSG + "BC : 転送するデータの数" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "「DEレジスタのメモリ」に「HLレジスタのメモリ」の値を転送します。" + vbNewLine
                MSG = MSG + "その後「DEレジスタ」と「HLレジスタ」と「BCレジスタ」を1減らします。" + vbNewLine
                MSG = MSG + "「BCレジスタ」が0になるまで繰り返します。" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "(DE) ← (HL)" + vbNewLine
                MSG = MSG + "DE ← DE - 1" + vbNewLine
                MSG = MSG + "HL ← HL - 1" + vbNewLine
                MSG = MSG + "BC ← BC - 1" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "■フラグレジスタ" + vbNewLine
                MSG = MSG + "S：Z：-：H：-：P：N：Cy：" + vbNewLine
                MSG = MSG + "-：-：-：0：-：0：0： -：" + vbNewLine
                MSG = MSG + "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" + vbNewLine
                MSG = MSG + "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" + vbNewLine
                MSG = MSG + "N [減算をしない ：N=0、減算をした  ：N=1]" + vbNewLine

            ' Repeating form of "A9". With HL=8002 and BC=0003 it compares $8002, $8001 and $8000
            ' in that order, stopping early on the first byte equal to A.
            Case "B9"
                MSG = "■CPDR" + vbNewLine
                MSG = MSG + "ブロック検索" + vbNewLine
                MSG = MSG + "A  : 検索するデータ" + vbNewLine
                MSG = MSG + "HL : 開始アドレス" + vbNewLine
                MSG = MSG + "BC : 検索するデータの数" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "「Aレジスタ」から「HLレジスタのメモリ」を減算します。" + vbNewLine
                MSG = MSG + "その後「HLレジスタ」と「BCレジスタ」を1減らします。" + vbNewLine
                MSG = MSG + "「Aレジスタ」と「HLレジスタのメモリ」が一致、" + vbNewLine
                MSG = MSG + "または「BCレジスタ」が0になるまで繰り返します。" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "[S Z H P N] ← A - (HL)" + vbNewLine
                MSG = MSG + "HL ← HL - 1" + vbNewLine
                MSG = MSG + "BC ← BC - 1" + vbNewLine
                MSG = MSG + vbNewLine
                MSG = MSG + "■フラグレジスタ" + vbNewLine
                MSG = MSG + "S：Z：-：H：-：P：N：Cy：" + vbNewLine
                MSG = MSG + "*：*：-：*：-：*：1： -：" + vbNewLine
                MSG = MSG + "S [結果が$00-7F ：N=0、結果が$80-FF：N=1]" + vbNewLine
                MSG = MSG + "Z [結果が$00以外：Z=0、結果が$00   ：Z=1]" + vbNewLine
                MSG = MSG + "H [bit3からbit4へ繰上がりなし：H=0、繰上がりあり：H=1]" + vbNewLine
                MSG = MSG + "P [1のbit数が奇数だったら：P=0、偶数だったらP=1]" + vbNewLine
                MSG = MSG + "N [減算をしない ：N=0、減算をした  ：N=1]" + vbNewLine

            ' Any key not listed lands here, for example "00" or a lowercase key. MSG still gets a
            ' non-empty text: NEM1 and NEM2 joined by one space, then the fixed note "(GB 未定義)".
            Case Else
                MSG = NEM1 + " " + NEM2 + vbNewLine
                MSG = MSG + "(GB 未定義)" + vbNewLine
        End Select

    End Sub

End Module
