Option Explicit On
Option Strict On


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each register in this table answers at five address forms with the same low nibble:
    ''' $60n0-style $600n, $7EFn, $7F0n, $7FFn and $800n, for n from 0 to D. For example, $7FF9 and
    ''' $8009 both give MIRROR-SELECT.
    ''' </summary>
    Public Sub マッパー16()
        ' The routine only reads when index + 3 is inside the array, so the + 1 and + 2 reads
        ' below never go out of range. An array of Nothing throws here on .Length.
        If ROMアドレス >= ROM_DATA.Length - 3 Then Exit Sub
        ' The address is read as two bytes with the low byte first: ROMアドレス + 1 holds the low byte
        ' and ROMアドレス + 2 the high byte. The byte at ROMアドレス itself is never examined. No two
        ' branches share a byte pair, so the order of this If/ElseIf chain does not change which
        ' label is chosen. When nothing matches, ST4 keeps whatever it held before the call, so
        ' callers still see the earlier label.
        If (ROM_DATA(ROMアドレス + 2) = &H60 AndAlso ROM_DATA(ROMアドレス + 1) = &H0) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H7E AndAlso ROM_DATA(ROMアドレス + 1) = &HF0) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H7F AndAlso ROM_DATA(ROMアドレス + 1) = &H0) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H7F AndAlso ROM_DATA(ROMアドレス + 1) = &HF0) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H80 AndAlso ROM_DATA(ROMアドレス + 1) = &H0) Then
            ' The $00 low byte counts only under the $60, $7F and $80 high bytes, and $F0 only
            ' under $7E and $7F. A pair such as $60F0 reaches none of the forms and matches no
            ' branch at all.
            ST4 = "BANK-CHR-$0000"
        ElseIf (ROM_DATA(ROMアドレス + 2) = &H60 AndAlso ROM_DATA(ROMアドレス + 1) = &H1) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H7E AndAlso ROM_DATA(ROMアドレス + 1) = &HF1) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H7F AndAlso ROM_DATA(ROMアドレス + 1) = &H1) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H7F AndAlso ROM_DATA(ROMアドレス + 1) = &HF1) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H80 AndAlso ROM_DATA(ROMアドレス + 1) = &H1) Then
            ST4 = "BANK-CHR-$0400"
        ElseIf (ROM_DATA(ROMアドレス + 2) = &H60 AndAlso ROM_DATA(ROMアドレス + 1) = &H2) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H7E AndAlso ROM_DATA(ROMアドレス + 1) = &HF2) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H7F AndAlso ROM_DATA(ROMアドレス + 1) = &H2) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H7F AndAlso ROM_DATA(ROMアドレス + 1) = &HF2) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H80 AndAlso ROM_DATA(ROMアドレス + 1) = &H2) Then
            ST4 = "BANK-CHR-$0800"
        ElseIf (ROM_DATA(ROMアドレス + 2) = &H60 AndAlso ROM_DATA(ROMアドレス + 1) = &H3) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H7E AndAlso ROM_DATA(ROMアドレス + 1) = &HF3) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H7F AndAlso ROM_DATA(ROMアドレス + 1) = &H3) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H7F AndAlso ROM_DATA(ROMアドレス + 1) = &HF3) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H80 AndAlso ROM_DATA(ROMアドレス + 1) = &H3) Then
            ST4 = "BANK-CHR-$0C00"
        ElseIf (ROM_DATA(ROMアドレス + 2) = &H60 AndAlso ROM_DATA(ROMアドレス + 1) = &H4) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H7E AndAlso ROM_DATA(ROMアドレス + 1) = &HF4) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H7F AndAlso ROM_DATA(ROMアドレス + 1) = &H4) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H7F AndAlso ROM_DATA(ROMアドレス + 1) = &HF4) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H80 AndAlso ROM_DATA(ROMアドレス + 1) = &H4) Then
            ' Worked example: low byte $F4 with high byte $7F is $7FF4, whose low nibble 4 selects
            ' 4 * $400 = $1000, the same result as $6004, $7EF4, $7F04 or $8004.
            ST4 = "BANK-CHR-$1000"
        ElseIf (ROM_DATA(ROMアドレス + 2) = &H60 AndAlso ROM_DATA(ROMアドレス + 1) = &H5) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H7E AndAlso ROM_DATA(ROMアドレス + 1) = &HF5) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H7F AndAlso ROM_DATA(ROMアドレス + 1) = &H5) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H7F AndAlso ROM_DATA(ROMアドレス + 1) = &HF5) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H80 AndAlso ROM_DATA(ROMアドレス + 1) = &H5) Then
            ST4 = "BANK-CHR-$1400"
        ElseIf (ROM_DATA(ROMアドレス + 2) = &H60 AndAlso ROM_DATA(ROMアドレス + 1) = &H6) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H7E AndAlso ROM_DATA(ROMアドレス + 1) = &HF6) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H7F AndAlso ROM_DATA(ROMアドレス + 1) = &H6) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H7F AndAlso ROM_DATA(ROMアドレス + 1) = &HF6) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H80 AndAlso ROM_DATA(ROMアドレス + 1) = &H6) Then
            ST4 = "BANK-CHR-$1800"
        ElseIf (ROM_DATA(ROMアドレス + 2) = &H60 AndAlso ROM_DATA(ROMアドレス + 1) = &H7) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H7E AndAlso ROM_DATA(ROMアドレス + 1) = &HF7) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H7F AndAlso ROM_DATA(ROMアドレス + 1) = &H7) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H7F AndAlso ROM_DATA(ROMアドレス + 1) = &HF7) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H80 AndAlso ROM_DATA(ROMアドレス + 1) = &H7) Then
            ' Nibble 7 is the last CHR slot, and 7 * $400 = $1C00 ends the $2000-wide run that
            ' nibbles 0 to 7 cover.
            ST4 = "BANK-CHR-$1C00"

        ElseIf (ROM_DATA(ROMアドレス + 2) = &H60 AndAlso ROM_DATA(ROMアドレス + 1) = &H8) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H7E AndAlso ROM_DATA(ROMアドレス + 1) = &HF8) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H7F AndAlso ROM_DATA(ROMアドレス + 1) = &H8) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H7F AndAlso ROM_DATA(ROMアドレス + 1) = &HF8) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H80 AndAlso ROM_DATA(ROMアドレス + 1) = &H8) Then
            ' Low nibble 8 is the only PRG register in this table. Nibbles 0 to 7 above map to CHR
            ' slots at $400 steps, so nibble 5 gives 5 * $400 = $1400.
            ST4 = "BANK-PRG-$8000"
        ElseIf (ROM_DATA(ROMアドレス + 2) = &H60 AndAlso ROM_DATA(ROMアドレス + 1) = &H9) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H7E AndAlso ROM_DATA(ROMアドレス + 1) = &HF9) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H7F AndAlso ROM_DATA(ROMアドレス + 1) = &H9) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H7F AndAlso ROM_DATA(ROMアドレス + 1) = &HF9) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H80 AndAlso ROM_DATA(ROMアドレス + 1) = &H9) Then
            ' Nibble 9 is the first register past the banks. Nibbles E and F have no branch, so
            ' $800E or $7FFF leave ST4 unchanged.
            ST4 = "MIRROR-SELECT"

        ElseIf (ROM_DATA(ROMアドレス + 2) = &H60 AndAlso ROM_DATA(ROMアドレス + 1) = &HA) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H7E AndAlso ROM_DATA(ROMアドレス + 1) = &HFA) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H7F AndAlso ROM_DATA(ROMアドレス + 1) = &HA) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H7F AndAlso ROM_DATA(ROMアドレス + 1) = &HFA) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H80 AndAlso ROM_DATA(ROMアドレス + 1) = &HA) Then
            ST4 = "IRQ-CONTROL"
        ElseIf (ROM_DATA(ROMアドレス + 2) = &H60 AndAlso ROM_DATA(ROMアドレス + 1) = &HB) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H7E AndAlso ROM_DATA(ROMアドレス + 1) = &HFB) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H7F AndAlso ROM_DATA(ROMアドレス + 1) = &HB) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H7F AndAlso ROM_DATA(ROMアドレス + 1) = &HFB) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H80 AndAlso ROM_DATA(ROMアドレス + 1) = &HB) Then
            ' The IRQ counter is labelled in two halves on consecutive nibbles, B for the low half
            ' and C for the high half, so one full counter setting appears as two separately
            ' labelled addresses.
            ST4 = "IRQ-COUNTER-L"
        ElseIf (ROM_DATA(ROMアドレス + 2) = &H60 AndAlso ROM_DATA(ROMアドレス + 1) = &HC) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H7E AndAlso ROM_DATA(ROMアドレス + 1) = &HFC) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H7F AndAlso ROM_DATA(ROMアドレス + 1) = &HC) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H7F AndAlso ROM_DATA(ROMアドレス + 1) = &HFC) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H80 AndAlso ROM_DATA(ROMアドレス + 1) = &HC) Then
            ST4 = "IRQ-COUNTER-H"

        ElseIf (ROM_DATA(ROMアドレス + 2) = &H60 AndAlso ROM_DATA(ROMアドレス + 1) = &HD) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H7E AndAlso ROM_DATA(ROMアドレス + 1) = &HFD) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H7F AndAlso ROM_DATA(ROMアドレス + 1) = &HD) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H7F AndAlso ROM_DATA(ROMアドレス + 1) = &HFD) OrElse
            (ROM_DATA(ROMアドレス + 2) = &H80 AndAlso ROM_DATA(ROMアドレス + 1) = &HD) Then
            ' Nibble D closes the chain, so $600D, $7EFD, $7F0D, $7FFD and $800D all end here, and
            ' any higher nibble falls out of the chain with ST4 unchanged.
            ST4 = "EPROM-I/O PORT"
        End If
    End Sub

    ''' <summary>
    ''' Registers come in pairs of low bytes, 0/1 and 2/3, under high bytes $80 to $F0. Both writes
    ''' of a pair get the same label. Unlike the other tables, these labels carry no "$".
    ''' </summary>
    Public Sub マッパー18()
        ' As in マッパー16, leaving early here does not clear ST4, so a label written by an earlier
        ' call stays in place.
        If ROMアドレス >= ROM_DATA.Length - 3 Then Exit Sub
        ' Each matched block leaves at once with Exit Sub. Because every block tests a different
        ' high byte, the order of the blocks does not change which label wins.
        If ROM_DATA(ROMアドレス + 2) = &H80 Then
            ' Either low byte of a pair selects the same register, so $8000 and $8001 both give
            ' BANK-PRG-8000. With a high byte of $80 and any other low byte, the inner test fails
            ' and control moves on to the next block instead of leaving.
            If (ROM_DATA(ROMアドレス + 1) = &H0 OrElse ROM_DATA(ROMアドレス + 1) = &H1) Then
                ST4 = "BANK-PRG-8000"
                Exit Sub
            End If
        End If
        ' $8002 and $8003 name the second PRG slot. A low byte above 3 under $80, such as $8004,
        ' matches no block anywhere and ends the routine with ST4 unchanged.
        If ROM_DATA(ROMアドレス + 2) = &H80 Then
            If (ROM_DATA(ROMアドレス + 1) = &H2 OrElse ROM_DATA(ROMアドレス + 1) = &H3) Then
                ST4 = "BANK-PRG-A000"
                Exit Sub
            End If
        End If
        ' The third PRG slot moves up to high byte $90. PRG slots are therefore $8000 and $A000
        ' under $80, and $C000 on the first pair under $90.
        If ROM_DATA(ROMアドレス + 2) = &H90 Then
            If (ROM_DATA(ROMアドレス + 1) = &H0 OrElse ROM_DATA(ROMアドレス + 1) = &H1) Then
                ST4 = "BANK-PRG-C000"
                Exit Sub
            End If
        End If
        ' This If/ElseIf chain also holds the $A000/$A001 test. When $9002 or $9003 matches,
        ' control falls through to the blocks below, none of which can match a high byte of $90.
        If ROM_DATA(ROMアドレス + 2) = &H90 AndAlso ROM_DATA(ROMアドレス + 1) = &H2 Then
            ST4 = "SRAM-ON/OFF"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H90 AndAlso ROM_DATA(ROMアドレス + 1) = &H3 Then
            ' $9003 gets the literal label ?????, the same text that $F003 receives at the end of
            ' the routine.
            ST4 = "?????"

        ElseIf ROM_DATA(ROMアドレス + 2) = &HA0 Then
            ' CHR slots run two to each high byte from $A0 to $D0. The 0/1 pair is the even slot
            ' and the 2/3 pair the odd one, $400 apart. For $C002 the slot index is (C - A) * 2 +
            ' 1 = 5, giving 5 * $400 = $1400, which matches the label set under $C0 below.
            If (ROM_DATA(ROMアドレス + 1) = &H0 OrElse ROM_DATA(ROMアドレス + 1) = &H1) Then
                ST4 = "BANK-CHR-0000"
                Exit Sub
            End If
        End If
        If ROM_DATA(ROMアドレス + 2) = &HA0 Then
            If (ROM_DATA(ROMアドレス + 1) = &H2 OrElse ROM_DATA(ROMアドレス + 1) = &H3) Then
                ST4 = "BANK-CHR-0400"
                Exit Sub
            End If
        End If
        ' $B0 carries slot indexes 2 and 3, that is (B - A) * 2 = 2 for the 0/1 pair and 3 for the
        ' 2/3 pair, which gives 0800 and 0C00.
        If ROM_DATA(ROMアドレス + 2) = &HB0 Then
            If (ROM_DATA(ROMアドレス + 1) = &H0 OrElse ROM_DATA(ROMアドレス + 1) = &H1) Then
                ST4 = "BANK-CHR-0800"
                Exit Sub
            End If
        End If
        If ROM_DATA(ROMアドレス + 2) = &HB0 Then
            If (ROM_DATA(ROMアドレス + 1) = &H2 OrElse ROM_DATA(ROMアドレス + 1) = &H3) Then
                ST4 = "BANK-CHR-0C00"
                Exit Sub
            End If
        End If
        If ROM_DATA(ROMアドレス + 2) = &HC0 Then
            If (ROM_DATA(ROMアドレス + 1) = &H0 OrElse ROM_DATA(ROMアドレス + 1) = &H1) Then
                ST4 = "BANK-CHR-1000"
                Exit Sub
            End If
        End If
        If ROM_DATA(ROMアドレス + 2) = &HC0 Then
            If (ROM_DATA(ROMアドレス + 1) = &H2 OrElse ROM_DATA(ROMアドレス + 1) = &H3) Then
                ST4 = "BANK-CHR-1400"
                Exit Sub
            End If
        End If
        ' $D0 holds the last two CHR slots, indexes 6 and 7. Slot 7 * $400 = $1C00 ends the
        ' $2000-wide CHR range.
        If ROM_DATA(ROMアドレス + 2) = &HD0 Then
            If (ROM_DATA(ROMアドレス + 1) = &H0 OrElse ROM_DATA(ROMアドレス + 1) = &H1) Then
                ST4 = "BANK-CHR-1800"
                Exit Sub
            End If
        End If
        If ROM_DATA(ROMアドレス + 2) = &HD0 Then
            If (ROM_DATA(ROMアドレス + 1) = &H2 OrElse ROM_DATA(ROMアドレス + 1) = &H3) Then
                ST4 = "BANK-CHR-1C00"
                Exit Sub
            End If
        End If

        ' The IRQ counter halves use the same pair layout at $E0 as the CHR slots: the low half on
        ' low bytes 0/1 and the high half on 2/3.
        If ROM_DATA(ROMアドレス + 2) = &HE0 Then
            If (ROM_DATA(ROMアドレス + 1) = &H0 OrElse ROM_DATA(ROMアドレス + 1) = &H1) Then
                ST4 = "IRQ-COUNTER-L"
                Exit Sub
            End If
        End If
        If ROM_DATA(ROMアドレス + 2) = &HE0 Then
            If (ROM_DATA(ROMアドレス + 1) = &H2 OrElse ROM_DATA(ROMアドレス + 1) = &H3) Then
                ST4 = "IRQ-COUNTER-H"
                Exit Sub
            End If
        End If

        ' Low bytes 0 to 3 at $F0 each name a separate register rather than a pair.
        If ROM_DATA(ROMアドレス + 2) = &HF0 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
            ST4 = "IRQ-CONTROL1"
        ElseIf ROM_DATA(ROMアドレス + 2) = &HF0 AndAlso ROM_DATA(ROMアドレス + 1) = &H1 Then
            ST4 = "IRQ-CONTROL2"
        ElseIf ROM_DATA(ROMアドレス + 2) = &HF0 AndAlso ROM_DATA(ROMアドレス + 1) = &H2 Then
            ' Here MIRROR-SELECT sits at $F002, while マッパー16 puts it on low nibble 9.
            ST4 = "MIRROR-SELECT"
        ElseIf ROM_DATA(ROMアドレス + 2) = &HF0 AndAlso ROM_DATA(ROMアドレス + 1) = &H3 Then
            ST4 = "?????"
        End If

    End Sub

    ''' <summary>
    ''' Only low byte &amp;H00 is recognised, so $8001 gets no label. CHR slots step by 8 in the
    ''' high byte: slot = (high - $80) / 8 * $400, so $A8 gives 5 * $400 = $1400. $C0 to $D8
    ''' continue the same step as the $2000 to $2C00 labels.
    ''' </summary>
    Public Sub マッパー19()
        ' Every branch below also requires a low byte of $00, so the high byte alone picks the
        ' register. $A801, for instance, falls through the whole chain and leaves ST4 unchanged.
        If ROMアドレス >= ROM_DATA.Length - 3 Then Exit Sub
        If ROM_DATA(ROMアドレス + 2) = &H80 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
            ST4 = "BANK-CHR-$0000"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H88 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
            ST4 = "BANK-CHR-$0400"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H90 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
            ST4 = "BANK-CHR-$0800"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H98 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
            ST4 = "BANK-CHR-$0C00"
        ElseIf ROM_DATA(ROMアドレス + 2) = &HA0 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
            ST4 = "BANK-CHR-$1000"
        ElseIf ROM_DATA(ROMアドレス + 2) = &HA8 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
            ST4 = "BANK-CHR-$1400"
        ElseIf ROM_DATA(ROMアドレス + 2) = &HB0 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
            ST4 = "BANK-CHR-$1800"
        ElseIf ROM_DATA(ROMアドレス + 2) = &HB8 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
            ST4 = "BANK-CHR-$1C00"
        ElseIf ROM_DATA(ROMアドレス + 2) = &HC0 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
            ST4 = "BANK-SRAM-$2000"
        ElseIf ROM_DATA(ROMアドレス + 2) = &HC8 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
            ST4 = "BANK-SRAM-$2400"
        ElseIf ROM_DATA(ROMアドレス + 2) = &HD0 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
            ST4 = "BANK-SRAM-$2800"
        ElseIf ROM_DATA(ROMアドレス + 2) = &HD8 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
            ST4 = "BANK-SRAM-$2C00"
        ElseIf ROM_DATA(ROMアドレス + 2) = &HE0 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
            ' PRG slots also step by 8 in the high byte, but by $2000 in the label. For $E8 this
            ' gives (E8 - E0) / 8 * $2000 + $8000 = $A000, and $F0 gives $C000.
            ST4 = "BANK-PRG-$8000"
        ElseIf ROM_DATA(ROMアドレス + 2) = &HE8 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
            ST4 = "BANK-PRG-$A000"
        ElseIf ROM_DATA(ROMアドレス + 2) = &HF0 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
            ST4 = "BANK-PRG-$C000"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H50 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
            ' The high bytes $48, $50 and $58 are below $80, so these sound and IRQ labels are
            ' matched at addresses under $8000, unlike every bank register in this table.
            ST4 = "IRQ-COUNTER-L"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H58 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
            ST4 = "IRQ-COUNTER-H"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H48 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
            ST4 = "SOUND-DATA"
        ElseIf ROM_DATA(ROMアドレス + 2) = &HF8 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
            ' $F8 is tested after $F0. The two high bytes differ, so the order cannot send $F800
            ' into the BANK-PRG-$C000 branch.
            ST4 = "SOUND-ADDRESS"
        End If
    End Sub

    ''' <summary>
    ''' Two address-line wirings are accepted side by side. Register offsets 1, 2 and 3 appear as
    ''' low bytes 2/4/6 in one and 40/80/C0 in the other. The 0 offset is shared by both.
    ''' </summary>
    Public Sub マッパー21()
        If ROMアドレス >= ROM_DATA.Length - 3 Then Exit Sub
        'VRC4_A0=0 VRC4a_A1=1

        If ROM_DATA(ROMアドレス + 2) = &H80 AndAlso ((ROM_DATA(ROMアドレス + 1) >= &H0 AndAlso ROM_DATA(ROMアドレス + 1) <= &H6) OrElse ROM_DATA(ROMアドレス + 1) = &H40 OrElse ROM_DATA(ROMアドレス + 1) = &H80 OrElse ROM_DATA(ROMアドレス + 1) = &HC0) Then
            ' Under $80, any low byte from $00 to $06, odd values included, and also $40, $80 or
            ' $C0, gives this one label. That makes ten accepted low bytes for a single register.
            ST4 = "BANK-PRG-$8000"
        ElseIf ROM_DATA(ROMアドレス + 2) = &H90 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
            ' Only low byte $00 under $90 is MIRROR-SELECT. $9006 and $90C0, the fourth offset in
            ' each wiring, have no branch and leave ST4 unchanged.
            ST4 = "MIRROR-SELECT"
        ElseIf (ROM_DATA(ROMアドレス + 2) = &H90 AndAlso (ROM_DATA(ROMアドレス + 1) = &H2 OrElse ROM_DATA(ROMアドレス + 1) = &H40)) OrElse
               (ROM_DATA(ROMアドレス + 2) = &H90 AndAlso (ROM_DATA(ROMアドレス + 1) = &H4 OrElse ROM_DATA(ROMアドレス + 1) = &H80)) Then
            ' Offsets 1 and 2 of the $90 group both give PRG Swap Mode, in both wirings: $9002,
            ' $9040, $9004 and $9080.
            ST4 = "PRG Swap Mode"
        ElseIf ROM_DATA(ROMアドレス + 2) = &HA0 AndAlso ((ROM_DATA(ROMアドレス + 1) >= &H0 AndAlso ROM_DATA(ROMアドレス + 1) <= &H6) OrElse ROM_DATA(ROMアドレス + 1) = &H40 OrElse ROM_DATA(ROMアドレス + 1) = &H80 OrElse ROM_DATA(ROMアドレス + 1) = &HC0) Then
            ' $A0 takes the same ten low bytes as $80, so $A005 and $A0C0 both give
            ' BANK-PRG-$A000.
            ST4 = "BANK-PRG-$A000"
        ElseIf ROM_DATA(ROMアドレス + 2) = &HB0 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
            ' For high bytes $B0 to $E0, the four offsets map to two CHR slots, each split into -L
            ' and -H halves: offsets 0 and 1 form the first slot, offsets 2 and 3 the second. The
            ' slot address is (high - $B0) / $10 * $800, plus $400 for offsets 2 and 3. So $D080,
            ' which is offset 2, gives $1000 + $400 = $1400-L. Odd low bytes such as $B001 match
            ' nothing here, unlike under $80 and $A0.
            ST4 = "BANK-C-$0000-L"
        ElseIf ROM_DATA(ROMアドレス + 2) = &HB0 AndAlso (ROM_DATA(ROMアドレス + 1) = &H2 OrElse ROM_DATA(ROMアドレス + 1) = &H40) Then
            ST4 = "BANK-C-$0000-H"
        ElseIf ROM_DATA(ROMアドレス + 2) = &HB0 AndAlso (ROM_DATA(ROMアドレス + 1) = &H4 OrElse ROM_DATA(ROMアドレス + 1) = &H80) Then
            ST4 = "BANK-C-$0400-L"
        ElseIf ROM_DATA(ROMアドレス + 2) = &HB0 AndAlso (ROM_DATA(ROMアドレス + 1) = &H6 OrElse ROM_DATA(ROMアドレス + 1) = &HC0) Then
            ST4 = "BANK-C-$0400-H"
        ElseIf ROM_DATA(ROMアドレス + 2) = &HC0 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
            ST4 = "BANK-C-$0800-L"
        ElseIf ROM_DATA(ROMアドレス + 2) = &HC0 AndAlso (ROM_DATA(ROMアドレス + 1) = &H2 OrElse ROM_DATA(ROMアドレス + 1) = &H40) Then
            ST4 = "BANK-C-$0800-H"
        ElseIf ROM_DATA(ROMアドレス + 2) = &HC0 AndAlso (ROM_DATA(ROMアドレス + 1) = &H4 OrElse ROM_DATA(ROMアドレス + 1) = &H80) Then
            ST4 = "BANK-C-$0C00-L"
        ElseIf ROM_DATA(ROMアドレス + 2) = &HC0 AndAlso (ROM_DATA(ROMアドレス + 1) = &H6 OrElse ROM_DATA(ROMアドレス + 1) = &HC0) Then
            ST4 = "BANK-C-$0C00-H"
        ElseIf ROM_DATA(ROMアドレス + 2) = &HD0 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
            ST4 = "BANK-C-$1000-L"
        ElseIf ROM_DATA(ROMアドレス + 2) = &HD0 AndAlso (ROM_DATA(ROMアドレス + 1) = &H2 OrElse ROM_DATA(ROMアドレス + 1) = &H40) Then
            ST4 = "BANK-C-$1000-H"
        ElseIf ROM_DATA(ROMアドレス + 2) = &HD0 AndAlso (ROM_DATA(ROMアドレス + 1) = &H4 OrElse ROM_DATA(ROMアドレス + 1) = &H80) Then
            ST4 = "BANK-C-$1400-L"
        ElseIf ROM_DATA(ROMアドレス + 2) = &HD0 AndAlso (ROM_DATA(ROMアドレス + 1) = &H6 OrElse ROM_DATA(ROMアドレス + 1) = &HC0) Then
            ST4 = "BANK-C-$1400-H"
        ElseIf ROM_DATA(ROMアドレス + 2) = &HE0 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
            ST4 = "BANK-C-$1800-L"
        ElseIf ROM_DATA(ROMアドレス + 2) = &HE0 AndAlso (ROM_DATA(ROMアドレス + 1) = &H2 OrElse ROM_DATA(ROMアドレス + 1) = &H40) Then
            ST4 = "BANK-C-$1800-H"
        ElseIf ROM_DATA(ROMアドレス + 2) = &HE0 AndAlso (ROM_DATA(ROMアドレス + 1) = &H4 OrElse ROM_DATA(ROMアドレス + 1) = &H80) Then
            ST4 = "BANK-C-$1C00-L"
        ElseIf ROM_DATA(ROMアドレス + 2) = &HE0 AndAlso (ROM_DATA(ROMアドレス + 1) = &H6 OrElse ROM_DATA(ROMアドレス + 1) = &HC0) Then
            ST4 = "BANK-C-$1C00-H"


        ElseIf ROM_DATA(ROMアドレス + 2) = &HF0 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
            ' $F0 uses the same four-offset layout. Offsets 0 and 1 are the low and high halves of
            ' the IRQ latch, offset 2 is the control register and offset 3 is the acknowledge
            ' register.
            ST4 = "IRQ Latch-L"
        ElseIf ROM_DATA(ROMアドレス + 2) = &HF0 AndAlso (ROM_DATA(ROMアドレス + 1) = &H2 OrElse ROM_DATA(ROMアドレス + 1) = &H40) Then
            ST4 = "IRQ Latch-H"

        ElseIf ROM_DATA(ROMアドレス + 2) = &HF0 AndAlso (ROM_DATA(ROMアドレス + 1) = &H4 OrElse ROM_DATA(ROMアドレス + 1) = &H80) Then
            ST4 = "IRQ-CONTROL"
        ElseIf ROM_DATA(ROMアドレス + 2) = &HF0 AndAlso (ROM_DATA(ROMアドレス + 1) = &H6 OrElse ROM_DATA(ROMアドレス + 1) = &HC0) Then
            ST4 = "IRQ Acknowledge"
        End If
    End Sub


End Class
