''' <summary>
''' Simulates CPU-style logic, shift, rotate, nibble-rotate, add, subtract and swap instructions on
''' a form. Operands and results appear in binary, decimal and hexadecimal, with S, Z, H, P/V, N and
''' C flag boxes. The radio-button handlers lay out the form for the chosen operation and clear old
''' output. The calculate button then sends control to one routine per instruction group; each
''' routine reads the text boxes, converts through the binary and hex helpers, wraps the result to
''' the chosen width and writes every display and flag box itself. The radix and byte-size handlers
''' set input lengths and reset the form.
''' </summary>
Public Class 論理演算
    '論理演算
    Private Sub Btn_計算_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_計算.Click
        ' An exception thrown by any routine below, such as a failed number conversion, is caught
        ' here and reported in one message box. The routine stops where it threw.
        Try

            ' Several buttons share one routine, and that routine re-reads the buttons to pick its
            ' variant. Adding an operation therefore needs a branch here and a branch inside the
            ' shared routine.
            If RB_AND.Checked Then
                AND_OR_XOR()
            ElseIf RB_OR.Checked Then
                AND_OR_XOR()
            ElseIf RB_XOR.Checked Then
                AND_OR_XOR()
            ElseIf RB_SLA.Checked Then
                SLA_SRL_SRA_RLC_RL_RRC_RR()
            ElseIf RB_SRL.Checked Then
                SLA_SRL_SRA_RLC_RL_RRC_RR()
            ElseIf RB_SRA.Checked Then
                SLA_SRL_SRA_RLC_RL_RRC_RR()
            ElseIf RB_RLC.Checked OrElse RB_RLCA.Checked Then
                SLA_SRL_SRA_RLC_RL_RRC_RR()
            ElseIf RB_RRC.Checked OrElse RB_RRCA.Checked Then
                SLA_SRL_SRA_RLC_RL_RRC_RR()
            ElseIf RB_RL.Checked Then
                SLA_SRL_SRA_RLC_RL_RRC_RR()
            ElseIf RB_RR.Checked Then
                SLA_SRL_SRA_RLC_RL_RRC_RR()
            ElseIf RB_RLD.Checked Then
                RLD()
            ElseIf RB_RRD.Checked Then
                RRD()
            ElseIf RB_ADC.Checked Then
                ADC()
            ElseIf RB_ADD.Checked OrElse RB_purasu.Checked Then
                ADD()
            ElseIf RB_SBC.Checked Then
                ' SBC is the only subtraction that takes a carry-in; SUB, CP and the minus button
                ' share the carry-free routine.
                SBC()
            ElseIf RB_SUB.Checked OrElse RB_CP.Checked OrElse RB_mainasu.Checked Then
                減SUB()
            ElseIf RB_SWAP.Checked Then
                swap()
            End If
        Catch ex As Exception
            ' The message box is the only feedback on failure; no output box is reset here.
            MsgBox("エラーが発生したため現在の作業を中止します。", MsgBoxStyle.Critical, "エラー")
        End Try

    End Sub

    ''' <summary>
    ''' Returns the parity test the logic and shift routines show as P: True, shown as P=1, when the
    ''' 8-character binary form holds an even count of ones. Only the first eight characters are
    ''' read, so this covers bits 7 to 0 only for values 0 to 255, which is all its callers pass.
    ''' Example: 0C is 00001100, two ones, so True.
    ''' </summary>
    Function bit_count(ByVal s As Integer) As Boolean
        Dim i As Integer = 0
        Dim bc As Integer
        ' The binary string is rebuilt on every pass, and i walks positions 0 to 7 before the loop
        ' stops at 8.
        Do
            If 進10_進2(s, False).Substring(i, 1) = "1" Then
                bc += 1
            End If
            i += 1
        Loop Until i = 8

        '偶数であればTrue
        If bc Mod 2 = 0 Then
            Return True
        Else
            Return False
        End If
    End Function

#Region "関数"
    ''' <summary>
    ''' Formats a non-negative value as binary text padded with zeros to 8 digits, or to 16 when BW
    ''' is True. PadLeft never shortens, so a value wider than the chosen width comes back longer.
    ''' Example: 5 with BW False gives 00000101.
    ''' </summary>
    Function 進10_進2(ByVal s As Integer, ByVal BW As Boolean) As String
        Dim bit As Integer
        If BW = False Then
            bit = 8 '8bit
        Else
            bit = 16 '16bit
        End If

        Return System.Convert.ToString(s, 2).PadLeft(bit, "0")

    End Function

    ''' <summary>
    ''' Same scheme for hexadecimal via Hex, padded to 2 or 4 digits; Hex emits uppercase letters.
    ''' Example: 10 with BW False gives 0A.
    ''' </summary>
    Function 進10_進16(ByVal s As Integer, ByVal BW As Boolean) As String
        Dim bit As Integer
        If BW = False Then
            bit = 2 '8bit
        Else
            bit = 4 '16bit
        End If

        Return Hex(s).PadLeft(bit, "0")

    End Function

    ''' <summary>
    ''' Parses hex text and re-emits it in binary at the chosen width. The shift and logic routines
    ''' use it to get the fixed 8-character strings that Carry and RL_SHIFT index into.
    ''' </summary>
    Function 進16_進2(ByVal s As String, ByVal BW As Boolean) As String

        Dim s2 As Integer = System.Convert.ToInt32(s, 16)

        Return 進10_進2(s2, BW)

    End Function

    ''' <summary>
    ''' Convert.ToInt32 with base 16 accepts 0-9 and A-F in either case and throws on anything else;
    ''' the calculate handler catches that.
    ''' </summary>
    Function 進16_進10(ByVal s As String) As Integer

        Return System.Convert.ToInt32(s, 16)

    End Function

    ''' <summary>
    ''' Parses text of 0 and 1 characters; the shift routine feeds it only strings it built itself.
    ''' </summary>
    Function 進2_進10(ByVal s As String) As Integer

        Return System.Convert.ToInt32(s, 2)

    End Function

    ''' <summary>
    ''' Turns a binary string straight into padded hex, so the shift routine can convert its rebuilt
    ''' 8-character bit string into result text. Example: 00000010 gives 02.
    ''' </summary>
    Function 進2_進16(ByVal s As String, ByVal BW As Boolean) As String
        Dim bit As Integer
        If BW = False Then
            bit = 2 '8bit
        Else
            bit = 4 '16bit
        End If

        Dim s2 As Integer = 進2_進10(s)

        Return Hex(s2).PadLeft(bit, "0")

    End Function
    ''' <summary>
    ''' Returns the bit that leaves during a shift. R_AND_L False means a left move and gives the
    ''' first character, bit 7. True means a right move and gives the character at index 7, which is
    ''' bit 0 only because callers pass exactly eight characters.
    ''' </summary>
    Function Carry(ByVal 進2 As String, ByVal R_AND_L As Boolean) As String
        Dim 進21 As String
        If R_AND_L = False Then
            進21 = 進2.Substring(0, 1)
        Else
            進21 = 進2.Substring(7, 1)
        End If
        Return 進21
    End Function

    ''' <summary>
    ''' Drops the bit Carry reports and returns the other seven characters in order: a left move
    ''' drops index 0, a right move drops index 7. The caller then joins the entering bit on the
    ''' free side to get eight characters again.
    ''' </summary>
    Function RL_SHIFT(ByVal 進2 As String, ByVal R_AND_L As Boolean) As String
        Dim 進21 As String
        If R_AND_L = False Then
            進21 = 進2.Substring(1, 7)
        Else
            進21 = 進2.Substring(0, 7)
        End If
        Return 進21.PadLeft(6, "0")
    End Function
#End Region

#Region "演算"
    ''' <summary>
    ''' Runs AND, OR or XOR on two byte operands. Both radix branches compute the same result and
    ''' flags; they differ only in which radix fills the middle column and the result box. Flags: S
    ''' is result bit 7, Z is 1 for a zero result, H is 1 only for AND, P is 1 for even parity, and
    ''' N and C are always 0.
    ''' </summary>
    Sub AND_OR_XOR()
        ' Both operands are required; the routine returns before any display box changes.
        If Txt_入力1.Text = "" OrElse Txt_入力2.Text = "" Then
            MsgBox("入力されていません。", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "エラー")
            Return
        End If
        ' Hex input has no range check here. The logic buttons force the one-byte option, whose
        ' two-digit input limit keeps values within FF.
        If RB_入力_16進数.Checked Then

            Dim Hex1 As String = Txt_入力1.Text
            Dim Hex2 As String = Txt_入力2.Text

            'OKなら進変換＆バイト数決定
            Dim S10 As Integer = 進16_進10(Hex1)
            Dim S102 As Integer = 進16_進10(Hex2)
            Dim S2 As String = 進16_進2(Hex1, False)
            Dim S2_2 As String = 進16_進2(Hex2, False)

            Dim R16 As String = "" '16進結果
            If RB_AND.Checked Then
                ' The operation runs on the parsed integers, and the result is formatted back as
                ' two hex digits. Example: 0F AND 3C gives 0C.
                R16 = 進10_進16(S10 And S102, False)
            ElseIf RB_OR.Checked Then
                R16 = 進10_進16(S10 Or S102, False)
            ElseIf RB_XOR.Checked Then
                R16 = 進10_進16(S10 Xor S102, False)
            End If
            ' The hex result is parsed back, so the decimal column, the binary row and the flags
            ' all start from the same value.
            Dim R10 As Integer = 進16_進10(R16)
            Dim R2 As String = 進16_進2(R16, False)

            Txt_表示1_2進.Text = S2
            Txt_表示2_2進.Text = S2_2
            Txt_表示3_2進.Text = R2

            ' In hex mode the middle column shows decimal values, matching the 10進 label the radio
            ' handlers set for this radix.
            Txt_表示1_1016進.Text = S10
            Txt_表示2_1016進.Text = S102
            Txt_表示3_1016進.Text = R10

            Txt_結果.Text = R16

            ' S is the first character of the 8-digit binary result, that is bit 7.
            Txt_7BIT_S.Text = R2.Substring(0, 1)
            If R10 = 0 Then
                Txt_6BIT_Z.Text = 1
            Else
                Txt_6BIT_Z.Text = 0
            End If
            ' H depends only on the operation, not on the operands: 1 for AND, 0 for OR and XOR.
            If RB_AND.Checked Then
                Txt_4BIT_H.Text = 1
            ElseIf RB_OR.Checked Then
                Txt_4BIT_H.Text = 0
            ElseIf RB_XOR.Checked Then
                Txt_4BIT_H.Text = 0
            End If

            ' P holds parity here, not overflow. Example: 0C is 00001100, two ones, so P=1; 07 has
            ' three ones, so P=0.
            If bit_count(R10) Then
                Txt_2BIT_P.Text = 1
            Else
                Txt_2BIT_P.Text = 0
            End If

            ' N and C are cleared for every logical operation.
            Txt_1BIT_N.Text = 0
            Txt_0BIT_C.Text = 0

        Else


            'OKなら進変換＆バイト数決定
            Dim S10 As Integer = Txt_入力1.Text
            Dim S102 As Integer = Txt_入力2.Text

            ' Decimal values above 255 are rejected before anything is shown, because three typed
            ' digits could reach 999.
            If S10 > 255 OrElse S102 > 255 Then
                MsgBox("入力は255までです。", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "エラー")
                Return
            End If

            ' Decimal operands are turned into two-digit hex and then into binary, so the binary
            ' row comes from the same helpers as in hex mode.
            Dim H1 As String = 進10_進16(S10, False)
            Dim H2 As String = 進10_進16(S102, False)

            Dim S2 As String = 進16_進2(H1, False)
            Dim S2_2 As String = 進16_進2(H2, False)

            Dim R10 As Integer '10進結果
            If RB_AND.Checked Then
                R10 = S10 And S102
            ElseIf RB_OR.Checked Then
                R10 = S10 Or S102
            ElseIf RB_XOR.Checked Then
                R10 = S10 Xor S102
            End If
            Dim R16 As String = 進10_進16(R10, False)

            Dim R2 As String = 進16_進2(R16, False)

            Txt_表示1_2進.Text = S2
            Txt_表示2_2進.Text = S2_2
            Txt_表示3_2進.Text = R2

            ' In decimal mode the middle column shows hex, the reverse of the hex branch.
            Txt_表示1_1016進.Text = H1
            Txt_表示2_1016進.Text = H2
            Txt_表示3_1016進.Text = R16

            ' The result box echoes the input radix: decimal here, hex in the other branch.
            Txt_結果.Text = R10

            Txt_7BIT_S.Text = R2.Substring(0, 1)
            If R10 = 0 Then
                Txt_6BIT_Z.Text = 1
            Else
                Txt_6BIT_Z.Text = 0
            End If
            If RB_AND.Checked Then
                Txt_4BIT_H.Text = 1
            ElseIf RB_OR.Checked Then
                Txt_4BIT_H.Text = 0
            ElseIf RB_XOR.Checked Then
                Txt_4BIT_H.Text = 0
            End If

            If bit_count(R10) Then
                Txt_2BIT_P.Text = 1
            Else
                Txt_2BIT_P.Text = 0
            End If

            Txt_1BIT_N.Text = 0
            Txt_0BIT_C.Text = 0

        End If

    End Sub

    ''' <summary>
    ''' Runs the one-operand shifts and rotates on a byte held as an 8-character binary string. Each
    ''' variant drops one end bit with RL_SHIFT, keeps it as the carry-out through Carry, and joins
    ''' the entering bit on the opposite side before converting back to hex. Worked on 81
    ''' (10000001): SLA gives 02, SRL 40, SRA C0, RLC 03, RRC C0, RL with carry 0 gives 02, and RR
    ''' with carry 1 gives C0. The carry-out is 1 in each case.
    ''' </summary>
    Sub SLA_SRL_SRA_RLC_RL_RRC_RR()
        ' Only the first input is needed; the second box is hidden for these operations.
        If Txt_入力1.Text = "" Then
            MsgBox("入力されていません。", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "エラー")
            Return
        End If

        ' The carry-in is kept as a one-character bit string so it can be joined directly to the
        ' kept bits. Only RL and RR read it; every other shift handler forces the no-carry option.
        Dim 進2キャリー As String
        If RB_キャリーなし.Checked Then
            進2キャリー = "0"
        Else
            進2キャリー = "1"
        End If

        ' Hex input is not range-checked; the forced one-byte mode limits it to two digits.
        If RB_入力_16進数.Checked Then


            Dim Hex1 As String = Txt_入力1.Text

            'OKなら進変換＆バイト数決定
            Dim S10 As Integer = 進16_進10(Hex1)
            Dim S2 As String = 進16_進2(Hex1, False)




            ' 移動量 holds the seven kept bits. Carry1 holds the bit shifted out, shown as C. Carry2
            ' holds the bit copied into the freed position for the variants that need one.
            Dim 移動量 As String = ""
            Dim Carry1 As String = ""
            Dim Carry2 As String = ""
            Dim R116 As String = ""

            If RB_SLA.Checked Then
                移動量 = RL_SHIFT(S2, False)
                Carry1 = Carry(S2, False)
                ' SLA: a zero enters bit 0. 81 becomes 0000001 joined with 0, which is 02, with
                ' C=1.
                R116 = 進2_進16(移動量 & "0", False)
            ElseIf RB_SRL.Checked Then
                移動量 = RL_SHIFT(S2, True)
                Carry1 = Carry(S2, True)
                ' SRL: a zero enters bit 7. 81 becomes 0 joined with 1000000, which is 40, with
                ' C=1.
                R116 = 進2_進16("0" & 移動量, False)
            ElseIf RB_SRA.Checked Then
                移動量 = RL_SHIFT(S2, True)
                Carry1 = Carry(S2, True)
                ' SRA: the old bit 7 is copied back into bit 7, so the sign is kept. 81 becomes
                ' 11000000, which is C0.
                Carry2 = S2.Substring(0, 1)
                R116 = 進2_進16(Carry2 & 移動量, False)
            ElseIf RB_RLC.Checked OrElse RB_RLCA.Checked Then
                移動量 = RL_SHIFT(S2, False)
                Carry1 = Carry(S2, False)
                ' RLC and RLCA: the bit leaving bit 7 goes both to C and into bit 0. 81 becomes
                ' 00000011, which is 03.
                Carry2 = Carry1
                R116 = 進2_進16(移動量 & Carry2, False)
            ElseIf RB_RL.Checked Then
                移動量 = RL_SHIFT(S2, False)
                Carry1 = Carry(S2, False)
                ' RL: the chosen carry-in enters bit 0 while the old bit 7 becomes C, a nine-bit
                ' rotate through the carry.
                R116 = 進2_進16(移動量 & 進2キャリー, False)
            ElseIf RB_RRC.Checked OrElse RB_RRCA.Checked Then
                移動量 = RL_SHIFT(S2, True)
                Carry1 = Carry(S2, True)
                ' RRC and RRCA: the old bit 0 goes both to C and into bit 7. 81 becomes 11000000,
                ' which is C0.
                Carry2 = S2.Substring(7, 1)
                R116 = 進2_進16(Carry2 & 移動量, False)

            ElseIf RB_RR.Checked Then
                移動量 = RL_SHIFT(S2, True)
                Carry1 = Carry(S2, True)
                ' RR: the carry-in enters bit 7 and the old bit 0 becomes C. Example: 01 with
                ' carry 0 gives 00, Z=1 and C=1.
                R116 = 進2_進16(進2キャリー & 移動量, False)
            End If

            ' The rebuilt hex is parsed back, so the decimal column, the binary row and the flags
            ' share one value.
            Dim R10 As Integer = 進16_進10(R116)
            Dim R2 As String = 進16_進2(R116, False)

            Txt_表示1_2進.Text = S2
            Txt_表示3_2進.Text = R2

            Txt_表示1_1016進.Text = S10
            Txt_表示3_1016進.Text = R10

            Txt_結果.Text = R116

            Txt_7BIT_S.Text = R2.Substring(0, 1)
            If R10 = 0 Then
                Txt_6BIT_Z.Text = 1
            Else
                Txt_6BIT_Z.Text = 0
            End If
            ' Shifts and rotates always show H=0 and N=0 and report the bit shifted out as C.
            Txt_4BIT_H.Text = 0

            If bit_count(R10) Then
                Txt_2BIT_P.Text = 1
            Else
                Txt_2BIT_P.Text = 0
            End If

            Txt_1BIT_N.Text = 0
            Txt_0BIT_C.Text = Carry1

        Else


            'OKなら進変換＆バイト数決定
            Dim S10 As Integer = Txt_入力1.Text

            ' Decimal input above 255 is rejected before anything is shown.
            If S10 > 255 Then
                MsgBox("入力は255までです。", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "エラー")
                Return
            End If

            ' Decimal input goes through two-digit hex into an 8-character binary string, the form
            ' Carry and RL_SHIFT expect.
            Dim H1 As String = 進10_進16(S10, False)

            Dim S2 As String = 進16_進2(H1, False)

            Dim 移動量 As String = ""
            Dim Carry1 As String = ""
            Dim Carry2 As String = ""
            Dim R116 As String = ""

            ' Same variant table as the hex branch; only the display radix differs.
            If RB_SLA.Checked Then
                移動量 = RL_SHIFT(S2, False)
                Carry1 = Carry(S2, False)
                R116 = 進2_進16(移動量 & "0", False)
            ElseIf RB_SRL.Checked Then
                移動量 = RL_SHIFT(S2, True)
                Carry1 = Carry(S2, True)
                R116 = 進2_進16("0" & 移動量, False)
            ElseIf RB_SRA.Checked Then
                移動量 = RL_SHIFT(S2, True)
                Carry1 = Carry(S2, True)
                Carry2 = S2.Substring(0, 1)
                R116 = 進2_進16(Carry2 & 移動量, False)
            ElseIf RB_RLC.Checked OrElse RB_RLCA.Checked Then
                移動量 = RL_SHIFT(S2, False)
                Carry1 = Carry(S2, False)
                Carry2 = Carry1
                R116 = 進2_進16(移動量 & Carry2, False)
            ElseIf RB_RL.Checked Then
                移動量 = RL_SHIFT(S2, False)
                Carry1 = Carry(S2, False)
                R116 = 進2_進16(移動量 & 進2キャリー, False)
            ElseIf RB_RRC.Checked OrElse RB_RRCA.Checked Then
                移動量 = RL_SHIFT(S2, True)
                Carry1 = Carry(S2, True)
                Carry2 = S2.Substring(7, 1)
                R116 = 進2_進16(Carry2 & 移動量, False)

            ElseIf RB_RR.Checked Then
                移動量 = RL_SHIFT(S2, True)
                Carry1 = Carry(S2, True)
                R116 = 進2_進16(進2キャリー & 移動量, False)
            End If

            Dim R10 As Integer = 進16_進10(R116)
            Dim R2 As String = 進16_進2(R116, False)

            Txt_表示1_2進.Text = S2
            Txt_表示3_2進.Text = R2

            Txt_表示1_1016進.Text = H1
            ' Here the middle column shows the hex result and the result box the decimal value,
            ' the reverse of the hex branch.
            Txt_表示3_1016進.Text = R116

            Txt_結果.Text = R10

            Txt_7BIT_S.Text = R2.Substring(0, 1)
            If R10 = 0 Then
                Txt_6BIT_Z.Text = 1
            Else
                Txt_6BIT_Z.Text = 0
            End If
            Txt_4BIT_H.Text = 0

            If bit_count(R10) Then
                Txt_2BIT_P.Text = 1
            Else
                Txt_2BIT_P.Text = 0
            End If

            Txt_1BIT_N.Text = 0
            Txt_0BIT_C.Text = Carry1
        End If

    End Sub

    ''' <summary>
    ''' Rotates nibbles left across two bytes: the first input is the register byte and the second
    ''' the memory byte, labelled A and M on the form. With the first byte split into A1 (high) and
    ''' M1 (low), and the second into A2 (high) and M2 (low), the new first byte is A1 then A2 and
    ''' the new second byte is M2 then M1. Example: 12 and 34 give 13 and 42. S, Z and P show ?, H
    ''' and N show 0, and C is not written.
    ''' </summary>
    Sub RLD()
        If Txt_入力1.Text = "" OrElse Txt_入力2.Text = "" Then
            MsgBox("入力されていません。", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "エラー")
            Return
        End If
        If RB_入力_16進数.Checked Then

            ' The operands are parsed with Convert directly rather than the helpers; bad text
            ' throws to the calculate handler.
            Dim S16 As Integer = Convert.ToInt32(Txt_入力1.Text, 16)
            Dim S162 As Integer = Convert.ToInt32(Txt_入力2.Text, 16)

            Dim S2 As String = Convert.ToString(S16, 2).PadLeft(8, "0")
            Dim S2_2 As String = Convert.ToString(S162, 2).PadLeft(8, "0")

            ' Positions 0 and 4 split each 8-character string into its high and low nibble.
            Dim A1 As String = S2.Substring(0, 4)
            Dim M1 As String = S2.Substring(4, 4)
            Dim A2 As String = S2_2.Substring(0, 4)
            Dim M2 As String = S2_2.Substring(4, 4)

            ' RA and RM are Strings holding the decimal text of the new bytes. Hex below converts
            ' them back to numbers implicitly.
            Dim RA As String = Convert.ToInt32(A1 & A2, 2)
            Dim RM As String = Convert.ToInt32(M2 & M1, 2)

            Dim RA16 As String = Hex(RA).PadLeft(2, "0")
            Dim RM16 As String = Hex(RM).PadLeft(2, "0")

            ' The first two binary rows are overwritten with the new bytes; the third row is
            ' hidden for RLD and RRD.
            Txt_表示1_2進.Text = A1 & A2
            Txt_表示2_2進.Text = M2 & M1

            ' In hex mode the new bytes appear in hex; the decimal branch shows them in decimal
            ' under the same 結果 label.
            Txt_表示1_1016進.Text = RA16
            Txt_表示2_1016進.Text = RM16

            ' These flags are not computed, so ? marks them as unknown.
            Txt_7BIT_S.Text = "?"
            Txt_6BIT_Z.Text = "?"
            Txt_4BIT_H.Text = 0
            Txt_2BIT_P.Text = "?"
            Txt_1BIT_N.Text = 0

        Else

            Dim S10 As Integer = Convert.ToInt32(Txt_入力1.Text)
            Dim S102 As Integer = Convert.ToInt32(Txt_入力2.Text)

            ' The 255 check covers decimal input, where three digits could reach 999.
            If S10 > 255 OrElse S102 > 255 Then
                MsgBox("入力は255までです。", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "エラー")
                Return
            End If

            Dim S2 As String = Convert.ToString(S10, 2).PadLeft(8, "0")
            Dim S2_2 As String = Convert.ToString(S102, 2).PadLeft(8, "0")

            Dim A1 As String = S2.Substring(0, 4)
            Dim M1 As String = S2.Substring(4, 4)
            Dim A2 As String = S2_2.Substring(0, 4)
            Dim M2 As String = S2_2.Substring(4, 4)

            Dim RA As String = Convert.ToInt32(A1 & A2, 2)
            Dim RM As String = Convert.ToInt32(M2 & M1, 2)

            Dim RA16 As String = Hex(RA).PadLeft(2, "0")
            Dim RM16 As String = Hex(RM).PadLeft(2, "0")

            Txt_表示1_2進.Text = A1 & A2
            Txt_表示2_2進.Text = M2 & M1

            Txt_表示1_1016進.Text = RA
            Txt_表示2_1016進.Text = RM

            Txt_7BIT_S.Text = "?"
            Txt_6BIT_Z.Text = "?"
            Txt_4BIT_H.Text = 0
            Txt_2BIT_P.Text = "?"
            Txt_1BIT_N.Text = 0

        End If

    End Sub

    ''' <summary>
    ''' Mirror of RLD that rotates nibbles right. The new first byte is its own high nibble followed
    ''' by the second byte's low nibble, and the new second byte is the first byte's low nibble
    ''' followed by the second byte's high nibble. Example: 12 and 34 give 14 and 23. Flag and
    ''' display handling follow RLD.
    ''' </summary>
    Sub RRD()

        If Txt_入力1.Text = "" OrElse Txt_入力2.Text = "" Then
            MsgBox("入力されていません。", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "エラー")
            Return
        End If
        If RB_入力_16進数.Checked Then

            Dim S16 As Integer = Convert.ToInt32(Txt_入力1.Text, 16)
            Dim S162 As Integer = Convert.ToInt32(Txt_入力2.Text, 16)

            Dim S2 As String = Convert.ToString(S16, 2).PadLeft(8, "0")
            Dim S2_2 As String = Convert.ToString(S162, 2).PadLeft(8, "0")

            Dim A1 As String = S2.Substring(0, 4)
            Dim M1 As String = S2.Substring(4, 4)
            Dim A2 As String = S2_2.Substring(0, 4)
            Dim M2 As String = S2_2.Substring(4, 4)

            ' Unlike RLD, the first byte takes the second byte's low nibble, and its own low
            ' nibble moves into the second byte's high half.
            Dim RA As String = Convert.ToInt32(A1 & M2, 2)
            Dim RM As String = Convert.ToInt32(M1 & A2, 2)


            Dim RA16 As String = Hex(RA).PadLeft(2, "0")
            Dim RM16 As String = Hex(RM).PadLeft(2, "0")

            Txt_表示1_2進.Text = A1 & M2
            Txt_表示2_2進.Text = M1 & A2


            Txt_表示1_1016進.Text = RA16
            Txt_表示2_1016進.Text = RM16

            Txt_7BIT_S.Text = "?"
            Txt_6BIT_Z.Text = "?"
            Txt_4BIT_H.Text = 0
            Txt_2BIT_P.Text = "?"
            Txt_1BIT_N.Text = 0

        Else

            Dim S10 As Integer = Convert.ToInt32(Txt_入力1.Text)
            Dim S102 As Integer = Convert.ToInt32(Txt_入力2.Text)

            ' Same 255 limit for decimal input as RLD.
            If S10 > 255 OrElse S102 > 255 Then
                MsgBox("入力は255までです。", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "エラー")
                Return
            End If

            Dim S2 As String = Convert.ToString(S10, 2).PadLeft(8, "0")
            Dim S2_2 As String = Convert.ToString(S102, 2).PadLeft(8, "0")

            Dim A1 As String = S2.Substring(0, 4)
            Dim M1 As String = S2.Substring(4, 4)
            Dim A2 As String = S2_2.Substring(0, 4)
            Dim M2 As String = S2_2.Substring(4, 4)

            Dim RA As String = Convert.ToInt32(A1 & M2, 2)
            Dim RM As String = Convert.ToInt32(M1 & A2, 2)

            Dim RA16 As String = Hex(RA).PadLeft(2, "0")
            Dim RM16 As String = Hex(RM).PadLeft(2, "0")

            Txt_表示1_2進.Text = A1 & M2
            Txt_表示2_2進.Text = M1 & A2

            Txt_表示1_1016進.Text = RA
            Txt_表示2_1016進.Text = RM

            Txt_7BIT_S.Text = "?"
            Txt_6BIT_Z.Text = "?"
            Txt_4BIT_H.Text = 0
            Txt_2BIT_P.Text = "?"
            Txt_1BIT_N.Text = 0

        End If
    End Sub

    ''' <summary>
    ''' Adds two operands plus the chosen carry-in at 8 or 16 bits, wraps the sum to the width and
    ''' derives all six flags. Example at 8 bits: FF + 01 with carry 0 sums to 256, which wraps to
    ''' 00 with Z=1, H=1 and C=1. Both radix branches apply the same rules; only the display radix,
    ''' the range check and the carry variable's spelling differ.
    ''' </summary>
    Sub ADC()
        If Txt_入力1.Text = "" OrElse Txt_入力2.Text = "" Then
            MsgBox("入力されていません。", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "エラー")
            Return
        End If

        '16ビット比較用
        Dim 比較1 As Integer
        Dim 比較2 As Integer
        Dim 比較3 As Integer
        Dim 比較4 As Integer

        ' 比較1 is the modulus, 256 or 65536. 比較2 is the binary digit count and 比較3 the hex digit
        ' count. 比較4 is the half-carry threshold, one past the largest low-half value: a nibble
        ' for 8 bits, a byte for 16.
        If RB_入力_1バイト.Checked Then
            比較1 = 256        ' 8bit用
            比較2 = 8
            比較3 = 2
            比較4 = 16      '（0~F)
        Else
            比較1 = 65536       ' 16bit用
            比較2 = 16
            比較3 = 4
            比較4 = 256  '（0~FF)
        End If



        ' Hex input is not range-checked. The byte-size handlers set the input limit to 2 or 4
        ' digits, which limits how many can be typed.
        If RB_入力_16進数.Checked Then

            ' The carry-in comes from the carry option as 0 or 1.
            Dim 進2キャリ As Integer
            If RB_キャリーなし.Checked Then
                進2キャリ = 0
            Else
                進2キャリ = 1
            End If

            Dim H1 As Integer = Convert.ToInt32(Txt_入力1.Text, 16)
            Dim H2 As Integer = Convert.ToInt32(Txt_入力2.Text, 16)

            '結果処理
            Dim 結果答え As Integer = H1 + H2 + 進2キャリ
            Dim R10 As Integer
            ' Wraps the sum to the width. The largest sum is two maximum operands plus carry, 2 ×
            ' 比較1 − 1, so one subtraction always suffices, and the equal case gives 0 just as
            ' subtracting would. Example: 80 + 90 = 272, which becomes 16 (10h) with C=1.
            If 結果答え = 比較1 Then
                R10 = 0
            ElseIf 結果答え > 比較1 Then
                R10 = 結果答え - 比較1
            Else
                R10 = 結果答え
            End If

            ' Binary strings are built at the full width; the hex branch always shows them, even
            ' at 16 bits.
            Dim S2 As String = Convert.ToString(H1, 2).PadLeft(比較2, "0")
            Dim S2_2 As String = Convert.ToString(H2, 2).PadLeft(比較2, "0")
            Dim R2 As String = Convert.ToString(R10, 2).PadLeft(比較2, "0")
            Dim R16 As String = Hex(R10).PadLeft(比較3, "0")


            'half_caluc用
            Dim half_caluc_1 As Integer = Convert.ToInt32(S2.Substring(比較2 / 2, 比較2 / 2), 2)
            Dim half_caluc_2 As Integer = Convert.ToInt32(S2_2.Substring(比較2 / 2, 比較2 / 2), 2)


            Txt_表示1_2進.Text = S2
            Txt_表示2_2進.Text = S2_2
            Txt_表示3_2進.Text = R2
            ' In hex mode the middle column holds decimal values and the result box holds hex.
            Txt_表示1_1016進.Text = H1
            Txt_表示2_1016進.Text = H2
            Txt_表示3_1016進.Text = R10

            Txt_結果.Text = R16

            Txt_7BIT_S.Text = R2.Substring(0, 1)
            If R10 = 0 Then
                Txt_6BIT_Z.Text = 1
            Else
                Txt_6BIT_Z.Text = 0
            End If
            ' H is 1 when the two low halves plus carry-in reach 比較4, a carry out of bit 3, or bit
            ' 7 at 16 bits. Example: 0F + 01 gives 15 + 1 = 16, so H=1.
            If ((half_caluc_1) + (half_caluc_2) + 進2キャリ) >= 比較4 Then
                Txt_4BIT_H.Text = 1
            Else
                Txt_4BIT_H.Text = 0
            End If

            ' C is the carry out of the top bit, taken from the unwrapped sum before wrapping.
            If 結果答え >= 比較1 Then
                Txt_0BIT_C.Text = 1
            Else
                Txt_0BIT_C.Text = 0
            End If

            ' P/V is 1 only when both operands have the same sign bit and the wrapped result has
            ' the other one. Example: 7Fh + 01h = 80h gives P/V=1, S=1 and Cy=0.
            If (H1 < 比較1 / 2) = (H2 < 比較1 / 2) AndAlso (R10 < 比較1 / 2) <> (H1 < 比較1 / 2) Then
                Txt_2BIT_P.Text = 1
            Else
                Txt_2BIT_P.Text = 0
            End If
            ' Addition always clears N.
            Txt_1BIT_N.Text = 0
        Else

            Dim 進2キャリー As Integer
            If RB_キャリーなし.Checked Then
                進2キャリー = 0
            Else
                進2キャリー = 1
            End If


            Dim S10 As Integer = Convert.ToInt32(Txt_入力1.Text)
            Dim S102 As Integer = Convert.ToInt32(Txt_入力2.Text)

            ' Decimal inputs are limited to 比較1 − 1, that is 255 or 65535. The five-digit input
            ' limit at 16 bits would otherwise let 99999 through.
            If S10 > 比較1 - 1 OrElse S102 > 比較1 - 1 Then
                MsgBox("入力は" & 比較1 - 1 & "までです。", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "エラー")
                Return
            End If


            '結果処理
            Dim 結果答え As Integer = S10 + S102 + 進2キャリー
            Dim R10 As Integer
            ' Same single-subtraction wraparound as the hex branch.
            If 結果答え = 比較1 Then
                R10 = 0
            ElseIf 結果答え > 比較1 Then
                R10 = 結果答え - 比較1
            Else
                R10 = 結果答え
            End If

            Dim S2 As String = Convert.ToString(S10, 2).PadLeft(比較2, "0")
            Dim S2_2 As String = Convert.ToString(S102, 2).PadLeft(比較2, "0")
            Dim R2 As String = Convert.ToString(R10, 2).PadLeft(比較2, "0")
            Dim H1 As String = Hex(S10).PadLeft(比較3, "0")
            Dim H2 As String = Hex(S102).PadLeft(比較3, "0")
            Dim R16 As String = Hex(R10).PadLeft(比較3, "0")


            'half_caluc用
            Dim half_caluc_1 As Integer = Convert.ToInt32(S2.Substring(比較2 / 2, 比較2 / 2), 2)
            Dim half_caluc_2 As Integer = Convert.ToInt32(S2_2.Substring(比較2 / 2, 比較2 / 2), 2)

            ' Binary is shown at either width here, unlike ADD and SBC, which show dashes for
            ' 16-bit decimal input.
            Txt_表示1_2進.Text = S2
            Txt_表示2_2進.Text = S2_2
            Txt_表示3_2進.Text = R2
            Txt_表示1_1016進.Text = H1
            Txt_表示2_1016進.Text = H2
            Txt_表示3_1016進.Text = R16

            Txt_結果.Text = R10

            Txt_7BIT_S.Text = R2.Substring(0, 1)
            If R10 = 0 Then
                Txt_6BIT_Z.Text = 1
            Else
                Txt_6BIT_Z.Text = 0
            End If
            If ((half_caluc_1) + (half_caluc_2) + 進2キャリー) >= 比較4 Then
                Txt_4BIT_H.Text = 1
            Else
                Txt_4BIT_H.Text = 0
            End If

            ' The decimal operands go through the same overflow rule as the hex branch above.
            If (S10 < 比較1 / 2) = (S102 < 比較1 / 2) AndAlso (R10 < 比較1 / 2) <> (S10 < 比較1 / 2) Then
                Txt_2BIT_P.Text = 1
            Else
                Txt_2BIT_P.Text = 0
            End If
            Txt_1BIT_N.Text = 0

            If 結果答え >= 比較1 Then
                Txt_0BIT_C.Text = 1
            Else
                Txt_0BIT_C.Text = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same calculation as ADC without a carry-in; the width constants mean the same. When the
    ''' plain + button is the selection, the sum is still shown but every flag box reads a dash.
    ''' </summary>
    Sub ADD()
        If Txt_入力1.Text = "" OrElse Txt_入力2.Text = "" Then
            MsgBox("入力されていません。", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "エラー")
            Return
        End If

        '16ビット比較用
        Dim 比較1 As Integer
        Dim 比較2 As Integer
        Dim 比較3 As Integer
        Dim 比較4 As Integer

        If RB_入力_1バイト.Checked Then
            比較1 = 256        ' 8bit用
            比較2 = 8
            比較3 = 2
            比較4 = 16      '（0~F)
        Else
            比較1 = 65536       ' 16bit用
            比較2 = 16
            比較3 = 4
            比較4 = 256  '（0~FF)
        End If

        If RB_入力_16進数.Checked Then

            Dim H1 As Integer = Convert.ToInt32(Txt_入力1.Text, 16)
            Dim H2 As Integer = Convert.ToInt32(Txt_入力2.Text, 16)

            '結果処理
            Dim 結果答え As Integer = H1 + H2
            Dim R10 As Integer
            ' Same wraparound as ADC. Example at 16 bits: FFFF + 0001 = 65536, which equals the
            ' modulus, so the result is 0000 with C=1.
            If 結果答え = 比較1 Then
                R10 = 0
            ElseIf 結果答え > 比較1 Then
                R10 = 結果答え - 比較1
            Else
                R10 = 結果答え
            End If

            Dim S2 As String = Convert.ToString(H1, 2).PadLeft(比較2, "0")
            Dim S2_2 As String = Convert.ToString(H2, 2).PadLeft(比較2, "0")
            Dim R2 As String = Convert.ToString(R10, 2).PadLeft(比較2, "0")
            Dim R16 As String = Hex(R10).PadLeft(比較3, "0")


            'half_caluc用
            Dim half_caluc_1 As Integer = Convert.ToInt32(S2.Substring(比較2 / 2, 比較2 / 2), 2)
            Dim half_caluc_2 As Integer = Convert.ToInt32(S2_2.Substring(比較2 / 2, 比較2 / 2), 2)


            Txt_表示1_2進.Text = S2
            Txt_表示2_2進.Text = S2_2
            Txt_表示3_2進.Text = R2
            Txt_表示1_1016進.Text = H1
            Txt_表示2_1016進.Text = H2
            Txt_表示3_1016進.Text = R10

            Txt_結果.Text = R16

            ' The plain + option shows no flags.
            If RB_purasu.Checked Then
                Txt_7BIT_S.Text = "-"
                Txt_6BIT_Z.Text = "-"
                Txt_4BIT_H.Text = "-"
                Txt_2BIT_P.Text = "-"
                Txt_1BIT_N.Text = "-"
                Txt_0BIT_C.Text = "-"

            Else


                Txt_7BIT_S.Text = R2.Substring(0, 1)
                If R10 = 0 Then
                    Txt_6BIT_Z.Text = 1
                Else
                    Txt_6BIT_Z.Text = 0
                End If
                ' H is 1 when the low halves alone reach 比較4. Example: 08 + 08 gives 16, so H=1.
                If (half_caluc_1) + (half_caluc_2) >= 比較4 Then
                    Txt_4BIT_H.Text = 1
                Else
                    Txt_4BIT_H.Text = 0
                End If

                ' V is 1 for same-sign operands whose wrapped result has the other sign. 40 + 40 =
                ' 80 sets it; so does 80 + 80, which wraps to 00.
                If (H1 < 比較1 / 2) = (H2 < 比較1 / 2) AndAlso (R10 < 比較1 / 2) <> (H1 < 比較1 / 2) Then
                    Txt_2BIT_P.Text = 1
                Else
                    Txt_2BIT_P.Text = 0
                End If
                Txt_1BIT_N.Text = 0

                If 結果答え >= 比較1 Then
                    Txt_0BIT_C.Text = 1
                Else
                    Txt_0BIT_C.Text = 0
                End If
            End If

        Else

            Dim S10 As Integer = Convert.ToInt32(Txt_入力1.Text)
            Dim S102 As Integer = Convert.ToInt32(Txt_入力2.Text)

            ' Decimal inputs are checked against 比較1 − 1 before anything is computed.
            If S10 > 比較1 - 1 OrElse S102 > 比較1 - 1 Then
                MsgBox("入力は" & 比較1 - 1 & "までです。", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "エラー")
                Return
            End If


            '結果処理
            Dim 結果答え As Integer = S10 + S102
            Dim R10 As Integer
            If 結果答え = 比較1 Then
                R10 = 0
            ElseIf 結果答え > 比較1 Then
                R10 = 結果答え - 比較1
            Else
                R10 = 結果答え
            End If

            Dim S2 As String = Convert.ToString(S10, 2).PadLeft(比較2, "0")
            Dim S2_2 As String = Convert.ToString(S102, 2).PadLeft(比較2, "0")
            Dim R2 As String = Convert.ToString(R10, 2).PadLeft(比較2, "0")
            Dim H1 As String = Hex(S10).PadLeft(比較3, "0")
            Dim H2 As String = Hex(S102).PadLeft(比較3, "0")
            Dim R16 As String = Hex(R10).PadLeft(比較3, "0")


            'half_caluc用
            Dim half_caluc_1 As Integer = Convert.ToInt32(S2.Substring(比較2 / 2, 比較2 / 2), 2)
            Dim half_caluc_2 As Integer = Convert.ToInt32(S2_2.Substring(比較2 / 2, 比較2 / 2), 2)

            ' For 16-bit decimal input the binary boxes show dashes instead of bits; hex input
            ' always shows bits.
            If RB_入力_1バイト.Checked Then
                Txt_表示1_2進.Text = S2
                Txt_表示2_2進.Text = S2_2
                Txt_表示3_2進.Text = R2
            Else
                Txt_表示1_2進.Text = "--------"
                Txt_表示2_2進.Text = "--------"
                Txt_表示3_2進.Text = "--------"
            End If
            Txt_表示1_1016進.Text = H1
            Txt_表示2_1016進.Text = H2
            Txt_表示3_1016進.Text = R16

            Txt_結果.Text = R10

            If RB_purasu.Checked Then
                Txt_7BIT_S.Text = "-"
                Txt_6BIT_Z.Text = "-"
                Txt_4BIT_H.Text = "-"
                Txt_2BIT_P.Text = "-"
                Txt_1BIT_N.Text = "-"
                Txt_0BIT_C.Text = "-"

            Else


                Txt_7BIT_S.Text = R2.Substring(0, 1)
                If R10 = 0 Then
                    Txt_6BIT_Z.Text = 1
                Else
                    Txt_6BIT_Z.Text = 0
                End If
                If (half_caluc_1) + (half_caluc_2) >= 比較4 Then
                    Txt_4BIT_H.Text = 1
                Else
                    Txt_4BIT_H.Text = 0
                End If

                If (S10 < 比較1 / 2) = (S102 < 比較1 / 2) AndAlso (R10 < 比較1 / 2) <> (S10 < 比較1 / 2) Then
                    Txt_2BIT_P.Text = 1
                Else
                    Txt_2BIT_P.Text = 0
                End If
                Txt_1BIT_N.Text = 0

                If 結果答え >= 比較1 Then
                    Txt_0BIT_C.Text = 1
                Else
                    Txt_0BIT_C.Text = 0
                End If
            End If


        End If

    End Sub

    ''' <summary>
    ''' Subtracts the second operand and the chosen borrow from the first at 8 or 16 bits, wraps
    ''' negative results by adding the modulus, and sets N=1. C is the borrow out of the top bit; H
    ''' is the borrow out of the low half. Example at 8 bits: 00 − 00 with carry 1 gives FF with
    ''' C=1, H=1 and S=1.
    ''' </summary>
    Sub SBC()
        If Txt_入力1.Text = "" OrElse Txt_入力2.Text = "" Then
            MsgBox("入力されていません。", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "エラー")
            Return
        End If

        '16ビット比較用
        Dim 比較1 As Integer
        Dim 比較2 As Integer
        Dim 比較3 As Integer

        ' Only three width constants are needed, because the half-borrow test compares the low
        ' halves directly instead of using a threshold.
        If RB_入力_1バイト.Checked Then
            比較1 = 256        ' 8bit用
            比較2 = 8
            比較3 = 2
        Else
            比較1 = 65536       ' 16bit用
            比較2 = 16
            比較3 = 4
        End If


        If RB_入力_16進数.Checked Then


            Dim 進2キャリ As Integer
            If RB_キャリーなし.Checked Then
                進2キャリ = 0
            Else
                進2キャリ = 1
            End If

            Dim H1 As Integer = Convert.ToInt32(Txt_入力1.Text, 16)
            Dim H2 As Integer = Convert.ToInt32(Txt_入力2.Text, 16)


            '結果処理
            Dim R10 As Integer
            ' Without carry the three cases are equal operands, a borrow, and a plain difference.
            ' Example: 10 − 20 gives 256 − 16 = 240, that is F0.
            If 進2キャリ = 0 Then
                If H1 = H2 Then
                    R10 = 0
                ElseIf H1 < H2 Then
                    R10 = 比較1 - (H2 - H1)
                Else
                    R10 = H1 - H2
                End If

            Else

                ' With carry the subtrahend becomes H2 + 1, and the equal case falls into the
                ' second branch, giving 0.
                If H1 < H2 + 進2キャリ Then
                    R10 = 比較1 - (H2 + 進2キャリ - H1)
                Else
                    R10 = H1 - (H2 + 進2キャリ)
                End If
            End If

            Dim S2 As String = Convert.ToString(H1, 2).PadLeft(比較2, "0")
            Dim S2_2 As String = Convert.ToString(H2, 2).PadLeft(比較2, "0")
            Dim R2 As String = Convert.ToString(R10, 2).PadLeft(比較2, "0")
            Dim R16 As String = Hex(R10).PadLeft(比較3, "0")


            'half_caluc用
            Dim half_caluc_1 As Integer = Convert.ToInt32(S2.Substring(比較2 / 2, 比較2 / 2), 2)
            Dim half_caluc_2 As Integer = Convert.ToInt32(S2_2.Substring(比較2 / 2, 比較2 / 2), 2)


            Txt_表示1_2進.Text = S2
            Txt_表示2_2進.Text = S2_2
            Txt_表示3_2進.Text = R2
            Txt_表示1_1016進.Text = H1
            Txt_表示2_1016進.Text = H2
            Txt_表示3_1016進.Text = R10

            Txt_結果.Text = R16

            Txt_7BIT_S.Text = R2.Substring(0, 1)
            If R10 = 0 Then
                Txt_6BIT_Z.Text = 1
            Else
                Txt_6BIT_Z.Text = 0
            End If
            ' H is the low-half borrow: 0 when the first low half covers the second plus carry.
            ' Example: 10 − 01 has 0 < 1, so H=1.
            If half_caluc_1 >= (half_caluc_2 + 進2キャリ) Then
                Txt_4BIT_H.Text = 0
            Else
                Txt_4BIT_H.Text = 1
            End If


            ' P/V is 1 only when the operands differ in sign bit and the result's sign bit differs
            ' from the first operand's. Example: 80h - 01h = 7Fh gives P/V=1.
            If (H1 < 比較1 / 2) <> (H2 < 比較1 / 2) AndAlso (R10 < 比較1 / 2) <> (H1 < 比較1 / 2) Then
                Txt_2BIT_P.Text = 1
            Else
                Txt_2BIT_P.Text = 0
            End If
            ' Subtraction always sets N.
            Txt_1BIT_N.Text = 1

            ' C is the borrow, tested on the unwrapped operands.
            If H1 < H2 + 進2キャリ Then
                Txt_0BIT_C.Text = 1
            Else
                Txt_0BIT_C.Text = 0
            End If

        Else

            Dim 進2キャリ As Integer
            If RB_キャリーなし.Checked Then
                進2キャリ = 0
            Else
                進2キャリ = 1
            End If

            Dim S10 As Integer = Convert.ToInt32(Txt_入力1.Text)
            Dim S102 As Integer = Convert.ToInt32(Txt_入力2.Text)

            If S10 > 比較1 - 1 OrElse S102 > 比較1 - 1 Then
                MsgBox("入力は" & 比較1 - 1 & "までです。", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "エラー")
                Return
            End If


            '結果処理
            Dim R10 As Integer
            ' The decimal branch folds the carry into one three-way test instead of splitting on
            ' it; the results match the hex branch.
            If S10 = S102 + 進2キャリ Then
                R10 = 0
            ElseIf S10 < S102 + 進2キャリ Then
                R10 = 比較1 - (S102 + 進2キャリ - S10)
            Else
                R10 = S10 - (S102 + 進2キャリ)
            End If

            Dim S2 As String = Convert.ToString(S10, 2).PadLeft(比較2, "0")
            Dim S2_2 As String = Convert.ToString(S102, 2).PadLeft(比較2, "0")
            Dim R2 As String = Convert.ToString(R10, 2).PadLeft(比較2, "0")
            Dim H1 As String = Hex(S10).PadLeft(比較3, "0")
            Dim H2 As String = Hex(S102).PadLeft(比較3, "0")
            Dim R16 As String = Hex(R10).PadLeft(比較3, "0")


            'half_caluc用
            Dim half_caluc_1 As Integer = Convert.ToInt32(S2.Substring(比較2 / 2, 比較2 / 2), 2)
            Dim half_caluc_2 As Integer = Convert.ToInt32(S2_2.Substring(比較2 / 2, 比較2 / 2), 2)


            ' As in ADD, 16-bit decimal input shows dashes in the binary boxes.
            If RB_入力_1バイト.Checked Then
                Txt_表示1_2進.Text = S2
                Txt_表示2_2進.Text = S2_2
                Txt_表示3_2進.Text = R2
            Else
                Txt_表示1_2進.Text = "--------"
                Txt_表示2_2進.Text = "--------"
                Txt_表示3_2進.Text = "--------"
            End If
            Txt_表示1_1016進.Text = H1
            Txt_表示2_1016進.Text = H2
            Txt_表示3_1016進.Text = R16

            Txt_結果.Text = R10

            Txt_7BIT_S.Text = R2.Substring(0, 1)
            If R10 = 0 Then
                Txt_6BIT_Z.Text = 1
            Else
                Txt_6BIT_Z.Text = 0
            End If
            If half_caluc_1 >= (half_caluc_2 + 進2キャリ) Then
                Txt_4BIT_H.Text = 0
            Else
                Txt_4BIT_H.Text = 1
            End If


            ' Same overflow rule as the hex branch. Example: 1 − 128 wraps to 129 (81h), which
            ' sets V.
            If (S10 < 比較1 / 2) <> (S102 < 比較1 / 2) AndAlso (R10 < 比較1 / 2) <> (S10 < 比較1 / 2) Then
                Txt_2BIT_P.Text = 1
            Else
                Txt_2BIT_P.Text = 0
            End If
            Txt_1BIT_N.Text = 1

            If S10 < S102 + 進2キャリ Then
                Txt_0BIT_C.Text = 1
            Else
                Txt_0BIT_C.Text = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Carry-free subtraction shared by SUB, CP and the minus button, with the same wraparound,
    ''' borrow and flag rules as SBC. CP takes this path unchanged, so it also shows the difference
    ''' as its result. The minus button shows the difference with every flag box set to a dash.
    ''' </summary>
    Sub 減SUB()
        If Txt_入力1.Text = "" OrElse Txt_入力2.Text = "" Then
            MsgBox("入力されていません。", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "エラー")
            Return
        End If

        '16ビット比較用
        Dim 比較1 As Integer
        Dim 比較2 As Integer
        Dim 比較3 As Integer

        If RB_入力_1バイト.Checked Then
            比較1 = 256        ' 8bit用
            比較2 = 8
            比較3 = 2
        Else
            比較1 = 65536       ' 16bit用
            比較2 = 16
            比較3 = 4
        End If

        If RB_入力_16進数.Checked Then
            Dim H1 As Integer = Convert.ToInt32(Txt_入力1.Text, 16)
            Dim H2 As Integer = Convert.ToInt32(Txt_入力2.Text, 16)

            '結果処理
            Dim R10 As Integer
            ' Example at 8 bits: 05 − 07 gives 256 − 2 = 254, that is FE, with C=1.
            If H1 = H2 Then
                R10 = 0
            ElseIf H1 < H2 Then
                R10 = 比較1 - (H2 - H1)
            Else
                R10 = H1 - H2
            End If


            Dim S2 As String = Convert.ToString(H1, 2).PadLeft(比較2, "0")
            Dim S2_2 As String = Convert.ToString(H2, 2).PadLeft(比較2, "0")
            Dim R2 As String = Convert.ToString(R10, 2).PadLeft(比較2, "0")
            Dim R16 As String = Hex(R10).PadLeft(比較3, "0")


            'half_caluc用
            Dim half_caluc_1 As Integer = Convert.ToInt32(S2.Substring(比較2 / 2, 比較2 / 2), 2)
            Dim half_caluc_2 As Integer = Convert.ToInt32(S2_2.Substring(比較2 / 2, 比較2 / 2), 2)


            Txt_表示1_2進.Text = S2
            Txt_表示2_2進.Text = S2_2
            Txt_表示3_2進.Text = R2
            Txt_表示1_1016進.Text = H1
            Txt_表示2_1016進.Text = H2
            Txt_表示3_1016進.Text = R10

            Txt_結果.Text = R16

            ' The minus button suppresses all flags.
            If RB_mainasu.Checked Then
                Txt_7BIT_S.Text = "-"
                Txt_6BIT_Z.Text = "-"
                Txt_4BIT_H.Text = "-"
                Txt_2BIT_P.Text = "-"
                Txt_1BIT_N.Text = "-"
                Txt_0BIT_C.Text = "-"
            Else


                Txt_7BIT_S.Text = R2.Substring(0, 1)
                If R10 = 0 Then
                    Txt_6BIT_Z.Text = 1
                Else
                    Txt_6BIT_Z.Text = 0
                End If
                ' Low-half borrow: H=0 when the first operand's low half is at least the second's.
                If half_caluc_1 >= half_caluc_2 Then
                    Txt_4BIT_H.Text = 0
                Else
                    Txt_4BIT_H.Text = 1
                End If


                ' V is 1 for operands of different sign when the result's sign differs from the
                ' first operand's.
                If (H1 < 比較1 / 2) <> (H2 < 比較1 / 2) AndAlso (R10 < 比較1 / 2) <> (H1 < 比較1 / 2) Then
                    Txt_2BIT_P.Text = 1
                Else
                    Txt_2BIT_P.Text = 0
                End If
                Txt_1BIT_N.Text = 1

                ' C is 1 exactly when the first operand is smaller, the case that wrapped above.
                If H1 < H2 Then
                    Txt_0BIT_C.Text = 1
                Else
                    Txt_0BIT_C.Text = 0
                End If
            End If

        Else


            Dim S10 As Integer = Convert.ToInt32(Txt_入力1.Text)
            Dim S102 As Integer = Convert.ToInt32(Txt_入力2.Text)

            ' Decimal inputs are checked against 255 or 65535.
            If S10 > 比較1 - 1 OrElse S102 > 比較1 - 1 Then
                MsgBox("入力は" & 比較1 - 1 & "までです。", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "エラー")
                Return
            End If


            '結果処理
            Dim R10 As Integer
            ' Same three-way wraparound as the hex branch.
            If S10 = S102 Then
                R10 = 0
            ElseIf S10 < S102 Then
                R10 = 比較1 - (S102 - S10)
            Else
                R10 = S10 - S102
            End If

            Dim S2 As String = Convert.ToString(S10, 2).PadLeft(比較2, "0")
            Dim S2_2 As String = Convert.ToString(S102, 2).PadLeft(比較2, "0")
            Dim R2 As String = Convert.ToString(R10, 2).PadLeft(比較2, "0")
            Dim H1 As String = Hex(S10).PadLeft(比較3, "0")
            Dim H2 As String = Hex(S102).PadLeft(比較3, "0")
            Dim R16 As String = Hex(R10).PadLeft(比較3, "0")


            'half_caluc用
            Dim half_caluc_1 As Integer = Convert.ToInt32(S2.Substring(比較2 / 2, 比較2 / 2), 2)
            Dim half_caluc_2 As Integer = Convert.ToInt32(S2_2.Substring(比較2 / 2, 比較2 / 2), 2)

            ' Unlike ADD and SBC, this branch shows binary at 16 bits in decimal mode too.
            Txt_表示1_2進.Text = S2
            Txt_表示2_2進.Text = S2_2
            Txt_表示3_2進.Text = R2
            Txt_表示1_1016進.Text = H1
            Txt_表示2_1016進.Text = H2
            Txt_表示3_1016進.Text = R16

            Txt_結果.Text = R10

            If RB_mainasu.Checked Then
                Txt_7BIT_S.Text = "-"
                Txt_6BIT_Z.Text = "-"
                Txt_4BIT_H.Text = "-"
                Txt_2BIT_P.Text = "-"
                Txt_1BIT_N.Text = "-"
                Txt_0BIT_C.Text = "-"
            Else
                Txt_7BIT_S.Text = R2.Substring(0, 1)
                If R10 = 0 Then
                    Txt_6BIT_Z.Text = 1
                Else
                    Txt_6BIT_Z.Text = 0
                End If
                If half_caluc_1 >= half_caluc_2 Then
                    Txt_4BIT_H.Text = 0
                Else
                    Txt_4BIT_H.Text = 1
                End If


                If (S10 < 比較1 / 2) <> (S102 < 比較1 / 2) AndAlso (R10 < 比較1 / 2) <> (S10 < 比較1 / 2) Then
                    Txt_2BIT_P.Text = 1
                Else
                    Txt_2BIT_P.Text = 0
                End If
                Txt_1BIT_N.Text = 1

                If S10 < S102 Then
                    Txt_0BIT_C.Text = 1
                Else
                    Txt_0BIT_C.Text = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Exchanges the upper and lower halves of one operand: nibbles at 8 bits, bytes at 16.
    ''' Example: 3C (00111100) becomes C3, and 1234 at 16 bits becomes 3412. No flags are computed;
    ''' every flag box shows a dash.
    ''' </summary>
    Sub swap()
        If Txt_入力1.Text = "" Then
            MsgBox("入力されていません。", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "エラー")
            Return
        End If

        '16ビット比較用
        Dim 比較1 As Integer
        Dim 比較2 As Integer
        Dim 比較3 As Integer

        If RB_入力_1バイト.Checked Then
            比較1 = 256        ' 8bit用
            比較2 = 8
            比較3 = 2
        Else
            比較1 = 65536       ' 16bit用
            比較2 = 16
            比較3 = 4
        End If

        ' Hex input has no range check; the input limit holds it to 2 or 4 digits.
        If RB_入力_16進数.Checked Then
            Dim H1 As Integer = Convert.ToInt32(Txt_入力1.Text, 16)

            Dim S2 As String = Convert.ToString(H1, 2).PadLeft(比較2, "0")
            ' A2 is the upper half. B2 puts the lower half first and A2 second; both come from a
            ' full-width string, so B2 is already 比較2 characters long.
            Dim A2 As String = S2.Substring(0, 比較2 / 2)
            Dim B2 As String = (S2.Substring(比較2 / 2, 比較2 / 2) & A2).PadLeft(比較2, "0")

            Dim B10 As Integer = Convert.ToInt32(B2, 2)
            Dim B16 As String = Hex(B10).PadLeft(比較3, "0")

            Txt_表示1_2進.Text = S2
            Txt_表示3_2進.Text = B2
            Txt_表示1_1016進.Text = H1
            Txt_表示3_1016進.Text = B10

            Txt_結果.Text = B16


            Txt_7BIT_S.Text = "-"
            Txt_6BIT_Z.Text = "-"
            Txt_4BIT_H.Text = "-"
            Txt_2BIT_P.Text = "-"
            Txt_1BIT_N.Text = "-"
            Txt_0BIT_C.Text = "-"

        Else
            Dim S10 As Integer = Convert.ToInt32(Txt_入力1.Text)

            ' Decimal input is checked against 255 or 65535.
            If S10 > 比較1 - 1 Then
                MsgBox("入力は" & 比較1 - 1 & "までです。", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "エラー")
                Return
            End If

            Dim H1 As String = Hex(S10).PadLeft(比較3, "0")

            Dim S2 As String = Convert.ToString(S10, 2).PadLeft(比較2, "0")
            Dim A2 As String = S2.Substring(0, 比較2 / 2)
            Dim B2 As String = (S2.Substring(比較2 / 2, 比較2 / 2) & A2).PadLeft(比較2, "0")

            Dim B10 As Integer = Convert.ToInt32(B2, 2)
            Dim B16 As String = Hex(B10).PadLeft(比較3, "0")

            Txt_表示1_2進.Text = S2
            Txt_表示3_2進.Text = B2
            ' The middle column shows hex and the result box shows decimal, mirroring the hex
            ' branch.
            Txt_表示1_1016進.Text = H1
            Txt_表示3_1016進.Text = B16

            Txt_結果.Text = B10


            Txt_7BIT_S.Text = "-"
            Txt_6BIT_Z.Text = "-"
            Txt_4BIT_H.Text = "-"
            Txt_2BIT_P.Text = "-"
            Txt_1BIT_N.Text = "-"
            Txt_0BIT_C.Text = "-"
        End If

    End Sub

#End Region

#Region "クリア"
    ''' <summary>
    ''' Resets both inputs, every output box and all flags to a dash. The byte-size and radix
    ''' handlers trigger it through PerformClick.
    ''' </summary>
    Private Sub Btn_クリア_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_クリア.Click
        Txt_入力1.Text = ""
        Txt_入力2.Text = ""

        Txt_結果.Text = ""
        Txt_表示1_2進.Text = ""
        Txt_表示2_2進.Text = ""
        Txt_表示3_2進.Text = ""
        Txt_表示1_1016進.Text = ""
        Txt_表示2_1016進.Text = ""
        Txt_表示3_1016進.Text = ""


        Txt_7BIT_S.Text = "-"
        Txt_6BIT_Z.Text = "-"
        Txt_4BIT_H.Text = "-"
        Txt_2BIT_P.Text = "-"
        Txt_1BIT_N.Text = "-"
        Txt_0BIT_C.Text = "-"
    End Sub

    ''' <summary>
    ''' Same reset as the clear button but keeps both inputs, so changing the operation discards
    ''' only old results.
    ''' </summary>
    Sub クリア2()

        Txt_結果.Text = ""
        Txt_表示1_2進.Text = ""
        Txt_表示2_2進.Text = ""
        Txt_表示3_2進.Text = ""
        Txt_表示1_1016進.Text = ""
        Txt_表示2_1016進.Text = ""
        Txt_表示3_1016進.Text = ""


        Txt_7BIT_S.Text = "-"
        Txt_6BIT_Z.Text = "-"
        Txt_4BIT_H.Text = "-"
        Txt_2BIT_P.Text = "-"
        Txt_1BIT_N.Text = "-"
        Txt_0BIT_C.Text = "-"
    End Sub
#End Region

#Region "キー入力"
    ''' <summary>
    ''' Filters typed characters for both input boxes by the current radix. Hex mode accepts 0-9,
    ''' A-F in either case, and Backspace; decimal mode accepts only 0-9 and Backspace. Setting
    ''' e.Handled drops the character. Lowercase hex passes through, and the base-16 conversions
    ''' accept it.
    ''' </summary>
    Private Sub TextBox_任意データ_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_入力1.KeyPress, Txt_入力2.KeyPress
        If RB_入力_16進数.Checked Then
            If ((e.KeyChar < "0"c) Or (e.KeyChar > "9"c)) And (e.KeyChar <> "A"c) And (e.KeyChar <> "a"c) And (e.KeyChar <> "B"c) And (e.KeyChar <> "b"c) And (e.KeyChar <> "C"c) And (e.KeyChar <> "c"c) And (e.KeyChar <> "D"c) And (e.KeyChar <> "d"c) And (e.KeyChar <> "E"c) And (e.KeyChar <> "e"c) And (e.KeyChar <> "F"c) And (e.KeyChar <> "f"c) And (e.KeyChar <> vbBack) Then
                e.Handled = True
            End If
        Else
            If ((e.KeyChar < "0"c) Or (e.KeyChar > "9"c)) And (e.KeyChar <> vbBack) Then
                e.Handled = True
            End If
        End If


    End Sub

#End Region

#Region "ラジオボタン"
    ''' <summary>
    ''' Lays out the form for AND: both inputs and the result row are visible, and the carry and
    ''' byte-size groups are disabled and forced to no carry and one byte. The A/M labels and lower
    ''' labels are hidden, and the middle-column labels follow the radix. It runs on every change of
    ''' this button's Checked state, whether selecting or deselecting, and ends with クリア2. Forcing
    ''' one byte can raise that option's handler, which also clears both inputs.
    ''' </summary>
    Private Sub RB_and_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_AND.CheckedChanged
        Lbl_演算名.Text = "AND"
        Lbl_PV.Text = "P"
        Txt_入力2.Visible = True
        Txt_表示2_2進.Visible = True
        Txt_表示2_1016進.Visible = True
        Lbl_イコール.Visible = True
        GpBox_キャリー.Enabled = False
        RB_キャリーなし.Checked = True
        Lbl_A.Visible = False
        Lbl_M.Visible = False
        GpBox_入力_バイト.Enabled = False
        RB_入力_1バイト.Checked = True
        Txt_結果.Visible = True
        Txt_表示3_2進.Visible = True
        Txt_表示3_1016進.Visible = True
        Lbl_下1.Visible = False
        Lbl_下2.Visible = False

        If RB_入力_16進数.Checked Then
            Lbl_1016進数_1.Text = "16進"
            Lbl_1016進数_2.Text = "10進"
        Else

            Lbl_1016進数_1.Text = "10進"
            Lbl_1016進数_2.Text = "16進"
        End If

        クリア2()
    End Sub

    ''' <summary>
    ''' Same layout as AND, naming OR.
    ''' </summary>
    Private Sub RB_OR_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_OR.CheckedChanged
        Lbl_演算名.Text = "OR"
        Lbl_PV.Text = "P"
        Txt_入力2.Visible = True
        Txt_表示2_2進.Visible = True
        Txt_表示2_1016進.Visible = True
        Lbl_イコール.Visible = True
        GpBox_キャリー.Enabled = False
        RB_キャリーなし.Checked = True
        Lbl_A.Visible = False
        Lbl_M.Visible = False
        GpBox_入力_バイト.Enabled = False
        RB_入力_1バイト.Checked = True
        Txt_結果.Visible = True
        Txt_表示3_2進.Visible = True
        Txt_表示3_1016進.Visible = True
        Lbl_下1.Visible = False
        Lbl_下2.Visible = False

        If RB_入力_16進数.Checked Then
            Lbl_1016進数_1.Text = "16進"
            Lbl_1016進数_2.Text = "10進"
        Else

            Lbl_1016進数_1.Text = "10進"
            Lbl_1016進数_2.Text = "16進"
        End If

        クリア2()
    End Sub

    ''' <summary>
    ''' Same layout as AND, naming XOR.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_XOR.CheckedChanged
        Lbl_演算名.Text = "XOR"
        Lbl_PV.Text = "P"
        Txt_入力2.Visible = True
        Txt_表示2_2進.Visible = True
        Txt_表示2_1016進.Visible = True
        Lbl_イコール.Visible = True
        GpBox_キャリー.Enabled = False
        RB_キャリーなし.Checked = True
        Lbl_A.Visible = False
        Lbl_M.Visible = False
        GpBox_入力_バイト.Enabled = False
        RB_入力_1バイト.Checked = True
        Txt_結果.Visible = True
        Txt_表示3_2進.Visible = True
        Txt_表示3_1016進.Visible = True
        Lbl_下1.Visible = False
        Lbl_下2.Visible = False

        If RB_入力_16進数.Checked Then
            Lbl_1016進数_1.Text = "16進"
            Lbl_1016進数_2.Text = "10進"
        Else

            Lbl_1016進数_1.Text = "10進"
            Lbl_1016進数_2.Text = "16進"
        End If

        クリア2()
    End Sub

    ''' <summary>
    ''' Single-operand layout for SLA: the second input, its rows and the equals label are hidden,
    ''' and carry and width are fixed to no carry and one byte.
    ''' </summary>
    Private Sub RB_左シフト_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_SLA.CheckedChanged
        Lbl_演算名.Text = "　左シフト→"
        Lbl_PV.Text = "P"
        Txt_入力2.Visible = False
        Txt_表示2_2進.Visible = False
        Txt_表示2_1016進.Visible = False
        Lbl_イコール.Visible = False
        GpBox_キャリー.Enabled = False
        RB_キャリーなし.Checked = True
        Lbl_A.Visible = False
        Lbl_M.Visible = False
        GpBox_入力_バイト.Enabled = False
        RB_入力_1バイト.Checked = True
        Txt_結果.Visible = True
        Txt_表示3_2進.Visible = True
        Txt_表示3_1016進.Visible = True
        Lbl_下1.Visible = False
        Lbl_下2.Visible = False

        If RB_入力_16進数.Checked Then
            Lbl_1016進数_1.Text = "16進"
            Lbl_1016進数_2.Text = "10進"
        Else

            Lbl_1016進数_1.Text = "10進"
            Lbl_1016進数_2.Text = "16進"
        End If

        クリア2()
    End Sub

    ''' <summary>
    ''' Same single-operand layout, for SRL.
    ''' </summary>
    Private Sub RB_右シフト_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_SRL.CheckedChanged
        Lbl_演算名.Text = "　右シフト→"
        Lbl_PV.Text = "P"
        Txt_入力2.Visible = False
        Txt_表示2_2進.Visible = False
        Txt_表示2_1016進.Visible = False
        Lbl_イコール.Visible = False
        GpBox_キャリー.Enabled = False
        RB_キャリーなし.Checked = True
        Lbl_A.Visible = False
        Lbl_M.Visible = False
        GpBox_入力_バイト.Enabled = False
        RB_入力_1バイト.Checked = True
        Txt_結果.Visible = True
        Txt_表示3_2進.Visible = True
        Txt_表示3_1016進.Visible = True
        Lbl_下1.Visible = False
        Lbl_下2.Visible = False

        If RB_入力_16進数.Checked Then
            Lbl_1016進数_1.Text = "16進"
            Lbl_1016進数_2.Text = "10進"
        Else

            Lbl_1016進数_1.Text = "10進"
            Lbl_1016進数_2.Text = "16進"
        End If

        クリア2()
    End Sub

    ''' <summary>
    ''' Shared by RLC and RLCA; same single-operand layout as the shifts.
    ''' </summary>
    Private Sub RB_左ローテート_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_RLCA.CheckedChanged, RB_RLC.CheckedChanged
        Lbl_演算名.Text = " 左ローテート→"
        Lbl_PV.Text = "P"
        Txt_入力2.Visible = False
        Txt_表示2_2進.Visible = False
        Txt_表示2_1016進.Visible = False
        Lbl_イコール.Visible = False
        GpBox_キャリー.Enabled = False
        RB_キャリーなし.Checked = True
        Lbl_A.Visible = False
        Lbl_M.Visible = False
        GpBox_入力_バイト.Enabled = False
        RB_入力_1バイト.Checked = True
        Txt_結果.Visible = True
        Txt_表示3_2進.Visible = True
        Txt_表示3_1016進.Visible = True
        Lbl_下1.Visible = False
        Lbl_下2.Visible = False

        If RB_入力_16進数.Checked Then
            Lbl_1016進数_1.Text = "16進"
            Lbl_1016進数_2.Text = "10進"
        Else

            Lbl_1016進数_1.Text = "10進"
            Lbl_1016進数_2.Text = "16進"
        End If

        クリア2()
    End Sub

    ''' <summary>
    ''' Shared by RRC and RRCA; same layout as the left rotate.
    ''' </summary>
    Private Sub RB_右ローテート_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_RRCA.CheckedChanged, RB_RRC.CheckedChanged
        Lbl_演算名.Text = " 右ローテート→"
        Lbl_PV.Text = "P"
        Txt_入力2.Visible = False
        Txt_表示2_2進.Visible = False
        Txt_表示2_1016進.Visible = False
        Lbl_イコール.Visible = False
        GpBox_キャリー.Enabled = False
        RB_キャリーなし.Checked = True
        Lbl_A.Visible = False
        Lbl_M.Visible = False
        GpBox_入力_バイト.Enabled = False
        RB_入力_1バイト.Checked = True
        Txt_結果.Visible = True
        Txt_表示3_2進.Visible = True
        Txt_表示3_1016進.Visible = True
        Lbl_下1.Visible = False
        Lbl_下2.Visible = False

        If RB_入力_16進数.Checked Then
            Lbl_1016進数_1.Text = "16進"
            Lbl_1016進数_2.Text = "10進"
        Else

            Lbl_1016進数_1.Text = "10進"
            Lbl_1016進数_2.Text = "16進"
        End If

        クリア2()
    End Sub

    ''' <summary>
    ''' ADC layout: both inputs shown, the P/V label set to V, and both the carry and byte-size
    ''' groups enabled, with their current selections kept.
    ''' </summary>
    Private Sub RB_加算_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_ADC.CheckedChanged
        Lbl_演算名.Text = " +"
        Lbl_PV.Text = "V"
        Txt_入力2.Visible = True
        Txt_表示2_2進.Visible = True
        Txt_表示2_1016進.Visible = True
        Lbl_イコール.Visible = True
        GpBox_キャリー.Enabled = True
        Lbl_A.Visible = False
        Lbl_M.Visible = False
        GpBox_入力_バイト.Enabled = True
        Txt_結果.Visible = True
        Txt_表示3_2進.Visible = True
        Txt_表示3_1016進.Visible = True
        Lbl_下1.Visible = False
        Lbl_下2.Visible = False

        If RB_入力_16進数.Checked Then
            Lbl_1016進数_1.Text = "16進"
            Lbl_1016進数_2.Text = "10進"
        Else

            Lbl_1016進数_1.Text = "10進"
            Lbl_1016進数_2.Text = "16進"
        End If
        クリア2()
    End Sub

    ''' <summary>
    ''' SBC layout, identical to ADC apart from the operator text.
    ''' </summary>
    Private Sub RB_減算_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_SBC.CheckedChanged
        Lbl_演算名.Text = " -"
        Lbl_PV.Text = "V"
        Txt_入力2.Visible = True
        Txt_表示2_2進.Visible = True
        Txt_表示2_1016進.Visible = True
        Lbl_イコール.Visible = True
        GpBox_キャリー.Enabled = True
        Lbl_A.Visible = False
        Lbl_M.Visible = False
        GpBox_入力_バイト.Enabled = True
        Txt_結果.Visible = True
        Txt_表示3_2進.Visible = True
        Txt_表示3_1016進.Visible = True
        Lbl_下1.Visible = False
        Lbl_下2.Visible = False

        If RB_入力_16進数.Checked Then
            Lbl_1016進数_1.Text = "16進"
            Lbl_1016進数_2.Text = "10進"
        Else

            Lbl_1016進数_1.Text = "10進"
            Lbl_1016進数_2.Text = "16進"
        End If
        クリア2()
    End Sub

    ''' <summary>
    ''' RL layout: like the shifts, but the carry group stays enabled so a carry-in can be chosen;
    ''' width stays forced to one byte.
    ''' </summary>
    Private Sub RB_RL_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_RL.CheckedChanged
        Lbl_演算名.Text = " 左ローテート→"
        Lbl_PV.Text = "P"
        Txt_入力2.Visible = False
        Txt_表示2_2進.Visible = False
        Txt_表示2_1016進.Visible = False
        Lbl_イコール.Visible = False
        GpBox_キャリー.Enabled = True
        Lbl_A.Visible = False
        Lbl_M.Visible = False
        GpBox_入力_バイト.Enabled = False
        RB_入力_1バイト.Checked = True
        Txt_結果.Visible = True
        Txt_表示3_2進.Visible = True
        Txt_表示3_1016進.Visible = True
        Lbl_下1.Visible = False
        Lbl_下2.Visible = False

        If RB_入力_16進数.Checked Then
            Lbl_1016進数_1.Text = "16進"
            Lbl_1016進数_2.Text = "10進"
        Else

            Lbl_1016進数_1.Text = "10進"
            Lbl_1016進数_2.Text = "16進"
        End If

        クリア2()
    End Sub

    ''' <summary>
    ''' RR layout, same as RL.
    ''' </summary>
    Private Sub RB_RR_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_RR.CheckedChanged
        Lbl_演算名.Text = " 右ローテート→"
        Lbl_PV.Text = "P"
        Txt_入力2.Visible = False
        Txt_表示2_2進.Visible = False
        Txt_表示2_1016進.Visible = False
        Lbl_イコール.Visible = False
        GpBox_キャリー.Enabled = True
        Lbl_A.Visible = False
        Lbl_M.Visible = False
        GpBox_入力_バイト.Enabled = False
        RB_入力_1バイト.Checked = True
        Txt_結果.Visible = True
        Txt_表示3_2進.Visible = True
        Txt_表示3_1016進.Visible = True
        Lbl_下1.Visible = False
        Lbl_下2.Visible = False

        If RB_入力_16進数.Checked Then
            Lbl_1016進数_1.Text = "16進"
            Lbl_1016進数_2.Text = "10進"
        Else

            Lbl_1016進数_1.Text = "10進"
            Lbl_1016進数_2.Text = "16進"
        End If

        クリア2()
    End Sub

    ''' <summary>
    ''' SRA layout, same as SRL.
    ''' </summary>
    Private Sub RB_SRA_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_SRA.CheckedChanged
        Lbl_演算名.Text = "　右シフト→"
        Lbl_PV.Text = "P"
        Txt_入力2.Visible = False
        Txt_表示2_2進.Visible = False
        Txt_表示2_1016進.Visible = False
        Lbl_イコール.Visible = False
        GpBox_キャリー.Enabled = False
        RB_キャリーなし.Checked = True
        Lbl_A.Visible = False
        Lbl_M.Visible = False
        GpBox_入力_バイト.Enabled = False
        RB_入力_1バイト.Checked = True
        Txt_結果.Visible = True
        Txt_表示3_2進.Visible = True
        Txt_表示3_1016進.Visible = True
        Lbl_下1.Visible = False
        Lbl_下2.Visible = False

        If RB_入力_16進数.Checked Then
            Lbl_1016進数_1.Text = "16進"
            Lbl_1016進数_2.Text = "10進"
        Else

            Lbl_1016進数_1.Text = "10進"
            Lbl_1016進数_2.Text = "16進"
        End If

        クリア2()
    End Sub

    ''' <summary>
    ''' Shared by ADD and the plain + button: carry forced off and disabled, and the byte-size group
    ''' enabled with its selection kept.
    ''' </summary>
    Private Sub RB_ADD_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_purasu.CheckedChanged, RB_ADD.CheckedChanged
        Lbl_演算名.Text = " +"
        Lbl_PV.Text = "V"
        Txt_入力2.Visible = True
        Txt_表示2_2進.Visible = True
        Txt_表示2_1016進.Visible = True
        Lbl_イコール.Visible = True
        Lbl_A.Visible = False
        Lbl_M.Visible = False
        GpBox_キャリー.Enabled = False
        RB_キャリーなし.Checked = True
        GpBox_入力_バイト.Enabled = True
        Txt_結果.Visible = True
        Txt_表示3_2進.Visible = True
        Txt_表示3_1016進.Visible = True
        Lbl_下1.Visible = False
        Lbl_下2.Visible = False

        If RB_入力_16進数.Checked Then
            Lbl_1016進数_1.Text = "16進"
            Lbl_1016進数_2.Text = "10進"
        Else

            Lbl_1016進数_1.Text = "10進"
            Lbl_1016進数_2.Text = "16進"
        End If
        クリア2()
    End Sub

    ''' <summary>
    ''' Shared by SUB and the minus button: carry forced off, byte-size group enabled but reset to
    ''' one byte.
    ''' </summary>
    Private Sub RB_SUB_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_mainasu.CheckedChanged, RB_SUB.CheckedChanged
        Lbl_演算名.Text = " -"
        Lbl_PV.Text = "V"
        Txt_入力2.Visible = True
        Txt_表示2_2進.Visible = True
        Txt_表示2_1016進.Visible = True
        Lbl_イコール.Visible = True
        Lbl_A.Visible = False
        Lbl_M.Visible = False
        GpBox_キャリー.Enabled = False
        RB_キャリーなし.Checked = True
        GpBox_入力_バイト.Enabled = True
        RB_入力_1バイト.Checked = True
        Txt_結果.Visible = True
        Txt_表示3_2進.Visible = True
        Txt_表示3_1016進.Visible = True
        Lbl_下1.Visible = False
        Lbl_下2.Visible = False

        If RB_入力_16進数.Checked Then
            Lbl_1016進数_1.Text = "16進"
            Lbl_1016進数_2.Text = "10進"
        Else

            Lbl_1016進数_1.Text = "10進"
            Lbl_1016進数_2.Text = "16進"
        End If
        クリア2()

    End Sub

    ''' <summary>
    ''' RLD layout: both inputs appear under the A and M labels, and the result row is hidden
    ''' because the new bytes replace the second row. The middle column is labelled 結果.
    ''' </summary>
    Private Sub RB_RLD_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_RLD.CheckedChanged
        Lbl_演算名.Text = ""
        Lbl_PV.Text = "P"
        Txt_入力2.Visible = True
        Txt_表示2_2進.Visible = True
        Txt_表示2_1016進.Visible = True
        Lbl_イコール.Visible = False
        Lbl_A.Visible = True
        Lbl_M.Visible = True
        GpBox_キャリー.Enabled = False
        RB_キャリーなし.Checked = True
        GpBox_入力_バイト.Enabled = False
        RB_入力_1バイト.Checked = True
        Txt_結果.Visible = False
        Txt_表示3_2進.Visible = False
        Txt_表示3_1016進.Visible = False
        Lbl_下1.Visible = True
        Lbl_下1.Text = "↓   左ローテート"
        Lbl_下2.Visible = True

        If RB_入力_16進数.Checked Then
            Lbl_1016進数_1.Text = "16進"
            Lbl_1016進数_2.Text = "結果"
        Else
            Lbl_1016進数_1.Text = "10進"
            Lbl_1016進数_2.Text = "結果"
        End If
        クリア2()

    End Sub

    ''' <summary>
    ''' RRD layout, same as RLD except the lower label names a right rotate.
    ''' </summary>
    Private Sub RB_RRD_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_RRD.CheckedChanged
        Lbl_演算名.Text = ""
        Lbl_PV.Text = "P"
        Txt_入力2.Visible = True
        Txt_表示2_2進.Visible = True
        Txt_表示2_1016進.Visible = True
        Lbl_イコール.Visible = False
        Lbl_A.Visible = True
        Lbl_M.Visible = True
        GpBox_キャリー.Enabled = False
        RB_キャリーなし.Checked = True
        GpBox_入力_バイト.Enabled = False
        RB_入力_1バイト.Checked = True
        Txt_結果.Visible = False
        Txt_表示3_2進.Visible = False
        Txt_表示3_1016進.Visible = False
        Lbl_下1.Visible = True
        Lbl_下1.Text = "↓   右ローテート"
        Lbl_下2.Visible = True

        If RB_入力_16進数.Checked Then
            Lbl_1016進数_1.Text = "16進"
            Lbl_1016進数_2.Text = "結果"
        Else
            Lbl_1016進数_1.Text = "10進"
            Lbl_1016進数_2.Text = "結果"
        End If
        クリア2()
    End Sub

    ''' <summary>
    ''' CP layout: like SUB but without the equals label.
    ''' </summary>
    Private Sub RB_CP_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_CP.CheckedChanged
        Lbl_演算名.Text = " -"
        Lbl_PV.Text = "V"
        Txt_入力2.Visible = True
        Txt_表示2_2進.Visible = True
        Txt_表示2_1016進.Visible = True
        Lbl_イコール.Visible = False
        Lbl_A.Visible = False
        Lbl_M.Visible = False
        GpBox_キャリー.Enabled = False
        RB_キャリーなし.Checked = True
        GpBox_入力_バイト.Enabled = True
        RB_入力_1バイト.Checked = True
        Txt_結果.Visible = True
        Txt_表示3_2進.Visible = True
        Txt_表示3_1016進.Visible = True
        Lbl_下1.Visible = False
        Lbl_下2.Visible = False

        If RB_入力_16進数.Checked Then
            Lbl_1016進数_1.Text = "16進"
            Lbl_1016進数_2.Text = "10進"
        Else

            Lbl_1016進数_1.Text = "10進"
            Lbl_1016進数_2.Text = "16進"
        End If
        クリア2()
    End Sub

    ''' <summary>
    ''' SWAP layout: one input, carry off, and the byte-size group enabled but reset to one byte, so
    ''' nibble and byte swaps can both be chosen.
    ''' </summary>
    Private Sub RB_SWAP_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_SWAP.CheckedChanged
        Lbl_演算名.Text = "    SWAP →"
        Lbl_PV.Text = "V"
        Txt_入力2.Visible = False
        Txt_表示2_2進.Visible = False
        Txt_表示2_1016進.Visible = False
        Lbl_イコール.Visible = False
        Lbl_A.Visible = False
        Lbl_M.Visible = False
        GpBox_キャリー.Enabled = False
        RB_キャリーなし.Checked = True
        GpBox_入力_バイト.Enabled = True
        RB_入力_1バイト.Checked = True
        Txt_結果.Visible = True
        Txt_表示3_2進.Visible = True
        Txt_表示3_1016進.Visible = True
        Lbl_下1.Visible = False
        Lbl_下2.Visible = False

        If RB_入力_16進数.Checked Then
            Lbl_1016進数_1.Text = "16進"
            Lbl_1016進数_2.Text = "10進"
        Else

            Lbl_1016進数_1.Text = "10進"
            Lbl_1016進数_2.Text = "16進"
        End If
        クリア2()
    End Sub

#End Region

#Region "ラジオボタンサブ"
    ''' <summary>
    ''' Runs when the one-byte option changes either way. It sets the input limit to the widest byte
    ''' in the current radix: two hex digits for FF, or three decimal digits, which still allow 999,
    ''' so the routines check 255. It clears the whole form unless the two-byte option reads checked
    ''' at that moment.
    ''' </summary>
    Private Sub RB_8BIT_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_入力_1バイト.CheckedChanged
        If RB_入力_16進数.Checked Then
            Txt_入力1.MaxLength = 2
            Txt_入力2.MaxLength = 2
        Else
            Txt_入力1.MaxLength = 3
            Txt_入力2.MaxLength = 3
        End If

        If RB_入力_2バイト.Checked = False Then
            Btn_クリア.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Two-byte counterpart: four hex digits for FFFF or five decimal digits, which still allow
    ''' 99999, so the routines check 65535. It clears the form only when the two-byte option reads
    ''' unchecked, when this change deselected it.
    ''' </summary>
    Private Sub RB_16BIT_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_入力_2バイト.CheckedChanged
        If RB_入力_16進数.Checked Then
            Txt_入力1.MaxLength = 4
            Txt_入力2.MaxLength = 4
        Else
            Txt_入力1.MaxLength = 5
            Txt_入力2.MaxLength = 5
        End If

        If RB_入力_2バイト.Checked = False Then
            Btn_クリア.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Switching to hex input: the input length follows the byte setting, and the form is cleared
    ''' so decimal text is not parsed as hex.
    ''' </summary>
    Private Sub RB_入力_16進数_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_入力_16進数.CheckedChanged
        If RB_入力_1バイト.Checked Then
            Txt_入力1.MaxLength = 2
            Txt_入力2.MaxLength = 2
        Else
            Txt_入力1.MaxLength = 4
            Txt_入力2.MaxLength = 4
        End If
        ' RLD and RRD show their new bytes in the middle column, so it reads 結果 for them.
        If RB_RLD.Checked OrElse RB_RRD.Checked Then
            Lbl_1016進数_1.Text = "16進"
            Lbl_1016進数_2.Text = "結果"
        Else
            Lbl_1016進数_1.Text = "16進"
            Lbl_1016進数_2.Text = "10進"
        End If

        Btn_クリア.PerformClick()
    End Sub

    ''' <summary>
    ''' Decimal counterpart: three or five digits, labels 10進 with 16進 or 結果, then a full clear.
    ''' </summary>
    Private Sub RB_入力_10進数_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_入力_10進数.CheckedChanged
        If RB_入力_1バイト.Checked Then
            Txt_入力1.MaxLength = 3
            Txt_入力2.MaxLength = 3
        Else
            Txt_入力1.MaxLength = 5
            Txt_入力2.MaxLength = 5
        End If
        If RB_RLD.Checked OrElse RB_RRD.Checked Then
            Lbl_1016進数_1.Text = "10進"
            Lbl_1016進数_2.Text = "結果"
        Else
            Lbl_1016進数_1.Text = "10進"
            Lbl_1016進数_2.Text = "16進"
        End If

        Btn_クリア.PerformClick()
    End Sub
#End Region

End Class
