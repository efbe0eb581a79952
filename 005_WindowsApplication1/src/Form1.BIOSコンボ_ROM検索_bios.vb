' Fills a combo box with entry points of a BIOS occupying $E000-$FFFF, and scans three assembler
' listings for instructions that target the selected entry. BIOSコンボ loads the labels, and
' ROM検索_bios maps the combo's SelectedIndex to a target address or address range and a search
' mode. ROM検索_bios then walks every row of the three listing ListViews and adds each matching row
' to ListView_ROMアドレス検索. The positions of the combo entries and the indices in ROM検索_bios's ElseIf
' chain must stay in step, because the search reads only the index and never the item text. ioコンボ
' fills a second combo box with I/O register labels in the same "address:name" style.
Option Explicit On

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds 85 labels, each written as hex address, colon and name, and then selects the first one.
    ''' An entry's position is its index 0-84, and that index is the only value ROM検索_bios reads.
    ''' Inserting, removing or reordering an entry therefore requires renumbering every later branch
    ''' of the ElseIf chain there.
    ''' </summary>
    Public Sub BIOSコンボ()
        ' The entries are appended to whatever the list already holds. The index-based lookup
        ' assumes the list was empty before this call, so the first label lands at index 0.
        With ComboBo_BIOS.Items

            ' Index 0 is searched as the single address E000, using the exact-match mode 3 like
            ' most entries.
            .Add("E000:$00")
            ' A dash after the address marks a data block and not a single entry point. Index 1 is
            ' searched as the inclusive range E001-E148 in mode 5, ending one byte below the next
            ' label, WAIT at E149.
            .Add("E001-:CHR_DATA")
            .Add("E149:WAIT")
            .Add("E153:BIOS_WAIT_Y")
            .Add("E161:NOT-SPR/BG")
            .Add("E16B:SPR_BG")
            .Add("E171:NOT-SPR")
            .Add("E178:SPR")
            .Add("E17E:NOT-BG")
            .Add("E182:NMI_WAIT")
            .Add("E185:BG")
            .Add("E18B:NMI")
            .Add("E1B2:NMI_W")
            .Add("E1C7:IRQ")
            .Add("E1F8:FILE_ROAD")
            .Add("E237:FILE_SAVE_E")
            .Add("E239:FILE_SAVE")
            .Add("E26B:FILE_SAVE_M")
            .Add("E2AB:MOUNTFILE_W")
            .Add("E2B7:BL01_CHECK_W")
            .Add("E2BB:BL01_CHECK_D")
            .Add("E2F7:MFILE_R")

            .Add("E301:MFILE_1W")
            .Add("E305:MFILE_W")
            .Add("E307:MFILE_nnW")

            .Add("E32A:DISK_INFO")

            .Add("E3E7:PARAMETER_R")
            .Add("E3EA:PARAMETER_S")
            .Add("E3EB:PARAMETER_M")
            .Add("E445:BL01_CHECK_R")
            .Add("E484:BL02_MFILE_R")
            .Add("E492:BL02_MFILE_W")
            .Add("E4A0:FILE_CHECK")
            .Add("E4DA:ALL_FILE_SK")
            .Add("E4E0:DESIG_FILE_S")
            ' Labels shown as question marks are still searched by their address, exactly like the
            ' named entries.
            .Add("E4F9:?????")
            .Add("E583:BL03_DATA")
            .Add("E64D:DRIVE_START")
            .Add("E685:D_MOTOR_STOP")
            .Add("E68F:BL_CODE_R")
            .Add("E6B0:BL_CODE_W")
            ' Although this label carries a dash, ROM検索_bios handles index 41 as the single
            ' address E6D5 (mode 3) and not as a range.
            .Add("E6D5-:FCB_DATA")
            .Add("E6E3:FCB_DATA_C")
            .Add("E706:CRC_READ")
            .Add("E729:CRC_WRITE")
            .Add("E761:CLOSE_2B")
            .Add("E778:CLOSE_NO_ER")
            .Add("E77F:CONVEYER_C")
            .Add("E786:DRIVE_CLOSE")
            .Add("E794:IRQ_1B_S")
            .Add("E7A3:IRQ_1B")
            .Add("E7A7:FILE+1_PRG-1")
            .Add("E7AD:PRG-1")
            .Add("E7BB:CHR_ST_OUT")
            .Add("E844:PARAMETER")
            .Add("E86A:VRAM_OUT")
            .Add("E8B3:VRAM_IN")
            .Add("E8D2:M_VRAM_1")
            .Add("E8E1:M_VRAM_n")
            .Add("E94F:VRAM_CHECK_R")
            .Add("E97D:XY_NAMET_0")
            .Add("E997:NAMET_XY")
            .Add("E9B1:RANDOM_NO")
            .Add("E9C8:OBJ_$200")
            .Add("E9D3:LOGIC_COUNT")
            .Add("E9EB:RT_CTR_R")
            .Add("EA0D:CR_COMPS")
            .Add("EA1A:RT_MCR_R")
            .Add("EA1F:RT_M/EXCR_R")
            .Add("EA36:MCR_R")
            .Add("EA4C:M/EXCTR_R")
            .Add("EA84:PPU_M_BURY")
            .Add("EAD2:M_BURY")
            .Add("EAEA:SCROLL_SET")
            .Add("EAFD:?????")
            .Add("EB13:007KEY_IN")
            .Add("EBAF:PATTERN_T_DEF")
            .Add("EC22:?????")

            ' Index 78 is the second range entry. ROM検索_bios searches it as ED37-EE16, which stops
            ' just before D_MOTOR_START at EE17.
            .Add("ED37-:LICENSED_DATA")

            .Add("EE17:D_MOTOR_START")
            .Add("EE24:RST")
            .Add("F1C3:CHR_DEF")
            .Add("F431:L_DATA_WCHEAK")
            .Add("F48C:CHR_DEF_RST")

            ' Index 84 is the last entry. It selects mode 4, which reports every listed JSR or JMP
            ' whose high target byte is E0 or more.
            .Add("E000-FFFF:ALL BIOS")
        End With

        ' Selecting index 0 gives ROM検索_bios a valid index even if the user never touches the box.
        ComboBo_BIOS.SelectedIndex = 0
    End Sub


    ''' <summary>
    ''' Turns the selected BIOS entry into search parameters, scans three listings for matching
    ''' three-byte instructions, and writes the hits, or one "なし" row, to ListView_ROMアドレス検索. Three
    ''' modes exist: 3 compares the target address exactly, 4 accepts any target from E000 upward,
    ''' and 5 accepts a target inside an inclusive range.
    ''' </summary>
    Public Sub ROM検索_bios()
        ' These hold the high and low byte of the target address, or of the range start in mode 5.
        ' For example, index 2 sets E1 and 49 for $E149.
        Dim 検索H As Integer
        Dim 検索L As Integer

        ' These hold the high and low byte of the inclusive range end. Only indices 1 and 78 (mode
        ' 5) assign them.
        Dim 検索BH As Integer
        Dim 検索BL As Integer

        ' This becomes True as soon as any row is added. When it stays False, a single "なし" row is
        ' written at the end.
        Dim 検索0 As Boolean = False
        ' This is the address text shown in the result column. Mode 3 writes it with a leading "$"
        ' (for example "$E149"), while modes 4 and 5 overwrite it with four bare hex digits for
        ' each hit.
        Dim 検索B As String = ""
        ' The value 99 matches none of the mode branches. If SelectedIndex falls outside 0-84, for
        ' example -1, no scan or 検索毎クリア call takes place, yet the "なし" row is still added.
        Dim 検索F As Integer = 99
        '///////////////////////////
        If ComboBo_BIOS.SelectedIndex = 0 Then '空
            検索H = &HE0
            検索L = &H0
            '0:空
            検索B = "$E000"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 1 Then 'CHR_DATA
            検索H = &HE0
            検索L = &H1

            検索BH = &HE1
            検索BL = &H48
            '0:CHR_DATA
            検索B = "$E001"
            検索F = 5
        ElseIf ComboBo_BIOS.SelectedIndex = 2 Then 'WAIT
            検索H = &HE1
            検索L = &H49
            '0:WAIT
            検索B = "$E149"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 3 Then 'BIOS_WAIT_Y
            検索H = &HE1
            検索L = &H53
            '0:BIOS_WAIT_Y
            検索B = "$E153"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 4 Then 'NOT-SPR/BG
            検索H = &HE1
            検索L = &H61
            '0:NOT-SPR/BG
            検索B = "$E161"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 5 Then 'SPR_BG
            検索H = &HE1
            検索L = &H6B
            '0:SPR_BG
            検索B = "$E16B"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 6 Then 'NOT-SPR
            検索H = &HE1
            検索L = &H71
            '0:NOT-SPR
            検索B = "$E171"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 7 Then 'SPR
            検索H = &HE1
            検索L = &H78
            '0:SPR
            検索B = "$E178"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 8 Then 'NOT-BG
            検索H = &HE1
            検索L = &H7E
            '0:NOT-BG
            検索B = "$E17E"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 9 Then 'NMI_WAIT
            検索H = &HE1
            検索L = &H82
            '0:NMI_WAIT
            検索B = "$E182"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 10 Then 'BG
            検索H = &HE1
            検索L = &H85
            '0:BG
            検索B = "$E185"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 11 Then 'NMI
            検索H = &HE1
            検索L = &H8B
            '0:NMI
            検索B = "$E18B"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 12 Then 'NMI_W
            検索H = &HE1
            検索L = &HB2
            '0:NMI_W
            検索B = "$E1B2"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 13 Then 'IRQ
            検索H = &HE1
            検索L = &HC7
            '0:IRQ
            検索B = "$E1C7"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 14 Then 'FILE_ROAD
            検索H = &HE1
            検索L = &HF8
            '0:FILE_ROAD
            検索B = "$E1F8"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 15 Then 'FILE_SAVE_E
            検索H = &HE2
            検索L = &H37
            '0:FILE_SAVE_E
            検索B = "$E237"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 16 Then 'FILE_SAVE
            検索H = &HE2
            検索L = &H39
            '0:FILE_SAVE
            検索B = "$E239"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 17 Then 'FILE_SAVE_M
            検索H = &HE2
            検索L = &H6B
            '0:FILE_SAVE_M
            検索B = "$E26B"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 18 Then 'MOUNTFILE_W
            検索H = &HE2
            検索L = &HAB
            '0:MOUNTFILE_W
            検索B = "$E2AB"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 19 Then 'BL01_CHECK_W
            検索H = &HE2
            検索L = &HB7
            '0:BL01_CHECK_W
            検索B = "$E2B7"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 20 Then 'BL01_CHECK_D
            検索H = &HE2
            検索L = &HBB
            '0:BL01_CHECK_D
            検索B = "$E2BB"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 21 Then 'MFILE_R
            検索H = &HE2
            検索L = &HF7
            '0:MFILE_R
            検索B = "$E2F7"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 22 Then 'MFILE_1W
            検索H = &HE3
            検索L = &H01
            '0:MFILE_1W
            検索B = "$E301"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 23 Then 'MFILE_W
            検索H = &HE3
            検索L = &H05
            '0:MFILE_W
            検索B = "$E305"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 24 Then 'MFILE_nnW
            検索H = &HE3
            検索L = &H07
            '0:MFILE_nnW
            検索B = "$E307"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 25 Then 'DISK_INFO
            検索H = &HE3
            検索L = &H2A
            '0:DISK_INFO
            検索B = "$E32A"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 26 Then 'PARAMETER_R
            検索H = &HE3
            検索L = &HE7
            '0:PARAMETER_R
            検索B = "$E3E7"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 27 Then 'PARAMETER_S
            検索H = &HE3
            検索L = &HEA
            '0:PARAMETER_S
            検索B = "$E3EA"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 28 Then 'PARAMETER_M
            検索H = &HE3
            検索L = &HEB
            '0:PARAMETER_M
            検索B = "$E3EB"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 29 Then 'BL01_CHECK_R
            検索H = &HE4
            検索L = &H45
            '0:BL01_CHECK_R
            検索B = "$E445"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 30 Then 'BL02_MFILE_R
            検索H = &HE4
            検索L = &H84
            '0:BL02_MFILE_R
            検索B = "$E484"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 31 Then 'BL02_MFILE_W
            検索H = &HE4
            検索L = &H92
            '0:BL02_MFILE_W
            検索B = "$E492"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 32 Then 'FILE_CHECK
            検索H = &HE4
            検索L = &HA0
            '0:FILE_CHECK
            検索B = "$E4A0"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 33 Then 'ALL_FILE_SK
            検索H = &HE4
            検索L = &HDA
            '0:ALL_FILE_SK
            検索B = "$E4DA"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 34 Then 'DESIG_FILE_S
            検索H = &HE4
            検索L = &HE0
            '0:DESIG_FILE_S
            検索B = "$E4E0"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 35 Then '?????
            検索H = &HE4
            検索L = &HF9
            '0:?????
            検索B = "$E4F9"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 36 Then 'BL03_DATA
            検索H = &HE5
            検索L = &H83
            '0:BL03_DATA
            検索B = "$E583"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 37 Then 'DRIVE_START
            検索H = &HE6
            検索L = &H4D
            '0:DRIVE_START
            検索B = "$E64D"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 38 Then 'D_MOTOR_STOP
            検索H = &HE6
            検索L = &H85
            '0:D_MOTOR_STOP
            検索B = "$E685"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 39 Then 'BL_CODE_R
            検索H = &HE6
            検索L = &H8F
            '0:BL_CODE_R
            検索B = "$E68F"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 40 Then 'BL_CODE_W
            検索H = &HE6
            検索L = &HB0
            '0:BL_CODE_W
            検索B = "$E6B0"
            検索F = 3

        ElseIf ComboBo_BIOS.SelectedIndex = 41 Then 'FCB_DATA
            検索H = &HE6
            検索L = &HD5
            '0:FCB_DATA
            検索B = "$E6D5"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 42 Then 'FCB_DATA_C
            検索H = &HE6
            検索L = &HE3
            '0:FCB_DATA_C
            検索B = "$E6E3"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 43 Then 'CRC_READ
            検索H = &HE7
            検索L = &H06
            '0:CRC_READ
            検索B = "$E706"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 44 Then 'CRC_WRITE
            検索H = &HE7
            検索L = &H29
            '0:CRC_WRITE
            検索B = "$E729"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 45 Then 'CLOSE_2B
            検索H = &HE7
            検索L = &H61
            '0:CLOSE_2B
            検索B = "$E761"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 46 Then 'CLOSE_NO_ER
            検索H = &HE7
            検索L = &H78
            '0:CLOSE_NO_ER
            検索B = "$E778"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 47 Then 'CONVEYER_C
            検索H = &HE7
            検索L = &H7F
            '0:CONVEYER_C
            検索B = "$E77F"
            検索F = 3

        ElseIf ComboBo_BIOS.SelectedIndex = 48 Then 'DRIVE_CLOSE
            検索H = &HE7
            検索L = &H86
            '0:DRIVE_CLOSE
            検索B = "$E786"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 49 Then 'IRQ_1B_S
            検索H = &HE7
            検索L = &H94
            '0:IRQ_1B_S
            検索B = "$E794"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 50 Then 'IRQ_1B
            検索H = &HE7
            検索L = &HA3
            '0:IRQ_1B
            検索B = "$E7A3"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 51 Then 'FILE+1_PRG-1
            検索H = &HE7
            検索L = &HA7
            '0:FILE+1_PRG-1
            検索B = "$E7A7"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 52 Then 'PRG-1
            検索H = &HE7
            検索L = &HAD
            '0:PRG-1
            検索B = "$E7AD"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 53 Then 'CHR_ST_OUT
            検索H = &HE7
            検索L = &HBB
            '0:CHR_ST_OUT
            検索B = "$E7BB"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 54 Then 'PARAMETER
            検索H = &HE8
            検索L = &H44
            '0:PARAMETER
            検索B = "$E844"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 55 Then 'VRAM_OUT
            検索H = &HE8
            検索L = &H6A
            '0:VRAM_OUT
            検索B = "$E86A"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 56 Then 'VRAM_IN
            検索H = &HE8
            検索L = &HB3
            '0:VRAM_IN
            検索B = "$E8B3"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 57 Then 'M_VRAM_1
            検索H = &HE8
            検索L = &HD2
            '0:M_VRAM_1
            検索B = "$E8D2"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 58 Then 'M_VRAM_n
            検索H = &HE8
            検索L = &HE1
            '0:M_VRAM_n
            検索B = "$E8E1"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 59 Then 'VRAM_CHECK_R
            検索H = &HE9
            検索L = &H4F
            '0:VRAM_CHECK_R
            検索B = "$E94F"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 60 Then 'XY_NAMET_0
            検索H = &HE9
            検索L = &H7D
            '0:XY_NAMET_0
            検索B = "$E97D"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 61 Then 'NAMET_XY
            検索H = &HE9
            検索L = &H97
            '0:NAMET_XY
            検索B = "$E997"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 62 Then 'RANDOM_NO
            検索H = &HE9
            検索L = &HB1
            '0:RANDOM_NO
            検索B = "$E9B1"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 63 Then 'OBJ_$200
            検索H = &HE9
            検索L = &HC8
            '0:OBJ_$200
            検索B = "$E9C8"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 64 Then 'LOGIC_COUNT
            検索H = &HE9
            検索L = &HD3
            '0:LOGIC_COUNT
            検索B = "$E9D3"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 65 Then 'RT_CTR_R
            検索H = &HE9
            検索L = &HEB
            '0:RT_CTR_R
            検索B = "$E9EB"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 66 Then 'CR_COMPS
            検索H = &HEA
            検索L = &HD
            '0:CR_COMPS
            検索B = "$EA0D"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 67 Then 'RT_MCR_R
            検索H = &HEA
            検索L = &H1A
            '0:RT_MCR_R
            検索B = "$EA1A"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 68 Then 'RT_M/EXCR_R
            検索H = &HEA
            検索L = &H1F
            '0:RT_M/EXCR_R
            検索B = "$EA1F"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 69 Then 'MCR_R
            検索H = &HEA
            検索L = &H36
            '0:MCR_R
            検索B = "$EA36"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 70 Then 'M/EXCTR_R
            検索H = &HEA
            検索L = &H4C
            '0:M/EXCTR_R
            検索B = "$EA4C"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 71 Then 'PPU_M_BURY
            検索H = &HEA
            検索L = &H84
            '0:PPU_M_BURY
            検索B = "$EA84"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 72 Then 'M_BURY
            検索H = &HEA
            検索L = &HD2
            '0:M_BURY
            検索B = "$EAD2"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 73 Then 'SCROLL_SET
            検索H = &HEA
            検索L = &HEA
            '0:SCROLL_SET
            検索B = "$EAEA"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 74 Then '?????
            検索H = &HEA
            検索L = &HFD
            '0:?????
            検索B = "$EAFD"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 75 Then '007KEY_IN
            検索H = &HEB
            検索L = &H13
            '0:007KEY_IN
            検索B = "$EB13"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 76 Then 'PATTERN_T_DEF
            検索H = &HEB
            検索L = &HAF
            '0:PATTERN_T_DEF
            検索B = "$EBAF"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 77 Then '?????
            検索H = &HEC
            検索L = &H22
            '0:?????
            検索B = "$EC22"
            検索F = 3

        ElseIf ComboBo_BIOS.SelectedIndex = 78 Then 'LICENSED_DATA
            検索H = &HED
            検索L = &H37

            検索BH = &HEE
            検索BL = &H16
            '0:LICENSED_DATA
            検索B = "$ED37"
            検索F = 5

        ElseIf ComboBo_BIOS.SelectedIndex = 79 Then 'D_MOTOR_START
            検索H = &HEE
            検索L = &H17
            '0:D_MOTOR_START
            検索B = "$EE17"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 80 Then 'RST
            検索H = &HEE
            検索L = &H24
            '0:RST
            検索B = "$EE24"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 81 Then 'CHR_DEF
            検索H = &HF1
            検索L = &HC3
            '0:CHR_DEF
            検索B = "$F1C3"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 82 Then 'L_DATA_WCHEAK
            検索H = &HF4
            検索L = &H31
            '0:L_DATA_WCHEAK
            検索B = "$F431"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 83 Then 'CHR_DEF_RST
            検索H = &HF4
            検索L = &H8C
            '0:CHR_DEF_RST
            検索B = "$F48C"
            検索F = 3
        ElseIf ComboBo_BIOS.SelectedIndex = 84 Then 'BIOS_ALL
            '0:BIOS_ALL
            検索B = "BIOS-ALL"
            検索F = 4

        End If

        ' Gathers the three listing ListViews so that one loop can scan them all. The array slot
        ' plus 1 becomes the "L1"-"L3" prefix in each result.
        Dim リストの数() As ListView
        ReDim リストの数(0 To 2)

        リストの数(0) = ListView_リスト1_アセンブラ表示 'JMP-JMPofJMP
        リストの数(1) = ListView_リスト2_アセンブラ表示 'JSR-SCAN
        リストの数(2) = ListView_リスト3_アセンブラ表示

        '//////////////////////////////////
        If 検索F = 3 Then
            検索毎クリア()

            ' Mode 3 runs 検索毎クリア once, before any row is added, and then scans lists 0-2 in order.
            ' Results therefore appear grouped by list, in each list's row order.
            Dim i2 As Integer
            For i2 = 0 To 2
                Dim NO2 As String
                Dim 数字二 As String
                ' Every row must have at least two subitems. Column 0 is carried into the result
                ' unchanged, and column 1 holds the instruction bytes.
                For Each it As ListViewItem In リストの数(i2).Items
                    NO2 = it.SubItems(0).Text
                    数字二 = it.SubItems(1).Text

                    ' Only text shaped like "XX XX XX" (three two-digit hex bytes at offsets 0, 3
                    ' and 6, with separators between them) is parsed. Shorter or longer byte
                    ' strings are skipped, so one- and two-byte instructions never match. Text of
                    ' length 8 that is not hex makes Convert.ToInt32 throw a FormatException.
                    If 数字二.Length = 8 Then
                        ' The first byte is the opcode. The second and third bytes are the
                        ' operand, low byte first.
                        Dim AH As Integer = Convert.ToInt32(数字二.Substring(0, 2), 16)
                        Dim AL As Integer = Convert.ToInt32(数字二.Substring(3, 2), 16)
                        Dim DATA As Integer = Convert.ToInt32(数字二.Substring(6, 2), 16)

                        ' Only rows whose first byte is 20 or 4C are considered. These are the JSR
                        ' and JMP absolute opcodes, matching the list comments above.
                        If AH = &H20 OrElse AH = &H4C Then
                            ' The operand is little-endian, so the low target byte is compared
                            ' with the second byte and the high target byte with the third. For
                            ' example, a search for $E149 matches "20 49 E1" but not "20 E1 49".
                            If AL = 検索L AndAlso DATA = 検索H Then
                                検索0 = True

                                ' Each result row holds the source row's first column and "L" plus
                                ' the list number plus ":" plus the address. A hit in the second
                                ' list for WAIT gives "L2:$E149".
                                Dim DDDD() As String = {NO2, "L" & CStr(i2 + 1) & ":" &
                                                         検索B}
                                Dim aa As New ListViewItem(DDDD)
                                ListView_ROMアドレス検索.Items.Add(aa)
                            End If
                        End If
                    End If
                Next
            Next
        ElseIf 検索F = 4 Then
            検索毎クリア()

            ' Mode 4 scans the same three lists but has no fixed target. Each hit reports the
            ' target address it actually found.
            Dim i2 As Integer
            For i2 = 0 To 2
                Dim NO2 As String
                Dim 数字二 As String
                For Each it As ListViewItem In リストの数(i2).Items
                    NO2 = it.SubItems(0).Text
                    数字二 = it.SubItems(1).Text

                    If 数字二.Length = 8 Then
                        ' These three values are kept as decimal text, for example "225" for the
                        ' byte E1. The comparisons below rely on VB's implicit conversion of that
                        ' text back to a number.
                        Dim HEXAD As String = CStr(Convert.ToInt32(数字二.Substring(0, 2), 16))
                        Dim HEXAL As String = CStr(Convert.ToInt32(数字二.Substring(3, 2), 16))
                        Dim HEXDA As String = CStr(Convert.ToInt32(数字二.Substring(6, 2), 16))

                        ' The opcode filter is the same as in mode 3: only rows whose first byte
                        ' is 20 or 4C pass.
                        If HEXAD = &H20 OrElse HEXAD = &H4C Then
                            ' Checking only the high byte is enough here, because any high byte
                            ' from E0 to FF puts the target inside the $E000-$FFFF range listed as
                            ' ALL BIOS.
                            If HEXDA >= &HE0 Then
                                検索0 = True

                                検索B = Hex(HEXDA).PadLeft(2, "0"c) & Hex(HEXAL).PadLeft(2, "0"c)

                                ' 検索B was just rebuilt from the operand, high byte first and each
                                ' byte padded to two digits. An operand of "05 E1" is shown as
                                ' "E105", and low byte 5 becomes "05" so the result always has
                                ' four digits.
                                Dim DDDD() As String = {NO2, "L" & CStr(i2 + 1) & ":" & 検索B}
                                Dim aa As New ListViewItem(DDDD)
                                ListView_ROMアドレス検索.Items.Add(aa)
                            End If
                        End If
                    End If
                Next
            Next
        ElseIf 検索F = 5 Then
            検索毎クリア()

            ' Mode 5 accepts any JSR or JMP whose 16-bit target lies between the range start and
            ' the range end, both inclusive.
            Dim i2 As Integer
            For i2 = 0 To 2
                Dim NO2 As String
                Dim 数字二 As String
                For Each it As ListViewItem In リストの数(i2).Items
                    NO2 = it.SubItems(0).Text
                    数字二 = it.SubItems(1).Text

                    If 数字二.Length = 8 Then
                        Dim HEXAD As String = CStr(Convert.ToInt32(数字二.Substring(0, 2), 16))
                        Dim HEXAL As String = CStr(Convert.ToInt32(数字二.Substring(3, 2), 16))
                        Dim HEXDA As String = CStr(Convert.ToInt32(数字二.Substring(6, 2), 16))

                        ' Combines the two end bytes into one 16-bit value. For index 1 this is
                        ' E1*100h + 48 = E148.
                        Dim 検索BH2 As Integer = 検索BH * &H100 + 検索BL
                        ' Combines the two start bytes the same way. For index 1 this is E001.
                        Dim 検索LH2 As Integer = 検索H * &H100 + 検索L

                        ' Rebuilds the little-endian operand as one value. The row "4C 00 E1"
                        ' gives E1*100h + 00 = E100.
                        Dim HH_LH As Integer = (HEXDA * &H100) + HEXAL

                        If HEXAD = &H20 OrElse HEXAD = &H4C Then
                            ' Both bounds are inclusive. For index 1, E100 passes because E001 <=
                            ' E100 <= E148, while a target of E150 fails the upper bound.
                            If 検索LH2 <= HH_LH AndAlso 検索BH2 >= HH_LH Then
                                検索0 = True
                                検索B = Hex(HEXDA).PadLeft(2, "0"c) & Hex(HEXAL).PadLeft(2, "0"c)

                                Dim DDDD() As String = {NO2, "L" & CStr(i2 + 1) & ":" & 検索B}
                                Dim aa As New ListViewItem(DDDD)
                                ListView_ROMアドレス検索.Items.Add(aa)
                            End If
                        End If
                    End If
                Next
            Next
        End If
        '/////////////////////
        If 検索0 = False Then
            ' This row appears only when no hit was added. Its second column shows the requested
            ' address, such as "$E149", or "BIOS-ALL" in mode 4. In mode 5, 検索B is still the range
            ' start, such as "$E001", because it is rewritten only on a hit.
            Dim ABXYS() As String = {"なし", 検索B}
            Dim OX As New ListViewItem(ABXYS)
            ListView_ROMアドレス検索.Items.Add(OX)
        End If

        '///////////////////////////////
    End Sub
    '////////////////////////////////////////////////////////////////////////
    '                    I/Oレジスタコンボ
    '////////////////////////////////////////////////////////////////////////

    Public Sub ioコンボ()
        ' Loads I/O register labels, each written as address, colon and name, and selects the
        ' first one. The addresses are padded with spaces to nine characters, so single addresses
        ' and "XXXX-YYYY" ranges line up before the colon.
        With ComboBox_PSG等.Items

            ' The first group covers registers 2000-2007. Each group of single registers is
            ' followed by an entry spanning the whole group.
            .Add("2000     :PPU-CNT1")
            .Add("2001     :PPU-CNT2")
            .Add("2002     :PPU-Status")
            .Add("2000-2002:PPU-ALL")

            .Add("2003     :SPR-Address")
            .Add("2004     :SPR-Data")
            .Add("2003-2004:SPR-ALL")

            .Add("2005     :PPU-Scroll")

            .Add("2006     :VRAM-Add")
            .Add("2007     :VRAM-Data")
            .Add("2006-2007:VRAM-ALL")

            ' The 4000-4013 entries are listed four per channel (three for channels 3 and 4), each
            ' again followed by its range entry.
            .Add("4000     :SND1-Volume")
            .Add("4001     :SND1-Sweep")
            .Add("4002     :SND1-Freque")
            .Add("4003     :SND1-Length")
            .Add("4000-4003:SND1-ALL")

            .Add("4004     :SND2-Volume")
            .Add("4005     :SND2-Sweep")
            .Add("4006     :SND2-Freque")
            .Add("4007     :SND2-Length")
            .Add("4004-4007:SND2-ALL")

            .Add("4008     :SND3-Linear")
            .Add("400A     :SND3-Freque")
            .Add("400B     :SND3-Length")
            .Add("4008-400B:SND3-ALL")

            .Add("400C     :SND4-Volume")
            .Add("400E     :SND4-Freque")
            .Add("400F     :SND4-Length")
            .Add("400C-400F:SND4-ALL")

            .Add("4010     :SND5-Play")
            .Add("4011     :SND5-Delta")
            .Add("4012     :SND5-Add")
            .Add("4013     :SND5-Length")
            .Add("4010-4013:SND5-ALL")

            .Add("4014     :SPR-RAM")
            .Add("4015     :SND-Channel")
            .Add("4016     :JOYPAD1")
            .Add("4017     :JOYPAD2/IRQ")
            .Add("4000-4017:SND1-ALL")

            ' The entries from 4020 to 4033 are single registers with no combined range entry
            ' after them.
            .Add("4020     :TMR-IRQ-L")
            .Add("4021     :TMR-IRQ-H")
            .Add("4022     :TMR-IRQ")
            .Add("4023     :2C33-Timer")
            .Add("4024     :DISK-W")
            .Add("4025     :DISK-CNT")
            .Add("4026     :EX-CONECT-O")
            .Add("4030     :DISK-IO-STA")
            .Add("4031     :DISK-R")
            .Add("4032     :DRIVE-Status")
            .Add("4033     :EX-CONECT-I")

            ' This entry names the whole 4040-407F block as one item, rather than one entry per
            ' address.
            .Add("4040-407F:SND6-WAV-T")
            .Add("4080     :SND6-VOL")
            .Add("4082     :SND6-FrL")
            .Add("4083     :SND6-FrH")
            .Add("4084     :SND6-Sweep")
            .Add("4085     :SND6-SweepB")
            .Add("4086     :SND6-E-FrL")
            .Add("4087     :SND6-E-FrH")
            .Add("4088     :SND6-E-WAV")
            .Add("4089     :SND6-WAV-T")
            .Add("408A     :SND6-ENV-S")
            .Add("4090     :SND6-VOL-E")
            .Add("4092     :SND6-SWP-E")
            .Add("4080-4092:SND6-ALL")


            ' The final entry spans every sound register from 4000 to 4092.
            .Add("4000-4092:SND1-6_ALL")

        End With

        ' As with the BIOS box, selecting index 0 ensures there is always a current selection.
        ComboBox_PSG等.SelectedIndex = 0
    End Sub

End Class
