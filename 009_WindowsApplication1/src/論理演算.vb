''' <summary>
''' Simulates 8-bit register operations on a form: bitwise AND, OR and XOR, shifts and rotates, add
''' with carry, subtract with borrow, a compare, a bit test, and plain 8- or 16-bit add and
''' subtract. The calculate button reads which operation radio button is checked and calls one
''' worker method. Each worker parses one or two input boxes in the selected radix and computes the
''' result. It then writes padded binary and the opposite radix into display boxes, and "0", "1" or
''' "-" into the N, V, Z and C flag boxes. The CheckedChanged handlers reshape the form for the
''' selected operation, set the input MaxLength from the radix and width buttons, and clear every
''' box through the clear button. No state is kept between calls; everything lives in the form's
''' controls.
''' </summary>
Public Class 論理演算

    ''' <summary>
    ''' Calls one worker according to the checked operation button. SBC and CMP share the subtract
    ''' worker, and the two plain add/subtract buttons share 加算減算. If no operation button is
    ''' checked, nothing runs. Any exception from a worker, for instance text that Convert.ToInt32
    ''' cannot parse, is caught here.
    ''' </summary>
    Private Sub Btn_計算_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_計算.Click
        Try
            If Me.RB_AND.Checked Then
                アンドand()
            ElseIf Me.RB_ORA.Checked Then
                オーアールOR()
            ElseIf Me.RB_EOR.Checked Then
                エックスOR()
            ElseIf Me.RB_ASL.Checked Then
                左シフト()
            ElseIf Me.RB_LSR.Checked Then
                右シフト()
            ElseIf Me.RB_ROL.Checked Then
                左ローテート()
            ElseIf Me.RB_ROR.Checked Then
                右ローテート()
            ElseIf Me.RB_ADC.Checked Then
                加算()
            ElseIf Me.RB_SBC.Checked OrElse Me.RB_CMP.Checked Then
                減算()
            ElseIf Me.RB_BIT.Checked Then
                bit()
            ElseIf Me.RB_加算.Checked OrElse Me.RB_減算.Checked Then
                加算減算()
            End If
        Catch ex As Exception
            ' One generic message replaces the exception details, and nothing is reset, so boxes a
            ' worker filled before throwing keep their new text.
            MsgBox("エラーが発生したため現在の作業を中止します。", vbCritical, "エラー")
        End Try
    End Sub
    'アンド and
    Sub アンドand()
        Dim Stepnum1 As Integer
        Dim Binary1 As String
        Dim Stepnum2 As Integer
        Dim Binary2 As String

        ' Either operand being empty stops before parsing, so Convert.ToInt32 never receives an
        ' empty string from here.
        If Txt_入力1.Text = "" OrElse Txt_入力2.Text = "" Then
            MsgBox("入力されていません。", vbExclamation, "エラー")
            Exit Sub
        End If

        ' The hex path has no 255 check. The two-character MaxLength set by the radix and width
        ' handlers keeps typed input at FF or below.
        If Me.RB_入力_16進数.Checked Then
            Stepnum1 = Convert.ToInt32(Txt_入力1.Text, 16)
            Stepnum2 = Convert.ToInt32(Txt_入力2.Text, 16)
            Binary1 = Convert.ToString(Stepnum1, 2)
            Binary2 = Convert.ToString(Stepnum2, 2)

            ' PadLeft(8) makes every value from 0 to 255 exactly eight characters, which the
            ' Substring(0, 1) for N depends on; 5 becomes "00000101".
            Binary1 = Binary1.PadLeft(8, "0"c)
            Binary2 = Binary2.PadLeft(8, "0"c)
            ' Example: &H3C And &H0F = &H0C, binary 00001100, so N = 0 and Z = 0.
            Dim Stepnum3 As Integer = Stepnum1 And Stepnum2
            Dim Binary3 As String = Convert.ToString(Stepnum3, 2)
            Dim Hex3 As String = Hex(Stepnum3)
            Binary3 = Binary3.PadLeft(8, "0"c)
            Hex3 = Hex3.PadLeft(2, "0"c)
            Txt_表示1_2進.Text = Binary1
            Txt_表示2_2進.Text = Binary2
            Txt_表示3_2進.Text = Binary3
            ' Assigning an Integer to Text stores its decimal string, so in hex mode these boxes
            ' show decimal.
            Txt_表示1_1016進.Text = Stepnum1
            Txt_表示2_1016進.Text = Stepnum2
            Txt_表示3_1016進.Text = Stepnum3
            Txt_結果.Text = Hex3
            ' The first character of the padded binary is bit 7, the sign bit of an 8-bit value.
            Txt_N.Text = Binary3.Substring(0, 1)
            If Stepnum3 = 0 Then
                Txt_Z.Text = 1
            Else
                Txt_Z.Text = 0
            End If
            Txt_C.Text = "-"
        Else
            ' Decimal input is range-checked only after parsing. A minus sign cannot be typed
            ' because the KeyPress filter rejects it.
            Stepnum1 = Convert.ToInt32(Txt_入力1.Text)
            Stepnum2 = Convert.ToInt32(Txt_入力2.Text)
            ' A value of 256 or more would give a binary string longer than eight characters, so
            ' the first character would no longer be bit 7; such input is refused here.
            If Stepnum1 > 255 OrElse Stepnum2 > 255 Then
                MsgBox("入力は255までです。", vbExclamation, "エラー")
                Exit Sub
            End If
            Binary1 = Convert.ToString(Stepnum1, 2)
            Binary2 = Convert.ToString(Stepnum2, 2)
            Binary1 = Binary1.PadLeft(8, "0"c)
            Binary2 = Binary2.PadLeft(8, "0"c)
            Dim Stepnum3 As Integer = Stepnum1 And Stepnum2
            Dim Binary3 As String = Convert.ToString(Stepnum3, 2)
            ' Hex() returns uppercase digits without leading zeros, so each is padded to two
            ' characters; 10 becomes "0A".
            Dim Hex1 As String = Hex(Stepnum1)
            Dim Hex2 As String = Hex(Stepnum2)
            Dim Hex3 As String = Hex(Stepnum3)
            Hex1 = Hex1.PadLeft(2, "0"c)
            Hex2 = Hex2.PadLeft(2, "0"c)
            Hex3 = Hex3.PadLeft(2, "0"c)
            Binary3 = Binary3.PadLeft(8, "0"c)
            Txt_表示1_2進.Text = Binary1
            Txt_表示2_2進.Text = Binary2
            Txt_表示3_2進.Text = Binary3
            Txt_表示1_1016進.Text = Hex1
            Txt_表示2_1016進.Text = Hex2
            Txt_表示3_1016進.Text = Hex3
            Txt_結果.Text = Stepnum3
            Txt_N.Text = Binary3.Substring(0, 1)
            If Stepnum3 = 0 Then
                Txt_Z.Text = 1
            Else
                Txt_Z.Text = 0
            End If
            Txt_C.Text = "-"
        End If
    End Sub

    'オーアールOR
    Sub オーアールOR()
        Dim Stepnum1 As Integer
        Dim Binary1 As String
        Dim Stepnum2 As Integer
        Dim Binary2 As String

        If Txt_入力1.Text = "" OrElse Txt_入力2.Text = "" Then
            MsgBox("入力されていません。", vbExclamation, "エラー")
            Exit Sub
        End If

        If Me.RB_入力_16進数.Checked Then
            Stepnum1 = Convert.ToInt32(Txt_入力1.Text, 16)
            Stepnum2 = Convert.ToInt32(Txt_入力2.Text, 16)
            Binary1 = Convert.ToString(Stepnum1, 2)
            Binary2 = Convert.ToString(Stepnum2, 2)

            Binary1 = Binary1.PadLeft(8, "0"c)
            Binary2 = Binary2.PadLeft(8, "0"c)
            ' Example: &H80 Or &H01 = &H81, binary 10000001, so N = 1 and Z = 0; only two zero
            ' operands give Z = 1.
            Dim Stepnum3 As Integer = Stepnum1 Or Stepnum2
            Dim Binary3 As String = Convert.ToString(Stepnum3, 2)
            Dim Hex3 As String = Hex(Stepnum3)
            Binary3 = Binary3.PadLeft(8, "0"c)
            Hex3 = Hex3.PadLeft(2, "0"c)
            Txt_表示1_2進.Text = Binary1
            Txt_表示2_2進.Text = Binary2
            Txt_表示3_2進.Text = Binary3
            Txt_表示1_1016進.Text = Stepnum1
            Txt_表示2_1016進.Text = Stepnum2
            Txt_表示3_1016進.Text = Stepnum3
            Txt_結果.Text = Hex3
            Txt_N.Text = Binary3.Substring(0, 1)
            If Stepnum3 = 0 Then
                Txt_Z.Text = 1
            Else
                Txt_Z.Text = 0
            End If
            Txt_C.Text = "-"
        Else
            ' The decimal path refuses values above 255 before padding, for the same bit-7 reason
            ' as in the AND routine.
            Stepnum1 = Convert.ToInt32(Txt_入力1.Text)
            Stepnum2 = Convert.ToInt32(Txt_入力2.Text)
            If Stepnum1 > 255 OrElse Stepnum2 > 255 Then
                MsgBox("入力は255までです。", vbExclamation, "エラー")
                Exit Sub
            End If
            Binary1 = Convert.ToString(Stepnum1, 2)
            Binary2 = Convert.ToString(Stepnum2, 2)
            Binary1 = Binary1.PadLeft(8, "0"c)
            Binary2 = Binary2.PadLeft(8, "0"c)
            Dim Stepnum3 As Integer = Stepnum1 Or Stepnum2
            Dim Binary3 As String = Convert.ToString(Stepnum3, 2)
            Dim Hex1 As String = Hex(Stepnum1)
            Dim Hex2 As String = Hex(Stepnum2)
            Dim Hex3 As String = Hex(Stepnum3)
            Hex1 = Hex1.PadLeft(2, "0"c)
            Hex2 = Hex2.PadLeft(2, "0"c)
            Hex3 = Hex3.PadLeft(2, "0"c)
            Binary3 = Binary3.PadLeft(8, "0"c)
            Txt_表示1_2進.Text = Binary1
            Txt_表示2_2進.Text = Binary2
            Txt_表示3_2進.Text = Binary3
            Txt_表示1_1016進.Text = Hex1
            Txt_表示2_1016進.Text = Hex2
            Txt_表示3_1016進.Text = Hex3
            Txt_結果.Text = Stepnum3
            Txt_N.Text = Binary3.Substring(0, 1)
            If Stepnum3 = 0 Then
                Txt_Z.Text = 1
            Else
                Txt_Z.Text = 0
            End If
            Txt_C.Text = "-"
        End If
    End Sub

    'エックスOR
    Sub エックスOR()
        Dim Stepnum1 As Integer
        Dim Binary1 As String
        Dim Stepnum2 As Integer
        Dim Binary2 As String

        If Txt_入力1.Text = "" OrElse Txt_入力2.Text = "" Then
            MsgBox("入力されていません。", vbExclamation, "エラー")
            Exit Sub
        End If

        If Me.RB_入力_16進数.Checked Then
            Stepnum1 = Convert.ToInt32(Txt_入力1.Text, 16)
            Stepnum2 = Convert.ToInt32(Txt_入力2.Text, 16)
            Binary1 = Convert.ToString(Stepnum1, 2)
            Binary2 = Convert.ToString(Stepnum2, 2)

            Binary1 = Binary1.PadLeft(8, "0"c)
            Binary2 = Binary2.PadLeft(8, "0"c)
            ' Example: equal operands cancel, so &H5A Xor &H5A = 0 gives Z = 1 and N = 0. &HFF Xor
            ' &H0F = &HF0 gives N = 1.
            Dim Stepnum3 As Integer = Stepnum1 Xor Stepnum2
            Dim Binary3 As String = Convert.ToString(Stepnum3, 2)
            Dim Hex3 As String = Hex(Stepnum3)
            Binary3 = Binary3.PadLeft(8, "0"c)
            Hex3 = Hex3.PadLeft(2, "0"c)
            Txt_表示1_2進.Text = Binary1
            Txt_表示2_2進.Text = Binary2
            Txt_表示3_2進.Text = Binary3
            Txt_表示1_1016進.Text = Stepnum1
            Txt_表示2_1016進.Text = Stepnum2
            Txt_表示3_1016進.Text = Stepnum3
            Txt_結果.Text = Hex3
            Txt_N.Text = Binary3.Substring(0, 1)
            If Stepnum3 = 0 Then
                Txt_Z.Text = 1
            Else
                Txt_Z.Text = 0
            End If
            Txt_C.Text = "-"
        Else
            Stepnum1 = Convert.ToInt32(Txt_入力1.Text)
            Stepnum2 = Convert.ToInt32(Txt_入力2.Text)
            If Stepnum1 > 255 OrElse Stepnum2 > 255 Then
                MsgBox("入力は255までです。", vbExclamation, "エラー")
                Exit Sub
            End If
            Binary1 = Convert.ToString(Stepnum1, 2)
            Binary2 = Convert.ToString(Stepnum2, 2)
            Binary1 = Binary1.PadLeft(8, "0"c)
            Binary2 = Binary2.PadLeft(8, "0"c)
            Dim Stepnum3 As Integer = Stepnum1 Xor Stepnum2
            Dim Binary3 As String = Convert.ToString(Stepnum3, 2)
            Dim Hex1 As String = Hex(Stepnum1)
            Dim Hex2 As String = Hex(Stepnum2)
            Dim Hex3 As String = Hex(Stepnum3)
            Hex1 = Hex1.PadLeft(2, "0"c)
            Hex2 = Hex2.PadLeft(2, "0"c)
            Hex3 = Hex3.PadLeft(2, "0"c)
            Binary3 = Binary3.PadLeft(8, "0"c)
            Txt_表示1_2進.Text = Binary1
            Txt_表示2_2進.Text = Binary2
            Txt_表示3_2進.Text = Binary3
            Txt_表示1_1016進.Text = Hex1
            Txt_表示2_1016進.Text = Hex2
            Txt_表示3_1016進.Text = Hex3
            Txt_結果.Text = Stepnum3
            Txt_N.Text = Binary3.Substring(0, 1)
            If Stepnum3 = 0 Then
                Txt_Z.Text = 1
            Else
                Txt_Z.Text = 0
            End If
            Txt_C.Text = "-"
        End If
    End Sub
    '左シフト
    Sub 左シフト()
        Dim Stepnum1 As Integer
        Dim Binary1 As String
        Dim Stepnum3 As String
        Dim Hex3 As String
        Dim shift3 As String
        Dim Carry As String

        ' Only the first input is required, since the mode handler hides the second.
        If Txt_入力1.Text = "" Then
            MsgBox("入力されていません。", vbExclamation, "エラー")
            Exit Sub
        End If

        If Me.RB_入力_16進数.Checked Then
            Stepnum1 = Convert.ToInt32(Txt_入力1.Text, 16)
            Binary1 = Convert.ToString(Stepnum1, 2)
            Binary1 = Binary1.PadLeft(8, "0"c)
            ' Example: &H81 is "10000001", so shift3 = "0000001", Carry = "1", and the result is
            ' "00000010" = 2, giving N = 0, Z = 0 and C = 1.
            shift3 = Binary1.Substring(1, 7)
            Carry = Binary1.Substring(0, 1)
            Stepnum3 = shift3 & "0"
            ' Despite its name, Hexstring3 holds the decimal text of the result, because the
            ' Integer from Convert.ToInt32 is stored into a String. Hex() and the comparison with
            ' 0 below convert it back to a number.
            Dim Hexstring3 As String = Convert.ToInt32(Stepnum3, 2)
            Hex3 = Hex(Hexstring3)
            Hex3 = Hex3.PadLeft(2, "0"c)
            Txt_表示1_2進.Text = Binary1
            ' The binary result is already eight characters long, so it is displayed without
            ' padding.
            Txt_表示3_2進.Text = Stepnum3
            Txt_表示1_1016進.Text = Stepnum1
            Txt_表示3_1016進.Text = Hexstring3
            Txt_結果.Text = Hex3
            ' N comes from the result's bit 7, which is the input's old bit 6.
            Txt_N.Text = Stepnum3.Substring(0, 1)
            ' Z is 1 only when all eight result bits are zero, which happens for inputs &H00 and
            ' &H80.
            If Hexstring3 = 0 Then
                Txt_Z.Text = 1
            Else
                Txt_Z.Text = 0
            End If
            ' C receives the bit pushed out on the left, as the text "0" or "1".
            Txt_C.Text = Carry

        Else
            ' The decimal path repeats the same string shift, but swaps the radix of the display
            ' boxes: Txt_表示3_1016進 gets padded hex and Txt_結果 the decimal text.
            Stepnum1 = Convert.ToInt32(Txt_入力1.Text)
            If Stepnum1 > 255 Then
                MsgBox("入力は255までです。", vbExclamation, "エラー")
                Exit Sub
            End If
            Binary1 = Convert.ToString(Stepnum1, 2)
            Binary1 = Binary1.PadLeft(8, "0"c)
            shift3 = Binary1.Substring(1, 7)
            Carry = Binary1.Substring(0, 1)
            Stepnum3 = shift3 & "0"
            Dim Hexstring3 As String = Convert.ToInt32(Stepnum3, 2)
            Dim Hex1 As String = Hex(Stepnum1)
            Hex3 = Hex(Hexstring3)
            Hex1 = Hex1.PadLeft(2, "0"c)
            Hex3 = Hex3.PadLeft(2, "0"c)
            Txt_表示1_2進.Text = Binary1
            Txt_表示3_2進.Text = Stepnum3
            Txt_表示1_1016進.Text = Hex1
            Txt_表示3_1016進.Text = Hex3
            Txt_結果.Text = Hexstring3
            Txt_N.Text = Stepnum3.Substring(0, 1)
            If Hexstring3 = 0 Then
                Txt_Z.Text = 1
            Else
                Txt_Z.Text = 0
            End If
            Txt_C.Text = Carry

        End If
    End Sub

    'シフト 右
    Sub 右シフト()
        Dim Stepnum1 As Integer
        Dim Binary1 As String
        Dim Stepnum3 As String
        Dim Hex3 As String
        Dim shift3 As String
        Dim Carry As String

        If Txt_入力1.Text = "" Then
            MsgBox("入力されていません。", vbExclamation, "エラー")
            Exit Sub
        End If

        If Me.RB_入力_16進数.Checked Then
            Stepnum1 = Convert.ToInt32(Txt_入力1.Text, 16)
            Binary1 = Convert.ToString(Stepnum1, 2)
            Binary1 = Binary1.PadLeft(8, "0"c)

            ' Example: &H03 = "00000011" gives Carry = "1", shift3 = "0000001" and result
            ' "00000001" = 1, so Z = 0 and C = 1. An input of 1 gives result 0 with Z = 1 and C =
            ' 1.
            Carry = Binary1.Substring(7, 1)
            shift3 = Binary1.Substring(0, 7)
            Stepnum3 = "0" & shift3
            Dim Hexstring3 As String = Convert.ToInt32(Stepnum3, 2)
            Hex3 = Hex(Hexstring3)
            Hex3 = Hex3.PadLeft(2, "0"c)
            Txt_表示1_2進.Text = Binary1
            Txt_表示3_2進.Text = Stepnum3
            Txt_表示1_1016進.Text = Stepnum1
            Txt_表示3_1016進.Text = Hexstring3
            Txt_結果.Text = Hex3
            ' N is always "0" here, because the first character was just prepended as "0".
            Txt_N.Text = Stepnum3.Substring(0, 1)
            If Hexstring3 = 0 Then
                Txt_Z.Text = 1
            Else
                Txt_Z.Text = 0
            End If
            Txt_C.Text = Carry
        Else
            ' Same steps for decimal input after the 255 check; the result box gets decimal text
            ' and the third display box gets hex.
            Stepnum1 = Convert.ToInt32(Txt_入力1.Text)
            If Stepnum1 > 255 Then
                MsgBox("入力は255までです。", vbExclamation, "エラー")
                Exit Sub
            End If
            Binary1 = Convert.ToString(Stepnum1, 2)
            Binary1 = Binary1.PadLeft(8, "0"c)

            Carry = Binary1.Substring(7, 1)
            shift3 = Binary1.Substring(0, 7)
            Stepnum3 = "0" & shift3
            Dim Hexstring3 As String = Convert.ToInt32(Stepnum3, 2)
            Dim Hex1 As String = Hex(Stepnum1)
            Hex3 = Hex(Hexstring3)
            Hex1 = Hex1.PadLeft(2, "0"c)
            Hex3 = Hex3.PadLeft(2, "0"c)
            Txt_表示1_2進.Text = Binary1
            Txt_表示3_2進.Text = Stepnum3
            Txt_表示1_1016進.Text = Hex1
            Txt_表示3_1016進.Text = Hex3
            Txt_結果.Text = Hexstring3
            Txt_N.Text = Stepnum3.Substring(0, 1)
            If Hexstring3 = 0 Then
                Txt_Z.Text = 1
            Else
                Txt_Z.Text = 0
            End If
            Txt_C.Text = Carry
        End If
    End Sub

    'ローテート 左
    Sub 左ローテート()
        Dim Stepnum1 As Integer
        Dim Binary1 As String
        Dim Stepnum3 As String
        Dim Hex3 As String
        Dim shift3 As String
        Dim Carry As String

        If Txt_入力1.Text = "" Then
            MsgBox("入力されていません。", vbExclamation, "エラー")
            Exit Sub
        End If

        If Me.RB_入力_16進数.Checked Then
            Stepnum1 = Convert.ToInt32(Txt_入力1.Text, 16)
            Binary1 = Convert.ToString(Stepnum1, 2)
            Binary1 = Binary1.PadLeft(8, "0"c)
            shift3 = Binary1.Substring(1, 7)
            Carry = Binary1.Substring(0, 1)
            ' Example: &H81 ("10000001") becomes "00000011" = 3 with C = 1. &H40 becomes &H80 with
            ' N = 1 and C = 0.
            Stepnum3 = shift3 & Carry
            Dim Hexstring3 As String = Convert.ToInt32(Stepnum3, 2)
            Hex3 = Hex(Hexstring3)
            Hex3 = Hex3.PadLeft(2, "0"c)
            Txt_表示1_2進.Text = Binary1
            Txt_表示3_2進.Text = Stepnum3
            Txt_表示1_1016進.Text = Stepnum1
            Txt_表示3_1016進.Text = Hexstring3
            Txt_結果.Text = Hex3
            Txt_N.Text = Stepnum3.Substring(0, 1)
            ' Only an all-zero input can give a zero result, because rotation keeps every bit.
            If Hexstring3 = 0 Then
                Txt_Z.Text = 1
            Else
                Txt_Z.Text = 0
            End If
            Txt_C.Text = Carry
        Else
            Stepnum1 = Convert.ToInt32(Txt_入力1.Text)
            If Stepnum1 > 255 Then
                MsgBox("入力は255までです。", vbExclamation, "エラー")
                Exit Sub
            End If
            Binary1 = Convert.ToString(Stepnum1, 2)
            Binary1 = Binary1.PadLeft(8, "0"c)
            shift3 = Binary1.Substring(1, 7)
            Carry = Binary1.Substring(0, 1)
            Stepnum3 = shift3 & Carry
            Dim Hexstring3 As String = Convert.ToInt32(Stepnum3, 2)
            Dim Hex1 As String = Hex(Stepnum1)
            Hex3 = Hex(Hexstring3)
            Hex1 = Hex1.PadLeft(2, "0"c)
            Hex3 = Hex3.PadLeft(2, "0"c)
            Txt_表示1_2進.Text = Binary1
            Txt_表示3_2進.Text = Stepnum3
            Txt_表示1_1016進.Text = Hex1
            Txt_表示3_1016進.Text = Hex3
            Txt_結果.Text = Hexstring3
            Txt_N.Text = Stepnum3.Substring(0, 1)
            If Hexstring3 = 0 Then
                Txt_Z.Text = 1
            Else
                Txt_Z.Text = 0
            End If
            Txt_C.Text = Carry
        End If
    End Sub

    'ローテート 右
    Sub 右ローテート()
        Dim Stepnum1 As Integer
        Dim Binary1 As String
        Dim Stepnum3 As String
        Dim Hex3 As String
        Dim shift3 As String
        Dim Carry As String

        If Txt_入力1.Text = "" Then
            MsgBox("入力されていません。", vbExclamation, "エラー")
            Exit Sub
        End If

        If Me.RB_入力_16進数.Checked Then
            Stepnum1 = Convert.ToInt32(Txt_入力1.Text, 16)
            Binary1 = Convert.ToString(Stepnum1, 2)
            Binary1 = Binary1.PadLeft(8, "0"c)
            Carry = Binary1.Substring(7, 1)
            shift3 = Binary1.Substring(0, 7)
            ' Example: &H01 becomes "10000000" = 128 (&H80) with N = 1, C = 1 and Z = 0.
            Stepnum3 = Carry & shift3
            Dim Hexstring3 As String = Convert.ToInt32(Stepnum3, 2)
            Hex3 = Hex(Hexstring3)
            Hex3 = Hex3.PadLeft(2, "0"c)
            Txt_表示1_2進.Text = Binary1
            Txt_表示3_2進.Text = Stepnum3
            Txt_表示1_1016進.Text = Stepnum1
            Txt_表示3_1016進.Text = Hexstring3
            Txt_結果.Text = Hex3
            Txt_N.Text = Stepnum3.Substring(0, 1)
            If Hexstring3 = 0 Then
                Txt_Z.Text = 1
            Else
                Txt_Z.Text = 0
            End If
            Txt_C.Text = Carry
        Else
            Stepnum1 = Convert.ToInt32(Txt_入力1.Text)
            If Stepnum1 > 255 Then
                MsgBox("入力は255までです。", vbExclamation, "エラー")
                Exit Sub
            End If
            Binary1 = Convert.ToString(Stepnum1, 2)
            Binary1 = Binary1.PadLeft(8, "0"c)
            Carry = Binary1.Substring(7, 1)
            shift3 = Binary1.Substring(0, 7)
            Stepnum3 = Carry & shift3
            Dim Hexstring3 As String = Convert.ToInt32(Stepnum3, 2)
            Dim Hex1 As String = Hex(Stepnum1)
            Hex3 = Hex(Hexstring3)
            Hex1 = Hex1.PadLeft(2, "0"c)
            Hex3 = Hex3.PadLeft(2, "0"c)
            Txt_表示1_2進.Text = Binary1
            Txt_表示3_2進.Text = Stepnum3
            Txt_表示1_1016進.Text = Hex1
            Txt_表示3_1016進.Text = Hex3
            Txt_結果.Text = Hexstring3
            Txt_N.Text = Stepnum3.Substring(0, 1)
            If Hexstring3 = 0 Then
                Txt_Z.Text = 1
            Else
                Txt_Z.Text = 0
            End If
            Txt_C.Text = Carry
        End If
    End Sub
    '加算
    Sub 加算()
        Dim Stepnum1 As Integer
        Dim Stepnum2 As Integer
        Dim Stepnum3 As Integer
        Dim Binary1 As String
        Dim Binary2 As String
        Dim Binary3 As String
        Dim Hex1 As String
        Dim Hex2 As String
        Dim Hex3 As String
        ' Carry input read from the carry group: 0 when RB_キャリーなし is checked, otherwise 1.
        Dim 足す数 As Integer

        If Txt_入力1.Text = "" OrElse Txt_入力2.Text = "" Then
            MsgBox("入力されていません。", vbExclamation, "エラー")
            Exit Sub
        End If

        If Me.RB_入力_16進数.Checked Then
            If Me.RB_キャリーなし.Checked Then
                足す数 = 0
            Else
                足す数 = 1
            End If
            Stepnum1 = Convert.ToInt32(Txt_入力1.Text, 16)
            Stepnum2 = Convert.ToInt32(Txt_入力2.Text, 16)
            ' The largest possible sum is &HFF + &HFF + 1 = 511, so subtracting 256 once is always
            ' enough to wrap.
            Dim Stepnum4 As Integer = Stepnum1 + Stepnum2 + 足す数
            ' Together the three branches equal Stepnum4 Mod 256 over 0 to 511. For example, 200 +
            ' 100 + 0 = 300 gives 44 with C = 1, and 255 + 1 = 256 gives 0 with Z = 1 and C = 1.
            If Stepnum4 = 256 Then
                Stepnum3 = 0
            ElseIf Stepnum4 > 256 Then
                Stepnum3 = Stepnum4 - 256
            Else
                Stepnum3 = Stepnum4
            End If
            Binary1 = Convert.ToString(Stepnum1, 2)
            Binary2 = Convert.ToString(Stepnum2, 2)
            Binary3 = Convert.ToString(Stepnum3, 2)
            Hex3 = Hex(Stepnum3)
            Binary1 = Binary1.PadLeft(8, "0"c)
            Binary2 = Binary2.PadLeft(8, "0"c)
            Binary3 = Binary3.PadLeft(8, "0"c)
            Hex3 = Hex3.PadLeft(2, "0"c)
            Txt_表示1_2進.Text = Binary1
            Txt_表示2_2進.Text = Binary2
            Txt_表示3_2進.Text = Binary3
            Txt_表示1_1016進.Text = Stepnum1
            Txt_表示2_1016進.Text = Stepnum2
            Txt_表示3_1016進.Text = Stepnum3
            Txt_結果.Text = Hex3
            Txt_N.Text = Binary3.Substring(0, 1)

            ' Signed overflow. Bit 7 is set in both (a Xor r) and (b Xor r) only when the operands
            ' share a sign that the result lacks. Example: &H50 + &H50 = &HA0; each Xor is &HF0,
            ' and And &H80 leaves &H80, so V = 1. For &HFF + &H01 the result is 0, and &HFF And
            ' &H01 And &H80 is 0, so V = 0.
            If ((Stepnum1 Xor Stepnum3) And (Stepnum2 Xor Stepnum3) And &H80) <> 0 Then
                Txt_V.Text = 1
            Else
                Txt_V.Text = 0
            End If

            If Stepnum3 = 0 Then
                Txt_Z.Text = 1
            Else
                Txt_Z.Text = 0
            End If

            ' C uses the unwrapped sum, so any total of 256 or more sets it, including one that
            ' wraps exactly to 0.
            If Stepnum4 >= 256 Then
                Txt_C.Text = 1
            Else
                Txt_C.Text = 0
            End If
        Else
            ' The decimal path reads the same carry input; only the 255 check and the display
            ' radix differ.
            If Me.RB_キャリーなし.Checked Then
                足す数 = 0
            Else
                足す数 = 1
            End If
            Stepnum1 = Convert.ToInt32(Txt_入力1.Text)
            ' Hex2a holds operand 2's unpadded hex text until it is padded into Hex2.
            Dim Hex2a As String
            Stepnum2 = Convert.ToInt32(Txt_入力2.Text)
            If Stepnum1 > 255 OrElse Stepnum2 > 255 Then
                MsgBox("入力は255までです。", vbExclamation, "エラー")
                Exit Sub
            End If
            Dim Stepnum4 As Integer = Stepnum1 + Stepnum2 + 足す数
            If Stepnum4 = 256 Then
                Stepnum3 = 0
            ElseIf Stepnum4 > 256 Then
                Stepnum3 = Stepnum4 - 256
            Else
                Stepnum3 = Stepnum4
            End If
            Binary1 = Convert.ToString(Stepnum1, 2)
            Binary2 = Convert.ToString(Stepnum2, 2)
            Binary3 = Convert.ToString(Stepnum3, 2)
            Hex1 = Hex(Stepnum1)
            Hex2a = Hex(Stepnum2)
            Hex3 = Hex(Stepnum3)
            Binary1 = Binary1.PadLeft(8, "0"c)
            Binary2 = Binary2.PadLeft(8, "0"c)
            Binary3 = Binary3.PadLeft(8, "0"c)
            Hex1 = Hex1.PadLeft(2, "0"c)
            Hex2 = Hex2a.PadLeft(2, "0"c)
            Hex3 = Hex3.PadLeft(2, "0"c)
            Txt_表示1_2進.Text = Binary1
            Txt_表示2_2進.Text = Binary2
            Txt_表示3_2進.Text = Binary3
            Txt_表示1_1016進.Text = Hex1
            Txt_表示2_1016進.Text = Hex2
            Txt_表示3_1016進.Text = Hex3
            Txt_結果.Text = Stepnum3
            Txt_N.Text = Binary3.Substring(0, 1)

            If ((Stepnum1 Xor Stepnum3) And (Stepnum2 Xor Stepnum3) And &H80) <> 0 Then
                Txt_V.Text = 1
            Else
                Txt_V.Text = 0
            End If

            If Stepnum3 = 0 Then
                Txt_Z.Text = 1
            Else
                Txt_Z.Text = 0
            End If

            If Stepnum4 >= 256 Then
                Txt_C.Text = 1
            Else
                Txt_C.Text = 0
            End If
        End If
    End Sub

    '減算
    Sub 減算()
        Dim Stepnum1 As Integer
        Dim Stepnum2 As Integer
        Dim Stepnum3 As Integer
        Dim Binary1 As String
        Dim Binary2 As String
        Dim Binary3 As String
        Dim Hex1 As String
        Dim Hex2 As String
        Dim Hex3 As String
        Dim 引く数 As Integer

        If Txt_入力1.Text = "" OrElse Txt_入力2.Text = "" Then
            MsgBox("入力されていません。", vbExclamation, "エラー")
            Exit Sub
        End If

        If Me.RB_入力_16進数.Checked Then
            If Me.RB_キャリーなし.Checked Then
                引く数 = 1
            Else
                引く数 = 0
            End If
            Stepnum1 = Convert.ToInt32(Txt_入力1.Text, 16)
            Stepnum2 = Convert.ToInt32(Txt_入力2.Text, 16)
            ' The three cases produce (a - b - borrow) Mod 256 without a negative intermediate.
            If Stepnum1 = Stepnum2 + 引く数 Then
                Stepnum3 = 0
            ElseIf Stepnum1 < Stepnum2 + 引く数 Then
                ' Example: a = &H10, b = &H20 with borrow 0 gives 256 - (32 - 16) = 240 = &HF0, so
                ' N = 1 and C = 0. Edge case: a = 0, b = 255 with borrow 1 gives 256 - 256 = 0, so
                ' Z = 1 and C = 0.
                Stepnum3 = 256 - (Stepnum2 + 引く数 - Stepnum1)
            Else
                Stepnum3 = Stepnum1 - (Stepnum2 + 引く数)
            End If

            Binary1 = Convert.ToString(Stepnum1, 2)
            Binary2 = Convert.ToString(Stepnum2, 2)
            Binary3 = Convert.ToString(Stepnum3, 2)
            Hex3 = Hex(Stepnum3)
            Binary1 = Binary1.PadLeft(8, "0"c)
            Binary2 = Binary2.PadLeft(8, "0"c)
            Binary3 = Binary3.PadLeft(8, "0"c)
            Hex3 = Hex3.PadLeft(2, "0"c)
            Txt_表示1_2進.Text = Binary1
            Txt_表示2_2進.Text = Binary2
            Txt_表示3_2進.Text = Binary3
            Txt_表示1_1016進.Text = Stepnum1
            Txt_表示2_1016進.Text = Stepnum2
            Txt_表示3_1016進.Text = Stepnum3
            Txt_結果.Text = Hex3
            Txt_N.Text = Binary3.Substring(0, 1)
            'V
            If Me.RB_SBC.Checked Then
                ' Signed overflow for subtraction: the operands differ in bit 7 and the result's
                ' bit 7 differs from a's. Example: &H80 - &H01 with carry set gives &H7F; (&H81)
                ' And (&HFF) And &H80 = &H80, so V = 1.
                If ((Stepnum1 Xor Stepnum2) And (Stepnum1 Xor Stepnum3) And &H80) <> 0 Then
                    Txt_V.Text = 1
                Else
                    Txt_V.Text = 0
                End If
            Else
                ' CMP leaves V as "-" because it reports only N, Z and C.
                Txt_V.Text = "-"
            End If

            If Stepnum3 = 0 Then
                Txt_Z.Text = 1
            Else
                Txt_Z.Text = 0
            End If
            ' C is the inverse of borrow: 1 exactly when a >= b + borrow. Example: &H20 - &H20
            ' with carry set gives 0, Z = 1 and C = 1.
            If Stepnum1 < Stepnum2 + 引く数 Then
                Txt_C.Text = 0
            Else
                Txt_C.Text = 1
            End If
        Else
            If Me.RB_キャリーなし.Checked Then
                引く数 = 1
            Else
                引く数 = 0
            End If
            Stepnum1 = Convert.ToInt32(Txt_入力1.Text)
            Stepnum2 = Convert.ToInt32(Txt_入力2.Text)
            If Stepnum1 > 255 OrElse Stepnum2 > 255 Then
                MsgBox("入力は255までです。", vbExclamation, "エラー")
                Exit Sub
            End If

            ' Same wrapped-difference cases as the hex path, run after the 255 range check.
            If Stepnum1 = Stepnum2 + 引く数 Then
                Stepnum3 = 0
            ElseIf Stepnum1 < Stepnum2 + 引く数 Then
                Stepnum3 = 256 - (Stepnum2 + 引く数 - Stepnum1)
            Else
                Stepnum3 = Stepnum1 - (Stepnum2 + 引く数)
            End If
            Binary1 = Convert.ToString(Stepnum1, 2)
            Binary2 = Convert.ToString(Stepnum2, 2)
            Binary3 = Convert.ToString(Stepnum3, 2)
            Hex1 = Hex(Stepnum1)
            Hex2 = Hex(Stepnum2)
            Hex3 = Hex(Stepnum3)
            Binary1 = Binary1.PadLeft(8, "0"c)
            Binary2 = Binary2.PadLeft(8, "0"c)
            Binary3 = Binary3.PadLeft(8, "0"c)
            Hex1 = Hex1.PadLeft(2, "0"c)
            Hex2 = Hex2.PadLeft(2, "0"c)
            Hex3 = Hex3.PadLeft(2, "0"c)
            Txt_表示1_2進.Text = Binary1
            Txt_表示2_2進.Text = Binary2
            Txt_表示3_2進.Text = Binary3
            Txt_表示1_1016進.Text = Hex1
            Txt_表示2_1016進.Text = Hex2
            Txt_表示3_1016進.Text = Hex3
            Txt_結果.Text = Stepnum3
            Txt_N.Text = Binary3.Substring(0, 1)
            'V
            If Me.RB_SBC.Checked Then
                If ((Stepnum1 Xor Stepnum2) And (Stepnum1 Xor Stepnum3) And &H80) <> 0 Then
                    Txt_V.Text = 1
                Else
                    Txt_V.Text = 0
                End If
            Else
                Txt_V.Text = "-"
            End If

            If Stepnum3 = 0 Then
                Txt_Z.Text = 1
            Else
                Txt_Z.Text = 0
            End If
            If Stepnum1 < Stepnum2 + 引く数 Then
                Txt_C.Text = 0
            Else
                Txt_C.Text = 1
            End If
        End If
    End Sub

    'BIT
    Sub bit()
        Dim Stepnum1 As Integer
        Dim Binary1 As String
        Dim Stepnum2 As Integer
        Dim Binary2 As String

        If Txt_入力1.Text = "" OrElse Txt_入力2.Text = "" Then
            MsgBox("入力されていません。", vbExclamation, "エラー")
            Exit Sub
        End If

        If Me.RB_入力_16進数.Checked Then
            Stepnum1 = Convert.ToInt32(Txt_入力1.Text, 16)
            Stepnum2 = Convert.ToInt32(Txt_入力2.Text, 16)
            Binary1 = Convert.ToString(Stepnum1, 2)
            Binary2 = Convert.ToString(Stepnum2, 2)

            Binary1 = Binary1.PadLeft(8, "0"c)
            Binary2 = Binary2.PadLeft(8, "0"c)
            Dim Stepnum3 As Integer = Stepnum1 And Stepnum2
            Dim Binary3 As String = Convert.ToString(Stepnum3, 2)
            Dim Hex3 As String = Hex(Stepnum3)
            Binary3 = Binary3.PadLeft(8, "0"c)
            Hex3 = Hex3.PadLeft(2, "0"c)
            Txt_表示1_2進.Text = Binary1
            Txt_表示2_2進.Text = Binary2
            Txt_表示3_2進.Text = Binary3
            Txt_表示1_1016進.Text = Stepnum1
            Txt_表示2_1016進.Text = Stepnum2
            Txt_表示3_1016進.Text = Stepnum3
            Txt_結果.Text = Hex3
            ' Example: second operand &HC0 ("11000000") gives N = 1 and V = 1 whatever the first
            ' operand is. With first operand &H0F the AND is 0, so Z = 1.
            Txt_N.Text = Binary2.Substring(0, 1)
            Txt_V.Text = Binary2.Substring(1, 1)
            If Stepnum3 = 0 Then
                Txt_Z.Text = 1
            Else
                Txt_Z.Text = 0
            End If
        Else
            Stepnum1 = Convert.ToInt32(Txt_入力1.Text)
            Stepnum2 = Convert.ToInt32(Txt_入力2.Text)
            If Stepnum1 > 255 OrElse Stepnum2 > 255 Then
                MsgBox("入力は255までです。", vbExclamation, "エラー")
                Exit Sub
            End If
            Binary1 = Convert.ToString(Stepnum1, 2)
            Binary2 = Convert.ToString(Stepnum2, 2)
            Binary1 = Binary1.PadLeft(8, "0"c)
            Binary2 = Binary2.PadLeft(8, "0"c)
            Dim Stepnum3 As Integer = Stepnum1 And Stepnum2
            Dim Binary3 As String = Convert.ToString(Stepnum3, 2)
            Dim Hex1 As String = Hex(Stepnum1)
            Dim Hex2 As String = Hex(Stepnum2)
            Dim Hex3 As String = Hex(Stepnum3)
            Hex1 = Hex1.PadLeft(2, "0"c)
            Hex2 = Hex2.PadLeft(2, "0"c)
            Hex3 = Hex3.PadLeft(2, "0"c)
            Binary3 = Binary3.PadLeft(8, "0"c)
            Txt_表示1_2進.Text = Binary1
            Txt_表示2_2進.Text = Binary2
            Txt_表示3_2進.Text = Binary3
            Txt_表示1_1016進.Text = Hex1
            Txt_表示2_1016進.Text = Hex2
            Txt_表示3_1016進.Text = Hex3
            Txt_結果.Text = Stepnum3
            Txt_N.Text = Binary2.Substring(0, 1)
            Txt_V.Text = Binary2.Substring(1, 1)
            If Stepnum3 = 0 Then
                Txt_Z.Text = 1
            Else
                Txt_Z.Text = 0
            End If
        End If
    End Sub

    '加算減算
    Sub 加算減算()
        Dim Stepnum1 As Integer
        Dim Stepnum2 As Integer
        Dim Stepnum3 As Integer
        Dim Hex3 As String

        If Txt_入力1.Text = "" OrElse Txt_入力2.Text = "" Then
            MsgBox("入力されていません。", vbExclamation, "エラー")
            Exit Sub
        End If

        ' Hex mode has no range check; the MaxLength of 2 or 4 set by the width handlers keeps
        ' typed digits within FF or FFFF.
        If Me.RB_入力_16進数.Checked Then
            Stepnum1 = Convert.ToInt32(Txt_入力1.Text, 16)
            Stepnum2 = Convert.ToInt32(Txt_入力2.Text, 16)
            If Me.RB_8bit.Checked Then
                If Me.RB_加算.Checked Then
                    ' And &HFF keeps the low byte: &HF0 + &H20 = &H110 becomes &H10.
                    Stepnum3 = (Stepnum1 + Stepnum2) And &HFF
                Else
                    ' Negative differences wrap: 5 - 7 = -2, and -2 And &HFF = 254 (&HFE).
                    Stepnum3 = (Stepnum1 - Stepnum2) And &HFF
                End If
                Hex3 = Hex(Stepnum3)
                Hex3 = Hex3.PadLeft(2, "0"c)
            Else
                If Me.RB_加算.Checked Then
                    ' 16-bit wrap: 0 - 1 = -1, and And &HFFFF gives 65535, shown as "FFFF".
                    Stepnum3 = (Stepnum1 + Stepnum2) And &HFFFF
                Else
                    Stepnum3 = (Stepnum1 - Stepnum2) And &HFFFF
                End If
                Hex3 = Hex(Stepnum3)
                ' Four-digit padding keeps 16-bit results the same width; 255 shows as "00FF".
                Hex3 = Hex3.PadLeft(4, "0"c)
            End If
            Txt_表示1_1016進.Text = Stepnum1
            Txt_表示2_1016進.Text = Stepnum2
            Txt_表示3_1016進.Text = Stepnum3
            Txt_結果.Text = Hex3
        Else
            Stepnum1 = Convert.ToInt32(Txt_入力1.Text)
            Stepnum2 = Convert.ToInt32(Txt_入力2.Text)
            ' The decimal limit depends on the width: 255 for 8 bits, 65535 for 16 bits.
            If Me.RB_8bit.Checked Then
                If Stepnum1 > 255 OrElse Stepnum2 > 255 Then
                    MsgBox("入力は255までです。", vbExclamation, "エラー")
                    Exit Sub
                End If
            Else
                If Stepnum1 > 65535 OrElse Stepnum2 > 65535 Then
                    MsgBox("入力は65535までです。", vbExclamation, "エラー")
                    Exit Sub
                End If
            End If
            If Me.RB_8bit.Checked Then
                If Me.RB_加算.Checked Then
                    Stepnum3 = (Stepnum1 + Stepnum2) And &HFF
                Else
                    Stepnum3 = (Stepnum1 - Stepnum2) And &HFF
                End If

                Dim Hex1 As String = Hex(Stepnum1)
                Dim Hex2 As String = Hex(Stepnum2)
                Dim Hex3a As String = Hex(Stepnum3 And &HFF)
                Hex1 = Hex1.PadLeft(2, "0"c)
                Hex2 = Hex2.PadLeft(2, "0"c)
                Hex3 = Hex3a.PadLeft(2, "0"c)
                Txt_表示1_1016進.Text = Hex1
                Txt_表示2_1016進.Text = Hex2
                Txt_表示3_1016進.Text = Hex3
                Txt_結果.Text = Stepnum3
            Else
                If Me.RB_加算.Checked Then
                    Stepnum3 = (Stepnum1 + Stepnum2) And &HFFFF
                Else
                    Stepnum3 = (Stepnum1 - Stepnum2) And &HFFFF
                End If

                Dim Hex1 As String = Hex(Stepnum1)
                Dim Hex2 As String = Hex(Stepnum2)
                Dim Hex3a As String = Hex(Stepnum3 And &HFFFF)
                Hex1 = Hex1.PadLeft(4, "0"c)
                Hex2 = Hex2.PadLeft(4, "0"c)
                Hex3 = Hex3a.PadLeft(4, "0"c)
                Txt_表示1_1016進.Text = Hex1
                Txt_表示2_1016進.Text = Hex2
                Txt_表示3_1016進.Text = Hex3
                Txt_結果.Text = Stepnum3
            End If
        End If
    End Sub

    'クリア
    Private Sub Btn_クリア_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_クリア.Click
        Me.Txt_入力1.Text = ""
        Me.Txt_入力2.Text = ""
        Me.Txt_結果.Text = ""
        Me.Txt_表示1_2進.Text = ""
        Me.Txt_表示2_2進.Text = ""
        Me.Txt_表示3_2進.Text = ""
        Me.Txt_表示1_1016進.Text = ""
        Me.Txt_表示2_1016進.Text = ""
        Me.Txt_表示3_1016進.Text = ""
        Me.Txt_N.Text = "-"
        Me.Txt_V.Text = "-"
        Me.Txt_Z.Text = "-"
        Me.Txt_C.Text = "-"
    End Sub

    ''' <summary>
    ''' Filters typing in both input boxes. Hex mode accepts 0-9, A-F in either case, and backspace;
    ''' decimal mode accepts 0-9 and backspace. Setting e.Handled to True discards the key, so signs
    ''' and spaces never reach the parsers by typing. Lowercase hex is allowed because
    ''' Convert.ToInt32 with base 16 accepts either case.
    ''' </summary>
    Private Sub TextBox_任意データ_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_入力1.KeyPress, Txt_入力2.KeyPress

        If Me.RB_入力_16進数.Checked Then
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
            If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And _
                e.KeyChar <> vbBack Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets up the form for AND: both operands and the result row visible, carry group disabled and
    ''' reset to no carry, the BIT-only labels hidden, width forced to 8 bits, then everything
    ''' cleared. It runs when RB_AND is checked and when it is unchecked, and it does not test its
    ''' own state. The OR, XOR, shift and rotate handlers below follow the same pattern.
    ''' </summary>
    Private Sub RB_and_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_AND.CheckedChanged
        Lbl_演算名.Text = "AND"
        Lbl_イコール.Visible = True
        Txt_入力2.Visible = True
        Txt_表示2_2進.Visible = True
        Txt_表示2_1016進.Visible = True
        Lbl_イコール.Visible = True
        ' Resetting to no carry matters because the add and subtract workers read RB_キャリーなし. A
        ' later switch to ADC, whose handler does not reset it, therefore starts with carry 0.
        GpBox_キャリー.Enabled = False
        RB_キャリーなし.Checked = True
        Lbl_A.Visible = False
        Lbl_M.Visible = False
        Txt_結果.Visible = True
        Txt_表示3_2進.Visible = True
        Txt_表示3_1016進.Visible = True
        GBox_BIT.Enabled = False
        ' If the width was 16 bits, this change fires the width handler, which clears the boxes
        ' and restores the 8-bit MaxLength.
        RB_8bit.Checked = True
        Btn_クリア.PerformClick()
    End Sub

    ''' <summary>
    ''' OR layout; the same as AND except for the label text.
    ''' </summary>
    Private Sub RB_OR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_ORA.CheckedChanged
        Lbl_演算名.Text = "OR"
        Lbl_イコール.Visible = True
        Txt_入力2.Visible = True
        Txt_表示2_2進.Visible = True
        Txt_表示2_1016進.Visible = True
        Lbl_イコール.Visible = True
        GpBox_キャリー.Enabled = False
        RB_キャリーなし.Checked = True
        Lbl_A.Visible = False
        Lbl_M.Visible = False
        Txt_結果.Visible = True
        Txt_表示3_2進.Visible = True
        Txt_表示3_1016進.Visible = True
        GBox_BIT.Enabled = False
        RB_8bit.Checked = True
        Btn_クリア.PerformClick()
    End Sub

    ''' <summary>
    ''' XOR layout; the same as AND except for the label text.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_EOR.CheckedChanged
        Lbl_演算名.Text = "XOR"
        Lbl_イコール.Visible = True
        Txt_入力2.Visible = True
        Txt_表示2_2進.Visible = True
        Txt_表示2_1016進.Visible = True
        Lbl_イコール.Visible = True
        GpBox_キャリー.Enabled = False
        RB_キャリーなし.Checked = True
        Lbl_A.Visible = False
        Lbl_M.Visible = False
        Txt_結果.Visible = True
        Txt_表示3_2進.Visible = True
        Txt_表示3_1016進.Visible = True
        GBox_BIT.Enabled = False
        RB_8bit.Checked = True
        Btn_クリア.PerformClick()
    End Sub

    ''' <summary>
    ''' Single-operand layout for the left shift: the second input and its display boxes are hidden,
    ''' and only the first operand and the result row remain.
    ''' </summary>
    Private Sub RB_左シフト_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_ASL.CheckedChanged
        Lbl_演算名.Text = "　左シフト→"
        Lbl_イコール.Visible = True
        Txt_入力2.Visible = False
        Txt_表示2_2進.Visible = False
        Txt_表示2_1016進.Visible = False
        ' This later assignment overrides the one above it, so the equals label ends up hidden in
        ' the single-operand modes.
        Lbl_イコール.Visible = False
        GpBox_キャリー.Enabled = False
        RB_キャリーなし.Checked = True
        Lbl_A.Visible = False
        Lbl_M.Visible = False
        Txt_結果.Visible = True
        Txt_表示3_2進.Visible = True
        Txt_表示3_1016進.Visible = True
        GBox_BIT.Enabled = False
        RB_8bit.Checked = True
        Btn_クリア.PerformClick()
    End Sub

    ''' <summary>
    ''' Right-shift layout, matching the left-shift handler apart from the label.
    ''' </summary>
    Private Sub RB_右シフト_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_LSR.CheckedChanged
        Lbl_演算名.Text = "　右シフト→"
        Lbl_イコール.Visible = True
        Txt_入力2.Visible = False
        Txt_表示2_2進.Visible = False
        Txt_表示2_1016進.Visible = False
        Lbl_イコール.Visible = False
        GpBox_キャリー.Enabled = False
        RB_キャリーなし.Checked = True
        Lbl_A.Visible = False
        Lbl_M.Visible = False
        Txt_結果.Visible = True
        Txt_表示3_2進.Visible = True
        Txt_表示3_1016進.Visible = True
        GBox_BIT.Enabled = False
        RB_8bit.Checked = True
        Btn_クリア.PerformClick()
    End Sub

    ''' <summary>
    ''' Rotate-left layout, matching the shift handlers apart from the label.
    ''' </summary>
    Private Sub RB_左ローテート_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_ROL.CheckedChanged
        Lbl_演算名.Text = " 左ローテート→"
        Lbl_イコール.Visible = True
        Txt_入力2.Visible = False
        Txt_表示2_2進.Visible = False
        Txt_表示2_1016進.Visible = False
        Lbl_イコール.Visible = False
        GpBox_キャリー.Enabled = False
        RB_キャリーなし.Checked = True
        Lbl_A.Visible = False
        Lbl_M.Visible = False
        Txt_結果.Visible = True
        Txt_表示3_2進.Visible = True
        Txt_表示3_1016進.Visible = True
        GBox_BIT.Enabled = False
        RB_8bit.Checked = True
        Btn_クリア.PerformClick()
    End Sub

    ''' <summary>
    ''' Rotate-right layout, matching the shift handlers apart from the label.
    ''' </summary>
    Private Sub RB_右ローテート_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_ROR.CheckedChanged
        Lbl_演算名.Text = " 右ローテート→"
        Lbl_イコール.Visible = True
        Txt_入力2.Visible = False
        Txt_表示2_2進.Visible = False
        Txt_表示2_1016進.Visible = False
        Lbl_イコール.Visible = False
        GpBox_キャリー.Enabled = False
        RB_キャリーなし.Checked = True
        Lbl_A.Visible = False
        Lbl_M.Visible = False
        Txt_結果.Visible = True
        Txt_表示3_2進.Visible = True
        Txt_表示3_1016進.Visible = True
        GBox_BIT.Enabled = False
        RB_8bit.Checked = True
        Btn_クリア.PerformClick()
    End Sub
    ''' <summary>
    ''' ADC layout with the carry group enabled. Unlike the other modes, the carry buttons are not
    ''' reset, so the carry choice already selected is kept.
    ''' </summary>
    Private Sub RB_加算_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_ADC.CheckedChanged
        Lbl_演算名.Text = " +"
        Lbl_イコール.Visible = True
        Txt_入力2.Visible = True
        Txt_表示2_2進.Visible = True
        Txt_表示2_1016進.Visible = True
        Lbl_イコール.Visible = True
        GpBox_キャリー.Enabled = True

        Lbl_A.Visible = False
        Lbl_M.Visible = False
        Txt_結果.Visible = True
        Txt_表示3_2進.Visible = True
        Txt_表示3_1016進.Visible = True
        GBox_BIT.Enabled = False
        RB_8bit.Checked = True
        Btn_クリア.PerformClick()
    End Sub

    ''' <summary>
    ''' Shared by SBC and CMP, and run on check and uncheck of either button; it branches on
    ''' RB_SBC.Checked. For SBC, the carry group is enabled and the result row is shown. Otherwise
    ''' the CMP layout is applied: carry forced on, and the result row and equals label hidden,
    ''' because only flags are reported.
    ''' </summary>
    Private Sub RB_減算_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_CMP.CheckedChanged, RB_SBC.CheckedChanged
        Lbl_演算名.Text = " -"
        Txt_入力2.Visible = True
        Txt_表示2_2進.Visible = True
        Txt_表示2_1016進.Visible = True
        Lbl_イコール.Visible = True
        If RB_SBC.Checked Then
            GpBox_キャリー.Enabled = True
            Txt_結果.Visible = True
            Txt_表示3_2進.Visible = True
            Txt_表示3_1016進.Visible = True
            Lbl_イコール.Visible = True
        Else
            GpBox_キャリー.Enabled = False
            ' RB_キャリーあり makes 引く数 0 in the subtract worker, so CMP compares a with b exactly.
            RB_キャリーあり.Checked = True
            Txt_結果.Visible = False
            Txt_表示3_2進.Visible = False
            Txt_表示3_1016進.Visible = False
            Lbl_イコール.Visible = False
        End If
        Lbl_A.Visible = False
        Lbl_M.Visible = False
        GBox_BIT.Enabled = False
        RB_8bit.Checked = True
        Btn_クリア.PerformClick()
    End Sub

    ''' <summary>
    ''' BIT layout: the same as AND, but Lbl_A and Lbl_M are also shown.
    ''' </summary>
    Private Sub RB_BIT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_BIT.CheckedChanged
        Lbl_演算名.Text = "AND"
        Lbl_イコール.Visible = True
        Txt_入力2.Visible = True
        Txt_表示2_2進.Visible = True
        Txt_表示2_1016進.Visible = True
        Lbl_イコール.Visible = True
        GpBox_キャリー.Enabled = False
        RB_キャリーなし.Checked = True
        Lbl_A.Visible = True
        Lbl_M.Visible = True
        Txt_結果.Visible = True
        Txt_表示3_2進.Visible = True
        Txt_表示3_1016進.Visible = True
        GBox_BIT.Enabled = False
        RB_8bit.Checked = True
        Btn_クリア.PerformClick()
    End Sub

    ''' <summary>
    ''' Layout for plain add/subtract, shared by both buttons. MaxLength is chosen from the radix
    ''' and width first, and the label shows + or -. This is the only mode that enables the width
    ''' group.
    ''' </summary>
    Private Sub RB_加算減算_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_加算.CheckedChanged, RB_減算.CheckedChanged
        If Me.RB_入力_16進数.Checked Then
            If Me.RB_8bit.Checked Then
                Txt_入力1.MaxLength = 2
                Txt_入力2.MaxLength = 2
            Else
                Txt_入力1.MaxLength = 4
                Txt_入力2.MaxLength = 4
            End If
        Else
            If Me.RB_8bit.Checked Then
                Txt_入力1.MaxLength = 3
                Txt_入力2.MaxLength = 3
            Else
                Txt_入力1.MaxLength = 5
                Txt_入力2.MaxLength = 5
            End If
        End If

        If Me.RB_加算.Checked Then
            Lbl_演算名.Text = " +"
        Else
            Lbl_演算名.Text = " -"
        End If

        Lbl_イコール.Visible = True
        Txt_入力2.Visible = True
        Txt_表示2_2進.Visible = True
        Txt_表示2_1016進.Visible = True
        Lbl_イコール.Visible = True
        GpBox_キャリー.Enabled = False
        RB_キャリーなし.Checked = True
        Lbl_A.Visible = False
        Lbl_M.Visible = False
        Txt_結果.Visible = True
        Txt_表示3_2進.Visible = True
        Txt_表示3_1016進.Visible = True
        Btn_クリア.PerformClick()
        ' The width group is enabled only here; every other mode disables it and forces 8 bits.
        GBox_BIT.Enabled = True
        ' When 16 bits was selected, this change fires the width handler, which clears again and
        ' replaces the lengths chosen above with the 8-bit ones.
        RB_8bit.Checked = True
    End Sub

    ''' <summary>
    ''' Hex input: 2 or 4 characters hold at most FF or FFFF. The clear drops text typed in the
    ''' other radix, which would otherwise be reparsed with a different base.
    ''' </summary>
    Private Sub RB_入力_16進数_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_入力_16進数.CheckedChanged
        If Me.RB_8bit.Checked Then
            Txt_入力1.MaxLength = 2
            Txt_入力2.MaxLength = 2
        Else
            Txt_入力1.MaxLength = 4
            Txt_入力2.MaxLength = 4
        End If
        Btn_クリア.PerformClick()
        ' The label texts here are swapped relative to decimal mode, in step with the workers,
        ' which show the side display boxes in the radix opposite the input.
        Lbl_1016進数_1.Text = "16進"
        Lbl_1016進数_2.Text = "10進"
    End Sub

    ''' <summary>
    ''' Decimal input: 3 or 5 digits. Values such as 999 or 99999 still fit the length, so the
    ''' workers' range checks remain necessary.
    ''' </summary>
    Private Sub RB_入力_10進数_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_入力_10進数.CheckedChanged
        If Me.RB_8bit.Checked Then
            Txt_入力1.MaxLength = 3
            Txt_入力2.MaxLength = 3
        Else
            Txt_入力1.MaxLength = 5
            Txt_入力2.MaxLength = 5
        End If
        Btn_クリア.PerformClick()
        Lbl_1016進数_1.Text = "10進"
        Lbl_1016進数_2.Text = "16進"
    End Sub

    ''' <summary>
    ''' Runs when RB_8bit is checked or unchecked. Switching to 8 bits clears first, because a
    ''' smaller MaxLength does not trim text already in the box and a four-digit entry would remain.
    ''' Switching away only widens MaxLength and keeps the current text.
    ''' </summary>
    Private Sub RB_8bit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_8bit.CheckedChanged
        If Me.RB_入力_16進数.Checked Then
            If Me.RB_8bit.Checked Then
                Btn_クリア.PerformClick()
                Txt_入力1.MaxLength = 2
                Txt_入力2.MaxLength = 2
            Else
                Txt_入力1.MaxLength = 4
                Txt_入力2.MaxLength = 4
            End If
        Else
            If Me.RB_8bit.Checked Then
                Btn_クリア.PerformClick()
                Txt_入力1.MaxLength = 3
                Txt_入力2.MaxLength = 3
            Else
                Txt_入力1.MaxLength = 5
                Txt_入力2.MaxLength = 5
            End If
        End If
    End Sub


End Class
