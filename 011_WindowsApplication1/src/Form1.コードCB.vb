Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the table for the two-byte instructions that start with the CB prefix. The first index
    ''' is the byte that follows CB, from 0 to 255, and the hex in each trailing comment is that
    ''' same index, so row 10 is CB0A. Every row is assigned, so running this again leaves the table
    ''' unchanged. The method only assigns elements: opcode_CB must already exist with room for
    ''' index 255 in the first dimension and index 4 in the second, or the first out-of-range write
    ''' throws.
    ''' </summary>
    Public Sub コードCB()
        ' Column 0 is the mnemonic and column 1 the operand text. Columns 2 to 4 are stored as
        ' strings, so any arithmetic on them needs a conversion first. Column 3 is "2" in every
        ' filled row, which matches these instructions: the CB byte plus one opcode byte, with no
        ' immediate data after them. The low three bits of the index pick the operand in the order
        ' B, C, D, E, H, L, (HL), A, which is why each block of eight repeats that order.
        opcode_CB(0, 0) = "RLC" : opcode_CB(0, 1) = "B" : opcode_CB(0, 2) = "0" : opcode_CB(0, 3) = "2" : opcode_CB(0, 4) = "0" 'CB00
        ' Row 1 is hex 01, binary 00 000 001. Bits 3 to 5 are 0, which selects RLC, and bits 0 to
        ' 2 are 1, the second place in the operand order, so column 1 is "C". Columns 2 and 4 hold
        ' "0" here and in every other filled row. So across the table only columns 0 and 1 change
        ' from one instruction to another, and column 3 differs only between filled and empty
        ' rows.
        opcode_CB(1, 0) = "RLC" : opcode_CB(1, 1) = "C" : opcode_CB(1, 2) = "0" : opcode_CB(1, 3) = "2" : opcode_CB(1, 4) = "0" 'CB01
        opcode_CB(2, 0) = "RLC" : opcode_CB(2, 1) = "D" : opcode_CB(2, 2) = "0" : opcode_CB(2, 3) = "2" : opcode_CB(2, 4) = "0" 'CB02
        opcode_CB(3, 0) = "RLC" : opcode_CB(3, 1) = "E" : opcode_CB(3, 2) = "0" : opcode_CB(3, 3) = "2" : opcode_CB(3, 4) = "0" 'CB03
        opcode_CB(4, 0) = "RLC" : opcode_CB(4, 1) = "H" : opcode_CB(4, 2) = "0" : opcode_CB(4, 3) = "2" : opcode_CB(4, 4) = "0" 'CB04
        ' Row 5 gives L because bits 0 to 2 equal 5, the sixth place in the operand order. The
        ' rows are written in plain numeric order, so a row's index is the full byte. The entry
        ' for any byte is found by converting it to decimal, with no masking or shifting first.
        opcode_CB(5, 0) = "RLC" : opcode_CB(5, 1) = "L" : opcode_CB(5, 2) = "0" : opcode_CB(5, 3) = "2" : opcode_CB(5, 4) = "0" 'CB05
        ' Operand 6 in each block of eight is the memory byte addressed by HL. It is written in
        ' parentheses and is the only operand in this table that is not a plain register name.
        opcode_CB(6, 0) = "RLC" : opcode_CB(6, 1) = "(HL)" : opcode_CB(6, 2) = "0" : opcode_CB(6, 3) = "2" : opcode_CB(6, 4) = "0" 'CB06
        ' Row 7 closes the first block of eight. Its operand is A at position 7, the highest value
        ' three bits can hold. The next row, 8, therefore carries into bit 3 and moves to the next
        ' operation, while the operand wraps back to B.
        opcode_CB(7, 0) = "RLC" : opcode_CB(7, 1) = "A" : opcode_CB(7, 2) = "0" : opcode_CB(7, 3) = "2" : opcode_CB(7, 4) = "0" 'CB07
        ' Row 8 is hex 08, binary 00 001 000. Bits 3 to 5 give 1, which selects RRC, and bits 0 to
        ' 2 give 0, which selects B. Each operation in rows 0 to 63 therefore owns eight
        ' consecutive rows starting at a multiple of eight: RRC starts at 8, RL at 16 and RR at
        ' 24.
        opcode_CB(8, 0) = "RRC" : opcode_CB(8, 1) = "B" : opcode_CB(8, 2) = "0" : opcode_CB(8, 3) = "2" : opcode_CB(8, 4) = "0" 'CB08
        opcode_CB(9, 0) = "RRC" : opcode_CB(9, 1) = "C" : opcode_CB(9, 2) = "0" : opcode_CB(9, 3) = "2" : opcode_CB(9, 4) = "0" 'CB09
        opcode_CB(10, 0) = "RRC" : opcode_CB(10, 1) = "D" : opcode_CB(10, 2) = "0" : opcode_CB(10, 3) = "2" : opcode_CB(10, 4) = "0" 'CB0A
        opcode_CB(11, 0) = "RRC" : opcode_CB(11, 1) = "E" : opcode_CB(11, 2) = "0" : opcode_CB(11, 3) = "2" : opcode_CB(11, 4) = "0" 'CB0B
        opcode_CB(12, 0) = "RRC" : opcode_CB(12, 1) = "H" : opcode_CB(12, 2) = "0" : opcode_CB(12, 3) = "2" : opcode_CB(12, 4) = "0" 'CB0C
        opcode_CB(13, 0) = "RRC" : opcode_CB(13, 1) = "L" : opcode_CB(13, 2) = "0" : opcode_CB(13, 3) = "2" : opcode_CB(13, 4) = "0" 'CB0D
        opcode_CB(14, 0) = "RRC" : opcode_CB(14, 1) = "(HL)" : opcode_CB(14, 2) = "0" : opcode_CB(14, 3) = "2" : opcode_CB(14, 4) = "0" 'CB0E
        opcode_CB(15, 0) = "RRC" : opcode_CB(15, 1) = "A" : opcode_CB(15, 2) = "0" : opcode_CB(15, 3) = "2" : opcode_CB(15, 4) = "0" 'CB0F
        ' Row 16 is hex 10, binary 00 010 000, so bits 3 to 5 give 2 and the mnemonic becomes RL.
        ' The RL block keeps the same operand sequence as RLC and RRC, and only column 0 changes
        ' between these blocks. A change to how an operand is written therefore has to be made in
        ' each block separately.
        opcode_CB(16, 0) = "RL" : opcode_CB(16, 1) = "B" : opcode_CB(16, 2) = "0" : opcode_CB(16, 3) = "2" : opcode_CB(16, 4) = "0" 'CB10
        opcode_CB(17, 0) = "RL" : opcode_CB(17, 1) = "C" : opcode_CB(17, 2) = "0" : opcode_CB(17, 3) = "2" : opcode_CB(17, 4) = "0" 'CB11
        opcode_CB(18, 0) = "RL" : opcode_CB(18, 1) = "D" : opcode_CB(18, 2) = "0" : opcode_CB(18, 3) = "2" : opcode_CB(18, 4) = "0" 'CB12
        opcode_CB(19, 0) = "RL" : opcode_CB(19, 1) = "E" : opcode_CB(19, 2) = "0" : opcode_CB(19, 3) = "2" : opcode_CB(19, 4) = "0" 'CB13
        opcode_CB(20, 0) = "RL" : opcode_CB(20, 1) = "H" : opcode_CB(20, 2) = "0" : opcode_CB(20, 3) = "2" : opcode_CB(20, 4) = "0" 'CB14
        opcode_CB(21, 0) = "RL" : opcode_CB(21, 1) = "L" : opcode_CB(21, 2) = "0" : opcode_CB(21, 3) = "2" : opcode_CB(21, 4) = "0" 'CB15
        opcode_CB(22, 0) = "RL" : opcode_CB(22, 1) = "(HL)" : opcode_CB(22, 2) = "0" : opcode_CB(22, 3) = "2" : opcode_CB(22, 4) = "0" 'CB16
        opcode_CB(23, 0) = "RL" : opcode_CB(23, 1) = "A" : opcode_CB(23, 2) = "0" : opcode_CB(23, 3) = "2" : opcode_CB(23, 4) = "0" 'CB17
        ' Row 24 is hex 18, binary 00 011 000, where bits 3 to 5 give 3 for RR. "RL" is a prefix
        ' of "RLC" and "RR" a prefix of "RRC", so code that matches column 0 must compare whole
        ' strings rather than prefixes to tell these blocks apart.
        opcode_CB(24, 0) = "RR" : opcode_CB(24, 1) = "B" : opcode_CB(24, 2) = "0" : opcode_CB(24, 3) = "2" : opcode_CB(24, 4) = "0" 'CB18
        opcode_CB(25, 0) = "RR" : opcode_CB(25, 1) = "C" : opcode_CB(25, 2) = "0" : opcode_CB(25, 3) = "2" : opcode_CB(25, 4) = "0" 'CB19
        opcode_CB(26, 0) = "RR" : opcode_CB(26, 1) = "D" : opcode_CB(26, 2) = "0" : opcode_CB(26, 3) = "2" : opcode_CB(26, 4) = "0" 'CB1A
        opcode_CB(27, 0) = "RR" : opcode_CB(27, 1) = "E" : opcode_CB(27, 2) = "0" : opcode_CB(27, 3) = "2" : opcode_CB(27, 4) = "0" 'CB1B
        opcode_CB(28, 0) = "RR" : opcode_CB(28, 1) = "H" : opcode_CB(28, 2) = "0" : opcode_CB(28, 3) = "2" : opcode_CB(28, 4) = "0" 'CB1C
        ' Row 29 is hex 1D, binary 00 011 101: RR with operand 5, L. Entries with the same operand
        ' position always sit at rows that are equal modulo 8, so rows 5, 13, 21 and 29 all name L
        ' in column 1.
        opcode_CB(29, 0) = "RR" : opcode_CB(29, 1) = "L" : opcode_CB(29, 2) = "0" : opcode_CB(29, 3) = "2" : opcode_CB(29, 4) = "0" 'CB1D
        ' For rows 0 to 63, bits 3 to 5 pick the operation instead of a bit number: 0 RLC, 1 RRC,
        ' 2 RL, 3 RR, 4 SLA, 5 SRA, 7 SRL. Example: row 30 is hex 1E, binary 00 011 110. Bits 3 to
        ' 5 give 3 (RR) and bits 0 to 2 give 6 ((HL)), hence RR (HL).
        opcode_CB(30, 0) = "RR" : opcode_CB(30, 1) = "(HL)" : opcode_CB(30, 2) = "0" : opcode_CB(30, 3) = "2" : opcode_CB(30, 4) = "0" 'CB1E
        opcode_CB(31, 0) = "RR" : opcode_CB(31, 1) = "A" : opcode_CB(31, 2) = "0" : opcode_CB(31, 3) = "2" : opcode_CB(31, 4) = "0" 'CB1F
        ' Row 32 is hex 20, binary 00 100 000. Bits 3 to 5 give 4, which selects SLA, and the
        ' operand order restarts at B. Adding the operand position to 32 gives the row for any SLA
        ' form, for example 32 + 6 = 38 for SLA (HL).
        opcode_CB(32, 0) = "SLA" : opcode_CB(32, 1) = "B" : opcode_CB(32, 2) = "0" : opcode_CB(32, 3) = "2" : opcode_CB(32, 4) = "0" 'CB20
        opcode_CB(33, 0) = "SLA" : opcode_CB(33, 1) = "C" : opcode_CB(33, 2) = "0" : opcode_CB(33, 3) = "2" : opcode_CB(33, 4) = "0" 'CB21
        opcode_CB(34, 0) = "SLA" : opcode_CB(34, 1) = "D" : opcode_CB(34, 2) = "0" : opcode_CB(34, 3) = "2" : opcode_CB(34, 4) = "0" 'CB22
        opcode_CB(35, 0) = "SLA" : opcode_CB(35, 1) = "E" : opcode_CB(35, 2) = "0" : opcode_CB(35, 3) = "2" : opcode_CB(35, 4) = "0" 'CB23
        opcode_CB(36, 0) = "SLA" : opcode_CB(36, 1) = "H" : opcode_CB(36, 2) = "0" : opcode_CB(36, 3) = "2" : opcode_CB(36, 4) = "0" 'CB24
        opcode_CB(37, 0) = "SLA" : opcode_CB(37, 1) = "L" : opcode_CB(37, 2) = "0" : opcode_CB(37, 3) = "2" : opcode_CB(37, 4) = "0" 'CB25
        opcode_CB(38, 0) = "SLA" : opcode_CB(38, 1) = "(HL)" : opcode_CB(38, 2) = "0" : opcode_CB(38, 3) = "2" : opcode_CB(38, 4) = "0" 'CB26
        opcode_CB(39, 0) = "SLA" : opcode_CB(39, 1) = "A" : opcode_CB(39, 2) = "0" : opcode_CB(39, 3) = "2" : opcode_CB(39, 4) = "0" 'CB27
        ' Row 40 is hex 28, binary 00 101 000, so bits 3 to 5 give 5 and the mnemonic is SRA. The
        ' SRA block is the last filled block before the empty rows 48 to 55. A walk from row 40
        ' upward sees eight entries with a mnemonic and then reaches rows whose column 0 is empty.
        opcode_CB(40, 0) = "SRA" : opcode_CB(40, 1) = "B" : opcode_CB(40, 2) = "0" : opcode_CB(40, 3) = "2" : opcode_CB(40, 4) = "0" 'CB28
        opcode_CB(41, 0) = "SRA" : opcode_CB(41, 1) = "C" : opcode_CB(41, 2) = "0" : opcode_CB(41, 3) = "2" : opcode_CB(41, 4) = "0" 'CB29
        opcode_CB(42, 0) = "SRA" : opcode_CB(42, 1) = "D" : opcode_CB(42, 2) = "0" : opcode_CB(42, 3) = "2" : opcode_CB(42, 4) = "0" 'CB2A
        opcode_CB(43, 0) = "SRA" : opcode_CB(43, 1) = "E" : opcode_CB(43, 2) = "0" : opcode_CB(43, 3) = "2" : opcode_CB(43, 4) = "0" 'CB2B
        opcode_CB(44, 0) = "SRA" : opcode_CB(44, 1) = "H" : opcode_CB(44, 2) = "0" : opcode_CB(44, 3) = "2" : opcode_CB(44, 4) = "0" 'CB2C
        opcode_CB(45, 0) = "SRA" : opcode_CB(45, 1) = "L" : opcode_CB(45, 2) = "0" : opcode_CB(45, 3) = "2" : opcode_CB(45, 4) = "0" 'CB2D
        opcode_CB(46, 0) = "SRA" : opcode_CB(46, 1) = "(HL)" : opcode_CB(46, 2) = "0" : opcode_CB(46, 3) = "2" : opcode_CB(46, 4) = "0" 'CB2E
        ' Row 47 is hex 2F, binary 00 101 111: operation 5 (SRA) with operand 7 (A). It is the
        ' last shift row with a mnemonic before the gap. The next row, 48, gives operation 6 by
        ' the same bit rule, binary 00 110 000.
        opcode_CB(47, 0) = "SRA" : opcode_CB(47, 1) = "A" : opcode_CB(47, 2) = "0" : opcode_CB(47, 3) = "2" : opcode_CB(47, 4) = "0" 'CB2F
        ' CB30 to CB37 (rows 48 to 55) hold empty strings in all five columns, including column 3,
        ' which is "2" in every other row. A lookup here returns no mnemonic and no length, so
        ' code that parses column 3 as a number or advances by it must handle these eight rows
        ' separately.
        opcode_CB(48, 0) = "" : opcode_CB(48, 1) = "" : opcode_CB(48, 2) = "" : opcode_CB(48, 3) = "" : opcode_CB(48, 4) = "" 'CB30
        ' Each empty row is written out with five assignments rather than skipped. This keeps the
        ' rule that every index from 0 to 255 is assigned on each call, so a second call also
        ' resets these rows to empty strings if anything changed them in between.
        opcode_CB(49, 0) = "" : opcode_CB(49, 1) = "" : opcode_CB(49, 2) = "" : opcode_CB(49, 3) = "" : opcode_CB(49, 4) = "" 'CB31
        opcode_CB(50, 0) = "" : opcode_CB(50, 1) = "" : opcode_CB(50, 2) = "" : opcode_CB(50, 3) = "" : opcode_CB(50, 4) = "" 'CB32
        opcode_CB(51, 0) = "" : opcode_CB(51, 1) = "" : opcode_CB(51, 2) = "" : opcode_CB(51, 3) = "" : opcode_CB(51, 4) = "" 'CB33
        opcode_CB(52, 0) = "" : opcode_CB(52, 1) = "" : opcode_CB(52, 2) = "" : opcode_CB(52, 3) = "" : opcode_CB(52, 4) = "" 'CB34
        opcode_CB(53, 0) = "" : opcode_CB(53, 1) = "" : opcode_CB(53, 2) = "" : opcode_CB(53, 3) = "" : opcode_CB(53, 4) = "" 'CB35
        opcode_CB(54, 0) = "" : opcode_CB(54, 1) = "" : opcode_CB(54, 2) = "" : opcode_CB(54, 3) = "" : opcode_CB(54, 4) = "" 'CB36
        ' Row 55 is hex 37, binary 00 110 111. All eight empty rows share bits 3 to 5 equal to 6
        ' and differ only in the operand bits. A test for this gap can check index \ 8 = 6, which
        ' holds only for rows 48 to 55, or simply compare column 0 with an empty string.
        opcode_CB(55, 0) = "" : opcode_CB(55, 1) = "" : opcode_CB(55, 2) = "" : opcode_CB(55, 3) = "" : opcode_CB(55, 4) = "" 'CB37
        ' SRL takes operation 7 in bits 3 to 5. So after the empty block, the row index still
        ' equals the encoded byte, and CB38 is row 56.
        opcode_CB(56, 0) = "SRL" : opcode_CB(56, 1) = "B" : opcode_CB(56, 2) = "0" : opcode_CB(56, 3) = "2" : opcode_CB(56, 4) = "0" 'CB38
        ' Row 57 is hex 39, binary 00 111 001: operation 7 (SRL) and operand 1 (C). This block
        ' completes the first 64 rows. Each of rows 0 to 63 decodes the same way: index \ 8
        ' selects the operation and index Mod 8 selects the operand.
        opcode_CB(57, 0) = "SRL" : opcode_CB(57, 1) = "C" : opcode_CB(57, 2) = "0" : opcode_CB(57, 3) = "2" : opcode_CB(57, 4) = "0" 'CB39
        opcode_CB(58, 0) = "SRL" : opcode_CB(58, 1) = "D" : opcode_CB(58, 2) = "0" : opcode_CB(58, 3) = "2" : opcode_CB(58, 4) = "0" 'CB3A
        opcode_CB(59, 0) = "SRL" : opcode_CB(59, 1) = "E" : opcode_CB(59, 2) = "0" : opcode_CB(59, 3) = "2" : opcode_CB(59, 4) = "0" 'CB3B
        opcode_CB(60, 0) = "SRL" : opcode_CB(60, 1) = "H" : opcode_CB(60, 2) = "0" : opcode_CB(60, 3) = "2" : opcode_CB(60, 4) = "0" 'CB3C
        opcode_CB(61, 0) = "SRL" : opcode_CB(61, 1) = "L" : opcode_CB(61, 2) = "0" : opcode_CB(61, 3) = "2" : opcode_CB(61, 4) = "0" 'CB3D
        opcode_CB(62, 0) = "SRL" : opcode_CB(62, 1) = "(HL)" : opcode_CB(62, 2) = "0" : opcode_CB(62, 3) = "2" : opcode_CB(62, 4) = "0" 'CB3E
        ' Row 63 is hex 3F, binary 00 111 111, the last row whose top two bits are 00. The next
        ' row, 64, sets bit 6, so from there bits 3 to 5 mean a bit number instead of an
        ' operation. That is why column 1 changes from a bare operand to the "n,operand" form.
        opcode_CB(63, 0) = "SRL" : opcode_CB(63, 1) = "A" : opcode_CB(63, 2) = "0" : opcode_CB(63, 3) = "2" : opcode_CB(63, 4) = "0" 'CB3F
        ' From row 64 the top two bits of the index pick the group: 01 is BIT, 10 is RES, 11 is
        ' SET. Bits 3 to 5 then give the bit number. Column 1 puts that number before the operand
        ' with a comma and no space, e.g. "0,B".
        opcode_CB(64, 0) = "BIT" : opcode_CB(64, 1) = "0,B" : opcode_CB(64, 2) = "0" : opcode_CB(64, 3) = "2" : opcode_CB(64, 4) = "0" 'CB40
        ' Row 65 gives "0,C": bit number 0 from bits 3 to 5 and operand 1 from bits 0 to 2. The
        ' bit number and the operand share column 1 as one string, so code that needs them apart
        ' must split at the comma. The operand part keeps the spelling used in rows 0 to 63,
        ' including the parentheses of "(HL)".
        opcode_CB(65, 0) = "BIT" : opcode_CB(65, 1) = "0,C" : opcode_CB(65, 2) = "0" : opcode_CB(65, 3) = "2" : opcode_CB(65, 4) = "0" 'CB41
        opcode_CB(66, 0) = "BIT" : opcode_CB(66, 1) = "0,D" : opcode_CB(66, 2) = "0" : opcode_CB(66, 3) = "2" : opcode_CB(66, 4) = "0" 'CB42
        opcode_CB(67, 0) = "BIT" : opcode_CB(67, 1) = "0,E" : opcode_CB(67, 2) = "0" : opcode_CB(67, 3) = "2" : opcode_CB(67, 4) = "0" 'CB43
        opcode_CB(68, 0) = "BIT" : opcode_CB(68, 1) = "0,H" : opcode_CB(68, 2) = "0" : opcode_CB(68, 3) = "2" : opcode_CB(68, 4) = "0" 'CB44
        opcode_CB(69, 0) = "BIT" : opcode_CB(69, 1) = "0,L" : opcode_CB(69, 2) = "0" : opcode_CB(69, 3) = "2" : opcode_CB(69, 4) = "0" 'CB45
        opcode_CB(70, 0) = "BIT" : opcode_CB(70, 1) = "0,(HL)" : opcode_CB(70, 2) = "0" : opcode_CB(70, 3) = "2" : opcode_CB(70, 4) = "0" 'CB46
        opcode_CB(71, 0) = "BIT" : opcode_CB(71, 1) = "0,A" : opcode_CB(71, 2) = "0" : opcode_CB(71, 3) = "2" : opcode_CB(71, 4) = "0" 'CB47
        ' Row 72 is hex 48, binary 01 001 000. The top bits 01 keep BIT, bits 3 to 5 give bit 1
        ' and bits 0 to 2 give B, so column 1 is "1,B". The bit number advances by one every eight
        ' rows, and (index - 64) \ 8 gives it for any BIT row: (72 - 64) \ 8 = 1.
        opcode_CB(72, 0) = "BIT" : opcode_CB(72, 1) = "1,B" : opcode_CB(72, 2) = "0" : opcode_CB(72, 3) = "2" : opcode_CB(72, 4) = "0" 'CB48
        opcode_CB(73, 0) = "BIT" : opcode_CB(73, 1) = "1,C" : opcode_CB(73, 2) = "0" : opcode_CB(73, 3) = "2" : opcode_CB(73, 4) = "0" 'CB49
        opcode_CB(74, 0) = "BIT" : opcode_CB(74, 1) = "1,D" : opcode_CB(74, 2) = "0" : opcode_CB(74, 3) = "2" : opcode_CB(74, 4) = "0" 'CB4A
        opcode_CB(75, 0) = "BIT" : opcode_CB(75, 1) = "1,E" : opcode_CB(75, 2) = "0" : opcode_CB(75, 3) = "2" : opcode_CB(75, 4) = "0" 'CB4B
        opcode_CB(76, 0) = "BIT" : opcode_CB(76, 1) = "1,H" : opcode_CB(76, 2) = "0" : opcode_CB(76, 3) = "2" : opcode_CB(76, 4) = "0" 'CB4C
        opcode_CB(77, 0) = "BIT" : opcode_CB(77, 1) = "1,L" : opcode_CB(77, 2) = "0" : opcode_CB(77, 3) = "2" : opcode_CB(77, 4) = "0" 'CB4D
        opcode_CB(78, 0) = "BIT" : opcode_CB(78, 1) = "1,(HL)" : opcode_CB(78, 2) = "0" : opcode_CB(78, 3) = "2" : opcode_CB(78, 4) = "0" 'CB4E
        opcode_CB(79, 0) = "BIT" : opcode_CB(79, 1) = "1,A" : opcode_CB(79, 2) = "0" : opcode_CB(79, 3) = "2" : opcode_CB(79, 4) = "0" 'CB4F
        ' Row 80 is hex 50, binary 01 010 000, bit 2 on operand B. By the formula, (80 - 64) \ 8 =
        ' 2 and 80 Mod 8 = 0, which matches "2,B". The operand position, index Mod 8, follows the
        ' same order as in the shift rows.
        opcode_CB(80, 0) = "BIT" : opcode_CB(80, 1) = "2,B" : opcode_CB(80, 2) = "0" : opcode_CB(80, 3) = "2" : opcode_CB(80, 4) = "0" 'CB50
        opcode_CB(81, 0) = "BIT" : opcode_CB(81, 1) = "2,C" : opcode_CB(81, 2) = "0" : opcode_CB(81, 3) = "2" : opcode_CB(81, 4) = "0" 'CB51
        opcode_CB(82, 0) = "BIT" : opcode_CB(82, 1) = "2,D" : opcode_CB(82, 2) = "0" : opcode_CB(82, 3) = "2" : opcode_CB(82, 4) = "0" 'CB52
        opcode_CB(83, 0) = "BIT" : opcode_CB(83, 1) = "2,E" : opcode_CB(83, 2) = "0" : opcode_CB(83, 3) = "2" : opcode_CB(83, 4) = "0" 'CB53
        opcode_CB(84, 0) = "BIT" : opcode_CB(84, 1) = "2,H" : opcode_CB(84, 2) = "0" : opcode_CB(84, 3) = "2" : opcode_CB(84, 4) = "0" 'CB54
        opcode_CB(85, 0) = "BIT" : opcode_CB(85, 1) = "2,L" : opcode_CB(85, 2) = "0" : opcode_CB(85, 3) = "2" : opcode_CB(85, 4) = "0" 'CB55
        opcode_CB(86, 0) = "BIT" : opcode_CB(86, 1) = "2,(HL)" : opcode_CB(86, 2) = "0" : opcode_CB(86, 3) = "2" : opcode_CB(86, 4) = "0" 'CB56
        opcode_CB(87, 0) = "BIT" : opcode_CB(87, 1) = "2,A" : opcode_CB(87, 2) = "0" : opcode_CB(87, 3) = "2" : opcode_CB(87, 4) = "0" 'CB57
        opcode_CB(88, 0) = "BIT" : opcode_CB(88, 1) = "3,B" : opcode_CB(88, 2) = "0" : opcode_CB(88, 3) = "2" : opcode_CB(88, 4) = "0" 'CB58
        opcode_CB(89, 0) = "BIT" : opcode_CB(89, 1) = "3,C" : opcode_CB(89, 2) = "0" : opcode_CB(89, 3) = "2" : opcode_CB(89, 4) = "0" 'CB59
        opcode_CB(90, 0) = "BIT" : opcode_CB(90, 1) = "3,D" : opcode_CB(90, 2) = "0" : opcode_CB(90, 3) = "2" : opcode_CB(90, 4) = "0" 'CB5A
        opcode_CB(91, 0) = "BIT" : opcode_CB(91, 1) = "3,E" : opcode_CB(91, 2) = "0" : opcode_CB(91, 3) = "2" : opcode_CB(91, 4) = "0" 'CB5B
        opcode_CB(92, 0) = "BIT" : opcode_CB(92, 1) = "3,H" : opcode_CB(92, 2) = "0" : opcode_CB(92, 3) = "2" : opcode_CB(92, 4) = "0" 'CB5C
        opcode_CB(93, 0) = "BIT" : opcode_CB(93, 1) = "3,L" : opcode_CB(93, 2) = "0" : opcode_CB(93, 3) = "2" : opcode_CB(93, 4) = "0" 'CB5D
        opcode_CB(94, 0) = "BIT" : opcode_CB(94, 1) = "3,(HL)" : opcode_CB(94, 2) = "0" : opcode_CB(94, 3) = "2" : opcode_CB(94, 4) = "0" 'CB5E
        opcode_CB(95, 0) = "BIT" : opcode_CB(95, 1) = "3,A" : opcode_CB(95, 2) = "0" : opcode_CB(95, 3) = "2" : opcode_CB(95, 4) = "0" 'CB5F
        ' Row 96 is hex 60, binary 01 100 000: bit 4 on B, the midpoint of the BIT block. Rows 64
        ' to 127 cover eight bit numbers times eight operands, 64 rows in all, with no empty rows
        ' inside the group.
        opcode_CB(96, 0) = "BIT" : opcode_CB(96, 1) = "4,B" : opcode_CB(96, 2) = "0" : opcode_CB(96, 3) = "2" : opcode_CB(96, 4) = "0" 'CB60
        opcode_CB(97, 0) = "BIT" : opcode_CB(97, 1) = "4,C" : opcode_CB(97, 2) = "0" : opcode_CB(97, 3) = "2" : opcode_CB(97, 4) = "0" 'CB61
        opcode_CB(98, 0) = "BIT" : opcode_CB(98, 1) = "4,D" : opcode_CB(98, 2) = "0" : opcode_CB(98, 3) = "2" : opcode_CB(98, 4) = "0" 'CB62
        opcode_CB(99, 0) = "BIT" : opcode_CB(99, 1) = "4,E" : opcode_CB(99, 2) = "0" : opcode_CB(99, 3) = "2" : opcode_CB(99, 4) = "0" 'CB63
        opcode_CB(100, 0) = "BIT" : opcode_CB(100, 1) = "4,H" : opcode_CB(100, 2) = "0" : opcode_CB(100, 3) = "2" : opcode_CB(100, 4) = "0" 'CB64
        opcode_CB(101, 0) = "BIT" : opcode_CB(101, 1) = "4,L" : opcode_CB(101, 2) = "0" : opcode_CB(101, 3) = "2" : opcode_CB(101, 4) = "0" 'CB65
        opcode_CB(102, 0) = "BIT" : opcode_CB(102, 1) = "4,(HL)" : opcode_CB(102, 2) = "0" : opcode_CB(102, 3) = "2" : opcode_CB(102, 4) = "0" 'CB66
        opcode_CB(103, 0) = "BIT" : opcode_CB(103, 1) = "4,A" : opcode_CB(103, 2) = "0" : opcode_CB(103, 3) = "2" : opcode_CB(103, 4) = "0" 'CB67
        opcode_CB(104, 0) = "BIT" : opcode_CB(104, 1) = "5,B" : opcode_CB(104, 2) = "0" : opcode_CB(104, 3) = "2" : opcode_CB(104, 4) = "0" 'CB68
        opcode_CB(105, 0) = "BIT" : opcode_CB(105, 1) = "5,C" : opcode_CB(105, 2) = "0" : opcode_CB(105, 3) = "2" : opcode_CB(105, 4) = "0" 'CB69
        opcode_CB(106, 0) = "BIT" : opcode_CB(106, 1) = "5,D" : opcode_CB(106, 2) = "0" : opcode_CB(106, 3) = "2" : opcode_CB(106, 4) = "0" 'CB6A
        opcode_CB(107, 0) = "BIT" : opcode_CB(107, 1) = "5,E" : opcode_CB(107, 2) = "0" : opcode_CB(107, 3) = "2" : opcode_CB(107, 4) = "0" 'CB6B
        opcode_CB(108, 0) = "BIT" : opcode_CB(108, 1) = "5,H" : opcode_CB(108, 2) = "0" : opcode_CB(108, 3) = "2" : opcode_CB(108, 4) = "0" 'CB6C
        opcode_CB(109, 0) = "BIT" : opcode_CB(109, 1) = "5,L" : opcode_CB(109, 2) = "0" : opcode_CB(109, 3) = "2" : opcode_CB(109, 4) = "0" 'CB6D
        opcode_CB(110, 0) = "BIT" : opcode_CB(110, 1) = "5,(HL)" : opcode_CB(110, 2) = "0" : opcode_CB(110, 3) = "2" : opcode_CB(110, 4) = "0" 'CB6E
        opcode_CB(111, 0) = "BIT" : opcode_CB(111, 1) = "5,A" : opcode_CB(111, 2) = "0" : opcode_CB(111, 3) = "2" : opcode_CB(111, 4) = "0" 'CB6F
        ' Row 112 is hex 70, binary 01 110 000, which gives bit 6 on B. Bits 3 to 5 equal 6 here,
        ' as they do in the empty rows 48 to 55, but the top bits 01 select the BIT group. The
        ' meaning of those three bits depends on the top two and must be read together with them.
        opcode_CB(112, 0) = "BIT" : opcode_CB(112, 1) = "6,B" : opcode_CB(112, 2) = "0" : opcode_CB(112, 3) = "2" : opcode_CB(112, 4) = "0" 'CB70
        opcode_CB(113, 0) = "BIT" : opcode_CB(113, 1) = "6,C" : opcode_CB(113, 2) = "0" : opcode_CB(113, 3) = "2" : opcode_CB(113, 4) = "0" 'CB71
        opcode_CB(114, 0) = "BIT" : opcode_CB(114, 1) = "6,D" : opcode_CB(114, 2) = "0" : opcode_CB(114, 3) = "2" : opcode_CB(114, 4) = "0" 'CB72
        opcode_CB(115, 0) = "BIT" : opcode_CB(115, 1) = "6,E" : opcode_CB(115, 2) = "0" : opcode_CB(115, 3) = "2" : opcode_CB(115, 4) = "0" 'CB73
        ' Row 126 is hex 7E, binary 01 111 110. Group 01 is BIT, bits 3 to 5 give bit 7 and bits 0
        ' to 2 give operand 6, hence BIT 7,(HL).
        opcode_CB(116, 0) = "BIT" : opcode_CB(116, 1) = "6,H" : opcode_CB(116, 2) = "0" : opcode_CB(116, 3) = "2" : opcode_CB(116, 4) = "0" 'CB74
        opcode_CB(117, 0) = "BIT" : opcode_CB(117, 1) = "6,L" : opcode_CB(117, 2) = "0" : opcode_CB(117, 3) = "2" : opcode_CB(117, 4) = "0" 'CB75
        opcode_CB(118, 0) = "BIT" : opcode_CB(118, 1) = "6,(HL)" : opcode_CB(118, 2) = "0" : opcode_CB(118, 3) = "2" : opcode_CB(118, 4) = "0" 'CB76
        opcode_CB(119, 0) = "BIT" : opcode_CB(119, 1) = "6,A" : opcode_CB(119, 2) = "0" : opcode_CB(119, 3) = "2" : opcode_CB(119, 4) = "0" 'CB77
        ' Row 120 is hex 78, binary 01 111 000, the first row for bit 7, the highest bit number
        ' three bits can give. The BIT group ends at row 127. After that the index reaches 128 and
        ' its top two bits become 10.
        opcode_CB(120, 0) = "BIT" : opcode_CB(120, 1) = "7,B" : opcode_CB(120, 2) = "0" : opcode_CB(120, 3) = "2" : opcode_CB(120, 4) = "0" 'CB78
        opcode_CB(121, 0) = "BIT" : opcode_CB(121, 1) = "7,C" : opcode_CB(121, 2) = "0" : opcode_CB(121, 3) = "2" : opcode_CB(121, 4) = "0" 'CB79
        opcode_CB(122, 0) = "BIT" : opcode_CB(122, 1) = "7,D" : opcode_CB(122, 2) = "0" : opcode_CB(122, 3) = "2" : opcode_CB(122, 4) = "0" 'CB7A
        opcode_CB(123, 0) = "BIT" : opcode_CB(123, 1) = "7,E" : opcode_CB(123, 2) = "0" : opcode_CB(123, 3) = "2" : opcode_CB(123, 4) = "0" 'CB7B
        opcode_CB(124, 0) = "BIT" : opcode_CB(124, 1) = "7,H" : opcode_CB(124, 2) = "0" : opcode_CB(124, 3) = "2" : opcode_CB(124, 4) = "0" 'CB7C
        opcode_CB(125, 0) = "BIT" : opcode_CB(125, 1) = "7,L" : opcode_CB(125, 2) = "0" : opcode_CB(125, 3) = "2" : opcode_CB(125, 4) = "0" 'CB7D
        opcode_CB(126, 0) = "BIT" : opcode_CB(126, 1) = "7,(HL)" : opcode_CB(126, 2) = "0" : opcode_CB(126, 3) = "2" : opcode_CB(126, 4) = "0" 'CB7E
        ' Row 127 is hex 7F, binary 01 111 111, the last BIT row: bit 7 on operand 7 (A). In all
        ' 64 BIT rows, column 1 begins with a single digit from 0 to 7 followed by a comma. The
        ' bit number can therefore be read as the first character of the string.
        opcode_CB(127, 0) = "BIT" : opcode_CB(127, 1) = "7,A" : opcode_CB(127, 2) = "0" : opcode_CB(127, 3) = "2" : opcode_CB(127, 4) = "0" 'CB7F
        ' RES repeats the BIT layout with top bits 10, so each RES row sits exactly 64 after the
        ' BIT row with the same operand text. Row 70 is BIT 0,(HL) and row 134 is RES 0,(HL).
        opcode_CB(128, 0) = "RES" : opcode_CB(128, 1) = "0,B" : opcode_CB(128, 2) = "0" : opcode_CB(128, 3) = "2" : opcode_CB(128, 4) = "0" 'CB80
        ' Row 129 is hex 81, binary 10 000 001, which gives RES with bit 0 and operand C. For RES
        ' the bit number is (index - 128) \ 8 and the operand is index Mod 8. Here (129 - 128) \ 8
        ' = 0 and 129 Mod 8 = 1.
        opcode_CB(129, 0) = "RES" : opcode_CB(129, 1) = "0,C" : opcode_CB(129, 2) = "0" : opcode_CB(129, 3) = "2" : opcode_CB(129, 4) = "0" 'CB81
        opcode_CB(130, 0) = "RES" : opcode_CB(130, 1) = "0,D" : opcode_CB(130, 2) = "0" : opcode_CB(130, 3) = "2" : opcode_CB(130, 4) = "0" 'CB82
        opcode_CB(131, 0) = "RES" : opcode_CB(131, 1) = "0,E" : opcode_CB(131, 2) = "0" : opcode_CB(131, 3) = "2" : opcode_CB(131, 4) = "0" 'CB83
        opcode_CB(132, 0) = "RES" : opcode_CB(132, 1) = "0,H" : opcode_CB(132, 2) = "0" : opcode_CB(132, 3) = "2" : opcode_CB(132, 4) = "0" 'CB84
        opcode_CB(133, 0) = "RES" : opcode_CB(133, 1) = "0,L" : opcode_CB(133, 2) = "0" : opcode_CB(133, 3) = "2" : opcode_CB(133, 4) = "0" 'CB85
        opcode_CB(134, 0) = "RES" : opcode_CB(134, 1) = "0,(HL)" : opcode_CB(134, 2) = "0" : opcode_CB(134, 3) = "2" : opcode_CB(134, 4) = "0" 'CB86
        opcode_CB(135, 0) = "RES" : opcode_CB(135, 1) = "0,A" : opcode_CB(135, 2) = "0" : opcode_CB(135, 3) = "2" : opcode_CB(135, 4) = "0" 'CB87
        ' Row 136 is hex 88, binary 10 001 000: bit 1 on B. Column 1 here is identical to column 1
        ' at row 72, exactly 64 rows earlier, and only column 0 differs. A change to the operand
        ' text in one group has to be repeated in the other two to keep the groups matching.
        opcode_CB(136, 0) = "RES" : opcode_CB(136, 1) = "1,B" : opcode_CB(136, 2) = "0" : opcode_CB(136, 3) = "2" : opcode_CB(136, 4) = "0" 'CB88
        opcode_CB(137, 0) = "RES" : opcode_CB(137, 1) = "1,C" : opcode_CB(137, 2) = "0" : opcode_CB(137, 3) = "2" : opcode_CB(137, 4) = "0" 'CB89
        opcode_CB(138, 0) = "RES" : opcode_CB(138, 1) = "1,D" : opcode_CB(138, 2) = "0" : opcode_CB(138, 3) = "2" : opcode_CB(138, 4) = "0" 'CB8A
        opcode_CB(139, 0) = "RES" : opcode_CB(139, 1) = "1,E" : opcode_CB(139, 2) = "0" : opcode_CB(139, 3) = "2" : opcode_CB(139, 4) = "0" 'CB8B
        opcode_CB(140, 0) = "RES" : opcode_CB(140, 1) = "1,H" : opcode_CB(140, 2) = "0" : opcode_CB(140, 3) = "2" : opcode_CB(140, 4) = "0" 'CB8C
        opcode_CB(141, 0) = "RES" : opcode_CB(141, 1) = "1,L" : opcode_CB(141, 2) = "0" : opcode_CB(141, 3) = "2" : opcode_CB(141, 4) = "0" 'CB8D
        opcode_CB(142, 0) = "RES" : opcode_CB(142, 1) = "1,(HL)" : opcode_CB(142, 2) = "0" : opcode_CB(142, 3) = "2" : opcode_CB(142, 4) = "0" 'CB8E
        opcode_CB(143, 0) = "RES" : opcode_CB(143, 1) = "1,A" : opcode_CB(143, 2) = "0" : opcode_CB(143, 3) = "2" : opcode_CB(143, 4) = "0" 'CB8F
        opcode_CB(144, 0) = "RES" : opcode_CB(144, 1) = "2,B" : opcode_CB(144, 2) = "0" : opcode_CB(144, 3) = "2" : opcode_CB(144, 4) = "0" 'CB90
        opcode_CB(145, 0) = "RES" : opcode_CB(145, 1) = "2,C" : opcode_CB(145, 2) = "0" : opcode_CB(145, 3) = "2" : opcode_CB(145, 4) = "0" 'CB91
        opcode_CB(146, 0) = "RES" : opcode_CB(146, 1) = "2,D" : opcode_CB(146, 2) = "0" : opcode_CB(146, 3) = "2" : opcode_CB(146, 4) = "0" 'CB92
        opcode_CB(147, 0) = "RES" : opcode_CB(147, 1) = "2,E" : opcode_CB(147, 2) = "0" : opcode_CB(147, 3) = "2" : opcode_CB(147, 4) = "0" 'CB93
        opcode_CB(148, 0) = "RES" : opcode_CB(148, 1) = "2,H" : opcode_CB(148, 2) = "0" : opcode_CB(148, 3) = "2" : opcode_CB(148, 4) = "0" 'CB94
        opcode_CB(149, 0) = "RES" : opcode_CB(149, 1) = "2,L" : opcode_CB(149, 2) = "0" : opcode_CB(149, 3) = "2" : opcode_CB(149, 4) = "0" 'CB95
        opcode_CB(150, 0) = "RES" : opcode_CB(150, 1) = "2,(HL)" : opcode_CB(150, 2) = "0" : opcode_CB(150, 3) = "2" : opcode_CB(150, 4) = "0" 'CB96
        opcode_CB(151, 0) = "RES" : opcode_CB(151, 1) = "2,A" : opcode_CB(151, 2) = "0" : opcode_CB(151, 3) = "2" : opcode_CB(151, 4) = "0" 'CB97
        opcode_CB(152, 0) = "RES" : opcode_CB(152, 1) = "3,B" : opcode_CB(152, 2) = "0" : opcode_CB(152, 3) = "2" : opcode_CB(152, 4) = "0" 'CB98
        opcode_CB(153, 0) = "RES" : opcode_CB(153, 1) = "3,C" : opcode_CB(153, 2) = "0" : opcode_CB(153, 3) = "2" : opcode_CB(153, 4) = "0" 'CB99
        opcode_CB(154, 0) = "RES" : opcode_CB(154, 1) = "3,D" : opcode_CB(154, 2) = "0" : opcode_CB(154, 3) = "2" : opcode_CB(154, 4) = "0" 'CB9A
        opcode_CB(155, 0) = "RES" : opcode_CB(155, 1) = "3,E" : opcode_CB(155, 2) = "0" : opcode_CB(155, 3) = "2" : opcode_CB(155, 4) = "0" 'CB9B
        opcode_CB(156, 0) = "RES" : opcode_CB(156, 1) = "3,H" : opcode_CB(156, 2) = "0" : opcode_CB(156, 3) = "2" : opcode_CB(156, 4) = "0" 'CB9C
        opcode_CB(157, 0) = "RES" : opcode_CB(157, 1) = "3,L" : opcode_CB(157, 2) = "0" : opcode_CB(157, 3) = "2" : opcode_CB(157, 4) = "0" 'CB9D
        opcode_CB(158, 0) = "RES" : opcode_CB(158, 1) = "3,(HL)" : opcode_CB(158, 2) = "0" : opcode_CB(158, 3) = "2" : opcode_CB(158, 4) = "0" 'CB9E
        opcode_CB(159, 0) = "RES" : opcode_CB(159, 1) = "3,A" : opcode_CB(159, 2) = "0" : opcode_CB(159, 3) = "2" : opcode_CB(159, 4) = "0" 'CB9F
        ' Row 160 is hex A0, binary 10 100 000: bit 4 on B. Subtracting 128 leaves 32, and 32 \ 8
        ' = 4, the digit in "4,B". Row 96 is the matching BIT row, 64 rows earlier.
        opcode_CB(160, 0) = "RES" : opcode_CB(160, 1) = "4,B" : opcode_CB(160, 2) = "0" : opcode_CB(160, 3) = "2" : opcode_CB(160, 4) = "0" 'CBA0
        opcode_CB(161, 0) = "RES" : opcode_CB(161, 1) = "4,C" : opcode_CB(161, 2) = "0" : opcode_CB(161, 3) = "2" : opcode_CB(161, 4) = "0" 'CBA1
        opcode_CB(162, 0) = "RES" : opcode_CB(162, 1) = "4,D" : opcode_CB(162, 2) = "0" : opcode_CB(162, 3) = "2" : opcode_CB(162, 4) = "0" 'CBA2
        opcode_CB(163, 0) = "RES" : opcode_CB(163, 1) = "4,E" : opcode_CB(163, 2) = "0" : opcode_CB(163, 3) = "2" : opcode_CB(163, 4) = "0" 'CBA3
        opcode_CB(164, 0) = "RES" : opcode_CB(164, 1) = "4,H" : opcode_CB(164, 2) = "0" : opcode_CB(164, 3) = "2" : opcode_CB(164, 4) = "0" 'CBA4
        opcode_CB(165, 0) = "RES" : opcode_CB(165, 1) = "4,L" : opcode_CB(165, 2) = "0" : opcode_CB(165, 3) = "2" : opcode_CB(165, 4) = "0" 'CBA5
        opcode_CB(166, 0) = "RES" : opcode_CB(166, 1) = "4,(HL)" : opcode_CB(166, 2) = "0" : opcode_CB(166, 3) = "2" : opcode_CB(166, 4) = "0" 'CBA6
        opcode_CB(167, 0) = "RES" : opcode_CB(167, 1) = "4,A" : opcode_CB(167, 2) = "0" : opcode_CB(167, 3) = "2" : opcode_CB(167, 4) = "0" 'CBA7
        opcode_CB(168, 0) = "RES" : opcode_CB(168, 1) = "5,B" : opcode_CB(168, 2) = "0" : opcode_CB(168, 3) = "2" : opcode_CB(168, 4) = "0" 'CBA8
        opcode_CB(169, 0) = "RES" : opcode_CB(169, 1) = "5,C" : opcode_CB(169, 2) = "0" : opcode_CB(169, 3) = "2" : opcode_CB(169, 4) = "0" 'CBA9
        opcode_CB(170, 0) = "RES" : opcode_CB(170, 1) = "5,D" : opcode_CB(170, 2) = "0" : opcode_CB(170, 3) = "2" : opcode_CB(170, 4) = "0" 'CBAA
        opcode_CB(171, 0) = "RES" : opcode_CB(171, 1) = "5,E" : opcode_CB(171, 2) = "0" : opcode_CB(171, 3) = "2" : opcode_CB(171, 4) = "0" 'CBAB
        opcode_CB(172, 0) = "RES" : opcode_CB(172, 1) = "5,H" : opcode_CB(172, 2) = "0" : opcode_CB(172, 3) = "2" : opcode_CB(172, 4) = "0" 'CBAC
        opcode_CB(173, 0) = "RES" : opcode_CB(173, 1) = "5,L" : opcode_CB(173, 2) = "0" : opcode_CB(173, 3) = "2" : opcode_CB(173, 4) = "0" 'CBAD
        opcode_CB(174, 0) = "RES" : opcode_CB(174, 1) = "5,(HL)" : opcode_CB(174, 2) = "0" : opcode_CB(174, 3) = "2" : opcode_CB(174, 4) = "0" 'CBAE
        opcode_CB(175, 0) = "RES" : opcode_CB(175, 1) = "5,A" : opcode_CB(175, 2) = "0" : opcode_CB(175, 3) = "2" : opcode_CB(175, 4) = "0" 'CBAF
        opcode_CB(176, 0) = "RES" : opcode_CB(176, 1) = "6,B" : opcode_CB(176, 2) = "0" : opcode_CB(176, 3) = "2" : opcode_CB(176, 4) = "0" 'CBB0
        opcode_CB(177, 0) = "RES" : opcode_CB(177, 1) = "6,C" : opcode_CB(177, 2) = "0" : opcode_CB(177, 3) = "2" : opcode_CB(177, 4) = "0" 'CBB1
        opcode_CB(178, 0) = "RES" : opcode_CB(178, 1) = "6,D" : opcode_CB(178, 2) = "0" : opcode_CB(178, 3) = "2" : opcode_CB(178, 4) = "0" 'CBB2
        opcode_CB(179, 0) = "RES" : opcode_CB(179, 1) = "6,E" : opcode_CB(179, 2) = "0" : opcode_CB(179, 3) = "2" : opcode_CB(179, 4) = "0" 'CBB3
        opcode_CB(180, 0) = "RES" : opcode_CB(180, 1) = "6,H" : opcode_CB(180, 2) = "0" : opcode_CB(180, 3) = "2" : opcode_CB(180, 4) = "0" 'CBB4
        opcode_CB(181, 0) = "RES" : opcode_CB(181, 1) = "6,L" : opcode_CB(181, 2) = "0" : opcode_CB(181, 3) = "2" : opcode_CB(181, 4) = "0" 'CBB5
        opcode_CB(182, 0) = "RES" : opcode_CB(182, 1) = "6,(HL)" : opcode_CB(182, 2) = "0" : opcode_CB(182, 3) = "2" : opcode_CB(182, 4) = "0" 'CBB6
        opcode_CB(183, 0) = "RES" : opcode_CB(183, 1) = "6,A" : opcode_CB(183, 2) = "0" : opcode_CB(183, 3) = "2" : opcode_CB(183, 4) = "0" 'CBB7
        ' Row 184 is hex B8, binary 10 111 000, the first RES row for bit 7. Like BIT, the RES
        ' group fills all 64 rows from 128 to 191 with no empty rows.
        opcode_CB(184, 0) = "RES" : opcode_CB(184, 1) = "7,B" : opcode_CB(184, 2) = "0" : opcode_CB(184, 3) = "2" : opcode_CB(184, 4) = "0" 'CBB8
        opcode_CB(185, 0) = "RES" : opcode_CB(185, 1) = "7,C" : opcode_CB(185, 2) = "0" : opcode_CB(185, 3) = "2" : opcode_CB(185, 4) = "0" 'CBB9
        opcode_CB(186, 0) = "RES" : opcode_CB(186, 1) = "7,D" : opcode_CB(186, 2) = "0" : opcode_CB(186, 3) = "2" : opcode_CB(186, 4) = "0" 'CBBA
        opcode_CB(187, 0) = "RES" : opcode_CB(187, 1) = "7,E" : opcode_CB(187, 2) = "0" : opcode_CB(187, 3) = "2" : opcode_CB(187, 4) = "0" 'CBBB
        opcode_CB(188, 0) = "RES" : opcode_CB(188, 1) = "7,H" : opcode_CB(188, 2) = "0" : opcode_CB(188, 3) = "2" : opcode_CB(188, 4) = "0" 'CBBC
        opcode_CB(189, 0) = "RES" : opcode_CB(189, 1) = "7,L" : opcode_CB(189, 2) = "0" : opcode_CB(189, 3) = "2" : opcode_CB(189, 4) = "0" 'CBBD
        opcode_CB(190, 0) = "RES" : opcode_CB(190, 1) = "7,(HL)" : opcode_CB(190, 2) = "0" : opcode_CB(190, 3) = "2" : opcode_CB(190, 4) = "0" 'CBBE
        ' Row 191 is hex BF, binary 10 111 111. It is the last RES row and the last row whose top
        ' two bits are 10; the row after it starts the SET group.
        opcode_CB(191, 0) = "RES" : opcode_CB(191, 1) = "7,A" : opcode_CB(191, 2) = "0" : opcode_CB(191, 3) = "2" : opcode_CB(191, 4) = "0" 'CBBF
        ' SET rows sit 128 after the matching BIT rows and 64 after the RES rows. Row 198 is hex
        ' C6, binary 11 000 110, which gives SET 0,(HL).
        opcode_CB(192, 0) = "SET" : opcode_CB(192, 1) = "0,B" : opcode_CB(192, 2) = "0" : opcode_CB(192, 3) = "2" : opcode_CB(192, 4) = "0" 'CBC0
        ' Row 193 is hex C1, binary 11 000 001: SET with bit 0 on C. For SET the bit number is
        ' (index - 192) \ 8, so (193 - 192) \ 8 = 0. The operand is 193 Mod 8 = 1, the second
        ' place in the order.
        opcode_CB(193, 0) = "SET" : opcode_CB(193, 1) = "0,C" : opcode_CB(193, 2) = "0" : opcode_CB(193, 3) = "2" : opcode_CB(193, 4) = "0" 'CBC1
        opcode_CB(194, 0) = "SET" : opcode_CB(194, 1) = "0,D" : opcode_CB(194, 2) = "0" : opcode_CB(194, 3) = "2" : opcode_CB(194, 4) = "0" 'CBC2
        opcode_CB(195, 0) = "SET" : opcode_CB(195, 1) = "0,E" : opcode_CB(195, 2) = "0" : opcode_CB(195, 3) = "2" : opcode_CB(195, 4) = "0" 'CBC3
        opcode_CB(196, 0) = "SET" : opcode_CB(196, 1) = "0,H" : opcode_CB(196, 2) = "0" : opcode_CB(196, 3) = "2" : opcode_CB(196, 4) = "0" 'CBC4
        opcode_CB(197, 0) = "SET" : opcode_CB(197, 1) = "0,L" : opcode_CB(197, 2) = "0" : opcode_CB(197, 3) = "2" : opcode_CB(197, 4) = "0" 'CBC5
        opcode_CB(198, 0) = "SET" : opcode_CB(198, 1) = "0,(HL)" : opcode_CB(198, 2) = "0" : opcode_CB(198, 3) = "2" : opcode_CB(198, 4) = "0" 'CBC6
        opcode_CB(199, 0) = "SET" : opcode_CB(199, 1) = "0,A" : opcode_CB(199, 2) = "0" : opcode_CB(199, 3) = "2" : opcode_CB(199, 4) = "0" 'CBC7
        ' Row 200 is hex C8, binary 11 001 000, giving SET 1,B. Row 136 holds RES 1,B and row 72
        ' holds BIT 1,B, so the three rows for one operand text lie 64 apart. Index Mod 64 gives
        ' the same value, 8, for all three.
        opcode_CB(200, 0) = "SET" : opcode_CB(200, 1) = "1,B" : opcode_CB(200, 2) = "0" : opcode_CB(200, 3) = "2" : opcode_CB(200, 4) = "0" 'CBC8
        opcode_CB(201, 0) = "SET" : opcode_CB(201, 1) = "1,C" : opcode_CB(201, 2) = "0" : opcode_CB(201, 3) = "2" : opcode_CB(201, 4) = "0" 'CBC9
        opcode_CB(202, 0) = "SET" : opcode_CB(202, 1) = "1,D" : opcode_CB(202, 2) = "0" : opcode_CB(202, 3) = "2" : opcode_CB(202, 4) = "0" 'CBCA
        opcode_CB(203, 0) = "SET" : opcode_CB(203, 1) = "1,E" : opcode_CB(203, 2) = "0" : opcode_CB(203, 3) = "2" : opcode_CB(203, 4) = "0" 'CBCB
        opcode_CB(204, 0) = "SET" : opcode_CB(204, 1) = "1,H" : opcode_CB(204, 2) = "0" : opcode_CB(204, 3) = "2" : opcode_CB(204, 4) = "0" 'CBCC
        opcode_CB(205, 0) = "SET" : opcode_CB(205, 1) = "1,L" : opcode_CB(205, 2) = "0" : opcode_CB(205, 3) = "2" : opcode_CB(205, 4) = "0" 'CBCD
        opcode_CB(206, 0) = "SET" : opcode_CB(206, 1) = "1,(HL)" : opcode_CB(206, 2) = "0" : opcode_CB(206, 3) = "2" : opcode_CB(206, 4) = "0" 'CBCE
        opcode_CB(207, 0) = "SET" : opcode_CB(207, 1) = "1,A" : opcode_CB(207, 2) = "0" : opcode_CB(207, 3) = "2" : opcode_CB(207, 4) = "0" 'CBCF
        opcode_CB(208, 0) = "SET" : opcode_CB(208, 1) = "2,B" : opcode_CB(208, 2) = "0" : opcode_CB(208, 3) = "2" : opcode_CB(208, 4) = "0" 'CBD0
        opcode_CB(209, 0) = "SET" : opcode_CB(209, 1) = "2,C" : opcode_CB(209, 2) = "0" : opcode_CB(209, 3) = "2" : opcode_CB(209, 4) = "0" 'CBD1
        opcode_CB(210, 0) = "SET" : opcode_CB(210, 1) = "2,D" : opcode_CB(210, 2) = "0" : opcode_CB(210, 3) = "2" : opcode_CB(210, 4) = "0" 'CBD2
        opcode_CB(211, 0) = "SET" : opcode_CB(211, 1) = "2,E" : opcode_CB(211, 2) = "0" : opcode_CB(211, 3) = "2" : opcode_CB(211, 4) = "0" 'CBD3
        opcode_CB(212, 0) = "SET" : opcode_CB(212, 1) = "2,H" : opcode_CB(212, 2) = "0" : opcode_CB(212, 3) = "2" : opcode_CB(212, 4) = "0" 'CBD4
        opcode_CB(213, 0) = "SET" : opcode_CB(213, 1) = "2,L" : opcode_CB(213, 2) = "0" : opcode_CB(213, 3) = "2" : opcode_CB(213, 4) = "0" 'CBD5
        opcode_CB(214, 0) = "SET" : opcode_CB(214, 1) = "2,(HL)" : opcode_CB(214, 2) = "0" : opcode_CB(214, 3) = "2" : opcode_CB(214, 4) = "0" 'CBD6
        opcode_CB(215, 0) = "SET" : opcode_CB(215, 1) = "2,A" : opcode_CB(215, 2) = "0" : opcode_CB(215, 3) = "2" : opcode_CB(215, 4) = "0" 'CBD7
        ' Row 216 is hex D8, binary 11 011 000: bit 3 on B. In the SET group, index Mod 64 runs
        ' from 0 to 63 just as it does in the BIT and RES groups. So (index Mod 64) \ 8 gives the
        ' bit number in all three groups at once: here 216 Mod 64 = 24 and 24 \ 8 = 3.
        opcode_CB(216, 0) = "SET" : opcode_CB(216, 1) = "3,B" : opcode_CB(216, 2) = "0" : opcode_CB(216, 3) = "2" : opcode_CB(216, 4) = "0" 'CBD8
        opcode_CB(217, 0) = "SET" : opcode_CB(217, 1) = "3,C" : opcode_CB(217, 2) = "0" : opcode_CB(217, 3) = "2" : opcode_CB(217, 4) = "0" 'CBD9
        opcode_CB(218, 0) = "SET" : opcode_CB(218, 1) = "3,D" : opcode_CB(218, 2) = "0" : opcode_CB(218, 3) = "2" : opcode_CB(218, 4) = "0" 'CBDA
        opcode_CB(219, 0) = "SET" : opcode_CB(219, 1) = "3,E" : opcode_CB(219, 2) = "0" : opcode_CB(219, 3) = "2" : opcode_CB(219, 4) = "0" 'CBDB
        opcode_CB(220, 0) = "SET" : opcode_CB(220, 1) = "3,H" : opcode_CB(220, 2) = "0" : opcode_CB(220, 3) = "2" : opcode_CB(220, 4) = "0" 'CBDC
        opcode_CB(221, 0) = "SET" : opcode_CB(221, 1) = "3,L" : opcode_CB(221, 2) = "0" : opcode_CB(221, 3) = "2" : opcode_CB(221, 4) = "0" 'CBDD
        opcode_CB(222, 0) = "SET" : opcode_CB(222, 1) = "3,(HL)" : opcode_CB(222, 2) = "0" : opcode_CB(222, 3) = "2" : opcode_CB(222, 4) = "0" 'CBDE
        opcode_CB(223, 0) = "SET" : opcode_CB(223, 1) = "3,A" : opcode_CB(223, 2) = "0" : opcode_CB(223, 3) = "2" : opcode_CB(223, 4) = "0" 'CBDF
        ' Row 224 is hex E0, binary 11 100 000, bit 4 on B. Rows 192 to 255 are the 64 SET rows,
        ' the last group. Together with rows 64 to 191 they make 192 rows whose column 0 is BIT,
        ' RES or SET and whose column 1 always carries a bit number.
        opcode_CB(224, 0) = "SET" : opcode_CB(224, 1) = "4,B" : opcode_CB(224, 2) = "0" : opcode_CB(224, 3) = "2" : opcode_CB(224, 4) = "0" 'CBE0
        opcode_CB(225, 0) = "SET" : opcode_CB(225, 1) = "4,C" : opcode_CB(225, 2) = "0" : opcode_CB(225, 3) = "2" : opcode_CB(225, 4) = "0" 'CBE1
        opcode_CB(226, 0) = "SET" : opcode_CB(226, 1) = "4,D" : opcode_CB(226, 2) = "0" : opcode_CB(226, 3) = "2" : opcode_CB(226, 4) = "0" 'CBE2
        opcode_CB(227, 0) = "SET" : opcode_CB(227, 1) = "4,E" : opcode_CB(227, 2) = "0" : opcode_CB(227, 3) = "2" : opcode_CB(227, 4) = "0" 'CBE3
        opcode_CB(228, 0) = "SET" : opcode_CB(228, 1) = "4,H" : opcode_CB(228, 2) = "0" : opcode_CB(228, 3) = "2" : opcode_CB(228, 4) = "0" 'CBE4
        opcode_CB(229, 0) = "SET" : opcode_CB(229, 1) = "4,L" : opcode_CB(229, 2) = "0" : opcode_CB(229, 3) = "2" : opcode_CB(229, 4) = "0" 'CBE5
        opcode_CB(230, 0) = "SET" : opcode_CB(230, 1) = "4,(HL)" : opcode_CB(230, 2) = "0" : opcode_CB(230, 3) = "2" : opcode_CB(230, 4) = "0" 'CBE6
        opcode_CB(231, 0) = "SET" : opcode_CB(231, 1) = "4,A" : opcode_CB(231, 2) = "0" : opcode_CB(231, 3) = "2" : opcode_CB(231, 4) = "0" 'CBE7
        opcode_CB(232, 0) = "SET" : opcode_CB(232, 1) = "5,B" : opcode_CB(232, 2) = "0" : opcode_CB(232, 3) = "2" : opcode_CB(232, 4) = "0" 'CBE8
        opcode_CB(233, 0) = "SET" : opcode_CB(233, 1) = "5,C" : opcode_CB(233, 2) = "0" : opcode_CB(233, 3) = "2" : opcode_CB(233, 4) = "0" 'CBE9
        opcode_CB(234, 0) = "SET" : opcode_CB(234, 1) = "5,D" : opcode_CB(234, 2) = "0" : opcode_CB(234, 3) = "2" : opcode_CB(234, 4) = "0" 'CBEA
        opcode_CB(235, 0) = "SET" : opcode_CB(235, 1) = "5,E" : opcode_CB(235, 2) = "0" : opcode_CB(235, 3) = "2" : opcode_CB(235, 4) = "0" 'CBEB
        opcode_CB(236, 0) = "SET" : opcode_CB(236, 1) = "5,H" : opcode_CB(236, 2) = "0" : opcode_CB(236, 3) = "2" : opcode_CB(236, 4) = "0" 'CBEC
        opcode_CB(237, 0) = "SET" : opcode_CB(237, 1) = "5,L" : opcode_CB(237, 2) = "0" : opcode_CB(237, 3) = "2" : opcode_CB(237, 4) = "0" 'CBED
        opcode_CB(238, 0) = "SET" : opcode_CB(238, 1) = "5,(HL)" : opcode_CB(238, 2) = "0" : opcode_CB(238, 3) = "2" : opcode_CB(238, 4) = "0" 'CBEE
        opcode_CB(239, 0) = "SET" : opcode_CB(239, 1) = "5,A" : opcode_CB(239, 2) = "0" : opcode_CB(239, 3) = "2" : opcode_CB(239, 4) = "0" 'CBEF
        ' Row 240 is hex F0, binary 11 110 000: SET 6,B. The row for any SET form is 192 + 8 × bit
        ' + operand position, for example 192 + 8 × 6 + 0 = 240. The remaining rows, 240 to 255,
        ' cover bits 6 and 7.
        opcode_CB(240, 0) = "SET" : opcode_CB(240, 1) = "6,B" : opcode_CB(240, 2) = "0" : opcode_CB(240, 3) = "2" : opcode_CB(240, 4) = "0" 'CBF0
        opcode_CB(241, 0) = "SET" : opcode_CB(241, 1) = "6,C" : opcode_CB(241, 2) = "0" : opcode_CB(241, 3) = "2" : opcode_CB(241, 4) = "0" 'CBF1
        opcode_CB(242, 0) = "SET" : opcode_CB(242, 1) = "6,D" : opcode_CB(242, 2) = "0" : opcode_CB(242, 3) = "2" : opcode_CB(242, 4) = "0" 'CBF2
        opcode_CB(243, 0) = "SET" : opcode_CB(243, 1) = "6,E" : opcode_CB(243, 2) = "0" : opcode_CB(243, 3) = "2" : opcode_CB(243, 4) = "0" 'CBF3
        opcode_CB(244, 0) = "SET" : opcode_CB(244, 1) = "6,H" : opcode_CB(244, 2) = "0" : opcode_CB(244, 3) = "2" : opcode_CB(244, 4) = "0" 'CBF4
        opcode_CB(245, 0) = "SET" : opcode_CB(245, 1) = "6,L" : opcode_CB(245, 2) = "0" : opcode_CB(245, 3) = "2" : opcode_CB(245, 4) = "0" 'CBF5
        opcode_CB(246, 0) = "SET" : opcode_CB(246, 1) = "6,(HL)" : opcode_CB(246, 2) = "0" : opcode_CB(246, 3) = "2" : opcode_CB(246, 4) = "0" 'CBF6
        opcode_CB(247, 0) = "SET" : opcode_CB(247, 1) = "6,A" : opcode_CB(247, 2) = "0" : opcode_CB(247, 3) = "2" : opcode_CB(247, 4) = "0" 'CBF7
        ' Row 248 is hex F8, binary 11 111 000, the first row for SET with bit 7. By the same
        ' formula, 192 + 8 × 7 + 0 = 248, and 248 + 6 = 254 is the row for SET 7,(HL).
        opcode_CB(248, 0) = "SET" : opcode_CB(248, 1) = "7,B" : opcode_CB(248, 2) = "0" : opcode_CB(248, 3) = "2" : opcode_CB(248, 4) = "0" 'CBF8
        opcode_CB(249, 0) = "SET" : opcode_CB(249, 1) = "7,C" : opcode_CB(249, 2) = "0" : opcode_CB(249, 3) = "2" : opcode_CB(249, 4) = "0" 'CBF9
        opcode_CB(250, 0) = "SET" : opcode_CB(250, 1) = "7,D" : opcode_CB(250, 2) = "0" : opcode_CB(250, 3) = "2" : opcode_CB(250, 4) = "0" 'CBFA
        opcode_CB(251, 0) = "SET" : opcode_CB(251, 1) = "7,E" : opcode_CB(251, 2) = "0" : opcode_CB(251, 3) = "2" : opcode_CB(251, 4) = "0" 'CBFB
        opcode_CB(252, 0) = "SET" : opcode_CB(252, 1) = "7,H" : opcode_CB(252, 2) = "0" : opcode_CB(252, 3) = "2" : opcode_CB(252, 4) = "0" 'CBFC
        opcode_CB(253, 0) = "SET" : opcode_CB(253, 1) = "7,L" : opcode_CB(253, 2) = "0" : opcode_CB(253, 3) = "2" : opcode_CB(253, 4) = "0" 'CBFD
        ' Row 254 is hex FE, binary 11 111 110: group 11, bit 7 and operand 6, so the operand is
        ' "(HL)". It is the last row with a memory operand. Of the 32 rows whose index Mod 8 is 6,
        ' 31 carry "(HL)"; row 54 also has that position but is empty.
        opcode_CB(254, 0) = "SET" : opcode_CB(254, 1) = "7,(HL)" : opcode_CB(254, 2) = "0" : opcode_CB(254, 3) = "2" : opcode_CB(254, 4) = "0" 'CBFE
        ' Index 255 is the highest value a byte can take, so this is the last row. Any byte read
        ' after a CB prefix falls within 0 to 255 and has a row here.
        opcode_CB(255, 0) = "SET" : opcode_CB(255, 1) = "7,A" : opcode_CB(255, 2) = "0" : opcode_CB(255, 3) = "2" : opcode_CB(255, 4) = "0" 'CBFF
    End Sub

End Class
