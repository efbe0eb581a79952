''' <summary>
''' Calculator form that applies bitwise logic, shifts and rotates, nibble exchanges, add and
''' subtract with an optional incoming carry, and a half swap to values typed in hexadecimal or
''' decimal. It shows operands and result in binary, hex and decimal, plus six flag boxes.
''' Btn_計算_Click picks one routine by the checked operation radio button; each routine validates and
''' parses its inputs, computes through string-based binary helpers, and fills the display boxes.
''' The form controls are the only shared state: the base, byte-size and carry radios steer parsing,
''' width and incoming carry. CheckedChanged handlers reshape the layout, force fixed options and
''' clear stale output.
''' </summary>
Public Class 論理演算

    ''' <summary>
    ''' Tests the operation radio buttons in order and calls one routine. Several buttons share a
    ''' routine: ADD and 減SUB look at RB_purasu and RB_mainasu themselves to blank the flags, while
    ''' RLC/RLCA, RRC/RRCA and SUB/CP get identical treatment. If no operation button is checked,
    ''' nothing happens.
    ''' </summary>
    Private Sub Btn_計算_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_計算.Click
        ' Every routine parses text with Convert.ToInt32 or with implicit String-to-Integer
        ' conversion, so malformed text throws inside this Try and reaches the single handler
        ' below.
        Try
            If RB_AND.Checked = True Then
                AND_OR_XOR()
            ElseIf RB_OR.Checked = True Then
                AND_OR_XOR()
            ElseIf RB_XOR.Checked = True Then
                AND_OR_XOR()
            ElseIf RB_SLA.Checked = True Then
                SLA_SRL_SRA_RLC_RL_RRC_RR()
            ElseIf RB_SRL.Checked = True Then
                SLA_SRL_SRA_RLC_RL_RRC_RR()
            ElseIf RB_SRA.Checked = True Then
                SLA_SRL_SRA_RLC_RL_RRC_RR()
            ElseIf RB_RLC.Checked = True OrElse RB_RLCA.Checked = True Then
                SLA_SRL_SRA_RLC_RL_RRC_RR()
            ElseIf RB_RRC.Checked = True OrElse RB_RRCA.Checked = True Then
                SLA_SRL_SRA_RLC_RL_RRC_RR()
            ElseIf RB_RL.Checked = True Then
                SLA_SRL_SRA_RLC_RL_RRC_RR()
            ElseIf RB_RR.Checked = True Then
                SLA_SRL_SRA_RLC_RL_RRC_RR()
            ElseIf RB_RLD.Checked = True Then
                RLD()
            ElseIf RB_RRD.Checked = True Then
                RRD()
            ElseIf RB_ADC.Checked = True Then
                ADC()
            ElseIf RB_ADD.Checked = True OrElse RB_purasu.Checked Then
                ADD()
            ElseIf RB_SBC.Checked = True Then
                SBC()
            ElseIf RB_SUB.Checked = True OrElse RB_CP.Checked = True OrElse RB_mainasu.Checked = True Then
                減SUB()
            ElseIf RB_SWAP.Checked = True Then
                swap()
            End If
        Catch ex As Exception
            ' Any exception from the chosen routine ends here with a critical message box. Boxes
            ' the routine already wrote before throwing keep their new text.
            MsgBox("エラーが発生したため現在の作業を中止します。", MsgBoxStyle.Critical, "エラー")
        End Try

    End Sub

    ''' <summary>
    ''' Returns True when the first eight characters of the value's binary text hold an even number
    ''' of 1 digits; callers then write 1 to Txt_2BIT_P. Example: 0x0C is "00001100", two ones, so
    ''' True. 0x07 has three ones, so False. Zero has none and gives True.
    ''' </summary>
    Function bit_count(ByVal s As Integer) As Boolean
        Dim k, kazu As Integer
        For k = 0 To 7
            ' 進10_進2 is called again on each of the eight passes. Its text is at least eight
            ' characters, so Substring never runs past the end; for values above 255 only the
            ' leading eight digits are counted.
            If 進10_進2(s, False).Substring(k, 1) = "1" Then
                kazu += 1
            End If
        Next k
        If kazu Mod 2 = 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Returns the binary text of s, zero-padded to 8 digits when BW is False or to 16 when True.
    ''' Example: 5 with False gives "00000101".
    ''' </summary>
    Function 進10_進2(ByVal s As Integer, ByVal BW As Boolean) As String
        Dim 文字数 As Integer
        If BW = False Then
            文字数 = 8
        Else
            文字数 = 16
        End If
        ' PadLeft only widens, so a value that needs more digits keeps them all. Example: 300 with
        ' BW False gives the nine-digit "100101100".
        Return Convert.ToString(s, 2).PadLeft(文字数, "0"c)
    End Function

    ''' <summary>
    ''' Returns the uppercase hex text of s, padded to 2 digits when BW is False or to 4 when True.
    ''' Example: 10 with False gives "0A".
    ''' </summary>
    Function 進10_進16(ByVal s As Integer, ByVal BW As Boolean) As String
        Dim 文字数 As Integer
        If BW = False Then
            文字数 = 2
        Else
            文字数 = 4
        End If
        Return Hex(s).PadLeft(文字数, "0"c)
    End Function

    ''' <summary>
    ''' Converts hex text to padded binary by way of an integer. Example: "3C" with BW False gives
    ''' 60 and then "00111100".
    ''' </summary>
    Function 進16_進2(ByVal s As String, ByVal BW As Boolean) As String
        Return 進10_進2(進16_進10(s), BW)
    End Function

    ''' <summary>
    ''' Base-16 parsing accepts both upper- and lowercase digits, matching the KeyPress filter. Text
    ''' with any other character throws FormatException, which Btn_計算_Click catches.
    ''' </summary>
    Function 進16_進10(ByVal s As String) As Integer
        Return Convert.ToInt32(s, 16)
    End Function

    ''' <summary>
    ''' Base-2 parsing gives a negative number only for a 32-digit string with a leading 1. The 8-
    ''' and 16-digit strings used here therefore map to 0–255 and 0–65535; for example, "10000000"
    ''' gives 128.
    ''' </summary>
    Function 進2_進10(ByVal s As String) As Integer
        Return Convert.ToInt32(s, 2)
    End Function

    ''' <summary>
    ''' Example: "00111100" with BW False gives 60 and then "3C". As with 進10_進16, the digits come
    ''' out uppercase.
    ''' </summary>
    Function 進2_進16(ByVal s As String, ByVal BW As Boolean) As String
        Dim 文字数 As Integer
        If BW = False Then
            文字数 = 2
        Else
            文字数 = 4
        End If
        Return Hex(進2_進10(s)).PadLeft(文字数, "0"c)
    End Function

    ''' <summary>
    ''' Returns the bit that leaves an eight-character binary string on a one-place move. For a left
    ''' move (R_AND_L False) that is the first character, bit 7; for a right move (True) it is the
    ''' eighth, bit 0. Example: "10010110" gives "1" for left and "0" for right.
    ''' </summary>
    Function Carry(ByVal 進2 As String, ByVal R_AND_L As Boolean) As String
        If R_AND_L = False Then
            Carry = 進2.Substring(0, 1)
        Else
            Carry = 進2.Substring(7, 1)
        End If
    End Function

    ''' <summary>
    ''' Returns the seven characters left after dropping the bit that Carry reports. R_AND_L False
    ''' drops the first character and True drops the eighth; the caller then joins the fill bit on
    ''' the vacated end. Example: "10010110" gives "0010110" for False and "1001011" for True.
    ''' </summary>
    Function RL_SHIFT(ByVal 進2 As String, ByVal R_AND_L As Boolean) As String
        If R_AND_L = False Then
            RL_SHIFT = 進2.Substring(1, 7).PadLeft(6, "0"c)
        Else
            RL_SHIFT = 進2.Substring(0, 7).PadLeft(6, "0"c)
        End If
    End Function

    ''' <summary>
    ''' Applies AND, OR or XOR to the two inputs as eight-bit values and fills all three display
    ''' rows and the flags. Both branches compute the same thing but place the forms differently.
    ''' The hex branch puts decimal in the 1016進 boxes and hex in Txt_結果; the decimal branch does
    ''' the reverse, matching the column labels the CheckedChanged handlers set.
    ''' </summary>
    Sub AND_OR_XOR()
        ' Both inputs are required. If either box is empty, a warning appears and no display is
        ' computed or cleared.
        If Txt_入力1.Text = "" OrElse Txt_入力2.Text = "" Then
            MsgBox("入力されていません。", MsgBoxStyle.Exclamation, "エラー")
            Exit Sub
        End If
        If RB_入力_16進数.Checked = True Then
            Dim 進0実験 As String
            Dim 進0実験2 As String
            Dim 進0変換 As Integer
            Dim 進0変換2 As Integer
            Dim 進2変換 As String
            Dim 進2変換2 As String
            進0実験 = Txt_入力1.Text
            進0実験2 = Txt_入力2.Text


            進0変換 = 進16_進10(進0実験)
            進0変換2 = 進16_進10(進0実験2)

            進2変換 = 進16_進2(進0実験, False)
            進2変換2 = 進16_進2(進0実験2, False)
            Dim 計算 As String
            計算 = ""

            ' Only Btn_計算_Click calls this routine, and only when RB_AND, RB_OR or RB_XOR is
            ' checked, so one branch always replaces the empty string. Example: 0x0F AND 0x3C
            ' gives 12, written as "0C".
            If RB_AND.Checked = True Then
                計算 = 進10_進16(進0変換 And 進0変換2, False)
            ElseIf RB_OR.Checked = True Then
                計算 = 進10_進16(進0変換 Or 進0変換2, False)
            ElseIf RB_XOR.Checked = True Then
                計算 = 進10_進16(進0変換 Xor 進0変換2, False)
            End If
            ' Parsing the two-digit hex result back gives the integer used for the decimal
            ' display, the zero test and the parity count.
            Dim 計算2 As Integer
            計算2 = 進16_進10(計算)


            Dim 進2 As String
            進2 = 進16_進2(計算, False)

            Txt_表示1_2進.Text = 進2変換
            Txt_表示2_2進.Text = 進2変換2
            Txt_表示3_2進.Text = 進2
            ' Assigning an Integer to Text converts it implicitly to decimal digits. For the
            ' example above, these boxes show 15, 60 and 12.
            Txt_表示1_1016進.Text = 進0変換
            Txt_表示2_1016進.Text = 進0変換2
            Txt_表示3_1016進.Text = 計算2
            Txt_結果.Text = 計算

            ' The result's binary text is at least eight characters, so for a one-byte result its
            ' first character is bit 7. That bit goes to Txt_7BIT_S.
            Txt_7BIT_S.Text = 進2.Substring(0, 1)
            ' Txt_6BIT_Z shows 1 exactly when the result is zero and 0 otherwise.
            If 計算2 = 0 Then
                Txt_6BIT_Z.Text = 1
            Else
                Txt_6BIT_Z.Text = 0
            End If


            ' H does not depend on the operands: AND always shows 1, while OR and XOR show 0.
            If RB_AND.Checked = True Then
                Txt_4BIT_H.Text = 1
            ElseIf RB_OR.Checked = True Then
                Txt_4BIT_H.Text = 0
            ElseIf RB_XOR.Checked = True Then
                Txt_4BIT_H.Text = 0
            End If

            ' Parity goes to the P box as 1 for an even count of one bits. Example: 0x0C, with two
            ' ones, shows 1.
            If bit_count(CInt(計算2)) = True Then
                Txt_2BIT_P.Text = 1
            Else
                Txt_2BIT_P.Text = 0
            End If
            ' N and C are cleared for all three logic operations in both branches.
            Txt_1BIT_N.Text = 0
            Txt_0BIT_C.Text = 0
        Else
            ' In the decimal branch, the operands are displayed in hex and the result in decimal.
            Dim 進10実験, 進10実験2, 計算10, 計算16 As Integer
            Dim 進0変換, 進0変換2 As String
            Dim 進2変換, 進2変換2 As String
            進10実験 = Txt_入力1.Text
            進10実験2 = Txt_入力2.Text
            ' The Text-to-Integer assignments above rely on implicit conversion, which throws for
            ' non-numeric text and lands in the click handler's Catch. Only an upper bound is
            ' checked here; typed text cannot carry a sign, because the KeyPress filter admits
            ' only digits and backspace.
            If 進10実験 > 255 OrElse 進10実験2 > 255 Then
                MsgBox("入力は255までです。", MsgBoxStyle.Exclamation, "エラー")
                Exit Sub
            End If

            進0変換 = 進10_進16(進10実験, False)
            進0変換2 = 進10_進16(進10実験2, False)

            進2変換 = 進16_進2(進0変換, False)
            進2変換2 = 進16_進2(進0変換2, False)


            ' One of the three buttons is always checked, so 計算10 is always assigned. Example: 200
            ' OR 55 is 11001000 | 00110111 = 11111111 = 255, which gives S = 1 and, with eight
            ' ones, P = 1.
            If RB_AND.Checked = True Then
                計算10 = 進10実験 And 進10実験2
            ElseIf RB_OR.Checked = True Then
                計算10 = 進10実験 Or 進10実験2
            ElseIf RB_XOR.Checked = True Then
                計算10 = 進10実験 Xor 進10実験2
            End If
            ' The binary result row is built from the two-digit hex form rather than directly from
            ' 計算10. Inputs are at most 255, so both routes give the same eight digits.
            Dim 計算0 As String
            計算0 = 進10_進16(計算10, False)
            Dim 進2 As String
            進2 = 進16_進2(計算0, False)
            Txt_表示1_2進.Text = 進2変換
            Txt_表示2_2進.Text = 進2変換2
            Txt_表示3_2進.Text = 進2
            Txt_表示1_1016進.Text = 進0変換
            Txt_表示2_1016進.Text = 進0変換2
            Txt_表示3_1016進.Text = 計算0
            ' Txt_結果 gets the decimal result here, while the 1016進 boxes show hex.
            Txt_結果.Text = 計算10

            Txt_7BIT_S.Text = 進2.Substring(0, 1)
            If 計算10 = 0 Then
                Txt_6BIT_Z.Text = 1
            Else
                Txt_6BIT_Z.Text = 0
            End If


            If RB_AND.Checked = True Then
                Txt_4BIT_H.Text = 1
            ElseIf RB_OR.Checked = True Then
                Txt_4BIT_H.Text = 0
            ElseIf RB_XOR.Checked = True Then
                Txt_4BIT_H.Text = 0
            End If

            If bit_count(計算10) = True Then
                Txt_2BIT_P.Text = 1
            Else
                Txt_2BIT_P.Text = 0
            End If
            Txt_1BIT_N.Text = 0
            Txt_0BIT_C.Text = 0
        End If

    End Sub

    ''' <summary>
    ''' Performs one of seven single-bit shift or rotate operations on the first input as an
    ''' eight-bit value. Each case captures the departing bit with Carry and keeps the other seven
    ''' with RL_SHIFT. It then joins a fill bit to the free end: 0, the old bit 7, the departing
    ''' bit, or the incoming carry. The departing bit becomes C.
    ''' </summary>
    Sub SLA_SRL_SRA_RLC_RL_RRC_RR()

        ' Only Txt_入力1 is read. The handlers for these operations all hide the second input row.
        If Txt_入力1.Text = "" Then
            MsgBox("入力されていません。", MsgBoxStyle.Exclamation, "エラー")
            Exit Sub
        End If

        ' This is the incoming carry as a text bit, and only the RL and RR cases read it. The
        ' other shift and rotate handlers force RB_キャリーなし, so for them it would be "0".
        Dim キャリー As String
        If RB_キャリーなし.Checked = True Then
            キャリー = "0"
        Else
            キャリー = "1"
        End If

        ' In the hex branch, decimal forms go to the 1016進 boxes and the hex result to Txt_結果.
        If RB_入力_16進数.Checked = True Then
            Dim 進0実験 As String
            Dim 進0変換 As String
            Dim 進2変換 As String
            進0実験 = Txt_入力1.Text
            進0変換 = 進16_進10(進0実験)

            Dim 進2 As String = ""

            進2変換 = 進16_進2(進0実験, False)

            Dim RL_進2 As String

            RL_進2 = ""

            ' LAST_Carry receives the bit that Carry returns and is later written to Txt_0BIT_C.
            ' 左端 and 右端 hold the bit placed on the left or right end.
            Dim LAST_Carry As String = ""
            Dim 左端 As String = ""
            Dim 右端 As String = ""

            ' SLA moves left and shifts 0 into bit 0. Example: 0x96 = "10010110" becomes "0010110"
            ' & "0" = "00101100" = 0x2C, with C = 1.
            If RB_SLA.Checked = True Then
                RL_進2 = RL_SHIFT(進2変換, False)
                LAST_Carry = Carry(進2変換, False)
                進2 = 進2_進16(RL_進2 & "0", False)

            ElseIf RB_SRL.Checked = True Then
                ' SRL moves right and shifts 0 into bit 7. Example: 0x96 becomes "0" & "1001011" =
                ' "01001011" = 0x4B, with C = 0.
                RL_進2 = RL_SHIFT(進2変換, True)
                LAST_Carry = Carry(進2変換, True)
                進2 = 進2_進16("0" & RL_進2, False)

            ElseIf RB_SRA.Checked = True Then
                ' SRA moves right and copies the old bit 7 back into bit 7. Example: 0x96 becomes
                ' "1" & "1001011" = "11001011" = 0xCB, with C = 0.
                RL_進2 = RL_SHIFT(進2変換, True)
                LAST_Carry = Carry(進2変換, True)
                左端 = 進2変換.Substring(0, 1)
                進2 = 進2_進16(左端 & RL_進2, False)

            ElseIf RB_RLC.Checked = True OrElse RB_RLCA.Checked = True Then
                ' RLC and RLCA send the old bit 7 both to C and into bit 0. Example: 0x96 becomes
                ' "0010110" & "1" = "00101101" = 0x2D, with C = 1.
                RL_進2 = RL_SHIFT(進2変換, False)
                LAST_Carry = Carry(進2変換, False)
                左端 = LAST_Carry
                進2 = 進2_進16(RL_進2 & 左端, False)

            ElseIf RB_RL.Checked = True Then
                ' RL shifts the carry radio's value into bit 0, and the old bit 7 becomes C.
                ' Example: 0x96 gives 0x2D with carry 1 or 0x2C with carry 0, and C = 1 either
                ' way.
                RL_進2 = RL_SHIFT(進2変換, False)
                LAST_Carry = Carry(進2変換, False)
                進2 = 進2_進16(RL_進2 & キャリー, False)

            ElseIf RB_RRC.Checked = True OrElse RB_RRCA.Checked = True Then
                ' RRC and RRCA send the old bit 0 both to C and into bit 7; 右端 is the same
                ' character that Carry returns. Example: 0x96 becomes "0" & "1001011" = 0x4B, with
                ' C = 0.
                RL_進2 = RL_SHIFT(進2変換, True)
                LAST_Carry = Carry(進2変換, True)
                右端 = 進2変換.Substring(7, 1)
                進2 = 進2_進16(右端 & RL_進2, False)

            ElseIf RB_RR.Checked = True Then
                ' RR shifts the carry radio's value into bit 7, and the old bit 0 becomes C.
                ' Example: 0x96 with carry 1 gives "1" & "1001011" = "11001011" = 0xCB.
                RL_進2 = RL_SHIFT(進2変換, True)
                LAST_Carry = Carry(進2変換, True)
                進2 = 進2_進16(キャリー & RL_進2, False)

            End If

            ' Btn_計算_Click calls this routine only with one of the handled buttons checked, so
            ' every path assigns 進2 its two-digit hex result. The result is parsed back here for
            ' the decimal and binary displays.
            Dim 計算10 As Integer = 進16_進10(進2)
            Dim 計算2 As String = 進16_進2(進2, False)
            Txt_表示1_2進.Text = 進2変換
            Txt_表示3_2進.Text = 計算2
            ' 進0変換 is a String holding the decimal digits of the parsed input, so in this branch
            ' both 1016進 boxes show decimal and Txt_結果 shows hex.
            Txt_表示1_1016進.Text = 進0変換
            Txt_表示3_1016進.Text = 計算10
            Txt_結果.Text = 進2

            ' S is the first digit of the eight-digit result.
            Txt_7BIT_S.Text = 計算2.Substring(0, 1)
            If 計算10 = 0 Then
                Txt_6BIT_Z.Text = 1
            Else
                Txt_6BIT_Z.Text = 0
            End If

            ' H and N are always cleared for shifts and rotates. P is the result's parity; for
            ' example, 0x2C = "00101100" has three ones and shows 0.
            Txt_4BIT_H.Text = 0
            If bit_count(計算10) = True Then
                Txt_2BIT_P.Text = 1
            Else
                Txt_2BIT_P.Text = 0
            End If

            Txt_1BIT_N.Text = 0

            ' C shows the departing bit as the text "0" or "1".
            Txt_0BIT_C.Text = LAST_Carry
        Else
            ' The decimal branch has the same seven cases, but operands and result appear in hex
            ' in the 1016進 boxes and the result appears in decimal in Txt_結果.
            Dim 進10実験, 進10変換 As Integer
            Dim 進0変換 As String
            Dim 進2変換 As String
            進10実験 = Txt_入力1.Text
            ' Values above 255 are rejected before conversion. This keeps the binary text at
            ' exactly eight characters for Carry and RL_SHIFT.
            If 進10実験 > 255 Then
                MsgBox("入力は255までです。", MsgBoxStyle.Exclamation, "エラー")
                Exit Sub
            End If

            進0変換 = 進10_進16(進10実験, False)

            進2変換 = 進16_進2(進0変換, False)

            Dim RL_進2 As String
            Dim 進2 As String = ""
            Dim 計算10 As Integer

            RL_進2 = ""
            Dim LAST_Carry As String = ""
            Dim 左端 As String = ""
            Dim 右端 As String = ""

            ' Each case matches its twin in the hex branch; the 0x96 examples there apply to an
            ' input of 150.
            If RB_SLA.Checked = True Then
                RL_進2 = RL_SHIFT(進2変換, False)
                LAST_Carry = Carry(進2変換, False)
                進2 = 進2_進16(RL_進2 & "0", False)

            ElseIf RB_SRL.Checked = True Then
                RL_進2 = RL_SHIFT(進2変換, True)
                LAST_Carry = Carry(進2変換, True)
                進2 = 進2_進16("0" & RL_進2, False)

            ElseIf RB_SRA.Checked = True Then
                RL_進2 = RL_SHIFT(進2変換, True)
                LAST_Carry = Carry(進2変換, True)
                左端 = 進2変換.Substring(0, 1)
                進2 = 進2_進16(左端 & RL_進2, False)

            ElseIf RB_RLC.Checked = True OrElse RB_RLCA.Checked = True Then
                RL_進2 = RL_SHIFT(進2変換, False)
                LAST_Carry = Carry(進2変換, False)
                左端 = LAST_Carry
                進2 = 進2_進16(RL_進2 & 左端, False)

            ElseIf RB_RL.Checked = True Then
                RL_進2 = RL_SHIFT(進2変換, False)
                LAST_Carry = Carry(進2変換, False)
                進2 = 進2_進16(RL_進2 & キャリー, False)

            ElseIf RB_RRC.Checked = True OrElse RB_RRCA.Checked = True Then
                RL_進2 = RL_SHIFT(進2変換, True)
                LAST_Carry = Carry(進2変換, True)
                右端 = 進2変換.Substring(7, 1)
                進2 = 進2_進16(右端 & RL_進2, False)

            ElseIf RB_RR.Checked = True Then
                RL_進2 = RL_SHIFT(進2変換, True)
                LAST_Carry = Carry(進2変換, True)
                進2 = 進2_進16(キャリー & RL_進2, False)

            End If

            計算10 = 進16_進10(進2)
            Dim 計算2 As String = 進16_進2(進2, False)
            Txt_表示1_2進.Text = 進2変換
            Txt_表示3_2進.Text = 計算2
            Txt_表示1_1016進.Text = 進0変換
            ' Here Txt_表示3_1016進 receives the hex text itself, and Txt_結果 receives the decimal
            ' value.
            Txt_表示3_1016進.Text = 進2
            Txt_結果.Text = 計算10

            Txt_7BIT_S.Text = 計算2.Substring(0, 1)
            If 計算10 = 0 Then
                Txt_6BIT_Z.Text = 1
            Else
                Txt_6BIT_Z.Text = 0
            End If

            Txt_4BIT_H.Text = 0
            If bit_count(計算10) = True Then
                Txt_2BIT_P.Text = 1
            Else
                Txt_2BIT_P.Text = 0
            End If

            Txt_1BIT_N.Text = 0

            Txt_0BIT_C.Text = LAST_Carry
        End If

    End Sub

    ''' <summary>
    ''' Combines two byte inputs by trading 4-bit halves. The first result is the first input's high
    ''' nibble followed by the second input's high nibble. The second result is the second input's
    ''' low nibble followed by the first input's low nibble. Results go into rows 1 and 2, because
    ''' the RLD handler hides row 3 and relabels the second number column.
    ''' </summary>
    Sub RLD()

        ' Both inputs are required. If either box is empty, the routine warns and stops.
        If Txt_入力1.Text = "" OrElse Txt_入力2.Text = "" Then
            MsgBox("入力されていません。", MsgBoxStyle.Exclamation, "エラー")
            Exit Sub
        End If

        If RB_入力_16進数.Checked = True Then
            Dim Data10_1 As Integer = Convert.ToInt32(Txt_入力1.Text, 16)
            Dim Data10_2 As Integer = Convert.ToInt32(Txt_入力2.Text, 16)
            Dim Data2_1 As String = Convert.ToString(Data10_1, 2).PadLeft(8, "0"c)
            Dim Data2_2 As String = Convert.ToString(Data10_2, 2).PadLeft(8, "0"c)
            ' Each eight-digit string is split at position 4 into a high nibble (左上, 左下) and a low
            ' nibble (右上, 右下).
            Dim 左上 As String = Data2_1.Substring(0, 4)
            Dim 右上 As String = Data2_1.Substring(4, 4)
            Dim 左下 As String = Data2_2.Substring(0, 4)
            Dim 右下 As String = Data2_2.Substring(4, 4)
            ' Example with 0x12 and 0x34: the nibbles 0001, 0010, 0011 and 0100 give 結合1 =
            ' "00010011" = 0x13 and 結合2 = "01000010" = 0x42.
            Dim 結合1 As String = 左上 & 左下
            Dim 結合2 As String = 右下 & 右上
            ' OF10_1 and OF10_2 are declared String, so they hold the decimal digits of each
            ' result, and Hex converts that text back to a number.
            Dim OF10_1 As String = Convert.ToInt32(結合1, 2)
            Dim OF10_2 As String = Convert.ToInt32(結合2, 2)
            Dim Data16_1 As String = Hex(OF10_1).PadLeft(2, "0"c)
            Dim Data16_2 As String = Hex(OF10_2).PadLeft(2, "0"c)

            Txt_表示1_2進.Text = 結合1
            Txt_表示2_2進.Text = 結合2
            Txt_表示1_1016進.Text = Data16_1
            Txt_表示2_1016進.Text = Data16_2
            ' S, Z and P show "?", and H and N are set to 0. Txt_0BIT_C is not written, so it
            ' keeps whatever it showed before.
            Txt_7BIT_S.Text = "?"
            Txt_6BIT_Z.Text = "?"
            Txt_4BIT_H.Text = 0
            Txt_2BIT_P.Text = "?"
            Txt_1BIT_N.Text = 0

        Else
            ' The decimal branch performs the same nibble exchange. Inputs above 255 are rejected
            ' first, so each binary string has eight digits.
            Dim Data10_1 As Integer = Convert.ToInt32(Txt_入力1.Text)
            Dim Data10_2 As Integer = Convert.ToInt32(Txt_入力2.Text)
            If Data10_1 > 255 OrElse Data10_2 > 255 Then
                MsgBox("入力は255までです。", MsgBoxStyle.Exclamation, "エラー")
                Exit Sub
            End If
            Dim Data2_1 As String = Convert.ToString(Data10_1, 2).PadLeft(8, "0"c)
            Dim Data2_2 As String = Convert.ToString(Data10_2, 2).PadLeft(8, "0"c)
            Dim 左上 As String = Data2_1.Substring(0, 4)
            Dim 右上 As String = Data2_1.Substring(4, 4)
            Dim 左下 As String = Data2_2.Substring(0, 4)
            Dim 右下 As String = Data2_2.Substring(4, 4)
            Dim 結合1 As String = 左上 & 左下
            Dim 結合2 As String = 右下 & 右上
            Dim OF10_1 As String = Convert.ToInt32(結合1, 2)
            Dim OF10_2 As String = Convert.ToInt32(結合2, 2)
            Dim Data16_1 As String = Hex(OF10_1).PadLeft(2, "0"c)
            Dim Data16_2 As String = Hex(OF10_2).PadLeft(2, "0"c)

            Txt_表示1_2進.Text = 結合1
            Txt_表示2_2進.Text = 結合2
            ' In this branch, the 1016進 boxes show both results in decimal.
            Txt_表示1_1016進.Text = OF10_1
            Txt_表示2_1016進.Text = OF10_2
            Txt_7BIT_S.Text = "?"
            Txt_6BIT_Z.Text = "?"
            Txt_4BIT_H.Text = 0
            Txt_2BIT_P.Text = "?"
            Txt_1BIT_N.Text = 0

        End If
    End Sub

    ''' <summary>
    ''' Exchanges nibbles in the opposite pattern to RLD. The first result keeps the first input's
    ''' high nibble and takes the second input's low nibble. The second result is the first input's
    ''' low nibble followed by the second input's high nibble.
    ''' </summary>
    Sub RRD()
        If Txt_入力1.Text = "" OrElse Txt_入力2.Text = "" Then
            MsgBox("入力されていません。", MsgBoxStyle.Exclamation, "エラー")
            Exit Sub
        End If
        If RB_入力_16進数.Checked = True Then
            Dim Data10_1 As Integer = Convert.ToInt32(Txt_入力1.Text, 16)
            Dim Data10_2 As Integer = Convert.ToInt32(Txt_入力2.Text, 16)
            Dim Data2_1 As String = Convert.ToString(Data10_1, 2).PadLeft(8, "0"c)
            Dim Data2_2 As String = Convert.ToString(Data10_2, 2).PadLeft(8, "0"c)
            Dim 左上 As String = Data2_1.Substring(0, 4)
            Dim 右上 As String = Data2_1.Substring(4, 4)
            Dim 左下 As String = Data2_2.Substring(0, 4)
            Dim 右下 As String = Data2_2.Substring(4, 4)
            ' Example with 0x12 and 0x34: 結合1 = "0001" & "0100" = 0x14, and 結合2 = "0010" & "0011"
            ' = 0x23.
            Dim 結合1 As String = 左上 & 右下
            Dim 結合2 As String = 右上 & 左下
            Dim OF10_1 As String = Convert.ToInt32(結合1, 2)
            Dim OF10_2 As String = Convert.ToInt32(結合2, 2)
            Dim Data16_1 As String = Hex(OF10_1).PadLeft(2, "0"c)
            Dim Data16_2 As String = Hex(OF10_2).PadLeft(2, "0"c)

            Txt_表示1_2進.Text = 結合1
            Txt_表示2_2進.Text = 結合2
            Txt_表示1_1016進.Text = Data16_1
            Txt_表示2_1016進.Text = Data16_2
            ' The flags match RLD: S, Z and P show "?", H and N are 0, and C is left as it was.
            Txt_7BIT_S.Text = "?"
            Txt_6BIT_Z.Text = "?"
            Txt_4BIT_H.Text = 0
            Txt_2BIT_P.Text = "?"
            Txt_1BIT_N.Text = 0

        Else
            ' The decimal branch performs the same exchange after a 255 limit check, and shows the
            ' results in decimal.
            Dim Data10_1 As Integer = Convert.ToInt32(Txt_入力1.Text)
            Dim Data10_2 As Integer = Convert.ToInt32(Txt_入力2.Text)
            If Data10_1 > 255 OrElse Data10_2 > 255 Then
                MsgBox("入力は255までです。", MsgBoxStyle.Exclamation, "エラー")
                Exit Sub
            End If
            Dim Data2_1 As String = Convert.ToString(Data10_1, 2).PadLeft(8, "0"c)
            Dim Data2_2 As String = Convert.ToString(Data10_2, 2).PadLeft(8, "0"c)
            Dim 左上 As String = Data2_1.Substring(0, 4)
            Dim 右上 As String = Data2_1.Substring(4, 4)
            Dim 左下 As String = Data2_2.Substring(0, 4)
            Dim 右下 As String = Data2_2.Substring(4, 4)
            Dim 結合1 As String = 左上 & 右下
            Dim 結合2 As String = 右上 & 左下
            Dim OF10_1 As String = Convert.ToInt32(結合1, 2)
            Dim OF10_2 As String = Convert.ToInt32(結合2, 2)
            Dim Data16_1 As String = Hex(OF10_1).PadLeft(2, "0"c)
            Dim Data16_2 As String = Hex(OF10_2).PadLeft(2, "0"c)

            Txt_表示1_2進.Text = 結合1
            Txt_表示2_2進.Text = 結合2
            Txt_表示1_1016進.Text = OF10_1
            Txt_表示2_1016進.Text = OF10_2
            Txt_7BIT_S.Text = "?"
            Txt_6BIT_Z.Text = "?"
            Txt_4BIT_H.Text = 0
            Txt_2BIT_P.Text = "?"
            Txt_1BIT_N.Text = 0


        End If
    End Sub

    ''' <summary>
    ''' Adds two values plus an incoming carry in one- or two-byte width, and shows the wrapped sum
    ''' with S, Z, H, V, N and C. The width settings pick the modulus, the binary and hex digit
    ''' counts, and the half-carry threshold. The H test uses only the low half of each operand: a
    ''' nibble for one byte, a byte for two.
    ''' </summary>
    Sub ADC()
        Dim MODE_8_16 As Integer '8ビットか16ビットかの指定
        Dim MODE_2 As Integer 'BXビット目か計算ビット数かの設定
        Dim MODE_16 As Integer '桁数の設定
        Dim 半桁目 As Integer 'Hの設定
        ' One byte uses modulus 256, 8 binary digits, 2 hex digits and a half-carry at 16. Two
        ' bytes use 65536, 16, 4 and 256.
        If RB_入力_1バイト.Checked = True Then
            MODE_8_16 = 256
            MODE_2 = 8
            MODE_16 = 2
            半桁目 = 16
        Else
            MODE_8_16 = 65536
            MODE_2 = 16
            MODE_16 = 4
            半桁目 = 256
        End If

        If Txt_入力1.Text = "" OrElse Txt_入力2.Text = "" Then
            MsgBox("入力されていません。", MsgBoxStyle.Exclamation, "エラー")
            Exit Sub
        End If

        If RB_入力_16進数.Checked = True Then
            Dim 進16実験, 進16実験2, 計算, 計算2 As Integer
            Dim 桁数1, 桁数2 As Integer
            Dim 足す1, 足す2 As Integer
            Dim 進2変換, 進2変換2 As String
            ' The incoming carry comes from the carry radio as 0 or 1. The ADC handler leaves that
            ' group enabled, so either value can arrive here.
            If RB_キャリーなし.Checked = True Then
                足す2 = 0
            Else
                足す2 = 1
            End If
            進16実験 = Convert.ToInt32(Txt_入力1.Text, 16)
            進16実験2 = Convert.ToInt32(Txt_入力2.Text, 16)
            ' When both inputs are below MODE_8_16, the sum is at most 2 × MODE_8_16 − 1, so a
            ' single subtraction below is enough to wrap it.
            Dim 足す As Integer = 進16実験 + 進16実験2 + 足す2

            ' This wraps the sum, which equals the sum modulo MODE_8_16. Example for one byte:
            ' 0xF0 + 0x20 + 1 = 273, which exceeds 256 and gives 17 = 0x11.
            If 足す = MODE_8_16 Then
                計算 = 0
            ElseIf 足す > MODE_8_16 Then
                計算 = 足す - MODE_8_16
            Else
                計算 = 足す
            End If

            進2変換 = Convert.ToString(進16実験, 2).PadLeft(MODE_2, "0"c)
            進2変換2 = Convert.ToString(進16実験2, 2).PadLeft(MODE_2, "0"c)
            Dim 進2 As String = Convert.ToString(計算, 2).PadLeft(MODE_2, "0"c)
            Dim 進16変換 As String = Hex(計算).PadLeft(MODE_16, "0"c)
            '桁数計算
            桁数1 = Convert.ToInt32(進2変換.Substring(MODE_2 / 2, MODE_2 / 2), 2)
            桁数2 = Convert.ToInt32(進2変換2.Substring(MODE_2 / 2, MODE_2 / 2), 2)

            Txt_表示1_2進.Text = 進2変換
            Txt_表示2_2進.Text = 進2変換2
            Txt_表示3_2進.Text = 進2
            ' In the hex branch, the 1016進 boxes get decimal values and Txt_結果 gets the padded
            ' hex.
            Txt_表示1_1016進.Text = 進16実験
            Txt_表示2_1016進.Text = 進16実験2
            Txt_表示3_1016進.Text = 計算
            Txt_結果.Text = 進16変換

            ' S is the top binary digit of the result: bit 7 for one byte, bit 15 for two.
            Txt_7BIT_S.Text = 進2.Substring(0, 1)
            If 計算 = 0 Then
                Txt_6BIT_Z.Text = 1
            Else
                Txt_6BIT_Z.Text = 0
            End If

            ' 桁数1 and 桁数2 are the low halves read from the binary strings: the last 4 of 8 digits,
            ' or the last 8 of 16. H is 1 when they plus the carry reach 半桁目. Example: 0x0F + 0x01
            ' with no carry gives 15 + 1 = 16, so H = 1.
            If (桁数1 + 桁数2 + 足す2) >= 半桁目 Then
                Txt_4BIT_H.Text = 1
            Else
                Txt_4BIT_H.Text = 0
            End If

            ' V is 1 when both operands have the same sign bit and the wrapped result has the
            ' other sign bit. Example: 7F + 01 = 80 gives V=1.
            If (進16実験 < MODE_8_16 / 2) = (進16実験2 < MODE_8_16 / 2) AndAlso (計算 < MODE_8_16 / 2) <> (進16実験 < MODE_8_16 / 2) Then
                Txt_2BIT_P.Text = 1
            Else
                Txt_2BIT_P.Text = 0
            End If

            ' N is 0 for addition in both branches.
            Txt_1BIT_N.Text = 0

            ' C comes from the unwrapped sum. In the example above, 273 ≥ 256, so C = 1. In one
            ' byte, a sum of exactly 256 wraps to 0 and sets both C and Z.
            If 足す >= MODE_8_16 Then
                Txt_0BIT_C.Text = 1
            Else
                Txt_0BIT_C.Text = 0
            End If


        Else
            ' The decimal branch uses identical arithmetic, adds a range check, and shows the hex
            ' forms in the 1016進 boxes.
            Dim 進10実験, 進10実験2, 計算, 計算2 As Integer
            Dim 桁数1, 桁数2 As Integer
            Dim 足す1, 足す2 As Integer
            Dim 実験10 As String
            If RB_キャリーなし.Checked = True Then
                足す2 = 0
            Else
                足す2 = 1
            End If
            進10実験 = Convert.ToInt32(Txt_入力1.Text)
            進10実験2 = Convert.ToInt32(Txt_入力2.Text)
            ' The limit and its message follow the width: 255 for one byte, 65535 for two.
            If 進10実験 > MODE_8_16 - 1 OrElse 進10実験2 > MODE_8_16 - 1 Then
                MsgBox("入力は" & MODE_8_16 - 1 & "までです。", MsgBoxStyle.Exclamation, "エラー")
                Exit Sub
            End If
            Dim 足す As Integer = 進10実験 + 進10実験2 + 足す2

            If 足す = MODE_8_16 Then
                計算 = 0
            ElseIf 足す > MODE_8_16 Then
                計算 = 足す - MODE_8_16
            Else
                計算 = 足す
            End If

            Dim 進2変換 As String = Convert.ToString(進10実験, 2).PadLeft(MODE_2, "0"c)
            Dim 進2変換2 As String = Convert.ToString(進10実験2, 2).PadLeft(MODE_2, "0"c)
            実験10 = Hex(進10実験).PadLeft(MODE_16, "0"c)
            Dim 実験102 As String = Hex(進10実験2).PadLeft(MODE_16, "0"c)
            Dim 計算16 As String = Hex(計算).PadLeft(MODE_16, "0"c)
            Dim 進2 As String = Convert.ToString(計算, 2).PadLeft(MODE_2, "0"c)

            桁数1 = Convert.ToInt32(進2変換.Substring(MODE_2 / 2, MODE_2 / 2), 2)
            桁数2 = Convert.ToInt32(進2変換2.Substring(MODE_2 / 2, MODE_2 / 2), 2)

            Txt_表示1_2進.Text = 進2変換
            Txt_表示2_2進.Text = 進2変換2
            Txt_表示3_2進.Text = 進2
            Txt_表示1_1016進.Text = 実験10
            Txt_表示2_1016進.Text = 実験102
            Txt_表示3_1016進.Text = 計算16
            Txt_結果.Text = 計算

            Txt_7BIT_S.Text = 進2.Substring(0, 1)
            If 計算 = 0 Then
                Txt_6BIT_Z.Text = 1
            Else
                Txt_6BIT_Z.Text = 0
            End If

            If (桁数1 + 桁数2 + 足す2) >= 半桁目 Then
                Txt_4BIT_H.Text = 1
            Else
                Txt_4BIT_H.Text = 0
            End If

            ' MODE_8_16 / 2, which is 128 or 32768, is the boundary that separates the two sign
            ' halves in this overflow test.
            If (進10実験 < MODE_8_16 / 2) = (進10実験2 < MODE_8_16 / 2) AndAlso (計算 < MODE_8_16 / 2) <> (進10実験 < MODE_8_16 / 2) Then
                Txt_2BIT_P.Text = 1
            Else
                Txt_2BIT_P.Text = 0
            End If

            Txt_1BIT_N.Text = 0


            ' C is set from the unwrapped sum, just as in the hex branch.
            If 足す >= MODE_8_16 Then
                Txt_0BIT_C.Text = 1
            Else
                Txt_0BIT_C.Text = 0
            End If


        End If
    End Sub

    ''' <summary>
    ''' Performs the same computation as ADC without an incoming carry. RB_purasu also routes here;
    ''' it gets the numeric result, but every flag box shows "-".
    ''' </summary>
    Sub ADD()
        Dim MODE_8_16 As Integer '8ビットか16ビットかの指定
        Dim MODE_2 As Integer 'BXビット目か計算ビット数かの設定
        Dim MODE_16 As Integer '桁数の設定
        Dim 半桁目 As Integer 'Hの設定
        If RB_入力_1バイト.Checked = True Then
            MODE_8_16 = 256
            MODE_2 = 8
            MODE_16 = 2
            半桁目 = 16
        Else
            MODE_8_16 = 65536
            MODE_2 = 16
            MODE_16 = 4
            半桁目 = 256
        End If

        If Txt_入力1.Text = "" OrElse Txt_入力2.Text = "" Then
            MsgBox("入力されていません。", MsgBoxStyle.Exclamation, "エラー")
            Exit Sub
        End If
        If RB_入力_16進数.Checked = True Then
            Dim 進16実験, 進16実験2, 計算, 計算2 As Integer
            Dim 桁数1, 桁数2 As Integer
            Dim 足す As Integer
            進16実験 = Convert.ToInt32(Txt_入力1.Text, 16)
            進16実験2 = Convert.ToInt32(Txt_入力2.Text, 16)
            足す = 進16実験 + 進16実験2
            ' Example for one byte: 0xFF + 0x01 = 256 equals MODE_8_16, so the result is 0. The
            ' code below then gives Z = 1, C = 1 and H = 1, since 15 + 1 reaches 16.
            If 足す = MODE_8_16 Then
                計算 = 0
            ElseIf 足す > MODE_8_16 Then
                計算 = 足す - MODE_8_16
            Else
                計算 = 足す
            End If

            Dim 進2変換 As String = Convert.ToString(進16実験, 2).PadLeft(MODE_2, "0"c)
            Dim 進2変換2 As String = Convert.ToString(進16実験2, 2).PadLeft(MODE_2, "0"c)
            Dim 進2 As String = Convert.ToString(計算, 2).PadLeft(MODE_2, "0"c)
            Dim 進16変換 As String = Hex(計算).PadLeft(MODE_16, "0"c)

            桁数1 = Convert.ToInt32(進2変換.Substring(MODE_2 / 2, MODE_2 / 2), 2)
            桁数2 = Convert.ToInt32(進2変換2.Substring(MODE_2 / 2, MODE_2 / 2), 2)

            Txt_表示1_2進.Text = 進2変換
            Txt_表示2_2進.Text = 進2変換2
            Txt_表示3_2進.Text = 進2
            Txt_表示1_1016進.Text = 進16実験
            Txt_表示2_1016進.Text = 進16実験2
            Txt_表示3_1016進.Text = 計算
            Txt_結果.Text = 進16変換

            ' For RB_purasu, only the sum is shown, and all six flag boxes read "-".
            If RB_purasu.Checked = True Then
                Txt_7BIT_S.Text = "-"
                Txt_6BIT_Z.Text = "-"
                Txt_4BIT_H.Text = "-"
                Txt_2BIT_P.Text = "-"
                Txt_1BIT_N.Text = "-"
                Txt_0BIT_C.Text = "-"
            Else
                Txt_7BIT_S.Text = 進2.Substring(0, 1)
                If 計算 = 0 Then
                    Txt_6BIT_Z.Text = 1
                Else
                    Txt_6BIT_Z.Text = 0
                End If

                ' Without a carry-in, the low halves alone must reach 半桁目 to set H.
                If (桁数1 + 桁数2) >= 半桁目 Then
                    Txt_4BIT_H.Text = 1
                Else
                    Txt_4BIT_H.Text = 0
                End If

                ' Examples: 0x40 + 0x40 = 0x80 gives 1, because both operands are below 128 and
                ' the sum is not. 0xFF + 0x01 gives 0, because the operands lie on opposite sides.
                If (進16実験 < MODE_8_16 / 2) = (進16実験2 < MODE_8_16 / 2) AndAlso (計算 < MODE_8_16 / 2) <> (進16実験 < MODE_8_16 / 2) Then
                    Txt_2BIT_P.Text = 1
                Else
                    Txt_2BIT_P.Text = 0
                End If

                Txt_1BIT_N.Text = 0

                ' C is 1 whenever the unwrapped sum reaches MODE_8_16.
                If 足す >= MODE_8_16 Then
                    Txt_0BIT_C.Text = 1
                Else
                    Txt_0BIT_C.Text = 0
                End If
            End If
        Else
            ' The decimal branch checks the range first and displays hex in the 1016進 boxes and
            ' decimal in Txt_結果.
            Dim 進10実験, 進10実験2, 計算, 計算2 As Integer
            Dim 桁数1, 桁数2 As Integer
            Dim 足す As Integer
            Dim 実験10 As String
            進10実験 = Convert.ToInt32(Txt_入力1.Text)
            進10実験2 = Convert.ToInt32(Txt_入力2.Text)
            ' Inputs are limited to 255 or 65535, depending on the width radio.
            If 進10実験 > MODE_8_16 - 1 OrElse 進10実験2 > MODE_8_16 - 1 Then
                MsgBox("入力は" & MODE_8_16 - 1 & "までです。", MsgBoxStyle.Exclamation, "エラー")
                Exit Sub
            End If
            足す = 進10実験 + 進10実験2
            If 足す = MODE_8_16 Then
                計算 = 0
            ElseIf 足す > MODE_8_16 Then
                計算 = 足す - MODE_8_16
            Else
                計算 = 足す
            End If

            Dim 進2変換 As String = Convert.ToString(進10実験, 2).PadLeft(MODE_2, "0"c)
            Dim 進2変換2 As String = Convert.ToString(進10実験2, 2).PadLeft(MODE_2, "0"c)
            Dim 進2 As String = Convert.ToString(計算, 2).PadLeft(MODE_2, "0"c)
            実験10 = Hex(進10実験).PadLeft(MODE_16, "0"c)
            Dim 実験102 As String = Hex(進10実験2).PadLeft(MODE_16, "0"c)
            Dim 計算16 As String = Hex(計算).PadLeft(MODE_16, "0"c)
            桁数1 = Convert.ToInt32(進2変換.Substring(MODE_2 / 2, MODE_2 / 2), 2)
            桁数2 = Convert.ToInt32(進2変換2.Substring(MODE_2 / 2, MODE_2 / 2), 2)

            ' In two-byte mode, this branch fills the three binary rows with dashes. The hex
            ' branch above still writes 16-digit strings.
            If RB_入力_1バイト.Checked = True Then
                Txt_表示1_2進.Text = 進2変換
                Txt_表示2_2進.Text = 進2変換2
                Txt_表示3_2進.Text = 進2
            Else
                Txt_表示1_2進.Text = "--------"
                Txt_表示2_2進.Text = "--------"
                Txt_表示3_2進.Text = "--------"
            End If
            Txt_表示1_1016進.Text = 実験10
            Txt_表示2_1016進.Text = 実験102
            Txt_表示3_1016進.Text = 計算16
            Txt_結果.Text = 計算
            ' RB_purasu gets the same blanked flags as in the hex branch.
            If RB_purasu.Checked = True Then
                Txt_7BIT_S.Text = "-"
                Txt_6BIT_Z.Text = "-"
                Txt_4BIT_H.Text = "-"
                Txt_2BIT_P.Text = "-"
                Txt_1BIT_N.Text = "-"
                Txt_0BIT_C.Text = "-"
            Else
                Txt_7BIT_S.Text = 進2.Substring(0, 1)
                If 計算 = 0 Then
                    Txt_6BIT_Z.Text = 1
                Else
                    Txt_6BIT_Z.Text = 0
                End If

                If (桁数1 + 桁数2) >= 半桁目 Then
                    Txt_4BIT_H.Text = 1
                Else
                    Txt_4BIT_H.Text = 0
                End If

                If (進10実験 < MODE_8_16 / 2) = (進10実験2 < MODE_8_16 / 2) AndAlso (計算 < MODE_8_16 / 2) <> (進10実験 < MODE_8_16 / 2) Then
                    Txt_2BIT_P.Text = 1
                Else
                    Txt_2BIT_P.Text = 0
                End If

                Txt_1BIT_N.Text = 0


                If 足す >= MODE_8_16 Then
                    Txt_0BIT_C.Text = 1
                Else
                    Txt_0BIT_C.Text = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Subtracts the second value and an incoming borrow from the first, wraps below zero, and
    ''' shows S, Z, H, V, N and C. There is no half-carry threshold here; H compares the low halves
    ''' directly.
    ''' </summary>
    Sub SBC()
        Dim MODE_8_16 As Integer '8ビットか16ビットかの指定
        Dim MODE_2 As Integer 'BXビット目か計算ビット数かの設定
        Dim MODE_16 As Integer '桁数の設定
        If RB_入力_1バイト.Checked = True Then
            MODE_8_16 = 256
            MODE_2 = 8
            MODE_16 = 2
        Else
            MODE_8_16 = 65536
            MODE_2 = 16
            MODE_16 = 4
        End If

        If Txt_入力1.Text = "" OrElse Txt_入力2.Text = "" Then
            MsgBox("入力されていません。", MsgBoxStyle.Exclamation, "エラー")
            Exit Sub
        End If
        If RB_入力_16進数.Checked = True Then
            Dim 進16実験, 進16実験2, 計算, 計算2 As Integer
            Dim 桁数1, 桁数2 As Integer
            Dim 足す2 As Integer
            ' The carry radio supplies the borrow as 0 or 1.
            If RB_キャリーなし.Checked = True Then
                足す2 = 0
            Else
                足す2 = 1
            End If
            進16実験 = Convert.ToInt32(Txt_入力1.Text, 16)
            進16実験2 = Convert.ToInt32(Txt_入力2.Text, 16)

            ' Without a carry, a smaller minuend wraps by adding MODE_8_16. Example for one byte:
            ' 0x05 − 0x07 gives 256 − 2 = 254 = 0xFE.
            If 足す2 = 0 Then
                If 進16実験 = 進16実験2 Then
                    計算 = 0

                ElseIf 進16実験 < 進16実験2 Then
                    計算 = MODE_8_16 - (進16実験2 - 進16実験)
                Else
                    計算 = 進16実験 - 進16実験2
                End If
            Else
                ' With a carry, the subtrahend is b + 1, and when a equals b + 1 the else arm
                ' gives 0. Example: 0x10 − 0x20 − 1 has 16 < 33, so the result is 256 − 17 = 239 =
                ' 0xEF.
                If 進16実験 < 進16実験2 + 足す2 Then
                    計算 = MODE_8_16 - ((進16実験2 + 足す2) - 進16実験)
                Else
                    計算 = 進16実験 - (進16実験2 + 足す2)
                End If
            End If
            Dim 進2変換 As String = Convert.ToString(進16実験, 2).PadLeft(MODE_2, "0"c)
            Dim 進2変換2 As String = Convert.ToString(進16実験2, 2).PadLeft(MODE_2, "0"c)
            Dim 進2 As String = Convert.ToString(計算, 2).PadLeft(MODE_2, "0"c)
            Dim 進16変換 As String = Hex(計算).PadLeft(MODE_16, "0"c)
            桁数1 = Convert.ToInt32(進2変換.Substring(MODE_2 / 2, MODE_2 / 2), 2)
            桁数2 = Convert.ToInt32(進2変換2.Substring(MODE_2 / 2, MODE_2 / 2), 2)
            Txt_表示1_2進.Text = 進2変換
            Txt_表示2_2進.Text = 進2変換2
            Txt_表示3_2進.Text = 進2
            Txt_表示1_1016進.Text = 進16実験
            Txt_表示2_1016進.Text = 進16実験2
            Txt_表示3_1016進.Text = 計算
            Txt_結果.Text = 進16変換

            Txt_7BIT_S.Text = 進2.Substring(0, 1)
            If 計算 = 0 Then
                Txt_6BIT_Z.Text = 1
            Else
                Txt_6BIT_Z.Text = 0
            End If

            ' H is 1 when the first operand's low half is below the second's low half plus the
            ' borrow. In the 0x10 − 0x20 − 1 example, both low nibbles are 0 and 0 < 1, so H = 1.
            If 桁数1 >= (桁数2 + 足す2) Then
                Txt_4BIT_H.Text = 0
            Else
                Txt_4BIT_H.Text = 1
            End If

            ' V is 1 when A and B have different sign bits and the result's sign bit differs from
            ' A's. Example: 80 - 01 = 7F gives V=1.
            If (進16実験 < MODE_8_16 / 2) <> (進16実験2 < MODE_8_16 / 2) AndAlso (計算 < MODE_8_16 / 2) <> (進16実験 < MODE_8_16 / 2) Then
                Txt_2BIT_P.Text = 1
            Else
                Txt_2BIT_P.Text = 0
            End If

            ' N is 1 for subtraction in both branches.
            Txt_1BIT_N.Text = 1


            ' C is the borrow out, set when a < b + carry; it is 1 for the 0x10 − 0x20 − 1
            ' example.
            If 進16実験 < (進16実験2 + 足す2) Then
                Txt_0BIT_C.Text = 1
            Else
                Txt_0BIT_C.Text = 0
            End If

        Else
            ' The decimal branch checks the range, then applies the same wrap with the borrow
            ' folded into one comparison.
            Dim 進10実験, 進10実験2, 計算, 計算2 As Integer
            Dim 桁数1, 桁数2 As Integer
            Dim 足す1, 足す2 As Integer
            Dim 実験10 As String
            If RB_キャリーなし.Checked = True Then
                足す2 = 0
            Else
                足す2 = 1
            End If
            進10実験 = Convert.ToInt32(Txt_入力1.Text)
            進10実験2 = Convert.ToInt32(Txt_入力2.Text)
            If 進10実験 > MODE_8_16 - 1 OrElse 進10実験2 > MODE_8_16 - 1 Then
                MsgBox("入力は" & MODE_8_16 - 1 & "までです。", MsgBoxStyle.Exclamation, "エラー")
                Exit Sub
            End If
            ' A single comparison against b + carry covers both carry settings. Example: 5 − 4 − 1
            ' hits the equal case and gives 0, so Z = 1 and C = 0.
            If 進10実験 = (進10実験2 + 足す2) Then
                計算 = 0
            ElseIf 進10実験 < (進10実験2 + 足す2) Then
                計算 = MODE_8_16 - ((進10実験2 + 足す2) - 進10実験)
            Else
                計算 = 進10実験 - (進10実験2 + 足す2)
            End If

            Dim 進2変換 As String = Convert.ToString(進10実験, 2).PadLeft(MODE_2, "0"c)
            Dim 進2変換2 As String = Convert.ToString(進10実験2, 2).PadLeft(MODE_2, "0"c)
            Dim 進2 As String = Convert.ToString(計算, 2).PadLeft(MODE_2, "0"c)
            実験10 = Hex(進10実験).PadLeft(MODE_16, "0"c)
            Dim 実験102 As String = Hex(進10実験2).PadLeft(MODE_16, "0"c)
            Dim 計算16 As String = Hex(計算).PadLeft(MODE_16, "0"c)
            桁数1 = Convert.ToInt32(進2変換.Substring(MODE_2 / 2, MODE_2 / 2), 2)
            桁数2 = Convert.ToInt32(進2変換2.Substring(MODE_2 / 2, MODE_2 / 2), 2)

            ' Two-byte decimal mode shows dashes in the binary rows, as ADD does.
            If RB_入力_1バイト.Checked = True Then
                Txt_表示1_2進.Text = 進2変換
                Txt_表示2_2進.Text = 進2変換2
                Txt_表示3_2進.Text = 進2
            Else
                Txt_表示1_2進.Text = "--------"
                Txt_表示2_2進.Text = "--------"
                Txt_表示3_2進.Text = "--------"
            End If
            Txt_表示1_1016進.Text = 実験10
            Txt_表示2_1016進.Text = 実験102
            Txt_表示3_1016進.Text = 計算16
            Txt_結果.Text = 計算

            Txt_7BIT_S.Text = 進2.Substring(0, 1)
            If 計算 = 0 Then
                Txt_6BIT_Z.Text = 1
            Else
                Txt_6BIT_Z.Text = 0
            End If

            If 桁数1 >= (桁数2 + 足す2) Then
                Txt_4BIT_H.Text = 0
            Else
                Txt_4BIT_H.Text = 1
            End If

            ' Example: 0x7F − 0xFF with no borrow wraps to 256 − 128 = 128. The operands lie on
            ' opposite sides of 128, and the result's side differs from 127's, so V = 1.
            If (進10実験 < MODE_8_16 / 2) <> (進10実験2 < MODE_8_16 / 2) AndAlso (計算 < MODE_8_16 / 2) <> (進10実験 < MODE_8_16 / 2) Then
                Txt_2BIT_P.Text = 1
            Else
                Txt_2BIT_P.Text = 0
            End If

            Txt_1BIT_N.Text = 1


            ' C is 1 when the first operand is below the second plus the borrow.
            If 進10実験 < (進10実験2 + 足す2) Then
                Txt_0BIT_C.Text = 1
            Else
                Txt_0BIT_C.Text = 0
            End If


        End If
    End Sub

    ''' <summary>
    ''' Performs plain subtraction in one- or two-byte width, with the same wrap and flag rules as
    ''' SBC at carry 0. SUB, CP and RB_mainasu all call it. CP gets the full result and flags;
    ''' RB_mainasu gets the result with every flag shown as "-".
    ''' </summary>
    Sub 減SUB()
        Dim MODE_8_16 As Integer '8ビットか16ビットかの指定
        Dim MODE_2 As Integer 'BXビット目か計算ビット数かの設定
        Dim MODE_16 As Integer '桁数の設定
        If RB_入力_1バイト.Checked = True Then
            MODE_8_16 = 256
            MODE_2 = 8
            MODE_16 = 2
        Else
            MODE_8_16 = 65536
            MODE_2 = 16
            MODE_16 = 4
        End If

        If Txt_入力1.Text = "" OrElse Txt_入力2.Text = "" Then
            MsgBox("入力されていません。", MsgBoxStyle.Exclamation, "エラー")
            Exit Sub
        End If

        If RB_入力_16進数.Checked = True Then
            Dim 進16実験, 進16実験2, 計算, 計算2 As Integer
            Dim 桁数1, 桁数2 As Integer
            進16実験 = Convert.ToInt32(Txt_入力1.Text, 16)
            進16実験2 = Convert.ToInt32(Txt_入力2.Text, 16)

            ' Example for two bytes: 0x0001 − 0x0002 gives 65536 − 1 = 65535 = 0xFFFF, so below S
            ' = 1 and C = 1.
            If 進16実験 = 進16実験2 Then
                計算 = 0
            ElseIf 進16実験 < 進16実験2 Then
                計算 = MODE_8_16 - (進16実験2 - 進16実験)
            Else
                計算 = 進16実験 - 進16実験2
            End If

            Dim 進2変換 As String = Convert.ToString(進16実験, 2).PadLeft(MODE_2, "0"c)
            Dim 進2変換2 As String = Convert.ToString(進16実験2, 2).PadLeft(MODE_2, "0"c)
            Dim 進2 As String = Convert.ToString(計算, 2).PadLeft(MODE_2, "0"c)
            Dim 進16変換 As String = Hex(計算).PadLeft(MODE_16, "0"c)
            桁数1 = Convert.ToInt32(進2変換.Substring(MODE_2 / 2, MODE_2 / 2), 2)
            桁数2 = Convert.ToInt32(進2変換2.Substring(MODE_2 / 2, MODE_2 / 2), 2)

            Txt_表示1_2進.Text = 進2変換
            Txt_表示2_2進.Text = 進2変換2
            Txt_表示3_2進.Text = 進2
            Txt_表示1_1016進.Text = 進16実験
            Txt_表示2_1016進.Text = 進16実験2
            Txt_表示3_1016進.Text = 計算
            Txt_結果.Text = 進16変換

            ' For RB_mainasu, only the difference is shown, and all six flag boxes read "-".
            If RB_mainasu.Checked = True Then
                Txt_7BIT_S.Text = "-"
                Txt_6BIT_Z.Text = "-"
                Txt_4BIT_H.Text = "-"
                Txt_2BIT_P.Text = "-"
                Txt_1BIT_N.Text = "-"
                Txt_0BIT_C.Text = "-"
            Else
                Txt_7BIT_S.Text = 進2.Substring(0, 1)
                If 計算 = 0 Then
                    Txt_6BIT_Z.Text = 1
                Else
                    Txt_6BIT_Z.Text = 0
                End If

                ' H is 1 when the first operand's low half is below the second's. Example: 0x10 −
                ' 0x01 compares 0 with 1 and sets H.
                If 桁数1 >= 桁数2 Then
                    Txt_4BIT_H.Text = 0
                Else
                    Txt_4BIT_H.Text = 1
                End If

                If (進16実験 < MODE_8_16 / 2) <> (進16実験2 < MODE_8_16 / 2) AndAlso (計算 < MODE_8_16 / 2) <> (進16実験 < MODE_8_16 / 2) Then
                    Txt_2BIT_P.Text = 1
                Else
                    Txt_2BIT_P.Text = 0
                End If

                ' N is fixed at 1, as for SBC.
                Txt_1BIT_N.Text = 1

                ' C is the borrow: it is 1 when the first operand is smaller.
                If 進16実験 < 進16実験2 Then
                    Txt_0BIT_C.Text = 1
                Else
                    Txt_0BIT_C.Text = 0
                End If
            End If
        Else
            ' Unlike ADD and SBC, this decimal branch writes the binary rows in both widths.
            Dim 進10実験, 進10実験2, 計算, 計算2 As Integer
            Dim 桁数1, 桁数2 As Integer
            Dim 実験10 As String
            進10実験 = Convert.ToInt32(Txt_入力1.Text)
            進10実験2 = Convert.ToInt32(Txt_入力2.Text)
            If 進10実験 > MODE_8_16 - 1 OrElse 進10実験2 > MODE_8_16 - 1 Then
                MsgBox("入力は" & MODE_8_16 - 1 & "までです。", MsgBoxStyle.Exclamation, "エラー")
                Exit Sub
            End If
            ' Same wrap as the hex branch. Example: 3 − 10 in one byte gives 256 − 7 = 249.
            If 進10実験 = 進10実験2 Then
                計算 = 0
            ElseIf 進10実験 < 進10実験2 Then
                計算 = MODE_8_16 - (進10実験2 - 進10実験)
            Else
                計算 = 進10実験 - 進10実験2
            End If

            Dim 進2変換 As String = Convert.ToString(進10実験, 2).PadLeft(MODE_2, "0"c)
            Dim 進2変換2 As String = Convert.ToString(進10実験2, 2).PadLeft(MODE_2, "0"c)
            Dim 進2 As String = Convert.ToString(計算, 2).PadLeft(MODE_2, "0"c)
            Dim 実験102 As String = Hex(進10実験).PadLeft(MODE_16, "0"c)
            Dim 実験1022 As String = Hex(進10実験2).PadLeft(MODE_16, "0"c)
            Dim 計算16 As String = Hex(計算).PadLeft(MODE_16, "0"c)
            桁数1 = Convert.ToInt32(進2変換.Substring(MODE_2 / 2, MODE_2 / 2), 2)
            桁数2 = Convert.ToInt32(進2変換2.Substring(MODE_2 / 2, MODE_2 / 2), 2)
            Txt_表示1_2進.Text = 進2変換
            Txt_表示2_2進.Text = 進2変換2
            Txt_表示3_2進.Text = 進2
            Txt_表示1_1016進.Text = 実験102
            Txt_表示2_1016進.Text = 実験1022
            Txt_表示3_1016進.Text = 計算16
            Txt_結果.Text = 計算
            ' RB_mainasu blanks the flags in this branch too.
            If RB_mainasu.Checked = True Then
                Txt_7BIT_S.Text = "-"
                Txt_6BIT_Z.Text = "-"
                Txt_4BIT_H.Text = "-"
                Txt_2BIT_P.Text = "-"
                Txt_1BIT_N.Text = "-"
                Txt_0BIT_C.Text = "-"
            Else
                Txt_7BIT_S.Text = 進2.Substring(0, 1)
                If 計算 = 0 Then
                    Txt_6BIT_Z.Text = 1
                Else
                    Txt_6BIT_Z.Text = 0
                End If

                If 桁数1 >= 桁数2 Then
                    Txt_4BIT_H.Text = 0
                Else
                    Txt_4BIT_H.Text = 1
                End If

                If (進10実験 < MODE_8_16 / 2) <> (進10実験2 < MODE_8_16 / 2) AndAlso (計算 < MODE_8_16 / 2) <> (進10実験 < MODE_8_16 / 2) Then
                    Txt_2BIT_P.Text = 1
                Else
                    Txt_2BIT_P.Text = 0
                End If

                Txt_1BIT_N.Text = 1


                If 進10実験 < 進10実験2 Then
                    Txt_0BIT_C.Text = 1
                Else
                    Txt_0BIT_C.Text = 0
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Swaps the two halves of the value. In 1-byte mode these are the nibbles (0x1F gives 0xF1).
    ''' In 2-byte mode they are the bytes (0x12AB gives 0xAB12). Z follows the result; H, N and C are
    ''' cleared, as SWAP does on the GB CPU.
    ''' </summary>
    Sub swap()
        ' MODE_8_16 is used only by the decimal range check. MODE_2 sets how many digits are split
        ' in half, and MODE_16 sets the padding of the hex result.
        Dim MODE_8_16 As Integer '8ビットか16ビットかの指定
        Dim MODE_2 As Integer 'BXビット目か計算ビット数かの設定
        Dim MODE_16 As Integer '桁数の設定
        If RB_入力_1バイト.Checked = True Then
            MODE_8_16 = 256
            MODE_2 = 8
            MODE_16 = 2
        Else
            MODE_8_16 = 65536
            MODE_2 = 16
            MODE_16 = 4
        End If

        If Txt_入力1.Text = "" Then
            MsgBox("入力されていません。", MsgBoxStyle.Exclamation, "エラー")
            Exit Sub
        End If
        If RB_入力_16進数.Checked = True Then
            Dim 進16実験 As Integer = Convert.ToInt32(Txt_入力1.Text, 16)
            Dim 進2変換 As String = Convert.ToString(進16実験, 2).PadLeft(MODE_2, "0"c)
            ' The halves are MODE_2 / 2 digits long: four for one byte, eight for two. Exchanging
            ' them is the whole operation.
            Dim 左桁 As String = 進2変換.Substring(0, MODE_2 / 2)
            Dim 右桁 As String = 進2変換.Substring(MODE_2 / 2, MODE_2 / 2)
            Dim 計算 As String = (右桁 & 左桁).PadLeft(MODE_2, "0"c)
            Dim 計算10 As Integer = Convert.ToInt32(計算, 2)
            Dim 計算16 As String = Hex(計算10).PadLeft(MODE_16, "0"c)
            Txt_表示1_2進.Text = 進2変換
            Txt_表示3_2進.Text = 計算
            ' In the hex branch, the 1016進 boxes show decimal and Txt_結果 shows hex.
            Txt_表示1_1016進.Text = 進16実験
            Txt_表示3_1016進.Text = 計算10
            Txt_結果.Text = 計算16
            ' S and P are shown as "-" in both branches.
            Txt_7BIT_S.Text = "-"
            If 計算10 = 0 Then
                Txt_6BIT_Z.Text = 1
            Else
                Txt_6BIT_Z.Text = 0
            End If
            Txt_4BIT_H.Text = 0
            Txt_2BIT_P.Text = "-"
            Txt_1BIT_N.Text = 0
            Txt_0BIT_C.Text = 0
        Else
            Dim 進10実験 As Integer = Convert.ToInt32(Txt_入力1.Text)
            Dim 進10実験2 As Integer
            Dim 進2変換 As String
            ' The limit follows the width: 255 or 65535.
            If 進10実験 > MODE_8_16 - 1 Then
                MsgBox("入力は" & MODE_8_16 - 1 & "までです。", MsgBoxStyle.Exclamation, "エラー")
                Exit Sub
            End If
            Dim 実験10 As String = Hex(進10実験).PadLeft(MODE_16, "0"c)
            進2変換 = Convert.ToString(進10実験, 2).PadLeft(MODE_2, "0"c)
            Dim 左桁 As String = 進2変換.Substring(0, MODE_2 / 2)
            Dim 右桁 As String = 進2変換.Substring(MODE_2 / 2, MODE_2 / 2)
            Dim 計算 As String = (右桁 & 左桁).PadLeft(MODE_2, "0"c)
            Dim 計算10 As Integer = Convert.ToInt32(計算, 2)
            Dim 計算16 As String = Hex(計算10).PadLeft(MODE_16, "0"c)
            Txt_表示1_2進.Text = 進2変換
            Txt_表示3_2進.Text = 計算
            ' In the decimal branch, the 1016進 boxes show hex and Txt_結果 shows decimal.
            Txt_表示1_1016進.Text = 実験10
            Txt_表示3_1016進.Text = 計算16
            Txt_結果.Text = 計算10
            Txt_7BIT_S.Text = "-"
            If 計算10 = 0 Then
                Txt_6BIT_Z.Text = 1
            Else
                Txt_6BIT_Z.Text = 0
            End If
            Txt_4BIT_H.Text = 0
            Txt_2BIT_P.Text = "-"
            Txt_1BIT_N.Text = 0
            Txt_0BIT_C.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' Empties both inputs and every display and puts "-" in all six flag boxes. The base and
    ''' byte-size handlers trigger this through PerformClick, so a base or width change starts from
    ''' empty inputs.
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
    ''' Does the same as Btn_クリア_Click but leaves both inputs alone. Each operation handler calls
    ''' it, so results from the previous operation disappear while typed values stay.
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


    ''' <summary>
    ''' Filters typed characters for both input boxes. Setting e.Handled to True stops a character
    ''' from reaching the box, and backspace always passes so digits can still be deleted.
    ''' </summary>
    Private Sub TextBox_任意データ_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_入力1.KeyPress, Txt_入力2.KeyPress
        If RB_入力_16進数.Checked = True Then
            ' Hex mode accepts 0–9, A–F and a–f. The non-short-circuit And and Or evaluate every
            ' comparison but produce the same answer.
            If ((e.KeyChar < "0"c) Or (e.KeyChar > "9"c)) And (e.KeyChar <> "A"c) And (e.KeyChar <> "a"c) And (e.KeyChar <> "B"c) And (e.KeyChar <> "b"c) And (e.KeyChar <> "C"c) And (e.KeyChar <> "c"c) And (e.KeyChar <> "D"c) And (e.KeyChar <> "d"c) And (e.KeyChar <> "E"c) And (e.KeyChar <> "e"c) And (e.KeyChar <> "F"c) And (e.KeyChar <> "f"c) And (CType(e.KeyChar, String) <> vbBack) Then
                e.Handled = True
            End If
        Else
            ' Decimal mode accepts only 0–9, so typed decimal text holds no sign or point.
            If ((e.KeyChar < "0"c) Or (e.KeyChar > "9"c)) And (CType(e.KeyChar, String) <> vbBack) Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every operation handler follows one pattern. It sets the operator label and the P/V flag
    ''' caption, and shows or hides the second operand row and row 3. It enables or disables the
    ''' carry and byte-size groups, forcing their values where the operation has no choice. Finally
    ''' it relabels the number columns for the current base and calls クリア2. CheckedChanged also
    ''' fires on unchecking, so each handler also runs when its operation is deselected.
    ''' </summary>
    Private Sub RB_and_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_AND.CheckedChanged
        Lbl_演算名.Text = "AND"

        Lbl_PV.Text = "P"
        Txt_入力2.Visible = True
        Txt_表示2_2進.Visible = True
        Txt_表示2_1016進.Visible = True
        Lbl_イコール.Visible = True
        ' AND ignores carry, so the carry group is disabled and set to no carry.
        GpBox_キャリー.Enabled = False
        RB_キャリーなし.Checked = True
        Lbl_A.Visible = False
        Lbl_M.Visible = False
        ' Logic operations are byte-only. Checking RB_入力_1バイト raises RB_8BIT_CheckedChanged
        ' whenever this changes its state, and that handler resets MaxLength and may clear the
        ' inputs.
        GpBox_入力_バイト.Enabled = False
        RB_入力_1バイト.Checked = True
        Txt_結果.Visible = True
        Txt_表示3_2進.Visible = True
        Txt_表示3_1016進.Visible = True
        Lbl_下1.Visible = False
        Lbl_下2.Visible = False
        ' In hex mode, the first column holds the hex input and the second its decimal conversion;
        ' in decimal mode, the order flips.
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
    ''' Same settings as the AND handler, with the OR caption.
    ''' </summary>
    Private Sub RB_OR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_OR.CheckedChanged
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

    ''' <summary>
    ''' Same settings as the AND handler, with the XOR caption.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_XOR.CheckedChanged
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

    ''' <summary>
    ''' Uses a single-operand layout: the second input row and the equals label are hidden, carry is
    ''' forced off, and the width is forced to one byte.
    ''' </summary>
    Private Sub RB_左シフト_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_SLA.CheckedChanged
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
    ''' SRL uses the same layout as the left-shift handler.
    ''' </summary>
    Private Sub RB_右シフト_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_SRL.CheckedChanged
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
    ''' Shared by RLC and RLCA, which compute identically. It uses the same single-operand,
    ''' no-carry, one-byte layout as the shifts.
    ''' </summary>
    Private Sub RB_左ローテート_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_RLC.CheckedChanged, RB_RLCA.CheckedChanged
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

    ''' <summary>
    ''' Shared by RRC and RRCA, with the same layout as the left-rotate handler.
    ''' </summary>
    Private Sub RB_右ローテート_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_RRC.CheckedChanged, RB_RRCA.CheckedChanged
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

    ''' <summary>
    ''' ADC keeps the user's carry and width choices: both groups are enabled and neither radio is
    ''' forced. The caption becomes V because the P box now holds the overflow result.
    ''' </summary>
    Private Sub RB_加算_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_ADC.CheckedChanged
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

    ''' <summary>
    ''' As with the ADC handler, carry and width stay selectable for SBC.
    ''' </summary>
    Private Sub RB_減算_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_SBC.CheckedChanged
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

    ''' <summary>
    ''' RL reads the incoming carry, so the carry group stays enabled, but the width is forced to
    ''' one byte.
    ''' </summary>
    Private Sub RB_RL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_RL.CheckedChanged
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

    ''' <summary>
    ''' As for RL, carry stays selectable and one byte is forced.
    ''' </summary>
    Private Sub RB_RR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_RR.CheckedChanged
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

    ''' <summary>
    ''' SRA shares the right-shift caption and the no-carry, one-byte layout.
    ''' </summary>
    Private Sub RB_SRA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_SRA.CheckedChanged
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
    ''' For ADD and RB_purasu, carry is forced off because ADD never reads it. The width radio is
    ''' not forced, so an earlier two-byte choice remains.
    ''' </summary>
    Private Sub RB_ADD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_ADD.CheckedChanged, RB_purasu.CheckedChanged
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
    ''' For SUB and RB_mainasu, carry is forced off. The width group stays enabled but is reset to
    ''' one byte each time.
    ''' </summary>
    Private Sub RB_SUB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_SUB.CheckedChanged, RB_mainasu.CheckedChanged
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
    ''' In the RLD layout, both inputs are visible, row 3 and the result box are hidden, and the A
    ''' and M labels are shown. The second column is relabelled 結果 because RLD writes its results
    ''' into rows 1 and 2.
    ''' </summary>
    Private Sub RB_RLD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_RLD.CheckedChanged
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
    ''' RRD uses the RLD layout with a right-rotate caption.
    ''' </summary>
    Private Sub RB_RRD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_RRD.CheckedChanged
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

    ''' <summary>
    ''' CP uses the subtraction layout but hides the equals label; carry is off and the width is
    ''' reset to one byte.
    ''' </summary>
    Private Sub RB_CP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_CP.CheckedChanged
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
    ''' SWAP takes a single input with carry off; the width stays selectable but is reset to one
    ''' byte.
    ''' </summary>
    Private Sub RB_SWAP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_SWAP.CheckedChanged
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
    ''' Sets one-byte input lengths: 2 hex digits reach FF, and 3 decimal digits reach 999, with
    ''' anything above 255 left to the range checks. These lengths are set whenever the button's
    ''' state changes, including when it is unchecked.
    ''' </summary>
    Private Sub RB_8BIT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_入力_1バイト.CheckedChanged
        If RB_入力_16進数.Checked = True Then
            Txt_入力1.MaxLength = 2
            Txt_入力2.MaxLength = 2
        Else
            Txt_入力1.MaxLength = 3
            Txt_入力2.MaxLength = 3
        End If
        ' The inputs are cleared only when RB_入力_2バイト is unchecked at the moment this runs.
        If RB_入力_2バイト.Checked = False Then
            Btn_クリア.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Two-byte lengths: 4 hex digits reach FFFF, and 5 decimal digits reach 99999, which is beyond
    ''' 65535, so the range checks still apply.
    ''' </summary>
    Private Sub RB_16BIT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_入力_2バイト.CheckedChanged
        If RB_入力_16進数.Checked = True Then
            Txt_入力1.MaxLength = 4
            Txt_入力2.MaxLength = 4
        Else
            Txt_入力1.MaxLength = 5
            Txt_入力2.MaxLength = 5
        End If
        ' Clearing happens only while two-byte mode is unchecked, which here means this button is
        ' being unchecked.
        If RB_入力_2バイト.Checked = False Then
            Btn_クリア.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Switching base resizes the inputs for the current width, relabels the columns, and then
    ''' clears everything.
    ''' </summary>
    Private Sub RB_入力_16進数_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_入力_16進数.CheckedChanged
        If RB_入力_1バイト.Checked = True Then
            Txt_入力1.MaxLength = 2
            Txt_入力2.MaxLength = 2
        Else
            Txt_入力1.MaxLength = 4
            Txt_入力2.MaxLength = 4
        End If


        ' For RLD and RRD, the second column holds results, not a conversion.
        If RB_RLD.Checked = True OrElse RB_RRD.Checked = True Then
            Lbl_1016進数_1.Text = "16進"
            Lbl_1016進数_2.Text = "結果"
        Else
            Lbl_1016進数_1.Text = "16進"
            Lbl_1016進数_2.Text = "10進"
        End If
        ' Clearing here means digits typed in one base are never parsed in the other, where "10"
        ' would mean 16 rather than 10.
        Btn_クリア.PerformClick()
    End Sub

    ''' <summary>
    ''' This is the decimal counterpart of the hex handler: 3 or 5 digits, decimal-first labels, and
    ''' then a full clear.
    ''' </summary>
    Private Sub RB_入力_10進数_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_入力_10進数.CheckedChanged
        If RB_入力_1バイト.Checked = True Then
            Txt_入力1.MaxLength = 3
            Txt_入力2.MaxLength = 3
        Else
            Txt_入力1.MaxLength = 5
            Txt_入力2.MaxLength = 5
        End If
        If RB_RLD.Checked = True OrElse RB_RRD.Checked = True Then
            Lbl_1016進数_1.Text = "10進"
            Lbl_1016進数_2.Text = "結果"
        Else
            Lbl_1016進数_1.Text = "10進"
            Lbl_1016進数_2.Text = "16進"
        End If
        Btn_クリア.PerformClick()
    End Sub
End Class
