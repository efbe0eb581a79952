''' <summary>
''' Performs AND, OR and XOR, shifts and rotates, nibble rotates (RLD/RRD), addition and subtraction
''' with or without carry, and half swaps on one or two numbers typed in hexadecimal or decimal. It
''' shows each operand and the result in binary and in the other base, and fills six flag boxes
''' labelled S, Z, H, P/V, N and C. The calculate button picks a routine from the checked operation
''' radio button; each routine reads Txt_入力1 and Txt_入力2, checks for empty or oversized input,
''' converts between bases with the string helper functions, and writes its display boxes itself.
''' Operation radio buttons reshape the form (second operand, carry and byte-size groups, result
''' row) and call クリア2, while the base and byte-size buttons set MaxLength on the input boxes and
''' press the clear button. An exception raised during a calculation is caught once in the button
''' handler and reported with a single message box.
''' </summary>
Public Class 論理演算

    '計算ボタン
    Private Sub Btn_計算_Click(sender As Object, e As EventArgs) Handles Btn_計算.Click
        ' The Try covers every routine called below, so a parse failure, an Integer overflow or a
        ' Substring out of range inside any of them ends up in the one Catch rather than crashing
        ' the form.
        Try
            ' The branches are tested in order and the first checked button wins. AND, OR and XOR
            ' share one routine, which reads the same radio buttons again to choose the operator,
            ' so these three branches only decide that a logic operation is wanted.
            If RB_AND.Checked = True Then
                AND_OR_XOR()
            ElseIf RB_OR.Checked = True Then
                AND_OR_XOR()
            ElseIf RB_XOR.Checked = True Then
                AND_OR_XOR()

            ElseIf RB_SLA.Checked = True Then
                ' All the shift and rotate variants call one routine that re-reads the radio
                ' buttons to choose SLA, SRL, SRA, RLC, RL, RRC or RR. Adding a new variant means
                ' adding it both here and inside that routine.
                SLA_SRL_SRA_RLC_RL_RRC_RR()
            ElseIf RB_SRL.Checked = True Then
                SLA_SRL_SRA_RLC_RL_RRC_RR()
            ElseIf RB_SRA.Checked = True Then
                SLA_SRL_SRA_RLC_RL_RRC_RR()
            ElseIf RB_RLC.Checked = True OrElse RB_RLCA.Checked = True Then
                ' RLC and RLCA are routed together here and are handled by identical code
                ' downstream, so the two buttons give the same result.
                SLA_SRL_SRA_RLC_RL_RRC_RR()
            ElseIf RB_RRC.Checked = True OrElse RB_RRCA.Checked = True Then
                SLA_SRL_SRA_RLC_RL_RRC_RR()
            ElseIf RB_RL.Checked = True Then
                SLA_SRL_SRA_RLC_RL_RRC_RR()
            ElseIf RB_RR.Checked = True Then
                SLA_SRL_SRA_RLC_RL_RRC_RR()

            ElseIf RB_RLD.Checked = True Then
                ' RLD and RRD each have their own routine because they produce two outputs (new A
                ' and new data) instead of one result.
                RLD()
            ElseIf RB_RRD.Checked = True Then
                RRD()
            ElseIf RB_ADC.Checked = True Then
                ADC()
            ElseIf RB_ADD.Checked = True OrElse RB_purasu.Checked = True Then
                ' RB_purasu shares the ADD routine; ADD checks RB_purasu itself and shows "-" in
                ' every flag box for it.
                ADD()
            ElseIf RB_SBC.Checked = True Then
                SBC()
            ElseIf RB_SUB.Checked = True OrElse RB_CP.Checked = True OrElse RB_mainasu.Checked = True Then
                減SUB()
            ElseIf RB_SWAP.Checked = True Then
                ' SWAP needs only the first input box; the routine does not read the second one.
                swap()

            End If

        Catch ex As Exception
            ' Boxes that a routine had already written before the exception keep their new text;
            ' only the remaining steps are skipped.
            MsgBox("エラーが発生したため現在の作業を中止します。", MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub

    'パリティ（1のビット数が偶数ならTrue）を返す
    Public Function bit_count(ByVal s As Integer) As Boolean
        ' Returns True when the count of '1' bits is even, and that value becomes the P flag.
        ' Example: 0x0C gives "00001100", two ones, so True; zero has no ones and also gives True.
        Dim カウント As Integer = 0
        Dim i As Integer
        For i = 0 To 7
            ' The value is converted again to an eight-digit binary string on each pass, and only
            ' the first eight characters are examined. The callers here pass results built from
            ' eight bits.
            If 進10_進2(s, False).Substring(i, 1) = "1" Then
                カウント = カウント + 1
            End If
        Next
        ' An even count, including zero, returns True.
        If カウント Mod 2 = 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    '10進を2進に変換する
    Public Function 進10_進2(ByVal s As Integer, ByVal BW As Boolean) As String
        ' BW selects the padding width: False pads to 8 digits and True to 16. PadLeft only adds
        ' leading zeros and never shortens, so larger values come back with more digits.
        Dim 桁 As Integer
        If BW = False Then
            桁 = 8
        Else
            桁 = 16
        End If
        ' Example: s = 5 with BW False gives "101" padded to "00000101".
        Return System.Convert.ToString(s, 2).PadLeft(桁, "0"c)
    End Function

    '10進を16進に変換する
    Public Function 進10_進16(ByVal s As Integer, ByVal BW As Boolean) As String
        ' BW False pads to two hex digits and True to four, matching one byte or two.
        Dim 桁 As Integer
        If BW = False Then
            桁 = 2
        Else
            桁 = 4
        End If
        ' Hex gives uppercase digits with no prefix, so 10 becomes "A" and then "0A".
        Return Hex(s).PadLeft(桁, "0"c)
    End Function

    '16進を2進に変換する
    Public Function 進16_進2(ByVal s As String, ByVal BW As Boolean) As String
        ' Parses the hex text and then reuses the decimal-to-binary helper, so the padding rules
        ' are the same. Non-hex characters throw a FormatException, which the button handler
        ' catches.
        Dim 変換10 As Integer = System.Convert.ToInt32(s, 16)
        Return 進10_進2(変換10, BW)
    End Function

    '16進を10進に変換する
    Public Function 進16_進10(ByVal s As String) As Integer
        ' Hex text to Integer, used to read back results that were first formatted as hex strings.
        Dim 変換10 As Integer = System.Convert.ToInt32(s, 16)
        Return 変換10
    End Function

    '2進を10進に変換する
    Public Function 進2_進10(ByVal s As String) As Integer
        ' Parses a string of 0 and 1 characters. Example: "00001010" gives 10.
        Dim 変換10 As Integer = System.Convert.ToInt32(s, 2)
        Return 変換10
    End Function

    '2進を16進に変換する
    Public Function 進2_進16(ByVal s As String, ByVal BW As Boolean) As String
        ' Width of the hex output: two digits for BW False and four for True.
        Dim ケタスウ As Integer
        If BW = False Then
            ケタスウ = 2
        Else
            ケタスウ = 4
        End If
        ' Binary goes to decimal and then to padded hex. Example: "11110000" gives 240 and then
        ' "F0".
        Return Hex(進2_進10(s)).PadLeft(ケタスウ, "0"c)
    End Function

    'キャリーフラグを返す
    Public Function Carry(ByVal 進2 As String, ByVal R_AND_L As Boolean) As String
        ' R_AND_L False returns the leftmost character (the bit shifted out by a left shift or
        ' left rotate). True returns the character at index 7 (the bit shifted out to the right).
        ' The input needs at least eight characters.
        Dim bit_7_or_0 As String
        If R_AND_L = False Then
            bit_7_or_0 = 進2.Substring(0, 1)
        Else
            bit_7_or_0 = 進2.Substring(7, 1)
        End If
        Return bit_7_or_0
    End Function

    'シフトした残りのビットをcarryフラグ以外で返す
    Public Function RL_SHIFT(ByVal 進2 As String, ByVal R_AND_L As Boolean) As String
        ' Drops the bit that Carry returns and keeps the other seven in order: for False,
        ' characters 1 to 7; for True, characters 0 to 6. Callers then add one character at the
        ' free end to rebuild eight bits.
        Dim 残りビットを返す As String
        If R_AND_L = False Then
            残りビットを返す = 進2.Substring(1, 7)
        Else
            残りビットを返す = 進2.Substring(0, 7)
        End If
        Return 残りビットを返す.PadLeft(6, "0"c)
    End Function


    ''' <summary>
    ''' Two-operand logic operation on byte values. The hex and decimal branches compute the same
    ''' result but swap which box shows the decimal and which shows the hex form.
    ''' </summary>
    Public Sub AND_OR_XOR()

        ' Both operands are required; with either one empty only the warning appears and no box
        ' changes.
        If Txt_入力1.Text = "" OrElse Txt_入力2.Text = "" Then
            MsgBox("入力されていません。", MsgBoxStyle.Exclamation, "エラー")
        ElseIf RB_入力_16進数.Checked = True Then
            ' The hex branch has no range check; the number of digits is limited by the MaxLength
            ' that the base and byte-size handlers set on the input boxes.
            Dim 入力1, 入力2 As String
            入力1 = Txt_入力1.Text
            入力2 = Txt_入力2.Text
            Dim 十進数1, 十進数2 As Integer
            十進数1 = 進16_進10(入力1)
            十進数2 = 進16_進10(入力2)
            ' Binary strings of the operands come from the hex text directly, padded to eight
            ' digits.
            Dim 二進数1, 二進数2 As String
            二進数1 = 進16_進2(入力1, False)
            二進数2 = 進16_進2(入力2, False)
            ' The operator is applied to the decimal values and the result is formatted straight
            ' to two hex digits. The decimal and binary results are then derived back from that
            ' hex string. Example: 0x3C AND 0x0F = 12, giving "0C", 12 and "00001100".
            Dim 十六進数3 As String = ""
            If RB_AND.Checked = True Then
                十六進数3 = 進10_進16(十進数1 And 十進数2, False)
            ElseIf RB_OR.Checked = True Then
                十六進数3 = 進10_進16(十進数1 Or 十進数2, False)
            ElseIf RB_XOR.Checked = True Then
                十六進数3 = 進10_進16(十進数1 Xor 十進数2, False)
            End If
            ' The hex result string is the common source for the decimal and binary displays in
            ' this branch.
            Dim 十進数3 As Integer = 進16_進10(十六進数3)
            Dim 二進数3 As String = 進16_進2(十六進数3, False)

            '表示バイナリと計算結果表示
            Txt_表示1_2進.Text = 二進数1
            Txt_表示2_2進.Text = 二進数2
            Txt_表示3_2進.Text = 二進数3
            '表示10進と計算結果表示
            Txt_表示1_1016進.Text = 十進数1
            Txt_表示2_1016進.Text = 十進数2
            Txt_表示3_1016進.Text = 十進数3
            '結果(16進)
            Txt_結果.Text = 十六進数3
            'sフラグ
            Txt_7BIT_S.Text = 二進数3.Substring(0, 1)
            'zフラグ
            If 十進数3 = 0 Then
                ' Z is 1 only when the result is zero; any other result gives 0.
                Txt_6BIT_Z.Text = 1
            Else
                Txt_6BIT_Z.Text = 0
            End If
            'hフラグ
            If RB_AND.Checked = True Then
                ' H is fixed by the operator: 1 for AND and 0 for OR or XOR. It does not depend on
                ' the operand values.
                Txt_4BIT_H.Text = 1
            ElseIf RB_OR.Checked = True Then
                Txt_4BIT_H.Text = 0
            ElseIf RB_XOR.Checked = True Then
                Txt_4BIT_H.Text = 0
            End If
            'pvフラグ
            If bit_count(十進数3) = True Then
                ' The P box shows parity from bit_count: 1 when the result has an even number of
                ' one bits. Example: 0x0C has two, so 1.
                Txt_2BIT_P.Text = 1
            Else
                Txt_2BIT_P.Text = 0
            End If
            'nフラグ
            Txt_1BIT_N.Text = 0
            'cフラグ
            Txt_0BIT_C.Text = 0

        Else

            ' Assigning Text to an Integer converts it implicitly; non-numeric text throws and is
            ' caught by the button handler. The KeyPress filter allows only digits to be typed, so
            ' no minus sign can be entered.
            Dim 入力1, 入力2 As Integer
            入力1 = Txt_入力1.Text
            入力2 = Txt_入力2.Text

            ' Either operand above 255 shows the limit message and writes nothing, leaving the
            ' previous results on screen.
            If 入力1 > 255 OrElse 入力2 > 255 Then
                MsgBox("入力は255までです。", MsgBoxStyle.Exclamation, "エラー")
            Else
                ' Decimal goes to hex first and then hex to binary, so both displays share the
                ' same two-digit padding.
                Dim 十六進数1, 十六進数2 As String
                十六進数1 = 進10_進16(入力1, False)
                十六進数2 = 進10_進16(入力2, False)
                Dim 二進数1, 二進数2 As String
                二進数1 = 進16_進2(十六進数1, False)
                二進数2 = 進16_進2(十六進数2, False)
                Dim 十六進数3 As String
                Dim 十進数3 As Integer
                ' Here the operator works on the typed integers directly. Txt_結果 gets the decimal
                ' result and the middle column gets hex, the reverse of the hex branch.
                If RB_AND.Checked = True Then
                    十進数3 = (入力1 And 入力2)
                ElseIf RB_OR.Checked = True Then
                    十進数3 = (入力1 Or 入力2)
                ElseIf RB_XOR.Checked = True Then
                    十進数3 = (入力1 Xor 入力2)
                End If
                十六進数3 = 進10_進16(十進数3, False)
                ' The binary result is rebuilt from the padded hex string; its first character is
                ' the S flag.
                Dim 二進数3 As String = 進16_進2(十六進数3, False)
                '表示バイナリ
                Txt_表示1_2進.Text = 二進数1
                Txt_表示2_2進.Text = 二進数2
                Txt_表示3_2進.Text = 二進数3
                '表示16進
                Txt_表示1_1016進.Text = 十六進数1
                Txt_表示2_1016進.Text = 十六進数2
                Txt_表示3_1016進.Text = 十六進数3
                '結果
                Txt_結果.Text = 十進数3
                'sフラグ
                Txt_7BIT_S.Text = 二進数3.Substring(0, 1)
                'zフラグ
                If 十進数3 = 0 Then
                    ' Same Z rule as the hex branch: 1 only for a zero result.
                    Txt_6BIT_Z.Text = 1
                Else
                    Txt_6BIT_Z.Text = 0
                End If
                'hフラグ
                If RB_AND.Checked = True Then
                    ' H follows the operator exactly as in the hex branch.
                    Txt_4BIT_H.Text = 1
                ElseIf RB_OR.Checked = True Then
                    Txt_4BIT_H.Text = 0
                ElseIf RB_XOR.Checked = True Then
                    Txt_4BIT_H.Text = 0
                End If
                'pvフラグ
                If bit_count(十進数3) = True Then
                    ' P is parity of the byte result, 1 for an even count of one bits.
                    Txt_2BIT_P.Text = 1
                Else
                    Txt_2BIT_P.Text = 0
                End If
                'nフラグ
                Txt_1BIT_N.Text = 0
                'cフラグ
                Txt_0BIT_C.Text = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Single-operand shift or rotate on one byte. Each variant splits the eight-bit string into
    ''' the outgoing bit (Cy, shown as C) and the remaining seven bits, then adds one bit at the
    ''' freed end and formats the eight bits as two hex digits.
    ''' </summary>
    Public Sub SLA_SRL_SRA_RLC_RL_RRC_RR()

        ' Only the first operand is checked, because these operations hide and ignore the second
        ' input box.
        If Txt_入力1.Text = "" Then
            MsgBox("入力されていません。", MsgBoxStyle.Exclamation, "エラー")
        Else

            Dim Cフラグ As String
            ' Cフラグ is the incoming carry used only by RL and RR: "なし" gives "0", the other choice
            ' gives "1". For the other variants the handlers disable the carry group and force
            ' "なし".
            If RB_キャリーなし.Checked = True Then
                Cフラグ = "0"
            Else
                Cフラグ = "1"
            End If

            ' Hex branch: input is read as hex; no numeric range check, as the digits are bounded
            ' by MaxLength.
            If RB_入力_16進数.Checked = True Then

                Dim 入力1 As String
                入力1 = Txt_入力1.Text
                Dim 十進数1 As Integer
                十進数1 = 進16_進10(入力1)
                Dim 二進数1 As String
                二進数1 = 進16_進2(入力1, False)
                ' Working strings: 残りの二進数1 is the seven kept bits, Cy the outgoing bit, 左端 and 右端
                ' the bits copied to the ends, and 進2 the result as hex text.
                Dim 残りの二進数1 As String = ""
                Dim Cy As String = ""
                Dim 左端 As String = ""
                Dim 右端 As String = ""
                Dim 進2 As String = ""
                If RB_SLA.Checked = True Then
                    残りの二進数1 = RL_SHIFT(二進数1, False)
                    ' SLA moves the leftmost bit to C and appends 0. Example: 0x81 = 10000001
                    ' gives remaining 0000001, Cy 1, result 00000010 = 02.
                    Cy = Carry(二進数1, False)
                    進2 = 進2_進16(残りの二進数1 + "0", False)
                ElseIf RB_SRL.Checked = True Then
                    残りの二進数1 = RL_SHIFT(二進数1, True)
                    ' SRL moves the rightmost bit to C and prepends 0. Example: 0x81 gives
                    ' remaining 1000000, Cy 1, result 01000000 = 40.
                    Cy = Carry(二進数1, True)
                    進2 = 進2_進16("0" + 残りの二進数1, False)
                ElseIf RB_SRA.Checked = True Then
                    残りの二進数1 = RL_SHIFT(二進数1, True)
                    ' SRA is SRL but prepends a copy of the original leftmost bit, so that bit
                    ' keeps its value. Example: 0x81 gives 11000000 = C0 with Cy 1.
                    Cy = Carry(二進数1, True)
                    左端 = 二進数1.Substring(0, 1)
                    進2 = 進2_進16(左端 + 残りの二進数1, False)
                ElseIf RB_RLC.Checked = True OrElse RB_RLCA.Checked = True Then
                    残りの二進数1 = RL_SHIFT(二進数1, False)
                    ' RLC moves the leftmost bit both to C and to the right end. Example: 0x81
                    ' gives 00000011 = 03 with Cy 1.
                    Cy = Carry(二進数1, False)
                    左端 = Cy
                    進2 = 進2_進16(残りの二進数1 + 左端, False)
                ElseIf RB_RL.Checked = True Then
                    残りの二進数1 = RL_SHIFT(二進数1, False)
                    ' RL moves the leftmost bit to C and brings the selected incoming carry in at
                    ' the right. Example: 0x81 with carry 0 gives 00000010 = 02 and Cy 1.
                    Cy = Carry(二進数1, False)
                    進2 = 進2_進16(残りの二進数1 + Cフラグ, False)
                ElseIf RB_RRC.Checked = True OrElse RB_RRCA.Checked = True Then
                    残りの二進数1 = RL_SHIFT(二進数1, True)
                    ' RRC moves the rightmost bit both to C and to the left end. Example: 0x81
                    ' gives 11000000 = C0 with Cy 1.
                    Cy = Carry(二進数1, True)
                    右端 = 二進数1.Substring(7, 1)
                    進2 = 進2_進16(右端 + 残りの二進数1, False)
                ElseIf RB_RR.Checked = True Then
                    残りの二進数1 = RL_SHIFT(二進数1, True)
                    ' RR moves the rightmost bit to C and puts the incoming carry at the left.
                    ' Example: 0x81 with carry 1 gives 11000000 = C0, and with carry 0 gives
                    ' 01000000 = 40, Cy 1 in both cases.
                    Cy = Carry(二進数1, True)
                    進2 = 進2_進16(Cフラグ + 残りの二進数1, False)
                End If

                '結果
                Dim 十進数2 As Integer = 進16_進10(進2)
                ' The hex result is parsed back to decimal and binary so that every display and
                ' flag is derived from the same eight bits.
                Dim 二進数2 As String = 進16_進2(進2, False)
                ' Only rows 1 and 3 are written; row 2 belongs to the second operand, which the
                ' handlers hide for shifts.
                Txt_表示1_2進.Text = 二進数1
                Txt_表示3_2進.Text = 二進数2
                Txt_表示1_1016進.Text = 十進数1
                Txt_表示3_1016進.Text = 十進数2
                ' In hex mode Txt_結果 shows the hex result and the middle column the decimal.
                Txt_結果.Text = 進2
                ' S is the leftmost bit of the result.
                Txt_7BIT_S.Text = 二進数2.Substring(0, 1)
                If 十進数2 = 0 Then
                    ' Z is 1 only when all eight result bits are zero, e.g. SRL of 0x01.
                    Txt_6BIT_Z.Text = 1
                Else
                    Txt_6BIT_Z.Text = 0
                End If
                ' H is 0 for every shift and rotate variant here.
                Txt_4BIT_H.Text = 0
                ' P is parity of the shifted result, 1 for an even number of one bits.
                If bit_count(十進数2) = True Then
                    Txt_2BIT_P.Text = 1
                Else
                    Txt_2BIT_P.Text = 0
                End If
                Txt_1BIT_N.Text = 0
                ' C shows the bit shifted or rotated out, not the incoming carry.
                Txt_0BIT_C.Text = Cy
            Else


                ' Decimal branch: same bit handling as above, with the display columns reversed.
                Dim 入力1 As Integer
                入力1 = Txt_入力1.Text

                ' A value above 255 shows the limit message and no box is updated.
                If 入力1 > 255 Then
                    MsgBox("入力は255までです。", MsgBoxStyle.Exclamation, "エラー")
                Else
                    ' Decimal goes to hex and then to binary so the string is eight digits wide.
                    Dim 十六進数1 As String
                    十六進数1 = 進10_進16(入力1, False)
                    Dim 二進数1 As String
                    二進数1 = 進16_進2(十六進数1, False)
                    Dim 残りの二進数1 As String = ""
                    Dim Cy As String = ""
                    Dim 左端 As String = ""
                    Dim 右端 As String = ""
                    Dim 進2 As String = ""
                    ' Each variant below matches the hex branch line for line; a change to one
                    ' branch must be repeated in the other.
                    If RB_SLA.Checked = True Then
                        残りの二進数1 = RL_SHIFT(二進数1, False)
                        Cy = Carry(二進数1, False)
                        進2 = 進2_進16(残りの二進数1 + "0", False)
                    ElseIf RB_SRL.Checked = True Then
                        残りの二進数1 = RL_SHIFT(二進数1, True)
                        Cy = Carry(二進数1, True)
                        進2 = 進2_進16("0" + 残りの二進数1, False)
                    ElseIf RB_SRA.Checked = True Then
                        残りの二進数1 = RL_SHIFT(二進数1, True)
                        Cy = Carry(二進数1, True)
                        左端 = 二進数1.Substring(0, 1)
                        進2 = 進2_進16(左端 + 残りの二進数1, False)
                    ElseIf RB_RLC.Checked = True OrElse RB_RLCA.Checked = True Then
                        残りの二進数1 = RL_SHIFT(二進数1, False)
                        Cy = Carry(二進数1, False)
                        左端 = Cy
                        進2 = 進2_進16(残りの二進数1 + 左端, False)
                    ElseIf RB_RL.Checked = True Then
                        残りの二進数1 = RL_SHIFT(二進数1, False)
                        Cy = Carry(二進数1, False)
                        進2 = 進2_進16(残りの二進数1 + Cフラグ, False)
                    ElseIf RB_RRC.Checked = True OrElse RB_RRCA.Checked = True Then
                        残りの二進数1 = RL_SHIFT(二進数1, True)
                        Cy = Carry(二進数1, True)
                        右端 = 二進数1.Substring(7, 1)
                        進2 = 進2_進16(右端 + 残りの二進数1, False)
                    ElseIf RB_RR.Checked = True Then
                        残りの二進数1 = RL_SHIFT(二進数1, True)
                        Cy = Carry(二進数1, True)
                        進2 = 進2_進16(Cフラグ + 残りの二進数1, False)
                    End If

                    '結果
                    Dim 十進数2 As Integer = 進16_進10(進2)
                    Dim 二進数2 As String = 進16_進2(進2, False)
                    Txt_表示1_2進.Text = 二進数1
                    Txt_表示3_2進.Text = 二進数2
                    ' In decimal mode the middle column shows hex (input and result) and Txt_結果
                    ' the decimal value.
                    Txt_表示1_1016進.Text = 十六進数1
                    Txt_表示3_1016進.Text = 進2
                    Txt_結果.Text = 十進数2

                    ' S, Z, H, P, N and C follow the same rules as in the hex branch.
                    Txt_7BIT_S.Text = 二進数2.Substring(0, 1)
                    If 十進数2 = 0 Then
                        Txt_6BIT_Z.Text = 1
                    Else
                        Txt_6BIT_Z.Text = 0
                    End If
                    Txt_4BIT_H.Text = 0
                    If bit_count(十進数2) = True Then
                        Txt_2BIT_P.Text = 1
                    Else
                        Txt_2BIT_P.Text = 0
                    End If
                    Txt_1BIT_N.Text = 0
                    ' C again shows the bit moved out of the byte.
                    Txt_0BIT_C.Text = Cy
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Nibble rotate left between A (first box) and data (second box). New A = A high nibble
    ''' followed by data high nibble; new data = data low nibble followed by A low nibble. Example:
    ''' A=0x12, data=0x34 gives A=0x13, data=0x42.
    ''' </summary>
    Public Sub RLD()
        ' Both values are required because the operation mixes nibbles from each.
        If Txt_入力1.Text = "" OrElse Txt_入力2.Text = "" Then
            MsgBox("入力されていません。", MsgBoxStyle.Exclamation, "エラー")
        Else
            ' Hex branch: values parsed with base 16 and no range check.
            If RB_入力_16進数.Checked = True Then
                Dim 入力1, 入力2 As Integer
                入力1 = System.Convert.ToInt32(Txt_入力1.Text, 16)
                入力2 = System.Convert.ToInt32(Txt_入力2.Text, 16)

                ' Both values are padded to eight binary digits so that Substring(0,4) and
                ' Substring(4,4) are the high and low nibbles.
                Dim 二進数1, 二進数2 As String
                二進数1 = System.Convert.ToString(入力1, 2).PadLeft(8, "0"c)
                二進数2 = System.Convert.ToString(入力2, 2).PadLeft(8, "0"c)
                ' The names describe the nibbles taken from the original values; they are combined
                ' below in the new order.
                Dim AFTER_A_H, AFTER_A_L, AFTER_DATA_H, AFTER_DATA_L As String
                AFTER_A_H = 二進数1.Substring(0, 4)
                AFTER_A_L = 二進数1.Substring(4, 4)
                AFTER_DATA_H = 二進数2.Substring(0, 4)
                AFTER_DATA_L = 二進数2.Substring(4, 4)
                ' These two hold the new values as decimal text, since an Integer is assigned to a
                ' String; Hex then reads that text back as a number.
                Dim 格納A, 格納DATA As String
                格納A = System.Convert.ToInt32((AFTER_A_H + AFTER_DATA_H), 2)
                格納DATA = System.Convert.ToInt32((AFTER_DATA_L + AFTER_A_L), 2)
                Dim Aを16桁に, DATAを16桁に As String
                ' Two-digit hex of the new A and the new data, e.g. "13" and "42" for the example
                ' above.
                Aを16桁に = Hex(格納A).PadLeft(2, "0"c)
                DATAを16桁に = Hex(格納DATA).PadLeft(2, "0"c)

                '表示2進↓
                Txt_表示1_2進.Text = AFTER_A_H + AFTER_DATA_H
                ' Row 1 shows the new A and row 2 the new data in binary; the handler hides the
                ' third row and the result box for RLD.
                Txt_表示2_2進.Text = AFTER_DATA_L + AFTER_A_L
                '表示16進↓
                Txt_表示1_1016進.Text = Aを16桁に
                ' In hex mode the second column holds the new values in hex, under the header the
                ' handler sets to "結果".
                Txt_表示2_1016進.Text = DATAを16桁に

                ' S, Z and P show "?", H and N show 0, and the C box is not written by this
                ' routine.
                Txt_7BIT_S.Text = "?"
                Txt_6BIT_Z.Text = "?"
                Txt_4BIT_H.Text = 0
                Txt_2BIT_P.Text = "?"
                Txt_1BIT_N.Text = 0
            Else
                ' Decimal branch: Convert.ToInt32 without a base parses decimal text.
                Dim 入力1, 入力2 As Integer
                入力1 = System.Convert.ToInt32(Txt_入力1.Text)
                入力2 = System.Convert.ToInt32(Txt_入力2.Text)

                ' Either value above 255 stops the operation with the limit message.
                If 入力1 > 255 OrElse 入力2 > 255 Then
                    MsgBox("入力は255までです。", MsgBoxStyle.Exclamation, "エラー")
                Else
                    Dim 二進数1, 二進数2 As String
                    二進数1 = System.Convert.ToString(入力1, 2).PadLeft(8, "0"c)
                    二進数2 = System.Convert.ToString(入力2, 2).PadLeft(8, "0"c)
                    ' Same nibble split and recombination as the hex branch.
                    Dim AFTER_A_H, AFTER_A_L, AFTER_DATA_H, AFTER_DATA_L As String
                    AFTER_A_H = 二進数1.Substring(0, 4)
                    AFTER_A_L = 二進数1.Substring(4, 4)
                    AFTER_DATA_H = 二進数2.Substring(0, 4)
                    AFTER_DATA_L = 二進数2.Substring(4, 4)
                    Dim 格納A, 格納DATA As String
                    格納A = System.Convert.ToInt32((AFTER_A_H + AFTER_DATA_H), 2)
                    格納DATA = System.Convert.ToInt32((AFTER_DATA_L + AFTER_A_L), 2)
                    Dim Aを16桁に, DATAを16桁に As String
                    Aを16桁に = Hex(格納A).PadLeft(2, "0"c)
                    DATAを16桁に = Hex(格納DATA).PadLeft(2, "0"c)

                    '表示2進↓
                    Txt_表示1_2進.Text = AFTER_A_H + AFTER_DATA_H
                    ' Binary of the new A and new data, as in the hex branch.
                    Txt_表示2_2進.Text = AFTER_DATA_L + AFTER_A_L
                    '表示10進↓
                    Txt_表示1_1016進.Text = 格納A
                    ' In decimal mode the decimal text of the new values is shown directly.
                    Txt_表示2_1016進.Text = 格納DATA

                    ' Flags are set the same way as in the hex branch.
                    Txt_7BIT_S.Text = "?"
                    Txt_6BIT_Z.Text = "?"
                    Txt_4BIT_H.Text = 0
                    Txt_2BIT_P.Text = "?"
                    Txt_1BIT_N.Text = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Nibble rotate right. New A = A high nibble followed by data low nibble; new data = A low
    ''' nibble followed by data high nibble. Example: A=0x12, data=0x34 gives A=0x14, data=0x23.
    ''' </summary>
    Public Sub RRD()
        If Txt_入力1.Text = "" OrElse Txt_入力2.Text = "" Then
            MsgBox("入力されていません。", MsgBoxStyle.Exclamation, "エラー")
        Else
            ' Hex branch, mirroring RLD except for the recombination order.
            If RB_入力_16進数.Checked = True Then
                Dim 入力1, 入力2 As Integer
                入力1 = System.Convert.ToInt32(Txt_入力1.Text, 16)
                入力2 = System.Convert.ToInt32(Txt_入力2.Text, 16)

                Dim 二進数1, 二進数2 As String
                二進数1 = System.Convert.ToString(入力1, 2).PadLeft(8, "0"c)
                二進数2 = System.Convert.ToString(入力2, 2).PadLeft(8, "0"c)
                Dim AFTER_A_H, AFTER_A_L, AFTER_DATA_H, AFTER_DATA_L As String
                ' Splitting at index 4 relies on the eight-digit padding above.
                AFTER_A_H = 二進数1.Substring(0, 4)
                AFTER_A_L = 二進数1.Substring(4, 4)
                AFTER_DATA_H = 二進数2.Substring(0, 4)
                AFTER_DATA_L = 二進数2.Substring(4, 4)
                ' The recombination order below is the only difference from RLD.
                Dim 格納A, 格納DATA As String
                格納A = System.Convert.ToInt32((AFTER_A_H + AFTER_DATA_L), 2)
                格納DATA = System.Convert.ToInt32((AFTER_A_L + AFTER_DATA_H), 2)
                Dim Aを16桁に, DATAを16桁に As String
                Aを16桁に = Hex(格納A).PadLeft(2, "0"c)
                DATAを16桁に = Hex(格納DATA).PadLeft(2, "0"c)

                '表示2進↓
                Txt_表示1_2進.Text = AFTER_A_H + AFTER_DATA_L
                ' Row 1 shows the new A and row 2 the new data, as in RLD.
                Txt_表示2_2進.Text = AFTER_A_L + AFTER_DATA_H
                '表示16進↓
                Txt_表示1_1016進.Text = Aを16桁に
                Txt_表示2_1016進.Text = DATAを16桁に

                ' Same flag display as RLD: "?" for S, Z and P and 0 for H and N.
                Txt_7BIT_S.Text = "?"
                Txt_6BIT_Z.Text = "?"
                Txt_4BIT_H.Text = 0
                Txt_2BIT_P.Text = "?"
                Txt_1BIT_N.Text = 0
            Else
                ' Decimal branch with a 255 limit per value.
                Dim 入力1, 入力2 As Integer
                入力1 = System.Convert.ToInt32(Txt_入力1.Text)
                入力2 = System.Convert.ToInt32(Txt_入力2.Text)

                ' Out-of-range input leaves all boxes unchanged.
                If 入力1 > 255 OrElse 入力2 > 255 Then
                    MsgBox("入力は255までです。", MsgBoxStyle.Exclamation, "エラー")
                Else
                    Dim 二進数1, 二進数2 As String
                    二進数1 = System.Convert.ToString(入力1, 2).PadLeft(8, "0"c)
                    二進数2 = System.Convert.ToString(入力2, 2).PadLeft(8, "0"c)
                    Dim AFTER_A_H, AFTER_A_L, AFTER_DATA_H, AFTER_DATA_L As String
                    ' Nibbles come from eight-digit binary strings, so index 4 is always the split
                    ' point.
                    AFTER_A_H = 二進数1.Substring(0, 4)
                    AFTER_A_L = 二進数1.Substring(4, 4)
                    AFTER_DATA_H = 二進数2.Substring(0, 4)
                    AFTER_DATA_L = 二進数2.Substring(4, 4)
                    Dim 格納A, 格納DATA As String
                    格納A = System.Convert.ToInt32((AFTER_A_H + AFTER_DATA_L), 2)
                    格納DATA = System.Convert.ToInt32((AFTER_A_L + AFTER_DATA_H), 2)
                    Dim Aを16桁に, DATAを16桁に As String
                    Aを16桁に = Hex(格納A).PadLeft(2, "0"c)
                    DATAを16桁に = Hex(格納DATA).PadLeft(2, "0"c)

                    '表示2進↓
                    Txt_表示1_2進.Text = AFTER_A_H + AFTER_DATA_L
                    Txt_表示2_2進.Text = AFTER_A_L + AFTER_DATA_H
                    '表示10進↓
                    Txt_表示1_1016進.Text = 格納A
                    ' Decimal text of the new values for the decimal display mode.
                    Txt_表示2_1016進.Text = 格納DATA

                    Txt_7BIT_S.Text = "?"
                    Txt_6BIT_Z.Text = "?"
                    Txt_4BIT_H.Text = 0
                    Txt_2BIT_P.Text = "?"
                    Txt_1BIT_N.Text = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add with carry on one or two bytes. limit is the wrap value (256 or 65536) and bit数 the
    ''' binary width. 二進ケタ is used as the hex padding width (2 or 4). 十六進ケタ is the threshold that
    ''' the sum of the operands' low halves is compared with for H (16 or 256).
    ''' </summary>
    Public Sub ADC()
        Dim limit, bit数 As Integer
        Dim 二進ケタ, 十六進ケタ As Integer
        ' The byte-size selection decides all four widths, so it must be read before the inputs
        ' are converted.
        If RB_入力_1バイト.Checked = True Then
            limit = 256
            bit数 = 8
            二進ケタ = 2
            十六進ケタ = 16
        Else '2バイト
            limit = 65536
            bit数 = 16
            二進ケタ = 4
            十六進ケタ = 256
        End If

        ' Both operands are required.
        If Txt_入力1.Text = "" OrElse Txt_入力2.Text = "" Then
            MsgBox("入力されていません。", MsgBoxStyle.Exclamation, "エラー")
        Else
            If RB_入力_16進数.Checked = True Then
                Dim cyフラグのプラス, 入力1, 入力2, 足し算3 As Integer
                ' Carry-in is 1 unless the "なし" button is checked.
                If RB_キャリーなし.Checked = True Then
                    cyフラグのプラス = 0
                Else
                    cyフラグのプラス = 1
                End If
                入力1 = System.Convert.ToInt32(Txt_入力1.Text, 16)
                入力2 = System.Convert.ToInt32(Txt_入力2.Text, 16)
                足し算3 = 入力1 + 入力2 + cyフラグのプラス
                Dim 足し算3を十進3に As Integer
                ' The sum wraps by subtracting limit once, which is enough because even
                ' (limit-1)+(limit-1)+1 is below twice the limit. Example in one byte: 0xFF+0x01+1
                ' = 257, giving 1 with C set.
                If 足し算3 = limit Then
                    足し算3を十進3に = 0
                ElseIf 足し算3 > limit Then
                    足し算3を十進3に = 足し算3 - limit
                Else
                    足し算3を十進3に = 足し算3
                End If

                ' Operands and result as binary padded to 8 or 16 digits; the result string
                ' supplies S.
                Dim 入力1を二進1に, 入力2を二進2に, _
                    足し後を十六進3に As String
                入力1を二進1に = System.Convert.ToString(入力1, 2).PadLeft(bit数, "0"c)
                入力2を二進2に = System.Convert.ToString(入力2, 2).PadLeft(bit数, "0"c)
                足し後を十六進3に = System.Convert.ToString(足し算3を十進3に, 2).PadLeft(bit数, "0"c)
                ' Hex of the wrapped result, padded to 2 or 4 digits.
                Dim 二進3を16進に As String
                二進3を16進に = Hex(足し算3を十進3に).PadLeft(二進ケタ, "0"c)
                ' The low half of each operand (4 bits for one byte, 8 for two) is extracted for
                ' the H test. bit数 / 2 yields a Double that is converted to Integer. Example: 0x3A
                ' gives "1010", which is 10.
                Dim 二進数4, 二進数5 As String
                Dim 二進数4を十進に, 二進数5を十進に As Integer
                二進数4 = 入力1を二進1に.Substring(bit数 / 2, bit数 / 2)
                二進数4を十進に = System.Convert.ToInt32(二進数4, 2)
                二進数5 = 入力2を二進2に.Substring(bit数 / 2, bit数 / 2)
                二進数5を十進に = System.Convert.ToInt32(二進数5, 2)

                '表示バイナリ
                Txt_表示1_2進.Text = 入力1を二進1に
                ' Rows 1 to 3 show the binary of the first operand, the second operand and the
                ' wrapped result.
                Txt_表示2_2進.Text = 入力2を二進2に
                Txt_表示3_2進.Text = 足し後を十六進3に
                '表示10進
                Txt_表示1_1016進.Text = 入力1
                ' In hex mode the middle column shows decimal values and Txt_結果 the hex result.
                Txt_表示2_1016進.Text = 入力2
                Txt_表示3_1016進.Text = 足し算3を十進3に
                Txt_結果.Text = 二進3を16進に

                'sフラグ
                Txt_7BIT_S.Text = 足し後を十六進3に.Substring(0, 1)
                'zフラグ
                If 足し算3を十進3に = 0 Then
                    ' Z tests the wrapped result, so 0xFF+0x01 sets Z as well as C.
                    Txt_6BIT_Z.Text = 1
                Else
                    Txt_6BIT_Z.Text = 0
                End If
                'hフラグ
                If 二進数4を十進に + 二進数5を十進に + cyフラグのプラス >= 十六進ケタ Then
                    ' H is set when the two low halves plus carry-in reach 十六進ケタ. Example:
                    ' 0x0F+0x01 gives 15+1 = 16, which is at least 16, so H=1.
                    Txt_4BIT_H.Text = 1
                Else
                    Txt_4BIT_H.Text = 0
                End If
                'pvフラグ
                If (入力1 < limit / 2) = (入力2 < limit / 2) AndAlso (足し算3を十進3に < limit / 2) <> (入力1 < limit / 2) Then
                    ' V is set when both operands lie on the same side of limit/2 and the result
                    ' lies on the other side. Example: 0x7F+0x01 = 0x80, where both operands are
                    ' below 128 but the result is not, so V=1.
                    Txt_2BIT_P.Text = 1
                Else
                    Txt_2BIT_P.Text = 0
                End If
                'nフラグ
                Txt_1BIT_N.Text = 0
                'cフラグ
                If 足し算3 >= limit Then
                    ' C compares the unwrapped sum with limit.
                    Txt_0BIT_C.Text = 1
                Else
                    Txt_0BIT_C.Text = 0
                End If

            Else
                ' Decimal branch: the same arithmetic with a range check and reversed display
                ' columns.
                Dim cyフラグのプラス, 入力1, 入力2, 足し算3 As Integer
                If RB_キャリーなし.Checked = True Then
                    cyフラグのプラス = 0
                Else
                    cyフラグのプラス = 1
                End If
                入力1 = System.Convert.ToInt32(Txt_入力1.Text)
                入力2 = System.Convert.ToInt32(Txt_入力2.Text)

                ' The limit in the message follows the byte size, e.g. 255 or 65535.
                If 入力1 > limit - 1 OrElse 入力2 > limit - 1 Then
                    MsgBox("入力は" & CStr(limit - 1) & "までです。", MsgBoxStyle.Exclamation, "エラー")
                Else
                    足し算3 = 入力1 + 入力2 + cyフラグのプラス
                    Dim 足し算3を十進3に As Integer
                    ' Same single-step wrap as the hex branch.
                    If 足し算3 = limit Then
                        足し算3を十進3に = 0
                    ElseIf 足し算3 > limit Then
                        足し算3を十進3に = 足し算3 - limit
                    Else
                        足し算3を十進3に = 足し算3
                    End If

                    Dim 入力1を二進1に, 入力2を二進2に, 足し後を十六進3に As String
                    入力1を二進1に = System.Convert.ToString(入力1, 2).PadLeft(bit数, "0"c)
                    入力2を二進2に = System.Convert.ToString(入力2, 2).PadLeft(bit数, "0"c)
                    足し後を十六進3に = System.Convert.ToString(足し算3を十進3に, 2).PadLeft(bit数, "0"c)

                    ' Hex strings for the middle column, padded to 2 or 4 digits.
                    Dim 入力1を16桁に, 入力2を16桁に, 足し算3を16桁に As String
                    入力1を16桁に = Hex(入力1).PadLeft(二進ケタ, "0"c)
                    入力2を16桁に = Hex(入力2).PadLeft(二進ケタ, "0"c)
                    足し算3を16桁に = Hex(足し算3を十進3に).PadLeft(二進ケタ, "0"c)

                    Dim 二進数4, 二進数5 As String
                    Dim 二進数4を十進に, 二進数5を十進に As Integer
                    二進数4 = 入力1を二進1に.Substring(bit数 / 2, bit数 / 2)
                    二進数4を十進に = System.Convert.ToInt32(二進数4, 2)
                    二進数5 = 入力2を二進2に.Substring(bit数 / 2, bit数 / 2)
                    二進数5を十進に = System.Convert.ToInt32(二進数5, 2)

                    '表示バイナリ
                    Txt_表示1_2進.Text = 入力1を二進1に
                    ' Binary rows are shown for both byte sizes in ADC.
                    Txt_表示2_2進.Text = 入力2を二進2に
                    Txt_表示3_2進.Text = 足し後を十六進3に
                    '表示16進
                    Txt_表示1_1016進.Text = 入力1を16桁に
                    Txt_表示2_1016進.Text = 入力2を16桁に
                    Txt_表示3_1016進.Text = 足し算3を16桁に
                    ' In decimal mode Txt_結果 holds the decimal wrapped result.
                    Txt_結果.Text = 足し算3を十進3に

                    'sフラグ
                    Txt_7BIT_S.Text = 足し後を十六進3に.Substring(0, 1)
                    'zフラグ
                    If 足し算3を十進3に = 0 Then
                        ' Z, H, V and C below use the same rules as the hex branch, with carry-in
                        ' included.
                        Txt_6BIT_Z.Text = 1
                    Else
                        Txt_6BIT_Z.Text = 0
                    End If
                    'hフラグ
                    If 二進数4を十進に + 二進数5を十進に + cyフラグのプラス >= 十六進ケタ Then
                        Txt_4BIT_H.Text = 1
                    Else
                        Txt_4BIT_H.Text = 0
                    End If
                    'pvフラグ
                    If (入力1 < limit / 2) = (入力2 < limit / 2) AndAlso (足し算3を十進3に < limit / 2) <> (入力1 < limit / 2) Then
                        Txt_2BIT_P.Text = 1
                    Else
                        Txt_2BIT_P.Text = 0
                    End If
                    'nフラグ
                    Txt_1BIT_N.Text = 0
                    'cフラグ
                    If 足し算3 >= limit Then
                        ' Example: 200+100 with no carry gives 300, which is at least 256, so C=1
                        ' and the result is 44.
                        Txt_0BIT_C.Text = 1
                    Else
                        Txt_0BIT_C.Text = 0
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add without carry. It uses the same widths, wrap and flag rules as ADC with carry-in fixed
    ''' at 0. When RB_purasu is the checked operation, every flag box shows "-".
    ''' </summary>
    Public Sub ADD()

        Dim limit, bit数 As Integer
        Dim 二進ケタ, 十六進ケタ As Integer
        ' The byte-size selection sets the wrap value, the binary width and the thresholds used
        ' below.
        If RB_入力_1バイト.Checked = True Then
            limit = 256
            bit数 = 8
            二進ケタ = 2
            十六進ケタ = 16
        Else
            limit = 65536
            bit数 = 16
            二進ケタ = 4
            十六進ケタ = 256
        End If

        ' Both operands are required.
        If Txt_入力1.Text = "" OrElse Txt_入力2.Text = "" Then
            MsgBox("入力されていません。", MsgBoxStyle.Exclamation, "エラー")
        Else
            If RB_入力_16進数.Checked = True Then
                Dim 入力1, 入力2, 足し算3 As Integer
                入力1 = System.Convert.ToInt32(Txt_入力1.Text, 16)
                入力2 = System.Convert.ToInt32(Txt_入力2.Text, 16)
                足し算3 = 入力1 + 入力2
                Dim 足し算3を十進3に As Integer
                ' Single-step wrap: 0x80+0x80 = 256 gives 0.
                If 足し算3 = limit Then
                    足し算3を十進3に = 0
                ElseIf 足し算3 > limit Then
                    足し算3を十進3に = 足し算3 - limit
                Else
                    足し算3を十進3に = 足し算3
                End If
                ' Padded binary strings for display; the result string supplies S.
                Dim 入力1を二進1に, 入力2を二進2に, _
                    足し後を十六進3に As String
                入力1を二進1に = System.Convert.ToString(入力1, 2).PadLeft(bit数, "0"c)
                入力2を二進2に = System.Convert.ToString(入力2, 2).PadLeft(bit数, "0"c)
                足し後を十六進3に = System.Convert.ToString(足し算3を十進3に, 2).PadLeft(bit数, "0"c)
                Dim 二進3を16進に As String
                二進3を16進に = Hex(足し算3を十進3に).PadLeft(二進ケタ, "0"c)
                ' Low halves of the operands for the H test, without any carry-in.
                Dim 二進数4, 二進数5 As String
                Dim 二進数4を十進に, 二進数5を十進に As Integer
                二進数4 = 入力1を二進1に.Substring(bit数 / 2, bit数 / 2)
                二進数4を十進に = System.Convert.ToInt32(二進数4, 2)
                二進数5 = 入力2を二進2に.Substring(bit数 / 2, bit数 / 2)
                二進数5を十進に = System.Convert.ToInt32(二進数5, 2)

                '表示バイナリ
                Txt_表示1_2進.Text = 入力1を二進1に
                Txt_表示2_2進.Text = 入力2を二進2に
                ' The hex branch shows binary rows for both byte sizes.
                Txt_表示3_2進.Text = 足し後を十六進3に
                '表示10進
                Txt_表示1_1016進.Text = 入力1
                Txt_表示2_1016進.Text = 入力2
                Txt_表示3_1016進.Text = 足し算3を十進3に
                ' In hex mode Txt_結果 gets the padded hex result.
                Txt_結果.Text = 二進3を16進に

                If RB_purasu.Checked = True Then
                    ' For the plus operation no flags are computed; every box shows "-".
                    Txt_7BIT_S.Text = "-"
                    Txt_6BIT_Z.Text = "-"
                    Txt_4BIT_H.Text = "-"
                    Txt_2BIT_P.Text = "-"
                    Txt_1BIT_N.Text = "-"
                    Txt_0BIT_C.Text = "-"
                Else
                    'sフラグ
                    Txt_7BIT_S.Text = 足し後を十六進3に.Substring(0, 1)
                    'zフラグ
                    If 足し算3を十進3に = 0 Then
                        ' Z tests the wrapped result.
                        Txt_6BIT_Z.Text = 1
                    Else
                        Txt_6BIT_Z.Text = 0
                    End If
                    'hフラグ
                    If 二進数4を十進に + 二進数5を十進に >= 十六進ケタ Then
                        ' H: the low halves alone reach 十六進ケタ. Example: 0x08+0x08 gives 8+8 = 16,
                        ' so H=1.
                        Txt_4BIT_H.Text = 1
                    Else
                        Txt_4BIT_H.Text = 0
                    End If
                    'pvフラグ
                    If (入力1 < limit / 2) = (入力2 < limit / 2) AndAlso (足し算3を十進3に < limit / 2) <> (入力1 < limit / 2) Then
                        ' V follows the same-sign-in, other-sign-out rule used in ADC.
                        Txt_2BIT_P.Text = 1
                    Else
                        Txt_2BIT_P.Text = 0
                    End If
                    'nフラグ
                    Txt_1BIT_N.Text = 0
                    'cフラグ
                    If 足し算3 >= limit Then
                        ' C compares the unwrapped sum with limit.
                        Txt_0BIT_C.Text = 1
                    Else
                        Txt_0BIT_C.Text = 0
                    End If
                End If
            Else
                ' Decimal branch with a range check of limit-1.
                Dim 入力1, 入力2, 足し算3 As Integer
                入力1 = System.Convert.ToInt32(Txt_入力1.Text)
                入力2 = System.Convert.ToInt32(Txt_入力2.Text)

                ' An out-of-range operand stops the operation before anything is written.
                If 入力1 > limit - 1 OrElse 入力2 > limit - 1 Then
                    MsgBox("入力は" & CStr(limit - 1) & "までです。", MsgBoxStyle.Exclamation, "エラー")
                Else
                    足し算3 = 入力1 + 入力2
                    Dim 足し算3を十進3に As Integer
                    ' Same wrap rule as the hex branch.
                    If 足し算3 = limit Then
                        足し算3を十進3に = 0
                    ElseIf 足し算3 > limit Then
                        足し算3を十進3に = 足し算3 - limit
                    Else
                        足し算3を十進3に = 足し算3
                    End If

                    Dim 入力1を二進1に, 入力2を二進2に, 足し後を十六進3に As String
                    入力1を二進1に = System.Convert.ToString(入力1, 2).PadLeft(bit数, "0"c)
                    入力2を二進2に = System.Convert.ToString(入力2, 2).PadLeft(bit数, "0"c)
                    足し後を十六進3に = System.Convert.ToString(足し算3を十進3に, 2).PadLeft(bit数, "0"c)

                    ' Hex strings padded to the byte size, shown in the middle column.
                    Dim 入力1の16桁, 入力2の16桁, 足し算3の16桁 As String
                    入力1の16桁 = Hex(入力1).PadLeft(二進ケタ, "0"c)
                    入力2の16桁 = Hex(入力2).PadLeft(二進ケタ, "0"c)
                    足し算3の16桁 = Hex(足し算3を十進3に).PadLeft(二進ケタ, "0"c)

                    Dim 二進数4, 二進数5 As String
                    Dim 二進数4を十進に, 二進数5を十進に As Integer
                    二進数4 = 入力1を二進1に.Substring(bit数 / 2, bit数 / 2)
                    二進数4を十進に = System.Convert.ToInt32(二進数4, 2)
                    二進数5 = 入力2を二進2に.Substring(bit数 / 2, bit数 / 2)
                    二進数5を十進に = System.Convert.ToInt32(二進数5, 2)

                    '表示バイナリ
                    If RB_入力_1バイト.Checked = True Then
                        ' In decimal mode binary rows are shown only for one byte; for two bytes
                        ' each row shows dashes instead.
                        Txt_表示1_2進.Text = 入力1を二進1に
                        Txt_表示2_2進.Text = 入力2を二進2に
                        Txt_表示3_2進.Text = 足し後を十六進3に
                    Else
                        Txt_表示1_2進.Text = "--------"
                        Txt_表示2_2進.Text = "--------"
                        Txt_表示3_2進.Text = "--------"
                    End If
                    '表示16進
                    Txt_表示1_1016進.Text = 入力1の16桁
                    Txt_表示2_1016進.Text = 入力2の16桁
                    Txt_表示3_1016進.Text = 足し算3の16桁
                    ' Txt_結果 shows the decimal wrapped result in this mode.
                    Txt_結果.Text = 足し算3を十進3に

                    ' Only the flag handling depends on RB_purasu; the displayed values are the
                    ' same either way.
                    If RB_purasu.Checked = True Then
                        'すべてのフラグが不定のとき
                        Txt_7BIT_S.Text = "-"
                        Txt_6BIT_Z.Text = "-"
                        Txt_4BIT_H.Text = "-"
                        Txt_2BIT_P.Text = "-"
                        Txt_1BIT_N.Text = "-"
                        Txt_0BIT_C.Text = "-"
                    Else
                        'sフラグ
                        Txt_7BIT_S.Text = 足し後を十六進3に.Substring(0, 1)
                        'zフラグ
                        If 足し算3を十進3に = 0 Then
                            ' Z, H, V and C use the same rules as the hex branch.
                            Txt_6BIT_Z.Text = 1
                        Else
                            Txt_6BIT_Z.Text = 0
                        End If
                        'hフラグ
                        If 二進数4を十進に + 二進数5を十進に >= 十六進ケタ Then
                            Txt_4BIT_H.Text = 1
                        Else
                            Txt_4BIT_H.Text = 0
                        End If
                        'pvフラグ
                        If (入力1 < limit / 2) = (入力2 < limit / 2) AndAlso (足し算3を十進3に < limit / 2) <> (入力1 < limit / 2) Then
                            Txt_2BIT_P.Text = 1
                        Else
                            Txt_2BIT_P.Text = 0
                        End If
                        'nフラグ
                        Txt_1BIT_N.Text = 0
                        'cフラグ
                        If 足し算3 >= limit Then
                            Txt_0BIT_C.Text = 1
                        Else
                            Txt_0BIT_C.Text = 0
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Subtract with borrow. The first box is the minuend and the second the subtrahend, and the
    ''' selected carry is subtracted as well. A negative difference wraps by adding limit, and C
    ''' reports that wrap.
    ''' </summary>
    Public Sub SBC()

        If Txt_入力1.Text = "" OrElse Txt_入力2.Text = "" Then
            MsgBox("入力されていません。", MsgBoxStyle.Exclamation, "エラー")
        Else
            Dim limit, bit数 As Integer
            Dim 二進ケタ As Integer
            ' limit, binary width and hex padding width come from the byte-size selection.
            If RB_入力_1バイト.Checked = True Then
                limit = 256
                bit数 = 8
                二進ケタ = 2
            Else
                limit = 65536
                bit数 = 16
                二進ケタ = 4
            End If
            If RB_入力_16進数.Checked = True Then
                Dim cyフラグの減, 入力1, 入力2, 引き算3 As Integer
                ' Borrow-in is 1 unless "なし" is checked.
                If RB_キャリーなし.Checked = True Then
                    cyフラグの減 = 0
                Else
                    cyフラグの減 = 1
                End If
                入力1 = System.Convert.ToInt32(Txt_入力1.Text, 16)
                入力2 = System.Convert.ToInt32(Txt_入力2.Text, 16)

                ' Without borrow: equal values give 0, and a smaller minuend wraps to limit minus
                ' the difference. Example: 0x10-0x20 gives 256-16 = 240 = F0.
                If cyフラグの減 = 0 Then
                    If 入力1 = 入力2 Then
                        引き算3 = 0
                    ElseIf 入力1 < 入力2 Then
                        引き算3 = limit - (入力2 - 入力1)
                    Else
                        引き算3 = 入力1 - 入力2
                    End If
                Else
                    ' With borrow the subtrahend is increased by one first. Example: 0x00-0x00-1
                    ' gives 256-1 = 255 = FF.
                    If 入力1 < 入力2 + cyフラグの減 Then
                        引き算3 = limit - (入力2 + cyフラグの減 - 入力1)
                    Else
                        引き算3 = 入力1 - (入力2 + cyフラグの減)
                    End If
                End If

                ' Binary strings padded to 8 or 16 digits; the result string supplies S.
                Dim 入力1を二進1に, 入力2を二進2に, _
                        引き算後を十六進3に As String
                入力1を二進1に = System.Convert.ToString(入力1, 2).PadLeft(bit数, "0"c)
                入力2を二進2に = System.Convert.ToString(入力2, 2).PadLeft(bit数, "0"c)
                引き算後を十六進3に = System.Convert.ToString(引き算3, 2).PadLeft(bit数, "0"c)

                ' Hex of the result, padded to 2 or 4 digits.
                Dim 二進3を16進に As String
                二進3を16進に = Hex(引き算3).PadLeft(二進ケタ, "0"c)

                ' Low halves of both operands for the H test.
                Dim 二進数4, 二進数5 As String
                Dim 二進数4を十進に, 二進数5を十進に As Integer
                二進数4 = 入力1を二進1に.Substring(bit数 / 2, bit数 / 2)
                二進数4を十進に = System.Convert.ToInt32(二進数4, 2)
                二進数5 = 入力2を二進2に.Substring(bit数 / 2, bit数 / 2)
                二進数5を十進に = System.Convert.ToInt32(二進数5, 2)

                '表示バイナリ
                Txt_表示1_2進.Text = 入力1を二進1に
                Txt_表示2_2進.Text = 入力2を二進2に
                ' Rows 1 to 3 show the binary minuend, subtrahend and result.
                Txt_表示3_2進.Text = 引き算後を十六進3に
                '表示10進
                Txt_表示1_1016進.Text = 入力1
                ' In hex mode the middle column shows decimal values.
                Txt_表示2_1016進.Text = 入力2
                Txt_表示3_1016進.Text = 引き算3
                ' Txt_結果 shows the hex result in this mode.
                Txt_結果.Text = 二進3を16進に

                'sフラグ
                Txt_7BIT_S.Text = 引き算後を十六進3に.Substring(0, 1)
                'zフラグ
                If 引き算3 = 0 Then
                    ' Z is 1 only for a zero difference.
                    Txt_6BIT_Z.Text = 1
                Else
                    Txt_6BIT_Z.Text = 0
                End If
                'hフラグ
                If 二進数4を十進に >= 二進数5を十進に + cyフラグの減 Then
                    ' H is 1 when the minuend's low half is smaller than the subtrahend's low half
                    ' plus borrow. Example: 0x10-0x01 compares 0 with 1, so H=1.
                    Txt_4BIT_H.Text = 0
                Else
                    Txt_4BIT_H.Text = 1
                End If
                'pvフラグ
                If (入力1 < limit / 2) <> (入力2 < limit / 2) AndAlso (引き算3 < limit / 2) <> (入力1 < limit / 2) Then
                    ' V is set when the operands lie on different sides of limit/2 and the result
                    ' lies on the other side from the minuend. Example: 0x80-0x01 = 0x7F, so V=1.
                    Txt_2BIT_P.Text = 1
                Else
                    Txt_2BIT_P.Text = 0
                End If
                'nフラグ
                Txt_1BIT_N.Text = 1
                'cフラグ
                If 入力1 < 入力2 + cyフラグの減 Then
                    ' C is the borrow out: set when the minuend is smaller than the subtrahend
                    ' plus borrow-in. The N box is set to 1 for every subtraction here.
                    Txt_0BIT_C.Text = 1
                Else
                    Txt_0BIT_C.Text = 0
                End If

            Else '十進数の時
                ' Decimal branch with the same arithmetic and a range check.
                Dim cyフラグの減, 入力1, 入力2, 引き算3 As Integer
                If RB_キャリーなし.Checked = True Then
                    cyフラグの減 = 0
                Else
                    cyフラグの減 = 1
                End If
                入力1 = System.Convert.ToInt32(Txt_入力1.Text)
                入力2 = System.Convert.ToInt32(Txt_入力2.Text)

                ' An operand above limit-1 stops the routine before any box changes.
                If 入力1 > limit - 1 OrElse 入力2 > limit - 1 Then
                    MsgBox("入力は" & CStr(limit - 1) & "までです。", MsgBoxStyle.Exclamation, "エラー")
                Else
                    ' This branch folds borrow-in into every comparison. Example: 5-4-1 gives 0,
                    ' and 5-5-1 gives limit-1.
                    If 入力1 = 入力2 + cyフラグの減 Then
                        引き算3 = 0
                    ElseIf 入力1 < 入力2 + cyフラグの減 Then
                        引き算3 = limit - (入力2 + cyフラグの減 - 入力1)
                    Else
                        引き算3 = 入力1 - (入力2 + cyフラグの減)
                    End If

                    Dim 入力1を二進1に, 入力2を二進2に, _
                        引き算後を十六進3に As String
                    入力1を二進1に = System.Convert.ToString(入力1, 2).PadLeft(bit数, "0"c)
                    入力2を二進2に = System.Convert.ToString(入力2, 2).PadLeft(bit数, "0"c)
                    引き算後を十六進3に = System.Convert.ToString(引き算3, 2).PadLeft(bit数, "0"c)
                    ' Hex strings padded to 2 or 4 digits for the middle column.
                    Dim 入力1を16桁, 入力2を16桁, 引き算3を16桁 As String
                    入力1を16桁 = Hex(入力1).PadLeft(二進ケタ, "0"c)
                    入力2を16桁 = Hex(入力2).PadLeft(二進ケタ, "0"c)
                    引き算3を16桁 = Hex(引き算3).PadLeft(二進ケタ, "0"c)


                    ' Low halves of the operands for the H test.
                    Dim 二進数4, 二進数5 As String
                    Dim 二進数4を十進に, 二進数5を十進に As Integer
                    二進数4 = 入力1を二進1に.Substring(bit数 / 2, bit数 / 2)
                    二進数4を十進に = System.Convert.ToInt32(二進数4, 2)
                    二進数5 = 入力2を二進2に.Substring(bit数 / 2, bit数 / 2)
                    二進数5を十進に = System.Convert.ToInt32(二進数5, 2)

                    '表示バイナリ
                    If RB_入力_1バイト.Checked = True Then
                        ' Binary rows are shown only for one byte; for two bytes dashes are shown.
                        Txt_表示1_2進.Text = 入力1を二進1に
                        Txt_表示2_2進.Text = 入力2を二進2に
                        Txt_表示3_2進.Text = 引き算後を十六進3に
                    Else
                        Txt_表示1_2進.Text = "--------"
                        Txt_表示2_2進.Text = "--------"
                        Txt_表示3_2進.Text = "--------"
                    End If
                    '表示16進
                    Txt_表示1_1016進.Text = 入力1を16桁
                    Txt_表示2_1016進.Text = 入力2を16桁
                    Txt_表示3_1016進.Text = 引き算3を16桁
                    ' In decimal mode Txt_結果 holds the decimal difference.
                    Txt_結果.Text = 引き算3

                    'sフラグ
                    Txt_7BIT_S.Text = 引き算後を十六進3に.Substring(0, 1)
                    'zフラグ
                    If 引き算3 = 0 Then
                        ' Z, H, V, N and C use the same rules as the hex branch.
                        Txt_6BIT_Z.Text = 1
                    Else
                        Txt_6BIT_Z.Text = 0
                    End If
                    'hフラグ
                    If 二進数4を十進に >= 二進数5を十進に + cyフラグの減 Then
                        Txt_4BIT_H.Text = 0
                    Else
                        Txt_4BIT_H.Text = 1
                    End If
                    'pvフラグ
                    If (入力1 < limit / 2) <> (入力2 < limit / 2) AndAlso (引き算3 < limit / 2) <> (入力1 < limit / 2) Then
                        Txt_2BIT_P.Text = 1
                    Else
                        Txt_2BIT_P.Text = 0
                    End If
                    'nフラグ
                    Txt_1BIT_N.Text = 1
                    'cフラグ
                    If 入力1 < 入力2 + cyフラグの減 Then
                        Txt_0BIT_C.Text = 1
                    Else
                        Txt_0BIT_C.Text = 0
                    End If
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Subtraction without borrow, shared by SUB, CP and RB_mainasu. The result and flags are
    ''' computed the same way for SUB and CP, while mainasu shows "-" in every flag box.
    ''' </summary>
    Public Sub 減SUB()
        ' Both operands are required.
        If Txt_入力1.Text = "" OrElse Txt_入力2.Text = "" Then
            MsgBox("入力されていません。", MsgBoxStyle.Exclamation, "エラー")
        Else
            Dim limit, bit数 As Integer
            Dim 二進ケタ As Integer
            ' Width settings follow the byte-size selection.
            If RB_入力_1バイト.Checked = True Then
                limit = 256
                bit数 = 8
                二進ケタ = 2
            Else
                limit = 65536
                bit数 = 16
                二進ケタ = 4
            End If
            ' Hex branch without a range check.
            If RB_入力_16進数.Checked = True Then
                Dim 入力1, 入力2, 引き算3 As Integer
                入力1 = System.Convert.ToInt32(Txt_入力1.Text, 16)
                入力2 = System.Convert.ToInt32(Txt_入力2.Text, 16)

                ' Equal values give 0; a smaller minuend wraps to limit minus the difference.
                ' Example: 0x01-0x02 gives 255 = FF with C=1.
                If 入力1 = 入力2 Then
                    引き算3 = 0
                ElseIf 入力1 < 入力2 Then
                    引き算3 = limit - (入力2 - 入力1)
                Else
                    引き算3 = 入力1 - 入力2
                End If

                ' Binary strings padded to the selected width.
                Dim 入力1を二進1に, 入力2を二進2に, _
                        引き算後を十六進3に As String
                入力1を二進1に = System.Convert.ToString(入力1, 2).PadLeft(bit数, "0"c)
                入力2を二進2に = System.Convert.ToString(入力2, 2).PadLeft(bit数, "0"c)
                引き算後を十六進3に = System.Convert.ToString(引き算3, 2).PadLeft(bit数, "0"c)

                ' Hex of the difference padded to 2 or 4 digits.
                Dim 二進3を16進に As String
                二進3を16進に = Hex(引き算3).PadLeft(二進ケタ, "0"c)

                ' Low halves for the H test.
                Dim 二進数4, 二進数5 As String
                Dim 二進数4を十進に, 二進数5を十進に As Integer
                二進数4 = 入力1を二進1に.Substring(bit数 / 2, bit数 / 2)
                二進数4を十進に = System.Convert.ToInt32(二進数4, 2)
                二進数5 = 入力2を二進2に.Substring(bit数 / 2, bit数 / 2)
                二進数5を十進に = System.Convert.ToInt32(二進数5, 2)

                '表示バイナリ
                Txt_表示1_2進.Text = 入力1を二進1に
                Txt_表示2_2進.Text = 入力2を二進2に
                ' Binary rows for minuend, subtrahend and difference.
                Txt_表示3_2進.Text = 引き算後を十六進3に
                '表示10進
                Txt_表示1_1016進.Text = 入力1
                ' In hex mode the middle column is decimal.
                Txt_表示2_1016進.Text = 入力2
                Txt_表示3_1016進.Text = 引き算3
                ' Txt_結果 gets the hex difference.
                Txt_結果.Text = 二進3を16進に

                If RB_mainasu.Checked = True Then
                    ' The minus operation computes no flags; every box shows "-".
                    Txt_7BIT_S.Text = "-"
                    Txt_6BIT_Z.Text = "-"
                    Txt_4BIT_H.Text = "-"
                    Txt_2BIT_P.Text = "-"
                    Txt_1BIT_N.Text = "-"
                    Txt_0BIT_C.Text = "-"

                Else

                    'sフラグ
                    Txt_7BIT_S.Text = 引き算後を十六進3に.Substring(0, 1)
                    'zフラグ
                    If 引き算3 = 0 Then
                        ' Z is 1 only for a zero difference.
                        Txt_6BIT_Z.Text = 1
                    Else
                        Txt_6BIT_Z.Text = 0
                    End If
                    'hフラグ
                    If 二進数4を十進に >= 二進数5を十進に Then
                        ' H is 1 when the minuend's low half is smaller than the subtrahend's low
                        ' half, e.g. 0x20-0x01.
                        Txt_4BIT_H.Text = 0
                    Else
                        Txt_4BIT_H.Text = 1
                    End If
                    'pvフラグ
                    If (入力1 < limit / 2) <> (入力2 < limit / 2) AndAlso (引き算3 < limit / 2) <> (入力1 < limit / 2) Then
                        ' V uses the same different-sign rule as SBC.
                        Txt_2BIT_P.Text = 1
                    Else
                        Txt_2BIT_P.Text = 0
                    End If
                    'nフラグ
                    Txt_1BIT_N.Text = 1
                    'cフラグ
                    If 入力1 < 入力2 Then
                        ' C is 1 when the minuend is smaller, i.e. when the difference wrapped.
                        Txt_0BIT_C.Text = 1
                    Else
                        Txt_0BIT_C.Text = 0
                    End If
                End If
            Else '十進数の時
                ' Decimal branch with a limit-1 range check.
                Dim 入力1, 入力2, 引き算3 As Integer
                入力1 = System.Convert.ToInt32(Txt_入力1.Text)
                入力2 = System.Convert.ToInt32(Txt_入力2.Text)

                ' An out-of-range operand leaves every box unchanged.
                If 入力1 > limit - 1 OrElse 入力2 > limit - 1 Then
                    MsgBox("入力は" & CStr(limit - 1) & "までです。", MsgBoxStyle.Exclamation, "エラー")
                Else
                    ' Same wrap as the hex branch, e.g. 3-5 in one byte gives 254.
                    If 入力1 = 入力2 Then
                        引き算3 = 0
                    ElseIf 入力1 < 入力2 Then
                        引き算3 = limit - (入力2 - 入力1)
                    Else
                        引き算3 = 入力1 - 入力2
                    End If

                    Dim 入力1を二進1に, 入力2を二進2に, _
                        引き算後を十六進3に As String
                    入力1を二進1に = System.Convert.ToString(入力1, 2).PadLeft(bit数, "0"c)
                    入力2を二進2に = System.Convert.ToString(入力2, 2).PadLeft(bit数, "0"c)
                    引き算後を十六進3に = System.Convert.ToString(引き算3, 2).PadLeft(bit数, "0"c)
                    ' Hex strings padded to 2 or 4 digits.
                    Dim 入力1を16桁, 入力2を16桁, 引き算3を16桁 As String
                    入力1を16桁 = Hex(入力1).PadLeft(二進ケタ, "0"c)
                    入力2を16桁 = Hex(入力2).PadLeft(二進ケタ, "0"c)
                    引き算3を16桁 = Hex(引き算3).PadLeft(二進ケタ, "0"c)


                    ' Low halves for the H test.
                    Dim 二進数4, 二進数5 As String
                    Dim 二進数4を十進に, 二進数5を十進に As Integer
                    二進数4 = 入力1を二進1に.Substring(bit数 / 2, bit数 / 2)
                    二進数4を十進に = System.Convert.ToInt32(二進数4, 2)
                    二進数5 = 入力2を二進2に.Substring(bit数 / 2, bit数 / 2)
                    二進数5を十進に = System.Convert.ToInt32(二進数5, 2)

                    '表示バイナリ
                    Txt_表示1_2進.Text = 入力1を二進1に
                    Txt_表示2_2進.Text = 入力2を二進2に
                    ' Unlike ADD and SBC, this decimal branch shows binary rows for two bytes as
                    ' well.
                    Txt_表示3_2進.Text = 引き算後を十六進3に
                    '表示16進
                    Txt_表示1_1016進.Text = 入力1を16桁
                    Txt_表示2_1016進.Text = 入力2を16桁
                    Txt_表示3_1016進.Text = 引き算3を16桁
                    ' In decimal mode Txt_結果 holds the decimal difference.
                    Txt_結果.Text = 引き算3

                    If RB_mainasu.Checked = True Then
                        ' mainasu again shows "-" in every flag box.
                        Txt_7BIT_S.Text = "-"
                        Txt_6BIT_Z.Text = "-"
                        Txt_4BIT_H.Text = "-"
                        Txt_2BIT_P.Text = "-"
                        Txt_1BIT_N.Text = "-"
                        Txt_0BIT_C.Text = "-"

                    Else
                        'sフラグ
                        Txt_7BIT_S.Text = 引き算後を十六進3に.Substring(0, 1)
                        'zフラグ
                        If 引き算3 = 0 Then
                            ' Flags below follow the hex branch rules.
                            Txt_6BIT_Z.Text = 1
                        Else
                            Txt_6BIT_Z.Text = 0
                        End If
                        'hフラグ
                        If 二進数4を十進に >= 二進数5を十進に Then
                            Txt_4BIT_H.Text = 0
                        Else
                            Txt_4BIT_H.Text = 1
                        End If
                        'pvフラグ
                        If (入力1 < limit / 2) <> (入力2 < limit / 2) AndAlso (引き算3 < limit / 2) <> (入力1 < limit / 2) Then
                            Txt_2BIT_P.Text = 1
                        Else
                            Txt_2BIT_P.Text = 0
                        End If
                        'nフラグ
                        Txt_1BIT_N.Text = 1
                        'cフラグ
                        If 入力1 < 入力2 Then
                            ' C is set exactly when the difference wrapped.
                            Txt_0BIT_C.Text = 1
                        Else
                            Txt_0BIT_C.Text = 0
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    'SWAP
    Public Sub swap()
        ' Only one operand is read. The padded binary string is split in half and the halves
        ' exchanged: one byte swaps nibbles and two bytes swap bytes. Example: 0x3C gives C3, and
        ' 0x1234 gives 3412.
        If Txt_入力1.Text = "" Then
            MsgBox("入力されていません。", MsgBoxStyle.Exclamation, "エラー")
        Else
            Dim limit, bit数 As Integer
            Dim 二進ケタ As Integer
            ' The byte size sets the split width and the padding.
            If RB_入力_1バイト.Checked = True Then
                limit = 256
                bit数 = 8
                二進ケタ = 2
            Else
                limit = 65536
                bit数 = 16
                二進ケタ = 4
            End If
            ' Hex branch without a range check.
            If RB_入力_16進数.Checked = True Then
                Dim 入力1 As Integer
                入力1 = System.Convert.ToInt32(Txt_入力1.Text, 16)
                Dim 入力 As String
                入力 = System.Convert.ToString(入力1, 2).PadLeft(bit数, "0"c)
                Dim Aに格納, Cに格納 As String
                ' The upper half of the padded string is moved to the end.
                Aに格納 = 入力.Substring(0, bit数 / 2)
                Cに格納 = (入力.Substring(bit数 / 2, bit数 / 2) + Aに格納).PadLeft(bit数, "0"c)
                ' The exchanged bits are read back as a number for the decimal and hex displays.
                Dim 出力10進 As Integer
                出力10進 = System.Convert.ToInt32(Cに格納, 2)
                Dim 出力16進 As String
                出力16進 = Hex(出力10進).PadLeft(二進ケタ, "0"c)

                Txt_表示1_2進.Text = 入力
                Txt_表示3_2進.Text = Cに格納
                ' In hex mode the middle column shows decimal values and Txt_結果 the hex result.
                Txt_表示1_1016進.Text = 入力1
                Txt_表示3_1016進.Text = 出力10進
                Txt_結果.Text = 出力16進

                ' SWAP sets no flags; every box shows "-".
                Txt_7BIT_S.Text = "-"
                Txt_6BIT_Z.Text = "-"
                Txt_4BIT_H.Text = "-"
                Txt_2BIT_P.Text = "-"
                Txt_1BIT_N.Text = "-"
                Txt_0BIT_C.Text = "-"
            Else '10進数の時
                ' Decimal branch with a limit-1 range check.
                Dim 入力1 As Integer
                入力1 = System.Convert.ToInt32(Txt_入力1.Text)

                ' Values above 255 or 65535, depending on the byte size, are rejected.
                If 入力1 > limit - 1 Then
                    MsgBox("入力は" & CStr(limit - 1) & "までです。", MsgBoxStyle.Exclamation, "エラー")
                Else
                    Dim 入力1を16桁 As String
                    入力1を16桁 = Hex(入力1).PadLeft(二進ケタ, "0"c)
                    Dim 二進数1 As String
                    二進数1 = System.Convert.ToString(入力1, 2).PadLeft(bit数, "0"c)
                    Dim Aに格納, Cに格納 As String
                    ' The same split and exchange as the hex branch.
                    Aに格納 = 二進数1.Substring(0, bit数 / 2)
                    Cに格納 = (二進数1.Substring(bit数 / 2, bit数 / 2) + Aに格納).PadLeft(bit数, "0"c)
                    Dim 出力10進 As Integer
                    出力10進 = System.Convert.ToInt32(Cに格納, 2)
                    Dim 出力16進 As String
                    出力16進 = Hex(出力10進).PadLeft(二進ケタ, "0"c)

                    Txt_表示1_2進.Text = 二進数1
                    Txt_表示3_2進.Text = Cに格納
                    ' In decimal mode the middle column shows hex and Txt_結果 the decimal result.
                    Txt_表示1_1016進.Text = 入力1を16桁
                    Txt_表示3_1016進.Text = 出力16進
                    Txt_結果.Text = 出力10進

                    ' Flags show "-" as in the hex branch.
                    Txt_7BIT_S.Text = "-"
                    Txt_6BIT_Z.Text = "-"
                    Txt_4BIT_H.Text = "-"
                    Txt_2BIT_P.Text = "-"
                    Txt_1BIT_N.Text = "-"
                    Txt_0BIT_C.Text = "-"
                End If
            End If
        End If
    End Sub


    'クリアボタン
    Private Sub Btn_クリア_Click(sender As Object, e As EventArgs) Handles Btn_クリア.Click
        ' Empties both inputs and every result box and returns the flags to "-". The base and
        ' byte-size handlers call this through PerformClick.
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

    '結果表示欄と2進数と16進表示だけをクリア
    Public Sub クリア2()
        ' Like the clear button but keeps the typed inputs, so switching operations keeps the
        ' operands.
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

    '任意データ欄で有効なデータ入力
    'bakspaceは除く入力ok
    Private Sub TextBox_任意データ_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Txt_入力1.KeyPress, Txt_入力2.KeyPress
        ' Setting Handled to True drops the typed character. In hex mode 0-9, A-F in either case
        ' and backspace get through; in decimal mode only digits and backspace.
        If RB_入力_16進数.Checked = True Then
            ' And and Or here evaluate every operand, which does not change the result because
            ' each part is a plain comparison.
            If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And _
            e.KeyChar <> "A"c And e.KeyChar <> "a"c And _
            e.KeyChar <> "B"c And e.KeyChar <> "b"c And _
            e.KeyChar <> "C"c And e.KeyChar <> "c"c And _
            e.KeyChar <> "D"c And e.KeyChar <> "d"c And _
            e.KeyChar <> "E"c And e.KeyChar <> "e"c And _
            e.KeyChar <> "F"c And e.KeyChar <> "f"c And _
            e.KeyChar <> vbBack Then
                e.Handled = True
            End If
        Else
            ' Decimal mode allows only digits and backspace.
            If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And _
                e.KeyChar <> vbBack Then
                e.Handled = True
            End If
        End If
    End Sub

    'and
    Private Sub RB_and_CheckedChanged(sender As Object, e As EventArgs) Handles RB_AND.CheckedChanged
        ' Operation handlers do not test the sender's Checked state, so each one also runs when
        ' its button is cleared. AND needs two operands, no carry and one byte.
        Lbl_演算名.Text = "AND"
        Lbl_PV.Text = "P"
        Txt_入力2.Visible = True
        Txt_表示2_2進.Visible = True
        Txt_表示2_1016進.Visible = True
        Lbl_イコール.Visible = True
        ' The carry group is disabled and forced to "なし", so no carry choice carries over into
        ' this operation.
        GpBox_キャリー.Enabled = False
        RB_キャリーなし.Checked = True
        Lbl_A.Visible = False
        Lbl_M.Visible = False
        ' Forcing one byte can raise the byte-size handler, which sets MaxLength and may press the
        ' clear button.
        GpBox_入力_バイト.Enabled = False
        RB_入力_1バイト.Checked = True
        Txt_結果.Visible = True
        Txt_表示3_2進.Visible = True
        Txt_表示3_1016進.Visible = True
        ' The arrow labels are only for RLD and RRD.
        Lbl_下1.Visible = False
        Lbl_下2.Visible = False

        ' Column headers follow the input base: in hex mode the middle column is decimal, and in
        ' decimal mode it is hex.
        If RB_入力_16進数.Checked = True Then
            Lbl_1016進数_1.Text = "16進"
            Lbl_1016進数_2.Text = "10進"
        Else
            Lbl_1016進数_1.Text = "10進"
            Lbl_1016進数_2.Text = "16進"
        End If
        クリア2()

    End Sub

    'or
    Private Sub RB_OR_CheckedChanged(sender As Object, e As EventArgs) Handles RB_OR.CheckedChanged
        ' OR uses the same layout as AND.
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
        If RB_入力_16進数.Checked = True Then
            Lbl_1016進数_1.Text = "16進"
            Lbl_1016進数_2.Text = "10進"
        Else
            Lbl_1016進数_1.Text = "10進"
            Lbl_1016進数_2.Text = "16進"
        End If
        クリア2()
    End Sub

    '排他的論理
    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RB_XOR.CheckedChanged
        ' XOR uses the same layout as AND and OR.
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
        If RB_入力_16進数.Checked = True Then
            Lbl_1016進数_1.Text = "16進"
            Lbl_1016進数_2.Text = "10進"
        Else
            Lbl_1016進数_1.Text = "10進"
            Lbl_1016進数_2.Text = "16進"
        End If
        クリア2()
    End Sub

    '左シフト(算術)
    Private Sub RB_左シフト_CheckedChanged(sender As Object, e As EventArgs) Handles RB_SLA.CheckedChanged
        ' Shifts use one operand, so the second input, its display row and the equal sign are
        ' hidden.
        Lbl_演算名.Text = "　左シフト→"
        Lbl_PV.Text = "P"
        Txt_入力2.Visible = False
        Txt_表示2_2進.Visible = False
        Txt_表示2_1016進.Visible = False
        Lbl_イコール.Visible = False
        ' The carry group is forced to "なし"; SLA does not use the incoming carry.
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
        If RB_入力_16進数.Checked = True Then
            Lbl_1016進数_1.Text = "16進"
            Lbl_1016進数_2.Text = "10進"
        Else
            Lbl_1016進数_1.Text = "10進"
            Lbl_1016進数_2.Text = "16進"
        End If
        クリア2()
    End Sub

    '右シフト(論理)
    Private Sub RB_右シフト_CheckedChanged(sender As Object, e As EventArgs) Handles RB_SRL.CheckedChanged
        ' SRL uses the same layout as SLA.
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
        If RB_入力_16進数.Checked = True Then
            Lbl_1016進数_1.Text = "16進"
            Lbl_1016進数_2.Text = "10進"
        Else
            Lbl_1016進数_1.Text = "10進"
            Lbl_1016進数_2.Text = "16進"
        End If
        クリア2()
    End Sub

    '左ローテート(算術)
    Private Sub RB_左ローテート_CheckedChanged(sender As Object, e As EventArgs) Handles RB_RLC.CheckedChanged, RB_RLCA.CheckedChanged
        ' One handler serves both RLC and RLCA, matching the shared calculation branch.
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
        If RB_入力_16進数.Checked = True Then
            Lbl_1016進数_1.Text = "16進"
            Lbl_1016進数_2.Text = "10進"
        Else
            Lbl_1016進数_1.Text = "10進"
            Lbl_1016進数_2.Text = "16進"
        End If
        クリア2()
    End Sub

    '右ローテート(算術)
    Private Sub RB_右ローテート_CheckedChanged(sender As Object, e As EventArgs) Handles RB_RRC.CheckedChanged, RB_RRCA.CheckedChanged
        ' One handler serves both RRC and RRCA.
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
        If RB_入力_16進数.Checked = True Then
            Lbl_1016進数_1.Text = "16進"
            Lbl_1016進数_2.Text = "10進"
        Else
            Lbl_1016進数_1.Text = "10進"
            Lbl_1016進数_2.Text = "16進"
        End If
        クリア2()
    End Sub

    '加算
    Private Sub RB_加算_CheckedChanged(sender As Object, e As EventArgs) Handles RB_ADC.CheckedChanged
        ' ADC enables both the carry and byte-size groups and leaves their current choices as they
        ' were.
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
        If RB_入力_16進数.Checked = True Then
            Lbl_1016進数_1.Text = "16進"
            Lbl_1016進数_2.Text = "10進"
        Else
            Lbl_1016進数_1.Text = "10進"
            Lbl_1016進数_2.Text = "16進"
        End If
        クリア2()
    End Sub

    '減算
    Private Sub RB_減算_CheckedChanged(sender As Object, e As EventArgs) Handles RB_SBC.CheckedChanged
        ' SBC enables the carry (borrow) and byte-size groups, as ADC does.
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
        If RB_入力_16進数.Checked = True Then
            Lbl_1016進数_1.Text = "16進"
            Lbl_1016進数_2.Text = "10進"
        Else
            Lbl_1016進数_1.Text = "10進"
            Lbl_1016進数_2.Text = "16進"
        End If
        クリア2()
    End Sub

    'cフラグあり左ローテート
    Private Sub RB_RL_CheckedChanged(sender As Object, e As EventArgs) Handles RB_RL.CheckedChanged
        ' RL enables the carry group because the incoming carry enters the rotated byte; the size
        ' is forced to one byte.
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
        If RB_入力_16進数.Checked = True Then
            Lbl_1016進数_1.Text = "16進"
            Lbl_1016進数_2.Text = "10進"
        Else
            Lbl_1016進数_1.Text = "10進"
            Lbl_1016進数_2.Text = "16進"
        End If
        クリア2()
    End Sub

    'Cフラグあり右ローテート
    Private Sub RB_RR_CheckedChanged(sender As Object, e As EventArgs) Handles RB_RR.CheckedChanged
        ' RR uses the incoming carry in the same way as RL.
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
        If RB_入力_16進数.Checked = True Then
            Lbl_1016進数_1.Text = "16進"
            Lbl_1016進数_2.Text = "10進"
        Else
            Lbl_1016進数_1.Text = "10進"
            Lbl_1016進数_2.Text = "16進"
        End If
        クリア2()
    End Sub

    '算術右シフト
    Private Sub RB_SRA_CheckedChanged(sender As Object, e As EventArgs) Handles RB_SRA.CheckedChanged
        ' SRA uses the same layout as SRL.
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
        If RB_入力_16進数.Checked = True Then
            Lbl_1016進数_1.Text = "16進"
            Lbl_1016進数_2.Text = "10進"
        Else
            Lbl_1016進数_1.Text = "10進"
            Lbl_1016進数_2.Text = "16進"
        End If
        クリア2()
    End Sub


    ''' <summary>
    ''' Shared by ADD and RB_purasu. Carry is forced to "なし" and the byte-size group is enabled
    ''' without resetting the size.
    ''' </summary>
    Private Sub RB_ADD_CheckedChanged(sender As Object, e As EventArgs) Handles RB_ADD.CheckedChanged, RB_purasu.CheckedChanged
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

        If RB_入力_16進数.Checked = True Then
            Lbl_1016進数_1.Text = "16進"
            Lbl_1016進数_2.Text = "10進"
        Else
            Lbl_1016進数_1.Text = "10進"
            Lbl_1016進数_2.Text = "16進"
        End If
        クリア2()
    End Sub
    ''' <summary>
    ''' Shared by SUB and RB_mainasu. Carry is forced off and the size is reset to one byte.
    ''' </summary>
    Private Sub RB_SUB_CheckedChanged(sender As Object, e As EventArgs) Handles RB_SUB.CheckedChanged, RB_mainasu.CheckedChanged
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
        If RB_入力_16進数.Checked = True Then
            Lbl_1016進数_1.Text = "16進"
            Lbl_1016進数_2.Text = "10進"
        Else
            Lbl_1016進数_1.Text = "10進"
            Lbl_1016進数_2.Text = "16進"
        End If
        クリア2()
    End Sub

    ''' <summary>
    ''' RLD shows two outputs, so the result box and row 3 are hidden, the A and M labels and arrow
    ''' labels appear, and the second column header becomes "結果".
    ''' </summary>
    Private Sub RB_RLD_CheckedChanged(sender As Object, e As EventArgs) Handles RB_RLD.CheckedChanged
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
        If RB_入力_16進数.Checked = True Then
            Lbl_1016進数_1.Text = "16進"
            Lbl_1016進数_2.Text = "結果"
        Else
            Lbl_1016進数_1.Text = "10進"
            Lbl_1016進数_2.Text = "結果"
        End If
        クリア2()
    End Sub

    ''' <summary>
    ''' RRD uses the same layout as RLD with the arrow text changed.
    ''' </summary>
    Private Sub RB_RRD_CheckedChanged(sender As Object, e As EventArgs) Handles RB_RRD.CheckedChanged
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
        If RB_入力_16進数.Checked = True Then
            Lbl_1016進数_1.Text = "16進"
            Lbl_1016進数_2.Text = "結果"
        Else
            Lbl_1016進数_1.Text = "10進"
            Lbl_1016進数_2.Text = "結果"
        End If
        クリア2()
    End Sub

    '十六進桁数切り替え
    Private Sub RB_8BIT_CheckedChanged(sender As Object, e As EventArgs) Handles RB_入力_1バイト.CheckedChanged
        ' MaxLength 2 hex digits or 3 decimal digits covers 0 to 255.
        If RB_入力_16進数.Checked = True Then
            Txt_入力1.MaxLength = 2
            Txt_入力2.MaxLength = 2
        Else
            Txt_入力1.MaxLength = 3
            Txt_入力2.MaxLength = 3
        End If

        ' This handler also runs when the button is cleared; it presses the clear button only
        ' while two bytes is not checked.
        If RB_入力_2バイト.Checked <> True Then
            Btn_クリア.PerformClick()
        End If
    End Sub

    Private Sub RB_16BIT_CheckedChanged(sender As Object, e As EventArgs) Handles RB_入力_2バイト.CheckedChanged
        ' Four hex digits or five decimal digits cover 0 to 65535.
        If RB_入力_16進数.Checked = True Then
            Txt_入力1.MaxLength = 4
            Txt_入力2.MaxLength = 4
        Else
            Txt_入力1.MaxLength = 5
            Txt_入力2.MaxLength = 5
        End If
        ' Clears the boxes only when this handler runs because two bytes was cleared.
        If RB_入力_2バイト.Checked <> True Then
            Btn_クリア.PerformClick()
        End If
    End Sub

    Private Sub RB_入力_16進数_CheckedChanged(sender As Object, e As EventArgs) Handles RB_入力_16進数.CheckedChanged
        ' Switching to hex sets the digit limit for the current byte size.
        If RB_入力_1バイト.Checked = True Then
            Txt_入力1.MaxLength = 2
            Txt_入力2.MaxLength = 2
        Else
            Txt_入力1.MaxLength = 4
            Txt_入力2.MaxLength = 4
        End If

        ' RLD and RRD keep "結果" as the second column header; other operations show decimal there.
        If RB_RLD.Checked OrElse RB_RRD.Checked Then
            Lbl_1016進数_1.Text = "16進"
            Lbl_1016進数_2.Text = "結果"
        Else
            Lbl_1016進数_1.Text = "16進"
            Lbl_1016進数_2.Text = "10進"
        End If
        ' Clears everything, inputs included, because text typed in one base may not parse in the
        ' other.
        Btn_クリア.PerformClick()
    End Sub
    Private Sub RB_入力_10進数_CheckedChanged(sender As Object, e As EventArgs) Handles RB_入力_10進数.CheckedChanged
        ' Decimal needs three digits for one byte and five for two.
        If RB_入力_1バイト.Checked = True Then
            Txt_入力1.MaxLength = 3
            Txt_入力2.MaxLength = 3
        Else
            Txt_入力1.MaxLength = 5
            Txt_入力2.MaxLength = 5
        End If
        ' Header text mirrors the hex handler with the bases swapped.
        If RB_RLD.Checked OrElse RB_RRD.Checked Then
            Lbl_1016進数_1.Text = "10進"
            Lbl_1016進数_2.Text = "結果"
        Else
            Lbl_1016進数_1.Text = "10進"
            Lbl_1016進数_2.Text = "16進"
        End If
        ' Inputs are cleared here too when the base changes.
        Btn_クリア.PerformClick()
    End Sub
    ''' <summary>
    ''' CP uses the subtraction layout but hides the equal sign; its calculation is the same as SUB.
    ''' </summary>
    Private Sub RB_CP_CheckedChanged(sender As Object, e As EventArgs) Handles RB_CP.CheckedChanged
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
        If RB_入力_16進数.Checked = True Then
            Lbl_1016進数_1.Text = "16進"
            Lbl_1016進数_2.Text = "10進"
        Else
            Lbl_1016進数_1.Text = "10進"
            Lbl_1016進数_2.Text = "16進"
        End If
        クリア2()
    End Sub

    ''' <summary>
    ''' SWAP uses one operand with a selectable byte size, reset to one byte on selection.
    ''' </summary>
    Private Sub RB_SWAP_CheckedChanged(sender As Object, e As EventArgs) Handles RB_SWAP.CheckedChanged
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
        ' Headers follow the input base as in the other operation handlers.
        If RB_入力_16進数.Checked = True Then
            Lbl_1016進数_1.Text = "16進"
            Lbl_1016進数_2.Text = "10進"
        Else
            Lbl_1016進数_1.Text = "10進"
            Lbl_1016進数_2.Text = "16進"
        End If
        クリア2()
    End Sub

End Class
