Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills oc_DDCB with one row per value of the opcode byte that comes after the displacement in
    ''' a DD CB d op sequence. The row index is that fourth byte, not the byte right after CB.
    ''' </summary>
    Sub コードDDCB()
        'DDCB
        oc_DDCB(&H0, 0) = "LD" : oc_DDCB(&H0, 1) = "B,RLC(" : oc_DDCB(&H0, 2) = "DDCB2" : oc_DDCB(&H0, 3) = "4" : oc_DDCB(&H0, 4) = "0"
        ' The length is 4 bytes for every row: DD, CB, the displacement and this opcode.
        oc_DDCB(&H1, 0) = "LD" : oc_DDCB(&H1, 1) = "C,RLC(" : oc_DDCB(&H1, 2) = "DDCB2" : oc_DDCB(&H1, 3) = "4" : oc_DDCB(&H1, 4) = "0"
        ' &H02 = 0*8 + 2, so this row is operation 0 (RLC) with register code 2, which is D. In
        ' every group of eight rows, the low three bits of the index choose the target in a fixed
        ' order: B, C, D, E, H, L, memory, A.
        oc_DDCB(&H2, 0) = "LD" : oc_DDCB(&H2, 1) = "D,RLC(" : oc_DDCB(&H2, 2) = "DDCB2" : oc_DDCB(&H2, 3) = "4" : oc_DDCB(&H2, 4) = "0"
        ' &H03 And 7 = 3 selects E. Column 1 holds both the target register and the shift name.
        ' Column 0 alone therefore does not say which operation a row performs; it reads "LD" on
        ' every register-targeting row.
        oc_DDCB(&H3, 0) = "LD" : oc_DDCB(&H3, 1) = "E,RLC(" : oc_DDCB(&H3, 2) = "DDCB2" : oc_DDCB(&H3, 3) = "4" : oc_DDCB(&H3, 4) = "0"
        ' Register code 4 is H. The only part of an LD row that changes across the eight
        ' operations is the text after the comma in column 1. Columns 0, 2, 3 and 4 stay the same.
        oc_DDCB(&H4, 0) = "LD" : oc_DDCB(&H4, 1) = "H,RLC(" : oc_DDCB(&H4, 2) = "DDCB2" : oc_DDCB(&H4, 3) = "4" : oc_DDCB(&H4, 4) = "0"
        ' Code 5 selects L. L is the last register before the memory slot at code 6, so the bare
        ' row comes next in each group, not the A row.
        oc_DDCB(&H5, 0) = "LD" : oc_DDCB(&H5, 1) = "L,RLC(" : oc_DDCB(&H5, 2) = "DDCB2" : oc_DDCB(&H5, 3) = "4" : oc_DDCB(&H5, 4) = "0"
        ' In the shift and rotate range, only the rows ending in 6 or E use DDCB1 with an empty
        ' operand text. Every other row in the table uses DDCB2, and its operand text ends in an
        ' open parenthesis, so the pattern and the operand text have to be changed together.
        oc_DDCB(&H6, 0) = "RLC" : oc_DDCB(&H6, 1) = "" : oc_DDCB(&H6, 2) = "DDCB1" : oc_DDCB(&H6, 3) = "4" : oc_DDCB(&H6, 4) = "0"
        ' &H07 And 7 = 7 selects A. A is the eighth row of each group and comes after the bare
        ' row. Any code that finds a row by computing group*8 + register code relies on this order
        ' being the same in every group.
        oc_DDCB(&H7, 0) = "LD" : oc_DDCB(&H7, 1) = "A,RLC(" : oc_DDCB(&H7, 2) = "DDCB2" : oc_DDCB(&H7, 3) = "4" : oc_DDCB(&H7, 4) = "0"
        'DDCB
        oc_DDCB(&H8, 0) = "LD" : oc_DDCB(&H8, 1) = "B,RRC(" : oc_DDCB(&H8, 2) = "DDCB2" : oc_DDCB(&H8, 3) = "4" : oc_DDCB(&H8, 4) = "0"
        ' Operation 1 (RRC) starts at 1*8 = &H08. For example, &H0B = &H08 + 3 gives LD E,RRC(.
        oc_DDCB(&H9, 0) = "LD" : oc_DDCB(&H9, 1) = "C,RRC(" : oc_DDCB(&H9, 2) = "DDCB2" : oc_DDCB(&H9, 3) = "4" : oc_DDCB(&H9, 4) = "0"
        ' &H0A \ 8 = 1 picks RRC and &H0A And 7 = 2 picks D. The operation part and the register
        ' part of the index are read separately, so each one can be checked on its own.
        oc_DDCB(&HA, 0) = "LD" : oc_DDCB(&HA, 1) = "D,RRC(" : oc_DDCB(&HA, 2) = "DDCB2" : oc_DDCB(&HA, 3) = "4" : oc_DDCB(&HA, 4) = "0"
        oc_DDCB(&HB, 0) = "LD" : oc_DDCB(&HB, 1) = "E,RRC(" : oc_DDCB(&HB, 2) = "DDCB2" : oc_DDCB(&HB, 3) = "4" : oc_DDCB(&HB, 4) = "0"
        ' &H0C = &H08 + 4 selects H with RRC. The same offset 4 gives H in every other group of
        ' eight in the table, including the RES and SET groups further down.
        oc_DDCB(&HC, 0) = "LD" : oc_DDCB(&HC, 1) = "H,RRC(" : oc_DDCB(&HC, 2) = "DDCB2" : oc_DDCB(&HC, 3) = "4" : oc_DDCB(&HC, 4) = "0"
        ' &H0D = &H08 + 5 selects L. Columns 3 and 4 hold the strings "4" and "0", not numbers.
        ' Code that uses them as numbers has to convert them first.
        oc_DDCB(&HD, 0) = "LD" : oc_DDCB(&HD, 1) = "L,RRC(" : oc_DDCB(&HD, 2) = "DDCB2" : oc_DDCB(&HD, 3) = "4" : oc_DDCB(&HD, 4) = "0"
        ' &H0E = &H08 + 6 is the bare RRC form, built the same way as &H06.
        oc_DDCB(&HE, 0) = "RRC" : oc_DDCB(&HE, 1) = "" : oc_DDCB(&HE, 2) = "DDCB1" : oc_DDCB(&HE, 3) = "4" : oc_DDCB(&HE, 4) = "0"
        ' &H0F And 7 = 7 gives A and closes operation 1. The next index, &H10, gives &H10 \ 8 = 2,
        ' which starts operation 2.
        oc_DDCB(&HF, 0) = "LD" : oc_DDCB(&HF, 1) = "A,RRC(" : oc_DDCB(&HF, 2) = "DDCB2" : oc_DDCB(&HF, 3) = "4" : oc_DDCB(&HF, 4) = "0"

        'DDCB
        oc_DDCB(&H10, 0) = "LD" : oc_DDCB(&H10, 1) = "B,RL(" : oc_DDCB(&H10, 2) = "DDCB2" : oc_DDCB(&H10, 3) = "4" : oc_DDCB(&H10, 4) = "0"
        ' Operation 2 (RL) starts at 2*8 = &H10.
        oc_DDCB(&H11, 0) = "LD" : oc_DDCB(&H11, 1) = "C,RL(" : oc_DDCB(&H11, 2) = "DDCB2" : oc_DDCB(&H11, 3) = "4" : oc_DDCB(&H11, 4) = "0"
        ' &H12 \ 8 = 2 picks RL and &H12 And 7 = 2 picks D. The result is LD D,RL( with pattern
        ' DDCB2.
        oc_DDCB(&H12, 0) = "LD" : oc_DDCB(&H12, 1) = "D,RL(" : oc_DDCB(&H12, 2) = "DDCB2" : oc_DDCB(&H12, 3) = "4" : oc_DDCB(&H12, 4) = "0"
        ' The operand text "E,RL(" stops at the open parenthesis, as it does on every LD row. The
        ' memory operand and the closing parenthesis are not part of the stored text, so whatever
        ' builds the full line has to supply them.
        oc_DDCB(&H13, 0) = "LD" : oc_DDCB(&H13, 1) = "E,RL(" : oc_DDCB(&H13, 2) = "DDCB2" : oc_DDCB(&H13, 3) = "4" : oc_DDCB(&H13, 4) = "0"
        ' &H14 And 7 = 4 selects H with RL.
        oc_DDCB(&H14, 0) = "LD" : oc_DDCB(&H14, 1) = "H,RL(" : oc_DDCB(&H14, 2) = "DDCB2" : oc_DDCB(&H14, 3) = "4" : oc_DDCB(&H14, 4) = "0"
        ' &H15 And 7 = 5 selects L with RL.
        oc_DDCB(&H15, 0) = "LD" : oc_DDCB(&H15, 1) = "L,RL(" : oc_DDCB(&H15, 2) = "DDCB2" : oc_DDCB(&H15, 3) = "4" : oc_DDCB(&H15, 4) = "0"
        ' &H16 = &H10 + 6. On this row column 0 holds the shift name "RL" itself instead of "LD".
        ' It is the only row in the RL group where taking the mnemonic from column 0 yields the
        ' operation name.
        oc_DDCB(&H16, 0) = "RL" : oc_DDCB(&H16, 1) = "" : oc_DDCB(&H16, 2) = "DDCB1" : oc_DDCB(&H16, 3) = "4" : oc_DDCB(&H16, 4) = "0"
        ' &H17 And 7 = 7 selects A with RL, the last row of operation 2.
        oc_DDCB(&H17, 0) = "LD" : oc_DDCB(&H17, 1) = "A,RL(" : oc_DDCB(&H17, 2) = "DDCB2" : oc_DDCB(&H17, 3) = "4" : oc_DDCB(&H17, 4) = "0"

        'DDCB
        oc_DDCB(&H18, 0) = "LD" : oc_DDCB(&H18, 1) = "B,RR(" : oc_DDCB(&H18, 2) = "DDCB2" : oc_DDCB(&H18, 3) = "4" : oc_DDCB(&H18, 4) = "0"
        ' Operation 3 (RR) starts at 3*8 = &H18. For example, &H1D = &H18 + 5 selects register L.
        oc_DDCB(&H19, 0) = "LD" : oc_DDCB(&H19, 1) = "C,RR(" : oc_DDCB(&H19, 2) = "DDCB2" : oc_DDCB(&H19, 3) = "4" : oc_DDCB(&H19, 4) = "0"
        ' &H1A \ 8 = 3 gives RR and &H1A And 7 = 2 gives D.
        oc_DDCB(&H1A, 0) = "LD" : oc_DDCB(&H1A, 1) = "D,RR(" : oc_DDCB(&H1A, 2) = "DDCB2" : oc_DDCB(&H1A, 3) = "4" : oc_DDCB(&H1A, 4) = "0"
        ' &H1B And 7 = 3 selects E with RR.
        oc_DDCB(&H1B, 0) = "LD" : oc_DDCB(&H1B, 1) = "E,RR(" : oc_DDCB(&H1B, 2) = "DDCB2" : oc_DDCB(&H1B, 3) = "4" : oc_DDCB(&H1B, 4) = "0"
        ' &H1C And 7 = 4 selects H with RR.
        oc_DDCB(&H1C, 0) = "LD" : oc_DDCB(&H1C, 1) = "H,RR(" : oc_DDCB(&H1C, 2) = "DDCB2" : oc_DDCB(&H1C, 3) = "4" : oc_DDCB(&H1C, 4) = "0"
        oc_DDCB(&H1D, 0) = "LD" : oc_DDCB(&H1D, 1) = "L,RR(" : oc_DDCB(&H1D, 2) = "DDCB2" : oc_DDCB(&H1D, 3) = "4" : oc_DDCB(&H1D, 4) = "0"
        ' &H1E = &H18 + 6 is the bare RR row. Column 0 holds "RR" and the operand text is empty.
        oc_DDCB(&H1E, 0) = "RR" : oc_DDCB(&H1E, 1) = "" : oc_DDCB(&H1E, 2) = "DDCB1" : oc_DDCB(&H1E, 3) = "4" : oc_DDCB(&H1E, 4) = "0"
        ' &H1F And 7 = 7 gives A, the last row of operation 3. The next index, &H20, gives &H20 \
        ' 8 = 4.
        oc_DDCB(&H1F, 0) = "LD" : oc_DDCB(&H1F, 1) = "A,RR(" : oc_DDCB(&H1F, 2) = "DDCB2" : oc_DDCB(&H1F, 3) = "4" : oc_DDCB(&H1F, 4) = "0"

        'DDCB
        oc_DDCB(&H20, 0) = "LD" : oc_DDCB(&H20, 1) = "B,SLA(" : oc_DDCB(&H20, 2) = "DDCB2" : oc_DDCB(&H20, 3) = "4" : oc_DDCB(&H20, 4) = "0"
        ' Operation 4 (SLA) starts at 4*8 = &H20.
        oc_DDCB(&H21, 0) = "LD" : oc_DDCB(&H21, 1) = "C,SLA(" : oc_DDCB(&H21, 2) = "DDCB2" : oc_DDCB(&H21, 3) = "4" : oc_DDCB(&H21, 4) = "0"
        ' &H22 \ 8 = 4 picks SLA and &H22 And 7 = 2 picks D.
        oc_DDCB(&H22, 0) = "LD" : oc_DDCB(&H22, 1) = "D,SLA(" : oc_DDCB(&H22, 2) = "DDCB2" : oc_DDCB(&H22, 3) = "4" : oc_DDCB(&H22, 4) = "0"
        ' &H23 And 7 = 3 selects E with SLA.
        oc_DDCB(&H23, 0) = "LD" : oc_DDCB(&H23, 1) = "E,SLA(" : oc_DDCB(&H23, 2) = "DDCB2" : oc_DDCB(&H23, 3) = "4" : oc_DDCB(&H23, 4) = "0"
        ' &H24 And 7 = 4 selects H with SLA.
        oc_DDCB(&H24, 0) = "LD" : oc_DDCB(&H24, 1) = "H,SLA(" : oc_DDCB(&H24, 2) = "DDCB2" : oc_DDCB(&H24, 3) = "4" : oc_DDCB(&H24, 4) = "0"
        ' &H25 And 7 = 5 selects L with SLA.
        oc_DDCB(&H25, 0) = "LD" : oc_DDCB(&H25, 1) = "L,SLA(" : oc_DDCB(&H25, 2) = "DDCB2" : oc_DDCB(&H25, 3) = "4" : oc_DDCB(&H25, 4) = "0"
        ' &H26 = &H20 + 6 is the bare SLA row. The table has exactly eight DDCB1 rows: &H06, &H0E,
        ' &H16, &H1E, &H26, &H2E, &H36 and &H3E, one for each shift and rotate group.
        oc_DDCB(&H26, 0) = "SLA" : oc_DDCB(&H26, 1) = "" : oc_DDCB(&H26, 2) = "DDCB1" : oc_DDCB(&H26, 3) = "4" : oc_DDCB(&H26, 4) = "0"
        ' &H27 And 7 = 7 selects A with SLA, the last row of operation 4.
        oc_DDCB(&H27, 0) = "LD" : oc_DDCB(&H27, 1) = "A,SLA(" : oc_DDCB(&H27, 2) = "DDCB2" : oc_DDCB(&H27, 3) = "4" : oc_DDCB(&H27, 4) = "0"

        'DDCB
        oc_DDCB(&H28, 0) = "LD" : oc_DDCB(&H28, 1) = "B,SRA(" : oc_DDCB(&H28, 2) = "DDCB2" : oc_DDCB(&H28, 3) = "4" : oc_DDCB(&H28, 4) = "0"
        ' Operation 5 (SRA) starts at 5*8 = &H28.
        oc_DDCB(&H29, 0) = "LD" : oc_DDCB(&H29, 1) = "C,SRA(" : oc_DDCB(&H29, 2) = "DDCB2" : oc_DDCB(&H29, 3) = "4" : oc_DDCB(&H29, 4) = "0"
        ' &H2A \ 8 = 5 picks SRA and &H2A And 7 = 2 picks D.
        oc_DDCB(&H2A, 0) = "LD" : oc_DDCB(&H2A, 1) = "D,SRA(" : oc_DDCB(&H2A, 2) = "DDCB2" : oc_DDCB(&H2A, 3) = "4" : oc_DDCB(&H2A, 4) = "0"
        ' &H2B And 7 = 3 selects E with SRA.
        oc_DDCB(&H2B, 0) = "LD" : oc_DDCB(&H2B, 1) = "E,SRA(" : oc_DDCB(&H2B, 2) = "DDCB2" : oc_DDCB(&H2B, 3) = "4" : oc_DDCB(&H2B, 4) = "0"
        ' &H2C And 7 = 4 selects H with SRA.
        oc_DDCB(&H2C, 0) = "LD" : oc_DDCB(&H2C, 1) = "H,SRA(" : oc_DDCB(&H2C, 2) = "DDCB2" : oc_DDCB(&H2C, 3) = "4" : oc_DDCB(&H2C, 4) = "0"
        ' &H2D And 7 = 5 selects L with SRA.
        oc_DDCB(&H2D, 0) = "LD" : oc_DDCB(&H2D, 1) = "L,SRA(" : oc_DDCB(&H2D, 2) = "DDCB2" : oc_DDCB(&H2D, 3) = "4" : oc_DDCB(&H2D, 4) = "0"
        ' &H2E = &H28 + 6 is the bare SRA row, with column 0 "SRA" and an empty operand text.
        oc_DDCB(&H2E, 0) = "SRA" : oc_DDCB(&H2E, 1) = "" : oc_DDCB(&H2E, 2) = "DDCB1" : oc_DDCB(&H2E, 3) = "4" : oc_DDCB(&H2E, 4) = "0"
        ' &H2F And 7 = 7 selects A, the last row of operation 5.
        oc_DDCB(&H2F, 0) = "LD" : oc_DDCB(&H2F, 1) = "A,SRA(" : oc_DDCB(&H2F, 2) = "DDCB2" : oc_DDCB(&H2F, 3) = "4" : oc_DDCB(&H2F, 4) = "0"

        'DDCB
        oc_DDCB(&H30, 0) = "LD" : oc_DDCB(&H30, 1) = "B,SLL(" : oc_DDCB(&H30, 2) = "DDCB2" : oc_DDCB(&H30, 3) = "4" : oc_DDCB(&H30, 4) = "0"
        ' Operation 6 (SLL) starts at 6*8 = &H30. It keeps the same register layout as the other
        ' shifts.
        oc_DDCB(&H31, 0) = "LD" : oc_DDCB(&H31, 1) = "C,SLL(" : oc_DDCB(&H31, 2) = "DDCB2" : oc_DDCB(&H31, 3) = "4" : oc_DDCB(&H31, 4) = "0"
        ' &H32 \ 8 = 6 picks SLL and &H32 And 7 = 2 picks D.
        oc_DDCB(&H32, 0) = "LD" : oc_DDCB(&H32, 1) = "D,SLL(" : oc_DDCB(&H32, 2) = "DDCB2" : oc_DDCB(&H32, 3) = "4" : oc_DDCB(&H32, 4) = "0"
        ' &H33 And 7 = 3 selects E with SLL.
        oc_DDCB(&H33, 0) = "LD" : oc_DDCB(&H33, 1) = "E,SLL(" : oc_DDCB(&H33, 2) = "DDCB2" : oc_DDCB(&H33, 3) = "4" : oc_DDCB(&H33, 4) = "0"
        ' &H34 And 7 = 4 selects H with SLL.
        oc_DDCB(&H34, 0) = "LD" : oc_DDCB(&H34, 1) = "H,SLL(" : oc_DDCB(&H34, 2) = "DDCB2" : oc_DDCB(&H34, 3) = "4" : oc_DDCB(&H34, 4) = "0"
        ' &H35 And 7 = 5 selects L with SLL.
        oc_DDCB(&H35, 0) = "LD" : oc_DDCB(&H35, 1) = "L,SLL(" : oc_DDCB(&H35, 2) = "DDCB2" : oc_DDCB(&H35, 3) = "4" : oc_DDCB(&H35, 4) = "0"
        ' &H36 = &H30 + 6 is the bare SLL row, with "SLL" in column 0.
        oc_DDCB(&H36, 0) = "SLL" : oc_DDCB(&H36, 1) = "" : oc_DDCB(&H36, 2) = "DDCB1" : oc_DDCB(&H36, 3) = "4" : oc_DDCB(&H36, 4) = "0"
        ' &H37 And 7 = 7 selects A with SLL.
        oc_DDCB(&H37, 0) = "LD" : oc_DDCB(&H37, 1) = "A,SLL(" : oc_DDCB(&H37, 2) = "DDCB2" : oc_DDCB(&H37, 3) = "4" : oc_DDCB(&H37, 4) = "0"

        'DDCB
        oc_DDCB(&H38, 0) = "LD" : oc_DDCB(&H38, 1) = "B,SRL(" : oc_DDCB(&H38, 2) = "DDCB2" : oc_DDCB(&H38, 3) = "4" : oc_DDCB(&H38, 4) = "0"
        ' Operation 7 (SRL) starts at 7*8 = &H38. Its last row, &H3F, ends the shift and rotate
        ' group.
        oc_DDCB(&H39, 0) = "LD" : oc_DDCB(&H39, 1) = "C,SRL(" : oc_DDCB(&H39, 2) = "DDCB2" : oc_DDCB(&H39, 3) = "4" : oc_DDCB(&H39, 4) = "0"
        ' &H3A \ 8 = 7 picks SRL and &H3A And 7 = 2 picks D. The two top bits split the whole
        ' table into four groups: index \ &H40 is 0 for shift and rotate, 1 for BIT, 2 for RES and
        ' 3 for SET. For example, &H3A \ &H40 = 0.
        oc_DDCB(&H3A, 0) = "LD" : oc_DDCB(&H3A, 1) = "D,SRL(" : oc_DDCB(&H3A, 2) = "DDCB2" : oc_DDCB(&H3A, 3) = "4" : oc_DDCB(&H3A, 4) = "0"
        ' &H3B And 7 = 3 selects E with SRL.
        oc_DDCB(&H3B, 0) = "LD" : oc_DDCB(&H3B, 1) = "E,SRL(" : oc_DDCB(&H3B, 2) = "DDCB2" : oc_DDCB(&H3B, 3) = "4" : oc_DDCB(&H3B, 4) = "0"
        ' &H3C And 7 = 4 selects H with SRL.
        oc_DDCB(&H3C, 0) = "LD" : oc_DDCB(&H3C, 1) = "H,SRL(" : oc_DDCB(&H3C, 2) = "DDCB2" : oc_DDCB(&H3C, 3) = "4" : oc_DDCB(&H3C, 4) = "0"
        ' &H3D And 7 = 5 selects L with SRL.
        oc_DDCB(&H3D, 0) = "LD" : oc_DDCB(&H3D, 1) = "L,SRL(" : oc_DDCB(&H3D, 2) = "DDCB2" : oc_DDCB(&H3D, 3) = "4" : oc_DDCB(&H3D, 4) = "0"
        ' &H3E = &H38 + 6 is the bare SRL row. It is the last of the eight rows that use DDCB1 and
        ' an empty operand text.
        oc_DDCB(&H3E, 0) = "SRL" : oc_DDCB(&H3E, 1) = "" : oc_DDCB(&H3E, 2) = "DDCB1" : oc_DDCB(&H3E, 3) = "4" : oc_DDCB(&H3E, 4) = "0"
        ' &H3F is the last index with index \ &H40 = 0. The assignments then jump straight to
        ' &H46.
        oc_DDCB(&H3F, 0) = "LD" : oc_DDCB(&H3F, 1) = "A,SRL(" : oc_DDCB(&H3F, 2) = "DDCB2" : oc_DDCB(&H3F, 3) = "4" : oc_DDCB(&H3F, 4) = "0"

        'BIT
        oc_DDCB(&H46, 0) = "BIT" : oc_DDCB(&H46, 1) = "0,(" : oc_DDCB(&H46, 2) = "DDCB2" : oc_DDCB(&H46, 3) = "4" : oc_DDCB(&H46, 4) = "0"
        ' BIT only tests a bit and writes nothing back, so this group has only the rows ending in
        ' 6 or E. The other 56 values from &H40 to &H7F are never assigned by this method and keep
        ' whatever the array held before the call.
        oc_DDCB(&H4E, 0) = "BIT" : oc_DDCB(&H4E, 1) = "1,(" : oc_DDCB(&H4E, 2) = "DDCB2" : oc_DDCB(&H4E, 3) = "4" : oc_DDCB(&H4E, 4) = "0"
        ' For the BIT group the bit number is (index - &H40) \ 8. For &H56 that gives &H16 \ 8 =
        ' 2, so bit 2, and &H56 And 7 = 6 puts it in the memory slot. Every BIT row keeps "BIT" in
        ' column 0, not "LD".
        oc_DDCB(&H56, 0) = "BIT" : oc_DDCB(&H56, 1) = "2,(" : oc_DDCB(&H56, 2) = "DDCB2" : oc_DDCB(&H56, 3) = "4" : oc_DDCB(&H56, 4) = "0"
        ' &H5E - &H40 = 30, and 30 \ 8 = 3, so this row tests bit 3.
        oc_DDCB(&H5E, 0) = "BIT" : oc_DDCB(&H5E, 1) = "3,(" : oc_DDCB(&H5E, 2) = "DDCB2" : oc_DDCB(&H5E, 3) = "4" : oc_DDCB(&H5E, 4) = "0"
        ' &H66 - &H40 = 38, and 38 \ 8 = 4, so bit 4. The bare shift rows have an empty operand
        ' text and DDCB1, but the BIT rows carry the text "n,(" and use DDCB2.
        oc_DDCB(&H66, 0) = "BIT" : oc_DDCB(&H66, 1) = "4,(" : oc_DDCB(&H66, 2) = "DDCB2" : oc_DDCB(&H66, 3) = "4" : oc_DDCB(&H66, 4) = "0"
        ' &H6E - &H40 = 46, and 46 \ 8 = 5, so bit 5.
        oc_DDCB(&H6E, 0) = "BIT" : oc_DDCB(&H6E, 1) = "5,(" : oc_DDCB(&H6E, 2) = "DDCB2" : oc_DDCB(&H6E, 3) = "4" : oc_DDCB(&H6E, 4) = "0"
        ' &H76 = &H40 + 6*8 + 6, so this row tests bit 6 of the memory operand.
        oc_DDCB(&H76, 0) = "BIT" : oc_DDCB(&H76, 1) = "6,(" : oc_DDCB(&H76, 2) = "DDCB2" : oc_DDCB(&H76, 3) = "4" : oc_DDCB(&H76, 4) = "0"
        ' &H7E - &H40 = 62, which gives bit 62 \ 8 = 7, and 62 And 7 = 6 keeps the row in the
        ' memory slot. Counting all groups, the method writes 64 + 8 + 64 + 64 = 200 rows, which
        ' leaves exactly the 56 BIT-range gaps unassigned.
        oc_DDCB(&H7E, 0) = "BIT" : oc_DDCB(&H7E, 1) = "7,(" : oc_DDCB(&H7E, 2) = "DDCB2" : oc_DDCB(&H7E, 3) = "4" : oc_DDCB(&H7E, 4) = "0"

        'RES
        oc_DDCB(&H80, 0) = "LD" : oc_DDCB(&H80, 1) = "B,RES 0,(" : oc_DDCB(&H80, 2) = "DDCB2" : oc_DDCB(&H80, 3) = "4" : oc_DDCB(&H80, 4) = "0"
        ' RES uses the full layout: the bit number is (index - &H80) \ 8 and the register is index
        ' And 7. For example, &H81 gives bit 0 and register C.
        oc_DDCB(&H81, 0) = "LD" : oc_DDCB(&H81, 1) = "C,RES 0,(" : oc_DDCB(&H81, 2) = "DDCB2" : oc_DDCB(&H81, 3) = "4" : oc_DDCB(&H81, 4) = "0"
        ' &H82 - &H80 = 2, so the bit is 2 \ 8 = 0 and the register is 2 And 7 = 2, D. The row
        ' reads LD D,RES 0,( .
        oc_DDCB(&H82, 0) = "LD" : oc_DDCB(&H82, 1) = "D,RES 0,(" : oc_DDCB(&H82, 2) = "DDCB2" : oc_DDCB(&H82, 3) = "4" : oc_DDCB(&H82, 4) = "0"
        ' &H83 gives bit 0 with register E.
        oc_DDCB(&H83, 0) = "LD" : oc_DDCB(&H83, 1) = "E,RES 0,(" : oc_DDCB(&H83, 2) = "DDCB2" : oc_DDCB(&H83, 3) = "4" : oc_DDCB(&H83, 4) = "0"
        ' &H84 gives bit 0 with register H.
        oc_DDCB(&H84, 0) = "LD" : oc_DDCB(&H84, 1) = "H,RES 0,(" : oc_DDCB(&H84, 2) = "DDCB2" : oc_DDCB(&H84, 3) = "4" : oc_DDCB(&H84, 4) = "0"
        ' &H85 gives bit 0 with register L.
        oc_DDCB(&H85, 0) = "LD" : oc_DDCB(&H85, 1) = "L,RES 0,(" : oc_DDCB(&H85, 2) = "DDCB2" : oc_DDCB(&H85, 3) = "4" : oc_DDCB(&H85, 4) = "0"
        ' The bare RES row keeps RES in column 0 with only the bit number in the operand text. The
        ' LD rows instead put the register, RES and the bit number together in the operand text.
        oc_DDCB(&H86, 0) = "RES" : oc_DDCB(&H86, 1) = "0,(" : oc_DDCB(&H86, 2) = "DDCB2" : oc_DDCB(&H86, 3) = "4" : oc_DDCB(&H86, 4) = "0"
        ' &H87 And 7 = 7 selects A, the last row for bit 0 in the RES group.
        oc_DDCB(&H87, 0) = "LD" : oc_DDCB(&H87, 1) = "A,RES 0,(" : oc_DDCB(&H87, 2) = "DDCB2" : oc_DDCB(&H87, 3) = "4" : oc_DDCB(&H87, 4) = "0"

        ' Bit 1 starts at &H80 + 1*8 = &H88.
        oc_DDCB(&H88, 0) = "LD" : oc_DDCB(&H88, 1) = "B,RES 1,(" : oc_DDCB(&H88, 2) = "DDCB2" : oc_DDCB(&H88, 3) = "4" : oc_DDCB(&H88, 4) = "0"
        ' &H89 - &H80 = 9. 9 \ 8 = 1 gives bit 1 and 9 And 7 = 1 gives C, so the row reads LD
        ' C,RES 1,( . Each RES LD operand text has the form register, comma, "RES", bit number,
        ' comma, open parenthesis.
        oc_DDCB(&H89, 0) = "LD" : oc_DDCB(&H89, 1) = "C,RES 1,(" : oc_DDCB(&H89, 2) = "DDCB2" : oc_DDCB(&H89, 3) = "4" : oc_DDCB(&H89, 4) = "0"
        ' &H8A - &H80 = 10 gives bit 1 with register code 2, D.
        oc_DDCB(&H8A, 0) = "LD" : oc_DDCB(&H8A, 1) = "D,RES 1,(" : oc_DDCB(&H8A, 2) = "DDCB2" : oc_DDCB(&H8A, 3) = "4" : oc_DDCB(&H8A, 4) = "0"
        oc_DDCB(&H8B, 0) = "LD" : oc_DDCB(&H8B, 1) = "E,RES 1,(" : oc_DDCB(&H8B, 2) = "DDCB2" : oc_DDCB(&H8B, 3) = "4" : oc_DDCB(&H8B, 4) = "0"
        oc_DDCB(&H8C, 0) = "LD" : oc_DDCB(&H8C, 1) = "H,RES 1,(" : oc_DDCB(&H8C, 2) = "DDCB2" : oc_DDCB(&H8C, 3) = "4" : oc_DDCB(&H8C, 4) = "0"
        ' &H8D - &H80 = 13 gives bit 1 with register code 5, L.
        oc_DDCB(&H8D, 0) = "LD" : oc_DDCB(&H8D, 1) = "L,RES 1,(" : oc_DDCB(&H8D, 2) = "DDCB2" : oc_DDCB(&H8D, 3) = "4" : oc_DDCB(&H8D, 4) = "0"
        ' &H8E = &H80 + 8 + 6 is the bare RES 1 row.
        oc_DDCB(&H8E, 0) = "RES" : oc_DDCB(&H8E, 1) = "1,(" : oc_DDCB(&H8E, 2) = "DDCB2" : oc_DDCB(&H8E, 3) = "4" : oc_DDCB(&H8E, 4) = "0"
        ' &H8F And 7 = 7 selects A, the last row for bit 1.
        oc_DDCB(&H8F, 0) = "LD" : oc_DDCB(&H8F, 1) = "A,RES 1,(" : oc_DDCB(&H8F, 2) = "DDCB2" : oc_DDCB(&H8F, 3) = "4" : oc_DDCB(&H8F, 4) = "0"

        ' Bit 2 starts at &H80 + 2*8 = &H90.
        oc_DDCB(&H90, 0) = "LD" : oc_DDCB(&H90, 1) = "B,RES 2,(" : oc_DDCB(&H90, 2) = "DDCB2" : oc_DDCB(&H90, 3) = "4" : oc_DDCB(&H90, 4) = "0"
        ' &H91 - &H80 = 17. 17 \ 8 = 2 gives bit 2 and 17 And 7 = 1 gives C.
        oc_DDCB(&H91, 0) = "LD" : oc_DDCB(&H91, 1) = "C,RES 2,(" : oc_DDCB(&H91, 2) = "DDCB2" : oc_DDCB(&H91, 3) = "4" : oc_DDCB(&H91, 4) = "0"
        oc_DDCB(&H92, 0) = "LD" : oc_DDCB(&H92, 1) = "D,RES 2,(" : oc_DDCB(&H92, 2) = "DDCB2" : oc_DDCB(&H92, 3) = "4" : oc_DDCB(&H92, 4) = "0"
        oc_DDCB(&H93, 0) = "LD" : oc_DDCB(&H93, 1) = "E,RES 2,(" : oc_DDCB(&H93, 2) = "DDCB2" : oc_DDCB(&H93, 3) = "4" : oc_DDCB(&H93, 4) = "0"
        oc_DDCB(&H94, 0) = "LD" : oc_DDCB(&H94, 1) = "H,RES 2,(" : oc_DDCB(&H94, 2) = "DDCB2" : oc_DDCB(&H94, 3) = "4" : oc_DDCB(&H94, 4) = "0"
        oc_DDCB(&H95, 0) = "LD" : oc_DDCB(&H95, 1) = "L,RES 2,(" : oc_DDCB(&H95, 2) = "DDCB2" : oc_DDCB(&H95, 3) = "4" : oc_DDCB(&H95, 4) = "0"
        ' &H96 = &H80 + 2*8 + 6 is the bare RES 2 row, with "RES" in column 0 and "2,(" in column
        ' 1.
        oc_DDCB(&H96, 0) = "RES" : oc_DDCB(&H96, 1) = "2,(" : oc_DDCB(&H96, 2) = "DDCB2" : oc_DDCB(&H96, 3) = "4" : oc_DDCB(&H96, 4) = "0"
        ' &H97 And 7 = 7 selects A and closes bit 2.
        oc_DDCB(&H97, 0) = "LD" : oc_DDCB(&H97, 1) = "A,RES 2,(" : oc_DDCB(&H97, 2) = "DDCB2" : oc_DDCB(&H97, 3) = "4" : oc_DDCB(&H97, 4) = "0"

        ' Bit 3 starts at &H80 + 3*8 = &H98.
        oc_DDCB(&H98, 0) = "LD" : oc_DDCB(&H98, 1) = "B,RES 3,(" : oc_DDCB(&H98, 2) = "DDCB2" : oc_DDCB(&H98, 3) = "4" : oc_DDCB(&H98, 4) = "0"
        ' &H99 - &H80 = 25. 25 \ 8 = 3 gives bit 3 and 25 And 7 = 1 gives C.
        oc_DDCB(&H99, 0) = "LD" : oc_DDCB(&H99, 1) = "C,RES 3,(" : oc_DDCB(&H99, 2) = "DDCB2" : oc_DDCB(&H99, 3) = "4" : oc_DDCB(&H99, 4) = "0"
        oc_DDCB(&H9A, 0) = "LD" : oc_DDCB(&H9A, 1) = "D,RES 3,(" : oc_DDCB(&H9A, 2) = "DDCB2" : oc_DDCB(&H9A, 3) = "4" : oc_DDCB(&H9A, 4) = "0"
        oc_DDCB(&H9B, 0) = "LD" : oc_DDCB(&H9B, 1) = "E,RES 3,(" : oc_DDCB(&H9B, 2) = "DDCB2" : oc_DDCB(&H9B, 3) = "4" : oc_DDCB(&H9B, 4) = "0"
        oc_DDCB(&H9C, 0) = "LD" : oc_DDCB(&H9C, 1) = "H,RES 3,(" : oc_DDCB(&H9C, 2) = "DDCB2" : oc_DDCB(&H9C, 3) = "4" : oc_DDCB(&H9C, 4) = "0"
        oc_DDCB(&H9D, 0) = "LD" : oc_DDCB(&H9D, 1) = "L,RES 3,(" : oc_DDCB(&H9D, 2) = "DDCB2" : oc_DDCB(&H9D, 3) = "4" : oc_DDCB(&H9D, 4) = "0"
        ' &H9E = &H80 + 3*8 + 6 is the bare RES 3 row.
        oc_DDCB(&H9E, 0) = "RES" : oc_DDCB(&H9E, 1) = "3,(" : oc_DDCB(&H9E, 2) = "DDCB2" : oc_DDCB(&H9E, 3) = "4" : oc_DDCB(&H9E, 4) = "0"
        oc_DDCB(&H9F, 0) = "LD" : oc_DDCB(&H9F, 1) = "A,RES 3,(" : oc_DDCB(&H9F, 2) = "DDCB2" : oc_DDCB(&H9F, 3) = "4" : oc_DDCB(&H9F, 4) = "0"

        ' Bit 4 starts at &H80 + 4*8 = &HA0.
        oc_DDCB(&HA0, 0) = "LD" : oc_DDCB(&HA0, 1) = "B,RES 4,(" : oc_DDCB(&HA0, 2) = "DDCB2" : oc_DDCB(&HA0, 3) = "4" : oc_DDCB(&HA0, 4) = "0"
        ' &HA1 - &H80 = 33. 33 \ 8 = 4 gives bit 4 and 33 And 7 = 1 gives C. Also &HA1 \ &H40 = 2,
        ' which places the row in the RES group.
        oc_DDCB(&HA1, 0) = "LD" : oc_DDCB(&HA1, 1) = "C,RES 4,(" : oc_DDCB(&HA1, 2) = "DDCB2" : oc_DDCB(&HA1, 3) = "4" : oc_DDCB(&HA1, 4) = "0"
        oc_DDCB(&HA2, 0) = "LD" : oc_DDCB(&HA2, 1) = "D,RES 4,(" : oc_DDCB(&HA2, 2) = "DDCB2" : oc_DDCB(&HA2, 3) = "4" : oc_DDCB(&HA2, 4) = "0"
        oc_DDCB(&HA3, 0) = "LD" : oc_DDCB(&HA3, 1) = "E,RES 4,(" : oc_DDCB(&HA3, 2) = "DDCB2" : oc_DDCB(&HA3, 3) = "4" : oc_DDCB(&HA3, 4) = "0"
        oc_DDCB(&HA4, 0) = "LD" : oc_DDCB(&HA4, 1) = "H,RES 4,(" : oc_DDCB(&HA4, 2) = "DDCB2" : oc_DDCB(&HA4, 3) = "4" : oc_DDCB(&HA4, 4) = "0"
        oc_DDCB(&HA5, 0) = "LD" : oc_DDCB(&HA5, 1) = "L,RES 4,(" : oc_DDCB(&HA5, 2) = "DDCB2" : oc_DDCB(&HA5, 3) = "4" : oc_DDCB(&HA5, 4) = "0"
        ' &HA6 = &H80 + 4*8 + 6 is the bare RES 4 row.
        oc_DDCB(&HA6, 0) = "RES" : oc_DDCB(&HA6, 1) = "4,(" : oc_DDCB(&HA6, 2) = "DDCB2" : oc_DDCB(&HA6, 3) = "4" : oc_DDCB(&HA6, 4) = "0"
        oc_DDCB(&HA7, 0) = "LD" : oc_DDCB(&HA7, 1) = "A,RES 4,(" : oc_DDCB(&HA7, 2) = "DDCB2" : oc_DDCB(&HA7, 3) = "4" : oc_DDCB(&HA7, 4) = "0"

        ' Bit 5 starts at &H80 + 5*8 = &HA8.
        oc_DDCB(&HA8, 0) = "LD" : oc_DDCB(&HA8, 1) = "B,RES 5,(" : oc_DDCB(&HA8, 2) = "DDCB2" : oc_DDCB(&HA8, 3) = "4" : oc_DDCB(&HA8, 4) = "0"
        ' &HA9 - &H80 = 41. 41 \ 8 = 5 gives bit 5 and 41 And 7 = 1 gives C.
        oc_DDCB(&HA9, 0) = "LD" : oc_DDCB(&HA9, 1) = "C,RES 5,(" : oc_DDCB(&HA9, 2) = "DDCB2" : oc_DDCB(&HA9, 3) = "4" : oc_DDCB(&HA9, 4) = "0"
        oc_DDCB(&HAA, 0) = "LD" : oc_DDCB(&HAA, 1) = "D,RES 5,(" : oc_DDCB(&HAA, 2) = "DDCB2" : oc_DDCB(&HAA, 3) = "4" : oc_DDCB(&HAA, 4) = "0"
        oc_DDCB(&HAB, 0) = "LD" : oc_DDCB(&HAB, 1) = "E,RES 5,(" : oc_DDCB(&HAB, 2) = "DDCB2" : oc_DDCB(&HAB, 3) = "4" : oc_DDCB(&HAB, 4) = "0"
        oc_DDCB(&HAC, 0) = "LD" : oc_DDCB(&HAC, 1) = "H,RES 5,(" : oc_DDCB(&HAC, 2) = "DDCB2" : oc_DDCB(&HAC, 3) = "4" : oc_DDCB(&HAC, 4) = "0"
        oc_DDCB(&HAD, 0) = "LD" : oc_DDCB(&HAD, 1) = "L,RES 5,(" : oc_DDCB(&HAD, 2) = "DDCB2" : oc_DDCB(&HAD, 3) = "4" : oc_DDCB(&HAD, 4) = "0"
        ' &HAE = &H80 + 5*8 + 6 is the bare RES 5 row.
        oc_DDCB(&HAE, 0) = "RES" : oc_DDCB(&HAE, 1) = "5,(" : oc_DDCB(&HAE, 2) = "DDCB2" : oc_DDCB(&HAE, 3) = "4" : oc_DDCB(&HAE, 4) = "0"
        oc_DDCB(&HAF, 0) = "LD" : oc_DDCB(&HAF, 1) = "A,RES 5,(" : oc_DDCB(&HAF, 2) = "DDCB2" : oc_DDCB(&HAF, 3) = "4" : oc_DDCB(&HAF, 4) = "0"

        ' Bit 6 starts at &H80 + 6*8 = &HB0.
        oc_DDCB(&HB0, 0) = "LD" : oc_DDCB(&HB0, 1) = "B,RES 6,(" : oc_DDCB(&HB0, 2) = "DDCB2" : oc_DDCB(&HB0, 3) = "4" : oc_DDCB(&HB0, 4) = "0"
        ' &HB1 - &H80 = 49. 49 \ 8 = 6 gives bit 6 and 49 And 7 = 1 gives C.
        oc_DDCB(&HB1, 0) = "LD" : oc_DDCB(&HB1, 1) = "C,RES 6,(" : oc_DDCB(&HB1, 2) = "DDCB2" : oc_DDCB(&HB1, 3) = "4" : oc_DDCB(&HB1, 4) = "0"
        oc_DDCB(&HB2, 0) = "LD" : oc_DDCB(&HB2, 1) = "D,RES 6,(" : oc_DDCB(&HB2, 2) = "DDCB2" : oc_DDCB(&HB2, 3) = "4" : oc_DDCB(&HB2, 4) = "0"
        oc_DDCB(&HB3, 0) = "LD" : oc_DDCB(&HB3, 1) = "E,RES 6,(" : oc_DDCB(&HB3, 2) = "DDCB2" : oc_DDCB(&HB3, 3) = "4" : oc_DDCB(&HB3, 4) = "0"
        oc_DDCB(&HB4, 0) = "LD" : oc_DDCB(&HB4, 1) = "H,RES 6,(" : oc_DDCB(&HB4, 2) = "DDCB2" : oc_DDCB(&HB4, 3) = "4" : oc_DDCB(&HB4, 4) = "0"
        oc_DDCB(&HB5, 0) = "LD" : oc_DDCB(&HB5, 1) = "L,RES 6,(" : oc_DDCB(&HB5, 2) = "DDCB2" : oc_DDCB(&HB5, 3) = "4" : oc_DDCB(&HB5, 4) = "0"
        ' &HB6 = &H80 + 6*8 + 6 is the bare RES 6 row.
        oc_DDCB(&HB6, 0) = "RES" : oc_DDCB(&HB6, 1) = "6,(" : oc_DDCB(&HB6, 2) = "DDCB2" : oc_DDCB(&HB6, 3) = "4" : oc_DDCB(&HB6, 4) = "0"
        oc_DDCB(&HB7, 0) = "LD" : oc_DDCB(&HB7, 1) = "A,RES 6,(" : oc_DDCB(&HB7, 2) = "DDCB2" : oc_DDCB(&HB7, 3) = "4" : oc_DDCB(&HB7, 4) = "0"

        ' Bit 7 starts at &H80 + 7*8 = &HB8. &HBF ends the RES group.
        oc_DDCB(&HB8, 0) = "LD" : oc_DDCB(&HB8, 1) = "B,RES 7,(" : oc_DDCB(&HB8, 2) = "DDCB2" : oc_DDCB(&HB8, 3) = "4" : oc_DDCB(&HB8, 4) = "0"
        ' &HB9 - &H80 = 57. 57 \ 8 = 7 gives bit 7 and 57 And 7 = 1 gives C.
        oc_DDCB(&HB9, 0) = "LD" : oc_DDCB(&HB9, 1) = "C,RES 7,(" : oc_DDCB(&HB9, 2) = "DDCB2" : oc_DDCB(&HB9, 3) = "4" : oc_DDCB(&HB9, 4) = "0"
        oc_DDCB(&HBA, 0) = "LD" : oc_DDCB(&HBA, 1) = "D,RES 7,(" : oc_DDCB(&HBA, 2) = "DDCB2" : oc_DDCB(&HBA, 3) = "4" : oc_DDCB(&HBA, 4) = "0"
        oc_DDCB(&HBB, 0) = "LD" : oc_DDCB(&HBB, 1) = "E,RES 7,(" : oc_DDCB(&HBB, 2) = "DDCB2" : oc_DDCB(&HBB, 3) = "4" : oc_DDCB(&HBB, 4) = "0"
        oc_DDCB(&HBC, 0) = "LD" : oc_DDCB(&HBC, 1) = "H,RES 7,(" : oc_DDCB(&HBC, 2) = "DDCB2" : oc_DDCB(&HBC, 3) = "4" : oc_DDCB(&HBC, 4) = "0"
        oc_DDCB(&HBD, 0) = "LD" : oc_DDCB(&HBD, 1) = "L,RES 7,(" : oc_DDCB(&HBD, 2) = "DDCB2" : oc_DDCB(&HBD, 3) = "4" : oc_DDCB(&HBD, 4) = "0"
        ' &HBE - &H80 = 62. This gives bit 7 with the memory slot, the last bare RES row.
        oc_DDCB(&HBE, 0) = "RES" : oc_DDCB(&HBE, 1) = "7,(" : oc_DDCB(&HBE, 2) = "DDCB2" : oc_DDCB(&HBE, 3) = "4" : oc_DDCB(&HBE, 4) = "0"
        ' &HBF And 7 = 7 selects A. The next index, &HC0, starts SET and the bit number begins
        ' again at 0.
        oc_DDCB(&HBF, 0) = "LD" : oc_DDCB(&HBF, 1) = "A,RES 7,(" : oc_DDCB(&HBF, 2) = "DDCB2" : oc_DDCB(&HBF, 3) = "4" : oc_DDCB(&HBF, 4) = "0"

        'SET
        oc_DDCB(&HC0, 0) = "LD" : oc_DDCB(&HC0, 1) = "B,SET 0,(" : oc_DDCB(&HC0, 2) = "DDCB2" : oc_DDCB(&HC0, 3) = "4" : oc_DDCB(&HC0, 4) = "0"
        ' SET mirrors RES exactly, with base &HC0 instead of &H80. For example, &HD5 = &HC0 + 2*8
        ' + 5 gives LD L,SET 2,(.
        oc_DDCB(&HC1, 0) = "LD" : oc_DDCB(&HC1, 1) = "C,SET 0,(" : oc_DDCB(&HC1, 2) = "DDCB2" : oc_DDCB(&HC1, 3) = "4" : oc_DDCB(&HC1, 4) = "0"
        ' &HC2 - &HC0 = 2 gives bit 0 and register D. &HC2 \ &H40 = 3, which places the row in the
        ' SET group.
        oc_DDCB(&HC2, 0) = "LD" : oc_DDCB(&HC2, 1) = "D,SET 0,(" : oc_DDCB(&HC2, 2) = "DDCB2" : oc_DDCB(&HC2, 3) = "4" : oc_DDCB(&HC2, 4) = "0"
        oc_DDCB(&HC3, 0) = "LD" : oc_DDCB(&HC3, 1) = "E,SET 0,(" : oc_DDCB(&HC3, 2) = "DDCB2" : oc_DDCB(&HC3, 3) = "4" : oc_DDCB(&HC3, 4) = "0"
        oc_DDCB(&HC4, 0) = "LD" : oc_DDCB(&HC4, 1) = "H,SET 0,(" : oc_DDCB(&HC4, 2) = "DDCB2" : oc_DDCB(&HC4, 3) = "4" : oc_DDCB(&HC4, 4) = "0"
        ' &HC5 - &HC0 = 5 gives bit 0 with register L.
        oc_DDCB(&HC5, 0) = "LD" : oc_DDCB(&HC5, 1) = "L,SET 0,(" : oc_DDCB(&HC5, 2) = "DDCB2" : oc_DDCB(&HC5, 3) = "4" : oc_DDCB(&HC5, 4) = "0"
        ' The bare SET row keeps SET in column 0 with only the bit number in the operand text,
        ' just as the RES rows do.
        oc_DDCB(&HC6, 0) = "SET" : oc_DDCB(&HC6, 1) = "0,(" : oc_DDCB(&HC6, 2) = "DDCB2" : oc_DDCB(&HC6, 3) = "4" : oc_DDCB(&HC6, 4) = "0"
        ' &HC7 And 7 = 7 selects A, the last row for SET bit 0.
        oc_DDCB(&HC7, 0) = "LD" : oc_DDCB(&HC7, 1) = "A,SET 0,(" : oc_DDCB(&HC7, 2) = "DDCB2" : oc_DDCB(&HC7, 3) = "4" : oc_DDCB(&HC7, 4) = "0"

        ' Bit 1 starts at &HC0 + 1*8 = &HC8.
        oc_DDCB(&HC8, 0) = "LD" : oc_DDCB(&HC8, 1) = "B,SET 1,(" : oc_DDCB(&HC8, 2) = "DDCB2" : oc_DDCB(&HC8, 3) = "4" : oc_DDCB(&HC8, 4) = "0"
        ' &HC9 - &HC0 = 9. 9 \ 8 = 1 gives bit 1 and 9 And 7 = 1 gives C.
        oc_DDCB(&HC9, 0) = "LD" : oc_DDCB(&HC9, 1) = "C,SET 1,(" : oc_DDCB(&HC9, 2) = "DDCB2" : oc_DDCB(&HC9, 3) = "4" : oc_DDCB(&HC9, 4) = "0"
        oc_DDCB(&HCA, 0) = "LD" : oc_DDCB(&HCA, 1) = "D,SET 1,(" : oc_DDCB(&HCA, 2) = "DDCB2" : oc_DDCB(&HCA, 3) = "4" : oc_DDCB(&HCA, 4) = "0"
        oc_DDCB(&HCB, 0) = "LD" : oc_DDCB(&HCB, 1) = "E,SET 1,(" : oc_DDCB(&HCB, 2) = "DDCB2" : oc_DDCB(&HCB, 3) = "4" : oc_DDCB(&HCB, 4) = "0"
        oc_DDCB(&HCC, 0) = "LD" : oc_DDCB(&HCC, 1) = "H,SET 1,(" : oc_DDCB(&HCC, 2) = "DDCB2" : oc_DDCB(&HCC, 3) = "4" : oc_DDCB(&HCC, 4) = "0"
        oc_DDCB(&HCD, 0) = "LD" : oc_DDCB(&HCD, 1) = "L,SET 1,(" : oc_DDCB(&HCD, 2) = "DDCB2" : oc_DDCB(&HCD, 3) = "4" : oc_DDCB(&HCD, 4) = "0"
        ' &HCE = &HC0 + 1*8 + 6 is the bare SET 1 row.
        oc_DDCB(&HCE, 0) = "SET" : oc_DDCB(&HCE, 1) = "1,(" : oc_DDCB(&HCE, 2) = "DDCB2" : oc_DDCB(&HCE, 3) = "4" : oc_DDCB(&HCE, 4) = "0"
        oc_DDCB(&HCF, 0) = "LD" : oc_DDCB(&HCF, 1) = "A,SET 1,(" : oc_DDCB(&HCF, 2) = "DDCB2" : oc_DDCB(&HCF, 3) = "4" : oc_DDCB(&HCF, 4) = "0"

        ' Bit 2 starts at &HC0 + 2*8 = &HD0.
        oc_DDCB(&HD0, 0) = "LD" : oc_DDCB(&HD0, 1) = "B,SET 2,(" : oc_DDCB(&HD0, 2) = "DDCB2" : oc_DDCB(&HD0, 3) = "4" : oc_DDCB(&HD0, 4) = "0"
        ' &HD1 - &HC0 = 17 gives bit 2 with register code 1, C.
        oc_DDCB(&HD1, 0) = "LD" : oc_DDCB(&HD1, 1) = "C,SET 2,(" : oc_DDCB(&HD1, 2) = "DDCB2" : oc_DDCB(&HD1, 3) = "4" : oc_DDCB(&HD1, 4) = "0"
        oc_DDCB(&HD2, 0) = "LD" : oc_DDCB(&HD2, 1) = "D,SET 2,(" : oc_DDCB(&HD2, 2) = "DDCB2" : oc_DDCB(&HD2, 3) = "4" : oc_DDCB(&HD2, 4) = "0"
        oc_DDCB(&HD3, 0) = "LD" : oc_DDCB(&HD3, 1) = "E,SET 2,(" : oc_DDCB(&HD3, 2) = "DDCB2" : oc_DDCB(&HD3, 3) = "4" : oc_DDCB(&HD3, 4) = "0"
        oc_DDCB(&HD4, 0) = "LD" : oc_DDCB(&HD4, 1) = "H,SET 2,(" : oc_DDCB(&HD4, 2) = "DDCB2" : oc_DDCB(&HD4, 3) = "4" : oc_DDCB(&HD4, 4) = "0"
        oc_DDCB(&HD5, 0) = "LD" : oc_DDCB(&HD5, 1) = "L,SET 2,(" : oc_DDCB(&HD5, 2) = "DDCB2" : oc_DDCB(&HD5, 3) = "4" : oc_DDCB(&HD5, 4) = "0"
        ' &HD6 = &HC0 + 2*8 + 6 is the bare SET 2 row.
        oc_DDCB(&HD6, 0) = "SET" : oc_DDCB(&HD6, 1) = "2,(" : oc_DDCB(&HD6, 2) = "DDCB2" : oc_DDCB(&HD6, 3) = "4" : oc_DDCB(&HD6, 4) = "0"
        oc_DDCB(&HD7, 0) = "LD" : oc_DDCB(&HD7, 1) = "A,SET 2,(" : oc_DDCB(&HD7, 2) = "DDCB2" : oc_DDCB(&HD7, 3) = "4" : oc_DDCB(&HD7, 4) = "0"

        ' Bit 3 starts at &HC0 + 3*8 = &HD8.
        oc_DDCB(&HD8, 0) = "LD" : oc_DDCB(&HD8, 1) = "B,SET 3,(" : oc_DDCB(&HD8, 2) = "DDCB2" : oc_DDCB(&HD8, 3) = "4" : oc_DDCB(&HD8, 4) = "0"
        ' &HD9 - &HC0 = 25 gives bit 3 with register C.
        oc_DDCB(&HD9, 0) = "LD" : oc_DDCB(&HD9, 1) = "C,SET 3,(" : oc_DDCB(&HD9, 2) = "DDCB2" : oc_DDCB(&HD9, 3) = "4" : oc_DDCB(&HD9, 4) = "0"
        oc_DDCB(&HDA, 0) = "LD" : oc_DDCB(&HDA, 1) = "D,SET 3,(" : oc_DDCB(&HDA, 2) = "DDCB2" : oc_DDCB(&HDA, 3) = "4" : oc_DDCB(&HDA, 4) = "0"
        oc_DDCB(&HDB, 0) = "LD" : oc_DDCB(&HDB, 1) = "E,SET 3,(" : oc_DDCB(&HDB, 2) = "DDCB2" : oc_DDCB(&HDB, 3) = "4" : oc_DDCB(&HDB, 4) = "0"
        oc_DDCB(&HDC, 0) = "LD" : oc_DDCB(&HDC, 1) = "H,SET 3,(" : oc_DDCB(&HDC, 2) = "DDCB2" : oc_DDCB(&HDC, 3) = "4" : oc_DDCB(&HDC, 4) = "0"
        oc_DDCB(&HDD, 0) = "LD" : oc_DDCB(&HDD, 1) = "L,SET 3,(" : oc_DDCB(&HDD, 2) = "DDCB2" : oc_DDCB(&HDD, 3) = "4" : oc_DDCB(&HDD, 4) = "0"
        ' &HDE = &HC0 + 3*8 + 6 is the bare SET 3 row.
        oc_DDCB(&HDE, 0) = "SET" : oc_DDCB(&HDE, 1) = "3,(" : oc_DDCB(&HDE, 2) = "DDCB2" : oc_DDCB(&HDE, 3) = "4" : oc_DDCB(&HDE, 4) = "0"
        oc_DDCB(&HDF, 0) = "LD" : oc_DDCB(&HDF, 1) = "A,SET 3,(" : oc_DDCB(&HDF, 2) = "DDCB2" : oc_DDCB(&HDF, 3) = "4" : oc_DDCB(&HDF, 4) = "0"

        ' Bit 4 starts at &HC0 + 4*8 = &HE0.
        oc_DDCB(&HE0, 0) = "LD" : oc_DDCB(&HE0, 1) = "B,SET 4,(" : oc_DDCB(&HE0, 2) = "DDCB2" : oc_DDCB(&HE0, 3) = "4" : oc_DDCB(&HE0, 4) = "0"
        ' &HE1 - &HC0 = 33 gives bit 4 with register C.
        oc_DDCB(&HE1, 0) = "LD" : oc_DDCB(&HE1, 1) = "C,SET 4,(" : oc_DDCB(&HE1, 2) = "DDCB2" : oc_DDCB(&HE1, 3) = "4" : oc_DDCB(&HE1, 4) = "0"
        oc_DDCB(&HE2, 0) = "LD" : oc_DDCB(&HE2, 1) = "D,SET 4,(" : oc_DDCB(&HE2, 2) = "DDCB2" : oc_DDCB(&HE2, 3) = "4" : oc_DDCB(&HE2, 4) = "0"
        oc_DDCB(&HE3, 0) = "LD" : oc_DDCB(&HE3, 1) = "E,SET 4,(" : oc_DDCB(&HE3, 2) = "DDCB2" : oc_DDCB(&HE3, 3) = "4" : oc_DDCB(&HE3, 4) = "0"
        oc_DDCB(&HE4, 0) = "LD" : oc_DDCB(&HE4, 1) = "H,SET 4,(" : oc_DDCB(&HE4, 2) = "DDCB2" : oc_DDCB(&HE4, 3) = "4" : oc_DDCB(&HE4, 4) = "0"
        oc_DDCB(&HE5, 0) = "LD" : oc_DDCB(&HE5, 1) = "L,SET 4,(" : oc_DDCB(&HE5, 2) = "DDCB2" : oc_DDCB(&HE5, 3) = "4" : oc_DDCB(&HE5, 4) = "0"
        ' &HE6 = &HC0 + 4*8 + 6 is the bare SET 4 row.
        oc_DDCB(&HE6, 0) = "SET" : oc_DDCB(&HE6, 1) = "4,(" : oc_DDCB(&HE6, 2) = "DDCB2" : oc_DDCB(&HE6, 3) = "4" : oc_DDCB(&HE6, 4) = "0"
        oc_DDCB(&HE7, 0) = "LD" : oc_DDCB(&HE7, 1) = "A,SET 4,(" : oc_DDCB(&HE7, 2) = "DDCB2" : oc_DDCB(&HE7, 3) = "4" : oc_DDCB(&HE7, 4) = "0"

        ' Bit 5 starts at &HC0 + 5*8 = &HE8.
        oc_DDCB(&HE8, 0) = "LD" : oc_DDCB(&HE8, 1) = "B,SET 5,(" : oc_DDCB(&HE8, 2) = "DDCB2" : oc_DDCB(&HE8, 3) = "4" : oc_DDCB(&HE8, 4) = "0"
        ' &HE9 - &HC0 = 41 gives bit 5 with register C.
        oc_DDCB(&HE9, 0) = "LD" : oc_DDCB(&HE9, 1) = "C,SET 5,(" : oc_DDCB(&HE9, 2) = "DDCB2" : oc_DDCB(&HE9, 3) = "4" : oc_DDCB(&HE9, 4) = "0"
        oc_DDCB(&HEA, 0) = "LD" : oc_DDCB(&HEA, 1) = "D,SET 5,(" : oc_DDCB(&HEA, 2) = "DDCB2" : oc_DDCB(&HEA, 3) = "4" : oc_DDCB(&HEA, 4) = "0"
        oc_DDCB(&HEB, 0) = "LD" : oc_DDCB(&HEB, 1) = "E,SET 5,(" : oc_DDCB(&HEB, 2) = "DDCB2" : oc_DDCB(&HEB, 3) = "4" : oc_DDCB(&HEB, 4) = "0"
        oc_DDCB(&HEC, 0) = "LD" : oc_DDCB(&HEC, 1) = "H,SET 5,(" : oc_DDCB(&HEC, 2) = "DDCB2" : oc_DDCB(&HEC, 3) = "4" : oc_DDCB(&HEC, 4) = "0"
        oc_DDCB(&HED, 0) = "LD" : oc_DDCB(&HED, 1) = "L,SET 5,(" : oc_DDCB(&HED, 2) = "DDCB2" : oc_DDCB(&HED, 3) = "4" : oc_DDCB(&HED, 4) = "0"
        ' &HEE = &HC0 + 5*8 + 6 is the bare SET 5 row.
        oc_DDCB(&HEE, 0) = "SET" : oc_DDCB(&HEE, 1) = "5,(" : oc_DDCB(&HEE, 2) = "DDCB2" : oc_DDCB(&HEE, 3) = "4" : oc_DDCB(&HEE, 4) = "0"
        oc_DDCB(&HEF, 0) = "LD" : oc_DDCB(&HEF, 1) = "A,SET 5,(" : oc_DDCB(&HEF, 2) = "DDCB2" : oc_DDCB(&HEF, 3) = "4" : oc_DDCB(&HEF, 4) = "0"

        ' Bit 6 starts at &HC0 + 6*8 = &HF0.
        oc_DDCB(&HF0, 0) = "LD" : oc_DDCB(&HF0, 1) = "B,SET 6,(" : oc_DDCB(&HF0, 2) = "DDCB2" : oc_DDCB(&HF0, 3) = "4" : oc_DDCB(&HF0, 4) = "0"
        ' &HF1 - &HC0 = 49 gives bit 6 with register C.
        oc_DDCB(&HF1, 0) = "LD" : oc_DDCB(&HF1, 1) = "C,SET 6,(" : oc_DDCB(&HF1, 2) = "DDCB2" : oc_DDCB(&HF1, 3) = "4" : oc_DDCB(&HF1, 4) = "0"
        oc_DDCB(&HF2, 0) = "LD" : oc_DDCB(&HF2, 1) = "D,SET 6,(" : oc_DDCB(&HF2, 2) = "DDCB2" : oc_DDCB(&HF2, 3) = "4" : oc_DDCB(&HF2, 4) = "0"
        oc_DDCB(&HF3, 0) = "LD" : oc_DDCB(&HF3, 1) = "E,SET 6,(" : oc_DDCB(&HF3, 2) = "DDCB2" : oc_DDCB(&HF3, 3) = "4" : oc_DDCB(&HF3, 4) = "0"
        oc_DDCB(&HF4, 0) = "LD" : oc_DDCB(&HF4, 1) = "H,SET 6,(" : oc_DDCB(&HF4, 2) = "DDCB2" : oc_DDCB(&HF4, 3) = "4" : oc_DDCB(&HF4, 4) = "0"
        oc_DDCB(&HF5, 0) = "LD" : oc_DDCB(&HF5, 1) = "L,SET 6,(" : oc_DDCB(&HF5, 2) = "DDCB2" : oc_DDCB(&HF5, 3) = "4" : oc_DDCB(&HF5, 4) = "0"
        ' &HF6 = &HC0 + 6*8 + 6 is the bare SET 6 row.
        oc_DDCB(&HF6, 0) = "SET" : oc_DDCB(&HF6, 1) = "6,(" : oc_DDCB(&HF6, 2) = "DDCB2" : oc_DDCB(&HF6, 3) = "4" : oc_DDCB(&HF6, 4) = "0"
        oc_DDCB(&HF7, 0) = "LD" : oc_DDCB(&HF7, 1) = "A,SET 6,(" : oc_DDCB(&HF7, 2) = "DDCB2" : oc_DDCB(&HF7, 3) = "4" : oc_DDCB(&HF7, 4) = "0"

        ' Bit 7 starts at &HC0 + 7*8 = &HF8.
        oc_DDCB(&HF8, 0) = "LD" : oc_DDCB(&HF8, 1) = "B,SET 7,(" : oc_DDCB(&HF8, 2) = "DDCB2" : oc_DDCB(&HF8, 3) = "4" : oc_DDCB(&HF8, 4) = "0"
        ' &HF9 - &HC0 = 57 gives bit 7 with register C.
        oc_DDCB(&HF9, 0) = "LD" : oc_DDCB(&HF9, 1) = "C,SET 7,(" : oc_DDCB(&HF9, 2) = "DDCB2" : oc_DDCB(&HF9, 3) = "4" : oc_DDCB(&HF9, 4) = "0"
        oc_DDCB(&HFA, 0) = "LD" : oc_DDCB(&HFA, 1) = "D,SET 7,(" : oc_DDCB(&HFA, 2) = "DDCB2" : oc_DDCB(&HFA, 3) = "4" : oc_DDCB(&HFA, 4) = "0"
        oc_DDCB(&HFB, 0) = "LD" : oc_DDCB(&HFB, 1) = "E,SET 7,(" : oc_DDCB(&HFB, 2) = "DDCB2" : oc_DDCB(&HFB, 3) = "4" : oc_DDCB(&HFB, 4) = "0"
        oc_DDCB(&HFC, 0) = "LD" : oc_DDCB(&HFC, 1) = "H,SET 7,(" : oc_DDCB(&HFC, 2) = "DDCB2" : oc_DDCB(&HFC, 3) = "4" : oc_DDCB(&HFC, 4) = "0"
        oc_DDCB(&HFD, 0) = "LD" : oc_DDCB(&HFD, 1) = "L,SET 7,(" : oc_DDCB(&HFD, 2) = "DDCB2" : oc_DDCB(&HFD, 3) = "4" : oc_DDCB(&HFD, 4) = "0"
        ' &HFE - &HC0 = 62. 62 \ 8 = 7 and 62 And 7 = 6, so this is the bare SET 7 row. Every
        ' write is a plain assignment of constants, so calling the method again leaves the same
        ' contents. If oc_DDCB is Nothing or too small when the method runs, the first assignment
        ' that falls outside it throws.
        oc_DDCB(&HFE, 0) = "SET" : oc_DDCB(&HFE, 1) = "7,(" : oc_DDCB(&HFE, 2) = "DDCB2" : oc_DDCB(&HFE, 3) = "4" : oc_DDCB(&HFE, 4) = "0"
        ' &HFF = &HC0 + 7*8 + 7 is the highest index written, so oc_DDCB needs rows 0 to &HFF and
        ' at least five columns.
        oc_DDCB(&HFF, 0) = "LD" : oc_DDCB(&HFF, 1) = "A,SET 7,(" : oc_DDCB(&HFF, 2) = "DDCB2" : oc_DDCB(&HFF, 3) = "4" : oc_DDCB(&HFF, 4) = "0"
    End Sub

End Class
