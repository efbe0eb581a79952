' Labels a position in ROM_DATA by the address its instruction writes to. Each method reads
' ROM_DATA(ROMアドレス + 1) as the low byte and ROM_DATA(ROMアドレス + 2) as the high byte of that
' address; for example, bytes 00 80 give $8000. If the address falls in one of the method's fixed
' register addresses or ranges, the method stores a text label in ST4. All methods share the
' form's ROMアドレス, ROM_DATA and ST4: the caller sets ROMアドレス, calls one method, then reads ST4,
' which keeps its previous value when nothing matches. マッパー69, マッパー76 and マッパー88 also look back up
' to four bytes for an immediate load, whose value picks the label for a $8000 write.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each register is matched by two high bytes, ending in 8 or F, such as $F800 or $FF00 for the
    ''' PRG bank. Every match also needs low byte $00; Exit Sub stops at the first match.
    ''' </summary>
    Public Sub マッパー67()
        ' The guard keeps the reads at + 1 and + 2 inside the array. With a 16-byte ROM_DATA, only
        ' positions 0 to 12 pass; every other position leaves ST4 untouched.
        If ROMアドレス < ROM_DATA.Length - 3 Then
            If ROM_DATA(ROMアドレス + 2) = &HF8 OrElse ROM_DATA(ROMアドレス + 2) = &HFF Then
                If ROM_DATA(ROMアドレス + 1) = &H0 Then
                    ST4 = "BANK-PRG-$8000"
                    Exit Sub
                End If
            End If
            ' Since each If tests a different high byte, at most one of these blocks can match a
            ' given position.
            If ROM_DATA(ROMアドレス + 2) = &H88 OrElse ROM_DATA(ROMアドレス + 2) = &H8F Then
                If ROM_DATA(ROMアドレス + 1) = &H0 Then
                    ST4 = "BANK-CHR-$0000"
                    Exit Sub
                End If
            End If
            If ROM_DATA(ROMアドレス + 2) = &H98 OrElse ROM_DATA(ROMアドレス + 2) = &H9F Then
                If ROM_DATA(ROMアドレス + 1) = &H0 Then
                    ST4 = "BANK-CHR-$0800"
                    Exit Sub
                End If
            End If
            If ROM_DATA(ROMアドレス + 2) = &HA8 OrElse ROM_DATA(ROMアドレス + 2) = &HAF Then
                If ROM_DATA(ROMアドレス + 1) = &H0 Then
                    ST4 = "BANK-CHR-$1000"
                    Exit Sub
                End If
            End If
            If ROM_DATA(ROMアドレス + 2) = &HB8 OrElse ROM_DATA(ROMアドレス + 2) = &HBF Then
                If ROM_DATA(ROMアドレス + 1) = &H0 Then
                    ST4 = "BANK-CHR-$1800"
                    Exit Sub
                End If
            End If
            ' $8000 needs both bytes to match in one test. In the ElseIf chain below, the high
            ' byte alone picks the branch, so $C810 enters the IRQ-COUNTER branch, fails the
            ' low-byte test and sets nothing.
            If ROM_DATA(ROMアドレス + 2) = &H80 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
                ST4 = "IRQ"
            ElseIf ROM_DATA(ROMアドレス + 2) = &HC8 OrElse ROM_DATA(ROMアドレス + 2) = &HCF Then
                If ROM_DATA(ROMアドレス + 1) = &H0 Then
                    ST4 = "IRQ-COUNTER"
                    Exit Sub
                End If
            ElseIf ROM_DATA(ROMアドレス + 2) = &HD8 OrElse ROM_DATA(ROMアドレス + 2) = &HDF Then
                If ROM_DATA(ROMアドレス + 1) = &H0 Then
                    ST4 = "IRQ-CONTROL"
                    Exit Sub
                End If
            ElseIf ROM_DATA(ROMアドレス + 2) = &HE8 OrElse ROM_DATA(ROMアドレス + 2) = &HEF Then
                If ROM_DATA(ROMアドレス + 1) = &H0 Then
                    ST4 = "MIRROR-SELECT"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' One register per 4 KB step of the high byte, from $8000 to $F000, each with low byte $00.
    ''' Since every branch compares exact values, the order of the branches does not change the
    ''' result.
    ''' </summary>
    Public Sub マッパー68()
        If ROMアドレス < ROM_DATA.Length - 3 Then
            If ROM_DATA(ROMアドレス + 2) = &HF0 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
                ST4 = "BANK-PRG-$8000"
            ElseIf ROM_DATA(ROMアドレス + 2) = &H80 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
                ST4 = "BANK-CHR-$0000"
            ElseIf ROM_DATA(ROMアドレス + 2) = &H90 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
                ST4 = "BANK-CHR-$0800"
            ElseIf ROM_DATA(ROMアドレス + 2) = &HA0 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
                ST4 = "BANK-CHR-$1000"
            ElseIf ROM_DATA(ROMアドレス + 2) = &HB0 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
                ST4 = "BANK-CHR-$1800"
            ElseIf ROM_DATA(ROMアドレス + 2) = &HC0 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
                ST4 = "BANK-CHR-BLK0"
            ElseIf ROM_DATA(ROMアドレス + 2) = &HD0 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
                ST4 = "BANK-CHR-BLK1"
            ElseIf ROM_DATA(ROMアドレス + 2) = &HE0 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
                ST4 = "MIRROR-SELECT"
            End If
        End If
    End Sub

    ''' <summary>
    ''' A write to $8000 alone does not show which register is meant, so this method finds the value
    ''' loaded just before the store. The low nibble of that value picks one of sixteen labels.
    ''' </summary>
    Public Sub マッパー69()
        If ROMアドレス < ROM_DATA.Length - 3 Then
            If ROM_DATA(ROMアドレス + 2) = &H80 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
                ' The opcode at ROMアドレス must pair with an immediate load ($A0 with $8C or $99, $A9
                ' with $8D or $9D, $A2 with $8E). The load can sit 2 bytes back (directly before)
                ' or 4 bytes back (one two-byte instruction in between). These reads go backward
                ' from ROMアドレス.
                If ((ROM_DATA(ROMアドレス) = &H8C OrElse ROM_DATA(ROMアドレス) = &H99) AndAlso (ROM_DATA(ROMアドレス - 2) = &HA0 OrElse ROM_DATA(ROMアドレス - 4) = &HA0)) OrElse _
                         ((ROM_DATA(ROMアドレス) = &H8D OrElse ROM_DATA(ROMアドレス) = &H9D) AndAlso (ROM_DATA(ROMアドレス - 2) = &HA9 OrElse ROM_DATA(ROMアドレス - 4) = &HA9)) OrElse _
                                  (ROM_DATA(ROMアドレス) = &H8E AndAlso (ROM_DATA(ROMアドレス - 2) = &HA2 OrElse ROM_DATA(ROMアドレス - 4) = &HA2)) Then

                    ' The inner tests repeat the outer ones split by distance, so at least one
                    ' assignment below always runs and BANK命令ADR is not empty when Substring is
                    ' called.
                    Dim BANK命令ADR As String = ""
                    ' A load four bytes back has its operand at ROMアドレス - 3. In VB, AndAlso binds
                    ' tighter than OrElse, so the unparenthesised last clause groups as intended.
                    If ((ROM_DATA(ROMアドレス) = &H8C OrElse ROM_DATA(ROMアドレス) = &H99) AndAlso ROM_DATA(ROMアドレス - 4) = &HA0) OrElse _
                       ((ROM_DATA(ROMアドレス) = &H8D OrElse ROM_DATA(ROMアドレス) = &H9D) AndAlso ROM_DATA(ROMアドレス - 4) = &HA9) OrElse _
                                ROM_DATA(ROMアドレス) = &H8E AndAlso ROM_DATA(ROMアドレス - 4) = &HA2 Then
                        ' Convert.ToString(value, 2) drops leading zeros (5 gives "101"), so
                        ' PadLeft restores eight digits and the fixed Substring offsets below
                        ' always land on the same bits.
                        BANK命令ADR = Convert.ToString(ROM_DATA(ROMアドレス - 3), 2).PadLeft(8, "0"c)
                    End If
                    ' This test runs second, so when both distances hold a matching load, the
                    ' nearer operand at ROMアドレス - 1 overwrites the farther one.
                    If ((ROM_DATA(ROMアドレス) = &H8C OrElse ROM_DATA(ROMアドレス) = &H99) AndAlso ROM_DATA(ROMアドレス - 2) = &HA0) OrElse _
                       ((ROM_DATA(ROMアドレス) = &H8D OrElse ROM_DATA(ROMアドレス) = &H9D) AndAlso ROM_DATA(ROMアドレス - 2) = &HA9) OrElse _
                                ROM_DATA(ROMアドレス) = &H8E AndAlso ROM_DATA(ROMアドレス - 2) = &HA2 Then
                        BANK命令ADR = Convert.ToString(ROM_DATA(ROMアドレス - 1), 2).PadLeft(8, "0"c)
                    End If

                    ' The last four of the eight characters are the low nibble. Operand $0A gives
                    ' "00001010", then "1010", then 10, then "BANK-PRG-$A000". The high nibble is
                    ' ignored, so $1A gives the same label.
                    Dim BASHO As String = BANK命令ADR.Substring(4, 4)
                    ' The result is always 0 to 15 and each value has a branch below, so ST4 is
                    ' always set on this path.
                    Dim BANK_KAISOU As Integer = Convert.ToInt32(BASHO, 2)
                    If BANK_KAISOU = &H0 Then
                        ST4 = "BANK-CHR-$0000"
                    ElseIf BANK_KAISOU = &H1 Then
                        ST4 = "BANK-CHR-$0400"
                    ElseIf BANK_KAISOU = &H2 Then
                        ST4 = "BANK-CHR-$0800"
                    ElseIf BANK_KAISOU = &H3 Then
                        ST4 = "BANK-CHR-$0C00"
                    ElseIf BANK_KAISOU = &H4 Then
                        ST4 = "BANK-CHR-$1000"
                    ElseIf BANK_KAISOU = &H5 Then
                        ST4 = "BANK-CHR-$1400"
                    ElseIf BANK_KAISOU = &H6 Then
                        ST4 = "BANK-CHR-$1800"
                    ElseIf BANK_KAISOU = &H7 Then
                        ST4 = "BANK-CHR-$1C00"
                    ElseIf BANK_KAISOU = &H8 Then
                        ST4 = "BANK-PRG-$6000"
                    ElseIf BANK_KAISOU = &H9 Then
                        ST4 = "BANK-PRG-$8000"
                    ElseIf BANK_KAISOU = &HA Then
                        ST4 = "BANK-PRG-$A000"
                    ElseIf BANK_KAISOU = &HB Then
                        ST4 = "BANK-PRG-$C000"
                    ElseIf BANK_KAISOU = &HC Then
                        ST4 = "MIRROR-SELECT"
                    ElseIf BANK_KAISOU = &HD Then
                        ST4 = "IRQ-CONTROL"
                    ElseIf BANK_KAISOU = &HE Then
                        ST4 = "IRQ-COUNTER-L"
                    ElseIf BANK_KAISOU = &HF Then
                        ST4 = "IRQ-COUNTER-H"
                    End If
                Else
                    ' A $8000 store with no matching load found before it still gets a generic
                    ' label.
                    ST4 = "BANK/M/IRQ-CNT"
                End If
            ElseIf ROM_DATA(ROMアドレス + 2) = &HA0 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
                ST4 = "BANK/M/IRQ-No"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any address from $C000 to $CFFF matches, whatever the low byte; the opcode is not examined.
    ''' </summary>
    Public Sub マッパー72()
        If ROMアドレス < ROM_DATA.Length - 3 Then
            If ROM_DATA(ROMアドレス + 2) >= &HC0 AndAlso ROM_DATA(ROMアドレス + 2) <= &HCF Then
                ST4 = "BANK-CONTROL"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Registers at $8000 to $D000 and at $F000, each with low byte $00. $E000 has no branch, so a
    ''' write there leaves ST4 as it was.
    ''' </summary>
    Public Sub マッパー73()
        If ROMアドレス < ROM_DATA.Length - 3 Then
            If ROM_DATA(ROMアドレス + 2) = &H80 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
                ST4 = "IRQ-RELOAD1"
            ElseIf ROM_DATA(ROMアドレス + 2) = &H90 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
                ST4 = "IRQ-RELOAD2"
            ElseIf ROM_DATA(ROMアドレス + 2) = &HA0 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
                ST4 = "IRQ-RELOAD3"
            ElseIf ROM_DATA(ROMアドレス + 2) = &HB0 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
                ST4 = "IRQ-RELOAD4"
            ElseIf ROM_DATA(ROMアドレス + 2) = &HC0 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
                ST4 = "IRQ-CONTROL"
            ElseIf ROM_DATA(ROMアドレス + 2) = &HD0 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
                ST4 = "IRQ Acknowledge"
            ElseIf ROM_DATA(ROMアドレス + 2) = &HF0 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
                ST4 = "BANK-PRG-$8000"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Six fixed addresses, each with low byte $00. $B000 and $D000 have no branch and set nothing.
    ''' </summary>
    Public Sub マッパー75()
        If ROMアドレス < ROM_DATA.Length - 3 Then
            If ROM_DATA(ROMアドレス + 2) = &H80 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
                ST4 = "BANK-PRG-$8000"
            ElseIf ROM_DATA(ROMアドレス + 2) = &HA0 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
                ST4 = "BANK-PRG-$A000"
            ElseIf ROM_DATA(ROMアドレス + 2) = &HC0 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
                ST4 = "BANK-PRG-$C000"
            ElseIf ROM_DATA(ROMアドレス + 2) = &H90 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
                ST4 = "BANK-CHR-CNT"
            ElseIf ROM_DATA(ROMアドレス + 2) = &HE0 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
                ST4 = "BANK-CHR-$0000"
            ElseIf ROM_DATA(ROMアドレス + 2) = &HF0 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
                ST4 = "BANK-CHR-$1000"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same look-back as マッパー69, but only the low three bits of the loaded value count. The
    ''' separate branch below handles writes to $8001.
    ''' </summary>
    Public Sub マッパー76()
        If ROMアドレス < ROM_DATA.Length - 3 Then
            If ROM_DATA(ROMアドレス + 2) = &H80 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
                If ((ROM_DATA(ROMアドレス) = &H8C OrElse ROM_DATA(ROMアドレス) = &H99) AndAlso (ROM_DATA(ROMアドレス - 2) = &HA0 OrElse ROM_DATA(ROMアドレス - 4) = &HA0)) OrElse _
                         ((ROM_DATA(ROMアドレス) = &H8D OrElse ROM_DATA(ROMアドレス) = &H9D) AndAlso (ROM_DATA(ROMアドレス - 2) = &HA9 OrElse ROM_DATA(ROMアドレス - 4) = &HA9)) OrElse _
                                  (ROM_DATA(ROMアドレス) = &H8E AndAlso (ROM_DATA(ROMアドレス - 2) = &HA2 OrElse ROM_DATA(ROMアドレス - 4) = &HA2)) Then

                    Dim BANK命令ADR As String = ""
                    If ((ROM_DATA(ROMアドレス) = &H8C OrElse ROM_DATA(ROMアドレス) = &H99) AndAlso ROM_DATA(ROMアドレス - 4) = &HA0) OrElse _
                       ((ROM_DATA(ROMアドレス) = &H8D OrElse ROM_DATA(ROMアドレス) = &H9D) AndAlso ROM_DATA(ROMアドレス - 4) = &HA9) OrElse _
                                ROM_DATA(ROMアドレス) = &H8E AndAlso ROM_DATA(ROMアドレス - 4) = &HA2 Then
                        ' The load four bytes back has its operand at ROMアドレス - 3. It is padded to
                        ' eight binary digits, as in マッパー69.
                        BANK命令ADR = Convert.ToString(ROM_DATA(ROMアドレス - 3), 2).PadLeft(8, "0"c)
                    End If
                    If ((ROM_DATA(ROMアドレス) = &H8C OrElse ROM_DATA(ROMアドレス) = &H99) AndAlso ROM_DATA(ROMアドレス - 2) = &HA0) OrElse _
                       ((ROM_DATA(ROMアドレス) = &H8D OrElse ROM_DATA(ROMアドレス) = &H9D) AndAlso ROM_DATA(ROMアドレス - 2) = &HA9) OrElse _
                                ROM_DATA(ROMアドレス) = &H8E AndAlso ROM_DATA(ROMアドレス - 2) = &HA2 Then
                        ' Runs second, so a load directly before the store takes precedence over
                        ' one four bytes back.
                        BANK命令ADR = Convert.ToString(ROM_DATA(ROMアドレス - 1), 2).PadLeft(8, "0"c)
                    End If

                    ' Substring(5, 3) keeps bits 2 to 0. Operand $86 gives "10000110", then "110",
                    ' then 6, then "BANK-PRG-$8000". Values 0 and 1 get "?????".
                    Dim BASHO As String = BANK命令ADR.Substring(5, 3)
                    Dim BANK_KAISOU As Integer = Convert.ToInt32(BASHO, 2)
                    If BANK_KAISOU = &H0 Then
                        ST4 = "?????"
                    ElseIf BANK_KAISOU = &H1 Then
                        ST4 = "?????"
                    ElseIf BANK_KAISOU = &H2 Then
                        ST4 = "BANK-CHR-$0000"
                    ElseIf BANK_KAISOU = &H3 Then
                        ST4 = "BANK-CHR-$0800"
                    ElseIf BANK_KAISOU = &H4 Then
                        ST4 = "BANK-CHR-$1000"
                    ElseIf BANK_KAISOU = &H5 Then
                        ST4 = "BANK-CHR-$1800"
                    ElseIf BANK_KAISOU = &H6 Then
                        ST4 = "BANK-PRG-$8000"
                    ElseIf BANK_KAISOU = &H7 Then
                        ST4 = "BANK-PRG-$A000"
                    End If
                Else
                    ' The fallback when no matching immediate load precedes the $8000 store.
                    ST4 = "BANK-CONTROL"
                End If
            ElseIf ROM_DATA(ROMアドレス + 2) = &H80 AndAlso ROM_DATA(ROMアドレス + 1) = &H1 Then
                ST4 = "BANK-No"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only the four addresses $FC84 to $FC87 match.
    ''' </summary>
    Public Sub マッパー77()
        If ROMアドレス < ROM_DATA.Length - 3 Then
            ' Both bounds are checked on the low byte, with the high byte fixed at $FC.
            If ROM_DATA(ROMアドレス + 2) = &HFC AndAlso ROM_DATA(ROMアドレス + 1) >= &H84 AndAlso ROM_DATA(ROMアドレス + 1) <= &H87 Then
                ST4 = "BANK-CONTROL"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each of the sixteen addresses $7EF0 to $7EFF has its own branch. Pairs such as $7EF6/$7EF7
    ''' and $7EFA/$7EFB share a label, so the label alone does not show which address of the pair
    ''' was written.
    ''' </summary>
    Public Sub マッパー80()
        If ROMアドレス < ROM_DATA.Length - 3 Then
            ' The high byte is tested in every branch, so anything outside $7EF0 to $7EFF falls
            ' through and leaves ST4 unchanged.
            If ROM_DATA(ROMアドレス + 2) = &H7E AndAlso ROM_DATA(ROMアドレス + 1) = &HF0 Then
                ST4 = "BANK-CHR-$0000"
            ElseIf ROM_DATA(ROMアドレス + 2) = &H7E AndAlso ROM_DATA(ROMアドレス + 1) = &HF1 Then
                ST4 = "BANK-CHR-$0800"
            ElseIf ROM_DATA(ROMアドレス + 2) = &H7E AndAlso ROM_DATA(ROMアドレス + 1) = &HF2 Then
                ST4 = "BANK-CHR-$1000"
            ElseIf ROM_DATA(ROMアドレス + 2) = &H7E AndAlso ROM_DATA(ROMアドレス + 1) = &HF3 Then
                ST4 = "BANK-CHR-$1400"
            ElseIf ROM_DATA(ROMアドレス + 2) = &H7E AndAlso ROM_DATA(ROMアドレス + 1) = &HF4 Then
                ST4 = "BANK-CHR-$1800"
            ElseIf ROM_DATA(ROMアドレス + 2) = &H7E AndAlso ROM_DATA(ROMアドレス + 1) = &HF5 Then
                ST4 = "BANK-CHR-$1C00"
            ElseIf ROM_DATA(ROMアドレス + 2) = &H7E AndAlso ROM_DATA(ROMアドレス + 1) = &HF6 Then
                ST4 = "MIRROR-SELLCT"
            ElseIf ROM_DATA(ROMアドレス + 2) = &H7E AndAlso ROM_DATA(ROMアドレス + 1) = &HF7 Then
                ST4 = "MIRROR-SELLCT"
            ElseIf ROM_DATA(ROMアドレス + 2) = &H7E AndAlso ROM_DATA(ROMアドレス + 1) = &HF8 Then
                ST4 = "SRAM-ON/OFF"
            ElseIf ROM_DATA(ROMアドレス + 2) = &H7E AndAlso ROM_DATA(ROMアドレス + 1) = &HF9 Then
                ST4 = "SRAM-ON/OFF"
            ElseIf ROM_DATA(ROMアドレス + 2) = &H7E AndAlso ROM_DATA(ROMアドレス + 1) = &HFA Then
                ST4 = "BANK-PRG-$8000"
            ElseIf ROM_DATA(ROMアドレス + 2) = &H7E AndAlso ROM_DATA(ROMアドレス + 1) = &HFB Then
                ST4 = "BANK-PRG-$8000"
            ElseIf ROM_DATA(ROMアドレス + 2) = &H7E AndAlso ROM_DATA(ROMアドレス + 1) = &HFC Then
                ST4 = "BANK-PRG-$A000"
            ElseIf ROM_DATA(ROMアドレス + 2) = &H7E AndAlso ROM_DATA(ROMアドレス + 1) = &HFD Then
                ST4 = "BANK-PRG-$A000"
            ElseIf ROM_DATA(ROMアドレス + 2) = &H7E AndAlso ROM_DATA(ROMアドレス + 1) = &HFE Then
                ST4 = "BANK-PRG-$C000"
            ElseIf ROM_DATA(ROMアドレス + 2) = &H7E AndAlso ROM_DATA(ROMアドレス + 1) = &HFF Then
                ST4 = "BANK-PRG-$C000"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same sixteen addresses as マッパー80, but every address gets a different label.
    ''' </summary>
    Public Sub マッパー82()
        If ROMアドレス < ROM_DATA.Length - 3 Then
            If ROM_DATA(ROMアドレス + 2) = &H7E AndAlso ROM_DATA(ROMアドレス + 1) = &HF0 Then
                ST4 = "BANK-CHR-$0000"
            ElseIf ROM_DATA(ROMアドレス + 2) = &H7E AndAlso ROM_DATA(ROMアドレス + 1) = &HF1 Then
                ST4 = "BANK-CHR-$0800"
            ElseIf ROM_DATA(ROMアドレス + 2) = &H7E AndAlso ROM_DATA(ROMアドレス + 1) = &HF2 Then
                ST4 = "BANK-CHR-$1000"
            ElseIf ROM_DATA(ROMアドレス + 2) = &H7E AndAlso ROM_DATA(ROMアドレス + 1) = &HF3 Then
                ST4 = "BANK-CHR-$1400"
            ElseIf ROM_DATA(ROMアドレス + 2) = &H7E AndAlso ROM_DATA(ROMアドレス + 1) = &HF4 Then
                ST4 = "BANK-CHR-$1800"
            ElseIf ROM_DATA(ROMアドレス + 2) = &H7E AndAlso ROM_DATA(ROMアドレス + 1) = &HF5 Then
                ST4 = "BANK-CHR-$1C00"
            ElseIf ROM_DATA(ROMアドレス + 2) = &H7E AndAlso ROM_DATA(ROMアドレス + 1) = &HF6 Then
                ST4 = "SWAP-CHR"
            ElseIf ROM_DATA(ROMアドレス + 2) = &H7E AndAlso ROM_DATA(ROMアドレス + 1) = &HF7 Then
                ST4 = "SRAM-$6000"
            ElseIf ROM_DATA(ROMアドレス + 2) = &H7E AndAlso ROM_DATA(ROMアドレス + 1) = &HF8 Then
                ST4 = "SRAM-$6800"
            ElseIf ROM_DATA(ROMアドレス + 2) = &H7E AndAlso ROM_DATA(ROMアドレス + 1) = &HF9 Then
                ST4 = "SRAM-$7000"
            ElseIf ROM_DATA(ROMアドレス + 2) = &H7E AndAlso ROM_DATA(ROMアドレス + 1) = &HFA Then
                ST4 = "BANK-PRG-$8000"
            ElseIf ROM_DATA(ROMアドレス + 2) = &H7E AndAlso ROM_DATA(ROMアドレス + 1) = &HFB Then
                ST4 = "BANK-PRG-$A000"
            ElseIf ROM_DATA(ROMアドレス + 2) = &H7E AndAlso ROM_DATA(ROMアドレス + 1) = &HFC Then
                ST4 = "BANK-PRG-$C000"
            ElseIf ROM_DATA(ROMアドレス + 2) = &H7E AndAlso ROM_DATA(ROMアドレス + 1) = &HFD Then
                ST4 = "SRAM4"
            ElseIf ROM_DATA(ROMアドレス + 2) = &H7E AndAlso ROM_DATA(ROMアドレス + 1) = &HFE Then
                ST4 = "SRAM5"
            ElseIf ROM_DATA(ROMアドレス + 2) = &H7E AndAlso ROM_DATA(ROMアドレス + 1) = &HFF Then
                ST4 = "SRAM6"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Most high bytes here name two registers, told apart by the low byte: $00 for one, $08 or $10
    ''' for the other. For example, $A000 gives "BANK-CHR-$0000", while $A008 or $A010 gives
    ''' "BANK-CHR-$0400".
    ''' </summary>
    Public Sub マッパー85()
        If ROMアドレス < ROM_DATA.Length - 3 Then
            If ROM_DATA(ROMアドレス + 2) = &H80 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
                ST4 = "BANK-PRG-$8000"
            ElseIf ROM_DATA(ROMアドレス + 2) = &H80 AndAlso (ROM_DATA(ROMアドレス + 1) = &H8 OrElse ROM_DATA(ROMアドレス + 1) = &H10) Then
                ST4 = "BANK-PRG-$A000"
            ElseIf ROM_DATA(ROMアドレス + 2) = &H90 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
                ST4 = "BANK-PRG-$C000"
            ElseIf ROM_DATA(ROMアドレス + 2) = &HA0 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
                ST4 = "BANK-CHR-$0000"
            ElseIf ROM_DATA(ROMアドレス + 2) = &HA0 AndAlso (ROM_DATA(ROMアドレス + 1) = &H8 OrElse ROM_DATA(ROMアドレス + 1) = &H10) Then
                ST4 = "BANK-CHR-$0400"
            ElseIf ROM_DATA(ROMアドレス + 2) = &HB0 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
                ST4 = "BANK-CHR-$0800"
            ElseIf ROM_DATA(ROMアドレス + 2) = &HB0 AndAlso (ROM_DATA(ROMアドレス + 1) = &H8 OrElse ROM_DATA(ROMアドレス + 1) = &H10) Then
                ST4 = "BANK-CHR-$0C00"
            ElseIf ROM_DATA(ROMアドレス + 2) = &HC0 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
                ST4 = "BANK-CHR-$1000"
            ElseIf ROM_DATA(ROMアドレス + 2) = &HC0 AndAlso (ROM_DATA(ROMアドレス + 1) = &H8 OrElse ROM_DATA(ROMアドレス + 1) = &H10) Then
                ST4 = "BANK-CHR-$1400"
            ElseIf ROM_DATA(ROMアドレス + 2) = &HD0 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
                ST4 = "BANK-CHR-$1800"
            ElseIf ROM_DATA(ROMアドレス + 2) = &HD0 AndAlso (ROM_DATA(ROMアドレス + 1) = &H8 OrElse ROM_DATA(ROMアドレス + 1) = &H10) Then
                ST4 = "BANK-CHR-$1C00"
            ElseIf ROM_DATA(ROMアドレス + 2) = &H90 AndAlso (ROM_DATA(ROMアドレス + 1) = &H10 OrElse ROM_DATA(ROMアドレス + 1) = &H12) Then
                ST4 = "SND-REGISTERS"
            ElseIf ROM_DATA(ROMアドレス + 2) = &H90 AndAlso (ROM_DATA(ROMアドレス + 1) = &H30 OrElse ROM_DATA(ROMアドレス + 1) = &H31) Then
                ST4 = "SND-DATA"
            ElseIf ROM_DATA(ROMアドレス + 2) = &HE0 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
                ST4 = "MIRROR-SELECT"
            ElseIf ROM_DATA(ROMアドレス + 2) = &HE0 AndAlso (ROM_DATA(ROMアドレス + 1) = &H8 OrElse ROM_DATA(ROMアドレス + 1) = &H10) Then
                ST4 = "IRQ-RELOAD"
            ElseIf ROM_DATA(ROMアドレス + 2) = &HF0 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
                ST4 = "IRQ-CONTROL"
            ElseIf ROM_DATA(ROMアドレス + 2) = &HF0 AndAlso (ROM_DATA(ROMアドレス + 1) = &H8 OrElse ROM_DATA(ROMアドレス + 1) = &H10) Then
                ST4 = "IRQ"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only $6000 and $7000 with low byte $00 are recognised.
    ''' </summary>
    Public Sub マッパー86()
        If ROMアドレス < ROM_DATA.Length - 3 Then
            If ROM_DATA(ROMアドレス + 2) = &H60 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
                ST4 = "BANK-CONTROL"
            ElseIf ROM_DATA(ROMアドレス + 2) = &H70 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
                ST4 = "SND-START/STOP"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only the single address $6000 is recognised.
    ''' </summary>
    Public Sub マッパー87()
        If ROMアドレス < ROM_DATA.Length - 3 Then
            If ROM_DATA(ROMアドレス + 2) = &H60 AndAlso ROM_DATA(ROMアドレス + 1) = &H0 Then
                ST4 = "BANK-CONTROL"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same look-back and $8000/$8001 handling as マッパー76; only the label table for the three
    ''' selected bits differs.
    ''' </summary>
    Public Sub マッパー88()
        If ROMアドレス < ROM_DATA.Length - 3 Then
            If ROM_DATA(ROMアドレス + 2) = &H80 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
                If ((ROM_DATA(ROMアドレス) = &H8C OrElse ROM_DATA(ROMアドレス) = &H99) AndAlso (ROM_DATA(ROMアドレス - 2) = &HA0 OrElse ROM_DATA(ROMアドレス - 4) = &HA0)) OrElse _
                   ((ROM_DATA(ROMアドレス) = &H8D OrElse ROM_DATA(ROMアドレス) = &H9D) AndAlso (ROM_DATA(ROMアドレス - 2) = &HA9 OrElse ROM_DATA(ROMアドレス - 4) = &HA9)) OrElse _
                   (ROM_DATA(ROMアドレス) = &H8E AndAlso (ROM_DATA(ROMアドレス - 2) = &HA2 OrElse ROM_DATA(ROMアドレス - 4) = &HA2)) Then

                    Dim BANK命令ADR As String = ""
                    If ((ROM_DATA(ROMアドレス) = &H8C OrElse ROM_DATA(ROMアドレス) = &H99) AndAlso ROM_DATA(ROMアドレス - 4) = &HA0) OrElse _
                       ((ROM_DATA(ROMアドレス) = &H8D OrElse ROM_DATA(ROMアドレス) = &H9D) AndAlso ROM_DATA(ROMアドレス - 4) = &HA9) OrElse _
                                ROM_DATA(ROMアドレス) = &H8E AndAlso ROM_DATA(ROMアドレス - 4) = &HA2 Then
                        BANK命令ADR = Convert.ToString(ROM_DATA(ROMアドレス - 3), 2).PadLeft(8, "0"c)
                    End If
                    If ((ROM_DATA(ROMアドレス) = &H8C OrElse ROM_DATA(ROMアドレス) = &H99) AndAlso ROM_DATA(ROMアドレス - 2) = &HA0) OrElse _
                       ((ROM_DATA(ROMアドレス) = &H8D OrElse ROM_DATA(ROMアドレス) = &H9D) AndAlso ROM_DATA(ROMアドレス - 2) = &HA9) OrElse _
                                ROM_DATA(ROMアドレス) = &H8E AndAlso ROM_DATA(ROMアドレス - 2) = &HA2 Then
                        ' Runs second, so the nearer load at ROMアドレス - 2 wins when both distances
                        ' match.
                        BANK命令ADR = Convert.ToString(ROM_DATA(ROMアドレス - 1), 2).PadLeft(8, "0"c)
                    End If


                    ' Bits 2 to 0 of the operand. $03 gives "00000011", then "011", then 3, then
                    ' "BANK-CHR-$1400". All eight values have a label.
                    Dim BASHO As String = BANK命令ADR.Substring(5, 3)
                    Dim BANK_KAISOU As Integer = Convert.ToInt32(BASHO, 2)
                    If BANK_KAISOU = &H0 Then
                        ST4 = "BANK-CHR-$0000"
                    ElseIf BANK_KAISOU = &H1 Then
                        ST4 = "BANK-CHR-$0800"
                    ElseIf BANK_KAISOU = &H2 Then
                        ST4 = "BANK-CHR-$1000"
                    ElseIf BANK_KAISOU = &H3 Then
                        ST4 = "BANK-CHR-$1400"
                    ElseIf BANK_KAISOU = &H4 Then
                        ST4 = "BANK-CHR-$1800"
                    ElseIf BANK_KAISOU = &H5 Then
                        ST4 = "BANK-CHR-$1C00"
                    ElseIf BANK_KAISOU = &H6 Then
                        ST4 = "BANK-PRG-$8000"
                    ElseIf BANK_KAISOU = &H7 Then
                        ST4 = "BANK-PRG-$A000"
                    End If

                Else
                    ' A $8000 store with no matching preceding load gets this generic label.
                    ST4 = "BANK-CONTROL"
                End If
            ElseIf ROM_DATA(ROMアドレス + 2) = &H80 AndAlso ROM_DATA(ROMアドレス + 1) = &H1 Then
                ST4 = "BANK-No"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Addresses $C000 to $C00F match; the lower bound on a byte is always met.
    ''' </summary>
    Public Sub マッパー89()
        If ROMアドレス < ROM_DATA.Length - 3 Then
            If ROM_DATA(ROMアドレス + 2) = &HC0 AndAlso ROM_DATA(ROMアドレス + 1) >= &H0 AndAlso ROM_DATA(ROMアドレス + 1) <= &HF Then
                ST4 = "BANK-CONTROL"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Matches $8000 to $80FF, where any low byte passes, or $BFC0 to $BFEF.
    ''' </summary>
    Public Sub マッパー92()
        If ROMアドレス < ROM_DATA.Length - 3 Then
            If (ROM_DATA(ROMアドレス + 2) = &H80 AndAlso ROM_DATA(ROMアドレス + 1) >= &H0 AndAlso ROM_DATA(ROMアドレス + 1) <= &HFF) OrElse _
                (ROM_DATA(ROMアドレス + 2) = &HBF AndAlso ROM_DATA(ROMアドレス + 1) >= &HC0 AndAlso ROM_DATA(ROMアドレス + 1) <= &HEF) Then
                ST4 = "BANK-CONTROL"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only $CC75 to $CC7C match.
    ''' </summary>
    Public Sub マッパー93()
        If ROMアドレス < ROM_DATA.Length - 3 Then
            If ROM_DATA(ROMアドレス + 2) = &HCC AndAlso ROM_DATA(ROMアドレス + 1) >= &H75 AndAlso ROM_DATA(ROMアドレス + 1) <= &H7C Then
                ST4 = "BANK-CONTROL"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only $FF00 to $FF07 match.
    ''' </summary>
    Public Sub マッパー94()
        If ROMアドレス < ROM_DATA.Length - 3 Then
            If ROM_DATA(ROMアドレス + 2) = &HFF AndAlso ROM_DATA(ROMアドレス + 1) >= &H0 AndAlso ROM_DATA(ROMアドレス + 1) <= &H7 Then
                ST4 = "BANK-CONTROL"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Matches $F000 to $F007 and $F200 to $F207; $F1xx is not accepted.
    ''' </summary>
    Public Sub マッパー96()
        If ROMアドレス < ROM_DATA.Length - 3 Then
            ' The high byte is tested first, then the low byte must be $00 to $07.
            If ROM_DATA(ROMアドレス + 2) = &HF2 OrElse ROM_DATA(ROMアドレス + 2) = &HF0 Then
                If ROM_DATA(ROMアドレス + 1) >= &H0 AndAlso ROM_DATA(ROMアドレス + 1) <= &H7 Then
                    ST4 = "BANK-CONTROL"
                End If
            End If
        End If
    End Sub

End Class
