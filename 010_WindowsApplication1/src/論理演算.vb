''' <summary>
''' Simulates byte-level logic, shift, rotate and arithmetic operations on one or two operands typed
''' as hex or decimal text, and shows the operands and the result in binary, hex and decimal along
''' with N, V, Z and C flag boxes. The 計算 button checks which operation radio button is selected and
''' calls one worker method inside a single Try, so a parse failure in any worker ends there with
''' one error dialog. Each worker parses its inputs according to RB_入力_16進数, builds 8-character
''' binary strings, computes the result with integer or string operations, and writes every display
''' and flag box itself. The radio-button handlers lay out the form for the chosen operation, force
''' the 8-bit width, adjust the input MaxLength, and call Btn_クリア.PerformClick. Changing the
''' operation or the number base therefore empties the inputs and resets the flags to '-'.
''' </summary>
Public Class 論理演算

    Private Sub Btn_計算_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_計算.Click

        Try
            ' The first checked button in this chain wins. SBC and CMP share 減算, which branches on
            ' RB_SBC for the V flag. The 加算 and 減算 buttons share 加算減算, which branches on RB_加算.
            If RB_AND.Checked = True Then 'AND
                アンドand()
            ElseIf RB_ORA.Checked = True Then 'OR
                オーアールOR()
            ElseIf RB_EOR.Checked = True Then  'XOR
                エックスOR()
            ElseIf RB_ASL.Checked = True Then '左シフト
                左シフト()
            ElseIf RB_LSR.Checked = True Then '右シフト
                右シフト()
            ElseIf RB_ROL.Checked = True Then '左ローテート
                左ローテート()
            ElseIf RB_ROR.Checked = True Then '右ローテート
                右ローテート()
            ElseIf RB_ADC.Checked = True Then 'ADC
                加算()
            ElseIf RB_SBC.Checked = True Or RB_CMP.Checked = True Then  'SBC
                減算()
            ElseIf RB_BIT.Checked = True Then  'BIT
                bit()
            ElseIf RB_加算.Checked = True Or RB_減算.Checked = True Then  '加算減算
                加算減算()
            End If
        Catch ex As Exception
            ' Every worker is called only from the Try above. An exception raised in any of them,
            ' for example Convert.ToInt32 rejecting the input text, ends the calculation here with
            ' a single dialog instead of escaping the click handler.
            MsgBox("エラーが発生したため現在の作業を中止します。", MsgBoxStyle.Critical, "エラー")
        End Try

    End Sub

    'AND
    Public Sub アンドand()

        ' Both operands are required. An empty box stops the method before parsing, because
        ' Convert.ToInt32 would throw on an empty string.
        If Txt_入力1.Text = "" Or Txt_入力2.Text = "" Then
            MsgBox("入力されていません。", MsgBoxStyle.Exclamation, "エラー")
            Exit Sub
        End If

        ' Hex branch: inputs are parsed in base 16 and no 255 check is made, so the byte range
        ' rests on the two-character MaxLength that the radio handlers set in 8-bit mode ("FF" =
        ' 255). In this branch the middle column shows decimal and Txt_結果 shows hex; the decimal
        ' branch below swaps them.
        If RB_入力_16進数.Checked = True Then

            ' Example: "CA" parses to 202 and "0F" to 15.
            Dim num1 As Integer = Convert.ToInt32(Txt_入力1.Text, 16)
            Dim num2 As Integer = Convert.ToInt32(Txt_入力2.Text, 16)
            Dim maeNbit As String
            Dim übercode As String
            Dim i As Integer
            Dim mae2Nbit As String
            Dim übercode2 As String

            ' 202 And 15 = 10, since 11001010 And 00001111 = 00001010.
            i = num1 And num2

            ' PadLeft(8) makes any value up to 255 exactly eight characters long, so Substring(0,
            ' 1) on such a string is bit 7.
            maeNbit = Convert.ToString(num1, 2).PadLeft(8, "0")
            mae2Nbit = Convert.ToString(num2, 2).PadLeft(8, "0")
            übercode = Convert.ToString(i, 2).PadLeft(8, "0")
            übercode2 = Hex(i).PadLeft(2, "0")

            Txt_表示1_2進.Text = maeNbit
            Txt_表示2_2進.Text = mae2Nbit
            Txt_表示3_2進.Text = übercode

            ' CStr gives decimal text here (202, 15 and 10), while Txt_結果 gets the two-digit hex
            ' form, "0A" for 10.
            Txt_表示1_1016進.Text = CStr(num1)
            Txt_表示2_1016進.Text = CStr(num2)
            Txt_表示3_1016進.Text = CStr(i)

            Txt_結果.Text = übercode2

            ' N is the leftmost character of the padded binary result, i.e. bit 7; for 00001010 it
            ' is 0.
            Txt_N.Text = übercode.Substring(0, 1)

            ' Z is 1 only when the result is zero. The integer is stored in Text through VB's
            ' implicit conversion to String.
            If i = 0 Then
                Txt_Z.Text = 1
            Else
                Txt_Z.Text = 0
            End If

            ' The logical operations show '-' for carry. V is never written by this method, so it
            ' keeps the '-' set by the clear that runs when the operation is selected.
            Txt_C.Text = "-"

        Else

            ' Decimal branch: input is parsed in base 10. A MaxLength of 3 still admits 256–999,
            ' hence the explicit range check below.
            Dim num1 As Integer = Convert.ToInt32(Txt_入力1.Text)
            Dim num2 As Integer = Convert.ToInt32(Txt_入力2.Text)
            Dim maeNbit As String
            Dim übercode As String
            Dim i As Integer
            Dim mae2Nbit As String
            Dim übercode2 As String

            ' A value above 255 would give a binary string longer than eight characters, and
            ' Substring(0, 1) would then no longer be bit 7, so the method stops with a warning.
            If num1 > 255 Or num2 > 255 Then
                MsgBox("入力は255までです。", MsgBoxStyle.Exclamation, "エラー")
                Exit Sub
            End If

            maeNbit = Convert.ToString(num1, 2).PadLeft(8, "0")
            mae2Nbit = Convert.ToString(num2, 2).PadLeft(8, "0")

            ' Same AND as in the hex branch, e.g. 200 And 100 = 64 (11001000 And 01100100 =
            ' 01000000).
            i = num1 And num2

            übercode = Convert.ToString(i, 2).PadLeft(8, "0")

            ' In decimal mode the middle column shows hex, so the operands and the result are
            ' converted with Hex and padded to two digits: 200 → "C8", 100 → "64", 64 → "40".
            Dim übercode2_8 As String = Hex(num1).PadLeft(2, "0")
            Dim übercode2_16 As String = Hex(num2).PadLeft(2, "0")
            übercode2 = Hex(i).PadLeft(2, "0")

            Txt_表示1_2進.Text = maeNbit
            Txt_表示2_2進.Text = mae2Nbit
            Txt_表示3_2進.Text = übercode

            Txt_表示1_1016進.Text = übercode2_8
            Txt_表示2_1016進.Text = übercode2_16
            Txt_表示3_1016進.Text = übercode2

            ' Txt_結果 gets the decimal result here (64), the reverse of the hex branch.
            Txt_結果.Text = i

            Txt_N.Text = übercode.Substring(0, 1)

            If i = 0 Then
                Txt_Z.Text = 1
            Else
                Txt_Z.Text = 0
            End If

            Txt_C.Text = "-"

        End If
    End Sub

    'OR
    Public Sub オーアールOR()

        If Txt_入力1.Text = "" Or Txt_入力2.Text = "" Then
            MsgBox("入力されていません。", MsgBoxStyle.Exclamation, "エラー")
            Exit Sub
        End If

        ' Same structure as アンドand with Or in place of And. Each operation method carries its own
        ' copy of the display and flag code, so a change to that code touches every method.
        If RB_入力_16進数.Checked = True Then

            Dim num1 As Integer = Convert.ToInt32(Txt_入力1.Text, 16)
            Dim num2 As Integer = Convert.ToInt32(Txt_入力2.Text, 16)
            Dim maeNbit As String
            Dim übercode As String
            Dim i As Integer
            Dim mae2Nbit As String
            Dim übercode2 As String

            ' Example: 0xCA Or 0x0F = 0xCF (11001111), so N = 1 and Z = 0. Z can be 1 only when
            ' both operands are zero.
            i = num1 Or num2

            maeNbit = Convert.ToString(num1, 2).PadLeft(8, "0")
            mae2Nbit = Convert.ToString(num2, 2).PadLeft(8, "0")
            übercode = Convert.ToString(i, 2).PadLeft(8, "0")
            übercode2 = Hex(i).PadLeft(2, "0")

            Txt_表示1_2進.Text = maeNbit
            Txt_表示2_2進.Text = mae2Nbit
            Txt_表示3_2進.Text = übercode

            Txt_表示1_1016進.Text = CStr(num1)
            Txt_表示2_1016進.Text = CStr(num2)
            Txt_表示3_1016進.Text = CStr(i)

            Txt_結果.Text = übercode2

            Txt_N.Text = übercode.Substring(0, 1)

            If i = 0 Then
                Txt_Z.Text = 1
            Else
                Txt_Z.Text = 0
            End If

            Txt_C.Text = "-"

        Else

            Dim num1 As Integer = Convert.ToInt32(Txt_入力1.Text)
            Dim num2 As Integer = Convert.ToInt32(Txt_入力2.Text)
            Dim maeNbit As String
            Dim übercode As String
            Dim i As Integer
            Dim mae2Nbit As String
            Dim übercode2 As String

            If num1 > 255 Or num2 > 255 Then
                MsgBox("入力は255までです。", MsgBoxStyle.Exclamation, "エラー")
                Exit Sub
            End If

            maeNbit = Convert.ToString(num1, 2).PadLeft(8, "0")
            mae2Nbit = Convert.ToString(num2, 2).PadLeft(8, "0")

            ' Decimal example: 200 Or 100 = 236 (11101100), shown as "EC" in the middle column.
            i = num1 Or num2

            übercode = Convert.ToString(i, 2).PadLeft(8, "0")

            Dim übercode2_8 As String = Hex(num1).PadLeft(2, "0")
            Dim übercode2_16 As String = Hex(num2).PadLeft(2, "0")
            übercode2 = Hex(i).PadLeft(2, "0")

            Txt_表示1_2進.Text = maeNbit
            Txt_表示2_2進.Text = mae2Nbit
            Txt_表示3_2進.Text = übercode

            Txt_表示1_1016進.Text = übercode2_8
            Txt_表示2_1016進.Text = übercode2_16
            Txt_表示3_1016進.Text = übercode2

            Txt_結果.Text = i

            Txt_N.Text = übercode.Substring(0, 1)

            If i = 0 Then
                Txt_Z.Text = 1
            Else
                Txt_Z.Text = 0
            End If

            Txt_C.Text = "-"

        End If

    End Sub

    'XOR
    Public Sub エックスOR()

        If Txt_入力1.Text = "" Or Txt_入力2.Text = "" Then
            MsgBox("入力されていません。", MsgBoxStyle.Exclamation, "エラー")
            Exit Sub
        End If

        If RB_入力_16進数.Checked = True Then

            Dim num1 As Integer = Convert.ToInt32(Txt_入力1.Text, 16)
            Dim num2 As Integer = Convert.ToInt32(Txt_入力2.Text, 16)
            ' Here the binary strings and the XOR are computed at declaration, but the data flow
            ' matches the AND and OR methods.
            Dim maeNbit As String = Convert.ToString(num1, 2).PadLeft(8, "0")
            Dim mae2Nbit As String = Convert.ToString(num2, 2).PadLeft(8, "0")
            ' Example: 0xCA Xor 0xCA = 0, so Z = 1 and the result shows "00". 0xCA Xor 0xFF = 0x35
            ' (00110101), which inverts every bit.
            Dim i As Integer = num1 Xor num2
            Dim übercode As String
            Dim übercode2 As String

            übercode = Convert.ToString(i, 2).PadLeft(8, "0")
            übercode2 = Hex(i).PadLeft(2, "0")

            Txt_表示1_2進.Text = maeNbit
            Txt_表示2_2進.Text = mae2Nbit
            Txt_表示3_2進.Text = übercode

            Txt_表示1_1016進.Text = CStr(num1)
            Txt_表示2_1016進.Text = CStr(num2)
            Txt_表示3_1016進.Text = CStr(i)

            Txt_結果.Text = übercode2

            Txt_N.Text = übercode.Substring(0, 1)

            If i = 0 Then
                Txt_Z.Text = 1
            Else
                Txt_Z.Text = 0
            End If

            ' XOR also shows '-' for carry, and V is left untouched.
            Txt_C.Text = "-"

        Else

            Dim num1 As Integer = Convert.ToInt32(Txt_入力1.Text)
            Dim num2 As Integer = Convert.ToInt32(Txt_入力2.Text)
            Dim maeNbit As String
            Dim übercode As String
            Dim i As Integer
            Dim mae2Nbit As String
            Dim übercode2 As String

            If num1 > 255 Or num2 > 255 Then
                MsgBox("入力は255までです。", MsgBoxStyle.Exclamation, "エラー")
                Exit Sub
            End If

            maeNbit = Convert.ToString(num1, 2).PadLeft(8, "0")
            mae2Nbit = Convert.ToString(num2, 2).PadLeft(8, "0")

            ' Decimal example: 200 Xor 100 = 172 (10101100), middle column "AC".
            i = num1 Xor num2

            übercode = Convert.ToString(i, 2).PadLeft(8, "0")

            Dim übercode2_8 As String = Hex(num1).PadLeft(2, "0")
            Dim übercode2_16 As String = Hex(num2).PadLeft(2, "0")
            übercode2 = Hex(i).PadLeft(2, "0")

            Txt_表示1_2進.Text = maeNbit
            Txt_表示2_2進.Text = mae2Nbit
            Txt_表示3_2進.Text = übercode

            Txt_表示1_1016進.Text = übercode2_8
            Txt_表示2_1016進.Text = übercode2_16
            Txt_表示3_1016進.Text = übercode2

            Txt_結果.Text = i

            Txt_N.Text = übercode.Substring(0, 1)

            If i = 0 Then
                Txt_Z.Text = 1
            Else
                Txt_Z.Text = 0
            End If

            Txt_C.Text = "-"

        End If

    End Sub

    '左シフト
    Public Sub 左シフト()

        ' Shifts and rotates use only the first operand. Their radio handlers hide the second
        ' input box, and it is not read here.
        If Txt_入力1.Text = "" Then
            MsgBox("入力されていません。", MsgBoxStyle.Exclamation, "エラー")
            Exit Sub
        End If

        If RB_入力_16進数.Checked = True Then

            Dim pre8Nbit As String
            Dim pre1Nbit As String
            Dim übercode As String
            Dim übercode2 As String
            Dim übercode3 As String

            ' The shift is done on the text form: the padded binary string is sliced and re-joined
            ' rather than shifted with an operator.
            Dim num1 As Integer = Convert.ToInt32(Txt_入力1.Text, 16)
            Dim num1check As String = Convert.ToString(num1, 2).PadLeft(8, "0")

            ' Characters 1–7 (bits 6..0) move up one place and a '0' is appended as the new bit 0;
            ' the dropped character 0 (old bit 7) becomes the carry. Example: 0x81 = 10000001 →
            ' 00000010 = 2, C = 1.
            pre8Nbit = num1check.Substring(1, 7)
            pre1Nbit = num1check.Substring(0, 1)
            übercode = pre8Nbit & "0"

            übercode2 = Convert.ToInt32(übercode, 2)
            übercode3 = Hex(übercode2).PadLeft(2, "0")

            Txt_表示1_2進.Text = num1check
            Txt_表示3_2進.Text = übercode

            Txt_表示1_1016進.Text = CStr(num1)
            ' Middle column: decimal operand and result, e.g. 129 and 2.
            Txt_表示3_1016進.Text = übercode2

            Txt_結果.Text = übercode3

            Txt_N.Text = übercode.Substring(0, 1)

            ' übercode2 is declared String, so it holds the decimal text of the result. Hex and
            ' this = 0 test turn it back into a number through VB's implicit conversions, which
            ' compiles only with Option Strict off.
            If übercode2 = 0 Then
                Txt_Z.Text = 1
            Else
                Txt_Z.Text = 0
            End If

            ' C takes the bit shifted out of the top.
            Txt_C.Text = pre1Nbit

        Else

            Dim pre8Nbit As String
            Dim pre1Nbit As String
            Dim übercode As String
            Dim übercode2 As String
            Dim übercode21 As String
            Dim übercode31 As String

            ' Decimal branch: the variable roles swap. übercode2 holds the shifted binary string,
            ' and übercode holds the decimal text of its value.
            Dim num1 As Integer = Convert.ToInt32(Txt_入力1.Text)

            If num1 > 255 Then
                MsgBox("入力は255までです。", MsgBoxStyle.Exclamation, "エラー")
                Exit Sub
            End If

            Dim num1check As String = Convert.ToString(num1, 2).PadLeft(8, "0")

            ' Example: 192 = 11000000 → 10000000 = 128, so N = 1 and C = 1.
            pre8Nbit = num1check.Substring(1, 7)
            pre1Nbit = num1check.Substring(0, 1)
            übercode2 = pre8Nbit & "0"

            übercode = Convert.ToInt32(übercode2, 2)

            übercode21 = Hex(num1).PadLeft(2, "0")
            übercode31 = Hex(übercode).PadLeft(2, "0")

            Txt_表示1_2進.Text = num1check
            Txt_表示3_2進.Text = übercode2

            Txt_表示1_1016進.Text = übercode21
            Txt_表示3_1016進.Text = übercode31

            Txt_結果.Text = übercode

            ' N comes from the new bit 7, which was bit 6 of the input.
            Txt_N.Text = übercode2.Substring(0, 1)

            If übercode = 0 Then
                Txt_Z.Text = 1
            Else
                Txt_Z.Text = 0
            End If

            Txt_C.Text = pre1Nbit

        End If

    End Sub

    '右シフト
    Public Sub 右シフト()

        If Txt_入力1.Text = "" Then
            MsgBox("入力されていません。", MsgBoxStyle.Exclamation, "エラー")
            Exit Sub
        End If

        If RB_入力_16進数.Checked = True Then

            Dim num1 As Integer = Convert.ToInt32(Txt_入力1.Text, 16)
            Dim num1check As String = Convert.ToString(num1, 2).PadLeft(8, "0")
            ' Bit 0 (the last character) is the bit shifted out and becomes C. Characters 0–6 move
            ' down one place behind a leading '0'.
            Dim afterflagNbit As String = num1check.Substring(7, 1)
            Dim copybitNbit As String = num1check.Substring(0, 7)
            ' Because a '0' is always prefixed, bit 7 of the result, and therefore N, is always 0.
            ' Example: 0x81 = 10000001 → 01000000 = 0x40, C = 1.
            Dim übercode As String = "0" & copybitNbit
            Dim übercode2 As String = CStr(Convert.ToInt32(übercode, 2))
            ' Hex receives the decimal text in übercode2 and converts it implicitly; 64 gives
            ' "40".
            Dim übercode3 As String = Hex(übercode2).PadLeft(2, "0")

            Txt_表示1_2進.Text = num1check
            Txt_表示3_2進.Text = übercode

            Txt_表示1_1016進.Text = CStr(num1)
            Txt_表示3_1016進.Text = CStr(übercode2)

            Txt_結果.Text = CStr(übercode3)

            Txt_N.Text = übercode.Substring(0, 1)

            If übercode2 = 0 Then
                Txt_Z.Text = 1
            Else
                Txt_Z.Text = 0
            End If

            Txt_C.Text = afterflagNbit

        Else

            Dim num1 As Integer = Convert.ToInt32(Txt_入力1.Text)

            If num1 > 255 Then
                MsgBox("入力は255までです。", MsgBoxStyle.Exclamation, "エラー")
                Exit Sub
            End If

            ' Decimal example: 1 = 00000001 → 00000000, so Z = 1 and C = 1.
            Dim num1check As String = Convert.ToString(num1, 2).PadLeft(8, "0")
            Dim afterflagNbit As String = num1check.Substring(7, 1)
            Dim copybitNbit As String = num1check.Substring(0, 7)
            Dim übercode As String = "0" & copybitNbit
            Dim übercode2 As String = Convert.ToInt32(übercode, 2)
            Dim übercode31 As String = Hex(num1).PadLeft(2, "0")
            Dim übercode3 As String = Hex(übercode2).PadLeft(2, "0")

            Txt_表示1_2進.Text = num1check
            Txt_表示3_2進.Text = übercode

            Txt_表示1_1016進.Text = übercode31
            Txt_表示3_1016進.Text = übercode3

            Txt_結果.Text = CStr(übercode2)

            Txt_N.Text = übercode.Substring(0, 1)

            If übercode2 = 0 Then
                Txt_Z.Text = 1
            Else
                Txt_Z.Text = 0
            End If

            Txt_C.Text = afterflagNbit

        End If

    End Sub

    '左ローテート
    Public Sub 左ローテート()

        If Txt_入力1.Text = "" Then
            MsgBox("入力されていません。", MsgBoxStyle.Exclamation, "エラー")
            Exit Sub
        End If

        If RB_入力_16進数.Checked = True Then

            Dim num1 As Integer = Convert.ToInt32(Txt_入力1.Text, 16)
            Dim num1check As String = Convert.ToString(num1, 2).PadLeft(8, "0")
            ' Rotation is also done on the string: bits 6..0 move up, and the old bit 7 wraps
            ' round to bit 0 while also being copied to C. The wrapped-in bit comes from the
            ' operand itself, not from Txt_C or the carry radio buttons.
            Dim Nbit As String = num1check.Substring(1, 7)
            Dim flagNbit As String = num1check.Substring(0, 1)
            ' Example: 0x81 = 10000001 → 00000011 = 3, C = 1. 0x40 → 0x80 gives N = 1, C = 0.
            Dim übercode As String = Nbit & flagNbit
            Dim übercode2 As String = CStr(Convert.ToInt32(übercode, 2))
            Dim übercode3 As String = Hex(übercode2).PadLeft(2, "0")

            Txt_表示1_2進.Text = num1check
            Txt_表示3_2進.Text = übercode

            Txt_表示1_1016進.Text = CStr(num1)
            Txt_表示3_1016進.Text = CStr(übercode2)

            Txt_結果.Text = CStr(übercode3)

            Txt_N.Text = übercode.Substring(0, 1)

            If übercode2 = 0 Then
                Txt_Z.Text = 1
            Else
                Txt_Z.Text = 0
            End If

            Txt_C.Text = flagNbit

        Else

            Dim num1 As Integer = Convert.ToInt32(Txt_入力1.Text)

            If num1 > 255 Then
                MsgBox("入力は255までです。", MsgBoxStyle.Exclamation, "エラー")
                Exit Sub
            End If

            Dim num1check As String = Convert.ToString(num1, 2).PadLeft(8, "0")
            Dim Nbit As String = num1check.Substring(1, 7)
            Dim flagNbit As String = num1check.Substring(0, 1)
            ' Decimal example: 128 = 10000000 → 00000001 = 1, C = 1, Z = 0. Only 0 rotates to 0,
            ' so Z is 1 only for input 0.
            Dim übercode As String = Nbit & flagNbit
            Dim übercode2 As String = Convert.ToInt32(übercode, 2)
            Dim übercode31 As String = Hex(num1).PadLeft(2, "0")
            Dim übercode3 As String = Hex(übercode2).PadLeft(2, "0")

            Txt_表示1_2進.Text = num1check
            Txt_表示3_2進.Text = übercode

            Txt_表示1_1016進.Text = übercode31
            Txt_表示3_1016進.Text = übercode3

            Txt_結果.Text = CStr(übercode2)

            Txt_N.Text = übercode.Substring(0, 1)

            If übercode2 = 0 Then
                Txt_Z.Text = 1
            Else
                Txt_Z.Text = 0
            End If

            Txt_C.Text = flagNbit

        End If

    End Sub

    '右ローテート
    Public Sub 右ローテート()

        If Txt_入力1.Text = "" Then
            MsgBox("入力されていません。", MsgBoxStyle.Exclamation, "エラー")
            Exit Sub
        End If

        If RB_入力_16進数.Checked = True Then

            Dim num1 As Integer = Convert.ToInt32(Txt_入力1.Text, 16)
            Dim num1check As String = Convert.ToString(num1, 2).PadLeft(8, "0")
            ' Bit 0 wraps round to bit 7 and is also copied to C.
            Dim flagNbit As String = num1check.Substring(7, 1)
            Dim Nbit As String = num1check.Substring(0, 7)
            ' Example: 0x81 = 10000001 → 11000000 = 0xC0, N = 1, C = 1. 0x02 → 0x01 with C = 0.
            Dim übercode As String = flagNbit & Nbit
            Dim übercode2 As String = CStr(Convert.ToInt32(übercode, 2))
            Dim übercode3 As String = Hex(übercode2).PadLeft(2, "0")

            Txt_表示1_2進.Text = num1check
            Txt_表示3_2進.Text = übercode

            Txt_表示1_1016進.Text = CStr(num1)
            Txt_表示3_1016進.Text = CStr(übercode2)

            Txt_結果.Text = CStr(übercode3)

            Txt_N.Text = übercode.Substring(0, 1)

            If übercode2 = 0 Then
                Txt_Z.Text = 1
            Else
                Txt_Z.Text = 0
            End If

            Txt_C.Text = flagNbit

        Else

            Dim num1 As Integer = Convert.ToInt32(Txt_入力1.Text)

            If num1 > 255 Then
                MsgBox("入力は255までです。", MsgBoxStyle.Exclamation, "エラー")
                Exit Sub
            End If

            Dim num1check As String = Convert.ToString(num1, 2).PadLeft(8, "0")
            Dim flagNbit As String = num1check.Substring(7, 1)
            Dim copybitNbit As String = num1check.Substring(0, 7)
            ' Decimal example: 3 = 00000011 → 10000001 = 129, shown as "81" in the middle column.
            Dim übercode As String = flagNbit & copybitNbit
            Dim übercode2 As String = Convert.ToInt32(übercode, 2)
            Dim übercode31 As String = Hex(num1).PadLeft(2, "0")
            Dim übercode3 As String = Hex(übercode2).PadLeft(2, "0")

            Txt_表示1_2進.Text = num1check
            Txt_表示3_2進.Text = übercode

            Txt_表示1_1016進.Text = übercode31
            Txt_表示3_1016進.Text = übercode3

            Txt_結果.Text = CStr(übercode2)

            Txt_N.Text = übercode.Substring(0, 1)

            If übercode2 = 0 Then
                Txt_Z.Text = 1
            Else
                Txt_Z.Text = 0
            End If

            Txt_C.Text = flagNbit

        End If

    End Sub

    '加算
    Public Sub 加算()

        If Txt_入力1.Text = "" Or Txt_入力2.Text = "" Then
            MsgBox("入力されていません。", MsgBoxStyle.Exclamation, "エラー")
            Exit Sub
        End If

        If RB_入力_16進数.Checked = True Then

            Dim ueflag As Integer

            ' The carry group supplies the carry-in: RB_キャリーなし adds 0 and any other choice adds 1.
            ' The ADC handler enables this group, while most other operation handlers disable it
            ' and check RB_キャリーなし.
            If RB_キャリーなし.Checked = True Then
                ueflag = 0
            Else
                ueflag = 1
            End If

            Dim num1 As Integer = Convert.ToInt32(Txt_入力1.Text, 16)
            Dim num2 As Integer = Convert.ToInt32(Txt_入力2.Text, 16)
            ' The sum can reach 255 + 255 + 1 = 511. It is kept unwrapped here for the carry test
            ' and reduced to a byte below.
            Dim übercode As Integer = num1 + num2 + ueflag
            Dim übercode2 As Integer = 0
            Dim num1check As String
            Dim num2check As String
            Dim übercodecheck As String
            Dim übercode3 As String

            ' The byte is obtained by subtracting 256 once, which covers the whole 256–511 range:
            ' 0xFF + 0x01 + 0 = 256 → 0, and 0xFF + 0xFF + 1 = 511 → 255.
            If übercode = 256 Then
                übercode2 = 0
            ElseIf übercode > 256 Then
                übercode2 = übercode - 256
            Else
                übercode2 = übercode
            End If

            num1check = Convert.ToString(num1, 2).PadLeft(8, "0")
            num2check = Convert.ToString(num2, 2).PadLeft(8, "0")
            übercodecheck = Convert.ToString(übercode2, 2).PadLeft(8, "0")

            übercode3 = Hex(übercode2).PadLeft(2, "0")

            Txt_表示1_2進.Text = num1check
            Txt_表示2_2進.Text = num2check
            Txt_表示3_2進.Text = übercodecheck

            Txt_表示1_1016進.Text = CStr(num1)
            Txt_表示2_1016進.Text = CStr(num2)
            Txt_表示3_1016進.Text = CStr(übercode2)

            Txt_結果.Text = übercode3

            Txt_N.Text = übercodecheck.Substring(0, 1)

            ' V is set when the first operand lies in 1–127 and the wrapped result has bit 7 set;
            ' the second operand is not examined. Example: 0x50 + 0x50 = 0xA0 → N = 1, V = 1, C =
            ' 0.
            If num1 >= 1 And num1 <= 127 And übercode2 >= 128 Then
                Txt_V.Text = 1
            Else
                Txt_V.Text = 0
            End If

            If übercode2 = 0 Then
                Txt_Z.Text = 1
            Else
                Txt_Z.Text = 0
            End If

            ' C uses the unwrapped sum: 256 or more means a carry out of bit 7. For example, 0xFF
            ' + 0x01 gives result 0, Z = 1, C = 1.
            If übercode >= 256 Then
                Txt_C.Text = 1
            Else
                Txt_C.Text = 0
            End If

        Else

            Dim ueflag As Integer
            Dim num1 As Integer = Convert.ToInt32(Txt_入力1.Text)
            Dim übercode3 As String
            Dim num2 As Integer = Convert.ToInt32(Txt_入力2.Text)
            Dim übercode2 As Integer = 0

            ' The range check runs before the sum, so the 511 maximum holds in this branch too.
            If num1 > 255 Or num2 > 255 Then
                MsgBox("入力は255までです。", MsgBoxStyle.Exclamation, "エラー")
                Exit Sub
            End If

            If RB_キャリーなし.Checked = True Then
                ueflag = 0
            Else
                ueflag = 1
            End If

            Dim übercode As Integer = num1 + num2 + ueflag

            If übercode = 256 Then
                übercode2 = 0
            ElseIf übercode > 256 Then
                übercode2 = übercode - 256
            Else
                übercode2 = übercode
            End If

            Dim num1check As String = Convert.ToString(num1, 2).PadLeft(8, "0")
            Dim num2check As String = Convert.ToString(num2, 2).PadLeft(8, "0")
            Dim übercodecheck As String = Convert.ToString(übercode2, 2).PadLeft(8, "0")

            ' The naming differs here: übercode31 holds the first operand's hex text, übercode3
            ' the second's and übercode32 the result's.
            Dim übercode31 As String = Hex(num1).PadLeft(2, "0")
            übercode3 = Hex(num2).PadLeft(2, "0")
            Dim übercode32 As String = Hex(übercode2).PadLeft(2, "0")

            Txt_表示1_2進.Text = num1check
            Txt_表示2_2進.Text = num2check
            Txt_表示3_2進.Text = übercodecheck

            Txt_表示1_1016進.Text = übercode31
            Txt_表示2_1016進.Text = übercode3
            Txt_表示3_1016進.Text = übercode32

            ' Decimal example: 200 + 100 + 0 = 300 → 44 ("2C"), C = 1. V = 0 because 200 is
            ' outside 1–127.
            Txt_結果.Text = CStr(übercode2)

            Txt_N.Text = übercodecheck.Substring(0, 1)

            If num1 >= 1 And num1 <= 127 And übercode2 >= 128 Then
                Txt_V.Text = 1
            Else
                Txt_V.Text = 0
            End If

            If übercode2 = 0 Then
                Txt_Z.Text = 1
            Else
                Txt_Z.Text = 0
            End If

            If übercode >= 256 Then
                Txt_C.Text = 1
            Else
                Txt_C.Text = 0
            End If

        End If

    End Sub

    '減算
    Public Sub 減算()

        If Txt_入力1.Text = "" Or Txt_入力2.Text = "" Then
            MsgBox("入力されていません。", MsgBoxStyle.Exclamation, "エラー")
            Exit Sub
        End If

        If RB_入力_16進数.Checked = True Then

            Dim Flagbitnum As Integer
            Dim su1 As Integer = Convert.ToInt32(Txt_入力1.Text, 16)
            Dim su2 As Integer = Convert.ToInt32(Txt_入力2.Text, 16)
            Dim übercode2 As Integer
            Dim num1check As String
            Dim num2check As String
            Dim übercodecheck As String
            Dim übercode3 As String

            ' The borrow is the inverse of the carry choice: RB_キャリーなし subtracts an extra 1, and
            ' any other choice subtracts nothing. For CMP the radio handler checks RB_キャリーあり and
            ' disables the group, so a compare uses a borrow of 0.
            If RB_キャリーなし.Checked = True Then
                Flagbitnum = 1
            Else
                Flagbitnum = 0
            End If

            ' Subtraction is done by cases instead of masking. Equal values give 0; a negative
            ' difference is wrapped by adding it to 256; otherwise the plain difference is used.
            ' Example with borrow 0: 0x10 − 0x20 → 256 − 16 = 240 = 0xF0, N = 1.
            If su1 = su2 + Flagbitnum Then
                übercode2 = 0
            ElseIf su1 < su2 + Flagbitnum Then
                übercode2 = 256 - ((su2 + Flagbitnum) - su1)
            Else
                übercode2 = su1 - (su2 + Flagbitnum)
            End If

            num1check = Convert.ToString(su1, 2).PadLeft(8, "0")
            num2check = Convert.ToString(su2, 2).PadLeft(8, "0")
            übercodecheck = Convert.ToString(übercode2, 2).PadLeft(8, "0")
            übercode3 = Hex(übercode2).PadLeft(2, "0")

            Txt_表示1_2進.Text = num1check
            Txt_表示2_2進.Text = num2check
            Txt_表示3_2進.Text = übercodecheck

            Txt_表示1_1016進.Text = CStr(su1)
            Txt_表示2_1016進.Text = CStr(su2)
            Txt_表示3_1016進.Text = CStr(übercode2)

            Txt_結果.Text = übercode3

            Txt_N.Text = übercodecheck.Substring(0, 1)


            ' V is computed only for SBC: it is 1 when the first operand has bit 7 set (≥ 128) and
            ' the result falls in 1–127, while CMP shows '-'. Example: 0x80 − 0x01 with borrow 0
            ' gives 0x7F, V = 1.
            If RB_SBC.Checked = True Then
                If su1 >= 128 And übercode2 >= 1 And übercode2 <= 127 Then
                    Txt_V.Text = 1
                Else
                    Txt_V.Text = 0
                End If
            Else
                Txt_V.Text = "-"
            End If

            If übercode2 = 0 Then
                Txt_Z.Text = 1
            Else
                Txt_Z.Text = 0
            End If


            ' C is 1 when no borrow was needed, i.e. when the first operand is at least the
            ' subtrahend plus the borrow. 0x20 − 0x10 gives C = 1, 0x10 − 0x20 gives C = 0, and
            ' equal values give C = 1 with Z = 1.
            If su1 < (su2 + Flagbitnum) Then
                Txt_C.Text = 0
            Else
                Txt_C.Text = 1
            End If

        Else

            Dim Flagbitnum As Integer
            Dim su1 As Integer = Convert.ToInt32(Txt_入力1.Text)
            Dim su2 As Integer = Convert.ToInt32(Txt_入力2.Text)

            If su1 > 255 Or su2 > 255 Then
                MsgBox("入力は255までです。", MsgBoxStyle.Exclamation, "エラー")
                Exit Sub
            End If

            If RB_キャリーなし.Checked = True Then
                Flagbitnum = 1
            Else
                Flagbitnum = 0
            End If

            Dim übercode2 As Integer
            ' Decimal example: 5 − 5 with RB_キャリーなし checked compares 5 with 6, so the result is
            ' 256 − 1 = 255 and C = 0.
            If su1 = su2 + Flagbitnum Then
                übercode2 = 0
            ElseIf su1 < su2 + Flagbitnum Then
                übercode2 = 256 - ((su2 + Flagbitnum) - su1)
            Else
                übercode2 = su1 - (su2 + Flagbitnum)
            End If


            Dim num1check As String = Convert.ToString(su1, 2).PadLeft(8, "0")
            Dim num2check As String = Convert.ToString(su2, 2).PadLeft(8, "0")
            Dim übercodecheck As String = Convert.ToString(übercode2, 2).PadLeft(8, "0")

            ' The operands and the result go to the middle column in hex here, while Txt_結果 shows
            ' decimal.
            Dim übercode3 As String = Hex(su1).PadLeft(2, "0")
            Dim übercode4 As String = Hex(su2).PadLeft(2, "0")
            Dim übercode5 As String = Hex(übercode2).PadLeft(2, "0")

            Txt_表示1_2進.Text = num1check
            Txt_表示2_2進.Text = num2check
            Txt_表示3_2進.Text = übercodecheck

            Txt_表示1_1016進.Text = übercode3
            Txt_表示2_1016進.Text = übercode4
            Txt_表示3_1016進.Text = übercode5

            Txt_結果.Text = CStr(übercode2)

            Txt_N.Text = übercodecheck.Substring(0, 1)


            If RB_SBC.Checked = True Then
                If su1 >= 128 And übercode2 >= 1 And übercode2 <= 127 Then
                    Txt_V.Text = 1
                Else
                    Txt_V.Text = 0
                End If
            Else
                Txt_V.Text = "-"
            End If

            If übercode2 = 0 Then
                Txt_Z.Text = 1
            Else
                Txt_Z.Text = 0
            End If

            If su1 < (su2 + Flagbitnum) Then
                Txt_C.Text = 0
            Else
                Txt_C.Text = 1
            End If

        End If

    End Sub

    'ビット
    Public Sub bit()

        If Txt_入力1.Text = "" Or Txt_入力2.Text = "" Then
            MsgBox("入力されていません。", MsgBoxStyle.Exclamation, "エラー")
            Exit Sub
        End If

        If RB_入力_16進数.Checked = True Then

            Dim num1 As Integer = Convert.ToInt32(Txt_入力1.Text, 16)
            Dim num2 As Integer = Convert.ToInt32(Txt_入力2.Text, 16)
            Dim maeNbit As String
            Dim übercode As String
            Dim i As Integer
            Dim mae2Nbit As String
            Dim übercode2 As String

            ' The AND result feeds only Z and the displayed result. Unlike アンドand, N and V are
            ' taken from the second operand itself.
            i = num1 And num2

            maeNbit = Convert.ToString(num1, 2).PadLeft(8, "0")
            mae2Nbit = Convert.ToString(num2, 2).PadLeft(8, "0")
            übercode = Convert.ToString(i, 2).PadLeft(8, "0")
            übercode2 = Hex(i).PadLeft(2, "0")

            Txt_表示1_2進.Text = maeNbit
            Txt_表示2_2進.Text = mae2Nbit
            Txt_表示3_2進.Text = übercode

            Txt_表示1_1016進.Text = CStr(num1)
            Txt_表示2_1016進.Text = CStr(num2)
            Txt_表示3_1016進.Text = CStr(i)

            Txt_結果.Text = übercode2

            ' N and V copy bits 7 and 6 of the second operand's padded binary string. Example:
            ' first 0x0F, second 0xC0 → AND = 0, Z = 1, N = 1, V = 1.
            Txt_N.Text = mae2Nbit.Substring(0, 1)
            Txt_V.Text = mae2Nbit.Substring(1, 1)

            ' Z is the only flag derived from the AND. C is not written by this method and keeps
            ' the '-' from the clear that runs when BIT is selected.
            If i = 0 Then
                Txt_Z.Text = 1
            Else
                Txt_Z.Text = 0
            End If


        Else

            Dim num1 As Integer = Convert.ToInt32(Txt_入力1.Text)
            Dim num2 As Integer = Convert.ToInt32(Txt_入力2.Text)
            Dim maeNbit As String
            Dim übercode As String
            Dim i As Integer
            Dim mae2Nbit As String
            Dim übercode2 As String

            If num1 > 255 Or num2 > 255 Then
                MsgBox("入力は255までです。", MsgBoxStyle.Exclamation, "エラー")
                Exit Sub
            End If

            maeNbit = Convert.ToString(num1, 2).PadLeft(8, "0")
            mae2Nbit = Convert.ToString(num2, 2).PadLeft(8, "0")

            ' Decimal example: 12 And 3 = 0, so Z = 1. N and V are read from 3 = 00000011 and are
            ' both 0.
            i = num1 And num2

            übercode = Convert.ToString(i, 2).PadLeft(8, "0")

            Dim übercode2_8 As String = Hex(num1).PadLeft(2, "0")
            Dim übercode2_16 As String = Hex(num2).PadLeft(2, "0")
            übercode2 = Hex(i).PadLeft(2, "0")

            Txt_表示1_2進.Text = maeNbit
            Txt_表示2_2進.Text = mae2Nbit
            Txt_表示3_2進.Text = übercode

            Txt_表示1_1016進.Text = übercode2_8
            Txt_表示2_1016進.Text = übercode2_16
            Txt_表示3_1016進.Text = übercode2

            Txt_結果.Text = i

            Txt_N.Text = mae2Nbit.Substring(0, 1)
            Txt_V.Text = mae2Nbit.Substring(1, 1)

            If i = 0 Then
                Txt_Z.Text = 1
            Else
                Txt_Z.Text = 0
            End If

        End If

    End Sub

    '加算減算
    Public Sub 加算減算()

        If Txt_入力1.Text = "" Or Txt_入力2.Text = "" Then
            MsgBox("入力されていません。", MsgBoxStyle.Exclamation, "エラー")
            Exit Sub
        End If

        If RB_入力_16進数.Checked = True Then

            ' Plain addition or subtraction with no flags. The result is masked to 8 bits when
            ' RB_8bit is checked and to 16 bits otherwise, and the mask also turns a negative
            ' difference into its two's-complement form.
            Dim num1 As Integer = Convert.ToInt32(Txt_入力1.Text, 16)
            Dim num2 As Integer = Convert.ToInt32(Txt_入力2.Text, 16)

            Dim übercode As Integer
            Dim übercode2 As String

            ' Example, 8 bits: 0x05 − 0x07 = −2, And &HFF = 254 ("FE"). With 16 bits, −2 And
            ' &HFFFF = 65534 ("FFFE").
            If RB_8bit.Checked = True Then

                If RB_加算.Checked = True Then
                    übercode = (num1 + num2) And &HFF
                Else
                    übercode = (num1 - num2) And &HFF
                End If

                übercode2 = Hex(übercode).PadLeft(2, "0")

            Else

                ' In 16-bit mode the hex result is padded to four digits: 0xFFFF + 0x0001 =
                ' 0x10000, And &HFFFF = 0 ("0000").
                If RB_加算.Checked = True Then
                    übercode = (num1 + num2) And &HFFFF
                Else
                    übercode = (num1 - num2) And &HFFFF
                End If

                übercode2 = Hex(übercode).PadLeft(4, "0")

            End If


            ' No binary column or flags are written here, so those boxes keep what the last clear
            ' left in them.
            Txt_表示1_1016進.Text = CStr(num1)
            Txt_表示2_1016進.Text = CStr(num2)
            Txt_表示3_1016進.Text = CStr(übercode)

            Txt_結果.Text = übercode2

        Else


            Dim num1 As Integer = Convert.ToInt32(Txt_入力1.Text)
            Dim num2 As Integer = Convert.ToInt32(Txt_入力2.Text)

            ' The decimal limit follows the width: 255 for 8 bits and 65535 for 16 bits, since
            ' MaxLength 3 or 5 still admits larger numbers.
            If RB_8bit.Checked = True Then
                If num1 > 255 Or num2 > 255 Then
                    MsgBox("入力は255までです。", MsgBoxStyle.Exclamation, "エラー")
                    Exit Sub
                End If
            Else
                If num1 > 65535 Or num2 > 65535 Then
                    MsgBox("入力は65535までです。", MsgBoxStyle.Exclamation, "エラー")
                    Exit Sub
                End If
            End If

            Dim übercode As Integer
            Dim übercode2 As String
            Dim übercode3 As String
            Dim übercode4 As String

            If RB_8bit.Checked = True Then

                If RB_加算.Checked = True Then
                    übercode = (num1 + num2) And &HFF
                Else
                    übercode = (num1 - num2) And &HFF
                End If

                übercode2 = Hex(num1).PadLeft(2, "0")
                übercode3 = Hex(num2).PadLeft(2, "0")
                übercode4 = Hex(übercode And &HFF).PadLeft(2, "0")

            Else

                ' Decimal example, 16 bits: 1000 − 2000 = −1000, And &HFFFF = 64536, middle column
                ' "FC18".
                If RB_加算.Checked = True Then
                    übercode = (num1 + num2) And &HFFFF
                Else
                    übercode = (num1 - num2) And &HFFFF
                End If

                übercode2 = Hex(num1).PadLeft(4, "0")
                übercode3 = Hex(num2).PadLeft(4, "0")
                übercode4 = Hex(übercode And &HFFFF).PadLeft(4, "0")

            End If


            Txt_表示1_1016進.Text = übercode2
            Txt_表示2_1016進.Text = übercode3
            Txt_表示3_1016進.Text = übercode4

            ' Txt_結果 shows the masked value in decimal, which is never negative.
            Txt_結果.Text = CStr(übercode)

        End If

    End Sub

    ''' <summary>
    ''' Restores the empty state: input, result and display boxes are emptied and every flag shows
    ''' '-'. The radio handlers call it through PerformClick, so it also runs on each operation or
    ''' number-base change.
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
        Txt_N.Text = "-"
        Txt_V.Text = "-"
        Txt_Z.Text = "-"
        Txt_C.Text = "-"
    End Sub

    ''' <summary>
    ''' Filters the characters typed into both input boxes according to the current base. Setting
    ''' e.Handled = True discards the key, so it never reaches the text.
    ''' </summary>
    Private Sub TextBox_任意データ_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_入力1.KeyPress, Txt_入力2.KeyPress

        If RB_入力_16進数.Checked = True Then

            ' Anything outside 0–9 that is not one of A–F, a–f or backspace is rejected.
            ' Lower-case letters can be accepted because Convert.ToInt32 with base 16 parses
            ' either case.
            If (e.KeyChar < "0"c Or "9"c < e.KeyChar) And
                e.KeyChar <> "A"c And
                e.KeyChar <> "a"c And
                e.KeyChar <> "B"c And
                e.KeyChar <> "b"c And
                e.KeyChar <> "C"c And
                e.KeyChar <> "c"c And
                e.KeyChar <> "D"c And
                e.KeyChar <> "d"c And
                e.KeyChar <> "E"c And
                e.KeyChar <> "e"c And
                e.KeyChar <> "F"c And
                e.KeyChar <> "f"c And
                e.KeyChar <> vbBack Then
                '押されたキーが 0～9、A～Fでない場合は、イベントをキャンセルする
                e.Handled = True
            End If

        Else

            ' Decimal mode admits only digits and backspace, so a minus sign cannot be typed and
            ' the operands are non-negative.
            If (e.KeyChar < "0"c Or "9"c < e.KeyChar) And
                e.KeyChar <> vbBack Then
                '押されたキーが 0～9でない場合は、イベントをキャンセルする
                e.Handled = True
            End If

        End If

    End Sub

    'and
    Private Sub RB_and_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_AND.CheckedChanged
        ' Layout for a two-operand logical operation: the second operand and all result boxes are
        ' visible, the carry group is disabled with RB_キャリーなし checked, the A/M labels are hidden,
        ' and the width group is disabled. CheckedChanged also fires when RB_AND loses its check,
        ' so this code runs on leaving AND as well.
        Lbl_演算名.Text = "AND"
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
        ' Checking RB_8bit raises RB_8bit_CheckedChanged if it was not already checked, which
        ' shortens MaxLength to the 8-bit size. The clear that follows empties the inputs either
        ' way.
        RB_8bit.Checked = True
        Btn_クリア.PerformClick()
    End Sub

    'or
    Private Sub RB_OR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_ORA.CheckedChanged
        ' Same layout as AND with the operator label changed.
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

    'xor
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_EOR.CheckedChanged
        ' Same layout as AND and OR; only the label differs.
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

    '左シフト
    Private Sub RB_左シフト_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_ASL.CheckedChanged
        Lbl_演算名.Text = "　左シフト→"
        Lbl_イコール.Visible = True
        ' Single-operand layout: the second input, its display boxes and the equals label are
        ' hidden, matching 左シフト, which reads only Txt_入力1.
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

    '右シフト
    Private Sub RB_右シフト_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_LSR.CheckedChanged
        ' Same single-operand layout as the left shift, differing only in the label.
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

    '左ローテート
    Private Sub RB_左ローテート_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_ROL.CheckedChanged
        ' Same single-operand layout as the shifts, with the rotate label.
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

    '右ローテート
    Private Sub RB_右ローテート_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_ROR.CheckedChanged
        ' Same single-operand layout as the other shift and rotate operations.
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

    '加算
    Private Sub RB_加算_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_ADC.CheckedChanged
        Lbl_演算名.Text = " +"
        Lbl_イコール.Visible = True
        Txt_入力2.Visible = True
        Txt_表示2_2進.Visible = True
        Txt_表示2_1016進.Visible = True
        Lbl_イコール.Visible = True
        ' Here the carry group is enabled. This handler does not set either carry button itself.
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

    '減算
    Private Sub RB_減算_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_SBC.CheckedChanged, RB_CMP.CheckedChanged
        ' Shared by SBC and CMP, and the branch below tests RB_SBC to tell them apart. Because
        ' CheckedChanged also fires on unchecking, it runs when leaving either operation.
        Lbl_演算名.Text = " -"
        Txt_入力2.Visible = True
        Txt_表示2_2進.Visible = True
        Txt_表示2_1016進.Visible = True
        Lbl_イコール.Visible = True

        ' SBC shows the result and lets the user choose the carry. CMP hides the result boxes and
        ' the equals sign, leaving the flags as its output, and checks RB_キャリーあり so that 減算
        ' subtracts with no extra borrow.
        If RB_SBC.Checked = True Then
            GpBox_キャリー.Enabled = True
            Txt_結果.Visible = True
            Txt_表示3_2進.Visible = True
            Txt_表示3_1016進.Visible = True
            Lbl_イコール.Visible = True
        Else
            GpBox_キャリー.Enabled = False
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

    'BIT
    Private Sub RB_BIT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_BIT.CheckedChanged
        ' BIT reuses the AND label and shows the A and M labels, which only this handler makes
        ' visible.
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

    '加算減算
    Private Sub RB_加算減算_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_加算.CheckedChanged, RB_減算.CheckedChanged

        ' Sets MaxLength for the current base and width before the layout: 2 or 4 hex digits, 3 or
        ' 5 decimal digits.
        If RB_入力_16進数.Checked = True Then
            If RB_8bit.Checked = True Then
                Txt_入力1.MaxLength = 2
                Txt_入力2.MaxLength = 2
            Else
                Txt_入力1.MaxLength = 4
                Txt_入力2.MaxLength = 4
            End If
        Else
            If RB_8bit.Checked = True Then
                Txt_入力1.MaxLength = 3
                Txt_入力2.MaxLength = 3
            Else
                Txt_入力1.MaxLength = 5
                Txt_入力2.MaxLength = 5
            End If
        End If

        ' One handler serves both buttons, and the label follows whether RB_加算 is checked at the
        ' moment it runs.
        If RB_加算.Checked = True Then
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
        ' Unlike the other operation handlers, the clear runs before the width group is enabled,
        ' and RB_8bit is checked last, which resets the width to 8 bits each time this operation
        ' is chosen.
        Btn_クリア.PerformClick()
        ' This is the only handler here that enables the width group; every other operation
        ' handler disables it and checks RB_8bit.
        GBox_BIT.Enabled = True
        RB_8bit.Checked = True
    End Sub

    '16進数を入力する場合
    Private Sub RB_入力_16進数_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_入力_16進数.CheckedChanged
        ' Hex input: 2 digits cover up to FF and 4 digits up to FFFF.
        If RB_8bit.Checked = True Then
            Txt_入力1.MaxLength = 2
            Txt_入力2.MaxLength = 2
        Else
            Txt_入力1.MaxLength = 4
            Txt_入力2.MaxLength = 4
        End If
        Btn_クリア.PerformClick()
        ' The two base labels swap text to match the workers, which put the other base in the
        ' middle column.
        Lbl_1016進数_1.Text = "16進"
        Lbl_1016進数_2.Text = "10進"
    End Sub

    '10進数を入力する場合
    Private Sub RB_入力_10進数_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_入力_10進数.CheckedChanged
        ' Decimal input: 3 digits for values up to 255 and 5 digits for values up to 65535. The
        ' workers still range-check, because these lengths admit larger values.
        If RB_8bit.Checked = True Then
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
    ''' Runs on both checking and unchecking RB_8bit. Switching to 8 bits clears first, since values
    ''' typed for 16 bits could exceed the shorter limit. Switching away only widens MaxLength and
    ''' keeps the current inputs.
    ''' </summary>
    Private Sub RB_8bit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_8bit.CheckedChanged
        If RB_入力_16進数.Checked = True Then
            If RB_8bit.Checked = True Then
                Btn_クリア.PerformClick()
                Txt_入力1.MaxLength = 2
                Txt_入力2.MaxLength = 2
            Else
                Txt_入力1.MaxLength = 4
                Txt_入力2.MaxLength = 4
            End If
        Else
            If RB_8bit.Checked = True Then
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
