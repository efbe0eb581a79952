Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps a 16-bit absolute operand to a system ROM label. The 6502 stores operands low byte
    ''' first, so M_MAP(ROMアドレス + 2) is the high byte and +1 the low byte. For example, bytes 20 49
    ''' E1 (JSR $E149) give BIOS_WAIT. Any address not listed leaves ST4 unchanged.
    ''' </summary>
    Public Sub ST4_DS_BIOS()

        ' $E000 gets its own label. The next branch starts at low byte $01, so the two never
        ' overlap.
        If M_MAP(ROMアドレス + 2) = &HE0 AndAlso M_MAP(ROMアドレス + 1) = &H0 Then

            ' Each branch reads both operand bytes again from M_MAP, so ROMアドレス + 2 has to be a
            ' valid index into M_MAP before this method is called. The method itself never checks
            ' bounds. Branches are tested top to bottom, and the first one that matches sets ST4.
            ST4 = "BIOS_$00"

        ElseIf M_MAP(ROMアドレス + 2) = &HE0 AndAlso M_MAP(ROMアドレス + 1) >= &H1 AndAlso M_MAP(ROMアドレス + 1) <= &HFF Then

            ' Together with the next branch this covers one block, $E001-$E148. It takes two
            ' branches because the high and low bytes are compared separately and the block
            ' crosses a page boundary.
            ST4 = "BIOS_CHR_DATA"

        ElseIf M_MAP(ROMアドレス + 2) = &HE1 AndAlso M_MAP(ROMアドレス + 1) >= &H0 AndAlso M_MAP(ROMアドレス + 1) <= &H48 Then

            ' The upper bound $48 stops one short of $E149. That keeps BIOS_WAIT reachable,
            ' because the range branches come before the exact matches, and a higher bound here
            ' would take $E149 first.
            ST4 = "BIOS_CHR_DATA"

        ElseIf M_MAP(ROMアドレス + 2) = &HE1 AndAlso M_MAP(ROMアドレス + 1) = &H49 Then

            ' Every exact-match branch labels one address only. An operand such as $E14A, which
            ' falls between $E149 and $E153, matches nothing and keeps the previous ST4. A caller
            ' that does not reset ST4 would show a stale label.
            ST4 = "BIOS_WAIT"

        ElseIf M_MAP(ROMアドレス + 2) = &HE1 AndAlso M_MAP(ROMアドレス + 1) = &H53 Then

            ST4 = "BIOS_WAIT_Y"

        ElseIf M_MAP(ROMアドレス + 2) = &HE1 AndAlso M_MAP(ROMアドレス + 1) = &H61 Then

            ' The label text, including characters such as '-' and '/', is stored verbatim.
            ' Nothing in this method parses it back into an address.
            ST4 = "BIOS_NOT-SPR/BG"

        ElseIf M_MAP(ROMアドレス + 2) = &HE1 AndAlso M_MAP(ROMアドレス + 1) = &H6B Then

            ST4 = "BIOS_SPR_BG"

        ElseIf M_MAP(ROMアドレス + 2) = &HE1 AndAlso M_MAP(ROMアドレス + 1) = &H71 Then

            ST4 = "BIOS_NOT-SPR"

        ElseIf M_MAP(ROMアドレス + 2) = &HE1 AndAlso M_MAP(ROMアドレス + 1) = &H78 Then

            ST4 = "BIOS_SPR"

        ElseIf M_MAP(ROMアドレス + 2) = &HE1 AndAlso M_MAP(ROMアドレス + 1) = &H7E Then

            ST4 = "BIOS_NOT-BG"

        ElseIf M_MAP(ROMアドレス + 2) = &HE1 AndAlso M_MAP(ROMアドレス + 1) = &H82 Then

            ST4 = "BIOS_NMI_WAIT"

        ElseIf M_MAP(ROMアドレス + 2) = &HE1 AndAlso M_MAP(ROMアドレス + 1) = &H85 Then

            ST4 = "BIOS_BG"

        ElseIf M_MAP(ROMアドレス + 2) = &HE1 AndAlso M_MAP(ROMアドレス + 1) = &H8B Then

            ST4 = "BIOS_NMI"

        ElseIf M_MAP(ROMアドレス + 2) = &HE1 AndAlso M_MAP(ROMアドレス + 1) = &HB2 Then

            ST4 = "BIOS_NMI_W"

        ElseIf M_MAP(ROMアドレス + 2) = &HE1 AndAlso M_MAP(ROMアドレス + 1) = &HC7 Then

            ST4 = "BIOS_IRQ"

        ElseIf M_MAP(ROMアドレス + 2) = &HE1 AndAlso M_MAP(ROMアドレス + 1) = &HF8 Then

            ST4 = "BIOS_FILE_ROAD"

        ElseIf M_MAP(ROMアドレス + 2) = &HE2 AndAlso M_MAP(ROMアドレス + 1) = &H37 Then

            ' $E237 and $E239 are two bytes apart and get different labels, while $E238 gets none.
            ' For example, operand bytes 37 E2 give high $E2 and low $37, so the result is
            ' BIOS_FILE_SAVE_E.
            ST4 = "BIOS_FILE_SAVE_E"

        ElseIf M_MAP(ROMアドレス + 2) = &HE2 AndAlso M_MAP(ROMアドレス + 1) = &H39 Then

            ST4 = "BIOS_FILE_SAVE"

        ElseIf M_MAP(ROMアドレス + 2) = &HE2 AndAlso M_MAP(ROMアドレス + 1) = &H6B Then

            ST4 = "BIOS_FILE_SAVE_M"

        ElseIf M_MAP(ROMアドレス + 2) = &HE2 AndAlso M_MAP(ROMアドレス + 1) = &HAB Then

            ST4 = "BIOS_MOUNTFILE_W"

        ElseIf M_MAP(ROMアドレス + 2) = &HE2 AndAlso M_MAP(ROMアドレス + 1) = &HB7 Then

            ST4 = "BIOS_BL01_CHECK_W"

        ElseIf M_MAP(ROMアドレス + 2) = &HE2 AndAlso M_MAP(ROMアドレス + 1) = &HBB Then

            ST4 = "BIOS_BL01_CHECK_D"

        ElseIf M_MAP(ROMアドレス + 2) = &HE2 AndAlso M_MAP(ROMアドレス + 1) = &HF7 Then

            ST4 = "BIOS_MFILE_R"

        ElseIf M_MAP(ROMアドレス + 2) = &HE3 AndAlso M_MAP(ROMアドレス + 1) = &H1 Then

            ' &H1 is the same value as $01, so this branch matches operand bytes 01 E3, which is
            ' address $E301. The same single-digit form is used for $E305 and $E307 below.
            ST4 = "BIOS_MFILE_1W"

        ElseIf M_MAP(ROMアドレス + 2) = &HE3 AndAlso M_MAP(ROMアドレス + 1) = &H5 Then

            ST4 = "BIOS_MFILE_W"

        ElseIf M_MAP(ROMアドレス + 2) = &HE3 AndAlso M_MAP(ROMアドレス + 1) = &H7 Then

            ST4 = "BIOS_MFILE_nnW"

        ElseIf M_MAP(ROMアドレス + 2) = &HE3 AndAlso M_MAP(ROMアドレス + 1) = &H2A Then

            ' The page $E3 entries jump from $E32A to $E3E7. Any operand in between keeps the
            ' previous ST4.
            ST4 = "BIOS_DISK_INFO"

        ElseIf M_MAP(ROMアドレス + 2) = &HE3 AndAlso M_MAP(ROMアドレス + 1) = &HE7 Then

            ST4 = "BIOS_PARAMETER_R"

        ElseIf M_MAP(ROMアドレス + 2) = &HE3 AndAlso M_MAP(ROMアドレス + 1) = &HEA Then

            ST4 = "BIOS_PARAMETER_S"

        ElseIf M_MAP(ROMアドレス + 2) = &HE3 AndAlso M_MAP(ROMアドレス + 1) = &HEB Then

            ST4 = "BIOS_PARAMETER_M"

        ElseIf M_MAP(ROMアドレス + 2) = &HE4 AndAlso M_MAP(ROMアドレス + 1) = &H45 Then

            ST4 = "BIOS_BL01_CHECK_R"

        ElseIf M_MAP(ROMアドレス + 2) = &HE4 AndAlso M_MAP(ROMアドレス + 1) = &H84 Then

            ST4 = "BIOS_BL02_MFILE_R"

        ElseIf M_MAP(ROMアドレス + 2) = &HE4 AndAlso M_MAP(ROMアドレス + 1) = &H92 Then

            ST4 = "BIOS_BL02_MFILE_W"

        ElseIf M_MAP(ROMアドレス + 2) = &HE4 AndAlso M_MAP(ROMアドレス + 1) = &HA0 Then

            ST4 = "BIOS_FILE_CHECK"

        ElseIf M_MAP(ROMアドレス + 2) = &HE4 AndAlso M_MAP(ROMアドレス + 1) = &HDA Then

            ST4 = "BIOS_ALL_FILE_SK"

        ElseIf M_MAP(ROMアドレス + 2) = &HE4 AndAlso M_MAP(ROMアドレス + 1) = &HE0 Then

            ST4 = "BIOS_DESIG_FILE_S"

        ElseIf M_MAP(ROMアドレス + 2) = &HE4 AndAlso M_MAP(ROMアドレス + 1) = &HF9 Then

            ' This placeholder label is shared by several addresses, so it does not point back to
            ' one location.
            ST4 = "BIOS-?????"

        ElseIf M_MAP(ROMアドレス + 2) = &HE5 AndAlso M_MAP(ROMアドレス + 1) = &H83 Then

            ST4 = "BIOS_BL03_DATA"

        ElseIf M_MAP(ROMアドレス + 2) = &HE6 AndAlso M_MAP(ROMアドレス + 1) = &H4D Then

            ST4 = "BIOS_DRIVE_START"

        ElseIf M_MAP(ROMアドレス + 2) = &HE6 AndAlso M_MAP(ROMアドレス + 1) = &H85 Then

            ST4 = "BIOS_D_MOTOR_STOP"

        ElseIf M_MAP(ROMアドレス + 2) = &HE6 AndAlso M_MAP(ROMアドレス + 1) = &H8F Then

            ST4 = "BIOS_BL_CODE_R"

        ElseIf M_MAP(ROMアドレス + 2) = &HE6 AndAlso M_MAP(ROMアドレス + 1) = &HB0 Then

            ST4 = "BIOS_BL_CODE_W"

        ElseIf M_MAP(ROMアドレス + 2) = &HE6 AndAlso M_MAP(ROMアドレス + 1) >= &HD5 AndAlso M_MAP(ROMアドレス + 1) <= &HE2 Then

            ' $E6D5-$E6E2 is one area, and $E6E3 right after it has a different label, so widening
            ' this range would hide BIOS_FCB_DATA_C.
            ST4 = "BIOS_FCB_DATA"

        ElseIf M_MAP(ROMアドレス + 2) = &HE6 AndAlso M_MAP(ROMアドレス + 1) = &HE3 Then

            ' This is the only single address directly after a range. It must stay below the range
            ' branch or be kept out of that range, because otherwise the earlier branch would
            ' return BIOS_FCB_DATA for $E6E3.
            ST4 = "BIOS_FCB_DATA_C"

        ElseIf M_MAP(ROMアドレス + 2) = &HE7 AndAlso M_MAP(ROMアドレス + 1) = &H6 Then

            ST4 = "BIOS_CRC_READ"

        ElseIf M_MAP(ROMアドレス + 2) = &HE7 AndAlso M_MAP(ROMアドレス + 1) = &H29 Then

            ST4 = "BIOS_CRC_WRITE"

        ElseIf M_MAP(ROMアドレス + 2) = &HE7 AndAlso M_MAP(ROMアドレス + 1) = &H61 Then

            ST4 = "BIOS_CLOSE_2B"

        ElseIf M_MAP(ROMアドレス + 2) = &HE7 AndAlso M_MAP(ROMアドレス + 1) = &H78 Then

            ST4 = "BIOS_CLOSE_NO_ER"

        ElseIf M_MAP(ROMアドレス + 2) = &HE7 AndAlso M_MAP(ROMアドレス + 1) = &H7F Then

            ST4 = "BIOS_CONVEYER_C"

        ElseIf M_MAP(ROMアドレス + 2) = &HE7 AndAlso M_MAP(ROMアドレス + 1) = &H86 Then

            ST4 = "BIOS_DRIVE_CLOSE"

        ElseIf M_MAP(ROMアドレス + 2) = &HE7 AndAlso M_MAP(ROMアドレス + 1) = &H94 Then

            ST4 = "BIOS_IRQ_1B_S"

        ElseIf M_MAP(ROMアドレス + 2) = &HE7 AndAlso M_MAP(ROMアドレス + 1) = &HA3 Then

            ST4 = "BIOS_IRQ_1B"

        ElseIf M_MAP(ROMアドレス + 2) = &HE7 AndAlso M_MAP(ROMアドレス + 1) = &HA7 Then

            ST4 = "BIOS_FILE+1_PRG-1"

        ElseIf M_MAP(ROMアドレス + 2) = &HE7 AndAlso M_MAP(ROMアドレス + 1) = &HAD Then

            ST4 = "BIOS_PRG-1"

        ElseIf M_MAP(ROMアドレス + 2) = &HE7 AndAlso M_MAP(ROMアドレス + 1) = &HBB Then

            ST4 = "BIOS_CHR_ST_OUT"

        ElseIf M_MAP(ROMアドレス + 2) = &HE8 AndAlso M_MAP(ROMアドレス + 1) = &H44 Then

            ST4 = "BIOS_PARAMETER"

        ElseIf M_MAP(ROMアドレス + 2) = &HE8 AndAlso M_MAP(ROMアドレス + 1) = &H6A Then

            ST4 = "BIOS_VRAM_OUT"

        ElseIf M_MAP(ROMアドレス + 2) = &HE8 AndAlso M_MAP(ROMアドレス + 1) = &HB3 Then

            ST4 = "BIOS_VRAM_IN"

        ElseIf M_MAP(ROMアドレス + 2) = &HE8 AndAlso M_MAP(ROMアドレス + 1) = &HD2 Then

            ST4 = "BIOS_M_VRAM_1"

        ElseIf M_MAP(ROMアドレス + 2) = &HE8 AndAlso M_MAP(ROMアドレス + 1) = &HE1 Then

            ST4 = "BIOS_M_VRAM_n"

        ElseIf M_MAP(ROMアドレス + 2) = &HE9 AndAlso M_MAP(ROMアドレス + 1) = &H4F Then

            ST4 = "BIOS_VRAM_CHECK_R"

        ElseIf M_MAP(ROMアドレス + 2) = &HE9 AndAlso M_MAP(ROMアドレス + 1) = &H7D Then

            ST4 = "BIOS_XY_NAMET_0"

        ElseIf M_MAP(ROMアドレス + 2) = &HE9 AndAlso M_MAP(ROMアドレス + 1) = &H97 Then

            ST4 = "BIOS_NAMET_XY"

        ElseIf M_MAP(ROMアドレス + 2) = &HE9 AndAlso M_MAP(ROMアドレス + 1) = &HB1 Then

            ST4 = "BIOS_RANDOM_NO"

        ElseIf M_MAP(ROMアドレス + 2) = &HE9 AndAlso M_MAP(ROMアドレス + 1) = &HC8 Then

            ' The "$200" inside this label is part of the display text. It is not an address this
            ' method resolves.
            ST4 = "BIOS_OBJ_$200"

        ElseIf M_MAP(ROMアドレス + 2) = &HE9 AndAlso M_MAP(ROMアドレス + 1) = &HD3 Then

            ST4 = "BIOS_LOGIC_COUNT"

        ElseIf M_MAP(ROMアドレス + 2) = &HE9 AndAlso M_MAP(ROMアドレス + 1) = &HEB Then

            ST4 = "BIOS_RT_CR_R"

        ElseIf M_MAP(ROMアドレス + 2) = &HEA AndAlso M_MAP(ROMアドレス + 1) = &HD Then

            ST4 = "BIOS_CR_COMPS"

        ElseIf M_MAP(ROMアドレス + 2) = &HEA AndAlso M_MAP(ROMアドレス + 1) = &H1A Then

            ST4 = "BIOS_RT_MCR_R"

        ElseIf M_MAP(ROMアドレス + 2) = &HEA AndAlso M_MAP(ROMアドレス + 1) = &H1F Then

            ST4 = "BIOS_RT_M/EXCR_R"

        ElseIf M_MAP(ROMアドレス + 2) = &HEA AndAlso M_MAP(ROMアドレス + 1) = &H36 Then

            ST4 = "BIOS_MCR_R"

        ElseIf M_MAP(ROMアドレス + 2) = &HEA AndAlso M_MAP(ROMアドレス + 1) = &H4C Then

            ST4 = "BIOS_M/EXCTR_R"

        ElseIf M_MAP(ROMアドレス + 2) = &HEA AndAlso M_MAP(ROMアドレス + 1) = &H84 Then

            ST4 = "BIOS_PPU_M_BURY"

        ElseIf M_MAP(ROMアドレス + 2) = &HEA AndAlso M_MAP(ROMアドレス + 1) = &HD2 Then

            ST4 = "BIOS_M_BURY"

        ElseIf M_MAP(ROMアドレス + 2) = &HEA AndAlso M_MAP(ROMアドレス + 1) = &HEA Then

            ST4 = "BIOS_SCROLL_SET"

        ElseIf M_MAP(ROMアドレス + 2) = &HEA AndAlso M_MAP(ROMアドレス + 1) = &HFD Then

            ' $EAFD and $EC22 below use the same placeholder text as $E4F9. Searching the output
            ' for it therefore finds three separate targets.
            ST4 = "BIOS-?????"

        ElseIf M_MAP(ROMアドレス + 2) = &HEB AndAlso M_MAP(ROMアドレス + 1) = &H13 Then

            ST4 = "BIOS_007KEY_IN"

        ElseIf M_MAP(ROMアドレス + 2) = &HEB AndAlso M_MAP(ROMアドレス + 1) = &HAF Then

            ST4 = "BIOS_PATTERN_T_DEF"

        ElseIf M_MAP(ROMアドレス + 2) = &HEC AndAlso M_MAP(ROMアドレス + 1) = &H22 Then

            ST4 = "BIOS-?????"

        ElseIf M_MAP(ROMアドレス + 2) = &HED AndAlso M_MAP(ROMアドレス + 1) >= &H37 AndAlso M_MAP(ROMアドレス + 1) <= &HFF Then

            ' $ED37-$EE16 is one block split across two branches at the page boundary. $EE17,
            ' right after it, has its own label, so the upper bound in the next branch must stay
            ' at $16.
            ST4 = "BIOS_LICENSED_DATA"

        ElseIf M_MAP(ROMアドレス + 2) = &HEE AndAlso M_MAP(ROMアドレス + 1) >= &H0 AndAlso M_MAP(ROMアドレス + 1) <= &H16 Then

            ' With the previous branch, this covers $ED37 through $EE16. Low bytes below $37 on
            ' page $ED, such as $ED00, stay unlabelled.
            ST4 = "BIOS_LICENSED_DATA"

        ElseIf M_MAP(ROMアドレス + 2) = &HEE AndAlso M_MAP(ROMアドレス + 1) = &H17 Then

            ST4 = "BIOS_D_MOTOR_START"

        ElseIf M_MAP(ROMアドレス + 2) = &HEE AndAlso M_MAP(ROMアドレス + 1) = &H24 Then

            ' No branch tests high bytes $EF, $F0, $F2 or $F3. Every operand on those pages keeps
            ' the previous ST4.
            ST4 = "BIOS_RST"

        ElseIf M_MAP(ROMアドレス + 2) = &HF1 AndAlso M_MAP(ROMアドレス + 1) = &HC3 Then

            ST4 = "BIOS_CHR_DEF"

        ElseIf M_MAP(ROMアドレス + 2) = &HF4 AndAlso M_MAP(ROMアドレス + 1) = &H31 Then

            ST4 = "BIOS_L_DATA_WCHEAK"

        ElseIf M_MAP(ROMアドレス + 2) = &HF4 AndAlso M_MAP(ROMアドレス + 1) = &H8C Then

            ' This is the highest address in the table. Any operand above $F48C, and any operand
            ' below $E000, passes through End If with ST4 untouched.
            ST4 = "BIOS_CHR_DEF_RST"

        End If

    End Sub

    ''' <summary>
    ''' Maps a one-byte zero-page operand at M_MAP(ROMアドレス + 1); the high byte is implicitly $00.
    ''' Only $00-$0E and $F5-$FF are labelled, and any other value leaves ST4 unchanged.
    ''' </summary>
    Public Sub ST4_IO_2BYTE()

        ' Only one operand byte is read, so ROMアドレス + 1 is the highest M_MAP index this method
        ' touches. For example, bytes A5 07 (LDA $07) yield BLOCK_CODE.
        If M_MAP(ROMアドレス + 1) = &H0 Then

            ' A slash-separated label lists every name given to this one cell. Nothing here
            ' chooses between them by context, so the reader of the listing must.
            ST4 = "JSR1/DAT_L/PT_L"

        ElseIf M_MAP(ROMアドレス + 1) = &H1 Then

            ST4 = "JSR2/DAT_H/PT_H"

        ElseIf M_MAP(ROMアドレス + 1) = &H2 Then

            ST4 = "JSR3/VRAM_L/M_FILE"

        ElseIf M_MAP(ROMアドレス + 1) = &H3 Then

            ST4 = "JSR4/VRAM_H"

        ElseIf M_MAP(ROMアドレス + 1) = &H4 Then

            ' As in the other slash-separated labels, the order of the names is just the display
            ' order. This method never uses it to pick one of them.
            ST4 = "S_POINT/DAT_LEN"

        ElseIf M_MAP(ROMアドレス + 1) = &H5 Then

            ST4 = "JSR_R_L/VRAM_LEN"

        ElseIf M_MAP(ROMアドレス + 1) = &H6 Then

            ST4 = "JSR_R_H/M_FILE_C"

        ElseIf M_MAP(ROMアドレス + 1) = &H7 Then

            ST4 = "BLOCK_CODE"

        ElseIf M_MAP(ROMアドレス + 1) = &H8 Then

            ST4 = "ERR_C/BOOT_L_No"

        ElseIf M_MAP(ROMアドレス + 1) = &H9 Then

            ST4 = "LOAD_SAVE_CONTROL"

        ElseIf M_MAP(ROMアドレス + 1) = &HA Then

            ' $0A and $0B are labelled as the low and high halves of one value. That matches the
            ' low-first byte order decoded in ST4_DS_BIOS, and the same holds for the $0C/$0D pair
            ' below.
            ST4 = "FILE_TOP_ADD_L"

        ElseIf M_MAP(ROMアドレス + 1) = &HB Then

            ST4 = "FILE_TOP_ADD_H"

        ElseIf M_MAP(ROMアドレス + 1) = &HC Then

            ST4 = "FILE_LEN_L"

        ElseIf M_MAP(ROMアドレス + 1) = &HD Then

            ST4 = "FILE_LEN_H"

        ElseIf M_MAP(ROMアドレス + 1) = &HE Then

            ' $0E is the last low address labelled. Operands $0F through $F4 match no branch, so,
            ' for example, $10 leaves ST4 as it was.
            ST4 = "P_METERE/FILE_C"

        ElseIf M_MAP(ROMアドレス + 1) = &HF5 Then

            ' The four JOY labels take consecutive cells $F5 to $F8, one per branch. Adding a cell
            ' in this block means adding its own ElseIf.
            ST4 = "JOY1"

        ElseIf M_MAP(ROMアドレス + 1) = &HF6 Then

            ST4 = "JOY2"

        ElseIf M_MAP(ROMアドレス + 1) = &HF7 Then

            ST4 = "JOY1_1PUSH"

        ElseIf M_MAP(ROMアドレス + 1) = &HF8 Then

            ST4 = "JOY2_1PUSH"

        ElseIf M_MAP(ROMアドレス + 1) = &HF9 Then

            ' From $F9 to $FF the labels name a hardware port rather than the zero-page address.
            ' For example, operand $FF is shown as PORT_$2000, not $00FF.
            ST4 = "PORT_$4026"

        ElseIf M_MAP(ROMアドレス + 1) = &HFA Then

            ' The port numbers do not follow the operand order: $F9 gives $4026, $FA gives $4025
            ' and $FB gives $4016. No arithmetic rule produces them, so each port has to be listed
            ' on its own.
            ST4 = "PORT_$4025"

        ElseIf M_MAP(ROMアドレス + 1) = &HFB Then

            ST4 = "PORT_$4016"

        ElseIf M_MAP(ROMアドレス + 1) = &HFC Then

            ' $FC and $FD are two cells that both name port $2005, told apart only by the _V and
            ' _H suffixes. A reader of the listing has to use those suffixes to tell the two cells
            ' apart.
            ST4 = "PORT_$2005_V"

        ElseIf M_MAP(ROMアドレス + 1) = &HFD Then

            ST4 = "PORT_$2005_H"

        ElseIf M_MAP(ROMアドレス + 1) = &HFE Then

            ST4 = "PORT_$2001"

        ElseIf M_MAP(ROMアドレス + 1) = &HFF Then

            ' $FF is the highest one-byte value, so this is the last branch that can match. Any
            ' value not covered above falls through End If without changing ST4.
            ST4 = "PORT_$2000"

        End If

    End Sub

End Class
