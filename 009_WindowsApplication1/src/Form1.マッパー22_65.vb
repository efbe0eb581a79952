Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Labels the register that an absolute operand addresses. The low byte is at ROMアドレス+1 and the
    ''' high byte at +2, so high 144 with low 8 is $9008. Only these two bytes are read; the opcode
    ''' at ROMアドレス is not checked here.
    ''' </summary>
    Public Sub マッパー22_25()
        ' ROMアドレス must be at most Length-4. With Length 10 the last index accepted is 6, so an
        ' instruction in the final three bytes is skipped. An empty array never passes, and
        ' ROM_DATA must not be Nothing because .Length is read.
        If ROMアドレス < ROM_DATA.Length - 3 Then
            ' Every branch tests a different high/low pair, so reordering the branches does not
            ' change the result. Here low 0 to 3 and the $8FFF form all name the $8000 bank
            ' register.
            If ROM_DATA(ROMアドレス + 2) = 128 AndAlso ROM_DATA(ROMアドレス + 1) >= 0 AndAlso ROM_DATA(ROMアドレス + 1) <= 3 Then
                ' Under high 128 only low 0 to 3 match. The 8, 4 and 12 forms are tested only
                ' under high 144 and high 176 and above, so $8008 falls through every branch.
                ST4 = "BANK-PRG-$8000"
            ElseIf ROM_DATA(ROMアドレス + 2) = 143 AndAlso ROM_DATA(ROMアドレス + 1) = 255 Then
                ' $8FFF is the only address accepted under high 143. $8FFE, or any other low byte
                ' there, leaves ST4 unchanged.
                ST4 = "BANK-PRG-$8000"
            ElseIf ROM_DATA(ROMアドレス + 2) = 144 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
                ' In each group from $9000 upward this routine uses one slot order. Low 0 is the
                ' first slot, 2 or 8 the second, 1 or 4 the third, and 3 or 12 the fourth.
                ST4 = "MIRROR-SELECT"
            ElseIf ROM_DATA(ROMアドレス + 2) = 144 AndAlso (ROM_DATA(ROMアドレス + 1) = 2 OrElse ROM_DATA(ROMアドレス + 1) = 8) Then
                ' Both the first and second slots of the $9000 group name the mirror register, so
                ' $9000, $9002 and $9008 all give MIRROR-SELECT.
                ST4 = "MIRROR-SELECT"
            ElseIf ROM_DATA(ROMアドレス + 2) = 144 AndAlso (ROM_DATA(ROMアドレス + 1) = 1 OrElse ROM_DATA(ROMアドレス + 1) = 4) Then
                ' The third and fourth slots of the $9000 group share one label, so $9001, $9004,
                ' $9003 and $900C all give PRG Swap Mode.
                ST4 = "PRG Swap Mode"
            ElseIf ROM_DATA(ROMアドレス + 2) = 144 AndAlso (ROM_DATA(ROMアドレス + 1) = 3 OrElse ROM_DATA(ROMアドレス + 1) = 12) Then
                ST4 = "PRG Swap Mode"
            ElseIf ROM_DATA(ROMアドレス + 2) = 160 AndAlso ROM_DATA(ROMアドレス + 1) >= 0 AndAlso ROM_DATA(ROMアドレス + 1) <= 3 Then
                ' The $A000 register is matched like the $8000 one: low 0 to 3 here, or $AFFF in
                ' the next branch. There are no 4, 8 or 12 forms for it.
                ST4 = "BANK-PRG-$A000"
            ElseIf ROM_DATA(ROMアドレス + 2) = 175 AndAlso ROM_DATA(ROMアドレス + 1) = 255 Then
                ST4 = "BANK-PRG-$A000"
            ElseIf ROM_DATA(ROMアドレス + 2) = 176 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
                ' Worked example: $B000 gives BANK-C-$0000-L, $B008 goes to the next branch and
                ' gives the -H half, and $B004 gives BANK-C-$0400-L.
                ST4 = "BANK-C-$0000-L"
            ElseIf ROM_DATA(ROMアドレス + 2) = 176 AndAlso (ROM_DATA(ROMアドレス + 1) = 2 OrElse ROM_DATA(ROMアドレス + 1) = 8) Then
                ST4 = "BANK-C-$0000-H"
            ElseIf ROM_DATA(ROMアドレス + 2) = 176 AndAlso (ROM_DATA(ROMアドレス + 1) = 1 OrElse ROM_DATA(ROMアドレス + 1) = 4) Then
                ST4 = "BANK-C-$0400-L"
            ElseIf ROM_DATA(ROMアドレス + 2) = 176 AndAlso (ROM_DATA(ROMアドレス + 1) = 3 OrElse ROM_DATA(ROMアドレス + 1) = 12) Then
                ST4 = "BANK-C-$0400-H"
            ElseIf ROM_DATA(ROMアドレス + 2) = 192 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
                ' Each high byte from $B000 to $E000 covers two $400 CHR positions, each split
                ' into -L and -H halves. $B0 gives $0000 and $0400, $C0 gives $0800 and $0C00, and
                ' so on up to $1C00 under $E0.
                ST4 = "BANK-C-$0800-L"
            ElseIf ROM_DATA(ROMアドレス + 2) = 192 AndAlso (ROM_DATA(ROMアドレス + 1) = 2 OrElse ROM_DATA(ROMアドレス + 1) = 8) Then
                ST4 = "BANK-C-$0800-H"
            ElseIf ROM_DATA(ROMアドレス + 2) = 192 AndAlso (ROM_DATA(ROMアドレス + 1) = 1 OrElse ROM_DATA(ROMアドレス + 1) = 4) Then
                ST4 = "BANK-C-$0C00-L"
            ElseIf ROM_DATA(ROMアドレス + 2) = 192 AndAlso (ROM_DATA(ROMアドレス + 1) = 3 OrElse ROM_DATA(ROMアドレス + 1) = 12) Then
                ST4 = "BANK-C-$0C00-H"
            ElseIf ROM_DATA(ROMアドレス + 2) = 208 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
                ST4 = "BANK-C-$1000-L"
            ElseIf ROM_DATA(ROMアドレス + 2) = 208 AndAlso (ROM_DATA(ROMアドレス + 1) = 2 OrElse ROM_DATA(ROMアドレス + 1) = 8) Then
                ST4 = "BANK-C-$1000-H"
            ElseIf ROM_DATA(ROMアドレス + 2) = 208 AndAlso (ROM_DATA(ROMアドレス + 1) = 1 OrElse ROM_DATA(ROMアドレス + 1) = 4) Then
                ST4 = "BANK-C-$1400-L"
            ElseIf ROM_DATA(ROMアドレス + 2) = 208 AndAlso (ROM_DATA(ROMアドレス + 1) = 3 OrElse ROM_DATA(ROMアドレス + 1) = 12) Then
                ST4 = "BANK-C-$1400-H"
            ElseIf ROM_DATA(ROMアドレス + 2) = 224 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
                ST4 = "BANK-C-$1800-L"
            ElseIf ROM_DATA(ROMアドレス + 2) = 224 AndAlso (ROM_DATA(ROMアドレス + 1) = 2 OrElse ROM_DATA(ROMアドレス + 1) = 8) Then
                ST4 = "BANK-C-$1800-H"
            ElseIf ROM_DATA(ROMアドレス + 2) = 224 AndAlso (ROM_DATA(ROMアドレス + 1) = 1 OrElse ROM_DATA(ROMアドレス + 1) = 4) Then
                ST4 = "BANK-C-$1C00-L"
            ElseIf ROM_DATA(ROMアドレス + 2) = 224 AndAlso (ROM_DATA(ROMアドレス + 1) = 3 OrElse ROM_DATA(ROMアドレス + 1) = 12) Then
                ST4 = "BANK-C-$1C00-H"
            ElseIf ROM_DATA(ROMアドレス + 2) = 240 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
                ' The $F000 group keeps the same slot order but names IRQ registers. A low byte
                ' outside 0, 1, 2, 3, 4, 8 and 12, such as $F005, matches nothing in any group and
                ' leaves ST4 as it was.
                ST4 = "IRQ Latch-L"
            ElseIf ROM_DATA(ROMアドレス + 2) = 240 AndAlso (ROM_DATA(ROMアドレス + 1) = 2 OrElse ROM_DATA(ROMアドレス + 1) = 8) Then
                ST4 = "IRQ Latch-H"
            ElseIf ROM_DATA(ROMアドレス + 2) = 240 AndAlso (ROM_DATA(ROMアドレス + 1) = 1 OrElse ROM_DATA(ROMアドレス + 1) = 4) Then
                ST4 = "IRQ-CONTROL"
            ElseIf ROM_DATA(ROMアドレス + 2) = 240 AndAlso (ROM_DATA(ROMアドレス + 1) = 3 OrElse ROM_DATA(ROMアドレス + 1) = 12) Then
                ST4 = "IRQ Acknowledge"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses the same addresses as マッパー22_25, but the middle two groups are paired the other way
    ''' round. Here low 1 or 4 gives the second name of a group and low 2 or 8 the third; $9001 is
    ''' MIRROR-SELECT here but PRG Swap Mode there.
    ''' </summary>
    Public Sub マッパー23()
        ' Same bound as マッパー22_25. The routine reads only ROM_DATA and ROMアドレス and writes only
        ' ST4, so it labels whatever operand ROMアドレス points at when it is called.
        If ROMアドレス < ROM_DATA.Length - 3 Then
            ' The $8000 and $A000 PRG registers, with their $8FFF and $AFFF forms, match exactly
            ' as in マッパー22_25. Only the slot order of the other groups differs.
            If ROM_DATA(ROMアドレス + 2) = 128 AndAlso ROM_DATA(ROMアドレス + 1) >= 0 AndAlso ROM_DATA(ROMアドレス + 1) <= 3 Then
                ST4 = "BANK-PRG-$8000"
            ElseIf ROM_DATA(ROMアドレス + 2) = 143 AndAlso ROM_DATA(ROMアドレス + 1) = 255 Then
                ST4 = "BANK-PRG-$8000"
            ElseIf ROM_DATA(ROMアドレス + 2) = 144 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
                ' Slot order here: low 0 is the first slot, 1 or 4 the second, 2 or 8 the third,
                ' and 3 or 12 the fourth, in every group from $9000 upward.
                ST4 = "MIRROR-SELECT"
            ElseIf ROM_DATA(ROMアドレス + 2) = 144 AndAlso (ROM_DATA(ROMアドレス + 1) = 1 OrElse ROM_DATA(ROMアドレス + 1) = 4) Then
                ST4 = "MIRROR-SELECT"
            ElseIf ROM_DATA(ROMアドレス + 2) = 144 AndAlso (ROM_DATA(ROMアドレス + 1) = 2 OrElse ROM_DATA(ROMアドレス + 1) = 8) Then
                ' $9002 and $9008 give PRG Swap Mode here, whereas マッパー22_25 gives MIRROR-SELECT
                ' for the same operands.
                ST4 = "PRG Swap Mode"
            ElseIf ROM_DATA(ROMアドレス + 2) = 144 AndAlso (ROM_DATA(ROMアドレス + 1) = 3 OrElse ROM_DATA(ROMアドレス + 1) = 12) Then
                ST4 = "PRG Swap Mode"
            ElseIf ROM_DATA(ROMアドレス + 2) = 160 AndAlso ROM_DATA(ROMアドレス + 1) >= 0 AndAlso ROM_DATA(ROMアドレス + 1) <= 3 Then
                ST4 = "BANK-PRG-$A000"
            ElseIf ROM_DATA(ROMアドレス + 2) = 175 AndAlso ROM_DATA(ROMアドレス + 1) = 255 Then
                ST4 = "BANK-PRG-$A000"
            ElseIf ROM_DATA(ROMアドレス + 2) = 176 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
                ST4 = "BANK-C-$0000-L"
            ElseIf ROM_DATA(ROMアドレス + 2) = 176 AndAlso (ROM_DATA(ROMアドレス + 1) = 1 OrElse ROM_DATA(ROMアドレス + 1) = 4) Then
                ' Worked example: $B004 gives BANK-C-$0000-H here, while マッパー22_25 reads the same
                ' operand as BANK-C-$0400-L.
                ST4 = "BANK-C-$0000-H"
            ElseIf ROM_DATA(ROMアドレス + 2) = 176 AndAlso (ROM_DATA(ROMアドレス + 1) = 2 OrElse ROM_DATA(ROMアドレス + 1) = 8) Then
                ' $B008 gives BANK-C-$0400-L here. Under マッパー22_25 it would be BANK-C-$0000-H, so
                ' picking the wrong routine mislabels every CHR half.
                ST4 = "BANK-C-$0400-L"
            ElseIf ROM_DATA(ROMアドレス + 2) = 176 AndAlso (ROM_DATA(ROMアドレス + 1) = 3 OrElse ROM_DATA(ROMアドレス + 1) = 12) Then
                ST4 = "BANK-C-$0400-H"
            ElseIf ROM_DATA(ROMアドレス + 2) = 192 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
                ST4 = "BANK-C-$0800-L"
            ElseIf ROM_DATA(ROMアドレス + 2) = 192 AndAlso (ROM_DATA(ROMアドレス + 1) = 1 OrElse ROM_DATA(ROMアドレス + 1) = 4) Then
                ST4 = "BANK-C-$0800-H"
            ElseIf ROM_DATA(ROMアドレス + 2) = 192 AndAlso (ROM_DATA(ROMアドレス + 1) = 2 OrElse ROM_DATA(ROMアドレス + 1) = 8) Then
                ST4 = "BANK-C-$0C00-L"
            ElseIf ROM_DATA(ROMアドレス + 2) = 192 AndAlso (ROM_DATA(ROMアドレス + 1) = 3 OrElse ROM_DATA(ROMアドレス + 1) = 12) Then
                ST4 = "BANK-C-$0C00-H"
            ElseIf ROM_DATA(ROMアドレス + 2) = 208 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
                ST4 = "BANK-C-$1000-L"
            ElseIf ROM_DATA(ROMアドレス + 2) = 208 AndAlso (ROM_DATA(ROMアドレス + 1) = 1 OrElse ROM_DATA(ROMアドレス + 1) = 4) Then
                ST4 = "BANK-C-$1000-H"
            ElseIf ROM_DATA(ROMアドレス + 2) = 208 AndAlso (ROM_DATA(ROMアドレス + 1) = 2 OrElse ROM_DATA(ROMアドレス + 1) = 8) Then
                ST4 = "BANK-C-$1400-L"
            ElseIf ROM_DATA(ROMアドレス + 2) = 208 AndAlso (ROM_DATA(ROMアドレス + 1) = 3 OrElse ROM_DATA(ROMアドレス + 1) = 12) Then
                ST4 = "BANK-C-$1400-H"
            ElseIf ROM_DATA(ROMアドレス + 2) = 224 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
                ST4 = "BANK-C-$1800-L"
            ElseIf ROM_DATA(ROMアドレス + 2) = 224 AndAlso (ROM_DATA(ROMアドレス + 1) = 1 OrElse ROM_DATA(ROMアドレス + 1) = 4) Then
                ST4 = "BANK-C-$1800-H"
            ElseIf ROM_DATA(ROMアドレス + 2) = 224 AndAlso (ROM_DATA(ROMアドレス + 1) = 2 OrElse ROM_DATA(ROMアドレス + 1) = 8) Then
                ST4 = "BANK-C-$1C00-L"
            ElseIf ROM_DATA(ROMアドレス + 2) = 224 AndAlso (ROM_DATA(ROMアドレス + 1) = 3 OrElse ROM_DATA(ROMアドレス + 1) = 12) Then
                ST4 = "BANK-C-$1C00-H"
            ElseIf ROM_DATA(ROMアドレス + 2) = 240 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
                ' In the IRQ group only the middle two slots swap. $F001 is IRQ Latch-H here but
                ' IRQ-CONTROL in マッパー22_25, while $F000 and $F003 give the same label in both.
                ST4 = "IRQ Latch-L"
            ElseIf ROM_DATA(ROMアドレス + 2) = 240 AndAlso (ROM_DATA(ROMアドレス + 1) = 1 OrElse ROM_DATA(ROMアドレス + 1) = 4) Then
                ST4 = "IRQ Latch-H"
            ElseIf ROM_DATA(ROMアドレス + 2) = 240 AndAlso (ROM_DATA(ROMアドレス + 1) = 2 OrElse ROM_DATA(ROMアドレス + 1) = 8) Then
                ST4 = "IRQ-CONTROL"
            ElseIf ROM_DATA(ROMアドレス + 2) = 240 AndAlso (ROM_DATA(ROMアドレス + 1) = 3 OrElse ROM_DATA(ROMアドレス + 1) = 12) Then
                ST4 = "IRQ Acknowledge"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Labels 26 exact high/low pairs across the PRG, CHR, sound and IRQ groups. A neighbouring
    ''' address such as $8001 or $C001 matches no branch and leaves ST4 unchanged.
    ''' </summary>
    Public Sub マッパー24_26()
        If ROMアドレス < ROM_DATA.Length - 3 Then
            ' Only the exact low bytes 0 to 3 match in this routine. The alternate 8/4/12
            ' encodings accepted by マッパー22_25 and マッパー23 are not recognised.
            If ROM_DATA(ROMアドレス + 2) = 128 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
                ' $8000 and $C000 are the PRG registers here. The $A000 group is the second sound
                ' channel instead.
                ST4 = "BANK-PRG-$8000"

            ElseIf ROM_DATA(ROMアドレス + 2) = 192 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
                ' Only $C000 itself is matched in its group, so $C001 to $C003 fall through.
                ST4 = "BANK-PRG-$C000"

            ElseIf ROM_DATA(ROMアドレス + 2) = 208 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
                ' The CHR label moves $400 per low byte: $D000 to $D003 give $0000 to $0C00, and
                ' $E000 to $E003 continue at $1000.
                ST4 = "BANK-CHR-$0000"
            ElseIf ROM_DATA(ROMアドレス + 2) = 208 AndAlso ROM_DATA(ROMアドレス + 1) = 1 Then
                ST4 = "BANK-CHR-$0400"
            ElseIf ROM_DATA(ROMアドレス + 2) = 208 AndAlso ROM_DATA(ROMアドレス + 1) = 2 Then
                ST4 = "BANK-CHR-$0800"
            ElseIf ROM_DATA(ROMアドレス + 2) = 208 AndAlso ROM_DATA(ROMアドレス + 1) = 3 Then
                ST4 = "BANK-CHR-$0C00"

            ElseIf ROM_DATA(ROMアドレス + 2) = 224 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
                ' Worked example: $E002 is the third entry of the $E000 group, so $1000 + 2 × $400
                ' = $1800.
                ST4 = "BANK-CHR-$1000"
            ElseIf ROM_DATA(ROMアドレス + 2) = 224 AndAlso ROM_DATA(ROMアドレス + 1) = 1 Then
                ST4 = "BANK-CHR-$1400"
            ElseIf ROM_DATA(ROMアドレス + 2) = 224 AndAlso ROM_DATA(ROMアドレス + 1) = 2 Then
                ST4 = "BANK-CHR-$1800"
            ElseIf ROM_DATA(ROMアドレス + 2) = 224 AndAlso ROM_DATA(ROMアドレス + 1) = 3 Then
                ST4 = "BANK-CHR-$1C00"

            ElseIf ROM_DATA(ROMアドレス + 2) = 144 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
                ' $9000, $A000 and $B000 each hold one sound channel, as volume, frequency low and
                ' frequency high at low 0 to 2. $B003 is instead the mirroring register.
                ST4 = "SND1-VOLUME"
            ElseIf ROM_DATA(ROMアドレス + 2) = 144 AndAlso ROM_DATA(ROMアドレス + 1) = 1 Then
                ST4 = "SND1-FRE-LSB"
            ElseIf ROM_DATA(ROMアドレス + 2) = 144 AndAlso ROM_DATA(ROMアドレス + 1) = 2 Then
                ST4 = "SND1-FRE-MSB"
            ElseIf ROM_DATA(ROMアドレス + 2) = 144 AndAlso ROM_DATA(ROMアドレス + 1) = 3 Then
                ' "?????" marks an address that is matched here but not named. ST4 still changes,
                ' unlike for an address that matches no branch.
                ST4 = "?????"

            ElseIf ROM_DATA(ROMアドレス + 2) = 160 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
                ' The second channel repeats the first channel's layout at high 160, with $A003
                ' matched but unnamed like $9003.
                ST4 = "SND2-VOLUME"
            ElseIf ROM_DATA(ROMアドレス + 2) = 160 AndAlso ROM_DATA(ROMアドレス + 1) = 1 Then
                ST4 = "SND2-FRE-LSB"
            ElseIf ROM_DATA(ROMアドレス + 2) = 160 AndAlso ROM_DATA(ROMアドレス + 1) = 2 Then
                ST4 = "SND2-FRE-MSB"
            ElseIf ROM_DATA(ROMアドレス + 2) = 160 AndAlso ROM_DATA(ROMアドレス + 1) = 3 Then
                ST4 = "?????"

            ElseIf ROM_DATA(ROMアドレス + 2) = 176 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
                ST4 = "SND3-VOLUME"
            ElseIf ROM_DATA(ROMアドレス + 2) = 176 AndAlso ROM_DATA(ROMアドレス + 1) = 1 Then
                ST4 = "SND3-FRE-LSB"
            ElseIf ROM_DATA(ROMアドレス + 2) = 176 AndAlso ROM_DATA(ROMアドレス + 1) = 2 Then
                ST4 = "SND3-FRE-MSB"
            ElseIf ROM_DATA(ROMアドレス + 2) = 176 AndAlso ROM_DATA(ROMアドレス + 1) = 3 Then
                ' Mirroring takes the fourth slot of the $B000 group, where the $9000 and $A000
                ' groups have an unnamed entry.
                ST4 = "MIRROR-SELECT"

            ElseIf ROM_DATA(ROMアドレス + 2) = 240 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
                ' The $F000 group names reload, control and IRQ at low 0 to 2. $F003 is matched
                ' but left unnamed.
                ST4 = "IRQ-RELOAD"
            ElseIf ROM_DATA(ROMアドレス + 2) = 240 AndAlso ROM_DATA(ROMアドレス + 1) = 1 Then
                ST4 = "IRQ-CONTROL"
            ElseIf ROM_DATA(ROMアドレス + 2) = 240 AndAlso ROM_DATA(ROMアドレス + 1) = 2 Then
                ST4 = "IRQ"
            ElseIf ROM_DATA(ROMアドレス + 2) = 240 AndAlso ROM_DATA(ROMアドレス + 1) = 3 Then
                ST4 = "?????"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Labels 11 registers. Each is matched at a base address or at one alternate address in the
    ''' same $1000 block, and both forms set the same label.
    ''' </summary>
    Public Sub マッパー32()
        If ROMアドレス < ROM_DATA.Length - 3 Then
            ' AndAlso binds tighter than OrElse, so each test reads as (high 128 and low 0) or
            ' (high 143 and low 255). $8000 and $8FFF therefore give the same label; keep the
            ' pairs grouped this way if parentheses are added.
            If ROM_DATA(ROMアドレス + 2) = 128 AndAlso ROM_DATA(ROMアドレス + 1) = 0 OrElse ROM_DATA(ROMアドレス + 2) = 143 AndAlso ROM_DATA(ROMアドレス + 1) = 255 Then
                ST4 = "BANK-PRG-$80/C0"
            ElseIf ROM_DATA(ROMアドレス + 2) = 144 AndAlso ROM_DATA(ROMアドレス + 1) = 0 OrElse ROM_DATA(ROMアドレス + 2) = 159 AndAlso ROM_DATA(ROMアドレス + 1) = 255 Then
                ' $9000 and $9FFF share the combined bank and mirroring label.
                ST4 = "BANK/MIRROR-CNT"
            ElseIf ROM_DATA(ROMアドレス + 2) = 160 AndAlso ROM_DATA(ROMアドレス + 1) = 0 OrElse ROM_DATA(ROMアドレス + 2) = 175 AndAlso ROM_DATA(ROMアドレス + 1) = 255 Then
                ST4 = "BANK-PRG-$A000"
            ElseIf ROM_DATA(ROMアドレス + 2) = 176 AndAlso ROM_DATA(ROMアドレス + 1) = 0 OrElse ROM_DATA(ROMアドレス + 2) = 191 AndAlso ROM_DATA(ROMアドレス + 1) = 240 Then
                ' The CHR alternates are $BFF0 to $BFF7, so low 240 + n under high 191 pairs with
                ' low n under high 176.
                ST4 = "BANK-CHR-$0000"
            ElseIf ROM_DATA(ROMアドレス + 2) = 176 AndAlso ROM_DATA(ROMアドレス + 1) = 1 OrElse ROM_DATA(ROMアドレス + 2) = 191 AndAlso ROM_DATA(ROMアドレス + 1) = 241 Then
                ST4 = "BANK-CHR-$0400"
            ElseIf ROM_DATA(ROMアドレス + 2) = 176 AndAlso ROM_DATA(ROMアドレス + 1) = 2 OrElse ROM_DATA(ROMアドレス + 2) = 191 AndAlso ROM_DATA(ROMアドレス + 1) = 242 Then
                ST4 = "BANK-CHR-$0800"
            ElseIf ROM_DATA(ROMアドレス + 2) = 176 AndAlso ROM_DATA(ROMアドレス + 1) = 3 OrElse ROM_DATA(ROMアドレス + 2) = 191 AndAlso ROM_DATA(ROMアドレス + 1) = 243 Then
                ST4 = "BANK-CHR-$0C00"
            ElseIf ROM_DATA(ROMアドレス + 2) = 176 AndAlso ROM_DATA(ROMアドレス + 1) = 4 OrElse ROM_DATA(ROMアドレス + 2) = 191 AndAlso ROM_DATA(ROMアドレス + 1) = 244 Then
                ' Worked example: $B004 and $BFF4 both give $400 × 4 = $1000.
                ST4 = "BANK-CHR-$1000"
            ElseIf ROM_DATA(ROMアドレス + 2) = 176 AndAlso ROM_DATA(ROMアドレス + 1) = 5 OrElse ROM_DATA(ROMアドレス + 2) = 191 AndAlso ROM_DATA(ROMアドレス + 1) = 245 Then
                ST4 = "BANK-CHR-$1400"
            ElseIf ROM_DATA(ROMアドレス + 2) = 176 AndAlso ROM_DATA(ROMアドレス + 1) = 6 OrElse ROM_DATA(ROMアドレス + 2) = 191 AndAlso ROM_DATA(ROMアドレス + 1) = 246 Then
                ST4 = "BANK-CHR-$1800"
            ElseIf ROM_DATA(ROMアドレス + 2) = 176 AndAlso ROM_DATA(ROMアドレス + 1) = 7 OrElse ROM_DATA(ROMアドレス + 2) = 191 AndAlso ROM_DATA(ROMアドレス + 1) = 247 Then
                ' Any other low byte under high 176 or 191, such as $B008 or $BFF8, matches
                ' nothing, and ST4 keeps its value.
                ST4 = "BANK-CHR-$1C00"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Matches exact addresses only, so an operand such as $8004 or $A010 leaves ST4 unchanged.
    ''' </summary>
    Public Sub マッパー33()
        If ROMアドレス < ROM_DATA.Length - 3 Then
            ' Registers come in groups of four by low byte 0 to 3, at high bytes $80, $A0, $C0 and
            ' $E0.
            If ROM_DATA(ROMアドレス + 2) = 128 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
                ' Both PRG registers sit in the $8000 group, at low 0 for $8000 and low 1 for
                ' $A000.
                ST4 = "BANK-PRG-$8000"
            ElseIf ROM_DATA(ROMアドレス + 2) = 128 AndAlso ROM_DATA(ROMアドレス + 1) = 1 Then
                ST4 = "BANK-PRG-$A000"
            ElseIf ROM_DATA(ROMアドレス + 2) = 128 AndAlso ROM_DATA(ROMアドレス + 1) = 2 Then
                ' $8002 and $8003 cover CHR $0000 to $0FFF between them, and the $A000 group
                ' carries on from $1000, so the CHR labels run from $0000 to $1C00 without
                ' overlap.
                ST4 = "BANK-CHR-$0000"
            ElseIf ROM_DATA(ROMアドレス + 2) = 128 AndAlso ROM_DATA(ROMアドレス + 1) = 3 Then
                ST4 = "BANK-CHR-$0800"
            ElseIf ROM_DATA(ROMアドレス + 2) = 160 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
                ' The $A000 group selects CHR from $1000 in $400 steps, while the $8000 group's
                ' CHR entries step by $800.
                ST4 = "BANK-CHR-$1000"
            ElseIf ROM_DATA(ROMアドレス + 2) = 160 AndAlso ROM_DATA(ROMアドレス + 1) = 1 Then
                ST4 = "BANK-CHR-$1400"
            ElseIf ROM_DATA(ROMアドレス + 2) = 160 AndAlso ROM_DATA(ROMアドレス + 1) = 2 Then
                ST4 = "BANK-CHR-$1800"
            ElseIf ROM_DATA(ROMアドレス + 2) = 160 AndAlso ROM_DATA(ROMアドレス + 1) = 3 Then
                ST4 = "BANK-CHR-$1C00"
            ElseIf ROM_DATA(ROMアドレス + 2) = 192 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
                ' All four entries of the $C000 group are IRQ registers: counter, a related
                ' register, start and stop at low 0 to 3.
                ST4 = "IRQ-COUNTER"
            ElseIf ROM_DATA(ROMアドレス + 2) = 192 AndAlso ROM_DATA(ROMアドレス + 1) = 1 Then
                ST4 = "IRQ-RELATED"
            ElseIf ROM_DATA(ROMアドレス + 2) = 192 AndAlso ROM_DATA(ROMアドレス + 1) = 2 Then
                ST4 = "IRQ-START"
            ElseIf ROM_DATA(ROMアドレス + 2) = 192 AndAlso ROM_DATA(ROMアドレス + 1) = 3 Then
                ST4 = "IRQ-STOP"
            ElseIf ROM_DATA(ROMアドレス + 2) = 224 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
                ' Only $E000 carries a name in its group. $E001 to $E003 are matched but set the
                ' placeholder.
                ST4 = "MIRROR-SELECT"
            ElseIf ROM_DATA(ROMアドレス + 2) = 224 AndAlso ROM_DATA(ROMアドレス + 1) = 1 Then
                ST4 = "?????"
            ElseIf ROM_DATA(ROMアドレス + 2) = 224 AndAlso ROM_DATA(ROMアドレス + 1) = 2 Then
                ST4 = "?????"
            ElseIf ROM_DATA(ROMアドレス + 2) = 224 AndAlso ROM_DATA(ROMアドレス + 1) = 3 Then
                ST4 = "?????"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Recognises one register name. Every other operand, including any address under high 252
    ''' outside $FC5B to $FC5E, leaves ST4 unchanged.
    ''' </summary>
    Public Sub マッパー34()
        If ROMアドレス < ROM_DATA.Length - 3 Then
            ' High 252 with low 91 to 94 is $FC5B to $FC5E. All four addresses get the same label.
            If ROM_DATA(ROMアドレス + 2) = 252 AndAlso ROM_DATA(ROMアドレス + 1) >= 91 AndAlso ROM_DATA(ROMアドレス + 1) <= 94 Then
                ST4 = "BANK-CONTROL"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Labels exact addresses in five groups: PRG at $8000, $A000 and $C000, CHR at $B000 to $B007,
    ''' and IRQ entries in the $9000 group. The branches test high bytes in a different order from
    ''' the other routines, which cannot change the result because no two branches test the same
    ''' pair.
    ''' </summary>
    Public Sub マッパー65()
        If ROMアドレス < ROM_DATA.Length - 3 Then
            If ROM_DATA(ROMアドレス + 2) = 128 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
                ' Each PRG register is matched at low 0 only, so $8001 or $C002 falls through.
                ST4 = "BANK-PRG-$8000"
            ElseIf ROM_DATA(ROMアドレス + 2) = 160 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
                ST4 = "BANK-PRG-$A000"
            ElseIf ROM_DATA(ROMアドレス + 2) = 192 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
                ST4 = "BANK-PRG-$C000"
            ElseIf ROM_DATA(ROMアドレス + 2) = 176 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
                ' The CHR label is $400 times the low byte of $B000 to $B007. For example, low 5
                ' gives $1400.
                ST4 = "BANK-CHR-$0000"
            ElseIf ROM_DATA(ROMアドレス + 2) = 176 AndAlso ROM_DATA(ROMアドレス + 1) = 1 Then
                ST4 = "BANK-CHR-$0400"
            ElseIf ROM_DATA(ROMアドレス + 2) = 176 AndAlso ROM_DATA(ROMアドレス + 1) = 2 Then
                ST4 = "BANK-CHR-$0800"
            ElseIf ROM_DATA(ROMアドレス + 2) = 176 AndAlso ROM_DATA(ROMアドレス + 1) = 3 Then
                ST4 = "BANK-CHR-$0C00"
            ElseIf ROM_DATA(ROMアドレス + 2) = 176 AndAlso ROM_DATA(ROMアドレス + 1) = 4 Then
                ST4 = "BANK-CHR-$1000"
            ElseIf ROM_DATA(ROMアドレス + 2) = 176 AndAlso ROM_DATA(ROMアドレス + 1) = 5 Then
                ST4 = "BANK-CHR-$1400"
            ElseIf ROM_DATA(ROMアドレス + 2) = 176 AndAlso ROM_DATA(ROMアドレス + 1) = 6 Then
                ST4 = "BANK-CHR-$1800"
            ElseIf ROM_DATA(ROMアドレス + 2) = 176 AndAlso ROM_DATA(ROMアドレス + 1) = 7 Then
                ST4 = "BANK-CHR-$1C00"
            ElseIf ROM_DATA(ROMアドレス + 2) = 144 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
                ' $9000 and $9001 set the placeholder, but $9002 has no branch. So $9002 leaves
                ' ST4 as it was while $9000 overwrites it.
                ST4 = "?????"
            ElseIf ROM_DATA(ROMアドレス + 2) = 144 AndAlso ROM_DATA(ROMアドレス + 1) = 1 Then
                ST4 = "?????"
            ElseIf ROM_DATA(ROMアドレス + 2) = 144 AndAlso ROM_DATA(ROMアドレス + 1) = 3 Then
                ' $9003 and $9004 share one label. The counter halves are split, with H at $9005
                ' and L at $9006.
                ST4 = "IRQ-CONTROL"
            ElseIf ROM_DATA(ROMアドレス + 2) = 144 AndAlso ROM_DATA(ROMアドレス + 1) = 4 Then
                ST4 = "IRQ-CONTROL"
            ElseIf ROM_DATA(ROMアドレス + 2) = 144 AndAlso ROM_DATA(ROMアドレス + 1) = 5 Then
                ' The $9000 group ends at low 6, so $9007 and above match nothing.
                ST4 = "IRQ-COUNTER-H"
            ElseIf ROM_DATA(ROMアドレス + 2) = 144 AndAlso ROM_DATA(ROMアドレス + 1) = 6 Then
                ST4 = "IRQ-COUNTER-L"

            End If

        End If

    End Sub

End Class
