Imports System.ComponentModel 'プロパティを使うために必要
Imports System.Drawing.Drawing2D 'GraphicsPathを使うために必要

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "ROMアドレス検索"
    ''' <summary>
    ''' Fills the routine list whose row positions MSX_BIOS検索 relies on. The search never parses the
    ''' item text, only SelectedIndex, so inserting, removing or reordering a row shifts every later
    ''' index and must be matched in the If chain there.
    ''' </summary>
    Sub MSX_BIOS_combo()

        ' Clearing first means that a second call rebuilds the list from index 0 instead of
        ' appending a second copy that would shift every index past what MSX_BIOS検索 expects.
        ComboBox_レジスタ.Items.Clear()
        ' This header is index 0; each following row's index is its position after it, e.g. "0000
        ' CHKRAM" is 1 and "0008 SYNCHR" is 2.
        ComboBox_レジスタ.Items.Add("========RST=========")
        ' The four hex digits in each row must agree with the bytes that MSX_BIOS検索 assigns for
        ' the same index: this row, index 1, pairs with hexh = 0 and hexl = 0.
        ComboBox_レジスタ.Items.Add("0000 CHKRAM")
        ComboBox_レジスタ.Items.Add("0008 SYNCHR")
        ' Index 3, searched as hexl = 12, which is &H0C.
        ComboBox_レジスタ.Items.Add("000C RDSLT")
        ComboBox_レジスタ.Items.Add("0010 CHRGTR")
        ComboBox_レジスタ.Items.Add("0014 WRSLT")
        ComboBox_レジスタ.Items.Add("0018 OUTDO")
        ' Index 7, searched as hexl = 28 (&H1C).
        ComboBox_レジスタ.Items.Add("001C CALSLT")
        ComboBox_レジスタ.Items.Add("0020 DCOMPR")
        ComboBox_レジスタ.Items.Add("0024 ENASLT")
        ComboBox_レジスタ.Items.Add("0028 GETYPR")
        ' Index 11, searched as hexl = 48 (&H30). There is no 002C row, so the low byte steps from
        ' 40 straight to 48.
        ComboBox_レジスタ.Items.Add("0030 CALLF")
        ComboBox_レジスタ.Items.Add("0038 KEYINT")
        ' Index 13 runs a range search over 0..56 (&H00..&H38). The test is numeric, so a target
        ' between two listed entries, such as 0005, also counts as a hit.
        ComboBox_レジスタ.Items.Add("[0000-0038] ALL")
        ' Index 14 is a header. The If chain has no branch for it, so picking it leaves the search
        ' with nothing to do.
        ComboBox_レジスタ.Items.Add("=====I/O 初期化=====")
        ComboBox_レジスタ.Items.Add("003B INITIO")
        ComboBox_レジスタ.Items.Add("003E INIFNK")
        ' Index 17 covers 59..62, so 003C and 003D also match along with the two named entries.
        ComboBox_レジスタ.Items.Add("[003B-003E] ALL")
        ' Header at index 18. The VDP rows that follow start at index 19 with DISSCR.
        ComboBox_レジスタ.Items.Add("========VDP=========")
        ComboBox_レジスタ.Items.Add("0041 DISSCR")
        ComboBox_レジスタ.Items.Add("0044 ENASCR")
        ComboBox_レジスタ.Items.Add("0047 WRTVDP")
        ComboBox_レジスタ.Items.Add("004A RDVRM")
        ComboBox_レジスタ.Items.Add("004D WRTVRM")
        ComboBox_レジスタ.Items.Add("0050 SETRD")
        ComboBox_レジスタ.Items.Add("0053 SETWRT")
        ComboBox_レジスタ.Items.Add("0056 FILVRM")
        ComboBox_レジスタ.Items.Add("0059 LDIRMV")
        ComboBox_レジスタ.Items.Add("005C LDIRVM")
        ComboBox_レジスタ.Items.Add("005F CHGMOD")
        ComboBox_レジスタ.Items.Add("0062 CHGCLR")
        ' Index 31. Its address jumps by 4 from CHGCLR at 0062, while most neighbours are 3 apart.
        ComboBox_レジスタ.Items.Add("0066 NMI")
        ComboBox_レジスタ.Items.Add("0069 CLRSPR")
        ComboBox_レジスタ.Items.Add("006C INITXT")
        ComboBox_レジスタ.Items.Add("006F INIT32")
        ComboBox_レジスタ.Items.Add("0072 INIGRP")
        ComboBox_レジスタ.Items.Add("0075 INIMLT")
        ComboBox_レジスタ.Items.Add("0078 SETTXT")
        ComboBox_レジスタ.Items.Add("007B SETT32")
        ComboBox_レジスタ.Items.Add("007E SETGRP")
        ComboBox_レジスタ.Items.Add("0081 SETMLT")
        ComboBox_レジスタ.Items.Add("0084 CALPAT")
        ComboBox_レジスタ.Items.Add("0087 CALATR")
        ComboBox_レジスタ.Items.Add("008A GSPSIZ")
        ComboBox_レジスタ.Items.Add("008D GRPPRT")
        ' Index 45 searches 65..141, that is &H41..&H8D, inclusive at both ends.
        ComboBox_レジスタ.Items.Add("[0041-008D] ALL")
        ' Header at index 46. Its rows run from 47 to 50, and the ALL row is 51.
        ComboBox_レジスタ.Items.Add("========PGS=========")
        ComboBox_レジスタ.Items.Add("0090 GICINI")
        ComboBox_レジスタ.Items.Add("0093 WRTPSG")
        ComboBox_レジスタ.Items.Add("0096 RDPPSG")
        ComboBox_レジスタ.Items.Add("0099 STRTMS")
        ' Index 51 searches 144..153 (&H90..&H99).
        ComboBox_レジスタ.Items.Add("[0090-0099] ALL")
        ' Header at index 52. The console rows that follow occupy indexes 53 to 71.
        ComboBox_レジスタ.Items.Add("=====コンソール=====")
        ComboBox_レジスタ.Items.Add("009C CHSNS")
        ComboBox_レジスタ.Items.Add("009F CHGET")
        ComboBox_レジスタ.Items.Add("00A2 CHPUT")
        ComboBox_レジスタ.Items.Add("00A5 LPTOUT")
        ComboBox_レジスタ.Items.Add("00A8 LPTSTT")
        ComboBox_レジスタ.Items.Add("00AB CNVCHR")
        ComboBox_レジスタ.Items.Add("00AE PINLIN")
        ComboBox_レジスタ.Items.Add("00B1 INLIN")
        ComboBox_レジスタ.Items.Add("00B4 QINLIN")
        ComboBox_レジスタ.Items.Add("00B7 BREAKX")
        ComboBox_レジスタ.Items.Add("00BA ISCNTC")
        ComboBox_レジスタ.Items.Add("00BD CKCNTC")
        ComboBox_レジスタ.Items.Add("00C0 BEEP")
        ComboBox_レジスタ.Items.Add("00C3 CLS")
        ComboBox_レジスタ.Items.Add("00C6 POSIT")
        ComboBox_レジスタ.Items.Add("00C9 FNKSB")
        ComboBox_レジスタ.Items.Add("00CC ERAFNK")
        ComboBox_レジスタ.Items.Add("00CF DSPFNK")
        ComboBox_レジスタ.Items.Add("00D2 TOTEXT")
        ' Index 72 searches 156..210 (&H9C..&HD2), the widest range below page 1.
        ComboBox_レジスタ.Items.Add("[009C-00D2] ALL")
        ' Header at index 73. The controller rows use indexes 74 to 77.
        ComboBox_レジスタ.Items.Add("===コントローラー===")
        ComboBox_レジスタ.Items.Add("00D5 GTSTCK")
        ComboBox_レジスタ.Items.Add("00D8 GTTRIG")
        ComboBox_レジスタ.Items.Add("00DB GTPAD")
        ComboBox_レジスタ.Items.Add("00DE GTPDL")
        ' Index 78 searches 213..222 (&HD5..&HDE).
        ComboBox_レジスタ.Items.Add("[00D5-00DE] ALL")
        ' Header at index 79. The cassette rows use indexes 80 to 86.
        ComboBox_レジスタ.Items.Add("======カセット======")
        ComboBox_レジスタ.Items.Add("00E1 TAPION")
        ComboBox_レジスタ.Items.Add("00E4 TAPIN")
        ComboBox_レジスタ.Items.Add("00E7 TAPIOF")
        ComboBox_レジスタ.Items.Add("00EA TAPOON")
        ComboBox_レジスタ.Items.Add("00ED TAPOUT")
        ComboBox_レジスタ.Items.Add("00F0 TAPOOF")
        ComboBox_レジスタ.Items.Add("00F3 STMOTR")
        ' Index 87 searches 225..243 (&HE1..&HF3).
        ComboBox_レジスタ.Items.Add("[00E1-00F3] ALL")
        ' Header at index 88. The queue rows follow at 89 and 90.
        ComboBox_レジスタ.Items.Add("======キュー========")
        ComboBox_レジスタ.Items.Add("00F6 LFTQ")
        ComboBox_レジスタ.Items.Add("00F9 PUTQ")
        ' Index 91 searches 246..249 (&HF6..&HF9).
        ComboBox_レジスタ.Items.Add("[00F6-00F9] ALL")
        ' Header at index 92. The graphics rows start at 93 and are the first to cross from high
        ' byte 0 to high byte 1.
        ComboBox_レジスタ.Items.Add("====グラフィック====")
        ComboBox_レジスタ.Items.Add("00FC RIGHTC")
        ' Index 94, searched as hexl = 255 (&HFF), the last low byte before the high byte becomes
        ' 1.
        ComboBox_レジスタ.Items.Add("00FF LEFTC")
        ComboBox_レジスタ.Items.Add("0102 UPC")
        ComboBox_レジスタ.Items.Add("0105 TUPC")
        ComboBox_レジスタ.Items.Add("0108 DOWNC")
        ComboBox_レジスタ.Items.Add("010B TDOWNC")
        ComboBox_レジスタ.Items.Add("010E SCALXY")
        ComboBox_レジスタ.Items.Add("0111 MAPXY")
        ComboBox_レジスタ.Items.Add("0114 FETCHC")
        ComboBox_レジスタ.Items.Add("0117 STOREC")
        ComboBox_レジスタ.Items.Add("011A SETATR")
        ComboBox_レジスタ.Items.Add("011D READC")
        ComboBox_レジスタ.Items.Add("0120 SETC")
        ComboBox_レジスタ.Items.Add("0123 NSETCX")
        ComboBox_レジスタ.Items.Add("0126 GTASPC")
        ComboBox_レジスタ.Items.Add("0129 PNTINI")
        ComboBox_レジスタ.Items.Add("012C SCANR")
        ComboBox_レジスタ.Items.Add("012F SCANL")
        ' Index 111 spans the page boundary. As high * 256 + low, it runs from 0 * 256 + 252 = 252
        ' up to 1 * 256 + 47 = 303, so both 00FD and 0100 fall inside.
        ComboBox_レジスタ.Items.Add("[00FC-012F] ALL")
        ' Header at index 112. Its rows run from 113 to 126 and are followed directly by the MSX2
        ' header, with no ALL row for this group.
        ComboBox_レジスタ.Items.Add("=======その他=======")
        ComboBox_レジスタ.Items.Add("0132 CHGCAP")
        ComboBox_レジスタ.Items.Add("0135 CHGSND")
        ComboBox_レジスタ.Items.Add("0138 RSLREG")
        ComboBox_レジスタ.Items.Add("013B WSLREG")
        ComboBox_レジスタ.Items.Add("013E RDVDP")
        ComboBox_レジスタ.Items.Add("0141 SNSMAT")
        ComboBox_レジスタ.Items.Add("0144 PHYDIO")
        ComboBox_レジスタ.Items.Add("0147 FORMAT")
        ComboBox_レジスタ.Items.Add("014A ISFLIO")
        ComboBox_レジスタ.Items.Add("014D OUTDLP")
        ComboBox_レジスタ.Items.Add("0150 GETVCP")
        ComboBox_レジスタ.Items.Add("0153 GETVC2")
        ComboBox_レジスタ.Items.Add("0156 KILBUF")
        ' Index 126, searched as hexh = 1 and hexl = 89, because &H59 is 89.
        ComboBox_レジスタ.Items.Add("0159 CALBAS")
        ' The その他 group has no ALL row, so this header lands at index 127 and "015C SUBROM" at
        ' 128.
        ComboBox_レジスタ.Items.Add("========MSX2========")
        ComboBox_レジスタ.Items.Add("015C SUBROM")
        ComboBox_レジスタ.Items.Add("015F EXTROM")
        ComboBox_レジスタ.Items.Add("0162 CHKSLZ")
        ComboBox_レジスタ.Items.Add("0165 CHKNEW")
        ComboBox_レジスタ.Items.Add("0168 EOL")
        ComboBox_レジスタ.Items.Add("016B BIGFIL")
        ComboBox_レジスタ.Items.Add("016E NSETRD")
        ComboBox_レジスタ.Items.Add("0171 NSTWRT")
        ComboBox_レジスタ.Items.Add("0174 NRDVRM")
        ComboBox_レジスタ.Items.Add("0177 NWRVRM")
        ' Index 138 searches 1 * 256 + 92 = 348 through 1 * 256 + 119 = 375, which is
        ' &H015C..&H0177.
        ComboBox_レジスタ.Items.Add("[015C-0177] ALL")
        ' Header at index 139. The two MSX2+ rows are 140 and 141.
        ComboBox_レジスタ.Items.Add("=======MSX2 +=======")
        ComboBox_レジスタ.Items.Add("017A RDBTST")
        ComboBox_レジスタ.Items.Add("017D WRBTST")
        ' Index 142 searches 378..381 (&H017A..&H017D).
        ComboBox_レジスタ.Items.Add("[017A-017D] ALL")
        ' Header at index 143. The four rows that follow are 144 to 147.
        ComboBox_レジスタ.Items.Add("====MSX2 TURBO R====")
        ComboBox_レジスタ.Items.Add("0180 CHGCPU")
        ComboBox_レジスタ.Items.Add("0183 GETCPU")
        ComboBox_レジスタ.Items.Add("0186 PCMPLY")
        ComboBox_レジスタ.Items.Add("0189 PCMREC")
        ' This is the last row, index 148, so the list holds 149 entries. It searches 384..393
        ' (&H0180..&H0189).
        ComboBox_レジスタ.Items.Add("[0180-0189] ALL")
        ' Index 0 is a header row, so a search run before the user picks something sets no mode
        ' and changes nothing.
        ComboBox_レジスタ.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Looks up the target address for the selected row, then scans ArDataPCE for JP (&amp;HC3) and
    ''' CALL (&amp;HCD) instructions whose 16-bit operand hits it. Each hit is added to
    ''' ListView_ROMアドレス検索, or a single "なし" row if nothing matched.
    ''' </summary>
    Sub MSX_BIOS検索()

        ' k is the offset in ArDataPCE where a matching opcode sits. Both scan loops use it, and
        ' it is the value shown in the first column.
        Dim k As Integer
        ' This string is assigned only inside a recognised branch. When no branch matches,
        ' wfind_mode stays 0 and the string is never displayed.
        Dim str_レジスタ As String = ""
        ' Starts False and is set only on a hit, so it decides whether the "なし" row is added.
        Dim wfind_flag As Boolean
        ' hexh/hexl are the high and low bytes of the target; hexh2/hexl2 are the inclusive upper
        ' bound, used only in range mode.
        Dim hexh, hexl, hexh2, hexl2 As Integer
        ' In mode 0, as for any header row or an index of -1, neither branch below runs. 検索毎クリア is
        ' then not called either, so the list keeps the rows from the previous search.
        Dim wfind_mode As Integer = 0 '0=無効、1=シングル検索、2=レンジ検索

        'チェックコンボ
        If ComboBox_レジスタ.SelectedIndex = 1 Then
            'RST
            hexh = 0 : hexl = 00 : wfind_mode = 1 : str_レジスタ = "CHKRAM"
        ElseIf ComboBox_レジスタ.SelectedIndex = 2 Then
            ' Byte values are written in decimal, so they must be converted against the hex in the
            ' combo text: "0008 SYNCHR" gives hexh = 0, hexl = 8, and "008D GRPPRT" gives hexl =
            ' 141 (&H8D).
            hexh = 0 : hexl = 8 : wfind_mode = 1 : str_レジスタ = "SYNCHR"
        ElseIf ComboBox_レジスタ.SelectedIndex = 3 Then
            ' 12 is &H0C, matching "000C RDSLT".
            hexh = 0 : hexl = 12 : wfind_mode = 1 : str_レジスタ = "RDSLT"
        ElseIf ComboBox_レジスタ.SelectedIndex = 4 Then
            ' 16 is &H10, matching "0010 CHRGTR".
            hexh = 0 : hexl = 16 : wfind_mode = 1 : str_レジスタ = "CHRGTR"
        ElseIf ComboBox_レジスタ.SelectedIndex = 5 Then
            hexh = 0 : hexl = 20 : wfind_mode = 1 : str_レジスタ = "WRSLT"
        ElseIf ComboBox_レジスタ.SelectedIndex = 6 Then
            hexh = 0 : hexl = 24 : wfind_mode = 1 : str_レジスタ = "OUTDO"
        ElseIf ComboBox_レジスタ.SelectedIndex = 7 Then
            hexh = 0 : hexl = 28 : wfind_mode = 1 : str_レジスタ = "CALSLT"
        ElseIf ComboBox_レジスタ.SelectedIndex = 8 Then
            hexh = 0 : hexl = 32 : wfind_mode = 1 : str_レジスタ = "DCOMPR"
        ElseIf ComboBox_レジスタ.SelectedIndex = 9 Then
            hexh = 0 : hexl = 36 : wfind_mode = 1 : str_レジスタ = "ENASLT"
        ElseIf ComboBox_レジスタ.SelectedIndex = 10 Then
            hexh = 0 : hexl = 40 : wfind_mode = 1 : str_レジスタ = "GETYPR"
        ElseIf ComboBox_レジスタ.SelectedIndex = 11 Then
            ' 48 is &H30, matching "0030 CALLF".
            hexh = 0 : hexl = 48 : wfind_mode = 1 : str_レジスタ = "CALLF"
        ElseIf ComboBox_レジスタ.SelectedIndex = 12 Then
            ' 56 is &H38. It is also the upper bound that index 13 uses for the RST range.
            hexh = 0 : hexl = 56 : wfind_mode = 1 : str_レジスタ = "KEYINT"
        ElseIf ComboBox_レジスタ.SelectedIndex = 13 Then
            '全部
            hexh = 0 : hexl = 00 : hexh2 = 0 : hexl2 = 56 : wfind_mode = 2 : str_レジスタ = "RST ALL"
            'I/O 初期化
        ElseIf ComboBox_レジスタ.SelectedIndex = 15 Then
            ' Index 14 is the I/O header and has no branch, so choosing it leaves wfind_mode at 0.
            hexh = 0 : hexl = 59 : wfind_mode = 1 : str_レジスタ = "INITIO"
        ElseIf ComboBox_レジスタ.SelectedIndex = 16 Then
            ' 62 is &H3E, matching "003E INIFNK".
            hexh = 0 : hexl = 62 : wfind_mode = 1 : str_レジスタ = "INIFNK"
        ElseIf ComboBox_レジスタ.SelectedIndex = 17 Then
            ' Both bounds are inclusive in the range test, so a scan for this entry also reports
            ' JP or CALL to 003C and 003D.
            hexh = 0 : hexl = 59 : hexh2 = 0 : hexl2 = 62 : wfind_mode = 2 : str_レジスタ = "INI ALL" '全部
            'VDP
        ElseIf ComboBox_レジスタ.SelectedIndex = 19 Then
            ' 65 is &H41, the first VDP address and the lower bound for index 45.
            hexh = 0 : hexl = 65 : wfind_mode = 1 : str_レジスタ = "DISSCR"
        ElseIf ComboBox_レジスタ.SelectedIndex = 20 Then
            hexh = 0 : hexl = 68 : wfind_mode = 1 : str_レジスタ = "ENASCR"
        ElseIf ComboBox_レジスタ.SelectedIndex = 21 Then
            hexh = 0 : hexl = 71 : wfind_mode = 1 : str_レジスタ = "WRTVDP"
        ElseIf ComboBox_レジスタ.SelectedIndex = 22 Then
            hexh = 0 : hexl = 74 : wfind_mode = 1 : str_レジスタ = "RDVRM"
        ElseIf ComboBox_レジスタ.SelectedIndex = 23 Then
            hexh = 0 : hexl = 77 : wfind_mode = 1 : str_レジスタ = "WRTVRM"
        ElseIf ComboBox_レジスタ.SelectedIndex = 24 Then
            hexh = 0 : hexl = 80 : wfind_mode = 1 : str_レジスタ = "SETRD"
        ElseIf ComboBox_レジスタ.SelectedIndex = 25 Then
            hexh = 0 : hexl = 83 : wfind_mode = 1 : str_レジスタ = "SETWRT"
        ElseIf ComboBox_レジスタ.SelectedIndex = 26 Then
            hexh = 0 : hexl = 86 : wfind_mode = 1 : str_レジスタ = "FILVRM"
        ElseIf ComboBox_レジスタ.SelectedIndex = 27 Then
            hexh = 0 : hexl = 89 : wfind_mode = 1 : str_レジスタ = "LDIRMV"
        ElseIf ComboBox_レジスタ.SelectedIndex = 28 Then
            hexh = 0 : hexl = 92 : wfind_mode = 1 : str_レジスタ = "LDIRVM"
        ElseIf ComboBox_レジスタ.SelectedIndex = 29 Then
            hexh = 0 : hexl = 95 : wfind_mode = 1 : str_レジスタ = "CHGMOD"
        ElseIf ComboBox_レジスタ.SelectedIndex = 30 Then
            ' 98 is &H62, matching "0062 CHGCLR".
            hexh = 0 : hexl = 98 : wfind_mode = 1 : str_レジスタ = "CHGCLR"
        ElseIf ComboBox_レジスタ.SelectedIndex = 31 Then
            ' 102 is &H66, matching "0066 NMI". This group is not spaced by 3 here, so each value
            ' is taken from its own row.
            hexh = 0 : hexl = 102 : wfind_mode = 1 : str_レジスタ = "NMI"
        ElseIf ComboBox_レジスタ.SelectedIndex = 32 Then
            hexh = 0 : hexl = 105 : wfind_mode = 1 : str_レジスタ = "CLRSPR"
        ElseIf ComboBox_レジスタ.SelectedIndex = 33 Then
            hexh = 0 : hexl = 108 : wfind_mode = 1 : str_レジスタ = "INITXT"
        ElseIf ComboBox_レジスタ.SelectedIndex = 34 Then
            hexh = 0 : hexl = 111 : wfind_mode = 1 : str_レジスタ = "INIT32"
        ElseIf ComboBox_レジスタ.SelectedIndex = 35 Then
            hexh = 0 : hexl = 114 : wfind_mode = 1 : str_レジスタ = "INIGRP"
        ElseIf ComboBox_レジスタ.SelectedIndex = 36 Then
            hexh = 0 : hexl = 117 : wfind_mode = 1 : str_レジスタ = "INIMLT"
        ElseIf ComboBox_レジスタ.SelectedIndex = 37 Then
            hexh = 0 : hexl = 120 : wfind_mode = 1 : str_レジスタ = "SETTXT"
        ElseIf ComboBox_レジスタ.SelectedIndex = 38 Then
            hexh = 0 : hexl = 123 : wfind_mode = 1 : str_レジスタ = "SETT32"
        ElseIf ComboBox_レジスタ.SelectedIndex = 39 Then
            hexh = 0 : hexl = 126 : wfind_mode = 1 : str_レジスタ = "SETGRP"
        ElseIf ComboBox_レジスタ.SelectedIndex = 40 Then
            hexh = 0 : hexl = 129 : wfind_mode = 1 : str_レジスタ = "SETMLT"
        ElseIf ComboBox_レジスタ.SelectedIndex = 41 Then
            hexh = 0 : hexl = 132 : wfind_mode = 1 : str_レジスタ = "CALPAT"
        ElseIf ComboBox_レジスタ.SelectedIndex = 42 Then
            hexh = 0 : hexl = 135 : wfind_mode = 1 : str_レジスタ = "CALATR"
        ElseIf ComboBox_レジスタ.SelectedIndex = 43 Then
            hexh = 0 : hexl = 138 : wfind_mode = 1 : str_レジスタ = "GSPSIZ"
        ElseIf ComboBox_レジスタ.SelectedIndex = 44 Then
            ' 141 is &H8D, the upper bound reused by the VDP ALL branch.
            hexh = 0 : hexl = 141 : wfind_mode = 1 : str_レジスタ = "GRPPRT"
        ElseIf ComboBox_レジスタ.SelectedIndex = 45 Then
            '全部 65-141
            hexh = 0 : hexl = 65 : hexh2 = 0 : hexl2 = 141 : wfind_mode = 2 : str_レジスタ = "VDP ALL"
            'PSG
        ElseIf ComboBox_レジスタ.SelectedIndex = 47 Then
            ' 144 is &H90, matching "0090 GICINI".
            hexh = 0 : hexl = 144 : wfind_mode = 1 : str_レジスタ = "GICINI"
        ElseIf ComboBox_レジスタ.SelectedIndex = 48 Then
            hexh = 0 : hexl = 147 : wfind_mode = 1 : str_レジスタ = "WRTPSG"
        ElseIf ComboBox_レジスタ.SelectedIndex = 49 Then
            hexh = 0 : hexl = 150 : wfind_mode = 1 : str_レジスタ = "RDPPSG"
        ElseIf ComboBox_レジスタ.SelectedIndex = 50 Then
            ' 153 is &H99, matching "0099 STRTMS".
            hexh = 0 : hexl = 153 : wfind_mode = 1 : str_レジスタ = "STRTMS"
        ElseIf ComboBox_レジスタ.SelectedIndex = 51 Then
            '全部
            hexh = 0 : hexl = 144 : hexh2 = 0 : hexl2 = 153 : wfind_mode = 2 : str_レジスタ = "PSG ALL"
            'コンソール
        ElseIf ComboBox_レジスタ.SelectedIndex = 53 Then
            ' 156 is &H9C, matching "009C CHSNS".
            hexh = 0 : hexl = 156 : wfind_mode = 1 : str_レジスタ = "CHSNS"
        ElseIf ComboBox_レジスタ.SelectedIndex = 54 Then
            hexh = 0 : hexl = 159 : wfind_mode = 1 : str_レジスタ = "CHGET"
        ElseIf ComboBox_レジスタ.SelectedIndex = 55 Then
            hexh = 0 : hexl = 162 : wfind_mode = 1 : str_レジスタ = "CHPUT"
        ElseIf ComboBox_レジスタ.SelectedIndex = 56 Then
            hexh = 0 : hexl = 165 : wfind_mode = 1 : str_レジスタ = "LPTOUT"
        ElseIf ComboBox_レジスタ.SelectedIndex = 57 Then
            hexh = 0 : hexl = 168 : wfind_mode = 1 : str_レジスタ = "LPTSTT"
        ElseIf ComboBox_レジスタ.SelectedIndex = 58 Then
            hexh = 0 : hexl = 171 : wfind_mode = 1 : str_レジスタ = "CNVCHR"
        ElseIf ComboBox_レジスタ.SelectedIndex = 59 Then
            hexh = 0 : hexl = 174 : wfind_mode = 1 : str_レジスタ = "PINLIN"
        ElseIf ComboBox_レジスタ.SelectedIndex = 60 Then
            hexh = 0 : hexl = 177 : wfind_mode = 1 : str_レジスタ = "INLIN"
        ElseIf ComboBox_レジスタ.SelectedIndex = 61 Then
            hexh = 0 : hexl = 180 : wfind_mode = 1 : str_レジスタ = "QINLIN"
        ElseIf ComboBox_レジスタ.SelectedIndex = 62 Then
            hexh = 0 : hexl = 183 : wfind_mode = 1 : str_レジスタ = "BREAKX"
        ElseIf ComboBox_レジスタ.SelectedIndex = 63 Then
            hexh = 0 : hexl = 186 : wfind_mode = 1 : str_レジスタ = "ISCNTC"
        ElseIf ComboBox_レジスタ.SelectedIndex = 64 Then
            hexh = 0 : hexl = 189 : wfind_mode = 1 : str_レジスタ = "CKCNTC"
        ElseIf ComboBox_レジスタ.SelectedIndex = 65 Then
            hexh = 0 : hexl = 192 : wfind_mode = 1 : str_レジスタ = "BEEP"
        ElseIf ComboBox_レジスタ.SelectedIndex = 66 Then
            hexh = 0 : hexl = 195 : wfind_mode = 1 : str_レジスタ = "CLS"
        ElseIf ComboBox_レジスタ.SelectedIndex = 67 Then
            hexh = 0 : hexl = 198 : wfind_mode = 1 : str_レジスタ = "POSIT"
        ElseIf ComboBox_レジスタ.SelectedIndex = 68 Then
            hexh = 0 : hexl = 201 : wfind_mode = 1 : str_レジスタ = "FNKSB"
        ElseIf ComboBox_レジスタ.SelectedIndex = 69 Then
            hexh = 0 : hexl = 204 : wfind_mode = 1 : str_レジスタ = "ERAFNK"
        ElseIf ComboBox_レジスタ.SelectedIndex = 70 Then
            hexh = 0 : hexl = 207 : wfind_mode = 1 : str_レジスタ = "DSPFNK"
        ElseIf ComboBox_レジスタ.SelectedIndex = 71 Then
            ' 210 is &HD2, matching "00D2 TOTEXT".
            hexh = 0 : hexl = 210 : wfind_mode = 1 : str_レジスタ = "TOTEXT"
        ElseIf ComboBox_レジスタ.SelectedIndex = 72 Then
            '全部
            hexh = 0 : hexl = 156 : hexh2 = 0 : hexl2 = 210 : wfind_mode = 2 : str_レジスタ = "CSL ALL"
            'コントローラー
        ElseIf ComboBox_レジスタ.SelectedIndex = 74 Then
            ' 213 is &HD5, matching "00D5 GTSTCK".
            hexh = 0 : hexl = 213 : wfind_mode = 1 : str_レジスタ = "GTSTCK"
        ElseIf ComboBox_レジスタ.SelectedIndex = 75 Then
            hexh = 0 : hexl = 216 : wfind_mode = 1 : str_レジスタ = "GTTRIG"
        ElseIf ComboBox_レジスタ.SelectedIndex = 76 Then
            hexh = 0 : hexl = 219 : wfind_mode = 1 : str_レジスタ = "GTPAD"
        ElseIf ComboBox_レジスタ.SelectedIndex = 77 Then
            ' 222 is &HDE, matching "00DE GTPDL".
            hexh = 0 : hexl = 222 : wfind_mode = 1 : str_レジスタ = "GTPDL"
        ElseIf ComboBox_レジスタ.SelectedIndex = 78 Then
            '全部
            hexh = 0 : hexl = 213 : hexh2 = 0 : hexl2 = 222 : wfind_mode = 2 : str_レジスタ = "CTL ALL"
            'カセット
        ElseIf ComboBox_レジスタ.SelectedIndex = 80 Then
            ' 225 is &HE1, matching "00E1 TAPION".
            hexh = 0 : hexl = 225 : wfind_mode = 1 : str_レジスタ = "TAPION"
        ElseIf ComboBox_レジスタ.SelectedIndex = 81 Then
            hexh = 0 : hexl = 228 : wfind_mode = 1 : str_レジスタ = "TAPIN"
        ElseIf ComboBox_レジスタ.SelectedIndex = 82 Then
            hexh = 0 : hexl = 231 : wfind_mode = 1 : str_レジスタ = "TAPIOF"
        ElseIf ComboBox_レジスタ.SelectedIndex = 83 Then
            hexh = 0 : hexl = 234 : wfind_mode = 1 : str_レジスタ = "TAPOON"
        ElseIf ComboBox_レジスタ.SelectedIndex = 84 Then
            hexh = 0 : hexl = 237 : wfind_mode = 1 : str_レジスタ = "TAPOUT"
        ElseIf ComboBox_レジスタ.SelectedIndex = 85 Then
            hexh = 0 : hexl = 240 : wfind_mode = 1 : str_レジスタ = "TAPOOF"
        ElseIf ComboBox_レジスタ.SelectedIndex = 86 Then
            ' 243 is &HF3, matching "00F3 STMOTR".
            hexh = 0 : hexl = 243 : wfind_mode = 1 : str_レジスタ = "STMOTR"
        ElseIf ComboBox_レジスタ.SelectedIndex = 87 Then
            '全部
            hexh = 0 : hexl = 225 : hexh2 = 0 : hexl2 = 243 : wfind_mode = 2 : str_レジスタ = "CST ALL"
        ElseIf ComboBox_レジスタ.SelectedIndex = 89 Then
            ' Index 88, the queue header, has no branch. 246 is &HF6, matching "00F6 LFTQ".
            hexh = 0 : hexl = 246 : wfind_mode = 1 : str_レジスタ = "LFTQ"
        ElseIf ComboBox_レジスタ.SelectedIndex = 90 Then
            ' 249 is &HF9, matching "00F9 PUTQ".
            hexh = 0 : hexl = 249 : wfind_mode = 1 : str_レジスタ = "PUTQ"
        ElseIf ComboBox_レジスタ.SelectedIndex = 91 Then
            '全部
            hexh = 0 : hexl = 246 : hexh2 = 0 : hexl2 = 249 : wfind_mode = 2 : str_レジスタ = "QUE ALL"
            'グラフィック
        ElseIf ComboBox_レジスタ.SelectedIndex = 93 Then
            ' 252 is &HFC, matching "00FC RIGHTC", still on high byte 0.
            hexh = 0 : hexl = 252 : wfind_mode = 1 : str_レジスタ = "RIGHTC"
        ElseIf ComboBox_レジスタ.SelectedIndex = 94 Then
            ' 255 is &HFF, matching "00FF LEFTC". The next entry moves to hexh = 1.
            hexh = 0 : hexl = 255 : wfind_mode = 1 : str_レジスタ = "LEFTC"
        ElseIf ComboBox_レジスタ.SelectedIndex = 95 Then
            ' Past &HFF the high byte becomes 1: "0102 UPC" is hexh = 1, hexl = 2.
            hexh = 1 : hexl = 2 : wfind_mode = 1 : str_レジスタ = "UPC"
        ElseIf ComboBox_レジスタ.SelectedIndex = 96 Then
            hexh = 1 : hexl = 5 : wfind_mode = 1 : str_レジスタ = "TUPC"
        ElseIf ComboBox_レジスタ.SelectedIndex = 97 Then
            hexh = 1 : hexl = 8 : wfind_mode = 1 : str_レジスタ = "DOWNC"
        ElseIf ComboBox_レジスタ.SelectedIndex = 98 Then
            hexh = 1 : hexl = 11 : wfind_mode = 1 : str_レジスタ = "TDOWNC"
        ElseIf ComboBox_レジスタ.SelectedIndex = 99 Then
            hexh = 1 : hexl = 14 : wfind_mode = 1 : str_レジスタ = "SCALXY"
        ElseIf ComboBox_レジスタ.SelectedIndex = 100 Then
            hexh = 1 : hexl = 17 : wfind_mode = 1 : str_レジスタ = "MAPXY"
        ElseIf ComboBox_レジスタ.SelectedIndex = 101 Then
            hexh = 1 : hexl = 20 : wfind_mode = 1 : str_レジスタ = "FETCHC"
        ElseIf ComboBox_レジスタ.SelectedIndex = 102 Then
            hexh = 1 : hexl = 23 : wfind_mode = 1 : str_レジスタ = "STOREC"
        ElseIf ComboBox_レジスタ.SelectedIndex = 103 Then
            hexh = 1 : hexl = 26 : wfind_mode = 1 : str_レジスタ = "SETATR"
        ElseIf ComboBox_レジスタ.SelectedIndex = 104 Then
            hexh = 1 : hexl = 29 : wfind_mode = 1 : str_レジスタ = "READC"
        ElseIf ComboBox_レジスタ.SelectedIndex = 105 Then
            hexh = 1 : hexl = 32 : wfind_mode = 1 : str_レジスタ = "SETC"
        ElseIf ComboBox_レジスタ.SelectedIndex = 106 Then
            hexh = 1 : hexl = 35 : wfind_mode = 1 : str_レジスタ = "NSETCX"
        ElseIf ComboBox_レジスタ.SelectedIndex = 107 Then
            hexh = 1 : hexl = 38 : wfind_mode = 1 : str_レジスタ = "GTASPC"
        ElseIf ComboBox_レジスタ.SelectedIndex = 108 Then
            hexh = 1 : hexl = 41 : wfind_mode = 1 : str_レジスタ = "PNTINI"
        ElseIf ComboBox_レジスタ.SelectedIndex = 109 Then
            hexh = 1 : hexl = 44 : wfind_mode = 1 : str_レジスタ = "SCANR"
        ElseIf ComboBox_レジスタ.SelectedIndex = 110 Then
            ' 1 and 47 form &H012F, the upper end of the graphics range at index 111.
            hexh = 1 : hexl = 47 : wfind_mode = 1 : str_レジスタ = "SCANL"
        ElseIf ComboBox_レジスタ.SelectedIndex = 111 Then
            '全部
            hexh = 0 : hexl = 252 : hexh2 = 1 : hexl2 = 47 : wfind_mode = 2 : str_レジスタ = "GFC ALL"
            'その他
        ElseIf ComboBox_レジスタ.SelectedIndex = 113 Then
            ' The その他 entries go straight into the MSX2 header at 127; no range branch exists for
            ' this group.
            hexh = 1 : hexl = 50 : wfind_mode = 1 : str_レジスタ = "CHGCAP"
        ElseIf ComboBox_レジスタ.SelectedIndex = 114 Then
            ' 53 is &H35, so the target is &H0135.
            hexh = 1 : hexl = 53 : wfind_mode = 1 : str_レジスタ = "CHGSND"
        ElseIf ComboBox_レジスタ.SelectedIndex = 115 Then
            hexh = 1 : hexl = 56 : wfind_mode = 1 : str_レジスタ = "RSLREG"
        ElseIf ComboBox_レジスタ.SelectedIndex = 116 Then
            hexh = 1 : hexl = 59 : wfind_mode = 1 : str_レジスタ = "WSLREG"
        ElseIf ComboBox_レジスタ.SelectedIndex = 117 Then
            hexh = 1 : hexl = 62 : wfind_mode = 1 : str_レジスタ = "RDVDP"
        ElseIf ComboBox_レジスタ.SelectedIndex = 118 Then
            hexh = 1 : hexl = 65 : wfind_mode = 1 : str_レジスタ = "SNSMAT"
        ElseIf ComboBox_レジスタ.SelectedIndex = 119 Then
            hexh = 1 : hexl = 68 : wfind_mode = 1 : str_レジスタ = "PHYDIO"
        ElseIf ComboBox_レジスタ.SelectedIndex = 120 Then
            hexh = 1 : hexl = 71 : wfind_mode = 1 : str_レジスタ = "FORMAT"
        ElseIf ComboBox_レジスタ.SelectedIndex = 121 Then
            hexh = 1 : hexl = 74 : wfind_mode = 1 : str_レジスタ = "ISFLIO"
        ElseIf ComboBox_レジスタ.SelectedIndex = 122 Then
            hexh = 1 : hexl = 77 : wfind_mode = 1 : str_レジスタ = "OUTDLP"
        ElseIf ComboBox_レジスタ.SelectedIndex = 123 Then
            hexh = 1 : hexl = 80 : wfind_mode = 1 : str_レジスタ = "GETVCP"
        ElseIf ComboBox_レジスタ.SelectedIndex = 124 Then
            hexh = 1 : hexl = 83 : wfind_mode = 1 : str_レジスタ = "GETVC2"
        ElseIf ComboBox_レジスタ.SelectedIndex = 125 Then
            hexh = 1 : hexl = 86 : wfind_mode = 1 : str_レジスタ = "KILBUF"
        ElseIf ComboBox_レジスタ.SelectedIndex = 126 Then
            ' 89 is &H59, giving &H0159. Index 127, the MSX2 header, has no branch.
            hexh = 1 : hexl = 89 : wfind_mode = 1 : str_レジスタ = "CALBAS"
            'MSX2
        ElseIf ComboBox_レジスタ.SelectedIndex = 128 Then
            ' 92 is &H5C, giving &H015C, the first MSX2 address.
            hexh = 1 : hexl = 92 : wfind_mode = 1 : str_レジスタ = "SUBROM"
        ElseIf ComboBox_レジスタ.SelectedIndex = 129 Then
            hexh = 1 : hexl = 95 : wfind_mode = 1 : str_レジスタ = "EXTROM"
        ElseIf ComboBox_レジスタ.SelectedIndex = 130 Then
            hexh = 1 : hexl = 98 : wfind_mode = 1 : str_レジスタ = "CHKSLZ"
        ElseIf ComboBox_レジスタ.SelectedIndex = 131 Then
            hexh = 1 : hexl = 101 : wfind_mode = 1 : str_レジスタ = "CHKNEW"
        ElseIf ComboBox_レジスタ.SelectedIndex = 132 Then
            hexh = 1 : hexl = 104 : wfind_mode = 1 : str_レジスタ = "EOL"
        ElseIf ComboBox_レジスタ.SelectedIndex = 133 Then
            hexh = 1 : hexl = 107 : wfind_mode = 1 : str_レジスタ = "BIGFIL"
        ElseIf ComboBox_レジスタ.SelectedIndex = 134 Then
            hexh = 1 : hexl = 110 : wfind_mode = 1 : str_レジスタ = "NSETRD"
        ElseIf ComboBox_レジスタ.SelectedIndex = 135 Then
            hexh = 1 : hexl = 113 : wfind_mode = 1 : str_レジスタ = "NSTWRT"
        ElseIf ComboBox_レジスタ.SelectedIndex = 136 Then
            hexh = 1 : hexl = 116 : wfind_mode = 1 : str_レジスタ = "NRDVRM"
        ElseIf ComboBox_レジスタ.SelectedIndex = 137 Then
            ' 119 is &H77, giving &H0177, the last MSX2 address.
            hexh = 1 : hexl = 119 : wfind_mode = 1 : str_レジスタ = "NWRVRM"
        ElseIf ComboBox_レジスタ.SelectedIndex = 138 Then
            '全部
            hexh = 1 : hexl = 92 : hexh2 = 1 : hexl2 = 119 : wfind_mode = 2 : str_レジスタ = "MSX2 ALL"
            'MSX2+
        ElseIf ComboBox_レジスタ.SelectedIndex = 140 Then
            ' 122 is &H7A, giving &H017A.
            hexh = 1 : hexl = 122 : wfind_mode = 1 : str_レジスタ = "RDBTST"
        ElseIf ComboBox_レジスタ.SelectedIndex = 141 Then
            ' 125 is &H7D, giving &H017D.
            hexh = 1 : hexl = 125 : wfind_mode = 1 : str_レジスタ = "WRBTST"
        ElseIf ComboBox_レジスタ.SelectedIndex = 142 Then
            '全部
            hexh = 1 : hexl = 122 : hexh2 = 1 : hexl2 = 125 : wfind_mode = 2 : str_レジスタ = "MSX2+ALL"
        ElseIf ComboBox_レジスタ.SelectedIndex = 144 Then
            ' Index 143 is skipped. 128 is &H80, giving &H0180.
            hexh = 1 : hexl = 128 : wfind_mode = 1 : str_レジスタ = "CHGCPU"
        ElseIf ComboBox_レジスタ.SelectedIndex = 145 Then
            hexh = 1 : hexl = 131 : wfind_mode = 1 : str_レジスタ = "GETCPU"
        ElseIf ComboBox_レジスタ.SelectedIndex = 146 Then
            hexh = 1 : hexl = 134 : wfind_mode = 1 : str_レジスタ = "PCMPLY"
        ElseIf ComboBox_レジスタ.SelectedIndex = 147 Then
            ' 137 is &H89, giving &H0189, the last single entry in the list.
            hexh = 1 : hexl = 137 : wfind_mode = 1 : str_レジスタ = "PCMREC"
        ElseIf ComboBox_レジスタ.SelectedIndex = 148 Then
            '全部
            hexh = 1 : hexl = 128 : hexh2 = 1 : hexl2 = 137 : wfind_mode = 2 : str_レジスタ = "MSX2TALL"
        End If

        'シングル検索
        If wfind_mode = 1 Then
            検索毎クリア()
            ' The loop stops at Length - 3 so that k + 2, the operand's high byte, stays in
            ' bounds. An image shorter than 3 bytes gives a negative bound, so the loop never runs
            ' and only "なし" is shown.
            For k = 0 To ArDataPCE.Length - 3
                ' Only these two opcodes are compared. Other jump and call encodings are not
                ' matched.
                If ArDataPCE(k) = &HC3 OrElse ArDataPCE(k) = &HCD Then
                    ' Z80 operands are little-endian, so the low byte comes first. For CHGET (hexh
                    ' = 0, hexl = 159) the bytes CD 9F 00 match.
                    If ArDataPCE(k + 1) = hexl AndAlso ArDataPCE(k + 2) = hexh Then
                        ' The flag is local and starts False on each call. Once set, nothing
                        ' clears it, so a single hit anywhere suppresses the なし row.
                        wfind_flag = True
                        ' アドレス、レジスタ名を追加
                        Dim wdata(1) As String
                        ' Hex(k) is the file offset, zero-padded to six digits, e.g. k = 419 gives
                        ' "0001A3". It is the offset in ArDataPCE, not a Z80 address.
                        wdata(0) = (Hex(k).PadLeft(6, "0"))
                        ' In single mode every hit carries the same name, so rows differ only in
                        ' their offsets, which appear in ascending order because k only increases.
                        wdata(1) = str_レジスタ
                        ' The first string becomes the item text and the second its first subitem,
                        ' so the row reads offset then routine name.
                        ListView_ROMアドレス検索.Items.Add(New ListViewItem(wdata))
                    End If
                End If
            Next

            ' Single mode adds exactly one "なし" row when nothing matched, carrying the routine
            ' name so the user can tell what was searched.
            If wfind_flag = False Then
                ' This runs only after the whole scan has finished without a hit, so the なし row
                ' appears on its own in the freshly cleared list.
                Dim wdata(1) As String
                wdata(0) = ("なし")
                wdata(1) = str_レジスタ
                ListView_ROMアドレス検索.Items.Add(New ListViewItem(wdata))
            End If
            'レンジ検索
        ElseIf wfind_mode = 2 Then
            検索毎クリア()
            ' Every offset is tested, not only instruction starts. A C3 or CD byte inside another
            ' instruction's operand or in a data table can therefore produce a hit.
            For k = 0 To ArDataPCE.Length - 3
                ' As in single mode, only these two opcode bytes are considered.
                If ArDataPCE(k) = &HC3 OrElse ArDataPCE(k) = &HCD Then
                    ' The operand is rebuilt as high * 256 + low. Because 256 is an Integer
                    ' literal, the product is Integer and cannot overflow a Byte.
                    If ArDataPCE(k + 2) * 256 + ArDataPCE(k + 1) >= hexh * 256 + hexl AndAlso ArDataPCE(k + 2) * 256 + ArDataPCE(k + 1) <= hexh2 * 256 + hexl2 Then
                        ' Example for VDP ALL (65..141): bytes CD 47 00 give 0 * 256 + 71 = 71,
                        ' which lies in range, so that offset is listed.
                        wfind_flag = True
                        ' Range mode shows the actual target address rather than a name, since a
                        ' hit may be any address in the range. For example, operand bytes 47 00
                        ' give "$0047", each byte padded to two hex digits.
                        Dim kekka_jumpfc As String = "$" & Hex(ArDataPCE(k + 2)).PadLeft(2, "0") & Hex(ArDataPCE(k + 1)).PadLeft(2, "0")
                        ' A new two-element array is built for each hit, and the ListViewItem
                        ' takes its item text and first subitem from it.
                        Dim wdata(1) As String
                        ' This is the same six-digit file-offset format as single mode, so results
                        ' from both modes line up in the first column.
                        wdata(0) = (Hex(k).PadLeft(6, "0"))
                        wdata(1) = kekka_jumpfc
                        ' Rows are appended in ascending offset order, and range hits are not
                        ' sorted or grouped by target address.
                        ListView_ROMアドレス検索.Items.Add(New ListViewItem(wdata))
                    End If
                End If
            Next
            ' The empty result here still shows str_レジスタ, the group label, because there is no hit
            ' address to show.
            If wfind_flag = False Then
                ' Reached only when no JP or CALL operand fell within hexh * 256 + hexl through
                ' hexh2 * 256 + hexl2.
                Dim wdata(1) As String
                wdata(0) = ("なし")
                wdata(1) = str_レジスタ
                ListView_ROMアドレス検索.Items.Add(New ListViewItem(wdata))
            End If
        End If
    End Sub
#End Region

End Class
