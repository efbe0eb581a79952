' Fills three lookup tables for the Z80 instructions that follow the ED, DD and FD prefix bytes,
' one method per table, with each row indexed by the byte after the prefix. Every row has five
' text columns: the mnemonic, the operand text, a format tag that is either "0" or a code such as
' "ED1" or "DD3", the encoded length in bytes, and a last number that is 3 for port input, 2 for
' port output, 4 for loads through a direct 16-bit address and 0 otherwise. The methods only
' write, share no state besides their own table, and give the same result in any order or when run
' again. FD rows repeat the DD rows with IY in place of IX, so the two methods must be kept in
' step.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Writes one row for each ED-prefixed opcode it lists, from 40 to BB hex, and leaves every
    ''' other byte of opcode_ED as it was. Every row here has length "2" except the six LD forms
    ''' with a 16-bit address, which have length 4: prefix, opcode and two address bytes.
    ''' </summary>
    Sub コードED()
        ' All numbers are stored as text, so a reader must convert them before use. IN B,(C) is
        ' the 2 bytes ED 40 and carries 3 in the last column, the value every port-input row uses.
        opcode_ED(&H40, 0) = "IN"
        opcode_ED(&H40, 1) = "B,(C)"
        opcode_ED(&H40, 2) = "0"
        opcode_ED(&H40, 3) = "2"
        opcode_ED(&H40, 4) = "3"

        ' OUT (C),B is also 2 bytes but has 2 in the last column, the value every port-output row
        ' in this table uses, including the block forms further down.
        opcode_ED(&H41, 0) = "OUT"
        opcode_ED(&H41, 1) = "(C),B"
        opcode_ED(&H41, 2) = "0"
        opcode_ED(&H41, 3) = "2"
        opcode_ED(&H41, 4) = "2"

        opcode_ED(&H42, 0) = "SBC"
        opcode_ED(&H42, 1) = "HL,BC"
        opcode_ED(&H42, 2) = "0"
        opcode_ED(&H42, 3) = "2"
        opcode_ED(&H42, 4) = "0"

        opcode_ED(&H43, 0) = "LD"
        ' The operand holds only what follows the address, a closing parenthesis and the register,
        ' so printed alone it would read "LD ),BC". The ED1 tag on the next line marks the row as
        ' needing "(" and the address in front; rows 53 and 73 use the same tag.
        opcode_ED(&H43, 1) = "),BC"
        opcode_ED(&H43, 2) = "ED1"
        opcode_ED(&H43, 3) = "4"
        opcode_ED(&H43, 4) = "4"

        opcode_ED(&H44, 0) = "NEG"
        ' An empty operand here means the instruction takes none. The DD3 to DD6 rows also have an
        ' empty operand, but those sit next to a tag instead of "0".
        opcode_ED(&H44, 1) = ""
        opcode_ED(&H44, 2) = "0"
        opcode_ED(&H44, 3) = "2"
        opcode_ED(&H44, 4) = "0"

        opcode_ED(&H45, 0) = "RETN"
        opcode_ED(&H45, 1) = ""
        opcode_ED(&H45, 2) = "0"
        opcode_ED(&H45, 3) = "2"
        opcode_ED(&H45, 4) = "0"

        opcode_ED(&H46, 0) = "IM"
        ' For IM the operand is the literal interrupt-mode digit. It is display text like any
        ' other operand and has nothing to do with the "0" format tag in column 2.
        opcode_ED(&H46, 1) = "0"
        opcode_ED(&H46, 2) = "0"
        opcode_ED(&H46, 3) = "2"
        opcode_ED(&H46, 4) = "0"

        ' LD I,A and LD R,A at 47 and 4F, and the reverse moves at 57 and 5F, name both registers
        ' in the operand, so they are plain two-byte rows with tag 0.
        opcode_ED(&H47, 0) = "LD"
        opcode_ED(&H47, 1) = "I,A"
        opcode_ED(&H47, 2) = "0"
        opcode_ED(&H47, 3) = "2"
        opcode_ED(&H47, 4) = "0"

        opcode_ED(&H48, 0) = "IN"
        opcode_ED(&H48, 1) = "C,(C)"
        opcode_ED(&H48, 2) = "0"
        opcode_ED(&H48, 3) = "2"
        opcode_ED(&H48, 4) = "3"

        opcode_ED(&H49, 0) = "OUT"
        opcode_ED(&H49, 1) = "(C),C"
        opcode_ED(&H49, 2) = "0"
        opcode_ED(&H49, 3) = "2"
        opcode_ED(&H49, 4) = "2"

        opcode_ED(&H4A, 0) = "ADC"
        opcode_ED(&H4A, 1) = "HL,BC"
        opcode_ED(&H4A, 2) = "0"
        opcode_ED(&H4A, 3) = "2"
        opcode_ED(&H4A, 4) = "0"

        opcode_ED(&H4B, 0) = "LD"
        ' This form is the reverse of ED1: the text ends in "($", so the address and the closing
        ' parenthesis come after it. For the bytes ED 4B 00 80 the row gives LD with length 4, and
        ' the two address bytes are stored low byte first, so the address is 8000 hex.
        opcode_ED(&H4B, 1) = "BC,($"
        opcode_ED(&H4B, 2) = "ED2"
        opcode_ED(&H4B, 3) = "4"
        opcode_ED(&H4B, 4) = "4"

        opcode_ED(&H4D, 0) = "RETI"
        opcode_ED(&H4D, 1) = ""
        opcode_ED(&H4D, 2) = "0"
        opcode_ED(&H4D, 3) = "2"
        opcode_ED(&H4D, 4) = "0"

        opcode_ED(&H4F, 0) = "LD"
        opcode_ED(&H4F, 1) = "R,A"
        opcode_ED(&H4F, 2) = "0"
        opcode_ED(&H4F, 3) = "2"
        opcode_ED(&H4F, 4) = "0"

        opcode_ED(&H50, 0) = "IN"
        opcode_ED(&H50, 1) = "D,(C)"
        opcode_ED(&H50, 2) = "0"
        opcode_ED(&H50, 3) = "2"
        opcode_ED(&H50, 4) = "3"

        opcode_ED(&H51, 0) = "OUT"
        opcode_ED(&H51, 1) = "(C),D"
        opcode_ED(&H51, 2) = "0"
        opcode_ED(&H51, 3) = "2"
        opcode_ED(&H51, 4) = "2"

        opcode_ED(&H52, 0) = "SBC"
        opcode_ED(&H52, 1) = "HL,DE"
        opcode_ED(&H52, 2) = "0"
        opcode_ED(&H52, 3) = "2"
        opcode_ED(&H52, 4) = "0"

        opcode_ED(&H53, 0) = "LD"
        opcode_ED(&H53, 1) = "),DE"
        opcode_ED(&H53, 2) = "ED1"
        opcode_ED(&H53, 3) = "4"
        opcode_ED(&H53, 4) = "4"

        opcode_ED(&H56, 0) = "IM"
        opcode_ED(&H56, 1) = "1"
        opcode_ED(&H56, 2) = "0"
        opcode_ED(&H56, 3) = "2"
        opcode_ED(&H56, 4) = "0"

        opcode_ED(&H57, 0) = "LD"
        opcode_ED(&H57, 1) = "A,I"
        opcode_ED(&H57, 2) = "0"
        opcode_ED(&H57, 3) = "2"
        opcode_ED(&H57, 4) = "0"

        opcode_ED(&H58, 0) = "IN"
        opcode_ED(&H58, 1) = "E,(C)"
        opcode_ED(&H58, 2) = "0"
        opcode_ED(&H58, 3) = "2"
        opcode_ED(&H58, 4) = "3"

        opcode_ED(&H59, 0) = "OUT"
        opcode_ED(&H59, 1) = "(C),E"
        opcode_ED(&H59, 2) = "0"
        opcode_ED(&H59, 3) = "2"
        opcode_ED(&H59, 4) = "2"

        opcode_ED(&H5A, 0) = "ADC"
        opcode_ED(&H5A, 1) = "HL,DE"
        opcode_ED(&H5A, 2) = "0"
        opcode_ED(&H5A, 3) = "2"
        opcode_ED(&H5A, 4) = "0"

        opcode_ED(&H5B, 0) = "LD"
        opcode_ED(&H5B, 1) = "DE,($"
        opcode_ED(&H5B, 2) = "ED2"
        opcode_ED(&H5B, 3) = "4"
        opcode_ED(&H5B, 4) = "4"

        opcode_ED(&H5E, 0) = "IM"
        opcode_ED(&H5E, 1) = "2"
        opcode_ED(&H5E, 2) = "0"
        opcode_ED(&H5E, 3) = "2"
        opcode_ED(&H5E, 4) = "0"

        opcode_ED(&H5F, 0) = "LD"
        opcode_ED(&H5F, 1) = "A,R"
        opcode_ED(&H5F, 2) = "0"
        opcode_ED(&H5F, 3) = "2"
        opcode_ED(&H5F, 4) = "0"

        opcode_ED(&H60, 0) = "IN"
        opcode_ED(&H60, 1) = "H,(C)"
        opcode_ED(&H60, 2) = "0"
        opcode_ED(&H60, 3) = "2"
        opcode_ED(&H60, 4) = "3"

        opcode_ED(&H61, 0) = "OUT"
        opcode_ED(&H61, 1) = "(C),H"
        opcode_ED(&H61, 2) = "0"
        opcode_ED(&H61, 3) = "2"
        opcode_ED(&H61, 4) = "2"

        opcode_ED(&H62, 0) = "SBC"
        opcode_ED(&H62, 1) = "HL,HL"
        opcode_ED(&H62, 2) = "0"
        opcode_ED(&H62, 3) = "2"
        opcode_ED(&H62, 4) = "0"

        opcode_ED(&H67, 0) = "RRD"
        opcode_ED(&H67, 1) = ""
        opcode_ED(&H67, 2) = "0"
        opcode_ED(&H67, 3) = "2"
        opcode_ED(&H67, 4) = "0"

        opcode_ED(&H68, 0) = "IN"
        opcode_ED(&H68, 1) = "L,(C)"
        opcode_ED(&H68, 2) = "0"
        opcode_ED(&H68, 3) = "2"
        opcode_ED(&H68, 4) = "3"

        opcode_ED(&H69, 0) = "OUT"
        opcode_ED(&H69, 1) = "(C),L"
        opcode_ED(&H69, 2) = "0"
        opcode_ED(&H69, 3) = "2"
        opcode_ED(&H69, 4) = "2"

        opcode_ED(&H6A, 0) = "ADC"
        opcode_ED(&H6A, 1) = "HL,HL"
        opcode_ED(&H6A, 2) = "0"
        opcode_ED(&H6A, 3) = "2"
        opcode_ED(&H6A, 4) = "0"

        opcode_ED(&H6F, 0) = "RLD"
        opcode_ED(&H6F, 1) = ""
        opcode_ED(&H6F, 2) = "0"
        opcode_ED(&H6F, 3) = "2"
        opcode_ED(&H6F, 4) = "0"

        opcode_ED(&H72, 0) = "SBC"
        opcode_ED(&H72, 1) = "HL,SP"
        opcode_ED(&H72, 2) = "0"
        opcode_ED(&H72, 3) = "2"
        opcode_ED(&H72, 4) = "0"

        opcode_ED(&H73, 0) = "LD"
        opcode_ED(&H73, 1) = "),SP"
        opcode_ED(&H73, 2) = "ED1"
        opcode_ED(&H73, 3) = "4"
        opcode_ED(&H73, 4) = "4"

        opcode_ED(&H78, 0) = "IN"
        opcode_ED(&H78, 1) = "A,(C)"
        opcode_ED(&H78, 2) = "0"
        opcode_ED(&H78, 3) = "2"
        opcode_ED(&H78, 4) = "3"

        opcode_ED(&H79, 0) = "OUT"
        opcode_ED(&H79, 1) = "(C),A"
        opcode_ED(&H79, 2) = "0"
        opcode_ED(&H79, 3) = "2"
        opcode_ED(&H79, 4) = "2"

        opcode_ED(&H7A, 0) = "ADC"
        opcode_ED(&H7A, 1) = "HL,SP"
        opcode_ED(&H7A, 2) = "0"
        opcode_ED(&H7A, 3) = "2"
        opcode_ED(&H7A, 4) = "0"

        opcode_ED(&H7B, 0) = "LD"
        opcode_ED(&H7B, 1) = "SP,($"
        opcode_ED(&H7B, 2) = "ED2"
        opcode_ED(&H7B, 3) = "4"
        opcode_ED(&H7B, 4) = "4"

        ' LDI opens the block transfer, compare and port rows. The repeating forms such as LDIR at
        ' B0 are still 2 bytes long, because the processor does the repetition and it adds nothing
        ' to the encoding.
        opcode_ED(&HA0, 0) = "LDI"
        opcode_ED(&HA0, 1) = ""
        opcode_ED(&HA0, 2) = "0"
        opcode_ED(&HA0, 3) = "2"
        opcode_ED(&HA0, 4) = "0"

        opcode_ED(&HA1, 0) = "CPI"
        opcode_ED(&HA1, 1) = ""
        opcode_ED(&HA1, 2) = "0"
        opcode_ED(&HA1, 3) = "2"
        opcode_ED(&HA1, 4) = "0"

        ' INI and OUTI keep the port-input 3 and port-output 2 in the last column even though
        ' their operand is empty, so that column follows the kind of operation, not the operand
        ' text.
        opcode_ED(&HA2, 0) = "INI"
        opcode_ED(&HA2, 1) = ""
        opcode_ED(&HA2, 2) = "0"
        opcode_ED(&HA2, 3) = "2"
        opcode_ED(&HA2, 4) = "3"

        opcode_ED(&HA3, 0) = "OUTI"
        opcode_ED(&HA3, 1) = ""
        opcode_ED(&HA3, 2) = "0"
        opcode_ED(&HA3, 3) = "2"
        opcode_ED(&HA3, 4) = "2"

        opcode_ED(&HA8, 0) = "LDD"
        opcode_ED(&HA8, 1) = ""
        opcode_ED(&HA8, 2) = "0"
        opcode_ED(&HA8, 3) = "2"
        opcode_ED(&HA8, 4) = "0"

        opcode_ED(&HA9, 0) = "CPD"
        opcode_ED(&HA9, 1) = ""
        opcode_ED(&HA9, 2) = "0"
        opcode_ED(&HA9, 3) = "2"
        opcode_ED(&HA9, 4) = "0"

        opcode_ED(&HAA, 0) = "IND"
        opcode_ED(&HAA, 1) = ""
        opcode_ED(&HAA, 2) = "0"
        opcode_ED(&HAA, 3) = "2"
        opcode_ED(&HAA, 4) = "3"

        opcode_ED(&HAB, 0) = "OUTD"
        opcode_ED(&HAB, 1) = ""
        opcode_ED(&HAB, 2) = "0"
        opcode_ED(&HAB, 3) = "2"
        opcode_ED(&HAB, 4) = "2"

        opcode_ED(&HB0, 0) = "LDIR"
        opcode_ED(&HB0, 1) = ""
        opcode_ED(&HB0, 2) = "0"
        opcode_ED(&HB0, 3) = "2"
        opcode_ED(&HB0, 4) = "0"

        opcode_ED(&HB1, 0) = "CPIR"
        opcode_ED(&HB1, 1) = ""
        opcode_ED(&HB1, 2) = "0"
        opcode_ED(&HB1, 3) = "2"
        opcode_ED(&HB1, 4) = "0"

        opcode_ED(&HB2, 0) = "INIR"
        opcode_ED(&HB2, 1) = ""
        opcode_ED(&HB2, 2) = "0"
        opcode_ED(&HB2, 3) = "2"
        opcode_ED(&HB2, 4) = "3"

        opcode_ED(&HB3, 0) = "OTIR"
        opcode_ED(&HB3, 1) = ""
        opcode_ED(&HB3, 2) = "0"
        opcode_ED(&HB3, 3) = "2"
        opcode_ED(&HB3, 4) = "2"

        opcode_ED(&HB8, 0) = "LDDR"
        opcode_ED(&HB8, 1) = ""
        opcode_ED(&HB8, 2) = "0"
        opcode_ED(&HB8, 3) = "2"
        opcode_ED(&HB8, 4) = "0"

        opcode_ED(&HB9, 0) = "CPDR"
        opcode_ED(&HB9, 1) = ""
        opcode_ED(&HB9, 2) = "0"
        opcode_ED(&HB9, 3) = "2"
        opcode_ED(&HB9, 4) = "0"

        opcode_ED(&HBA, 0) = "INDR"
        opcode_ED(&HBA, 1) = ""
        opcode_ED(&HBA, 2) = "0"
        opcode_ED(&HBA, 3) = "2"
        opcode_ED(&HBA, 4) = "3"

        opcode_ED(&HBB, 0) = "OTDR"
        opcode_ED(&HBB, 1) = ""
        opcode_ED(&HBB, 2) = "0"
        opcode_ED(&HBB, 3) = "2"
        opcode_ED(&HBB, 4) = "2"

    End Sub
    ''' <summary>
    ''' Fills opcode_DD for the bytes that follow DD, where the instruction works on IX. Lengths are
    ''' 2 for register-only forms, 3 when a signed displacement byte follows the opcode, and 4 when
    ''' a 16-bit value, or a displacement plus an immediate byte, follows.
    ''' </summary>
    Sub コードDD()

        opcode_DD(&H9, 0) = "ADD"
        opcode_DD(&H9, 1) = "IX,BC"
        opcode_DD(&H9, 2) = "0"
        opcode_DD(&H9, 3) = "2"
        opcode_DD(&H9, 4) = "0"

        opcode_DD(&H19, 0) = "ADD"
        opcode_DD(&H19, 1) = "IX,DE"
        opcode_DD(&H19, 2) = "0"
        opcode_DD(&H19, 3) = "2"
        opcode_DD(&H19, 4) = "0"

        opcode_DD(&H21, 0) = "LD"
        ' LD IX,nn has no operand text at all. Tag DD3 and length 4 (DD, 21, two data bytes) carry
        ' the whole form, and the last column stays 0 because the two bytes are data, not an
        ' address.
        opcode_DD(&H21, 1) = ""
        opcode_DD(&H21, 2) = "DD3"
        opcode_DD(&H21, 3) = "4"
        opcode_DD(&H21, 4) = "0"

        opcode_DD(&H22, 0) = "LD"
        opcode_DD(&H22, 1) = ""
        ' DD4 is the store LD (nn),IX and DD5 at 2A is the load LD IX,(nn). Both put 4 in the last
        ' column, like the addressed loads in the ED table.
        opcode_DD(&H22, 2) = "DD4"
        opcode_DD(&H22, 3) = "4"
        opcode_DD(&H22, 4) = "4"

        opcode_DD(&H23, 0) = "INC"
        ' INC IX here and DEC IX at 2B name the register in the operand, so they need no tag.
        opcode_DD(&H23, 1) = "IX"
        opcode_DD(&H23, 2) = "0"
        opcode_DD(&H23, 3) = "2"
        opcode_DD(&H23, 4) = "0"

        opcode_DD(&H29, 0) = "ADD"
        opcode_DD(&H29, 1) = "IX,IX"
        opcode_DD(&H29, 2) = "0"
        opcode_DD(&H29, 3) = "2"
        opcode_DD(&H29, 4) = "0"

        opcode_DD(&H2A, 0) = "LD"
        opcode_DD(&H2A, 1) = ""
        opcode_DD(&H2A, 2) = "DD5"
        opcode_DD(&H2A, 3) = "4"
        opcode_DD(&H2A, 4) = "4"

        opcode_DD(&H2B, 0) = "DEC"
        opcode_DD(&H2B, 1) = "IX"
        opcode_DD(&H2B, 2) = "0"
        opcode_DD(&H2B, 3) = "2"
        opcode_DD(&H2B, 4) = "0"

        opcode_DD(&H34, 0) = "INC"
        ' The operand ")" is the tail that comes after the index register and displacement, and
        ' tag DD2 marks that shape. INC, DEC, the stores from 70 to 77, and SUB, AND, XOR, OR and
        ' CP all use it.
        opcode_DD(&H34, 1) = ")"
        opcode_DD(&H34, 2) = "DD2"
        opcode_DD(&H34, 3) = "3"
        opcode_DD(&H34, 4) = "0"

        opcode_DD(&H35, 0) = "DEC"
        opcode_DD(&H35, 1) = ")"
        opcode_DD(&H35, 2) = "DD2"
        opcode_DD(&H35, 3) = "3"
        opcode_DD(&H35, 4) = "0"

        opcode_DD(&H36, 0) = "LD"
        opcode_DD(&H36, 1) = ""
        ' LD (IX+d),n gets its own tag DD6, not DD2, because two bytes follow the opcode: first
        ' the displacement, then the immediate value. That gives the length of 4.
        opcode_DD(&H36, 2) = "DD6"
        opcode_DD(&H36, 3) = "4"
        opcode_DD(&H36, 4) = "0"

        opcode_DD(&H39, 0) = "ADD"
        opcode_DD(&H39, 1) = "IX,SP"
        opcode_DD(&H39, 2) = "0"
        opcode_DD(&H39, 3) = "2"
        opcode_DD(&H39, 4) = "0"

        opcode_DD(&H46, 0) = "LD"
        ' DD1 rows end in "(IX" and need the displacement and ")" after them. For DD 46 05 the row
        ' gives LD with length 3, and the third byte 05 is the displacement, read as signed, so
        ' the values 80 to FF hex stand for negative offsets.
        opcode_DD(&H46, 1) = "B,(IX"
        opcode_DD(&H46, 2) = "DD1"
        opcode_DD(&H46, 3) = "3"
        opcode_DD(&H46, 4) = "0"

        opcode_DD(&H4E, 0) = "LD"
        opcode_DD(&H4E, 1) = "C,(IX"
        opcode_DD(&H4E, 2) = "DD1"
        opcode_DD(&H4E, 3) = "3"
        opcode_DD(&H4E, 4) = "0"

        opcode_DD(&H56, 0) = "LD"
        opcode_DD(&H56, 1) = "D,(IX"
        opcode_DD(&H56, 2) = "DD1"
        opcode_DD(&H56, 3) = "3"
        opcode_DD(&H56, 4) = "0"

        opcode_DD(&H5E, 0) = "LD"
        opcode_DD(&H5E, 1) = "E,(IX"
        opcode_DD(&H5E, 2) = "DD1"
        opcode_DD(&H5E, 3) = "3"
        opcode_DD(&H5E, 4) = "0"

        opcode_DD(&H66, 0) = "LD"
        opcode_DD(&H66, 1) = "H,(IX"
        opcode_DD(&H66, 2) = "DD1"
        opcode_DD(&H66, 3) = "3"
        opcode_DD(&H66, 4) = "0"

        opcode_DD(&H6E, 0) = "LD"
        opcode_DD(&H6E, 1) = "L,(IX"
        opcode_DD(&H6E, 2) = "DD1"
        opcode_DD(&H6E, 3) = "3"
        opcode_DD(&H6E, 4) = "0"

        opcode_DD(&H70, 0) = "LD"
        opcode_DD(&H70, 1) = "),B"
        opcode_DD(&H70, 2) = "DD2"
        opcode_DD(&H70, 3) = "3"
        opcode_DD(&H70, 4) = "0"

        opcode_DD(&H71, 0) = "LD"
        opcode_DD(&H71, 1) = "),C"
        opcode_DD(&H71, 2) = "DD2"
        opcode_DD(&H71, 3) = "3"
        opcode_DD(&H71, 4) = "0"

        opcode_DD(&H72, 0) = "LD"
        opcode_DD(&H72, 1) = "),D"
        opcode_DD(&H72, 2) = "DD2"
        opcode_DD(&H72, 3) = "3"
        opcode_DD(&H72, 4) = "0"

        opcode_DD(&H73, 0) = "LD"
        opcode_DD(&H73, 1) = "),E"
        opcode_DD(&H73, 2) = "DD2"
        opcode_DD(&H73, 3) = "3"
        opcode_DD(&H73, 4) = "0"

        opcode_DD(&H74, 0) = "LD"
        opcode_DD(&H74, 1) = "),H"
        opcode_DD(&H74, 2) = "DD2"
        opcode_DD(&H74, 3) = "3"
        opcode_DD(&H74, 4) = "0"

        opcode_DD(&H75, 0) = "LD"
        opcode_DD(&H75, 1) = "),L"
        opcode_DD(&H75, 2) = "DD2"
        opcode_DD(&H75, 3) = "3"
        opcode_DD(&H75, 4) = "0"

        opcode_DD(&H77, 0) = "LD"
        opcode_DD(&H77, 1) = "),A"
        opcode_DD(&H77, 2) = "DD2"
        opcode_DD(&H77, 3) = "3"
        opcode_DD(&H77, 4) = "0"

        opcode_DD(&H7E, 0) = "LD"
        opcode_DD(&H7E, 1) = "A,(IX"
        opcode_DD(&H7E, 2) = "DD1"
        opcode_DD(&H7E, 3) = "3"
        opcode_DD(&H7E, 4) = "0"

        ' ADD, ADC and SBC name A explicitly, so they use the DD1 shape. SUB and the logic
        ' operations below have no register before the parenthesis, so they use DD2 with just ")".
        opcode_DD(&H86, 0) = "ADD"
        opcode_DD(&H86, 1) = "A,(IX"
        opcode_DD(&H86, 2) = "DD1"
        opcode_DD(&H86, 3) = "3"
        opcode_DD(&H86, 4) = "0"

        opcode_DD(&H8E, 0) = "ADC"
        opcode_DD(&H8E, 1) = "A,(IX"
        opcode_DD(&H8E, 2) = "DD1"
        opcode_DD(&H8E, 3) = "3"
        opcode_DD(&H8E, 4) = "0"

        opcode_DD(&H96, 0) = "SUB"
        opcode_DD(&H96, 1) = ")"
        opcode_DD(&H96, 2) = "DD2"
        opcode_DD(&H96, 3) = "3"
        opcode_DD(&H96, 4) = "0"

        opcode_DD(&H9E, 0) = "SBC"
        opcode_DD(&H9E, 1) = "A,(IX"
        opcode_DD(&H9E, 2) = "DD1"
        opcode_DD(&H9E, 3) = "3"
        opcode_DD(&H9E, 4) = "0"

        opcode_DD(&HA6, 0) = "AND"
        opcode_DD(&HA6, 1) = ")"
        opcode_DD(&HA6, 2) = "DD2"
        opcode_DD(&HA6, 3) = "3"
        opcode_DD(&HA6, 4) = "0"

        opcode_DD(&HAE, 0) = "XOR"
        opcode_DD(&HAE, 1) = ")"
        opcode_DD(&HAE, 2) = "DD2"
        opcode_DD(&HAE, 3) = "3"
        opcode_DD(&HAE, 4) = "0"

        opcode_DD(&HB6, 0) = "OR"
        opcode_DD(&HB6, 1) = ")"
        opcode_DD(&HB6, 2) = "DD2"
        opcode_DD(&HB6, 3) = "3"
        opcode_DD(&HB6, 4) = "0"

        opcode_DD(&HBE, 0) = "CP"
        opcode_DD(&HBE, 1) = ")"
        opcode_DD(&HBE, 2) = "DD2"
        opcode_DD(&HBE, 3) = "3"
        opcode_DD(&HBE, 4) = "0"

        ' The star in the mnemonic and the empty tag in place of "0" set this row apart. The real
        ' operation sits in the fourth byte, after the displacement, so this table cannot name it;
        ' length 4 covers DD, CB, the displacement and that byte.
        opcode_DD(&HCB, 0) = "*DDCB"
        opcode_DD(&HCB, 1) = ""
        opcode_DD(&HCB, 2) = ""
        opcode_DD(&HCB, 3) = "4"
        opcode_DD(&HCB, 4) = "0"

        ' POP, EX, PUSH, JP and LD SP at the end of the table are register-only forms of 2 bytes
        ' with tag 0 and 0 in the last column.
        opcode_DD(&HE1, 0) = "POP"
        opcode_DD(&HE1, 1) = "IX"
        opcode_DD(&HE1, 2) = "0"
        opcode_DD(&HE1, 3) = "2"
        opcode_DD(&HE1, 4) = "0"

        opcode_DD(&HE3, 0) = "EX"
        opcode_DD(&HE3, 1) = "(SP),IX"
        opcode_DD(&HE3, 2) = "0"
        opcode_DD(&HE3, 3) = "2"
        opcode_DD(&HE3, 4) = "0"

        opcode_DD(&HE5, 0) = "PUSH"
        opcode_DD(&HE5, 1) = "IX"
        opcode_DD(&HE5, 2) = "0"
        opcode_DD(&HE5, 3) = "2"
        opcode_DD(&HE5, 4) = "0"

        opcode_DD(&HE9, 0) = "JP"
        opcode_DD(&HE9, 1) = "(IX)"
        opcode_DD(&HE9, 2) = "0"
        opcode_DD(&HE9, 3) = "2"
        opcode_DD(&HE9, 4) = "0"

        opcode_DD(&HF9, 0) = "LD"
        opcode_DD(&HF9, 1) = "SP,IX"
        opcode_DD(&HF9, 2) = "0"
        opcode_DD(&HF9, 3) = "2"
        opcode_DD(&HF9, 4) = "0"


    End Sub
    ''' <summary>
    ''' Mirrors the DD method row for row, with IY in place of IX and the tags FD1 to FD6 in place
    ''' of DD1 to DD6. Lengths and last-column values match, so a change to one table normally needs
    ''' the same change in the other.
    ''' </summary>
    Sub コードFD()

        opcode_FD(&H9, 0) = "ADD"
        opcode_FD(&H9, 1) = "IY,BC"
        opcode_FD(&H9, 2) = "0"
        opcode_FD(&H9, 3) = "2"
        opcode_FD(&H9, 4) = "0"

        opcode_FD(&H19, 0) = "ADD"
        opcode_FD(&H19, 1) = "IY,DE"
        opcode_FD(&H19, 2) = "0"
        opcode_FD(&H19, 3) = "2"
        opcode_FD(&H19, 4) = "0"

        opcode_FD(&H21, 0) = "LD"
        opcode_FD(&H21, 1) = ""
        ' FD3 is LD IY,nn, 4 bytes long, with the two data bytes after the opcode stored low byte
        ' first. For example, FD 21 34 12 loads 1234 hex.
        opcode_FD(&H21, 2) = "FD3"
        opcode_FD(&H21, 3) = "4"
        opcode_FD(&H21, 4) = "0"

        opcode_FD(&H22, 0) = "LD"
        opcode_FD(&H22, 1) = ""
        opcode_FD(&H22, 2) = "FD4"
        opcode_FD(&H22, 3) = "4"
        opcode_FD(&H22, 4) = "4"

        opcode_FD(&H23, 0) = "INC"
        opcode_FD(&H23, 1) = "IY"
        opcode_FD(&H23, 2) = "0"
        opcode_FD(&H23, 3) = "2"
        opcode_FD(&H23, 4) = "0"

        opcode_FD(&H29, 0) = "ADD"
        opcode_FD(&H29, 1) = "IY,IY"
        opcode_FD(&H29, 2) = "0"
        opcode_FD(&H29, 3) = "2"
        opcode_FD(&H29, 4) = "0"

        opcode_FD(&H2A, 0) = "LD"
        opcode_FD(&H2A, 1) = ""
        opcode_FD(&H2A, 2) = "FD5"
        opcode_FD(&H2A, 3) = "4"
        opcode_FD(&H2A, 4) = "4"

        opcode_FD(&H2B, 0) = "DEC"
        opcode_FD(&H2B, 1) = "IY"
        opcode_FD(&H2B, 2) = "0"
        opcode_FD(&H2B, 3) = "2"
        opcode_FD(&H2B, 4) = "0"

        opcode_FD(&H34, 0) = "INC"
        opcode_FD(&H34, 1) = ")"
        opcode_FD(&H34, 2) = "FD2"
        opcode_FD(&H34, 3) = "3"
        opcode_FD(&H34, 4) = "0"

        opcode_FD(&H35, 0) = "DEC"
        opcode_FD(&H35, 1) = ")"
        opcode_FD(&H35, 2) = "FD2"
        opcode_FD(&H35, 3) = "3"
        opcode_FD(&H35, 4) = "0"

        opcode_FD(&H36, 0) = "LD"
        opcode_FD(&H36, 1) = ""
        opcode_FD(&H36, 2) = "FD6"
        opcode_FD(&H36, 3) = "4"
        opcode_FD(&H36, 4) = "0"

        opcode_FD(&H39, 0) = "ADD"
        opcode_FD(&H39, 1) = "IY,SP"
        opcode_FD(&H39, 2) = "0"
        opcode_FD(&H39, 3) = "2"
        opcode_FD(&H39, 4) = "0"

        opcode_FD(&H46, 0) = "LD"
        opcode_FD(&H46, 1) = "B,(IY"
        opcode_FD(&H46, 2) = "FD1"
        opcode_FD(&H46, 3) = "3"
        opcode_FD(&H46, 4) = "0"

        opcode_FD(&H4E, 0) = "LD"
        opcode_FD(&H4E, 1) = "C,(IY"
        opcode_FD(&H4E, 2) = "FD1"
        opcode_FD(&H4E, 3) = "3"
        opcode_FD(&H4E, 4) = "0"

        opcode_FD(&H56, 0) = "LD"
        opcode_FD(&H56, 1) = "D,(IY"
        opcode_FD(&H56, 2) = "FD1"
        opcode_FD(&H56, 3) = "3"
        opcode_FD(&H56, 4) = "0"

        opcode_FD(&H5E, 0) = "LD"
        opcode_FD(&H5E, 1) = "E,(IY"
        opcode_FD(&H5E, 2) = "FD1"
        opcode_FD(&H5E, 3) = "3"
        opcode_FD(&H5E, 4) = "0"

        opcode_FD(&H66, 0) = "LD"
        opcode_FD(&H66, 1) = "H,(IY"
        opcode_FD(&H66, 2) = "FD1"
        opcode_FD(&H66, 3) = "3"
        opcode_FD(&H66, 4) = "0"

        opcode_FD(&H6E, 0) = "LD"
        opcode_FD(&H6E, 1) = "L,(IY"
        opcode_FD(&H6E, 2) = "FD1"
        opcode_FD(&H6E, 3) = "3"
        opcode_FD(&H6E, 4) = "0"

        opcode_FD(&H70, 0) = "LD"
        opcode_FD(&H70, 1) = "),B"
        opcode_FD(&H70, 2) = "FD2"
        opcode_FD(&H70, 3) = "3"
        opcode_FD(&H70, 4) = "0"

        opcode_FD(&H71, 0) = "LD"
        opcode_FD(&H71, 1) = "),C"
        opcode_FD(&H71, 2) = "FD2"
        opcode_FD(&H71, 3) = "3"
        opcode_FD(&H71, 4) = "0"

        opcode_FD(&H72, 0) = "LD"
        opcode_FD(&H72, 1) = "),D"
        opcode_FD(&H72, 2) = "FD2"
        opcode_FD(&H72, 3) = "3"
        opcode_FD(&H72, 4) = "0"

        opcode_FD(&H73, 0) = "LD"
        opcode_FD(&H73, 1) = "),E"
        opcode_FD(&H73, 2) = "FD2"
        opcode_FD(&H73, 3) = "3"
        opcode_FD(&H73, 4) = "0"

        opcode_FD(&H74, 0) = "LD"
        opcode_FD(&H74, 1) = "),H"
        opcode_FD(&H74, 2) = "FD2"
        opcode_FD(&H74, 3) = "3"
        opcode_FD(&H74, 4) = "0"

        opcode_FD(&H75, 0) = "LD"
        opcode_FD(&H75, 1) = "),L"
        opcode_FD(&H75, 2) = "FD2"
        opcode_FD(&H75, 3) = "3"
        opcode_FD(&H75, 4) = "0"

        opcode_FD(&H77, 0) = "LD"
        opcode_FD(&H77, 1) = "),A"
        opcode_FD(&H77, 2) = "FD2"
        opcode_FD(&H77, 3) = "3"
        opcode_FD(&H77, 4) = "0"

        opcode_FD(&H7E, 0) = "LD"
        ' Like the DD1 rows, this text needs the displacement and ")" after it. For FD 7E FE, the
        ' displacement FE read as signed is -2, an offset two below IY.
        opcode_FD(&H7E, 1) = "A,(IY"
        opcode_FD(&H7E, 2) = "FD1"
        opcode_FD(&H7E, 3) = "3"
        opcode_FD(&H7E, 4) = "0"

        opcode_FD(&H86, 0) = "ADD"
        opcode_FD(&H86, 1) = "A,(IY"
        opcode_FD(&H86, 2) = "FD1"
        opcode_FD(&H86, 3) = "3"
        opcode_FD(&H86, 4) = "0"

        opcode_FD(&H8E, 0) = "ADC"
        opcode_FD(&H8E, 1) = "A,(IY"
        opcode_FD(&H8E, 2) = "FD1"
        opcode_FD(&H8E, 3) = "3"
        opcode_FD(&H8E, 4) = "0"

        opcode_FD(&H96, 0) = "SUB"
        opcode_FD(&H96, 1) = ")"
        opcode_FD(&H96, 2) = "FD2"
        opcode_FD(&H96, 3) = "3"
        opcode_FD(&H96, 4) = "0"

        opcode_FD(&H9E, 0) = "SBC"
        opcode_FD(&H9E, 1) = "A,(IY"
        opcode_FD(&H9E, 2) = "FD1"
        opcode_FD(&H9E, 3) = "3"
        opcode_FD(&H9E, 4) = "0"

        opcode_FD(&HA6, 0) = "AND"
        opcode_FD(&HA6, 1) = ")"
        opcode_FD(&HA6, 2) = "FD2"
        opcode_FD(&HA6, 3) = "3"
        opcode_FD(&HA6, 4) = "0"

        opcode_FD(&HAE, 0) = "XOR"
        opcode_FD(&HAE, 1) = ")"
        opcode_FD(&HAE, 2) = "FD2"
        opcode_FD(&HAE, 3) = "3"
        opcode_FD(&HAE, 4) = "0"

        opcode_FD(&HB6, 0) = "OR"
        opcode_FD(&HB6, 1) = ")"
        opcode_FD(&HB6, 2) = "FD2"
        opcode_FD(&HB6, 3) = "3"
        opcode_FD(&HB6, 4) = "0"

        opcode_FD(&HBE, 0) = "CP"
        opcode_FD(&HBE, 1) = ")"
        opcode_FD(&HBE, 2) = "FD2"
        opcode_FD(&HBE, 3) = "3"
        opcode_FD(&HBE, 4) = "0"

        ' As in the DD table, the star and the empty tag mark the CB sub-prefix. Its four bytes
        ' are FD, CB, the displacement, and the opcode that names the operation.
        opcode_FD(&HCB, 0) = "*FDCB"
        opcode_FD(&HCB, 1) = ""
        opcode_FD(&HCB, 2) = ""
        opcode_FD(&HCB, 3) = "4"
        opcode_FD(&HCB, 4) = "0"

        opcode_FD(&HE1, 0) = "POP"
        opcode_FD(&HE1, 1) = "IY"
        opcode_FD(&HE1, 2) = "0"
        opcode_FD(&HE1, 3) = "2"
        opcode_FD(&HE1, 4) = "0"

        opcode_FD(&HE3, 0) = "EX"
        opcode_FD(&HE3, 1) = "(SP),IY"
        opcode_FD(&HE3, 2) = "0"
        opcode_FD(&HE3, 3) = "2"
        opcode_FD(&HE3, 4) = "0"

        opcode_FD(&HE5, 0) = "PUSH"
        opcode_FD(&HE5, 1) = "IY"
        opcode_FD(&HE5, 2) = "0"
        opcode_FD(&HE5, 3) = "2"
        opcode_FD(&HE5, 4) = "0"

        ' JP (IY) jumps to the address held in IY, not to one read from memory, so despite the
        ' parentheses it has no displacement and is 2 bytes long.
        opcode_FD(&HE9, 0) = "JP"
        opcode_FD(&HE9, 1) = "(IY)"
        opcode_FD(&HE9, 2) = "0"
        opcode_FD(&HE9, 3) = "2"
        opcode_FD(&HE9, 4) = "0"

        opcode_FD(&HF9, 0) = "LD"
        ' LD SP,IY is the last row written. Any byte between 00 and FF not listed above keeps
        ' whatever opcode_FD held before this method ran.
        opcode_FD(&HF9, 1) = "SP,IY"
        opcode_FD(&HF9, 2) = "0"
        opcode_FD(&HF9, 3) = "2"
        opcode_FD(&HF9, 4) = "0"


    End Sub

End Class
