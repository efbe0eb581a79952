' Fills the form's opcode lookup table with a text description of every one-byte instruction code
' from &H00 to &HFF, one row per code. Each row holds five strings: the mnemonic in column 0, an
' operand template in column 1, a small numeric code in column 2, the instruction length in bytes
' in column 3, and a second numeric code in column 4. Templates mark with '$' the spot where an
' operand value belongs and put '#' before immediate values, so a reader of the table must combine
' the template with the bytes that follow the opcode. The single method here only writes the
' table, so it has to run before any row is looked up.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes all five columns for each code in ascending order, with no loops or computation, so a
    ''' row can be corrected in place without affecting its neighbours. Every value is stored as a
    ''' string, including the counts, so a caller that uses a length or a code from columns 2 to 4
    ''' in address arithmetic has to convert it first, for example with CInt. Calling the method
    ''' again simply rewrites the same values.
    ''' </summary>
    Public Sub コード00FF()

        opcode(&H0, 0) = "NOP"
        ' Column 1 is the operand template; an empty string means the mnemonic is shown with no
        ' operand text at all, as for NOP here and for the rotate, flag, HALT, EXX, DI, EI and
        ' plain RET rows below.
        opcode(&H0, 1) = ""
        ' Column 2 takes the values 0 to 7 in this table, and it is 0 on exactly the rows whose
        ' length in column 3 is 1. Each nonzero value belongs to a family of rows, described where
        ' that family first appears.
        opcode(&H0, 2) = "0"
        ' Column 3 is the total byte count with the opcode included, always 1, 2 or 3 here.
        ' Stepping the address by this value reaches the next opcode: LD BC,#$ placed at &H8000
        ' occupies &H8000 to &H8002, and the next code is read at &H8003.
        opcode(&H0, 3) = "1"
        ' Column 4 is 0 on most rows. The only nonzero values are 3 on the four LD rr,#$ rows, 4
        ' and 5 on the direct-address stores and loads of HL and A, 2 on OUT and 1 on IN.
        opcode(&H0, 4) = "0"

        ' A 16-bit immediate load is three bytes long: the opcode, then the value with its low
        ' byte first. Column 2 is 2 here, the same value the absolute JP and CALL rows use. Column
        ' 4 is 3, which only this row and the loads at &H11, &H21 and &H31 carry, so column 4 is
        ' what tells these loads apart from the jumps.
        opcode(&H1, 0) = "LD"
        opcode(&H1, 1) = "BC,#$"
        opcode(&H1, 2) = "2"
        opcode(&H1, 3) = "3"
        opcode(&H1, 4) = "3"

        ' Register-indirect forms such as (BC) and (DE) take their address from a register pair,
        ' so they add no operand bytes and stay one byte long with 0 in columns 2 and 4.
        opcode(&H2, 0) = "LD"
        opcode(&H2, 1) = "(BC),A"
        opcode(&H2, 2) = "0"
        opcode(&H2, 3) = "1"
        opcode(&H2, 4) = "0"

        ' For the 16-bit forms whose low nibble is 1, 3, 9 or B, bits 5-4 select the pair in the
        ' order BC, DE, HL, SP. For example, &H2B = 0010 1011 gives pair 2, HL, so that row reads
        ' DEC HL.
        opcode(&H3, 0) = "INC"
        opcode(&H3, 1) = "BC"
        opcode(&H3, 2) = "0"
        opcode(&H3, 3) = "1"
        opcode(&H3, 4) = "0"

        ' For INC (low bits 100), DEC (101) and LD r,#$ (110), bits 5-3 select the 8-bit register
        ' in the order B, C, D, E, H, L, (HL), A. For example, &H35 = 00 110 101 gives index 6, so
        ' that row is DEC (HL).
        opcode(&H4, 0) = "INC"
        opcode(&H4, 1) = "B"
        opcode(&H4, 2) = "0"
        opcode(&H4, 3) = "1"
        opcode(&H4, 4) = "0"

        opcode(&H5, 0) = "DEC"
        opcode(&H5, 1) = "B"
        opcode(&H5, 2) = "0"
        opcode(&H5, 3) = "1"
        opcode(&H5, 4) = "0"

        ' 8-bit immediate forms are two bytes long, carry 1 in column 2 and 0 in column 4, and end
        ' their template in '#$'. Every two-byte row with a template ending in '#$' follows this
        ' pattern except IN at &HDB, including the accumulator arithmetic rows from &HC6 to &HFE.
        opcode(&H6, 0) = "LD"
        opcode(&H6, 1) = "B,#$"
        opcode(&H6, 2) = "1"
        opcode(&H6, 3) = "2"
        opcode(&H6, 4) = "0"

        ' The four accumulator rotates at &H07, &H0F, &H17 and &H1F name no operand because the
        ' accumulator is implied. Each is one byte long.
        opcode(&H7, 0) = "RLCA"
        opcode(&H7, 1) = ""
        opcode(&H7, 2) = "0"
        opcode(&H7, 3) = "1"
        opcode(&H7, 4) = "0"

        ' The apostrophe in AF' is part of the operand text and names the alternate register pair,
        ' so it must stay inside the string when the row is displayed.
        opcode(&H8, 0) = "EX"
        opcode(&H8, 1) = "AF,AF'"
        opcode(&H8, 2) = "0"
        opcode(&H8, 3) = "1"
        opcode(&H8, 4) = "0"

        ' The 16-bit add always writes to HL. The source pair recurs at &H09, &H19, &H29 and &H39
        ' and follows the same bits 5-4 order as the INC and DEC pair rows.
        opcode(&H9, 0) = "ADD"
        opcode(&H9, 1) = "HL,BC"
        opcode(&H9, 2) = "0"
        opcode(&H9, 3) = "1"
        opcode(&H9, 4) = "0"

        opcode(&HA, 0) = "LD"
        opcode(&HA, 1) = "A,(BC)"
        opcode(&HA, 2) = "0"
        opcode(&HA, 3) = "1"
        opcode(&HA, 4) = "0"

        opcode(&HB, 0) = "DEC"
        opcode(&HB, 1) = "BC"
        opcode(&HB, 2) = "0"
        opcode(&HB, 3) = "1"
        opcode(&HB, 4) = "0"

        opcode(&HC, 0) = "INC"
        opcode(&HC, 1) = "C"
        opcode(&HC, 2) = "0"
        opcode(&HC, 3) = "1"
        opcode(&HC, 4) = "0"

        opcode(&HD, 0) = "DEC"
        opcode(&HD, 1) = "C"
        opcode(&HD, 2) = "0"
        opcode(&HD, 3) = "1"
        opcode(&HD, 4) = "0"

        opcode(&HE, 0) = "LD"
        opcode(&HE, 1) = "C,#$"
        opcode(&HE, 2) = "1"
        opcode(&HE, 3) = "2"
        opcode(&HE, 4) = "0"

        ' RRCA shares its one-byte, no-operand layout with RLCA at &H07; only the mnemonic differs
        ' between the two rows.
        opcode(&HF, 0) = "RRCA"
        opcode(&HF, 1) = ""
        opcode(&HF, 2) = "0"
        opcode(&HF, 3) = "1"
        opcode(&HF, 4) = "0"

        ' Relative branches, meaning DJNZ here and JR at &H18, &H20, &H28, &H30 and &H38, are two
        ' bytes long: the opcode, then a signed 8-bit displacement. They are the only rows with 3
        ' in column 2. The displacement counts from the address after the instruction, so a
        ' displacement byte of &HFE at &H1000 branches back to &H1000 (&H1002 minus 2).
        opcode(&H10, 0) = "DJNZ"
        opcode(&H10, 1) = "$"
        opcode(&H10, 2) = "3"
        opcode(&H10, 3) = "2"
        opcode(&H10, 4) = "0"

        ' Same family as &H01: three bytes long, with 2 in column 2 and 3 in column 4, differing
        ' only in the DE pair named in the template.
        opcode(&H11, 0) = "LD"
        opcode(&H11, 1) = "DE,#$"
        opcode(&H11, 2) = "2"
        opcode(&H11, 3) = "3"
        opcode(&H11, 4) = "3"

        opcode(&H12, 0) = "LD"
        opcode(&H12, 1) = "(DE),A"
        opcode(&H12, 2) = "0"
        opcode(&H12, 3) = "1"
        opcode(&H12, 4) = "0"

        opcode(&H13, 0) = "INC"
        opcode(&H13, 1) = "DE"
        opcode(&H13, 2) = "0"
        opcode(&H13, 3) = "1"
        opcode(&H13, 4) = "0"

        opcode(&H14, 0) = "INC"
        opcode(&H14, 1) = "D"
        opcode(&H14, 2) = "0"
        opcode(&H14, 3) = "1"
        opcode(&H14, 4) = "0"

        opcode(&H15, 0) = "DEC"
        opcode(&H15, 1) = "D"
        opcode(&H15, 2) = "0"
        opcode(&H15, 3) = "1"
        opcode(&H15, 4) = "0"

        opcode(&H16, 0) = "LD"
        opcode(&H16, 1) = "D,#$"
        opcode(&H16, 2) = "1"
        opcode(&H16, 3) = "2"
        opcode(&H16, 4) = "0"

        opcode(&H17, 0) = "RLA"
        opcode(&H17, 1) = ""
        opcode(&H17, 2) = "0"
        opcode(&H17, 3) = "1"
        opcode(&H17, 4) = "0"

        ' The unconditional relative jump carries a template of just '$', the same layout DJNZ
        ' uses. The conditional forms below prefix the template with NZ, Z, NC or C; only these
        ' four conditions exist for relative jumps.
        opcode(&H18, 0) = "JR"
        opcode(&H18, 1) = "$"
        opcode(&H18, 2) = "3"
        opcode(&H18, 3) = "2"
        opcode(&H18, 4) = "0"

        opcode(&H19, 0) = "ADD"
        opcode(&H19, 1) = "HL,DE"
        opcode(&H19, 2) = "0"
        opcode(&H19, 3) = "1"
        opcode(&H19, 4) = "0"

        opcode(&H1A, 0) = "LD"
        opcode(&H1A, 1) = "A,(DE)"
        opcode(&H1A, 2) = "0"
        opcode(&H1A, 3) = "1"
        opcode(&H1A, 4) = "0"

        opcode(&H1B, 0) = "DEC"
        opcode(&H1B, 1) = "DE"
        opcode(&H1B, 2) = "0"
        opcode(&H1B, 3) = "1"
        opcode(&H1B, 4) = "0"

        opcode(&H1C, 0) = "INC"
        opcode(&H1C, 1) = "E"
        opcode(&H1C, 2) = "0"
        opcode(&H1C, 3) = "1"
        opcode(&H1C, 4) = "0"

        opcode(&H1D, 0) = "DEC"
        opcode(&H1D, 1) = "E"
        opcode(&H1D, 2) = "0"
        opcode(&H1D, 3) = "1"
        opcode(&H1D, 4) = "0"

        opcode(&H1E, 0) = "LD"
        opcode(&H1E, 1) = "E,#$"
        opcode(&H1E, 2) = "1"
        opcode(&H1E, 3) = "2"
        opcode(&H1E, 4) = "0"

        opcode(&H1F, 0) = "RRA"
        opcode(&H1F, 1) = ""
        opcode(&H1F, 2) = "0"
        opcode(&H1F, 3) = "1"
        opcode(&H1F, 4) = "0"

        ' The condition text sits in front of the '$' mark inside the template, so the operand
        ' value is inserted after 'NZ,', and the row keeps the same codes as the unconditional JR.
        opcode(&H20, 0) = "JR"
        opcode(&H20, 1) = "NZ,$"
        opcode(&H20, 2) = "3"
        opcode(&H20, 3) = "2"
        opcode(&H20, 4) = "0"

        opcode(&H21, 0) = "LD"
        opcode(&H21, 1) = "HL,#$"
        opcode(&H21, 2) = "2"
        opcode(&H21, 3) = "3"
        opcode(&H21, 4) = "3"

        ' Storing HL to a direct address is three bytes long. Unlike the other templates, this one
        ' starts with ')' and contains no '$' mark, while the matching load at &H2A ends with '($'
        ' and has no ')'. The two directions therefore carry different codes, 4 and 4 here against
        ' 5 and 5 there, and the same split appears for A at &H32 and &H3A.
        opcode(&H22, 0) = "LD"
        opcode(&H22, 1) = "),HL"
        opcode(&H22, 2) = "4"
        opcode(&H22, 3) = "3"
        opcode(&H22, 4) = "4"

        opcode(&H23, 0) = "INC"
        opcode(&H23, 1) = "HL"
        opcode(&H23, 2) = "0"
        opcode(&H23, 3) = "1"
        opcode(&H23, 4) = "0"

        opcode(&H24, 0) = "INC"
        opcode(&H24, 1) = "H"
        opcode(&H24, 2) = "0"
        opcode(&H24, 3) = "1"
        opcode(&H24, 4) = "0"

        opcode(&H25, 0) = "DEC"
        opcode(&H25, 1) = "H"
        opcode(&H25, 2) = "0"
        opcode(&H25, 3) = "1"
        opcode(&H25, 4) = "0"

        opcode(&H26, 0) = "LD"
        opcode(&H26, 1) = "H,#$"
        opcode(&H26, 2) = "1"
        opcode(&H26, 3) = "2"
        opcode(&H26, 4) = "0"

        ' DAA works on the accumulator alone, so like the other flag and accumulator adjustments
        ' it has an empty template and a length of 1.
        opcode(&H27, 0) = "DAA"
        opcode(&H27, 1) = ""
        opcode(&H27, 2) = "0"
        opcode(&H27, 3) = "1"
        opcode(&H27, 4) = "0"

        opcode(&H28, 0) = "JR"
        opcode(&H28, 1) = "Z,$"
        opcode(&H28, 2) = "3"
        opcode(&H28, 3) = "2"
        opcode(&H28, 4) = "0"

        opcode(&H29, 0) = "ADD"
        opcode(&H29, 1) = "HL,HL"
        opcode(&H29, 2) = "0"
        opcode(&H29, 3) = "1"
        opcode(&H29, 4) = "0"

        ' The direct-address load into HL ends its template with '($', so the address text follows
        ' the open parenthesis. Its distinct 5 in columns 2 and 4 separates it from the stores,
        ' which carry 4.
        opcode(&H2A, 0) = "LD"
        opcode(&H2A, 1) = "HL,($"
        opcode(&H2A, 2) = "5"
        opcode(&H2A, 3) = "3"
        opcode(&H2A, 4) = "5"

        opcode(&H2B, 0) = "DEC"
        opcode(&H2B, 1) = "HL"
        opcode(&H2B, 2) = "0"
        opcode(&H2B, 3) = "1"
        opcode(&H2B, 4) = "0"

        opcode(&H2C, 0) = "INC"
        opcode(&H2C, 1) = "L"
        opcode(&H2C, 2) = "0"
        opcode(&H2C, 3) = "1"
        opcode(&H2C, 4) = "0"

        opcode(&H2D, 0) = "DEC"
        opcode(&H2D, 1) = "L"
        opcode(&H2D, 2) = "0"
        opcode(&H2D, 3) = "1"
        opcode(&H2D, 4) = "0"

        opcode(&H2E, 0) = "LD"
        opcode(&H2E, 1) = "L,#$"
        opcode(&H2E, 2) = "1"
        opcode(&H2E, 3) = "2"
        opcode(&H2E, 4) = "0"

        opcode(&H2F, 0) = "CPL"
        opcode(&H2F, 1) = ""
        opcode(&H2F, 2) = "0"
        opcode(&H2F, 3) = "1"
        opcode(&H2F, 4) = "0"

        opcode(&H30, 0) = "JR"
        opcode(&H30, 1) = "NC,$"
        opcode(&H30, 2) = "3"
        opcode(&H30, 3) = "2"
        opcode(&H30, 4) = "0"

        opcode(&H31, 0) = "LD"
        opcode(&H31, 1) = "SP,#$"
        opcode(&H31, 2) = "2"
        opcode(&H31, 3) = "3"
        opcode(&H31, 4) = "3"

        ' The store of A to a direct address mirrors &H22: the template starts with ')' and has no
        ' '$', the length is 3, and columns 2 and 4 are both 4.
        opcode(&H32, 0) = "LD"
        opcode(&H32, 1) = "),A"
        opcode(&H32, 2) = "4"
        opcode(&H32, 3) = "3"
        opcode(&H32, 4) = "4"

        opcode(&H33, 0) = "INC"
        opcode(&H33, 1) = "SP"
        opcode(&H33, 2) = "0"
        opcode(&H33, 3) = "1"
        opcode(&H33, 4) = "0"

        opcode(&H34, 0) = "INC"
        opcode(&H34, 1) = "(HL)"
        opcode(&H34, 2) = "0"
        opcode(&H34, 3) = "1"
        opcode(&H34, 4) = "0"

        opcode(&H35, 0) = "DEC"
        opcode(&H35, 1) = "(HL)"
        opcode(&H35, 2) = "0"
        opcode(&H35, 3) = "1"
        opcode(&H35, 4) = "0"

        ' (HL) names the byte at the address held in HL, so the only extra byte is the immediate
        ' value. The row is therefore two bytes long and uses the ordinary 8-bit immediate codes,
        ' 1 and 0.
        opcode(&H36, 0) = "LD"
        opcode(&H36, 1) = "(HL),#$"
        opcode(&H36, 2) = "1"
        opcode(&H36, 3) = "2"
        opcode(&H36, 4) = "0"

        opcode(&H37, 0) = "SCF"
        opcode(&H37, 1) = ""
        opcode(&H37, 2) = "0"
        opcode(&H37, 3) = "1"
        opcode(&H37, 4) = "0"

        opcode(&H38, 0) = "JR"
        opcode(&H38, 1) = "C,$"
        opcode(&H38, 2) = "3"
        opcode(&H38, 3) = "2"
        opcode(&H38, 4) = "0"

        opcode(&H39, 0) = "ADD"
        opcode(&H39, 1) = "HL,SP"
        opcode(&H39, 2) = "0"
        opcode(&H39, 3) = "1"
        opcode(&H39, 4) = "0"

        ' The direct-address load into A uses the same 5 and 5 codes and the same '($' ending as
        ' the HL load at &H2A.
        opcode(&H3A, 0) = "LD"
        opcode(&H3A, 1) = "A,($"
        opcode(&H3A, 2) = "5"
        opcode(&H3A, 3) = "3"
        opcode(&H3A, 4) = "5"

        opcode(&H3B, 0) = "DEC"
        opcode(&H3B, 1) = "SP"
        opcode(&H3B, 2) = "0"
        opcode(&H3B, 3) = "1"
        opcode(&H3B, 4) = "0"

        opcode(&H3C, 0) = "INC"
        opcode(&H3C, 1) = "A"
        opcode(&H3C, 2) = "0"
        opcode(&H3C, 3) = "1"
        opcode(&H3C, 4) = "0"

        opcode(&H3D, 0) = "DEC"
        opcode(&H3D, 1) = "A"
        opcode(&H3D, 2) = "0"
        opcode(&H3D, 3) = "1"
        opcode(&H3D, 4) = "0"

        opcode(&H3E, 0) = "LD"
        opcode(&H3E, 1) = "A,#$"
        opcode(&H3E, 2) = "1"
        opcode(&H3E, 3) = "2"
        opcode(&H3E, 4) = "0"

        opcode(&H3F, 0) = "CCF"
        opcode(&H3F, 1) = ""
        opcode(&H3F, 2) = "0"
        opcode(&H3F, 3) = "1"
        opcode(&H3F, 4) = "0"

        ' From &H40 to &H7F each code is LD dst,src, with bits 5-3 choosing the destination and
        ' bits 2-0 the source, both in the order B, C, D, E, H, L, (HL), A. For example, &H4A = 01
        ' 001 010 gives destination 1, C, and source 2, D, hence the template 'C,D'. All 64 rows
        ' are one byte long with 0 in columns 2 and 4.
        opcode(&H40, 0) = "LD"
        opcode(&H40, 1) = "B,B"
        opcode(&H40, 2) = "0"
        opcode(&H40, 3) = "1"
        opcode(&H40, 4) = "0"

        opcode(&H41, 0) = "LD"
        opcode(&H41, 1) = "B,C"
        opcode(&H41, 2) = "0"
        opcode(&H41, 3) = "1"
        opcode(&H41, 4) = "0"

        opcode(&H42, 0) = "LD"
        opcode(&H42, 1) = "B,D"
        opcode(&H42, 2) = "0"
        opcode(&H42, 3) = "1"
        opcode(&H42, 4) = "0"

        opcode(&H43, 0) = "LD"
        opcode(&H43, 1) = "B,E"
        opcode(&H43, 2) = "0"
        opcode(&H43, 3) = "1"
        opcode(&H43, 4) = "0"

        opcode(&H44, 0) = "LD"
        opcode(&H44, 1) = "B,H"
        opcode(&H44, 2) = "0"
        opcode(&H44, 3) = "1"
        opcode(&H44, 4) = "0"

        opcode(&H45, 0) = "LD"
        opcode(&H45, 1) = "B,L"
        opcode(&H45, 2) = "0"
        opcode(&H45, 3) = "1"
        opcode(&H45, 4) = "0"

        opcode(&H46, 0) = "LD"
        opcode(&H46, 1) = "B,(HL)"
        opcode(&H46, 2) = "0"
        opcode(&H46, 3) = "1"
        opcode(&H46, 4) = "0"

        opcode(&H47, 0) = "LD"
        opcode(&H47, 1) = "B,A"
        opcode(&H47, 2) = "0"
        opcode(&H47, 3) = "1"
        opcode(&H47, 4) = "0"

        opcode(&H48, 0) = "LD"
        opcode(&H48, 1) = "C,B"
        opcode(&H48, 2) = "0"
        opcode(&H48, 3) = "1"
        opcode(&H48, 4) = "0"

        opcode(&H49, 0) = "LD"
        opcode(&H49, 1) = "C,C"
        opcode(&H49, 2) = "0"
        opcode(&H49, 3) = "1"
        opcode(&H49, 4) = "0"

        opcode(&H4A, 0) = "LD"
        opcode(&H4A, 1) = "C,D"
        opcode(&H4A, 2) = "0"
        opcode(&H4A, 3) = "1"
        opcode(&H4A, 4) = "0"

        opcode(&H4B, 0) = "LD"
        opcode(&H4B, 1) = "C,E"
        opcode(&H4B, 2) = "0"
        opcode(&H4B, 3) = "1"
        opcode(&H4B, 4) = "0"

        opcode(&H4C, 0) = "LD"
        opcode(&H4C, 1) = "C,H"
        opcode(&H4C, 2) = "0"
        opcode(&H4C, 3) = "1"
        opcode(&H4C, 4) = "0"

        opcode(&H4D, 0) = "LD"
        opcode(&H4D, 1) = "C,L"
        opcode(&H4D, 2) = "0"
        opcode(&H4D, 3) = "1"
        opcode(&H4D, 4) = "0"

        opcode(&H4E, 0) = "LD"
        opcode(&H4E, 1) = "C,(HL)"
        opcode(&H4E, 2) = "0"
        opcode(&H4E, 3) = "1"
        opcode(&H4E, 4) = "0"

        opcode(&H4F, 0) = "LD"
        opcode(&H4F, 1) = "C,A"
        opcode(&H4F, 2) = "0"
        opcode(&H4F, 3) = "1"
        opcode(&H4F, 4) = "0"

        opcode(&H50, 0) = "LD"
        opcode(&H50, 1) = "D,B"
        opcode(&H50, 2) = "0"
        opcode(&H50, 3) = "1"
        opcode(&H50, 4) = "0"

        opcode(&H51, 0) = "LD"
        opcode(&H51, 1) = "D,C"
        opcode(&H51, 2) = "0"
        opcode(&H51, 3) = "1"
        opcode(&H51, 4) = "0"

        opcode(&H52, 0) = "LD"
        opcode(&H52, 1) = "D,D"
        opcode(&H52, 2) = "0"
        opcode(&H52, 3) = "1"
        opcode(&H52, 4) = "0"

        opcode(&H53, 0) = "LD"
        opcode(&H53, 1) = "D,E"
        opcode(&H53, 2) = "0"
        opcode(&H53, 3) = "1"
        opcode(&H53, 4) = "0"

        opcode(&H54, 0) = "LD"
        opcode(&H54, 1) = "D,H"
        opcode(&H54, 2) = "0"
        opcode(&H54, 3) = "1"
        opcode(&H54, 4) = "0"

        opcode(&H55, 0) = "LD"
        opcode(&H55, 1) = "D,L"
        opcode(&H55, 2) = "0"
        opcode(&H55, 3) = "1"
        opcode(&H55, 4) = "0"

        opcode(&H56, 0) = "LD"
        opcode(&H56, 1) = "D,(HL)"
        opcode(&H56, 2) = "0"
        opcode(&H56, 3) = "1"
        opcode(&H56, 4) = "0"

        opcode(&H57, 0) = "LD"
        opcode(&H57, 1) = "D,A"
        opcode(&H57, 2) = "0"
        opcode(&H57, 3) = "1"
        opcode(&H57, 4) = "0"

        opcode(&H58, 0) = "LD"
        opcode(&H58, 1) = "E,B"
        opcode(&H58, 2) = "0"
        opcode(&H58, 3) = "1"
        opcode(&H58, 4) = "0"

        opcode(&H59, 0) = "LD"
        opcode(&H59, 1) = "E,C"
        opcode(&H59, 2) = "0"
        opcode(&H59, 3) = "1"
        opcode(&H59, 4) = "0"

        opcode(&H5A, 0) = "LD"
        opcode(&H5A, 1) = "E,D"
        opcode(&H5A, 2) = "0"
        opcode(&H5A, 3) = "1"
        opcode(&H5A, 4) = "0"

        opcode(&H5B, 0) = "LD"
        opcode(&H5B, 1) = "E,E"
        opcode(&H5B, 2) = "0"
        opcode(&H5B, 3) = "1"
        opcode(&H5B, 4) = "0"

        opcode(&H5C, 0) = "LD"
        opcode(&H5C, 1) = "E,H"
        opcode(&H5C, 2) = "0"
        opcode(&H5C, 3) = "1"
        opcode(&H5C, 4) = "0"

        opcode(&H5D, 0) = "LD"
        opcode(&H5D, 1) = "E,L"
        opcode(&H5D, 2) = "0"
        opcode(&H5D, 3) = "1"
        opcode(&H5D, 4) = "0"

        opcode(&H5E, 0) = "LD"
        opcode(&H5E, 1) = "E,(HL)"
        opcode(&H5E, 2) = "0"
        opcode(&H5E, 3) = "1"
        opcode(&H5E, 4) = "0"

        opcode(&H5F, 0) = "LD"
        opcode(&H5F, 1) = "E,A"
        opcode(&H5F, 2) = "0"
        opcode(&H5F, 3) = "1"
        opcode(&H5F, 4) = "0"

        opcode(&H60, 0) = "LD"
        opcode(&H60, 1) = "H,B"
        opcode(&H60, 2) = "0"
        opcode(&H60, 3) = "1"
        opcode(&H60, 4) = "0"

        opcode(&H61, 0) = "LD"
        opcode(&H61, 1) = "H,C"
        opcode(&H61, 2) = "0"
        opcode(&H61, 3) = "1"
        opcode(&H61, 4) = "0"

        opcode(&H62, 0) = "LD"
        opcode(&H62, 1) = "H,D"
        opcode(&H62, 2) = "0"
        opcode(&H62, 3) = "1"
        opcode(&H62, 4) = "0"

        opcode(&H63, 0) = "LD"
        opcode(&H63, 1) = "H,E"
        opcode(&H63, 2) = "0"
        opcode(&H63, 3) = "1"
        opcode(&H63, 4) = "0"

        opcode(&H64, 0) = "LD"
        opcode(&H64, 1) = "H,H"
        opcode(&H64, 2) = "0"
        opcode(&H64, 3) = "1"
        opcode(&H64, 4) = "0"

        opcode(&H65, 0) = "LD"
        opcode(&H65, 1) = "H,L"
        opcode(&H65, 2) = "0"
        opcode(&H65, 3) = "1"
        opcode(&H65, 4) = "0"

        opcode(&H66, 0) = "LD"
        opcode(&H66, 1) = "H,(HL)"
        opcode(&H66, 2) = "0"
        opcode(&H66, 3) = "1"
        opcode(&H66, 4) = "0"

        opcode(&H67, 0) = "LD"
        opcode(&H67, 1) = "H,A"
        opcode(&H67, 2) = "0"
        opcode(&H67, 3) = "1"
        opcode(&H67, 4) = "0"

        opcode(&H68, 0) = "LD"
        opcode(&H68, 1) = "L,B"
        opcode(&H68, 2) = "0"
        opcode(&H68, 3) = "1"
        opcode(&H68, 4) = "0"

        opcode(&H69, 0) = "LD"
        opcode(&H69, 1) = "L,C"
        opcode(&H69, 2) = "0"
        opcode(&H69, 3) = "1"
        opcode(&H69, 4) = "0"

        opcode(&H6A, 0) = "LD"
        opcode(&H6A, 1) = "L,D"
        opcode(&H6A, 2) = "0"
        opcode(&H6A, 3) = "1"
        opcode(&H6A, 4) = "0"

        opcode(&H6B, 0) = "LD"
        opcode(&H6B, 1) = "L,E"
        opcode(&H6B, 2) = "0"
        opcode(&H6B, 3) = "1"
        opcode(&H6B, 4) = "0"

        opcode(&H6C, 0) = "LD"
        opcode(&H6C, 1) = "L,H"
        opcode(&H6C, 2) = "0"
        opcode(&H6C, 3) = "1"
        opcode(&H6C, 4) = "0"

        opcode(&H6D, 0) = "LD"
        opcode(&H6D, 1) = "L,L"
        opcode(&H6D, 2) = "0"
        opcode(&H6D, 3) = "1"
        opcode(&H6D, 4) = "0"

        opcode(&H6E, 0) = "LD"
        opcode(&H6E, 1) = "L,(HL)"
        opcode(&H6E, 2) = "0"
        opcode(&H6E, 3) = "1"
        opcode(&H6E, 4) = "0"

        opcode(&H6F, 0) = "LD"
        opcode(&H6F, 1) = "L,A"
        opcode(&H6F, 2) = "0"
        opcode(&H6F, 3) = "1"
        opcode(&H6F, 4) = "0"

        ' The (HL) destination rows from &H70 to &H77 store a register into the byte HL points at.
        ' They keep the one-byte layout because the address comes from HL, not from operand bytes.
        opcode(&H70, 0) = "LD"
        opcode(&H70, 1) = "(HL),B"
        opcode(&H70, 2) = "0"
        opcode(&H70, 3) = "1"
        opcode(&H70, 4) = "0"

        opcode(&H71, 0) = "LD"
        opcode(&H71, 1) = "(HL),C"
        opcode(&H71, 2) = "0"
        opcode(&H71, 3) = "1"
        opcode(&H71, 4) = "0"

        opcode(&H72, 0) = "LD"
        opcode(&H72, 1) = "(HL),D"
        opcode(&H72, 2) = "0"
        opcode(&H72, 3) = "1"
        opcode(&H72, 4) = "0"

        opcode(&H73, 0) = "LD"
        opcode(&H73, 1) = "(HL),E"
        opcode(&H73, 2) = "0"
        opcode(&H73, 3) = "1"
        opcode(&H73, 4) = "0"

        opcode(&H74, 0) = "LD"
        opcode(&H74, 1) = "(HL),H"
        opcode(&H74, 2) = "0"
        opcode(&H74, 3) = "1"
        opcode(&H74, 4) = "0"

        opcode(&H75, 0) = "LD"
        opcode(&H75, 1) = "(HL),L"
        opcode(&H75, 2) = "0"
        opcode(&H75, 3) = "1"
        opcode(&H75, 4) = "0"

        ' &H76 is the slot where LD (HL),(HL) would fall in the bit pattern of this block. The
        ' code is HALT instead, so anything that generates these rows from the bit layout has to
        ' special-case it.
        opcode(&H76, 0) = "HALT"
        opcode(&H76, 1) = ""
        opcode(&H76, 2) = "0"
        opcode(&H76, 3) = "1"
        opcode(&H76, 4) = "0"

        opcode(&H77, 0) = "LD"
        opcode(&H77, 1) = "(HL),A"
        opcode(&H77, 2) = "0"
        opcode(&H77, 3) = "1"
        opcode(&H77, 4) = "0"

        opcode(&H78, 0) = "LD"
        opcode(&H78, 1) = "A,B"
        opcode(&H78, 2) = "0"
        opcode(&H78, 3) = "1"
        opcode(&H78, 4) = "0"

        opcode(&H79, 0) = "LD"
        opcode(&H79, 1) = "A,C"
        opcode(&H79, 2) = "0"
        opcode(&H79, 3) = "1"
        opcode(&H79, 4) = "0"

        opcode(&H7A, 0) = "LD"
        opcode(&H7A, 1) = "A,D"
        opcode(&H7A, 2) = "0"
        opcode(&H7A, 3) = "1"
        opcode(&H7A, 4) = "0"

        opcode(&H7B, 0) = "LD"
        opcode(&H7B, 1) = "A,E"
        opcode(&H7B, 2) = "0"
        opcode(&H7B, 3) = "1"
        opcode(&H7B, 4) = "0"

        opcode(&H7C, 0) = "LD"
        opcode(&H7C, 1) = "A,H"
        opcode(&H7C, 2) = "0"
        opcode(&H7C, 3) = "1"
        opcode(&H7C, 4) = "0"

        opcode(&H7D, 0) = "LD"
        opcode(&H7D, 1) = "A,L"
        opcode(&H7D, 2) = "0"
        opcode(&H7D, 3) = "1"
        opcode(&H7D, 4) = "0"

        opcode(&H7E, 0) = "LD"
        opcode(&H7E, 1) = "A,(HL)"
        opcode(&H7E, 2) = "0"
        opcode(&H7E, 3) = "1"
        opcode(&H7E, 4) = "0"

        opcode(&H7F, 0) = "LD"
        opcode(&H7F, 1) = "A,A"
        opcode(&H7F, 2) = "0"
        opcode(&H7F, 3) = "1"
        opcode(&H7F, 4) = "0"

        ' From &H80 to &HBF, bits 5-3 pick the operation in the order ADD, ADC, SUB, SBC, AND,
        ' XOR, OR, CP, and bits 2-0 pick the register in the same order as the LD block. For
        ' example, &HA9 = 10 101 001 gives operation 5, XOR, and register 1, C. The accumulator is
        ' the implied first operand, which is why the template holds only the second operand.
        opcode(&H80, 0) = "ADD"
        opcode(&H80, 1) = "B"
        opcode(&H80, 2) = "0"
        opcode(&H80, 3) = "1"
        opcode(&H80, 4) = "0"

        opcode(&H81, 0) = "ADD"
        opcode(&H81, 1) = "C"
        opcode(&H81, 2) = "0"
        opcode(&H81, 3) = "1"
        opcode(&H81, 4) = "0"

        opcode(&H82, 0) = "ADD"
        opcode(&H82, 1) = "D"
        opcode(&H82, 2) = "0"
        opcode(&H82, 3) = "1"
        opcode(&H82, 4) = "0"

        opcode(&H83, 0) = "ADD"
        opcode(&H83, 1) = "E"
        opcode(&H83, 2) = "0"
        opcode(&H83, 3) = "1"
        opcode(&H83, 4) = "0"

        opcode(&H84, 0) = "ADD"
        opcode(&H84, 1) = "H"
        opcode(&H84, 2) = "0"
        opcode(&H84, 3) = "1"
        opcode(&H84, 4) = "0"

        opcode(&H85, 0) = "ADD"
        opcode(&H85, 1) = "L"
        opcode(&H85, 2) = "0"
        opcode(&H85, 3) = "1"
        opcode(&H85, 4) = "0"

        opcode(&H86, 0) = "ADD"
        opcode(&H86, 1) = "(HL)"
        opcode(&H86, 2) = "0"
        opcode(&H86, 3) = "1"
        opcode(&H86, 4) = "0"

        opcode(&H87, 0) = "ADD"
        opcode(&H87, 1) = "A"
        opcode(&H87, 2) = "0"
        opcode(&H87, 3) = "1"
        opcode(&H87, 4) = "0"

        ' ADC adds the carry flag as well as the register. Its eight rows follow the same register
        ' order as the ADD rows above.
        opcode(&H88, 0) = "ADC"
        opcode(&H88, 1) = "B"
        opcode(&H88, 2) = "0"
        opcode(&H88, 3) = "1"
        opcode(&H88, 4) = "0"

        opcode(&H89, 0) = "ADC"
        opcode(&H89, 1) = "C"
        opcode(&H89, 2) = "0"
        opcode(&H89, 3) = "1"
        opcode(&H89, 4) = "0"

        opcode(&H8A, 0) = "ADC"
        opcode(&H8A, 1) = "D"
        opcode(&H8A, 2) = "0"
        opcode(&H8A, 3) = "1"
        opcode(&H8A, 4) = "0"

        opcode(&H8B, 0) = "ADC"
        opcode(&H8B, 1) = "E"
        opcode(&H8B, 2) = "0"
        opcode(&H8B, 3) = "1"
        opcode(&H8B, 4) = "0"

        opcode(&H8C, 0) = "ADC"
        opcode(&H8C, 1) = "H"
        opcode(&H8C, 2) = "0"
        opcode(&H8C, 3) = "1"
        opcode(&H8C, 4) = "0"

        opcode(&H8D, 0) = "ADC"
        opcode(&H8D, 1) = "L"
        opcode(&H8D, 2) = "0"
        opcode(&H8D, 3) = "1"
        opcode(&H8D, 4) = "0"

        opcode(&H8E, 0) = "ADC"
        opcode(&H8E, 1) = "(HL)"
        opcode(&H8E, 2) = "0"
        opcode(&H8E, 3) = "1"
        opcode(&H8E, 4) = "0"

        opcode(&H8F, 0) = "ADC"
        opcode(&H8F, 1) = "A"
        opcode(&H8F, 2) = "0"
        opcode(&H8F, 3) = "1"
        opcode(&H8F, 4) = "0"

        ' SUB occupies operation slot 2 (&H90 to &H97); like all the rows in this block it is one
        ' byte long with 0 in columns 2 and 4.
        opcode(&H90, 0) = "SUB"
        opcode(&H90, 1) = "B"
        opcode(&H90, 2) = "0"
        opcode(&H90, 3) = "1"
        opcode(&H90, 4) = "0"

        opcode(&H91, 0) = "SUB"
        opcode(&H91, 1) = "C"
        opcode(&H91, 2) = "0"
        opcode(&H91, 3) = "1"
        opcode(&H91, 4) = "0"

        opcode(&H92, 0) = "SUB"
        opcode(&H92, 1) = "D"
        opcode(&H92, 2) = "0"
        opcode(&H92, 3) = "1"
        opcode(&H92, 4) = "0"

        opcode(&H93, 0) = "SUB"
        opcode(&H93, 1) = "E"
        opcode(&H93, 2) = "0"
        opcode(&H93, 3) = "1"
        opcode(&H93, 4) = "0"

        opcode(&H94, 0) = "SUB"
        opcode(&H94, 1) = "H"
        opcode(&H94, 2) = "0"
        opcode(&H94, 3) = "1"
        opcode(&H94, 4) = "0"

        opcode(&H95, 0) = "SUB"
        opcode(&H95, 1) = "L"
        opcode(&H95, 2) = "0"
        opcode(&H95, 3) = "1"
        opcode(&H95, 4) = "0"

        opcode(&H96, 0) = "SUB"
        opcode(&H96, 1) = "(HL)"
        opcode(&H96, 2) = "0"
        opcode(&H96, 3) = "1"
        opcode(&H96, 4) = "0"

        opcode(&H97, 0) = "SUB"
        opcode(&H97, 1) = "A"
        opcode(&H97, 2) = "0"
        opcode(&H97, 3) = "1"
        opcode(&H97, 4) = "0"

        ' SBC subtracts the register and the carry flag, mirroring ADC at slot 3 of the operation
        ' order.
        opcode(&H98, 0) = "SBC"
        opcode(&H98, 1) = "B"
        opcode(&H98, 2) = "0"
        opcode(&H98, 3) = "1"
        opcode(&H98, 4) = "0"

        opcode(&H99, 0) = "SBC"
        opcode(&H99, 1) = "C"
        opcode(&H99, 2) = "0"
        opcode(&H99, 3) = "1"
        opcode(&H99, 4) = "0"

        opcode(&H9A, 0) = "SBC"
        opcode(&H9A, 1) = "D"
        opcode(&H9A, 2) = "0"
        opcode(&H9A, 3) = "1"
        opcode(&H9A, 4) = "0"

        opcode(&H9B, 0) = "SBC"
        opcode(&H9B, 1) = "E"
        opcode(&H9B, 2) = "0"
        opcode(&H9B, 3) = "1"
        opcode(&H9B, 4) = "0"

        opcode(&H9C, 0) = "SBC"
        opcode(&H9C, 1) = "H"
        opcode(&H9C, 2) = "0"
        opcode(&H9C, 3) = "1"
        opcode(&H9C, 4) = "0"

        opcode(&H9D, 0) = "SBC"
        opcode(&H9D, 1) = "L"
        opcode(&H9D, 2) = "0"
        opcode(&H9D, 3) = "1"
        opcode(&H9D, 4) = "0"

        opcode(&H9E, 0) = "SBC"
        opcode(&H9E, 1) = "(HL)"
        opcode(&H9E, 2) = "0"
        opcode(&H9E, 3) = "1"
        opcode(&H9E, 4) = "0"

        opcode(&H9F, 0) = "SBC"
        opcode(&H9F, 1) = "A"
        opcode(&H9F, 2) = "0"
        opcode(&H9F, 3) = "1"
        opcode(&H9F, 4) = "0"

        ' AND starts the logical group at slot 4. &HA7, AND A, leaves A unchanged but updates the
        ' flags.
        opcode(&HA0, 0) = "AND"
        opcode(&HA0, 1) = "B"
        opcode(&HA0, 2) = "0"
        opcode(&HA0, 3) = "1"
        opcode(&HA0, 4) = "0"

        opcode(&HA1, 0) = "AND"
        opcode(&HA1, 1) = "C"
        opcode(&HA1, 2) = "0"
        opcode(&HA1, 3) = "1"
        opcode(&HA1, 4) = "0"

        opcode(&HA2, 0) = "AND"
        opcode(&HA2, 1) = "D"
        opcode(&HA2, 2) = "0"
        opcode(&HA2, 3) = "1"
        opcode(&HA2, 4) = "0"

        opcode(&HA3, 0) = "AND"
        opcode(&HA3, 1) = "E"
        opcode(&HA3, 2) = "0"
        opcode(&HA3, 3) = "1"
        opcode(&HA3, 4) = "0"

        opcode(&HA4, 0) = "AND"
        opcode(&HA4, 1) = "H"
        opcode(&HA4, 2) = "0"
        opcode(&HA4, 3) = "1"
        opcode(&HA4, 4) = "0"

        opcode(&HA5, 0) = "AND"
        opcode(&HA5, 1) = "L"
        opcode(&HA5, 2) = "0"
        opcode(&HA5, 3) = "1"
        opcode(&HA5, 4) = "0"

        opcode(&HA6, 0) = "AND"
        opcode(&HA6, 1) = "(HL)"
        opcode(&HA6, 2) = "0"
        opcode(&HA6, 3) = "1"
        opcode(&HA6, 4) = "0"

        opcode(&HA7, 0) = "AND"
        opcode(&HA7, 1) = "A"
        opcode(&HA7, 2) = "0"
        opcode(&HA7, 3) = "1"
        opcode(&HA7, 4) = "0"

        ' XOR at slot 5. &HAF, XOR A, always yields zero in A, since any value xor itself is 0.
        opcode(&HA8, 0) = "XOR"
        opcode(&HA8, 1) = "B"
        opcode(&HA8, 2) = "0"
        opcode(&HA8, 3) = "1"
        opcode(&HA8, 4) = "0"

        opcode(&HA9, 0) = "XOR"
        opcode(&HA9, 1) = "C"
        opcode(&HA9, 2) = "0"
        opcode(&HA9, 3) = "1"
        opcode(&HA9, 4) = "0"

        opcode(&HAA, 0) = "XOR"
        opcode(&HAA, 1) = "D"
        opcode(&HAA, 2) = "0"
        opcode(&HAA, 3) = "1"
        opcode(&HAA, 4) = "0"

        opcode(&HAB, 0) = "XOR"
        opcode(&HAB, 1) = "E"
        opcode(&HAB, 2) = "0"
        opcode(&HAB, 3) = "1"
        opcode(&HAB, 4) = "0"

        opcode(&HAC, 0) = "XOR"
        opcode(&HAC, 1) = "H"
        opcode(&HAC, 2) = "0"
        opcode(&HAC, 3) = "1"
        opcode(&HAC, 4) = "0"

        opcode(&HAD, 0) = "XOR"
        opcode(&HAD, 1) = "L"
        opcode(&HAD, 2) = "0"
        opcode(&HAD, 3) = "1"
        opcode(&HAD, 4) = "0"

        opcode(&HAE, 0) = "XOR"
        opcode(&HAE, 1) = "(HL)"
        opcode(&HAE, 2) = "0"
        opcode(&HAE, 3) = "1"
        opcode(&HAE, 4) = "0"

        opcode(&HAF, 0) = "XOR"
        opcode(&HAF, 1) = "A"
        opcode(&HAF, 2) = "0"
        opcode(&HAF, 3) = "1"
        opcode(&HAF, 4) = "0"

        ' OR at slot 6, again eight one-byte rows in the B, C, D, E, H, L, (HL), A order.
        opcode(&HB0, 0) = "OR"
        opcode(&HB0, 1) = "B"
        opcode(&HB0, 2) = "0"
        opcode(&HB0, 3) = "1"
        opcode(&HB0, 4) = "0"

        opcode(&HB1, 0) = "OR"
        opcode(&HB1, 1) = "C"
        opcode(&HB1, 2) = "0"
        opcode(&HB1, 3) = "1"
        opcode(&HB1, 4) = "0"

        opcode(&HB2, 0) = "OR"
        opcode(&HB2, 1) = "D"
        opcode(&HB2, 2) = "0"
        opcode(&HB2, 3) = "1"
        opcode(&HB2, 4) = "0"

        opcode(&HB3, 0) = "OR"
        opcode(&HB3, 1) = "E"
        opcode(&HB3, 2) = "0"
        opcode(&HB3, 3) = "1"
        opcode(&HB3, 4) = "0"

        opcode(&HB4, 0) = "OR"
        opcode(&HB4, 1) = "H"
        opcode(&HB4, 2) = "0"
        opcode(&HB4, 3) = "1"
        opcode(&HB4, 4) = "0"

        opcode(&HB5, 0) = "OR"
        opcode(&HB5, 1) = "L"
        opcode(&HB5, 2) = "0"
        opcode(&HB5, 3) = "1"
        opcode(&HB5, 4) = "0"

        opcode(&HB6, 0) = "OR"
        opcode(&HB6, 1) = "(HL)"
        opcode(&HB6, 2) = "0"
        opcode(&HB6, 3) = "1"
        opcode(&HB6, 4) = "0"

        opcode(&HB7, 0) = "OR"
        opcode(&HB7, 1) = "A"
        opcode(&HB7, 2) = "0"
        opcode(&HB7, 3) = "1"
        opcode(&HB7, 4) = "0"

        ' CP at slot 7 subtracts without storing the result, so only the flags change. It ends the
        ' register arithmetic block at &HBF.
        opcode(&HB8, 0) = "CP"
        opcode(&HB8, 1) = "B"
        opcode(&HB8, 2) = "0"
        opcode(&HB8, 3) = "1"
        opcode(&HB8, 4) = "0"

        opcode(&HB9, 0) = "CP"
        opcode(&HB9, 1) = "C"
        opcode(&HB9, 2) = "0"
        opcode(&HB9, 3) = "1"
        opcode(&HB9, 4) = "0"

        opcode(&HBA, 0) = "CP"
        opcode(&HBA, 1) = "D"
        opcode(&HBA, 2) = "0"
        opcode(&HBA, 3) = "1"
        opcode(&HBA, 4) = "0"

        opcode(&HBB, 0) = "CP"
        opcode(&HBB, 1) = "E"
        opcode(&HBB, 2) = "0"
        opcode(&HBB, 3) = "1"
        opcode(&HBB, 4) = "0"

        opcode(&HBC, 0) = "CP"
        opcode(&HBC, 1) = "H"
        opcode(&HBC, 2) = "0"
        opcode(&HBC, 3) = "1"
        opcode(&HBC, 4) = "0"

        opcode(&HBD, 0) = "CP"
        opcode(&HBD, 1) = "L"
        opcode(&HBD, 2) = "0"
        opcode(&HBD, 3) = "1"
        opcode(&HBD, 4) = "0"

        opcode(&HBE, 0) = "CP"
        opcode(&HBE, 1) = "(HL)"
        opcode(&HBE, 2) = "0"
        opcode(&HBE, 3) = "1"
        opcode(&HBE, 4) = "0"

        opcode(&HBF, 0) = "CP"
        opcode(&HBF, 1) = "A"
        opcode(&HBF, 2) = "0"
        opcode(&HBF, 3) = "1"
        opcode(&HBF, 4) = "0"

        ' From &HC0 up, codes with low bits 000, 010 and 100 are RET, JP and CALL under a
        ' condition chosen by bits 5-3 in the order NZ, Z, NC, C, PO, PE, P, M. For example, &HE2
        ' = 11 100 010 gives condition 4, PO, so that row reads 'JP PO,$'. Conditional returns
        ' take no operand and stay one byte long.
        opcode(&HC0, 0) = "RET"
        opcode(&HC0, 1) = "NZ"
        opcode(&HC0, 2) = "0"
        opcode(&HC0, 3) = "1"
        opcode(&HC0, 4) = "0"

        ' POP and PUSH come in pairs at &HC1/&HC5, &HD1/&HD5, &HE1/&HE5 and &HF1/&HF5. The last
        ' pair names AF where the 16-bit INC and DEC rows name SP.
        opcode(&HC1, 0) = "POP"
        opcode(&HC1, 1) = "BC"
        opcode(&HC1, 2) = "0"
        opcode(&HC1, 3) = "1"
        opcode(&HC1, 4) = "0"

        ' Absolute jumps and calls are three bytes long with the target address stored low byte
        ' first. They carry 2 in column 2 and 0 in column 4, so they share column 2 with the LD
        ' rr,#$ rows and differ from them only in column 4.
        opcode(&HC2, 0) = "JP"
        opcode(&HC2, 1) = "NZ,$"
        opcode(&HC2, 2) = "2"
        opcode(&HC2, 3) = "3"
        opcode(&HC2, 4) = "0"

        opcode(&HC3, 0) = "JP"
        opcode(&HC3, 1) = "$"
        opcode(&HC3, 2) = "2"
        opcode(&HC3, 3) = "3"
        opcode(&HC3, 4) = "0"

        opcode(&HC4, 0) = "CALL"
        opcode(&HC4, 1) = "NZ,$"
        opcode(&HC4, 2) = "2"
        opcode(&HC4, 3) = "3"
        opcode(&HC4, 4) = "0"

        opcode(&HC5, 0) = "PUSH"
        opcode(&HC5, 1) = "BC"
        opcode(&HC5, 2) = "0"
        opcode(&HC5, 3) = "1"
        opcode(&HC5, 4) = "0"

        ' The immediate arithmetic rows at &HC6 + 8n follow the same operation order as &H80 to
        ' &HBF. For example, &HEE = 11 101 110 gives operation 5, XOR. Each takes one immediate
        ' byte, so its length is 2.
        opcode(&HC6, 0) = "ADD"
        opcode(&HC6, 1) = "#$"
        opcode(&HC6, 2) = "1"
        opcode(&HC6, 3) = "2"
        opcode(&HC6, 4) = "0"

        ' RST takes no operand byte. Its target is encoded in bits 5-3 and written into the
        ' template as fixed text: the address is the opcode And &H38, so &HCF gives &H08 and &HFF
        ' gives &H38, matching '$0008' and '$0038'. The '$' here is part of that fixed text, and
        ' column 2 stays 0.
        opcode(&HC7, 0) = "RST"
        opcode(&HC7, 1) = "$0000"
        opcode(&HC7, 2) = "0"
        opcode(&HC7, 3) = "1"
        opcode(&HC7, 4) = "0"

        opcode(&HC8, 0) = "RET"
        opcode(&HC8, 1) = "Z"
        opcode(&HC8, 2) = "0"
        opcode(&HC8, 3) = "1"
        opcode(&HC8, 4) = "0"

        opcode(&HC9, 0) = "RET"
        opcode(&HC9, 1) = ""
        opcode(&HC9, 2) = "0"
        opcode(&HC9, 3) = "1"
        opcode(&HC9, 4) = "0"

        opcode(&HCA, 0) = "JP"
        opcode(&HCA, 1) = "Z,$"
        opcode(&HCA, 2) = "2"
        opcode(&HCA, 3) = "3"
        opcode(&HCA, 4) = "0"

        ' &HCB, &HDD, &HED and &HFD are the prefix bytes that begin the longer instruction forms.
        ' This table gives each of them the mnemonic DB, an empty template and a length of 1, so
        ' the length counts only the prefix byte itself.
        opcode(&HCB, 0) = "DB"
        opcode(&HCB, 1) = ""
        opcode(&HCB, 2) = "0"
        opcode(&HCB, 3) = "1"
        opcode(&HCB, 4) = "0"

        opcode(&HCC, 0) = "CALL"
        opcode(&HCC, 1) = "Z,$"
        opcode(&HCC, 2) = "2"
        opcode(&HCC, 3) = "3"
        opcode(&HCC, 4) = "0"

        opcode(&HCD, 0) = "CALL"
        opcode(&HCD, 1) = "$"
        opcode(&HCD, 2) = "2"
        opcode(&HCD, 3) = "3"
        opcode(&HCD, 4) = "0"

        opcode(&HCE, 0) = "ADC"
        opcode(&HCE, 1) = "#$"
        opcode(&HCE, 2) = "1"
        opcode(&HCE, 3) = "2"
        opcode(&HCE, 4) = "0"

        opcode(&HCF, 0) = "RST"
        opcode(&HCF, 1) = "$0008"
        opcode(&HCF, 2) = "0"
        opcode(&HCF, 3) = "1"
        opcode(&HCF, 4) = "0"

        opcode(&HD0, 0) = "RET"
        opcode(&HD0, 1) = "NC"
        opcode(&HD0, 2) = "0"
        opcode(&HD0, 3) = "1"
        opcode(&HD0, 4) = "0"

        opcode(&HD1, 0) = "POP"
        opcode(&HD1, 1) = "DE"
        opcode(&HD1, 2) = "0"
        opcode(&HD1, 3) = "1"
        opcode(&HD1, 4) = "0"

        opcode(&HD2, 0) = "JP"
        opcode(&HD2, 1) = "NC,$"
        opcode(&HD2, 2) = "2"
        opcode(&HD2, 3) = "3"
        opcode(&HD2, 4) = "0"

        ' OUT to an 8-bit port is two bytes long: the opcode, then the port number. Like the
        ' stores at &H22 and &H32, its template starts with ')' and has no '$'. It carries 6 in
        ' column 2 and 2 in column 4.
        opcode(&HD3, 0) = "OUT"
        opcode(&HD3, 1) = "),A"
        opcode(&HD3, 2) = "6"
        opcode(&HD3, 3) = "2"
        opcode(&HD3, 4) = "2"

        opcode(&HD4, 0) = "CALL"
        opcode(&HD4, 1) = "NC,$"
        opcode(&HD4, 2) = "2"
        opcode(&HD4, 3) = "3"
        opcode(&HD4, 4) = "0"

        opcode(&HD5, 0) = "PUSH"
        opcode(&HD5, 1) = "DE"
        opcode(&HD5, 2) = "0"
        opcode(&HD5, 3) = "1"
        opcode(&HD5, 4) = "0"

        opcode(&HD6, 0) = "SUB"
        opcode(&HD6, 1) = "#$"
        opcode(&HD6, 2) = "1"
        opcode(&HD6, 3) = "2"
        opcode(&HD6, 4) = "0"

        opcode(&HD7, 0) = "RST"
        opcode(&HD7, 1) = "$0010"
        opcode(&HD7, 2) = "0"
        opcode(&HD7, 3) = "1"
        opcode(&HD7, 4) = "0"

        opcode(&HD8, 0) = "RET"
        opcode(&HD8, 1) = "C"
        opcode(&HD8, 2) = "0"
        opcode(&HD8, 3) = "1"
        opcode(&HD8, 4) = "0"

        opcode(&HD9, 0) = "EXX"
        opcode(&HD9, 1) = ""
        opcode(&HD9, 2) = "0"
        opcode(&HD9, 3) = "1"
        opcode(&HD9, 4) = "0"

        opcode(&HDA, 0) = "JP"
        opcode(&HDA, 1) = "C,$"
        opcode(&HDA, 2) = "2"
        opcode(&HDA, 3) = "3"
        opcode(&HDA, 4) = "0"

        ' The port read is also two bytes long, but its template ends in '#$' with no closing ')',
        ' the mirror image of OUT. It carries 7 and 1, which sets it apart from the plain 8-bit
        ' immediate rows that carry 1 and 0.
        opcode(&HDB, 0) = "IN"
        opcode(&HDB, 1) = "A,(#$"
        opcode(&HDB, 2) = "7"
        opcode(&HDB, 3) = "2"
        opcode(&HDB, 4) = "1"

        opcode(&HDC, 0) = "CALL"
        opcode(&HDC, 1) = "C,$"
        opcode(&HDC, 2) = "2"
        opcode(&HDC, 3) = "3"
        opcode(&HDC, 4) = "0"

        opcode(&HDD, 0) = "DB"
        opcode(&HDD, 1) = ""
        opcode(&HDD, 2) = "0"
        opcode(&HDD, 3) = "1"
        opcode(&HDD, 4) = "0"

        opcode(&HDE, 0) = "SBC"
        opcode(&HDE, 1) = "#$"
        opcode(&HDE, 2) = "1"
        opcode(&HDE, 3) = "2"
        opcode(&HDE, 4) = "0"

        opcode(&HDF, 0) = "RST"
        opcode(&HDF, 1) = "$0018"
        opcode(&HDF, 2) = "0"
        opcode(&HDF, 3) = "1"
        opcode(&HDF, 4) = "0"

        opcode(&HE0, 0) = "RET"
        opcode(&HE0, 1) = "PO"
        opcode(&HE0, 2) = "0"
        opcode(&HE0, 3) = "1"
        opcode(&HE0, 4) = "0"

        opcode(&HE1, 0) = "POP"
        opcode(&HE1, 1) = "HL"
        opcode(&HE1, 2) = "0"
        opcode(&HE1, 3) = "1"
        opcode(&HE1, 4) = "0"

        opcode(&HE2, 0) = "JP"
        opcode(&HE2, 1) = "PO,$"
        opcode(&HE2, 2) = "2"
        opcode(&HE2, 3) = "3"
        opcode(&HE2, 4) = "0"

        ' This exchange swaps HL with the 16-bit word at the top of the stack. The stack pointer
        ' supplies the address, so no operand bytes follow.
        opcode(&HE3, 0) = "EX"
        opcode(&HE3, 1) = "HL,(SP)"
        opcode(&HE3, 2) = "0"
        opcode(&HE3, 3) = "1"
        opcode(&HE3, 4) = "0"

        opcode(&HE4, 0) = "CALL"
        opcode(&HE4, 1) = "PO,$"
        opcode(&HE4, 2) = "2"
        opcode(&HE4, 3) = "3"
        opcode(&HE4, 4) = "0"

        opcode(&HE5, 0) = "PUSH"
        opcode(&HE5, 1) = "HL"
        opcode(&HE5, 2) = "0"
        opcode(&HE5, 3) = "1"
        opcode(&HE5, 4) = "0"

        opcode(&HE6, 0) = "AND"
        opcode(&HE6, 1) = "#$"
        opcode(&HE6, 2) = "1"
        opcode(&HE6, 3) = "2"
        opcode(&HE6, 4) = "0"

        opcode(&HE7, 0) = "RST"
        opcode(&HE7, 1) = "$0020"
        opcode(&HE7, 2) = "0"
        opcode(&HE7, 3) = "1"
        opcode(&HE7, 4) = "0"

        opcode(&HE8, 0) = "RET"
        opcode(&HE8, 1) = "PE"
        opcode(&HE8, 2) = "0"
        opcode(&HE8, 3) = "1"
        opcode(&HE8, 4) = "0"

        ' Despite the JP mnemonic, this form jumps to the address held in HL and needs no operand
        ' bytes. It is therefore the only JP row with a length of 1 and 0 in column 2.
        opcode(&HE9, 0) = "JP"
        opcode(&HE9, 1) = "HL"
        opcode(&HE9, 2) = "0"
        opcode(&HE9, 3) = "1"
        opcode(&HE9, 4) = "0"

        opcode(&HEA, 0) = "JP"
        opcode(&HEA, 1) = "PE,$"
        opcode(&HEA, 2) = "2"
        opcode(&HEA, 3) = "3"
        opcode(&HEA, 4) = "0"

        ' The register exchange of DE and HL names both pairs in the template and adds no bytes.
        opcode(&HEB, 0) = "EX"
        opcode(&HEB, 1) = "DE,HL"
        opcode(&HEB, 2) = "0"
        opcode(&HEB, 3) = "1"
        opcode(&HEB, 4) = "0"

        opcode(&HEC, 0) = "CALL"
        opcode(&HEC, 1) = "PE,$"
        opcode(&HEC, 2) = "2"
        opcode(&HEC, 3) = "3"
        opcode(&HEC, 4) = "0"

        opcode(&HED, 0) = "DB"
        opcode(&HED, 1) = ""
        opcode(&HED, 2) = "0"
        opcode(&HED, 3) = "1"
        opcode(&HED, 4) = "0"

        opcode(&HEE, 0) = "XOR"
        opcode(&HEE, 1) = "#$"
        opcode(&HEE, 2) = "1"
        opcode(&HEE, 3) = "2"
        opcode(&HEE, 4) = "0"

        opcode(&HEF, 0) = "RST"
        opcode(&HEF, 1) = "$0028"
        opcode(&HEF, 2) = "0"
        opcode(&HEF, 3) = "1"
        opcode(&HEF, 4) = "0"

        opcode(&HF0, 0) = "RET"
        opcode(&HF0, 1) = "P"
        opcode(&HF0, 2) = "0"
        opcode(&HF0, 3) = "1"
        opcode(&HF0, 4) = "0"

        opcode(&HF1, 0) = "POP"
        opcode(&HF1, 1) = "AF"
        opcode(&HF1, 2) = "0"
        opcode(&HF1, 3) = "1"
        opcode(&HF1, 4) = "0"

        opcode(&HF2, 0) = "JP"
        opcode(&HF2, 1) = "P,$"
        opcode(&HF2, 2) = "2"
        opcode(&HF2, 3) = "3"
        opcode(&HF2, 4) = "0"

        ' DI and EI at &HFB take no operands and share the plain one-byte layout.
        opcode(&HF3, 0) = "DI"
        opcode(&HF3, 1) = ""
        opcode(&HF3, 2) = "0"
        opcode(&HF3, 3) = "1"
        opcode(&HF3, 4) = "0"

        opcode(&HF4, 0) = "CALL"
        opcode(&HF4, 1) = "P,$"
        opcode(&HF4, 2) = "2"
        opcode(&HF4, 3) = "3"
        opcode(&HF4, 4) = "0"

        opcode(&HF5, 0) = "PUSH"
        opcode(&HF5, 1) = "AF"
        opcode(&HF5, 2) = "0"
        opcode(&HF5, 3) = "1"
        opcode(&HF5, 4) = "0"

        opcode(&HF6, 0) = "OR"
        opcode(&HF6, 1) = "#$"
        opcode(&HF6, 2) = "1"
        opcode(&HF6, 3) = "2"
        opcode(&HF6, 4) = "0"

        opcode(&HF7, 0) = "RST"
        opcode(&HF7, 1) = "$0030"
        opcode(&HF7, 2) = "0"
        opcode(&HF7, 3) = "1"
        opcode(&HF7, 4) = "0"

        opcode(&HF8, 0) = "RET"
        opcode(&HF8, 1) = "M"
        opcode(&HF8, 2) = "0"
        opcode(&HF8, 3) = "1"
        opcode(&HF8, 4) = "0"

        ' Loading SP from HL copies a register pair, so unlike LD SP,#$ at &H31 it carries no
        ' immediate and is one byte long.
        opcode(&HF9, 0) = "LD"
        opcode(&HF9, 1) = "SP,HL"
        opcode(&HF9, 2) = "0"
        opcode(&HF9, 3) = "1"
        opcode(&HF9, 4) = "0"

        opcode(&HFA, 0) = "JP"
        opcode(&HFA, 1) = "M,$"
        opcode(&HFA, 2) = "2"
        opcode(&HFA, 3) = "3"
        opcode(&HFA, 4) = "0"

        opcode(&HFB, 0) = "EI"
        opcode(&HFB, 1) = ""
        opcode(&HFB, 2) = "0"
        opcode(&HFB, 3) = "1"
        opcode(&HFB, 4) = "0"

        opcode(&HFC, 0) = "CALL"
        opcode(&HFC, 1) = "M,$"
        opcode(&HFC, 2) = "2"
        opcode(&HFC, 3) = "3"
        opcode(&HFC, 4) = "0"

        opcode(&HFD, 0) = "DB"
        opcode(&HFD, 1) = ""
        opcode(&HFD, 2) = "0"
        opcode(&HFD, 3) = "1"
        opcode(&HFD, 4) = "0"

        ' CP #$ is the last immediate row. With &HFF written next, every value from &H00 to &HFF
        ' gets exactly one filled row, so a lookup with any single byte finds a mnemonic and a
        ' length.
        opcode(&HFE, 0) = "CP"
        opcode(&HFE, 1) = "#$"
        opcode(&HFE, 2) = "1"
        opcode(&HFE, 3) = "2"
        opcode(&HFE, 4) = "0"

        ' The last restart row: &HFF And &H38 = &H38, which matches the fixed '$0038' text in the
        ' template.
        opcode(&HFF, 0) = "RST"
        opcode(&HFF, 1) = "$0038"
        opcode(&HFF, 2) = "0"
        opcode(&HFF, 3) = "1"
        opcode(&HFF, 4) = "0"

    End Sub

End Class
