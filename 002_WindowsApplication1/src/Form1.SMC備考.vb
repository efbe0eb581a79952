Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '.SMC予約領域の説明
    Public Sub SMC備考()

        ' Fills the register label table for the current ROM_MODE. It only ever writes entries and
        ' never clears any, so labels written by an earlier call stay in place wherever this call
        ' writes nothing. The first index is the high byte and the second the low byte of the I/O
        ' address; for example (33, 0) is $2100, PPU INIDISP.
        ST4備考(33, 0) = "PPU INIDISP"
        ' Offsets 0 to 63 run without gaps, so (33, n) stands for $2100 + n. For example, (33, 24)
        ' is $2118 and (33, 63) is $213F.
        ST4備考(33, 1) = "PPU OBSEL"
        ST4備考(33, 2) = "PPU OAMADDL"
        ST4備考(33, 3) = "PPU OAMADDH"
        ST4備考(33, 4) = "PPU OAMDATA"
        ST4備考(33, 5) = "PPU BGMODE"
        ST4備考(33, 6) = "PPU MOSAIC"
        ST4備考(33, 7) = "PPU BG1SC"
        ST4備考(33, 8) = "PPU BG2SC"
        ST4備考(33, 9) = "PPU BG3SC"
        ST4備考(33, 10) = "PPU BG4SC"
        ST4備考(33, 11) = "PPU BG12NBA"
        ST4備考(33, 12) = "PPU BG34NBA"
        ST4備考(33, 13) = "PPU BG1HOFS"
        ST4備考(33, 14) = "PPU BG1VOF"
        ST4備考(33, 15) = "PPU BG2HOFS"
        ST4備考(33, 16) = "PPU BG2VOFS"
        ST4備考(33, 17) = "PPU BG3HOFS"
        ST4備考(33, 18) = "PPU BG3VOFS"
        ST4備考(33, 19) = "PPU BG4HOFS"
        ST4備考(33, 20) = "PPU BG4VOFS"
        ST4備考(33, 21) = "PPU VMAIN"
        ST4備考(33, 22) = "PPU VMADDL"
        ST4備考(33, 23) = "PPU VMADDH"
        ST4備考(33, 24) = "PPU VMDATAL"
        ST4備考(33, 25) = "PPU VMDATAH"
        ST4備考(33, 26) = "PPU M7SEL"
        ST4備考(33, 27) = "PPU M7A"
        ST4備考(33, 28) = "PPU M7B"
        ST4備考(33, 29) = "PPU M7C"
        ST4備考(33, 30) = "PPU M7D"
        ST4備考(33, 31) = "PPU M7X"
        ST4備考(33, 32) = "PPU M7Y"
        ST4備考(33, 33) = "PPU CGADD"
        ST4備考(33, 34) = "PPU CGDATA"
        ST4備考(33, 35) = "PPU W12SEL"
        ST4備考(33, 36) = "PPU W34SEL"
        ST4備考(33, 37) = "PPU WOBJSEL"
        ST4備考(33, 38) = "PPU WH0"
        ST4備考(33, 39) = "PPU WH1"
        ST4備考(33, 40) = "PPU WH2"
        ST4備考(33, 41) = "PPU WH3"
        ST4備考(33, 42) = "PPU WBGLOG"
        ST4備考(33, 43) = "PPU WOBJLOG"
        ST4備考(33, 44) = "PPU TM"
        ST4備考(33, 45) = "PPU TS"
        ST4備考(33, 46) = "PPU TMW"
        ST4備考(33, 47) = "PPU TSW"
        ST4備考(33, 48) = "PPU CGWSEL"
        ST4備考(33, 49) = "PPU CGADSUB"
        ST4備考(33, 50) = "PPU COLDATA"
        ST4備考(33, 51) = "PPU SETINI"
        ST4備考(33, 52) = "PPU MPYL"
        ST4備考(33, 53) = "PPU MPYM"
        ST4備考(33, 54) = "PPU MPYH"
        ST4備考(33, 55) = "PPU SLHV"
        ST4備考(33, 56) = "PPU RDOAM"
        ST4備考(33, 57) = "PPU RDVRAML"
        ST4備考(33, 58) = "PPU RDVRAMH"
        ST4備考(33, 59) = "PPU RDCGRAM"
        ST4備考(33, 60) = "PPU OPHCT"
        ST4備考(33, 61) = "PPU OPVCT"
        ST4備考(33, 62) = "PPU STAT77"
        ST4備考(33, 63) = "PPU STAT78"
        ' Row 33 offset 64 is $2140, so these four APU labels cover $2140–$2143.
        ST4備考(33, 64) = "APU I00"
        ST4備考(33, 65) = "APU I01"
        ST4備考(33, 66) = "APU I02"
        ST4備考(33, 67) = "APU I03"
        ' Offsets 68–71 get the same four labels as 64–67.
        ST4備考(33, 68) = "APU I00"
        ' A lookup at $2144–$2147 therefore shows the same text as one at $2140–$2143, and the two
        ' ranges cannot be told apart by label. Offsets 72 to 127 of row 33 get no label here.
        ST4備考(33, 69) = "APU I01"
        ST4備考(33, 70) = "APU I02"
        ST4備考(33, 71) = "APU I03"
        ' Offset 128 is $2180, so the WRAM labels cover $2180–$2183. Offsets 132 to 135 stay
        ' unwritten before the BS block.
        ST4備考(33, 128) = "WRAM WMDATA"
        ST4備考(33, 129) = "WRAM WMADDL"
        ST4備考(33, 130) = "WRAM WMADDM"
        ST4備考(33, 131) = "WRAM WMADDH"
        '衛星関連
        ST4備考(33, 136) = "BS 1-Channel Number L"
        ' The BS block spans offsets 136–153, that is $2188–$2199. It holds two six-label channel
        ' groups (136–141 and 142–147) followed by six further entries.
        ST4備考(33, 137) = "BS 1-Channel Number H"
        ST4備考(33, 138) = "BS 1-Queue Size"
        ST4備考(33, 139) = "BS 1-Queue 1byte Status"
        ST4備考(33, 140) = "BS 1-Queue 22byte Data"
        ST4備考(33, 141) = "BS 1-Status Summary"
        ST4備考(33, 142) = "BS 2-Channel Number L"
        ST4備考(33, 143) = "BS 2-Channel Number H"
        ST4備考(33, 144) = "BS 2-Queue Size"
        ST4備考(33, 145) = "BS 2-Queue 1byte Status"
        ST4備考(33, 146) = "BS 2-Queue 22byte Data"
        ST4備考(33, 147) = "BS 2-Status Summary"
        ST4備考(33, 148) = "BS POWER/ACCESS/LED Cnt"
        ST4備考(33, 149) = "BS ?"
        ST4備考(33, 150) = "BS Status"
        ST4備考(33, 151) = "BS Control"
        ST4備考(33, 152) = "BS I/O Port1"
        ST4備考(33, 153) = "BS I/O Port2"
        'GB
        ST4備考(33, 192) = "CONTEX data packet data"
        ' The CONTEX block starts at offset 192, $21C0, and ends at 223, $21DF. Offsets 198, 201,
        ' 203, 205, 206 and 208–222 in between get no label.
        ST4備考(33, 193) = "CONTEX init TWICE set00"
        ST4備考(33, 194) = "CONTEX init set CF"
        ST4備考(33, 195) = "CONTEX init set 83 3B"
        ST4備考(33, 196) = "CONTEX set to 0B 0F"
        ST4備考(33, 197) = "CONTEX d-packet r-stat"
        ST4備考(33, 199) = "CONTEX set to 22 77"
        ST4備考(33, 200) = "CONTEX RAM address M"
        ST4備考(33, 202) = "CONTEX RAM address L"
        ST4備考(33, 204) = "CONTEX RAM R/W"
        ST4備考(33, 207) = "CONTEX init set to 00"
        ST4備考(33, 223) = "CONTEX init set to 80"
        'Sufami Turbo
        ST4備考(36, 0) = "SF MEMORY 1"
        ' Row 36 is high byte $24, so these are $2400 and $2401. The S-RTC pair that follows is
        ' $2800 and $2801 in row 40.
        ST4備考(36, 1) = "SF MEMORY 2"
        ST4備考(40, 0) = "S-RTC Read"
        ST4備考(40, 1) = "S-RTC Write"
        'ST0P-18
        ST4備考(56, 0) = "ST018 Data"
        ' Row 56 is $38, so the ST018 labels sit at $3800, $3802 and $3804. The odd offsets
        ' between them are not written.
        ST4備考(56, 2) = "ST018 Data/Ack"
        ST4備考(56, 4) = "ST018 Control/Status"
        'CPU
        ST4備考(64, 22) = "CPU JOYWR"
        ' Row 64 is $40, so offsets 22 and 23 are $4016 and $4017. No other entry in row 64 is
        ' labelled here.
        ST4備考(64, 23) = "CPU JOYB"
        ' Row 66 is $42, so offsets 0–13 are $4200–$420D. Offsets 14 and 15 are skipped, and the
        ' read labels resume at 16, which is $4210.
        ST4備考(66, 0) = "CPU NMITIMEN"
        ST4備考(66, 1) = "CPU WRIO"
        ST4備考(66, 2) = "CPU WRMPYA"
        ST4備考(66, 3) = "CPU WRMPYB"
        ST4備考(66, 4) = "CPU WRDIVL"
        ST4備考(66, 5) = "CPU WRDIVH"
        ST4備考(66, 6) = "CPU WRDIVB"
        ST4備考(66, 7) = "CPU HTIMEL"
        ST4備考(66, 8) = "CPU HTIMEH"
        ST4備考(66, 9) = "CPU VTIMEL"
        ST4備考(66, 10) = "CPU VTIMEH"
        ST4備考(66, 11) = "CPU MDMAEN"
        ST4備考(66, 12) = "CPU HDMAEN"
        ST4備考(66, 13) = "CPU MEMSEL"
        ST4備考(66, 16) = "CPU RDNMI"
        ST4備考(66, 17) = "CPU TIMEUP"
        ST4備考(66, 18) = "CPU HVBJOY"
        ST4備考(66, 19) = "CPU RDIO"
        ST4備考(66, 20) = "CPU RDDIVL"
        ST4備考(66, 21) = "CPU RDDIVH"
        ST4備考(66, 22) = "CPU RDMPYL"
        ST4備考(66, 23) = "CPU RDMPYH"
        ST4備考(66, 24) = "CPU JOY1L"
        ST4備考(66, 25) = "CPU JOY1H"
        ST4備考(66, 26) = "CPU JOY2L"
        ST4備考(66, 27) = "CPU JOY2H"
        ST4備考(66, 28) = "CPU JOY3L"
        ST4備考(66, 29) = "CPU JOY3H"
        ST4備考(66, 30) = "CPU JOY4L"
        ' Offset 31, $421F, is the last label in row 66. Offsets above it keep whatever an earlier
        ' call left.
        ST4備考(66, 31) = "CPU JOY4H"
        'DMA
        For c As Integer = 0 To 15
            ' Each DMA channel c takes 16 offsets starting at c*16 in row 67. For example, c = 3
            ' with field 2 gives (67, 50) = "DMA A1T3L". Hex(c) is always one digit because c
            ' never exceeds 15.
            ST4備考(67, c * 16) = "DMA DMAP" & Hex(c)
        Next
        ' Each loop fills one field for all 16 channels. No two loops share a field, so their
        ' order does not matter. Hex gives uppercase digits, so c = 10 yields "DMA BBADA".
        For c As Integer = 0 To 15
            ST4備考(67, c * 16 + 1) = "DMA BBAD" & Hex(c)
        Next
        For c As Integer = 0 To 15
            ST4備考(67, c * 16 + 2) = "DMA A1T" & Hex(c) & "L"
        Next
        For c As Integer = 0 To 15
            ST4備考(67, c * 16 + 3) = "DMA A1T" & Hex(c) & "H"
        Next
        For c As Integer = 0 To 15
            ' Field 4 of channel 15 is (67, 244), which is $43F4.
            ST4備考(67, c * 16 + 4) = "DMA A1B" & Hex(c)
        Next
        For c As Integer = 0 To 15
            ST4備考(67, c * 16 + 5) = "DMA DAS" & Hex(c) & "L"
        Next
        For c As Integer = 0 To 15
            ST4備考(67, c * 16 + 6) = "DMA DAS" & Hex(c) & "H"
        Next
        For c As Integer = 0 To 15
            ' Field 7 of channel 1 is (67, 23), which is $4317.
            ST4備考(67, c * 16 + 7) = "DMA DASB" & Hex(c)
        Next
        For c As Integer = 0 To 15
            ' Field 8 of channel 0 is (67, 8), $4308, and its high-byte partner at field 9 is
            ' $4309.
            ST4備考(67, c * 16 + 8) = "DMA A2A" & Hex(c) & "L"
        Next
        For c As Integer = 0 To 15
            ST4備考(67, c * 16 + 9) = "DMA A2A" & Hex(c) & "H"
        Next
        For c As Integer = 0 To 15
            ST4備考(67, c * 16 + 10) = "DMA NTRL" & Hex(c)
        Next
        For c As Integer = 0 To 15
            ' Fields 11 and 15 get identical text per channel. For example, (67, 11) and (67, 15),
            ' that is $430B and $430F, both read "DMA UNUSED0".
            ST4備考(67, c * 16 + 11) = "DMA UNUSED" & Hex(c)
        Next
        For c As Integer = 0 To 15
            ' Field 12 of channel 2 is (67, 44), which is $432C.
            ST4備考(67, c * 16 + 12) = "DMA region" & Hex(c)
        Next
        ' Fields 13 and 14 are never written for any channel, so they keep whatever they held
        ' before.
        For c As Integer = 0 To 15
            ST4備考(67, c * 16 + 15) = "DMA UNUSED" & Hex(c)
        Next
        ' This entry is in row 79, not row 240 or 255 like the later X-Band entries.
        ST4備考(79, 2) = "X-Band ?"
        '拡張
        ST4備考(240, 0) = "X-Band ?"
        ' Rows 240 and 255 are high bytes $F0 and $FF, so these entries stand for $F000 and $FFE0.
        ' The row 79 entry above is $4F02.
        ST4備考(255, 224) = "X-Band ?"
        'SGB
        ST4備考(96, 0) = "SGB LCD Chr Write-Row"
        ' Row 96 is $60, so offsets 0–7 are $6000–$6007 and offset 15 is $600F. Offsets 8 to 14
        ' are not written.
        ST4備考(96, 1) = "SGB Chr Buf Read"
        ST4備考(96, 2) = "SGB 16B-Packet Ava-Flag"
        ST4備考(96, 3) = "SGB Rst/Mult/Speed Cnt"
        ST4備考(96, 4) = "SGB Controller1"
        ST4備考(96, 5) = "SGB Controller2"
        ST4備考(96, 6) = "SGB Controller3"
        ST4備考(96, 7) = "SGB Controller4"
        ST4備考(96, 15) = "SGB Chip Version"
        ' All 16 offsets of row 112 get the same label.
        For c As Integer = 0 To 15
            ' Row 112 is $70, so $7000–$700F all show the same packet label.
            ST4備考(112, c) = "SGB 16byte com packet"
        Next
        ' Row 120 is $78, so this entry is $7800.
        ST4備考(120, 0) = "SGB Chr Buf Data"
        'CX4
        ST4備考(127, 64) = "CX4 DMA source1"
        ' Row 127 is $7F, and offsets 64–79 map in sequence to $7F40–$7F4F.
        ST4備考(127, 65) = "CX4 DMA source2"
        ST4備考(127, 66) = "CX4 DMA source3"
        ST4備考(127, 67) = "CX4 DMA length1"
        ST4備考(127, 68) = "CX4 DMA length2"
        ST4備考(127, 69) = "CX4 DMA destination1"
        ST4備考(127, 70) = "CX4 DMA destination2"
        ST4備考(127, 71) = "CX4 DMA start"
        ST4備考(127, 72) = "CX4 ?"
        ST4備考(127, 73) = "CX4 Program ROM Base1"
        ST4備考(127, 74) = "CX4 Program ROM Base2"
        ST4備考(127, 75) = "CX4 Program ROM Base3"
        ST4備考(127, 76) = "CX4 ?"
        ST4備考(127, 77) = "CX4 Instruction Page1"
        ST4備考(127, 78) = "CX4 Instruction Page2"
        ST4備考(127, 79) = "CX4 Instruction Page3"
        ' Offset 94 is $7F5E. Offsets 80 to 93 get no label.
        ST4備考(127, 94) = "CX4 Status"
        ' Offsets 106–111 are $7F6A–$7F6F, with two placeholder labels in the middle.
        ST4備考(127, 106) = "CX4 SNES NMI Vector1"
        ST4備考(127, 107) = "CX4 SNES NMI Vector2"
        ST4備考(127, 108) = "CX4 ?"
        ST4備考(127, 109) = "CX4 ?"
        ST4備考(127, 110) = "CX4 SNES IRQ Vector1"
        ST4備考(127, 111) = "CX4 SNES IRQ Vector2"
        ' Offsets 128–175 of row 127 are 48 entries with one shared label.
        For c As Integer = 128 To 175
            ' These 48 entries cover $7F80–$7FAF.
            ST4備考(127, c) = "CX4 registers"
        Next

        ' Only these three ROM_MODE values add chip labels. Any other value leaves rows 34, 35,
        ' 48–55 and 72 as the previous call left them.
        If ROM_MODE = &H23 Then
            'SA-1 INFO
            ST4備考(34, 0) = "SA-1 CPU Control"
            ' Row 34 is $22, so offsets 0–21 are $2200–$2215. Offsets 22 to 31 are skipped, and
            ' the MMC labels start at 32, which is $2220.
            ST4備考(34, 1) = "SA-1 SNES CPU Enb"
            ST4備考(34, 2) = "SA-1 SNES CPU Clr"
            ST4備考(34, 3) = "SA-1 CPU Reset L"
            ST4備考(34, 4) = "SA-1 CPU Reset M"
            ST4備考(34, 5) = "SA-1 CPU NMI L"
            ST4備考(34, 6) = "SA-1 CPU NMI M"
            ST4備考(34, 7) = "SA-1 CPU IRQ L"
            ST4備考(34, 8) = "SA-1 CPU IRQ M"
            ST4備考(34, 9) = "SA-1 SNES CPU Cnt"
            ST4備考(34, 10) = "SA-1 CPU Control"
            ST4備考(34, 11) = "SA-1 CPU Clear"
            ST4備考(34, 12) = "SA-1 SNES CPU NMI L"
            ST4備考(34, 13) = "SA-1 SNES CPU NMI M"
            ST4備考(34, 14) = "SA-1 SNES CPU IRQ L"
            ST4備考(34, 15) = "SA-1 SNES CPU IRQ M"
            ST4備考(34, 16) = "SA-1 H/V Timer Cnt"
            ST4備考(34, 17) = "SA-1 CPU Timer Rst"
            ST4備考(34, 18) = "SA-1 H-Count L"
            ST4備考(34, 19) = "SA-1 H-Count M"
            ST4備考(34, 20) = "SA-1 V-Count L"
            ST4備考(34, 21) = "SA-1 V-Count M"
            ST4備考(34, 32) = "SA-1 MMC Bank $C0"
            ST4備考(34, 33) = "SA-1 MMC Bank $D0"
            ST4備考(34, 34) = "SA-1 MMC Bank $E0"
            ST4備考(34, 35) = "SA-1 MMC Bank $F0"
            ST4備考(34, 36) = "SA-1 SNES BW-RAM"
            ST4備考(34, 37) = "SA-1 BW-RAM"
            ST4備考(34, 38) = "SA-1 SNES BW-RAM Enb"
            ST4備考(34, 39) = "SA-1 BW-RAM Enb"
            ST4備考(34, 40) = "SA-1 BW-RAM W-Protected"
            ST4備考(34, 41) = "SA-1 SNES I-RAM W-Prote"
            ST4備考(34, 42) = "SA-1 I-RAM W-Protected"
            ' Offset 48 is $2230, and offsets 43 to 47 are skipped before it. Offsets 58 to 62 are
            ' skipped before the bitmap format label at 63, which is $223F.
            ST4備考(34, 48) = "SA-1 DMA Control"
            ST4備考(34, 49) = "SA-1 Chr DMA Parameters"
            ST4備考(34, 50) = "SA-1 DMA S-Start AddL"
            ST4備考(34, 51) = "SA-1 DMA S-Start AddMid"
            ST4備考(34, 52) = "SA-1 DMA S-Start AddM"
            ST4備考(34, 53) = "SA-1 DMA D-Start AddL"
            ST4備考(34, 54) = "SA-1 DMA D-Start AddMid"
            ST4備考(34, 55) = "SA-1 DMA D-Start AddM"
            ST4備考(34, 56) = "SA-1 DMA T-Count L"
            ST4備考(34, 57) = "SA-1 DMA T-Count M"
            ST4備考(34, 63) = "SA-1 BW-RAM BitMap Form"
            ' Offsets 64–79 are 16 entries with one shared label.
            For c As Integer = 64 To 79
                ' Offsets 64 to 79 are $2240–$224F.
                ST4備考(34, c) = "SA-1 BitMap Reg File"
            Next
            ST4備考(34, 80) = "SA-1 Arith-Control"
            ST4備考(34, 81) = "SA-1 Arith-Param-A L"
            ST4備考(34, 82) = "SA-1 Arith-Param-A M"
            ST4備考(34, 83) = "SA-1 Arith-Param-B L"
            ST4備考(34, 84) = "SA-1 Arith-Param-B M"
            ' Offsets 85 to 87 are skipped, so this entry is $2258. Offsets 92 to 95 after $225B
            ' are left for the catch-all below.
            ST4備考(34, 88) = "SA-1 Vari-Len Bit Proc"
            ST4備考(34, 89) = "SA-1 G-PakROM Start L"
            ST4備考(34, 90) = "SA-1 G-PakROM Start Mid"
            ST4備考(34, 91) = "SA-1 G-PakROM Start M"
            ' This catch-all starts above the highest named offset in row 34 (91), so moving it
            ' before the named entries would change nothing.
            For c As Integer = 96 To 255
                ' The catch-all fills $2260–$22FF.
                ST4備考(34, c) = "SA-1 ?"
            Next

            ' Row 35 is $23, so the read registers cover $2300–$230E.
            ST4備考(35, 0) = "SA-1 SNES CPU Flag Read"
            ST4備考(35, 1) = "SA-1 CPU Flag Read"
            ST4備考(35, 2) = "SA-1 H-Count Read L"
            ST4備考(35, 3) = "SA-1 H-Count Read M"
            ST4備考(35, 4) = "SA-1 V-Count Read L"
            ST4備考(35, 5) = "SA-1 V-Count Read M"
            ST4備考(35, 6) = "SA-1 Arith-Res bit0-7"
            ST4備考(35, 7) = "SA-1 Arith-Res bit8-15"
            ST4備考(35, 8) = "SA-1 Arith-Res bit16-23"
            ST4備考(35, 9) = "SA-1 Arith-Res bit24-31"
            ST4備考(35, 10) = "SA-1 Arith-Res bit32-39"
            ST4備考(35, 11) = "SA-1 Arith-OverflowFlag"
            ST4備考(35, 12) = "SA-1 Data Read Port L"
            ST4備考(35, 13) = "SA-1 Data Read Port M"
            ST4備考(35, 14) = "SA-1 Ver-Code Register"
            ' Rows 48–55, each with all 256 offsets, make 2048 entries. Row 56, which holds the
            ' ST018 labels, lies just past this range and is not touched.
            For c As Integer = 0 To 7
                For d As Integer = 0 To 255
                    ' Together, rows 48 to 55 cover $3000–$37FF.
                    ST4備考(48 + c, d) = "SA-1 OnChip I-RAM"
                Next
            Next

        ElseIf ROM_MODE = &H32 Then
            ' The S-DD1 and SPC7110 branches share offsets 0–7 of row 72. Only one branch runs per
            ' call, but SPC7110 labels at offset 8 and above survive if a later call uses this
            ' branch.
            ST4備考(72, 0) = "S-DD1 DMA Enable1"
            ' Row 72 is $48, so these S-DD1 labels cover $4800–$4807.
            ST4備考(72, 1) = "S-DD1 DMA Enable2"
            ST4備考(72, 2) = "S-DD1 ?"
            ST4備考(72, 3) = "S-DD1 ?"
            ST4備考(72, 4) = "S-DD1 BANK $C0:0000"
            ST4備考(72, 5) = "S-DD1 BANK $D0:0000"
            ST4備考(72, 6) = "S-DD1 BANK $E0:0000"
            ST4備考(72, 7) = "S-DD1 BANK $F0:0000"

        ElseIf ROM_MODE = &H3A Then
            '.SMCのRegion $48,xx'
            ST4備考(72, 0) = "SPC7110 Deco Data Read"
            ' In this branch too, row 72 offsets 0–12 are $4800–$480C.
            ST4備考(72, 1) = "SPC7110 D-Base bit0-7"
            ST4備考(72, 2) = "SPC7110 D-Base bit8-15"
            ST4備考(72, 3) = "SPC7110 D-Base bit16-23"
            ST4備考(72, 4) = "SPC7110 Dir Index"
            ST4備考(72, 5) = "SPC7110 RAM T-Off b0-7"
            ST4備考(72, 6) = "SPC7110 RAM T-Off b8-15"
            ST4備考(72, 7) = "SPC7110 ?"
            ST4備考(72, 8) = "SPC7110 ?"
            ST4備考(72, 9) = "SPC7110 Dat Len C b0-7"
            ST4備考(72, 10) = "SPC7110 Dat Len C b8-15"
            ST4備考(72, 11) = "SPC7110 ?"
            ST4備考(72, 12) = "SPC7110 Deco Status"
            ' Offset 16 is $4810. Offsets 13 to 15 get no label.
            ST4備考(72, 16) = "SPC7110 DatROM R"
            ST4備考(72, 17) = "SPC7110 DatROM B b0-7"
            ST4備考(72, 18) = "SPC7110 DatROM B b8-15"
            ST4備考(72, 19) = "SPC7110 DatROM B b16-23"
            ST4備考(72, 20) = "SPC7110 DatROM O b0-7"
            ST4備考(72, 21) = "SPC7110 DatROM O b8-15"
            ST4備考(72, 22) = "SPC7110 DatROM S b0-7"
            ST4備考(72, 23) = "SPC7110 DatROM S b8-15"
            ST4備考(72, 24) = "SPC7110 DatROM Mode"
            ' Offset 26 is $481A. Offset 25 is skipped.
            ST4備考(72, 26) = "SPC7110 Da ROM R from"
            ' Offsets 32–47 are $4820–$482F. The labels at 40–43 repeat the text used at 32–35.
            ST4備考(72, 32) = "SPC7110 Mult/Div b0-7"
            ST4備考(72, 33) = "SPC7110 Mult/Div b8-15"
            ST4備考(72, 34) = "SPC7110 Mult/Div b16-23"
            ST4備考(72, 35) = "SPC7110 Mult/Div b24-31"
            ST4備考(72, 36) = "SPC7110 Mult bit0-7"
            ST4備考(72, 37) = "SPC7110 Mult bit8-15"
            ST4備考(72, 38) = "SPC7110 Divisor bit0-7"
            ST4備考(72, 39) = "SPC7110 Divisor bit8-15"
            ST4備考(72, 40) = "SPC7110 Mult/Div b0-7"
            ST4備考(72, 41) = "SPC7110 Mult/Div b8-15"
            ST4備考(72, 42) = "SPC7110 Mult/Div b16-23"
            ST4備考(72, 43) = "SPC7110 Mult/Div b24-31"
            ST4備考(72, 44) = "SPC7110 Div Rema b0-7"
            ST4備考(72, 45) = "SPC7110 Div Rema b8-15"
            ST4備考(72, 46) = "SPC7110 Mult/Div Reset"
            ST4備考(72, 47) = "SPC7110 Mult/Div Status"
            ' Offsets 48 to 52 are $4830–$4834.
            ST4備考(72, 48) = "SPC7110 SRAM Enb/Dis"
            ST4備考(72, 49) = "SPC7110 BANK $D0:0000"
            ST4備考(72, 50) = "SPC7110 BANK $E0:0000"
            ST4備考(72, 51) = "SPC7110 BANK $F0:0000"
            ST4備考(72, 52) = "SPC7110 BANK SRAM?"
            ' Offset 64 is $4840. Offsets 53 to 63 get no label.
            ST4備考(72, 64) = "SPC7110 RTC Enb/Dis"
            ST4備考(72, 65) = "SPC7110 RTC C/I/D Port"
            ST4備考(72, 66) = "SPC7110 RTC Ready Stat"

        End If

    End Sub

    'SMCの4バイトユニット16進ファイルの説明
    Public Sub SMC備考4バイト()

        'MCC
        ST4備考2(0, &H50, 0) = "MCC ?"
        ' MCC labels take banks 0–15 at $5000, one label per bank, with the bank number as the
        ' first index.
        ST4備考2(1, &H50, 0) = "MCC BANK 00-3F/80-FF"
        ' The indices read as bank, high byte and low byte, so (2, &H50, 0) is $02:5000. Each of
        ' banks 0–15 gets one label, only at that address.
        ST4備考2(2, &H50, 0) = "MCC MAP PSRAM/FLASH"
        ST4備考2(3, &H50, 0) = "MCC BANK 60-6F"
        ST4備考2(4, &H50, 0) = "MCC ?"
        ST4備考2(5, &H50, 0) = "MCC BANK 40-4F"
        ST4備考2(6, &H50, 0) = "MCC BANK 50-5F"
        ST4備考2(7, &H50, 0) = "MCC BANK 00-1F"
        ST4備考2(8, &H50, 0) = "MCC BANK 80-9F"
        ST4備考2(9, &H50, 0) = "MCC ?"
        ST4備考2(10, &H50, 0) = "MCC ?"
        ST4備考2(11, &H50, 0) = "MCC ?"
        ST4備考2(12, &H50, 0) = "MCC BANK C0-FF FLASH R"
        ST4備考2(13, &H50, 0) = "MCC BANK C0-FF FLASH W"
        ST4備考2(14, &H50, 0) = "MCC REGISTERS"
        ' Bank 15 is the last MCC entry. Banks 16 and above at $5000 are not written.
        ST4備考2(15, &H50, 0) = "MCC ?"

        'ST010/011
        For h As Integer = 0 To 7
            ' Banks $60–$67 each get the same two labels, at offset 0 and offset 1.
            ST4備考2(&H60 + h, 0, 0) = "ST010/011 P-I/O data"
            ' The offset-1 labels land at $60:0001 through $67:0001 as h runs from 0 to 7.
            ST4備考2(&H60 + h, 0, 1) = "ST010/011 S-I/O reg"
        Next

        'FLASH-ROM INFO
        If 衛星 Then
            ' TYPE1
            ST4備考2(&HC0, 0, 0) = "FLASH-ROM TYPE1-COM1"
            ' The FLASH-ROM block is skipped when 衛星 is False, but nothing is cleared, so labels
            ' from an earlier call made while it was True stay. The TYPE1 labels use even offsets
            ' only: $C0:0000, $C0:0002 and $C0:0004.
            ST4備考2(&HC0, 0, 2) = "FLASH-ROM TYPE1-COM2"
            ST4備考2(&HC0, 0, 4) = "FLASH-ROM TYPE1-COM3"
            ' The same three labels repeat at $C0:8000, $C0:8002 and $C0:8004.
            ST4備考2(&HC0, &H80, 0) = "FLASH-ROM TYPE1-COM1"
            ST4備考2(&HC0, &H80, 2) = "FLASH-ROM TYPE1-COM2"
            ST4備考2(&HC0, &H80, 4) = "FLASH-ROM TYPE1-COM3"
            ' TYPE2
            ST4備考2(&HC0, &H55, &H55) = "FLASH-ROM TYPE2-COM1"
            ' Both TYPE2 addresses in this bank carry the same COM1 label.
            ST4備考2(&HC0, &H2A, &HAA) = "FLASH-ROM TYPE2-COM1"
            'INFO
            For e As Integer = 0 To 1
                ' i steps 0, 2, …, 18, so i / 2 runs 0 to 9 and gives INFO-0 to INFO-9. For
                ' example, i = 18 gives "INFO-9". i / 2 is a Double division but exact for even i.
                ' The e loop writes banks $C0 and $C1.
                For i As Integer = 0 To 18 Step 2
                    ' For e = 1, this writes $C1:FF00 through $C1:FF12.
                    ST4備考2(&HC0 + e, &HFF, i) = "FLASH-ROM INFO-" & Hex(i / 2)
                Next
            Next
            ' TYPE1
            ST4備考2(&HE0, 0, 0) = "FLASH-ROM TYPE1-COM1"
            ' Bank $E0 repeats the TYPE1 layout used for $C0.
            ST4備考2(&HE0, 0, 2) = "FLASH-ROM TYPE1-COM2"
            ST4備考2(&HE0, 0, 4) = "FLASH-ROM TYPE1-COM3"
            ST4備考2(&HE0, &H80, 0) = "FLASH-ROM TYPE1-COM1"
            ST4備考2(&HE0, &H80, 2) = "FLASH-ROM TYPE1-COM2"
            ST4備考2(&HE0, &H80, 4) = "FLASH-ROM TYPE1-COM3"
            ' TYPE2
            ST4備考2(&HE0, &H55, &H55) = "FLASH-ROM TYPE2-COM1"
            ' $E0:2AAA gets the same COM1 text as $E0:5555.
            ST4備考2(&HE0, &H2A, &HAA) = "FLASH-ROM TYPE2-COM1"
            'INFO
            For i As Integer = 0 To 18 Step 2
                ' Unlike the $C0 block, the INFO labels here are written for bank $E0 only, not
                ' $E1.
                ST4備考2(&HE0, &HFF, i) = "FLASH-ROM INFO-" & Hex(i / 2)
            Next
        End If

        'X-Band
        For c As Integer = 0 To 255
            ' All 256 offsets of $FB:C0xx get the placeholder label.
            ST4備考2(&HFB, &HC0, c) = "X-Band ?"
        Next
        For c As Integer = 0 To 127
            ' Only the lower half of $FB:C1xx gets the placeholder. The upper half is named below
            ' at even offsets only: register n sits at &H80 + 2n, so 1FH is &HBE. Odd offsets
            ' &H81–&HBF are never written, nor are &HC0–&HFF.
            ST4備考2(&HFB, &HC1, c) = "X-Band ?"
        Next
        ' The loop above stopped at &H7F, so these named labels overwrite none of its
        ' placeholders.
        ST4備考2(&HFB, &HC1, &H80) = "X-Band 00H R Dat Buf"
        ST4備考2(&HFB, &HC1, &H82) = "X-Band 01H R Dat Buf"
        ST4備考2(&HFB, &HC1, &H84) = "X-Band 02H Control"
        ST4備考2(&HFB, &HC1, &H86) = "X-Band 03H Control"
        ST4備考2(&HFB, &HC1, &H88) = "X-Band 04H Control"
        ST4備考2(&HFB, &HC1, &H8A) = "X-Band 05H Control"
        ST4備考2(&HFB, &HC1, &H8C) = "X-Band 06H Control"
        ST4備考2(&HFB, &HC1, &H8E) = "X-Band 07H Control"
        ST4備考2(&HFB, &HC1, &H90) = "X-Band 08H Control"
        ST4備考2(&HFB, &HC1, &H92) = "X-Band 09H Control"
        ' &H94 is register 0AH, because &H80 + 2 × &H0A = &H94.
        ST4備考2(&HFB, &HC1, &H94) = "X-Band 0AH Status"
        ST4備考2(&HFB, &HC1, &H96) = "X-Band 0BH Status"
        ST4備考2(&HFB, &HC1, &H98) = "X-Band 0CH Status"
        ST4備考2(&HFB, &HC1, &H9A) = "X-Band 0DH Status"
        ST4備考2(&HFB, &HC1, &H9C) = "X-Band 0EH Status"
        ST4備考2(&HFB, &HC1, &H9E) = "X-Band 0FH Status"
        ' &HA0 is register 10H, because &H80 + 2 × 16 = &HA0.
        ST4備考2(&HFB, &HC1, &HA0) = "X-Band 10H T Dat Buf"
        ST4備考2(&HFB, &HC1, &HA2) = "X-Band 11H T Dat Buf"
        ST4備考2(&HFB, &HC1, &HA4) = "X-Band 12H Control"
        ST4備考2(&HFB, &HC1, &HA6) = "X-Band 13H Control"
        ST4備考2(&HFB, &HC1, &HA8) = "X-Band 14H Unused"
        ST4備考2(&HFB, &HC1, &HAA) = "X-Band 15H Unused"
        ST4備考2(&HFB, &HC1, &HAC) = "X-Band 16H Y-RAM D"
        ST4備考2(&HFB, &HC1, &HAE) = "X-Band 17H Y-RAM D"
        ST4備考2(&HFB, &HC1, &HB0) = "X-Band 18H X-RAM D"
        ST4備考2(&HFB, &HC1, &HB2) = "X-Band 19H X-RAM D"
        ST4備考2(&HFB, &HC1, &HB4) = "X-Band 1AH Y-RAM A/C"
        ST4備考2(&HFB, &HC1, &HB6) = "X-Band 1BH Y-RAM A/C"
        ST4備考2(&HFB, &HC1, &HB8) = "X-Band 1CH X-RAM A/C"
        ST4備考2(&HFB, &HC1, &HBA) = "X-Band 1DH X-RAM A/C"
        ST4備考2(&HFB, &HC1, &HBC) = "X-Band 1EH I-Handl"
        ST4備考2(&HFB, &HC1, &HBE) = "X-Band 1FH I-Handl"
        ' This entry is $FB:FC02, outside the $C0 and $C1 pages above.
        ST4備考2(&HFB, &HFC, &H2) = "X-Band ?"
        '拡張
        ST4備考2(&HFB, &HFE, &H0) = "X-Band ?"
        ' This entry is in bank &HFF, while the X-Band entries above are in bank &HFB.
        ST4備考2(&HFF, &HC0, &H0) = "X-Band ?"

    End Sub

End Class
