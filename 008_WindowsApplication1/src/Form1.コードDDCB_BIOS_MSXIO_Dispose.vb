' Fills three string lookup tables used to label disassembled code, and releases the form's
' components on disposal. コードDDCB writes rows of oc_DDCB keyed by an opcode byte. C_BIOS_CODE
' names call targets in BIOS by the low and high byte of the address. C_MSXIO gives each of the
' 256 I/O port numbers in MSXIO a label. The three fill methods only write and share no state, so
' they may run in any order, and running one again rewrites the same values; each array must
' already be allocated with large enough bounds before its method runs.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    'BIOS定義

#Region " Windows フォーム デザイナによって生成されたコード "

    ''' <summary>
    ''' Only the 32 indices from &amp;H06 to &amp;HFE in steps of 8 are written, each with low three
    ''' bits 110; rows for any other index keep whatever they held before. Every row gets five
    ''' strings: the mnemonic, text placed before the operand, a format tag, then two numeric
    ''' strings that are "4" and "0" in every row here.
    ''' </summary>
    Public Sub コードDDCB()
        ' Rows &H06 to &H3E, eight apart, form the rotate and shift group: column 1 is empty and
        ' the tag is DDCB1, so no bit number precedes the operand.
        oc_DDCB(&H6, 0) = "RLC"
        oc_DDCB(&H6, 1) = ""
        oc_DDCB(&H6, 2) = "DDCB1"
        oc_DDCB(&H6, 3) = "4"
        oc_DDCB(&H6, 4) = "0"

        oc_DDCB(&HE, 0) = "RRC"
        oc_DDCB(&HE, 1) = ""
        oc_DDCB(&HE, 2) = "DDCB1"
        oc_DDCB(&HE, 3) = "4"
        oc_DDCB(&HE, 4) = "0"

        oc_DDCB(&H16, 0) = "RL"
        oc_DDCB(&H16, 1) = ""
        oc_DDCB(&H16, 2) = "DDCB1"
        oc_DDCB(&H16, 3) = "4"
        oc_DDCB(&H16, 4) = "0"

        oc_DDCB(&H1E, 0) = "RR"
        oc_DDCB(&H1E, 1) = ""
        oc_DDCB(&H1E, 2) = "DDCB1"
        oc_DDCB(&H1E, 3) = "4"
        oc_DDCB(&H1E, 4) = "0"

        oc_DDCB(&H26, 0) = "SLA"
        oc_DDCB(&H26, 1) = ""
        oc_DDCB(&H26, 2) = "DDCB1"
        oc_DDCB(&H26, 3) = "4"
        oc_DDCB(&H26, 4) = "0"

        oc_DDCB(&H2E, 0) = "SRA"
        oc_DDCB(&H2E, 1) = ""
        oc_DDCB(&H2E, 2) = "DDCB1"
        oc_DDCB(&H2E, 3) = "4"
        oc_DDCB(&H2E, 4) = "0"

        oc_DDCB(&H36, 0) = "SLL"
        oc_DDCB(&H36, 1) = ""
        oc_DDCB(&H36, 2) = "DDCB1"
        oc_DDCB(&H36, 3) = "4"
        oc_DDCB(&H36, 4) = "0"

        oc_DDCB(&H3E, 0) = "SRL"
        oc_DDCB(&H3E, 1) = ""
        oc_DDCB(&H3E, 2) = "DDCB1"
        oc_DDCB(&H3E, 3) = "4"
        oc_DDCB(&H3E, 4) = "0"

        ' From &H46 the bit number sits in bits 5 to 3 of the index and is written into column 1
        ' together with the opening parenthesis; for &H6E, (&H6E - &H46) \ 8 = 40 \ 8 = 5, giving
        ' "5,(". These rows, and all later ones, use tag DDCB2 instead of DDCB1.
        oc_DDCB(&H46, 0) = "BIT"
        oc_DDCB(&H46, 1) = "0,("
        oc_DDCB(&H46, 2) = "DDCB2"
        oc_DDCB(&H46, 3) = "4"
        oc_DDCB(&H46, 4) = "0"

        oc_DDCB(&H4E, 0) = "BIT"
        oc_DDCB(&H4E, 1) = "1,("
        oc_DDCB(&H4E, 2) = "DDCB2"
        oc_DDCB(&H4E, 3) = "4"
        oc_DDCB(&H4E, 4) = "0"

        oc_DDCB(&H56, 0) = "BIT"
        oc_DDCB(&H56, 1) = "2,("
        oc_DDCB(&H56, 2) = "DDCB2"
        oc_DDCB(&H56, 3) = "4"
        oc_DDCB(&H56, 4) = "0"

        oc_DDCB(&H5E, 0) = "BIT"
        oc_DDCB(&H5E, 1) = "3,("
        oc_DDCB(&H5E, 2) = "DDCB2"
        oc_DDCB(&H5E, 3) = "4"
        oc_DDCB(&H5E, 4) = "0"

        oc_DDCB(&H66, 0) = "BIT"
        oc_DDCB(&H66, 1) = "4,("
        oc_DDCB(&H66, 2) = "DDCB2"
        oc_DDCB(&H66, 3) = "4"
        oc_DDCB(&H66, 4) = "0"

        oc_DDCB(&H6E, 0) = "BIT"
        oc_DDCB(&H6E, 1) = "5,("
        oc_DDCB(&H6E, 2) = "DDCB2"
        oc_DDCB(&H6E, 3) = "4"
        oc_DDCB(&H6E, 4) = "0"

        oc_DDCB(&H76, 0) = "BIT"
        oc_DDCB(&H76, 1) = "6,("
        oc_DDCB(&H76, 2) = "DDCB2"
        oc_DDCB(&H76, 3) = "4"
        oc_DDCB(&H76, 4) = "0"

        oc_DDCB(&H7E, 0) = "BIT"
        oc_DDCB(&H7E, 1) = "7,("
        oc_DDCB(&H7E, 2) = "DDCB2"
        oc_DDCB(&H7E, 3) = "4"
        oc_DDCB(&H7E, 4) = "0"

        ' RES rows repeat the BIT layout &H40 higher, so &H86 + 8 × n carries bit n; for &H9E,
        ' (&H9E - &H86) \ 8 = 24 \ 8 = 3, giving "3,(".
        oc_DDCB(&H86, 0) = "RES"
        oc_DDCB(&H86, 1) = "0,("
        oc_DDCB(&H86, 2) = "DDCB2"
        oc_DDCB(&H86, 3) = "4"
        oc_DDCB(&H86, 4) = "0"

        oc_DDCB(&H8E, 0) = "RES"
        oc_DDCB(&H8E, 1) = "1,("
        oc_DDCB(&H8E, 2) = "DDCB2"
        oc_DDCB(&H8E, 3) = "4"
        oc_DDCB(&H8E, 4) = "0"

        oc_DDCB(&H96, 0) = "RES"
        oc_DDCB(&H96, 1) = "2,("
        oc_DDCB(&H96, 2) = "DDCB2"
        oc_DDCB(&H96, 3) = "4"
        oc_DDCB(&H96, 4) = "0"

        oc_DDCB(&H9E, 0) = "RES"
        oc_DDCB(&H9E, 1) = "3,("
        oc_DDCB(&H9E, 2) = "DDCB2"
        oc_DDCB(&H9E, 3) = "4"
        oc_DDCB(&H9E, 4) = "0"

        oc_DDCB(&HA6, 0) = "RES"
        oc_DDCB(&HA6, 1) = "4,("
        oc_DDCB(&HA6, 2) = "DDCB2"
        oc_DDCB(&HA6, 3) = "4"
        oc_DDCB(&HA6, 4) = "0"

        oc_DDCB(&HAE, 0) = "RES"
        oc_DDCB(&HAE, 1) = "5,("
        oc_DDCB(&HAE, 2) = "DDCB2"
        oc_DDCB(&HAE, 3) = "4"
        oc_DDCB(&HAE, 4) = "0"

        oc_DDCB(&HB6, 0) = "RES"
        oc_DDCB(&HB6, 1) = "6,("
        oc_DDCB(&HB6, 2) = "DDCB2"
        oc_DDCB(&HB6, 3) = "4"
        oc_DDCB(&HB6, 4) = "0"

        oc_DDCB(&HBE, 0) = "RES"
        oc_DDCB(&HBE, 1) = "7,("
        oc_DDCB(&HBE, 2) = "DDCB2"
        oc_DDCB(&HBE, 3) = "4"
        oc_DDCB(&HBE, 4) = "0"

        ' SET rows sit another &H40 higher with the same bit-number rule; &HFE is the last index
        ' written and holds bit 7.
        oc_DDCB(&HC6, 0) = "SET"
        oc_DDCB(&HC6, 1) = "0,("
        oc_DDCB(&HC6, 2) = "DDCB2"
        oc_DDCB(&HC6, 3) = "4"
        oc_DDCB(&HC6, 4) = "0"

        oc_DDCB(&HCE, 0) = "SET"
        oc_DDCB(&HCE, 1) = "1,("
        oc_DDCB(&HCE, 2) = "DDCB2"
        oc_DDCB(&HCE, 3) = "4"
        oc_DDCB(&HCE, 4) = "0"

        oc_DDCB(&HD6, 0) = "SET"
        oc_DDCB(&HD6, 1) = "2,("
        oc_DDCB(&HD6, 2) = "DDCB2"
        oc_DDCB(&HD6, 3) = "4"
        oc_DDCB(&HD6, 4) = "0"

        oc_DDCB(&HDE, 0) = "SET"
        oc_DDCB(&HDE, 1) = "3,("
        oc_DDCB(&HDE, 2) = "DDCB2"
        oc_DDCB(&HDE, 3) = "4"
        oc_DDCB(&HDE, 4) = "0"

        oc_DDCB(&HE6, 0) = "SET"
        oc_DDCB(&HE6, 1) = "4,("
        oc_DDCB(&HE6, 2) = "DDCB2"
        oc_DDCB(&HE6, 3) = "4"
        oc_DDCB(&HE6, 4) = "0"

        oc_DDCB(&HEE, 0) = "SET"
        oc_DDCB(&HEE, 1) = "5,("
        oc_DDCB(&HEE, 2) = "DDCB2"
        oc_DDCB(&HEE, 3) = "4"
        oc_DDCB(&HEE, 4) = "0"

        oc_DDCB(&HF6, 0) = "SET"
        oc_DDCB(&HF6, 1) = "6,("
        oc_DDCB(&HF6, 2) = "DDCB2"
        oc_DDCB(&HF6, 3) = "4"
        oc_DDCB(&HF6, 4) = "0"

        oc_DDCB(&HFE, 0) = "SET"
        oc_DDCB(&HFE, 1) = "7,("
        oc_DDCB(&HFE, 2) = "DDCB2"
        oc_DDCB(&HFE, 3) = "4"
        oc_DDCB(&HFE, 4) = "0"
    End Sub

    ''' <summary>
    ''' BIOS is indexed by (low byte, high byte) of the CALL target, so &amp;H009F reads
    ''' BIOS(&amp;H9F, 0) and &amp;H015C reads BIOS(&amp;H5C, 1). Both &amp;H0008 and &amp;H0108
    ''' have names, so any lookup must use the high byte as well. The array spans 0 to &amp;HFF in
    ''' both bytes, as C_BIOS判定 looks up every CALL/JP target. Addresses with no entry stay Nothing.
    ''' </summary>
    Public Sub C_BIOS_CODE()
        'BIOSのセットCALL AD
        BIOS(&H0, 0) = "BIOS_CHKRAM"
        ' Up to &H38 the entries are four or eight bytes apart, so only those exact addresses get
        ' a name and the ones between them stay Nothing.
        BIOS(&H8, 0) = "BIOS_SYNCHR"
        BIOS(&HC, 0) = "BIOS_RDSLT"
        BIOS(&H10, 0) = "BIOS_CHRGTR"
        BIOS(&H14, 0) = "BIOS_WRSLT"
        BIOS(&H18, 0) = "BIOS_OUTDO"
        BIOS(&H1C, 0) = "BIOS_CALSLT"
        BIOS(&H20, 0) = "BIOS_DCOMPR"
        BIOS(&H24, 0) = "BIOS_ENASLT"
        BIOS(&H28, 0) = "BIOS_GETYPR"
        BIOS(&H30, 0) = "BIOS_CALLF"
        BIOS(&H38, 0) = "BIOS_KEYINT"
        ' From &H3B the names are mostly three bytes apart; the one exception in row 0 is the
        ' four-byte gap from &H62 to &H66.
        BIOS(&H3B, 0) = "BIOS_INITIO"
        BIOS(&H3E, 0) = "BIOS_INIFNK"
        BIOS(&H41, 0) = "BIOS_DISSCR"
        BIOS(&H44, 0) = "BIOS_ENASCR"
        BIOS(&H47, 0) = "BIOS_WRTVDP"
        BIOS(&H4A, 0) = "BIOS_RDVRM"
        BIOS(&H4D, 0) = "BIOS_WRTVRM"
        BIOS(&H50, 0) = "BIOS_SETRD"
        BIOS(&H53, 0) = "BIOS_SETWRT"
        BIOS(&H56, 0) = "BIOS_FILVRM"
        BIOS(&H59, 0) = "BIOS_LDIRMV"
        BIOS(&H5C, 0) = "BIOS_LDIRVM"
        BIOS(&H5F, 0) = "BIOS_CHGMOD"
        BIOS(&H62, 0) = "BIOS_CHGCLR"
        BIOS(&H66, 0) = "BIOS_NMI"
        BIOS(&H69, 0) = "BIOS_CLRSPR"
        BIOS(&H6C, 0) = "BIOS_INITXT"
        BIOS(&H6F, 0) = "BIOS_INIT32"
        BIOS(&H72, 0) = "BIOS_INIGRP"
        BIOS(&H75, 0) = "BIOS_INIMLT"
        BIOS(&H78, 0) = "BIOS_SETTXT"
        BIOS(&H7B, 0) = "BIOS_SETT32"
        BIOS(&H7E, 0) = "BIOS_SETGRP"
        BIOS(&H81, 0) = "BIOS_SETMLT"
        BIOS(&H84, 0) = "BIOS_CALPAT"
        BIOS(&H87, 0) = "BIOS_CALATR"
        BIOS(&H8A, 0) = "BIOS_GSPSIZ"
        BIOS(&H8D, 0) = "BIOS_GRPPRT"
        BIOS(&H90, 0) = "BIOS_GICINI"
        BIOS(&H93, 0) = "BIOS_WRTPSG"
        BIOS(&H96, 0) = "BIOS_RDPPSG"
        BIOS(&H99, 0) = "BIOS_STRTMS"
        BIOS(&H9C, 0) = "BIOS_CHSNS"
        BIOS(&H9F, 0) = "BIOS_CHGET"
        BIOS(&HA2, 0) = "BIOS_CHPUT"
        BIOS(&HA5, 0) = "BIOS_LPTOUT"
        BIOS(&HA8, 0) = "BIOS_LPTSTT"
        BIOS(&HAB, 0) = "BIOS_CNVCHR"
        BIOS(&HAE, 0) = "BIOS_PINLIN"
        BIOS(&HB1, 0) = "BIOS_INLIN"
        BIOS(&HB4, 0) = "BIOS_QINLIN"
        BIOS(&HB7, 0) = "BIOS_BREAKX"
        BIOS(&HBA, 0) = "BIOS_ISCNTC"
        BIOS(&HBD, 0) = "BIOS_CKCNTC"
        BIOS(&HC0, 0) = "BIOS_BEEP"
        BIOS(&HC3, 0) = "BIOS_CLS"
        BIOS(&HC6, 0) = "BIOS_POSIT"
        BIOS(&HC9, 0) = "BIOS_FNKSB"
        BIOS(&HCC, 0) = "BIOS_ERAFNK"
        BIOS(&HCF, 0) = "BIOS_DSPFNK"
        BIOS(&HD2, 0) = "BIOS_TOTEXT"
        BIOS(&HD5, 0) = "BIOS_GTSTCK"
        BIOS(&HD8, 0) = "BIOS_GTTRIG"
        BIOS(&HDB, 0) = "BIOS_GTPAD"
        BIOS(&HDE, 0) = "BIOS_GTPDL"
        BIOS(&HE1, 0) = "BIOS_TAPION"
        BIOS(&HE4, 0) = "BIOS_TAPIN"
        BIOS(&HE7, 0) = "BIOS_TAPIOF"
        BIOS(&HEA, 0) = "BIOS_TAPOON"
        BIOS(&HED, 0) = "BIOS_TAPOUT"
        BIOS(&HF0, 0) = "BIOS_TAPOOF"
        BIOS(&HF3, 0) = "BIOS_STMOTR"
        BIOS(&HF6, 0) = "BIOS_LFTQ"
        BIOS(&HF9, 0) = "BIOS_PUTQ"
        BIOS(&HFC, 0) = "BIOS_RIGHTC"
        BIOS(&HFF, 0) = "BIOS_LEFTC"

        ' Row 1 continues from row 0 across the &H0100 boundary with the same three-byte step:
        ' &H00FF + 3 = &H0102, stored as BIOS(&H2, 1).
        BIOS(&H2, 1) = "BIOS_UPC"
        BIOS(&H5, 1) = "BIOS_TUPC"
        BIOS(&H8, 1) = "BIOS_DOWNC"
        BIOS(&HB, 1) = "BIOS_TDOWNC"
        BIOS(&HE, 1) = "BIOS_SCALXY"
        BIOS(&H11, 1) = "BIOS_MAPXY"
        BIOS(&H14, 1) = "BIOS_FETCHC"
        BIOS(&H17, 1) = "BIOS_STOREC"
        BIOS(&H1A, 1) = "BIOS_SETATR"
        BIOS(&H1D, 1) = "BIOS_READC"
        BIOS(&H20, 1) = "BIOS_SETC"
        BIOS(&H23, 1) = "BIOS_NSETCX"
        BIOS(&H26, 1) = "BIOS_GTASPC"
        BIOS(&H29, 1) = "BIOS_PNTINI"
        BIOS(&H2C, 1) = "BIOS_SCANR"
        BIOS(&H2F, 1) = "BIOS_SCANL"

        BIOS(&H32, 1) = "BIOS_CHGCAP"
        BIOS(&H35, 1) = "BIOS_CHGSND"
        BIOS(&H38, 1) = "BIOS_RSLREG"
        BIOS(&H3B, 1) = "BIOS_WSLREG"
        BIOS(&H3E, 1) = "BIOS_RDVDP"
        BIOS(&H41, 1) = "BIOS_SNSMAT"
        BIOS(&H44, 1) = "BIOS_PHYDIO"
        BIOS(&H47, 1) = "BIOS_FORMAT"
        BIOS(&H4A, 1) = "BIOS_ISFLIO"
        BIOS(&H4D, 1) = "BIOS_OUTDLP"
        BIOS(&H50, 1) = "BIOS_GETVCP"
        BIOS(&H53, 1) = "BIOS_GETVC2"
        BIOS(&H56, 1) = "BIOS_KILBUF"
        BIOS(&H59, 1) = "BIOS_CALBAS"
        BIOS(&H5C, 1) = "BIOS_SUBROM"
        BIOS(&H5F, 1) = "BIOS_EXTROM"
        BIOS(&H62, 1) = "BIOS_CHKSLZ"
        BIOS(&H65, 1) = "BIOS_CHKNEW"
        BIOS(&H68, 1) = "BIOS_EOL"
        BIOS(&H6B, 1) = "BIOS_BIGFIL"
        BIOS(&H6E, 1) = "BIOS_NSETRD"
        BIOS(&H71, 1) = "BIOS_NSTWRT"
        BIOS(&H74, 1) = "BIOS_NRDVRM"
        BIOS(&H77, 1) = "BIOS_NWRVRM"

        BIOS(&H7A, 1) = "BIOS_RDBTST"
        BIOS(&H7D, 1) = "BIOS_WRBTST"
        BIOS(&H80, 1) = "BIOS_CHGCPU"
        BIOS(&H83, 1) = "BIOS_GETCPU"
        BIOS(&H86, 1) = "BIOS_PCMPLY"
        ' The highest address named is &H0189; nothing is written in any row above 1, so a target
        ' from &H0200 upward receives no name from this method.
        BIOS(&H89, 1) = "BIOS_PCMREC"
    End Sub

    ''' <summary>
    ''' Every index from 0 to 255 is assigned, either by a loop or by a single line, and no index is
    ''' written twice, so the loops could run in any order and no port in that range is left
    ''' Nothing. Indices are port numbers in decimal: port &amp;H98 is 152 and reads "VDP_V".
    ''' </summary>
    Public Sub C_MSXIO()
        'MSXIOポート仕様
        Dim cnt As Integer
        ' Ports &H00 to &H3F share one label, as do the ports in each later loop range, so a label
        ' alone cannot tell which port of its range was used; for example 132 to 135 all read
        ' "8253".
        For cnt = 0 To 63
            MSXIO(cnt) = "USER-AREA"
        Next
        ' 64 to 123 is &H40 to &H7B; the two single entries that follow are ports &H7C and &H7D.
        For cnt = 64 To 123
            MSXIO(cnt) = "RESERVE"
        Next
        MSXIO(124) = "YM2413_I"
        MSXIO(125) = "YM2413_D"
        For cnt = 126 To 127
            MSXIO(cnt) = "RESERVE"
        Next
        ' 128 to 131 is &H80 to &H83, each with its own label, even though 130 and 131 both start
        ' with RS232.
        MSXIO(128) = "8251_D"
        MSXIO(129) = "8251_S"
        MSXIO(130) = "RS232_S"
        MSXIO(131) = "RS232-C/R"
        For cnt = 132 To 135
            MSXIO(cnt) = "8253"
        Next
        For cnt = 136 To 139
            MSXIO(cnt) = "VDP_IO"
        Next
        For cnt = 140 To 141
            MSXIO(cnt) = "MODEM"
        Next
        For cnt = 142 To 143
            MSXIO(cnt) = "RESERVE"
        Next
        MSXIO(144) = "PRINT_WR"
        MSXIO(145) = "PRINT_D"
        For cnt = 146 To 151
            MSXIO(cnt) = "RESERVE"
        Next
        ' 152 to 155 are &H98 to &H9B, with one distinct label each, unlike the grouped VDP_IO
        ' entries at 136 to 139 (&H88 to &H8B).
        MSXIO(152) = "VDP_V"
        MSXIO(153) = "VDP_C"
        MSXIO(154) = "VDP_P"
        MSXIO(155) = "VDP_R"
        For cnt = 156 To 159
            MSXIO(cnt) = "RESERVE"
        Next
        MSXIO(160) = "PSG_I"
        MSXIO(161) = "PSG_W"
        MSXIO(162) = "PSG_R"
        For cnt = 163 To 167
            MSXIO(cnt) = "RESERVE"
        Next
        MSXIO(168) = "8255_A"
        MSXIO(169) = "8255_B"
        MSXIO(170) = "8255_C"
        MSXIO(171) = "8255_M"
        For cnt = 172 To 175
            MSXIO(cnt) = "RESERVE"
        Next
        MSXIO(176) = "S_8255_A"
        MSXIO(177) = "S_8255_B"
        MSXIO(178) = "S_8255_C"
        MSXIO(179) = "S_8255_M"
        MSXIO(180) = "CLOCK-IC_A"
        MSXIO(181) = "CLOCK-IC_D"
        For cnt = 182 To 183
            MSXIO(cnt) = "RESERVE"
        Next
        ' 184 to 186 share one label, while 187 gets a different one, so the loop stops one short
        ' of the single entry.
        For cnt = 184 To 186
            MSXIO(cnt) = "LIGHEP_WR"
        Next
        MSXIO(187) = "LIGHEP_W"
        MSXIO(188) = "VHD_A"
        MSXIO(189) = "VHD_B"
        MSXIO(190) = "VHD_C"
        MSXIO(191) = "VHD_M"
        For cnt = 192 To 193
            MSXIO(cnt) = "MSX-AUDIO"
        Next
        For cnt = 194 To 199
            MSXIO(cnt) = "RESERVE"
        Next
        For cnt = 200 To 207
            MSXIO(cnt) = "MSX_INTF"
        Next
        For cnt = 208 To 215
            MSXIO(cnt) = "FDC"
        Next
        MSXIO(216) = "KANJI_R_W"
        MSXIO(217) = "KANJI_R_WR"
        For cnt = 218 To 219
            MSXIO(cnt) = "KANJI_ROM"
        Next
        For cnt = 220 To 228
            MSXIO(cnt) = "RESERVE"
        Next
        For cnt = 229 To 231
            MSXIO(cnt) = "MSX_ENG"
        Next
        For cnt = 232 To 244
            MSXIO(cnt) = "RESERVE"
        Next
        MSXIO(245) = "SYS_CON"
        MSXIO(246) = "COLOR_BUS"
        MSXIO(247) = "AUD/VID"
        For cnt = 248 To 251
            MSXIO(cnt) = "RESERVE"
        Next
        ' The last four ports, &HFC to &HFF, each get their own label; 255 is the highest index
        ' written, so the table needs no index above it.
        MSXIO(252) = "RAM_BANK_0"
        MSXIO(253) = "RAM_BANK_4"
        MSXIO(254) = "RAM_BANK_8"
        MSXIO(255) = "RAM_BANK_C"
    End Sub

    'Required by the Windows Form Designer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True on an explicit Dispose call; only then are the designer components
        ' released, since they are managed objects.
        If disposing Then
            ' components stays Nothing when the designer created none, so it is checked before use
            ' to avoid a NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base Form cleanup runs whether or not disposing is True, and only after the
        ' components have been released.
        MyBase.Dispose(disposing)
    End Sub

#End Region

End Class
