Option Strict On

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "ST4_IO解析"
    ''' <summary>
    ''' ROM_DATA is read at ROMアドレス + 1 and + 2 with no bounds test. The caller must keep ROMアドレス +
    ''' 2 inside the array, or an IndexOutOfRangeException follows.
    ''' </summary>
    Public Sub ST4_IO()
        ' The operand is little-endian: +1 is the low byte and +2 the high byte. For example,
        ' bytes $02,$20 mean $2002.
        If ROM_DATA(ROMアドレス + 2) = &H20 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
            ' Every branch repeats the high-byte test and compares one exact low byte, so only the
            ' listed addresses match. No branch clears ST4: when nothing in this chain matches,
            ' ST4 keeps whatever value it held before the call, and the mapper step below may
            ' still set it.
            ST4 = "PPU_CONTROL1"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H20 AndAlso ROM_DATA(ROMアドレス + 1) = 1 Then
            ST4 = "PPU_CONTROL2"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H20 AndAlso ROM_DATA(ROMアドレス + 1) = 2 Then
            ST4 = "PPU_STATUS"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H20 AndAlso ROM_DATA(ROMアドレス + 1) = 3 Then
            ST4 = "SPR_RAM_ADD"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H20 AndAlso ROM_DATA(ROMアドレス + 1) = 4 Then
            ST4 = "SPR_RAM_DATA"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H20 AndAlso ROM_DATA(ROMアドレス + 1) = 5 Then
            ST4 = "PPU_BG_SCROLL"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H20 AndAlso ROM_DATA(ROMアドレス + 1) = 6 Then
            ' Bytes $06,$20 give $2006. Each of the eight $20xx labels matches one low byte from 0
            ' to 7, so $2008 and higher get no label here.
            ST4 = "VRAM_ADDRESS"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H20 AndAlso ROM_DATA(ROMアドレス + 1) = 7 Then
            ST4 = "VRAM_DATA_SET"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H40 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
            ' From here on the high byte is $40. Bytes $00,$40 give $4000, the first address in
            ' this block.
            ST4 = "SND1_VOLUME"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H40 AndAlso ROM_DATA(ROMアドレス + 1) = 1 Then
            ST4 = "SND1_SWEEP"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H40 AndAlso ROM_DATA(ROMアドレス + 1) = 2 Then
            ST4 = "SND1_FREQUENCY"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H40 AndAlso ROM_DATA(ROMアドレス + 1) = 3 Then
            ST4 = "SND1_LENGTH"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H40 AndAlso ROM_DATA(ROMアドレス + 1) = 4 Then
            ST4 = "SND2_VOLUME"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H40 AndAlso ROM_DATA(ROMアドレス + 1) = 5 Then
            ST4 = "SND2_SWEEP"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H40 AndAlso ROM_DATA(ROMアドレス + 1) = 6 Then
            ST4 = "SND2_FREQUENCY"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H40 AndAlso ROM_DATA(ROMアドレス + 1) = 7 Then
            ST4 = "SND2_LENGTH"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H40 AndAlso ROM_DATA(ROMアドレス + 1) = 8 Then
            ' The chain jumps from low byte 8 to $A, so $4009 matches nothing and leaves ST4
            ' unchanged.
            ST4 = "SND3_LINEAR_C"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H40 AndAlso ROM_DATA(ROMアドレス + 1) = &HA Then
            ST4 = "SND3_FREQUENCY"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H40 AndAlso ROM_DATA(ROMアドレス + 1) = &HB Then
            ST4 = "SND3_LENGTH"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H40 AndAlso ROM_DATA(ROMアドレス + 1) = &HC Then
            ' Likewise $400D has no branch, because the chain goes from $C straight to $E.
            ST4 = "SND4_VOLUME"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H40 AndAlso ROM_DATA(ROMアドレス + 1) = &HE Then
            ST4 = "SND4_FREQUENCY"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H40 AndAlso ROM_DATA(ROMアドレス + 1) = &HF Then
            ST4 = "SND4_LENGTH"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H40 AndAlso ROM_DATA(ROMアドレス + 1) = &H10 Then
            ST4 = "SND5_DMC_PLAY"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H40 AndAlso ROM_DATA(ROMアドレス + 1) = &H11 Then
            ST4 = "SND5_DMC_DELTA"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H40 AndAlso ROM_DATA(ROMアドレス + 1) = &H12 Then
            ST4 = "SND5_DMC_ADD"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H40 AndAlso ROM_DATA(ROMアドレス + 1) = &H13 Then
            ST4 = "SND5_DMC_LEN"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H40 AndAlso ROM_DATA(ROMアドレス + 1) = &H14 Then
            ' Bytes $14,$40 give $4014. From $10 upward the low bytes are written in hex, so $10
            ' here is 16 decimal.
            ST4 = "SPR_RAM_DMA"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H40 AndAlso ROM_DATA(ROMアドレス + 1) = &H15 Then
            ST4 = "SND_CH/Key/IRQ"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H40 AndAlso ROM_DATA(ROMアドレス + 1) = &H16 Then
            ST4 = "JOYPAD1"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H40 AndAlso ROM_DATA(ROMアドレス + 1) = &H17 Then
            ' $4017 is the last address tested. A $40 operand with a low byte above $17, or any
            ' high byte other than $20 and $40, leaves ST4 to the mapper step or to its prior
            ' value.
            ST4 = "JOYP2/IRQ/F_IRQ"
        End If

        ' The mapper handler runs after the I/O table and overwrites ST4 only on a match. A mapper
        ' label therefore wins over an I/O label for the same address. Mapper numbers not listed
        ' leave only the I/O result.
        If MAPPER_INT = 1 Then
            マッパー1()
        ElseIf MAPPER_INT = 2 Then
            マッパー2_3_7_66_70_78_185()
        ElseIf MAPPER_INT = 3 Then
            マッパー2_3_7_66_70_78_185()
        ElseIf MAPPER_INT = 4 Then
            マッパー4()
        ElseIf MAPPER_INT = 5 Then
            マッパー5()
        ElseIf MAPPER_INT = 7 Then
            マッパー2_3_7_66_70_78_185()
        ElseIf MAPPER_INT = 9 Then
            マッパー9()
        ElseIf MAPPER_INT = 10 Then
            マッパー10()
        ElseIf MAPPER_INT = 16 Then
            マッパー16()
        ElseIf MAPPER_INT = 18 Then
            マッパー18()
        ElseIf MAPPER_INT = 19 Then
            マッパー19()
        ElseIf MAPPER_INT = 21 Then
            マッパー21()
        ElseIf MAPPER_INT = 22 Then
            マッパー22_25()
        ElseIf MAPPER_INT = 23 Then
            マッパー23()
        ElseIf MAPPER_INT = 24 Then
            マッパー24_26()
        ElseIf MAPPER_INT = 25 Then
            マッパー22_25()
        ElseIf MAPPER_INT = 26 Then
            マッパー24_26()
        ElseIf MAPPER_INT = 32 Then
            マッパー32()
        ElseIf MAPPER_INT = 33 Then
            マッパー33()
        ElseIf MAPPER_INT = 34 Then
            マッパー34()
        ElseIf MAPPER_INT = 65 Then
            マッパー65()
        ElseIf MAPPER_INT = 66 Then
            マッパー2_3_7_66_70_78_185()
        ElseIf MAPPER_INT = 67 Then
            マッパー67()
        ElseIf MAPPER_INT = 68 Then
            マッパー68()
        ElseIf MAPPER_INT = 69 Then
            マッパー69()
        ElseIf MAPPER_INT = 70 Then
            マッパー2_3_7_66_70_78_185()
        ElseIf MAPPER_INT = 72 Then
            マッパー72()
        ElseIf MAPPER_INT = 73 Then
            マッパー73()
        ElseIf MAPPER_INT = 75 Then
            マッパー75()
        ElseIf MAPPER_INT = 76 Then
            マッパー76()
        ElseIf MAPPER_INT = 77 Then
            マッパー77()
        ElseIf MAPPER_INT = 78 Then
            マッパー2_3_7_66_70_78_185()
        ElseIf MAPPER_INT = 80 Then
            マッパー80()
        ElseIf MAPPER_INT = 82 Then
            マッパー82()
        Else
            ' The nested If behaves exactly like continuing the ElseIf chain. Each mapper number
            ' still reaches at most one handler.
            If MAPPER_INT = 85 Then
                マッパー85()
            ElseIf MAPPER_INT = 86 Then
                マッパー86()
            ElseIf MAPPER_INT = 87 Then
                マッパー87()
            ElseIf MAPPER_INT = 88 Then
                '本来マッパー88は305-SxROM_1Axxxであるが
                'マッパー95はほぼ同じとして扱う・・・
                マッパー88()
            ElseIf MAPPER_INT = 89 Then
                マッパー89()
            ElseIf MAPPER_INT = 92 Then
                マッパー92()
            ElseIf MAPPER_INT = 93 Then
                マッパー93()
            ElseIf MAPPER_INT = 94 Then
                マッパー94()
            ElseIf MAPPER_INT = 95 Then
                マッパー88()
            ElseIf MAPPER_INT = 96 Then
                マッパー96()
            ElseIf MAPPER_INT = 97 Then
                マッパー97()
            ElseIf MAPPER_INT = 101 Then
                マッパー101()
            ElseIf MAPPER_INT = 118 Then
                マッパー4()
            ElseIf MAPPER_INT = 180 Then
                マッパー180()
            ElseIf MAPPER_INT = 184 Then
                マッパー87()
            ElseIf MAPPER_INT = 185 Then
                マッパー2_3_7_66_70_78_185()
            ElseIf MAPPER_INT = 188 Then
                マッパー188()
            End If
        End If
    End Sub
#End Region

#Region "Nintendo"
    ''' <summary>
    ''' Labels only the exact operand addresses listed in each OrElse list, never a whole range. In
    ''' VB, AndAlso binds tighter than OrElse, so each high/low pair is tested as one unit. The
    ''' chain stops at the first group that matches. The listed high bytes fall in $80 to $9F for
    ''' BANK CONTROL, $A0 to $BF for the $0000 label, $C0 to $DF for the $1000 label, and $E0 to $FF
    ''' for the PRG label.
    ''' </summary>
    Sub マッパー1()
        ' Exiting here keeps ROMアドレス + 2 inside ROM_DATA. An operand ending exactly on the last
        ' byte is also skipped.
        If ROMアドレス >= ROM_DATA.Length - 3 Then
            ' With a 16-byte ROM_DATA, Length - 3 is 13, so ROMアドレス 12 is the last value examined;
            ' it reads indexes 13 and 14.
            Exit Sub
        ElseIf ROM_DATA(ROMアドレス + 2) = &H80 AndAlso ROM_DATA(ROMアドレス + 1) = 0 OrElse ROM_DATA(ROMアドレス + 2) = &H80 AndAlso ROM_DATA(ROMアドレス + 1) = 1 OrElse ROM_DATA(ROMアドレス + 2) = &H80 AndAlso ROM_DATA(ROMアドレス + 1) = 2 OrElse ROM_DATA(ROMアドレス + 2) = &H80 AndAlso ROM_DATA(ROMアドレス + 1) = &HFF OrElse ROM_DATA(ROMアドレス + 2) = &H82 AndAlso ROM_DATA(ROMアドレス + 1) = 0 OrElse ROM_DATA(ROMアドレス + 2) = &H8F AndAlso ROM_DATA(ROMアドレス + 1) = &HFF OrElse ROM_DATA(ROMアドレス + 2) = &H90 AndAlso ROM_DATA(ROMアドレス + 1) = 0 OrElse ROM_DATA(ROMアドレス + 2) = &H9F AndAlso ROM_DATA(ROMアドレス + 1) = 0 OrElse ROM_DATA(ROMアドレス + 2) = &H9F AndAlso ROM_DATA(ROMアドレス + 1) = &HCF OrElse ROM_DATA(ROMアドレス + 2) = &H9F AndAlso ROM_DATA(ROMアドレス + 1) = &HF0 OrElse ROM_DATA(ROMアドレス + 2) = &H9F AndAlso ROM_DATA(ROMアドレス + 1) = &HFE OrElse ROM_DATA(ROMアドレス + 2) = &H9F AndAlso ROM_DATA(ROMアドレス + 1) = &HFF Then
            ST4 = "BANK CONTROL"
        ElseIf ROM_DATA(ROMアドレス + 2) = &HA0 AndAlso ROM_DATA(ROMアドレス + 1) = 0 OrElse ROM_DATA(ROMアドレス + 2) = &HA2 AndAlso ROM_DATA(ROMアドレス + 1) = 0 OrElse ROM_DATA(ROMアドレス + 2) = &HA8 AndAlso ROM_DATA(ROMアドレス + 1) = 2 OrElse ROM_DATA(ROMアドレス + 2) = &HAF AndAlso ROM_DATA(ROMアドレス + 1) = &HFF OrElse ROM_DATA(ROMアドレス + 2) = &HB0 AndAlso ROM_DATA(ROMアドレス + 1) = 0 OrElse ROM_DATA(ROMアドレス + 2) = &HBF AndAlso ROM_DATA(ROMアドレス + 1) = &HD8 OrElse ROM_DATA(ROMアドレス + 2) = &HBF AndAlso ROM_DATA(ROMアドレス + 1) = &HD9 OrElse ROM_DATA(ROMアドレス + 2) = &HBF AndAlso ROM_DATA(ROMアドレス + 1) = &HDF OrElse ROM_DATA(ROMアドレス + 2) = &HBF AndAlso ROM_DATA(ROMアドレス + 1) = &HF0 OrElse ROM_DATA(ROMアドレス + 2) = &HBF AndAlso ROM_DATA(ROMアドレス + 1) = &HF9 OrElse ROM_DATA(ROMアドレス + 2) = &HBF AndAlso ROM_DATA(ROMアドレス + 1) = &HFE OrElse ROM_DATA(ROMアドレス + 2) = &HBF AndAlso ROM_DATA(ROMアドレス + 1) = &HFF Then
            ' Bytes $F0,$BF give $BFF0, which lands here. $A000 and $B000 are in this group too.
            ST4 = "C $0000 BANK No"
        ElseIf ROM_DATA(ROMアドレス + 2) = &HC0 AndAlso ROM_DATA(ROMアドレス + 1) = 0 OrElse ROM_DATA(ROMアドレス + 2) = &HC0 AndAlso ROM_DATA(ROMアドレス + 1) = 1 OrElse ROM_DATA(ROMアドレス + 2) = &HC0 AndAlso ROM_DATA(ROMアドレス + 1) = 2 OrElse ROM_DATA(ROMアドレス + 2) = &HCF AndAlso ROM_DATA(ROMアドレス + 1) = &HFF OrElse ROM_DATA(ROMアドレス + 2) = &HDF AndAlso ROM_DATA(ROMアドレス + 1) = 0 OrElse ROM_DATA(ROMアドレス + 2) = &HDF AndAlso ROM_DATA(ROMアドレス + 1) = &HF0 OrElse ROM_DATA(ROMアドレス + 2) = &HDF AndAlso ROM_DATA(ROMアドレス + 1) = &HFE OrElse ROM_DATA(ROMアドレス + 2) = &HDF AndAlso ROM_DATA(ROMアドレス + 1) = &HFF Then
            ' This third group uses high bytes $C0, $CF and $DF. For example, bytes $FF,$CF give
            ' $CFFF.
            ST4 = "C $1000 BANK No"
        ElseIf ROM_DATA(ROMアドレス + 2) = &HE0 AndAlso ROM_DATA(ROMアドレス + 1) = 0 OrElse ROM_DATA(ROMアドレス + 2) = &HE2 AndAlso ROM_DATA(ROMアドレス + 1) = 0 OrElse ROM_DATA(ROMアドレス + 2) = &HEF AndAlso ROM_DATA(ROMアドレス + 1) = &HFF OrElse ROM_DATA(ROMアドレス + 2) = &HF0 AndAlso ROM_DATA(ROMアドレス + 1) = 0 OrElse ROM_DATA(ROMアドレス + 2) = &HFE AndAlso ROM_DATA(ROMアドレス + 1) = 0 OrElse ROM_DATA(ROMアドレス + 2) = &HFE AndAlso ROM_DATA(ROMアドレス + 1) = &HFF OrElse ROM_DATA(ROMアドレス + 2) = &HFF AndAlso ROM_DATA(ROMアドレス + 1) = 0 OrElse ROM_DATA(ROMアドレス + 2) = &HFF AndAlso ROM_DATA(ROMアドレス + 1) = &HF OrElse ROM_DATA(ROMアドレス + 2) = &HFF AndAlso ROM_DATA(ROMアドレス + 1) = &HCF OrElse ROM_DATA(ROMアドレス + 2) = &HFF AndAlso ROM_DATA(ROMアドレス + 1) = &HD8 OrElse ROM_DATA(ROMアドレス + 2) = &HFF AndAlso ROM_DATA(ROMアドレス + 1) = &HD9 OrElse ROM_DATA(ROMアドレス + 2) = &HFF AndAlso ROM_DATA(ROMアドレス + 1) = &HDF OrElse ROM_DATA(ROMアドレス + 2) = &HFF AndAlso ROM_DATA(ROMアドレス + 1) = &HE8 OrElse ROM_DATA(ROMアドレス + 2) = &HFF AndAlso ROM_DATA(ROMアドレス + 1) = &HEF OrElse ROM_DATA(ROMアドレス + 2) = &HFF AndAlso ROM_DATA(ROMアドレス + 1) = &HF0 OrElse ROM_DATA(ROMアドレス + 2) = &HFF AndAlso ROM_DATA(ROMアドレス + 1) = &HF8 OrElse ROM_DATA(ROMアドレス + 2) = &HFF AndAlso ROM_DATA(ROMアドレス + 1) = &HF9 OrElse ROM_DATA(ROMアドレス + 2) = &HFF AndAlso ROM_DATA(ROMアドレス + 1) = &HFC OrElse ROM_DATA(ROMアドレス + 2) = &HFF AndAlso ROM_DATA(ROMアドレス + 1) = &HFF Then
            ' The last group has the most entries; for example, bytes $F8,$FF give $FFF8 and end
            ' here. An unlisted operand in $E000 to $FFFF, such as $E001, keeps the I/O result.
            ST4 = "PRG BANK No "
        End If
    End Sub
    ''' <summary>
    ''' Serves mappers 2, 3, 7, 66, 70, 78 and 185 in the dispatch above. Unlike the other handlers,
    ''' it tests a numeric window instead of a list of exact addresses. It picks the label from
    ''' MAPPER_INT rather than from the operand. When map237_ONOFF is off, ST4 is left untouched.
    ''' </summary>
    Sub マッパー2_3_7_66_70_78_185()
        ' Only runs when map237_ONOFF is set. The window bounds bank_S and bank_E must hold
        ' hexadecimal text, because Convert.ToInt32 with base 16 throws on anything else. Both are
        ' re-parsed on every call.
        If map237_ONOFF AndAlso ROMアドレス < ROM_DATA.Length - 3 Then
            ' Rebuilds the little-endian operand. For example, low byte $00 at +1 and high byte
            ' $C0 at +2 give $C000 = 49152.
            Dim c As Integer = ROM_DATA(ROMアドレス + 2) * 256 + ROM_DATA(ROMアドレス + 1)
            ' bank_S gives the lower bound; for example, "8000" parses to 32768.
            Dim d As Integer = Convert.ToInt32(bank_S, 16)
            ' bank_E gives the upper bound; "FFFF" parses to 65535. If the lower bound parses
            ' larger than the upper one, no operand can pass the window test and nothing is
            ' labelled.
            Dim e As Integer = Convert.ToInt32(bank_E, 16)
            ' The window is inclusive at both ends. Any address from bank_S through bank_E gets a
            ' label, not just fixed register addresses.
            If c >= d AndAlso c <= e Then
                ' Mapper 188 is included here, so adding it to the dispatch table is enough to get
                ' the PRG label. Mapper 3 gets the CHR label, and 66, 70, 78 and 185 fall through
                ' to the generic label.
                If MAPPER_INT = 2 OrElse MAPPER_INT = 7 OrElse MAPPER_INT = 188 Then
                    ' With bank_S "8000" and bank_E "FFFF", an operand of $C000 (49152) from
                    ' mapper 2 or 7 gets this label.
                    ST4 = "BANK-PRG-$8000"
                ElseIf MAPPER_INT = 3 Then
                    ST4 = "BANK-CHR-$0000"
                Else
                    ST4 = "BANK-CONTROL"
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Serves mappers 4 and 118. Each register is matched at one exact address: $8000, $8001,
    ''' $A000, $A001, $C000, $C001 or $E000. Other addresses in those areas, such as $8002 or $E001,
    ''' leave ST4 as the I/O step set it.
    ''' </summary>
    Sub マッパー4()
        ' Besides the end-of-data guard, operands at ROMアドレス 4 or lower are never labelled for
        ' mapper 4 and mapper 118.
        If ROMアドレス <= 4 OrElse ROMアドレス >= ROM_DATA.Length - 3 Then
            ' For example, ROMアドレス 4 exits even when bytes 5 and 6 would form $8000. The first
            ' position examined is 5.
            Exit Sub
        ElseIf ROM_DATA(ROMアドレス + 2) = &H80 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
            ST4 = "BANK-CONTROL"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H80 AndAlso ROM_DATA(ROMアドレス + 1) = 1 Then
            ST4 = "BANK-No"
        ElseIf ROM_DATA(ROMアドレス + 2) = &HA0 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
            ST4 = "MIRROR-SELECT"
        ElseIf ROM_DATA(ROMアドレス + 2) = &HA0 AndAlso ROM_DATA(ROMアドレス + 1) = 1 Then
            ST4 = "SRAM-ON/OFF"
        ElseIf ROM_DATA(ROMアドレス + 2) = &HC0 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
            ST4 = "IRQ-COUNTER"
        ElseIf ROM_DATA(ROMアドレス + 2) = &HC0 AndAlso ROM_DATA(ROMアドレス + 1) = 1 Then
            ST4 = "IRQ-LATCH"
        ElseIf ROM_DATA(ROMアドレス + 2) = &HE0 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
            ST4 = "IRQ-CONTROL"
        End If
    End Sub
    ''' <summary>
    ''' Holds the longest list in this file: exact entries with high byte $50, $51 and $52, then one
    ''' range test. Some low bytes are written in decimal: 16, 17 and 21 are $10, $11 and $15,
    ''' giving $5010, $5011 and $5015. None of these high bytes appear in the I/O table, so the two
    ''' steps never compete for an operand.
    ''' </summary>
    Sub マッパー5()
        ' Same end-of-data guard as マッパー1. Unlike マッパー4, this handler sets no lower limit on
        ' ROMアドレス.
        If ROMアドレス >= ROM_DATA.Length - 3 Then
            Exit Sub
        ElseIf ROM_DATA(ROMアドレス + 2) = &H50 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
            ST4 = "MMC5-SND1-CNT"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H50 AndAlso ROM_DATA(ROMアドレス + 1) = 2 Then
            ST4 = "MMC5-SND1-F-L"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H50 AndAlso ROM_DATA(ROMアドレス + 1) = 3 Then
            ST4 = "MMC5-SND1-F-M"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H50 AndAlso ROM_DATA(ROMアドレス + 1) = 4 Then
            ST4 = "MMC5-SND2-CNT"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H50 AndAlso ROM_DATA(ROMアドレス + 1) = 6 Then
            ST4 = "MMC5-SND2-F-L"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H50 AndAlso ROM_DATA(ROMアドレス + 1) = 7 Then
            ST4 = "MMC5-SND2-F-M"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H50 AndAlso ROM_DATA(ROMアドレス + 1) = 16 Then
            ST4 = "MMC5-SND3-ON"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H50 AndAlso ROM_DATA(ROMアドレス + 1) = 17 Then
            ST4 = "MMC5-SND4"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H50 AndAlso ROM_DATA(ROMアドレス + 1) = 21 Then
            ST4 = "MMC5-SND1/2-ON"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H51 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
            ' $5100 starts the $51 group; its exact entries end at $512B.
            ST4 = "BANK-PRG-SIZE"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H51 AndAlso ROM_DATA(ROMアドレス + 1) = 1 Then
            ST4 = "BANK-CHR-SIZE"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H51 AndAlso ROM_DATA(ROMアドレス + 1) = 2 Then
            ST4 = "RAM-W-PROTECT1"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H51 AndAlso ROM_DATA(ROMアドレス + 1) = 3 Then
            ST4 = "RAM-W-PROTECT2"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H51 AndAlso ROM_DATA(ROMアドレス + 1) = 4 Then
            ST4 = "V/WRAM-MODE-SET"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H51 AndAlso ROM_DATA(ROMアドレス + 1) = 5 Then
            ST4 = "BANK-VRAM"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H51 AndAlso ROM_DATA(ROMアドレス + 1) = 6 Then
            ST4 = "BANK-VRAM-T-No"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H51 AndAlso ROM_DATA(ROMアドレス + 1) = 7 Then
            ST4 = "BANK-VRAM-P-No"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H51 AndAlso ROM_DATA(ROMアドレス + 1) = &H13 Then
            ' The $51 low bytes skip from 7 to $13, so $5108 through $5112 get no label.
            ST4 = "BANK-SRAM"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H51 AndAlso ROM_DATA(ROMアドレス + 1) = &H14 Then
            ST4 = "BANK-PRG-$8000"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H51 AndAlso ROM_DATA(ROMアドレス + 1) = &H15 Then
            ST4 = "BANK-PRG-$A000"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H51 AndAlso ROM_DATA(ROMアドレス + 1) = &H16 Then
            ST4 = "BANK-PRG-$C000"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H51 AndAlso ROM_DATA(ROMアドレス + 1) = &H17 Then
            ST4 = "BANK-PRG-$E000"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H51 AndAlso ROM_DATA(ROMアドレス + 1) = &H20 Then
            ' $5120 through $5127 give eight CHR labels spaced $400 apart. $5128 through $512B
            ' give the four starred labels.
            ST4 = "BANK-CHR-$0000"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H51 AndAlso ROM_DATA(ROMアドレス + 1) = &H21 Then
            ST4 = "BANK-CHR-$0400"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H51 AndAlso ROM_DATA(ROMアドレス + 1) = &H22 Then
            ST4 = "BANK-CHR-$0800"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H51 AndAlso ROM_DATA(ROMアドレス + 1) = &H23 Then
            ST4 = "BANK-CHR-$0C00"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H51 AndAlso ROM_DATA(ROMアドレス + 1) = &H24 Then
            ST4 = "BANK-CHR-$1000"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H51 AndAlso ROM_DATA(ROMアドレス + 1) = &H25 Then
            ST4 = "BANK-CHR-$1400"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H51 AndAlso ROM_DATA(ROMアドレス + 1) = &H26 Then
            ST4 = "BANK-CHR-$1800"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H51 AndAlso ROM_DATA(ROMアドレス + 1) = &H27 Then
            ST4 = "BANK-CHR-$1C00"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H51 AndAlso ROM_DATA(ROMアドレス + 1) = &H28 Then
            ST4 = "BANK-CHR-$*000"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H51 AndAlso ROM_DATA(ROMアドレス + 1) = &H29 Then
            ST4 = "BANK-CHR-$*400"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H51 AndAlso ROM_DATA(ROMアドレス + 1) = &H2A Then
            ST4 = "BANK-CHR-$*800"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H51 AndAlso ROM_DATA(ROMアドレス + 1) = &H2B Then
            ST4 = "BANK-CHR-$*C00"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H52 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
            ' The $52 group covers only $5200 through $5204.
            ST4 = "H-CONTROL"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H52 AndAlso ROM_DATA(ROMアドレス + 1) = 1 Then
            ST4 = "H-SCROLL"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H52 AndAlso ROM_DATA(ROMアドレス + 1) = 2 Then
            ST4 = "H-CHR-BANK"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H52 AndAlso ROM_DATA(ROMアドレス + 1) = 3 Then
            ST4 = "IRQ-COUNTER"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H52 AndAlso ROM_DATA(ROMアドレス + 1) = 4 Then
            ST4 = "IRQ-STATUS"
        ElseIf ROM_DATA(ROMアドレス + 2) >= &H5C AndAlso ROM_DATA(ROMアドレス + 2) <= &H5F AndAlso ROM_DATA(ROMアドレス + 1) >= 0 AndAlso ROM_DATA(ROMアドレス + 1) <= &HFF Then
            ' The label depends only on a high byte from $5C to $5F; the low-byte bounds span 0 to
            ' $FF. For example, bytes $7A,$5D give $5D7A and this label. As the last branch, it is
            ' reached only when no exact entry above matched.
            ST4 = "V/WRAM"
        End If
    End Sub
    ''' <summary>
    ''' Labels one PRG address, $AFFF, then checks the CHR and mirroring registers in a second If.
    ''' The early Exit Sub also keeps that second If from reading past the end of ROM_DATA, because
    ''' the second If has no length test of its own.
    ''' </summary>
    Sub マッパー9()
        If ROMアドレス >= ROM_DATA.Length - 3 Then
            Exit Sub
        ElseIf ROM_DATA(ROMアドレス + 2) = &HAF AndAlso ROM_DATA(ROMアドレス + 1) = &HFF Then
            ' Only $AFFF matches; $A000 through $AFFE leave ST4 unchanged here.
            ST4 = "BANK-PRG-$8000"
        End If
        ' This is a separate If, not part of the chain above. It is still evaluated after a PRG
        ' match, but it tests other high bytes, so it cannot overwrite that label.
        If ROM_DATA(ROMアドレス + 2) = &HB0 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
            ' $B000 and $C000 both label the $0000 CHR slot, and $D000 and $E000 both label the
            ' $1000 slot.
            ST4 = "BANK-CHR-$0000"
        ElseIf ROM_DATA(ROMアドレス + 2) = &HC0 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
            ST4 = "BANK-CHR-$0000"
        ElseIf ROM_DATA(ROMアドレス + 2) = &HD0 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
            ST4 = "BANK-CHR-$1000"
        ElseIf ROM_DATA(ROMアドレス + 2) = &HE0 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
            ST4 = "BANK-CHR-$1000"
        ElseIf ROM_DATA(ROMアドレス + 2) = &HF0 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
            ' $F000 is the single mirroring address; $F001 and the rest of $F0xx get no label.
            ST4 = "MIRROR-SELECT"
        End If
    End Sub
    ''' <summary>
    ''' Same layout as マッパー9, but the PRG register is at $A000 instead of $AFFF. The CHR and
    ''' mirroring addresses and labels are identical. The two handlers share no code, so editing one
    ''' leaves the other as it was.
    ''' </summary>
    Sub マッパー10()
        ' Exiting here also protects the second If below, which would otherwise read ROMアドレス + 2
        ' without any length test.
        If ROMアドレス >= ROM_DATA.Length - 3 Then
            Exit Sub
        ElseIf ROM_DATA(ROMアドレス + 2) = &HA0 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
            ' Bytes $00,$A0 give $A000. $AFFF, the PRG address in マッパー9, gets no label here.
            ST4 = "BANK-PRG-$8000"
        End If
        ' Like マッパー9, the CHR and mirroring checks form an independent If. It tests high bytes
        ' other than $A0.
        If ROM_DATA(ROMアドレス + 2) = &HB0 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
            ST4 = "BANK-CHR-$0000"
        ElseIf ROM_DATA(ROMアドレス + 2) = &HC0 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
            ST4 = "BANK-CHR-$0000"
        ElseIf ROM_DATA(ROMアドレス + 2) = &HD0 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
            ST4 = "BANK-CHR-$1000"
        ElseIf ROM_DATA(ROMアドレス + 2) = &HE0 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
            ST4 = "BANK-CHR-$1000"
        ElseIf ROM_DATA(ROMアドレス + 2) = &HF0 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
            ' Bytes $00,$F0 give $F000 for mirroring, the same as in マッパー9.
            ST4 = "MIRROR-SELECT"
        End If
    End Sub
#End Region

End Class
