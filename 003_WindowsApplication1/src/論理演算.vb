''' <summary>
''' Takes one or two values typed in hexadecimal or decimal and applies the operation chosen by
''' radio button: AND, OR, XOR, shifts, rotates, add or subtract with carry, compare, bit test, or
''' masked 8/16-bit arithmetic. It writes the operands and result to shared text boxes in binary and
''' in the other base, and fills the N, V, D, Z and C flag boxes. The calculate button dispatches to
''' one method per operation, and each method validates, parses, computes and displays on its own.
''' The option handlers set visibility, MaxLength, carry and width choices, then empty every box
''' through the clear button. All state therefore lives in the form's controls.
''' </summary>
Public Class 論理演算

    '計算ボタンを押したときの処理
    Private Sub Btn_計算_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_計算.Click

        ' Any exception raised inside the chosen method stops that method and is reported here
        ' with one generic message. Examples are Convert.ToInt32 rejecting text it cannot parse,
        ' or integer division by zero in 加算減算.
        Try
            ' Only the first checked button in this chain is used. SBC and CMP share 減算, which
            ' tells them apart itself, and the four plain arithmetic buttons share 加算減算. If none
            ' is checked, nothing happens and no message is shown.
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
                ' The brackets are VB's escaped-identifier syntax; this calls the bit-test method
                ' defined below.
                [bit]()
            ElseIf Me.RB_加算.Checked OrElse Me.RB_減算.Checked OrElse Me.RB_乗算.Checked OrElse Me.RB_割算.Checked Then
                加算減算()
            End If

        Catch ex As Exception
            ' Style 16 is the critical-stop icon with an OK button; the validation messages in the
            ' operation methods use 48, the exclamation icon, instead.
            MsgBox("エラーが発生したため現在の作業を中止します。", 16, "エラー")

        End Try

    End Sub


    'アンドand処理
    Public Sub アンドand()

        '入力欄が空の場合
        If Txt_入力1.Text = "" OrElse Txt_入力2.Text = "" Then
            ' Both operands are required. An empty box exits before any parsing, so the displays
            ' keep whatever the last calculation or clear left in them.
            MsgBox("入力されていません。", 48, "エラー") : Exit Sub 'エラーメッセージ表示
        End If


        ' In hex mode no 0–255 bound is checked here. The value's size is limited only by the
        ' box's MaxLength, which the base and width handlers set to two hex digits for 8 bits.
        If RB_入力_16進数.Checked = True Then '16進数を選択時
            ' Convert.ToInt32 with base 16 accepts upper- or lower-case digits, matching the
            ' KeyPress filter, so "ca" and "CA" both give 202.
            Dim num1_x16 As Integer = Convert.ToInt32(Txt_入力1.Text, 16)       '入力１
            Dim num2_x16 As Integer = Convert.ToInt32(Txt_入力2.Text, 16)       '入力２
            Dim result_x16 As Integer = num1_x16 And num2_x16                   '計算処理
            ' PadLeft only lengthens: 0x0A becomes "1010" and then "00001010". A value above 255
            ' keeps all its digits, so its string is longer than eight characters.
            Dim num1_str As String = Convert.ToString(num1_x16, 2).PadLeft(8, "0"c)     '8桁表記にする
            Dim num2_str As String = Convert.ToString(num2_x16, 2).PadLeft(8, "0"c)     '8桁表記にする
            Dim result_str As String = Convert.ToString(result_x16, 2).PadLeft(8, "0"c) '8桁表記にする
            ' Hex returns upper-case digits with no prefix, and padding to two turns 10 into "0A".
            Dim result_hex As String = Hex(result_x16).PadLeft(2, "0"c)         '計算結果を１６進数に
            Txt_表示1_2進.Text = num1_str                                       '入力１を2進数で表示
            Txt_表示2_2進.Text = num2_str                                       '入力2を2進数で表示
            Txt_表示3_2進.Text = result_str                                     '結果を2進数で表示
            ' In hex mode the middle column shows decimal. Assigning the Integer to Text relies on
            ' VB's implicit number-to-string conversion.
            Txt_表示1_1016進.Text = num1_x16                                    '入力１を１０進数で表示
            Txt_表示2_1016進.Text = num2_x16                                    '入力２を１０進数で表示
            Txt_表示3_1016進.Text = result_x16                                  '結果を１０進数で表示
            Txt_結果.Text = result_hex                                          '結果表示
            ' N is the first character of the padded binary string, which is bit 7 when the result
            ' fits in eight bits. Example: 0xCA AND 0x0F = 0x0A, binary 00001010, so N=0 and Z=0.
            Txt_N.Text = result_str.Substring(0, 1)                             '結果の最上位bit
            ' Z is 1 only when every bit of the result is clear; for example, 0xF0 AND 0x0F = 0
            ' gives Z=1.
            If result_x16 = 0 Then Txt_Z.Text = 1 Else Txt_Z.Text = 0           'フラグ処理
            ' No carry is computed for the logical operations, so C is shown as "-".
            Txt_C.Text = "-"                                                    'フラグ処理
        Else                                            '10進数を選択時
            ' The KeyPress filter blocks a typed minus sign, so only the upper bound is tested
            ' below.
            Dim num1_x10 As Integer = Convert.ToInt32(Txt_入力1.Text)           '入力１
            Dim num2_x10 As Integer = Convert.ToInt32(Txt_入力2.Text)         '入力２
            ' Values above 255 are refused with a message before any display is touched.
            If num1_x10 > 255 OrElse num2_x10 > 255 Then
                MsgBox("入力は255までです。", 48, "エラー") : Exit Sub
            End If
            Dim num1_str As String = Convert.ToString(num1_x10, 2).PadLeft(8, "0"c)     '8桁表記にする
            Dim num2_str As String = Convert.ToString(num2_x10, 2).PadLeft(8, "0"c)     '8桁表記にする
            Dim result_x10 As Integer = num1_x10 And num2_x10                           '計算処理
            Dim result_str As String = Convert.ToString(result_x10, 2).PadLeft(8, "0"c) '8桁表記にする
            Dim num1_hex As String = Hex(num1_x10).PadLeft(2, "0"c)           '入力１を１６進数に
            Dim num2_hex As String = Hex(num2_x10).PadLeft(2, "0"c)           '入力２を１６進数に
            Dim result_hex As String = Hex(result_x10).PadLeft(2, "0"c)           '結果を１６進数に
            Txt_表示1_2進.Text = num1_str                                       '入力１を2進数で表示
            Txt_表示2_2進.Text = num2_str                                     '入力2を2進数で表示
            Txt_表示3_2進.Text = result_str                                     '結果を2進数で表示
            ' In decimal mode the columns swap roles: the middle column shows two-digit hex, while
            ' the main result box shows decimal.
            Txt_表示1_1016進.Text = num1_hex                                   '入力１を１６進数で表示
            Txt_表示2_1016進.Text = num2_hex                                 '入力２を１６進数で表示
            Txt_表示3_1016進.Text = result_hex                                 '結果を１６進数で表示
            Txt_結果.Text = result_x10                                        '計算結果を表示
            Txt_N.Text = result_str.Substring(0, 1)                             '結果の最上位bit
            If result_x10 = 0 Then Txt_Z.Text = 1 Else Txt_Z.Text = 0           'フラグ処理
            Txt_C.Text = "-"                                                    'キャリー処理
        End If

    End Sub

    'オーアールor処理
    Public Sub オーアールOR()                                 '入力欄が空の場合
        ' This method follows the same guard, parse, compute and display sequence as the AND
        ' method, and only the operator differs. A change to the display layout therefore has to
        ' be made in every operation method.
        If Txt_入力1.Text = "" OrElse Txt_入力2.Text = "" Then
            MsgBox("入力されていません。", 48, "エラー") : Exit Sub ' エラーメッセージ表示
        End If
        If RB_入力_16進数.Checked = True Then '16進数を選択時
            Dim num1_x16 As Integer = Convert.ToInt32(Txt_入力1.Text, 16)       '入力１
            Dim num2_x16 As Integer = Convert.ToInt32(Txt_入力2.Text, 16)       '入力２
            ' Or sets a bit if either operand has it. Example: 0x80 Or 0x01 = 0x81, binary
            ' 10000001, giving N=1 and Z=0.
            Dim result_x16 As Integer = num1_x16 Or num2_x16                   '計算処理
            Dim num1_str As String = Convert.ToString(num1_x16, 2).PadLeft(8, "0"c)     '8桁表記にする
            Dim num2_str As String = Convert.ToString(num2_x16, 2).PadLeft(8, "0"c)     '8桁表記にする
            Dim result_str As String = Convert.ToString(result_x16, 2).PadLeft(8, "0"c) '8桁表記にする
            Dim result_hex As String = Hex(result_x16).PadLeft(2, "0"c)         '計算結果を１６進数に
            Txt_表示1_2進.Text = num1_str                                       '入力１を2進数で表示
            Txt_表示2_2進.Text = num2_str                                     '入力2を2進数で表示
            Txt_表示3_2進.Text = result_str                                     '結果を2進数で表示
            Txt_表示1_1016進.Text = num1_x16                                   '入力１を１０進数で表示
            Txt_表示2_1016進.Text = num2_x16                                 '入力２を１０進数で表示
            Txt_表示3_1016進.Text = result_x16                                  '結果を１０進数で表示
            Txt_結果.Text = result_hex                                        '結果表示
            Txt_N.Text = result_str.Substring(0, 1)                             '結果の最上位bit
            ' Z can be 1 only when both inputs are zero, since Or never clears a bit.
            If result_x16 = 0 Then Txt_Z.Text = 1 Else Txt_Z.Text = 0           'フラグ処理
            Txt_C.Text = "-"                                                    'フラグ処理
        Else                                            '10進数を選択時
            Dim num1_x10 As Integer = Convert.ToInt32(Txt_入力1.Text)           '入力１
            Dim num2_x10 As Integer = Convert.ToInt32(Txt_入力2.Text)         '入力２
            ' This range check applies only in decimal mode; hex input is bounded by MaxLength
            ' instead.
            If num1_x10 > 255 OrElse num2_x10 > 255 Then
                MsgBox("入力は255までです。", 48, "エラー") : Exit Sub
            End If
            Dim num1_str As String = Convert.ToString(num1_x10, 2).PadLeft(8, "0"c)     '8桁表記にする
            Dim num2_str As String = Convert.ToString(num2_x10, 2).PadLeft(8, "0"c)     '8桁表記にする
            ' Decimal example: 12 Or 5 = 13, shown as binary 00001101 and hex 0D.
            Dim result_x10 As Integer = num1_x10 Or num2_x10                           '計算処理
            Dim result_str As String = Convert.ToString(result_x10, 2).PadLeft(8, "0"c) '8桁表記にする
            Dim num1_hex As String = Hex(num1_x10).PadLeft(2, "0"c)           '入力１を１６進数に
            Dim num2_hex As String = Hex(num2_x10).PadLeft(2, "0"c)           '入力２を１６進数に
            Dim result_hex As String = Hex(result_x10).PadLeft(2, "0"c)           '結果を１６進数に
            Txt_表示1_2進.Text = num1_str                                       '入力１を2進数で表示
            Txt_表示2_2進.Text = num2_str                                     '入力2を2進数で表示
            Txt_表示3_2進.Text = result_str                                     '結果を2進数で表示
            Txt_表示1_1016進.Text = num1_hex                                   '入力１を１６進数で表示
            Txt_表示2_1016進.Text = num2_hex                                 '入力２を１６進数で表示
            Txt_表示3_1016進.Text = result_hex                                 '結果を１６進数で表示
            Txt_結果.Text = result_x10                                        '計算結果を表示
            Txt_N.Text = result_str.Substring(0, 1)                             '結果の最上位bit
            If result_x10 = 0 Then Txt_Z.Text = 1 Else Txt_Z.Text = 0           'フラグ処理
            ' C stays "-" for OR in both bases.
            Txt_C.Text = "-"                                                    'キャリー処理
        End If

    End Sub

    'エックスxor処理
    Public Sub エックスOR()                                 '入力欄が空の場合
        ' Both operands are required for XOR; the guard exits before any parsing.
        If Txt_入力1.Text = "" OrElse Txt_入力2.Text = "" Then
            MsgBox("入力されていません。", 48, "エラー") : Exit Sub ' エラーメッセージ表示
        End If
        If RB_入力_16進数.Checked = True Then '16進数を選択時
            Dim num1_x16 As Integer = Convert.ToInt32(Txt_入力1.Text, 16)       '入力１
            Dim num2_x16 As Integer = Convert.ToInt32(Txt_入力2.Text, 16)       '入力２
            Dim num1_str As String = Convert.ToString(num1_x16, 2).PadLeft(8, "0"c)     '8桁表記にする
            Dim num2_str As String = Convert.ToString(num2_x16, 2).PadLeft(8, "0"c)     '8桁表記にする
            ' Xor sets the bits where the operands differ. Example: 0x5A Xor 0x5A = 0, so Z
            ' becomes 1 and the binary display reads 00000000.
            Dim result_x16 As Integer = num1_x16 Xor num2_x16                   '計算処理
            Dim result_str As String = Convert.ToString(result_x16, 2).PadLeft(8, "0"c) '8桁表記にする
            Dim result_hex As String = Hex(result_x16).PadLeft(2, "0"c)         '計算結果を１６進数に
            Txt_表示1_2進.Text = num1_str                                       '入力１を2進数で表示
            Txt_表示2_2進.Text = num2_str                                     '入力2を2進数で表示
            Txt_表示3_2進.Text = result_str                                     '結果を2進数で表示
            Txt_表示1_1016進.Text = num1_x16                                   '入力１を１０進数で表示
            Txt_表示2_1016進.Text = num2_x16                                 '入力２を１０進数で表示
            Txt_表示3_1016進.Text = result_x16                                  '結果を１０進数で表示
            Txt_結果.Text = result_hex                                        '結果表示
            ' N is the first binary character. Example: 0xF0 Xor 0x0F = 0xFF gives N=1.
            Txt_N.Text = result_str.Substring(0, 1)                             '結果の最上位bit
            If result_x16 = 0 Then Txt_Z.Text = 1 Else Txt_Z.Text = 0           'フラグ処理
            Txt_C.Text = "-"                                                    'フラグ処理
        Else                                            '10進数を選択時
            Dim num1_x10 As Integer = Convert.ToInt32(Txt_入力1.Text)           '入力１
            Dim num2_x10 As Integer = Convert.ToInt32(Txt_入力2.Text)         '入力２
            If num1_x10 > 255 OrElse num2_x10 > 255 Then
                MsgBox("入力は255までです。", 48, "エラー") : Exit Sub
            End If
            Dim num1_str As String = Convert.ToString(num1_x10, 2).PadLeft(8, "0"c)     '8桁表記にする
            Dim num2_str As String = Convert.ToString(num2_x10, 2).PadLeft(8, "0"c)     '8桁表記にする
            ' Decimal example: 255 Xor 15 = 240, binary 11110000, hex F0, with N=1.
            Dim result_x10 As Integer = num1_x10 Xor num2_x10                           '計算処理
            Dim result_str As String = Convert.ToString(result_x10, 2).PadLeft(8, "0"c) '8桁表記にする
            Dim num1_hex As String = Hex(num1_x10).PadLeft(2, "0"c)           '入力１を１６進数に
            Dim num2_hex As String = Hex(num2_x10).PadLeft(2, "0"c)           '入力２を１６進数に
            Dim result_hex As String = Hex(result_x10).PadLeft(2, "0"c)           '結果を１６進数に
            Txt_表示1_2進.Text = num1_str                                       '入力１を2進数で表示
            Txt_表示2_2進.Text = num2_str                                     '入力2を2進数で表示
            Txt_表示3_2進.Text = result_str                                     '結果を2進数で表示
            Txt_表示1_1016進.Text = num1_hex                                   '入力１を１６進数で表示
            Txt_表示2_1016進.Text = num2_hex                                 '入力２を１６進数で表示
            Txt_表示3_1016進.Text = result_hex                                 '結果を１６進数で表示
            Txt_結果.Text = result_x10                                        '計算結果を表示
            Txt_N.Text = result_str.Substring(0, 1)                             '結果の最上位bit
            If result_x10 = 0 Then Txt_Z.Text = 1 Else Txt_Z.Text = 0           'フラグ処理
            ' The carry box shows "-" for XOR, as it does for the other logical operations.
            Txt_C.Text = "-"                                                    'キャリー処理
        End If

    End Sub

    '左シフト処理
    Public Sub 左シフト()                                 '入力欄が空の場合
        ' Only the first input is needed. The second box is hidden by the ASL handler and is never
        ' read here.
        If Txt_入力1.Text = "" Then
            MsgBox("入力されていません。", 48, "エラー") : Exit Sub ' エラーメッセージ表示
        End If
        If RB_入力_16進数.Checked = True Then '16進数を選択時
            Dim num1_x16 As Integer = Convert.ToInt32(Txt_入力1.Text, 16)       '入力１
            ' The shift is done on this eight-character string rather than with bit operators. It
            ' therefore relies on the padded string being exactly eight characters, which holds
            ' for 0–255.
            Dim num1_str As String = Convert.ToString(num1_x16, 2).PadLeft(8, "0"c)     '8桁表記にする
            Dim num2_str As String                                              '下位7bit
            Dim flg_str As String                                                '最上位bit
            ' Characters 1–7 are bits 6..0. Appending "0" below moves each of them up one place
            ' and drops bit 7.
            num2_str = num1_str.Substring(1, 7)                             '下位7bitだけ代入
            ' Bit 7 is the bit shifted out, and it becomes the C flag at the end.
            flg_str = num1_str.Substring(0, 1)                                  '最上位bit
            ' Example: 0x81 = "10000001" gives "0000001" + "0" = "00000010", which is 2, with C=1
            ' and N=0.
            Dim result_str As String = num2_str + "0"                           '計算用結果
            ' result_x16 is declared String, so the Integer from parsing the binary string is
            ' stored as its decimal text ("2" in the example).
            Dim result_x16 As String = Convert.ToInt32(result_str, 2)           '計算結果
            ' Hex receives that string and converts it back to a number before formatting it as
            ' two hex digits.
            Dim result_hex As String = Hex(result_x16).PadLeft(2, "0"c)         '計算結果を１６進数に
            Txt_表示1_2進.Text = num1_str                                       '入力１を2進数で表示
            Txt_表示3_2進.Text = result_str                                     '結果を2進数で表示
            Txt_表示1_1016進.Text = num1_x16                                    '入力１を１０進数で表示
            Txt_表示3_1016進.Text = result_x16                                  '結果を１０進数で表示
            Txt_結果.Text = result_hex                                          '結果表示
            Txt_N.Text = result_str.Substring(0, 1)                              '結果の最上位bit
            ' CDbl turns the stored text back into a number for the zero test. Example: 0x80
            ' shifts to 00000000, so Z=1 and C=1.
            If CDbl(result_x16) = 0 Then Txt_Z.Text = 1 Else Txt_Z.Text = 0     'フラグ処理
            Txt_C.Text = flg_str                                                'フラグ処理
        Else                                            '10進数を選択時
            Dim num1_x10 As Integer = Convert.ToInt32(Txt_入力1.Text)           '入力１
            ' Decimal input above 255 is refused, which keeps the eight-character string handling
            ' below valid.
            If num1_x10 > 255 Then
                MsgBox("入力は255までです。", 48, "エラー") : Exit Sub
            End If
            Dim num1_str As String = Convert.ToString(num1_x10, 2).PadLeft(8, "0"c)     '8桁表記にする
            Dim num2_str, flg_str As String                                             '下位7bit、最上位bit
            ' This uses the same string split as the hex branch: drop the top character and keep
            ' the lower seven.
            num2_str = num1_str.Substring(1, 7)                                 '下位7bitだけ代入
            flg_str = num1_str.Substring(0, 1)                                 '最上位bit
            Dim result_str As String = num2_str + "0"                           '計算用結果
            ' Example: 192 = "11000000" gives "10000000" = 128, shown in decimal with hex 80, N=1
            ' and C=1.
            Dim result_x10 As String = Convert.ToInt32(result_str, 2)           '計算結果
            Dim num1_hex, result_hex As String
            num1_hex = Hex(num1_x10).PadLeft(2, "0"c)           '入力１を１６進数に
            result_hex = Hex(result_x10).PadLeft(2, "0"c)           '結果を１６進数に
            Txt_表示1_2進.Text = num1_str                                       '入力１を2進数で表示
            Txt_表示3_2進.Text = result_str                                     '結果を2進数で表示
            Txt_表示1_1016進.Text = num1_hex                                    '入力１を１６進数で表示
            Txt_表示3_1016進.Text = result_hex                                  '結果を１６進数で表示
            ' In decimal mode the main result box gets the decimal text of the shifted value.
            Txt_結果.Text = result_x10                                          '計算結果を表示
            Txt_N.Text = result_str.Substring(0, 1)                             '結果の最上位bit
            If CDbl(result_x10) = 0 Then Txt_Z.Text = 1 Else Txt_Z.Text = 0     'フラグ処理
            Txt_C.Text = flg_str                                                'フラグ処理
        End If

    End Sub

    '右シフト処理
    Public Sub 右シフト()                                 '入力欄が空の場合
        ' Right shift also reads only the first input.
        If Txt_入力1.Text = "" Then
            MsgBox("入力されていません。", 48, "エラー") : Exit Sub ' エラーメッセージ表示
        End If
        If RB_入力_16進数.Checked = True Then '16進数を選択時
            Dim num1_x16 As Integer = Convert.ToInt32(Txt_入力1.Text, 16)       '入力１
            ' As with the left shift, the logic works on the eight-character binary string.
            Dim num1_str As String = Convert.ToString(num1_x16, 2).PadLeft(8, "0"c)     '8桁表記にする
            Dim num2_str, flg_str As String                                             '上位7bit、最下位bit
            ' The lowest bit is the one shifted out, and it becomes C.
            flg_str = num1_str.Substring(7, 1)                                  '最下位bit
            num2_str = num1_str.Substring(0, 7)                                 '上位7bitだけ代入
            ' A "0" is put in front, so bit 7 of the result, and therefore N, is always 0.
            Dim result_str As String = "0" + num2_str                           '計算用結果
            ' Example: 0x81 = "10000001" gives "0" + "1000000" = "01000000", which is 64 (hex 40),
            ' with C=1.
            Dim result_x16 As String = Convert.ToInt32(result_str, 2)           '計算結果
            Dim result_hex As String = Hex(result_x16).PadLeft(2, "0"c)         '計算結果を１６進数に
            Txt_表示1_2進.Text = num1_str                                       '入力１を2進数で表示
            Txt_表示3_2進.Text = result_str                                     '結果を2進数で表示
            Txt_表示1_1016進.Text = num1_x16                                    '入力１を１０進数で表示
            Txt_表示3_1016進.Text = result_x16                                  '結果を１０進数で表示
            Txt_結果.Text = result_hex                                          '結果表示
            Txt_N.Text = result_str.Substring(0, 1)                            '結果の最上位bit
            ' Z is 1 for inputs 0 and 1, since both lose their only set bit. For example, 0x01
            ' gives 00000000 with C=1.
            If CDbl(result_x16) = 0 Then Txt_Z.Text = 1 Else Txt_Z.Text = 0     'フラグ処理
            Txt_C.Text = flg_str                                                'フラグ処理
        Else                                            '10進数を選択時
            Dim num1_x10 As Integer = Convert.ToInt32(Txt_入力1.Text)           '入力１
            ' The decimal range check keeps the binary string at eight characters for the split
            ' below.
            If num1_x10 > 255 Then
                MsgBox("入力は255までです。", 48, "エラー") : Exit Sub
            End If
            Dim num1_str As String = Convert.ToString(num1_x10, 2).PadLeft(8, "0"c)     '8桁表記にする
            Dim num2_str, flg_str As String
            flg_str = num1_str.Substring(7, 1)                                  '最下位bit
            num2_str = num1_str.Substring(0, 7)                                 '上位7bitだけ代入
            Dim result_str As String = "0" + num2_str                           '計算用結果
            ' Decimal example: 5 = "00000101" gives "00000010" = 2, with C=1.
            Dim result_x10 As String = Convert.ToInt32(result_str, 2)           '計算結果
            Dim num1_hex, result_hex As String
            num1_hex = Hex(num1_x10).PadLeft(2, "0"c)
            result_hex = Hex(result_x10).PadLeft(2, "0"c)         '計算結果を１６進数に
            Txt_表示1_2進.Text = num1_str                                       '入力１を2進数で表示
            Txt_表示3_2進.Text = result_str                                     '結果を2進数で表示
            Txt_表示1_1016進.Text = num1_hex                                    '入力１を１６進数で表示
            Txt_表示3_1016進.Text = result_hex                                  '結果を１６進数で表示
            ' The main result box receives the decimal value of the shifted byte.
            Txt_結果.Text = result_x10                                          '結果表示
            Txt_N.Text = result_str.Substring(0, 1)                             '結果の最上位bit
            If CDbl(result_x10) = 0 Then Txt_Z.Text = 1 Else Txt_Z.Text = 0     'フラグ処理
            Txt_C.Text = flg_str                                                'フラグ処理
        End If

    End Sub

    '左ローテート処理
    Public Sub 左ローテート()                                 '入力欄が空の場合
        ' Rotate left reads only the first input.
        If Txt_入力1.Text = "" Then
            MsgBox("入力されていません。", 48, "エラー") : Exit Sub ' エラーメッセージ表示
        End If
        If RB_入力_16進数.Checked = True Then '16進数を選択時
            Dim num1_x16 As Integer = Convert.ToInt32(Txt_入力1.Text, 16)       '入力１
            Dim num1_str As String = Convert.ToString(num1_x16, 2).PadLeft(8, "0"c)     '8桁表記にする
            Dim num2_str, flg_str As String                                             '下位7bit、最上位bit
            ' Rotation uses the same split as the left shift, but the top bit is re-attached at
            ' the bottom instead of a zero.
            num2_str = num1_str.Substring(1, 7)                                 '下位7bitだけ代入
            flg_str = num1_str.Substring(0, 1)                                  '最上位bit
            ' Example: 0x81 = "10000001" becomes "0000001" + "1" = "00000011", which is 3, and C
            ' also gets the old bit 7, which is 1.
            Dim result_str As String = num2_str + flg_str                       '計算用結果
            Dim result_x16 As String = Convert.ToInt32(result_str, 2)           '計算結果
            Dim result_hex As String = Hex(result_x16).PadLeft(2, "0"c)         '計算結果を１６進数に
            Txt_表示1_2進.Text = num1_str                                       '入力１を2進数で表示
            Txt_表示3_2進.Text = result_str                                     '結果を2進数で表示
            Txt_表示1_1016進.Text = num1_x16                                    '入力１を１０進数で表示
            Txt_表示3_1016進.Text = result_x16                                  '結果を１０進数で表示
            Txt_結果.Text = result_hex                                          '結果表示
            Txt_N.Text = result_str.Substring(0, 1)                             '結果の最上位bit
            ' Only an input of 0 gives Z=1, since rotating keeps every bit.
            If CDbl(result_x16) = 0 Then Txt_Z.Text = 1 Else Txt_Z.Text = 0     'フラグ処理
            ' The carry box's previous value is not fed in. The rotation is eight bits wide, and C
            ' only reports the bit that crossed over.
            Txt_C.Text = flg_str                                                'フラグ処理
        Else                                            '10進数を選択時
            Dim num1_x10 As Integer = Convert.ToInt32(Txt_入力1.Text)           '入力１
            If num1_x10 > 255 Then
                ' The decimal range check keeps the eight-character string handling valid.
                MsgBox("入力は255までです。", 48, "エラー") : Exit Sub
            End If
            Dim num1_str As String = Convert.ToString(num1_x10, 2).PadLeft(8, "0"c)     '8桁表記にする
            Dim num2_str, flg_str As String   '下位7bit、最上位bit
            num2_str = num1_str.Substring(1, 7)                                 '下位7bitだけ代入
            flg_str = num1_str.Substring(0, 1)                                  '最上位bit
            ' Decimal example: 128 = "10000000" becomes "00000001" = 1, with C=1 and N=0.
            Dim result_str As String = num2_str + flg_str                       '計算用結果
            Dim result_x10 As String = Convert.ToInt32(result_str, 2)           '計算結果
            Dim num1_hex, result_hex As String
            num1_hex = Hex(num1_x10).PadLeft(2, "0"c)
            result_hex = Hex(result_x10).PadLeft(2, "0"c)         '計算結果を１６進数に
            Txt_表示1_2進.Text = num1_str                                       '入力１を2進数で表示
            Txt_表示3_2進.Text = result_str                                     '結果を2進数で表示
            Txt_表示1_1016進.Text = num1_hex                                    '入力１を１６進数で表示
            Txt_表示3_1016進.Text = result_hex                                  '結果を１６進数で表示
            ' In decimal mode the main result box shows the rotated value in decimal.
            Txt_結果.Text = result_x10                                          '結果表示
            Txt_N.Text = result_str.Substring(0, 1)                             '結果の最上位bit
            If CDbl(result_x10) = 0 Then Txt_Z.Text = 1 Else Txt_Z.Text = 0     'フラグ処理
            Txt_C.Text = flg_str                                                'フラグ処理
        End If

    End Sub


    '右ローテート処理
    Public Sub 右ローテート()                                 '入力欄が空の場合
        ' Rotate right reads only the first input.
        If Txt_入力1.Text = "" Then
            MsgBox("入力されていません。", 48, "エラー") : Exit Sub ' エラーメッセージ表示
        End If
        If RB_入力_16進数.Checked = True Then '16進数を選択時
            Dim num1_x16 As Integer = Convert.ToInt32(Txt_入力1.Text, 16)       '入力１
            Dim num1_str As String = Convert.ToString(num1_x16, 2).PadLeft(8, "0"c)     '8桁表記にする
            Dim num2_str, flg_str As String                                             '上位7bit、最下位bit
            ' Bit 0 is taken first. It both leads the result and becomes C.
            flg_str = num1_str.Substring(7, 1)                                  '最下位bit
            num2_str = num1_str.Substring(0, 7)                                 '上位7bitだけ代入
            ' Example: 0x81 = "10000001" becomes "1" + "1000000" = "11000000", which is 0xC0
            ' (192), so N=1 and C=1.
            Dim result_str As String = flg_str + num2_str                       '計算用結果
            Dim result_x16 As String = Convert.ToInt32(result_str, 2)           '計算結果
            Dim result_hex As String = Hex(result_x16).PadLeft(2, "0"c)         '計算結果を１６進数に
            Txt_表示1_2進.Text = num1_str                                       '入力１を2進数で表示
            Txt_表示3_2進.Text = result_str                                     '結果を2進数で表示
            Txt_表示1_1016進.Text = num1_x16                                    '入力１を１０進数で表示
            Txt_表示3_1016進.Text = result_x16                                  '結果を１０進数で表示
            Txt_結果.Text = result_hex                                          '結果表示
            ' N equals the old bit 0 here, because that bit is moved to the top.
            Txt_N.Text = result_str.Substring(0, 1)                             '結果の最上位bit
            If CDbl(result_x16) = 0 Then Txt_Z.Text = 1 Else Txt_Z.Text = 0     'フラグ処理
            Txt_C.Text = flg_str                                                'フラグ処理
        Else                                            '10進数を選択時
            Dim num1_x10 As Integer = Convert.ToInt32(Txt_入力1.Text)           '入力１
            If num1_x10 > 255 Then
                ' The decimal range check keeps the binary string at eight characters.
                MsgBox("入力は255までです。", 48, "エラー") : Exit Sub
            End If
            Dim num1_str As String = Convert.ToString(num1_x10, 2).PadLeft(8, "0"c)     '8桁表記にする
            Dim num2_str, flg_str As String
            flg_str = num1_str.Substring(7, 1)                                  '最下位bit
            num2_str = num1_str.Substring(0, 7)                                 '上位7bitだけ代入
            ' Decimal example: 1 becomes "10000000" = 128, hex 80, with N=1, C=1 and Z=0.
            Dim result_str As String = flg_str + num2_str                      '計算用結果
            Dim result_x10 As String = Convert.ToInt32(result_str, 2)           '計算結果
            Dim num1_hex, result_hex As String
            num1_hex = Hex(num1_x10).PadLeft(2, "0"c)           '入力１を１６進数に
            result_hex = Hex(result_x10).PadLeft(2, "0"c)           '結果を１６進数に
            Txt_表示1_2進.Text = num1_str                                       '入力１を2進数で表示
            Txt_表示3_2進.Text = result_str                                     '結果を2進数で表示
            Txt_表示1_1016進.Text = num1_hex                                    '入力１を１６進数で表示
            Txt_表示3_1016進.Text = result_hex                                  '結果を１６進数で表示
            ' The main result box shows the rotated value in decimal.
            Txt_結果.Text = result_x10                                          '結果表示
            Txt_N.Text = result_str.Substring(0, 1)                             '結果の最上位bit
            If CDbl(result_x10) = 0 Then Txt_Z.Text = 1 Else Txt_Z.Text = 0     'フラグ処理
            Txt_C.Text = flg_str                                                'フラグ処理
        End If

    End Sub

    ' 加算 ADC処理
    Public Sub 加算()                                 '入力欄が空の場合
        ' Add-with-carry needs both operands; an empty box exits before anything is computed.
        If Txt_入力1.Text = "" OrElse Txt_入力2.Text = "" Then
            MsgBox("入力されていません。", 48, "エラー") : Exit Sub ' エラーメッセージ表示
        End If
        If RB_入力_16進数.Checked = True Then '16進数を選択時
            Dim num3_carry As Integer '入力３キャリー用
            ' Carry-in is 0 when キャリーなし is selected and 1 otherwise. The ADC handler enables this
            ' group so the user can choose.
            If RB_キャリーなし.Checked = True Then num3_carry = 0 Else num3_carry = 1
            Dim num1_x16 As Integer = Convert.ToInt32(Txt_入力1.Text, 16)       '入力１
            Dim num1_1 As Integer '入力１の下位4bit
            Dim num2_16 As Integer = Convert.ToInt32(Txt_入力2.Text, 16)       '入力２
            Dim num2_1 As Integer '入力２の下位4bit
            ' The low hex digit is read from the text padded to two characters, so "F" becomes
            ' "0F" and yields 15. This equals the low nibble for one- or two-digit input.
            num1_1 = Convert.ToInt32(Txt_入力1.Text.PadLeft(2, "0"c).Substring(1, 1), 16)     '下位桁を取り出す
            num2_1 = Convert.ToInt32(Txt_入力2.Text.PadLeft(2, "0"c).Substring(1, 1), 16)     '下位桁を取り出す
            ' The sum can reach 255 + 255 + 1 = 511, so it is held unwrapped here and reduced
            ' below. C uses this unwrapped value.
            Dim result As Integer = num1_x16 + num2_16 + num3_carry                          '計算処理
            Dim result_x16 As Integer
            ' The three branches together give the sum modulo 256 for sums up to 511. Examples:
            ' 0xFF + 0x01 = 256 gives 0, and 0xFF + 0xFF + 1 = 511 gives 255.
            If result = 256 Then                        '繰り上がり発生(結果0)
                result_x16 = 0
            ElseIf result > 256 Then                    '繰り上がり発生
                result_x16 = result - 256
            Else                                        '繰り上がりなし
                result_x16 = result
            End If
            Dim num1_str As String = Convert.ToString(num1_x16, 2).PadLeft(8, "0"c)     '8桁表記にする
            Dim num2_str As String = Convert.ToString(num2_16, 2).PadLeft(8, "0"c)     '8桁表記にする
            Dim result_str As String = Convert.ToString(result_x16, 2).PadLeft(8, "0"c) '8桁表記にする
            Dim result_hex As String = Hex(result_x16).PadLeft(2, "0"c) '計算結果を１６進数に
            Txt_表示1_2進.Text = num1_str                                       '入力１を2進数で表示
            Txt_表示2_2進.Text = num2_str                                     '入力2を2進数で表示
            Txt_表示3_2進.Text = result_str                                     '結果を2進数で表示
            Txt_表示1_1016進.Text = num1_x16                                    '入力１を１０進数で表示
            Txt_表示2_1016進.Text = num2_16                                    '入力２を１０進数で表示
            Txt_表示3_1016進.Text = result_x16                                    '結果を１０進数で表示
            Txt_結果.Text = result_hex                                          ' 結果表示
            Txt_N.Text = result_str.Substring(0, 1)                             '結果の最上位bit
            ' V is set when both operands share bit 7 and the 8-bit result's bit 7 differs from
            ' it. Example: 0x50 + 0x50 = 0xA0 gives V=1.
            If ((num1_x16 Xor result_x16) And (num2_16 Xor result_x16) And &H80) <> 0 Then Txt_V.Text = 1 Else Txt_V.Text = 0 'フラグ処理
            ' D reports a carry out of bit 3, meaning the low nibbles plus carry-in exceed 15.
            ' Example: 0x0F + 0x01 gives 15 + 1 = 16, so D=1 even though the byte result 0x10 has
            ' no carry.
            If (num1_1 + num2_1 + num3_carry) > 15 Then Txt_D.Text = 1 Else Txt_D.Text = 0 'フラグ
            ' Example: 0xFF + 0x01 with no carry-in gives result 0, so Z=1 and C=1 together.
            If result_x16 = 0 Then Txt_Z.Text = 1 Else Txt_Z.Text = 0           'フラグ処理
            ' C uses the unwrapped sum, so it is 1 for any total of 256 or more.
            If result >= 256 Then Txt_C.Text = 1 Else Txt_C.Text = 0           'キャリー処理
        Else                                            '10進数を選択時
            Dim num3_carry As Integer 'キャリー用
            ' The decimal branch uses the same carry-in mapping: 0 for キャリーなし, 1 otherwise.
            If RB_キャリーなし.Checked = True Then num3_carry = 0 Else num3_carry = 1
            Dim num1_x10 As Integer = Convert.ToInt32(Txt_入力1.Text)           '入力１
            Dim num2_x10 As Integer = Convert.ToInt32(Txt_入力2.Text)         '入力２
            ' Decimal operands above 255 are refused, which keeps the sum at most 511 so the wrap
            ' below stays a single subtraction.
            If num1_x10 > 255 OrElse num2_x10 > 255 Then
                MsgBox("入力は255までです。", 48, "エラー") : Exit Sub
            End If
            ' Example: 200 + 100 with carry-in 1 gives 301. The branch below turns it into 45 (hex
            ' 2D) with C=1.
            Dim result As Integer = num1_x10 + num2_x10 + num3_carry                          '計算処理
            Dim result_x10 As Integer
            If result = 256 Then
                result_x10 = 0
            ElseIf result > 256 Then          'キャリーが発生した時
                result_x10 = result - 256
            Else
                result_x10 = result
            End If

            Dim num1_str As String = Convert.ToString(num1_x10, 2).PadLeft(8, "0"c)     '8桁表記にする
            Dim num2_str As String = Convert.ToString(num2_x10, 2).PadLeft(8, "0"c)     '8桁表記にする
            Dim result_str As String = Convert.ToString(result_x10, 2).PadLeft(8, "0"c) '8桁表記にする
            Dim num1_hex, num2_hex, result_hex As String                          '2桁表記にする
            num1_hex = Hex(num1_x10).PadLeft(2, "0"c)           '入力１を１６進数に
            num2_hex = Hex(num2_x10).PadLeft(2, "0"c)           '入力２を１６進数に
            result_hex = Hex(result_x10).PadLeft(2, "0"c)           '結果を１６進数に
            Dim num1_1, num2_1 As Integer '入力１、入力２の下位4bit
            ' For values up to 255 the padded hex string has exactly two digits, so character 1 is
            ' the low nibble, the same as value And 15. Example: 200 is "C8", giving 8.
            num1_1 = Convert.ToInt32(num1_hex.Substring(1, 1), 16)           '入力１の下位桁
            num2_1 = Convert.ToInt32(num2_hex.Substring(1, 1), 16)           '入力２の下位桁
            Txt_表示1_2進.Text = num1_str                                       '入力１を2進数で表示
            Txt_表示2_2進.Text = num2_str                                     '入力2を2進数で表示
            Txt_表示3_2進.Text = result_str                                     '結果を2進数で表示
            Txt_表示1_1016進.Text = num1_hex                                    '入力１を１６進数で表示
            Txt_表示2_1016進.Text = num2_hex                                    '入力２を１６進数で表示
            Txt_表示3_1016進.Text = result_hex                                    '結果を１６進数で表示
            Txt_結果.Text = result_x10                                          ' 結果表示
            Txt_N.Text = result_str.Substring(0, 1)                             '結果の最上位bit
            ' This applies the same overflow test as the hex branch to the decimal operands.
            If ((num1_x10 Xor result_x10) And (num2_x10 Xor result_x10) And &H80) <> 0 Then Txt_V.Text = 1 Else Txt_V.Text = 0 'フラグ処理
            ' Example: 8 + 8 gives nibbles 8 + 8 = 16, which is over 15, so D=1.
            If (num1_1 + num2_1 + num3_carry) > 15 Then Txt_D.Text = 1 Else Txt_D.Text = 0 'フラグ
            If result_x10 = 0 Then Txt_Z.Text = 1 Else Txt_Z.Text = 0           'フラグ処理
            If result >= 256 Then Txt_C.Text = 1 Else Txt_C.Text = 0           'キャリー処理
        End If

    End Sub

    '減算 SBC  CMP処理
    Public Sub 減算()                                 '入力欄が空の場合
        ' Subtract and compare both need two operands.
        If Txt_入力1.Text = "" OrElse Txt_入力2.Text = "" Then
            MsgBox("入力されていません。", 48, "エラー") : Exit Sub ' エラーメッセージ表示
        End If
        If RB_入力_16進数.Checked = True Then '16進数を選択時
            Dim num3_carry As Integer '入力３キャリー用
            ' Here the carry works as an inverted borrow: キャリーなし subtracts an extra 1, while
            ' キャリーあり subtracts nothing.
            If RB_キャリーなし.Checked = True Then num3_carry = 1 Else num3_carry = 0
            Dim num1_x16 As Integer = Convert.ToInt32(Txt_入力1.Text, 16)       '入力１
            Dim num1_1 As Integer    '入力１の下位4bit
            Dim num2_16 As Integer = Convert.ToInt32(Txt_入力2.Text, 16)       '入力２
            Dim num2_1 As Integer    '入力２の下位4bit
            ' Low hex digits are taken the same way as in 加算, for the D test below.
            num1_1 = Convert.ToInt32(Txt_入力1.Text.PadLeft(2, "0"c).Substring(1, 1), 16)     '下位桁を取り出す
            num2_1 = Convert.ToInt32(Txt_入力2.Text.PadLeft(2, "0"c).Substring(1, 1), 16)     '下位桁を取り出す
            Dim result_x16 As Integer
            ' The three branches give (A - M - borrow) wrapped into 0–255 when both operands are
            ' at most 255. Example: 0x10 - 0x20 with borrow 0 gives 256 - 16 = 240, hex F0.
            If num1_x16 = (num2_16 + num3_carry) Then
                result_x16 = 0
            ElseIf num1_x16 < (num2_16 + num3_carry) Then
                ' For a negative difference, adding 256 gives its two's-complement byte. Example:
                ' 0x00 - 0x01 with borrow 0 gives 255.
                result_x16 = 256 - (num2_16 + num3_carry - num1_x16)
            Else
                result_x16 = num1_x16 - (num2_16 + num3_carry)
            End If
            Dim num1_str As String = Convert.ToString(num1_x16, 2).PadLeft(8, "0"c)     '8桁表記にする
            Dim num2_str As String = Convert.ToString(num2_16, 2).PadLeft(8, "0"c)     '8桁表記にする
            Dim result_str As String = Convert.ToString(result_x16, 2).PadLeft(8, "0"c) '8桁表記にする
            Dim result_hex As String = Hex(result_x16).PadLeft(2, "0"c)           '結果を１６進数に
            Txt_表示1_2進.Text = num1_str                                       '入力１を2進数で表示
            Txt_表示2_2進.Text = num2_str                                     '入力2を2進数で表示
            Txt_表示3_2進.Text = result_str                                     '結果を2進数で表示
            Txt_表示1_1016進.Text = num1_x16                                    '入力１を１０進数で表示
            Txt_表示2_1016進.Text = num2_16                                    '入力２を１０進数で表示
            Txt_表示3_1016進.Text = result_x16                                    '結果を１０進数で表示
            Txt_結果.Text = result_hex                                          ' 結果表示
            ' Example: 0x10 - 0x20 = 0xF0, binary 11110000, so N=1.
            Txt_N.Text = result_str.Substring(0, 1)                             '結果の最上位bit
            ' V is computed only for SBC; CMP shows "-". V is set when A and M differ in bit 7 and
            ' the result's bit 7 differs from A's. Example: 0x80 - 0x01 with C=1 gives 0x7F and V=1.
            If RB_SBC.Checked = True Then
                If ((num1_x16 Xor num2_16) And (num1_x16 Xor result_x16) And &H80) <> 0 Then Txt_V.Text = 1 Else Txt_V.Text = 0
            Else
                Txt_V.Text = "-"
            End If
            ' D is 1 when A's low nibble is smaller than M's low nibble plus the borrow, meaning
            ' the subtraction borrows across the nibble boundary. Example: 0x10 - 0x01 gives 0 <
            ' 1, so D=1.
            If num1_1 < (num2_1 + num3_carry) Then Txt_D.Text = 1 Else Txt_D.Text = 0 'フラグ
            ' For CMP with equal operands the result is 0, so Z=1 and C=1.
            If result_x16 = 0 Then Txt_Z.Text = 1 Else Txt_Z.Text = 0           'フラグ処理
            ' C is 0 when a borrow was needed and 1 otherwise. So 0x10 - 0x20 gives C=0, and 0x20
            ' - 0x10 gives C=1.
            If num1_x16 < (num2_16 + num3_carry) Then Txt_C.Text = 0 Else Txt_C.Text = 1           'キャリー処理
        Else                                            '10進数を選択時
            Dim num3_carry As Integer 'キャリー用
            ' The decimal branch uses the same inverted-borrow mapping. CMP's handler forces
            ' キャリーあり, so a comparison never subtracts the extra 1.
            If RB_キャリーなし.Checked = True Then num3_carry = 1 Else num3_carry = 0
            Dim num1_x10 As Integer = Convert.ToInt32(Txt_入力1.Text)           '入力１
            Dim num2_x10 As Integer = Convert.ToInt32(Txt_入力2.Text)         '入力２
            ' The decimal bound keeps both operands in 0–255 so the wrap below produces a byte.
            If num1_x10 > 255 OrElse num2_x10 > 255 Then
                MsgBox("入力は255までです。", 48, "エラー") : Exit Sub
            End If
            Dim result_x10 As Integer
            ' Decimal example: 5 - 10 with キャリーなし subtracts 11 in total, giving 256 - 6 = 250 and
            ' C=0.
            If num1_x10 = (num2_x10 + num3_carry) Then
                result_x10 = 0
            ElseIf num1_x10 < (num2_x10 + num3_carry) Then
                result_x10 = 256 - (num2_x10 + num3_carry - num1_x10)
            Else
                result_x10 = num1_x10 - (num2_x10 + num3_carry)
            End If
            Dim num1_str As String = Convert.ToString(num1_x10, 2).PadLeft(8, "0"c)     '8桁表記にする
            Dim num2_str As String = Convert.ToString(num2_x10, 2).PadLeft(8, "0"c)     '8桁表記にする
            Dim result_str As String = Convert.ToString(result_x10, 2).PadLeft(8, "0"c) '8桁表記にする
            Dim num1_hex As String = Hex(num1_x10).PadLeft(2, "0"c)           '入力１を１６進数に
            Dim num2_hex As String = Hex(num2_x10).PadLeft(2, "0"c)           '入力２を１６進数に
            Dim result_hex As String = Hex(result_x10).PadLeft(2, "0"c)           '結果を１６進数に
            Txt_表示1_2進.Text = num1_str                                       '入力１を2進数で表示
            Txt_表示2_2進.Text = num2_str                                     '入力2を2進数で表示
            Txt_表示3_2進.Text = result_str                                     '結果を2進数で表示
            Txt_表示1_1016進.Text = num1_hex                                    '入力１を１６進数で表示
            Txt_表示2_1016進.Text = num2_hex                                    '入力２を１６進数で表示
            Txt_表示3_1016進.Text = result_hex                                    '結果を１６進数で表示
            ' The result is written even for CMP, although the CMP handler hides the result boxes.
            Txt_結果.Text = result_x10                                          ' 結果表示
            Txt_N.Text = result_str.Substring(0, 1)                             '結果の最上位bit
            If RB_SBC.Checked = True Then
                If ((num1_x10 Xor num2_x10) And (num1_x10 Xor result_x10) And &H80) <> 0 Then Txt_V.Text = 1 Else Txt_V.Text = 0
            Else
                Txt_V.Text = "-"
            End If
            ' Here the nibbles come from And &HF rather than from hex characters; for 0–255 the
            ' values are the same. Example: 35 - 5 gives 3 < 5, so D=1.
            If (num1_x10 And &HF) < ((num2_x10 And &HF) + num3_carry) Then Txt_D.Text = 1 Else Txt_D.Text = 0 'フラグ
            If result_x10 = 0 Then Txt_Z.Text = 1 Else Txt_Z.Text = 0           'フラグ処理
            ' C=0 signals a borrow, exactly as in the hex branch.
            If num1_x10 < (num2_x10 + num3_carry) Then Txt_C.Text = 0 Else Txt_C.Text = 1           'キャリー処理
        End If
    End Sub

    'bit処理
    Public Sub [bit]()                                 '入力欄が空の場合
        ' The bit test needs both operands.
        If Txt_入力1.Text = "" OrElse Txt_入力2.Text = "" Then
            MsgBox("入力されていません。", 48, "エラー") : Exit Sub ' エラーメッセージ表示
        End If

        If RB_入力_16進数.Checked = True Then '16進数を選択時
            Dim num1_x16 As Integer = Convert.ToInt32(Txt_入力1.Text, 16)       '入力１
            Dim num2_x16 As Integer = Convert.ToInt32(Txt_入力2.Text, 16)       '入力２
            ' The AND result feeds only Z and the displays. N and V below come from the second
            ' operand itself, not from this result.
            Dim result_x16 As Integer = num1_x16 And num2_x16                   '計算処理
            Dim num1_str As String = Convert.ToString(num1_x16, 2).PadLeft(8, "0"c)     '8桁表記にする
            Dim num2_str As String = Convert.ToString(num2_x16, 2).PadLeft(8, "0"c)     '8桁表記にする
            Dim result_str As String = Convert.ToString(result_x16, 2).PadLeft(8, "0"c) '8桁表記にする
            Dim result_hex As String = Hex(result_x16).PadLeft(2, "0"c)         '計算結果を１６進数に
            Txt_表示1_2進.Text = num1_str                                       '入力１を2進数で表示
            Txt_表示2_2進.Text = num2_str                                       '入力2を2進数で表示
            Txt_表示3_2進.Text = result_str                                     '結果を2進数で表示
            Txt_表示1_1016進.Text = num1_x16                                    '入力１を１０進数で表示
            Txt_表示2_1016進.Text = num2_x16                                    '入力２を１０進数で表示
            Txt_表示3_1016進.Text = result_x16                                  '結果を１０進数で表示
            Txt_結果.Text = result_hex                                          '結果表示
            ' N copies bit 7 of the second operand, the one under the memory label. Example: A =
            ' 0x01 and M = 0xC0 give AND = 0, so Z=1, while N=1 and V=1 come from M.
            Txt_N.Text = num2_str.Substring(0, 1)                               '第7ビット
            ' V copies bit 6 of the second operand, which is character 1 of its eight-character
            ' binary string.
            Txt_V.Text = num2_str.Substring(1, 1)                               '第6ビット
            ' C and D are not written here, so they keep the "-" put there by the clear that runs
            ' when BIT is selected.
            If result_x16 = 0 Then Txt_Z.Text = 1 Else Txt_Z.Text = 0           'フラグ処理
        Else                                            '10進数を選択時
            Dim num1_x10 As Integer = Convert.ToInt32(Txt_入力1.Text)           '入力１
            Dim num2_x10 As Integer = Convert.ToInt32(Txt_入力2.Text)         '入力２
            ' Decimal operands above 255 are refused before the eight-character strings are built.
            If num1_x10 > 255 OrElse num2_x10 > 255 Then
                MsgBox("入力は255までです。", 48, "エラー") : Exit Sub
            End If
            Dim num1_str As String = Convert.ToString(num1_x10, 2).PadLeft(8, "0"c)     '8桁表記にする
            Dim num2_str As String = Convert.ToString(num2_x10, 2).PadLeft(8, "0"c)     '8桁表記にする
            ' The AND result is computed only for Z and the displays.
            Dim result_x10 As Integer = num1_x10 And num2_x10                           '計算処理
            Dim result_str As String = Convert.ToString(result_x10, 2).PadLeft(8, "0"c) '8桁表記にする
            Dim num1_hex As String = Hex(num1_x10).PadLeft(2, "0"c)           '入力１を１６進数に
            Dim num2_hex As String = Hex(num2_x10).PadLeft(2, "0"c)           '入力２を１６進数に
            Dim result_hex As String = Hex(result_x10).PadLeft(2, "0"c)           '結果を１６進数に
            Txt_表示1_2進.Text = num1_str                                       '入力１を2進数で表示
            Txt_表示2_2進.Text = num2_str                                     '入力2を2進数で表示
            Txt_表示3_2進.Text = result_str                                     '結果を2進数で表示
            Txt_表示1_1016進.Text = num1_hex                                   '入力１を１６進数で表示
            Txt_表示2_1016進.Text = num2_hex                                 '入力２を１６進数で表示
            Txt_表示3_1016進.Text = result_hex                                 '結果を１６進数で表示
            Txt_結果.Text = result_x10                                        '計算結果を表示
            ' Decimal example: A = 255 and M = 64 give AND = 64, with Z=0, N=0 and V=1.
            Txt_N.Text = num2_str.Substring(0, 1)                               '第７ビット
            Txt_V.Text = num2_str.Substring(1, 1)                               '第6ビット
            If result_x10 = 0 Then Txt_Z.Text = 1 Else Txt_Z.Text = 0           'フラグ処理
        End If


    End Sub

    '加算 加算　減算　乗算　割算処理
    Public Sub 加算減算()                                 '入力欄が空の場合
        ' The plain arithmetic operations need both operands.
        If Txt_入力1.Text = "" OrElse Txt_入力2.Text = "" Then
            MsgBox("入力されていません。", 48, "エラー") : Exit Sub ' エラーメッセージ表示
        End If

        If RB_入力_16進数.Checked = True Then '16進数を選択時
            ' Hex input is not range-checked here. Its size is bounded by MaxLength: two digits
            ' for 8 bits and four for 16 bits, set when this mode or the width is chosen.
            Dim num1_x16 As Integer = Convert.ToInt32(Txt_入力1.Text, 16)       '入力１
            Dim num2_x16 As Integer = Convert.ToInt32(Txt_入力2.Text, 16)       '入力２
            Dim result_x16, result_mod_x16 As Integer                           '計算処理
            Dim result_str As String                                             '計算結果の16進数
            Dim result_mod_str As String                                         '割算の余りの16進数
            result_mod_str = ""                                                 '初期化
            ' max(0) is an all-ones mask (255 or 65535), so And with it keeps the low 8 or 16
            ' bits, wrapping the result modulo 256 or 65536. max(1) is the number of hex digits to
            ' pad to.
            Dim max(1) As Integer
            If RB_8bit.Checked = True Then
                max(0) = 255                                                    '0～255範囲
                max(1) = 2                                                      '16進数2桁
            Else
                max(0) = 65535                                                  '0～65535範囲
                max(1) = 4                                                      '16進数4桁
            End If

            If RB_加算.Checked = True Then
                ' Example, 8-bit: 0xC8 + 0x64 = 300, and And 255 gives 44, shown as 2C.
                result_x16 = (num1_x16 + num2_x16) And max(0)
            ElseIf RB_減算.Checked = True Then
                ' A negative difference becomes its two's-complement pattern. Example: 0x05 - 0x0A
                ' = -5, and And 255 gives 251 (FB), or 65531 (FFFB) in 16-bit mode.
                result_x16 = (num1_x16 - num2_x16) And max(0)
            ElseIf RB_乗算.Checked = True Then
                ' The product is formed as Long because 65535 * 65535 overflows Integer; after
                ' masking it fits, so CInt cannot overflow. Example, 16-bit: 300 * 300 = 90000,
                ' which masks to 24464, hex 5F90.
                result_x16 = CInt((CLng(num1_x16) * num2_x16) And max(0))
            ElseIf RB_割算.Checked = True Then
                ' Integer division truncates toward zero. A zero divisor throws, and the calculate
                ' button's Catch reports it. Example: 100 \ 7 = 14, shown as 0E.
                result_x16 = (num1_x16 \ num2_x16) And max(0)
                ' The remainder (100 Mod 7 = 2 in the example) is padded like the quotient, giving
                ' 02.
                result_mod_x16 = (num1_x16 Mod num2_x16) And max(0)
                result_mod_str = Hex(result_mod_x16).PadLeft(max(1), "0"c)
            End If
            ' The quotient or result is formatted as hex padded to 2 or 4 digits according to the
            ' width.
            result_str = Hex(result_x16).PadLeft(max(1), "0"c)
            Txt_表示1_1016進.Text = num1_x16                                    '入力１を１０進数で表示
            Txt_表示2_1016進.Text = num2_x16                                    '入力２を１０進数で表示
            ' In hex mode the middle column shows the decimal value of the masked result.
            Txt_表示3_1016進.Text = result_x16                                    '結果を１０進数で表示
            Txt_結果.Text = result_str                                          ' 結果表示
            ' The remainder goes into the box that otherwise holds the binary result. The
            ' arithmetic handler shows that box only for division.
            If RB_割算.Checked = True Then
                Txt_表示3_2進.Text = result_mod_str
            Else
                ' For the other operations the remainder box is emptied so no earlier value
                ' remains.
                Txt_表示3_2進.Text = ""
            End If
        Else                                            '10進数を選択時
            Dim num1_x10 As Integer = Convert.ToInt32(Txt_入力1.Text)           '入力１
            Dim num2_x10 As Integer = Convert.ToInt32(Txt_入力2.Text)         '入力２
            ' Decimal input is bounded by the selected width: 255 for 8 bits and 65535 for 16
            ' bits.
            If RB_8bit.Checked = True Then
                If num1_x10 > 255 OrElse num2_x10 > 255 Then
                    MsgBox("入力は255までです。", 48, "エラー") : Exit Sub
                End If
            Else
                If num1_x10 > 65535 OrElse num2_x10 > 65535 Then
                    MsgBox("入力は65535までです。", 48, "エラー") : Exit Sub
                End If
            End If
            Dim num1_str, num2_str, result_str As String
            Dim result_x10, result_mod_x10 As Integer
            Dim result_mod_str As String
            result_mod_str = ""
            ' This is the same mask and digit-count pair as in the hex branch.
            Dim max(1) As Integer
            If RB_8bit.Checked = True Then
                max(0) = 255                                                    '0～255範囲
                max(1) = 2                                                      '16進数2桁
            Else
                max(0) = 65535                                                  '0～65535範囲
                max(1) = 4                                                      '16進数4桁
            End If
            If RB_加算.Checked = True Then
                result_x10 = (num1_x10 + num2_x10) And max(0)
            ElseIf RB_減算.Checked = True Then
                ' Example, 8-bit: 200 - 201 = -1, and And 255 gives 255, displayed as 255 with hex
                ' FF.
                result_x10 = (num1_x10 - num2_x10) And max(0)
            ElseIf RB_乗算.Checked = True Then
                result_x10 = CInt((CLng(num1_x10) * num2_x10) And max(0))
            ElseIf RB_割算.Checked = True Then
                ' Decimal example in 16-bit mode: 65535 \ 256 gives 255 (00FF), with remainder 255
                ' (00FF).
                result_x10 = (num1_x10 \ num2_x10) And max(0)
                result_mod_x10 = (num1_x10 Mod num2_x10) And max(0)
                result_mod_str = Hex(result_mod_x10).PadLeft(max(1), "0"c)
            End If
            ' In decimal mode the middle column shows the operands as hex padded to the width's
            ' digit count; for example, 200 becomes C8, or 00C8 in 16-bit mode.
            num1_str = Hex(num1_x10).PadLeft(max(1), "0"c)
            num2_str = Hex(num2_x10).PadLeft(max(1), "0"c)
            result_str = Hex(result_x10 And max(0)).PadLeft(max(1), "0"c)
            Txt_表示1_1016進.Text = num1_str                                    '入力１を１６進数で表示
            Txt_表示2_1016進.Text = num2_str                                    '入力２を１６進数で表示
            Txt_表示3_1016進.Text = result_str                                    '結果を１６進数で表示
            ' The main result box shows the masked result in decimal.
            Txt_結果.Text = result_x10                                          ' 結果表示
            If RB_割算.Checked = True Then
                Txt_表示3_2進.Text = result_mod_str
            Else
                Txt_表示3_2進.Text = ""
            End If
        End If
    End Sub

    ' クリアボタンを押した時の処理
    Private Sub Btn_クリア_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_クリア.Click

        ' Empties both inputs and every display, and resets the five flag boxes to "-".
        ' Visibility, MaxLength and option choices are left alone. Most option handlers call this
        ' through PerformClick, so a display box added to the form is cleared on a mode change
        ' only if it is also reset here.
        Txt_入力1.Text = "" '入力１を初期化
        Txt_入力2.Text = "" '入力２を初期化
        Txt_結果.Text = "" '結果を初期化
        Txt_表示1_2進.Text = "" '計算過程を初期化
        Txt_表示2_2進.Text = "" '計算過程を初期化
        Txt_表示3_2進.Text = "" '計算過程を初期化
        Txt_表示1_1016進.Text = "" '計算過程を初期化
        Txt_表示2_1016進.Text = "" '計算過程を初期化
        Txt_表示3_1016進.Text = "" '計算過程を初期化
        Txt_N.Text = "-" 'フラグを初期化
        Txt_V.Text = "-" 'フラグを初期化
        Txt_D.Text = "-" 'フラグを初期化
        Txt_Z.Text = "-" 'フラグを初期化
        Txt_C.Text = "-" 'フラグを初期化

    End Sub

    '入力値が１６進数の時Txt_入力1とtxt_入力2に入力可能な値を決定（ 0-9 と aからfと バックスペース）
    Private Sub TextBox_任意データ_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_入力2.KeyPress, Txt_入力1.KeyPress


        ' The filter reads the base radio button at each keystroke, so switching base immediately
        ' changes which characters are accepted.
        If RB_入力_16進数.Checked = True Then '16進数を選択時

            ' And and Or here do not short-circuit, but the outcome is the same: a key is rejected
            ' unless it is 0–9, a–f, A–F or Backspace.
            If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And _
            e.KeyChar <> "A"c And e.KeyChar <> "a"c And _
            e.KeyChar <> "B"c And e.KeyChar <> "b"c And _
            e.KeyChar <> "C"c And e.KeyChar <> "c"c And _
            e.KeyChar <> "D"c And e.KeyChar <> "d"c And _
            e.KeyChar <> "E"c And e.KeyChar <> "e"c And _
            e.KeyChar <> "F"c And e.KeyChar <> "f"c And _
            e.KeyChar <> vbBack Then

                ' Handled = True drops the character before it reaches the box. Only typed
                ' characters are checked; text that arrives without a KeyPress event is left to
                ' parsing, whose errors the calculate button catches.
                e.Handled = True

            End If

        Else    '１０進数を選択時

            ' No minus sign or decimal point gets through, which is why the decimal range checks
            ' test only the upper bound.
            If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
                e.Handled = True
            End If

        End If
    End Sub

    'RB_ANDを押したときの処理
    Private Sub RB_and_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_AND.CheckedChanged
        ' Runs whenever AND's Checked value changes, on or off, and applies the same layout either
        ' way.
        Lbl_A.Visible = False           '「Ａレジスタ」ラベル非表示
        Lbl_M.Visible = False           '「メモリ」ラベル非表示
        ' The operator label is the only line that differs between the AND, OR and XOR handlers.
        Lbl_演算名.Text = "AND"
        Lbl_イコール.Visible = True     '「イコール」ラベル表示
        Txt_入力2.Visible = True        '「入力値2」テキストボックス表示
        Txt_結果.Visible = True         '「結果」テキストボックス表示
        Lbl_2進数.Visible = True                  '「2進数」ラベル表示
        Txt_表示1_2進.Visible = True              '「表示１」テキストボックス表示
        Txt_表示2_2進.Visible = True              '「表示２」テキストボックス表示
        Txt_表示3_2進.Visible = True              '「表示３」テキストボックス表示
        Txt_表示2_1016進.Visible = True              '「表示２」テキストボックス表示
        Txt_表示3_1016進.Visible = True              '「表示３」テキストボックス表示
        ' The carry choice is disabled and reset to キャリーなし because the logical methods never read
        ' it.
        GpBox_キャリー.Enabled = False                '「キャリー」グループ無効
        RB_キャリーなし.Checked = True                '「キャリーなし」選択
        GBox_BIT.Enabled = False                    'ビット数選択ボタン無効
        ' Forcing 8-bit raises RB_8bit_CheckedChanged when the width was 16, and that handler
        ' clears the boxes and restores the 8-bit MaxLength.
        RB_8bit.Checked = True                      'ビット数をリセット
        ' Clearing after the layout change keeps results of the previous operation from appearing
        ' under the new one.
        Btn_クリア.PerformClick()                     'クリアボタンを押した時の処理を実行
    End Sub

    'RB_ORAを押したときの処理
    Private Sub RB_OR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_ORA.CheckedChanged
        Lbl_A.Visible = False           '「Ａレジスタ」ラベル非表示
        Lbl_M.Visible = False           '「メモリ」ラベル非表示
        ' As in the AND handler, only this label text is specific to OR.
        Lbl_演算名.Text = "OR"
        Lbl_イコール.Visible = True     '「イコール」ラベル表示
        Txt_入力2.Visible = True        '「入力値2」テキストボックス表示
        Txt_結果.Visible = True         '「結果」テキストボックス表示
        Lbl_2進数.Visible = True                  '「2進数」ラベル表示
        Txt_表示1_2進.Visible = True              '「表示１」テキストボックス表示
        Txt_表示2_2進.Visible = True              '「表示２」テキストボックス表示
        Txt_表示3_2進.Visible = True              '「表示３」テキストボックス表示
        Txt_表示2_1016進.Visible = True              '「表示２」テキストボックス表示
        Txt_表示3_1016進.Visible = True              '「表示３」テキストボックス表示
        GpBox_キャリー.Enabled = False                '「キャリー」グループ無効
        RB_キャリーなし.Checked = True                '「キャリーなし」選択
        GBox_BIT.Enabled = False                    'ビット数選択ボタン無効
        RB_8bit.Checked = True                      'ビット数をリセット
        Btn_クリア.PerformClick()                     'クリアボタンを押した時の処理を実行
    End Sub

    'RB_EORを押したときの処理
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_EOR.CheckedChanged
        Lbl_A.Visible = False           '「Ａレジスタ」ラベル非表示
        Lbl_M.Visible = False           '「メモリ」ラベル非表示
        ' The XOR handler differs from AND and OR only in this label.
        Lbl_演算名.Text = "XOR"
        Lbl_イコール.Visible = True     '「イコール」ラベル表示
        Txt_入力2.Visible = True        '「入力値2」テキストボックス表示
        Txt_結果.Visible = True         '「結果」テキストボックス表示
        Lbl_2進数.Visible = True                  '「2進数」ラベル表示
        Txt_表示1_2進.Visible = True              '「表示１」テキストボックス表示
        Txt_表示2_2進.Visible = True              '「表示２」テキストボックス表示
        Txt_表示3_2進.Visible = True              '「表示３」テキストボックス表示
        Txt_表示2_1016進.Visible = True              '「表示２」テキストボックス表示
        Txt_表示3_1016進.Visible = True              '「表示３」テキストボックス表示
        GpBox_キャリー.Enabled = False                '「キャリー」グループ無効
        RB_キャリーなし.Checked = True                '「キャリーなし」選択
        GBox_BIT.Enabled = False                    'ビット数選択ボタン無効
        RB_8bit.Checked = True                      'ビット数をリセット
        Btn_クリア.PerformClick()                     'クリアボタンを押した時の処理を実行
    End Sub

    'RB_ASLを押したときの処理
    Private Sub RB_左シフト_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_ASL.CheckedChanged
        Lbl_A.Visible = False           '「Ａレジスタ」ラベル非表示
        Lbl_M.Visible = False           '「メモリ」ラベル非表示
        Lbl_演算名.Text = "　左シフト→"
        Lbl_イコール.Visible = True     '「イコール」ラベル表示
        ' Shifts and rotates take one operand, so the second input and its two display boxes are
        ' hidden; the shift methods never read them.
        Txt_入力2.Visible = False        '「入力値2」テキストボックス非表示
        Txt_結果.Visible = True         '「結果」テキストボックス表示
        Lbl_2進数.Visible = True                  '「2進数」ラベル表示
        Txt_表示1_2進.Visible = True              '「表示１」テキストボックス表示
        Txt_表示2_2進.Visible = False              '「表示２」テキストボックス非表示
        Txt_表示3_2進.Visible = True              '「表示３」テキストボックス表示
        Txt_表示2_1016進.Visible = False              '「表示２」テキストボックス非表示
        Txt_表示3_1016進.Visible = True              '「表示３」テキストボックス表示
        GpBox_キャリー.Enabled = False                '「キャリー」グループ無効
        ' Carry is disabled and reset because shifts and rotates take no carry-in.
        RB_キャリーなし.Checked = True                '「キャリーなし」選択
        GBox_BIT.Enabled = False                    'ビット数選択ボタン無効
        RB_8bit.Checked = True                      'ビット数をリセット
        Btn_クリア.PerformClick()                     'クリアボタンを押した時の処理を実行
    End Sub

    'RB_LSRを押したときの処理
    Private Sub RB_右シフト_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_LSR.CheckedChanged
        Lbl_A.Visible = False           '「Ａレジスタ」ラベル非表示
        Lbl_M.Visible = False           '「メモリ」ラベル非表示
        ' This uses the same single-operand layout as the left shift; only the label text differs.
        Lbl_演算名.Text = "　右シフト→"
        Lbl_イコール.Visible = True     '「イコール」ラベル表示
        Txt_入力2.Visible = False        '「入力値2」テキストボックス非表示
        Txt_結果.Visible = True         '「結果」テキストボックス表示
        Lbl_2進数.Visible = True                  '「2進数」ラベル表示
        Txt_表示1_2進.Visible = True              '「表示１」テキストボックス表示
        Txt_表示2_2進.Visible = False              '「表示２」テキストボックス非表示
        Txt_表示3_2進.Visible = True              '「表示３」テキストボックス表示
        Txt_表示2_1016進.Visible = False              '「表示２」テキストボックス非表示
        Txt_表示3_1016進.Visible = True              '「表示３」テキストボックス表示
        GpBox_キャリー.Enabled = False                '「キャリー」グループ無効
        RB_キャリーなし.Checked = True                '「キャリーなし」選択
        GBox_BIT.Enabled = False                    'ビット数選択ボタン無効
        RB_8bit.Checked = True                      'ビット数をリセット
        Btn_クリア.PerformClick()                     'クリアボタンを押した時の処理を実行
    End Sub

    'RB_ROLを押したときの処理
    Private Sub RB_左ローテート_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_ROL.CheckedChanged
        Lbl_A.Visible = False           '「Ａレジスタ」ラベル非表示
        Lbl_M.Visible = False           '「メモリ」ラベル非表示
        ' Rotate left uses the single-operand layout as well.
        Lbl_演算名.Text = " 左ローテート→"
        Lbl_イコール.Visible = True     '「イコール」ラベル表示
        Txt_入力2.Visible = False        '「入力値2」テキストボックス非表示
        Txt_結果.Visible = True         '「結果」テキストボックス表示
        Lbl_2進数.Visible = True                  '「2進数」ラベル表示
        Txt_表示1_2進.Visible = True              '「表示１」テキストボックス表示
        Txt_表示2_2進.Visible = False              '「表示２」テキストボックス非表示
        Txt_表示3_2進.Visible = True              '「表示３」テキストボックス表示
        Txt_表示2_1016進.Visible = False              '「表示２」テキストボックス非表示
        Txt_表示3_1016進.Visible = True              '「表示３」テキストボックス表示
        GpBox_キャリー.Enabled = False                '「キャリー」グループ無効
        RB_キャリーなし.Checked = True                '「キャリーなし」選択
        GBox_BIT.Enabled = False                    'ビット数選択ボタン無効
        RB_8bit.Checked = True                      'ビット数をリセット
        Btn_クリア.PerformClick()                     'クリアボタンを押した時の処理を実行
    End Sub

    'RB_RORを押したときの処理
    Private Sub RB_右ローテート_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_ROR.CheckedChanged
        Lbl_A.Visible = False           '「Ａレジスタ」ラベル非表示
        Lbl_M.Visible = False           '「メモリ」ラベル非表示
        ' Rotate right uses the same single-operand layout.
        Lbl_演算名.Text = " 右ローテート→"
        Lbl_イコール.Visible = True     '「イコール」ラベル表示
        Txt_入力2.Visible = False        '「入力値2」テキストボックス非表示
        Txt_結果.Visible = True         '「結果」テキストボックス表示
        Lbl_2進数.Visible = True                  '「2進数」ラベル表示
        Txt_表示1_2進.Visible = True              '「表示１」テキストボックス表示
        Txt_表示2_2進.Visible = False              '「表示２」テキストボックス非表示
        Txt_表示3_2進.Visible = True              '「表示３」テキストボックス表示
        Txt_表示2_1016進.Visible = False              '「表示２」テキストボックス非表示
        Txt_表示3_1016進.Visible = True              '「表示３」テキストボックス表示
        GpBox_キャリー.Enabled = False                '「キャリー」グループ無効
        RB_キャリーなし.Checked = True                '「キャリーなし」選択
        GBox_BIT.Enabled = False                    'ビット数選択ボタン無効
        RB_8bit.Checked = True                      'ビット数をリセット
        Btn_クリア.PerformClick()                     'クリアボタンを押した時の処理を実行
    End Sub

    '加算(ADC)を押したときの処理
    Private Sub RB_加算_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_ADC.CheckedChanged
        Lbl_A.Visible = False           '「Ａレジスタ」ラベル非表示
        Lbl_M.Visible = False           '「メモリ」ラベル非表示
        ' The plus label is shared with the plain addition mode set by the arithmetic handler.
        Lbl_演算名.Text = " +"
        Lbl_イコール.Visible = True     '「イコール」ラベル表示
        Txt_入力2.Visible = True        '「入力値2」テキストボックス表示
        Txt_結果.Visible = True         '「結果」テキストボックス表示
        Lbl_2進数.Visible = True                  '「2進数」ラベル表示
        Txt_表示1_2進.Visible = True              '「表示１」テキストボックス表示
        Txt_表示2_2進.Visible = True              '「表示２」テキストボックス表示
        Txt_表示3_2進.Visible = True              '「表示３」テキストボックス表示
        Txt_表示2_1016進.Visible = True              '「表示２」テキストボックス表示
        Txt_表示3_1016進.Visible = True              '「表示３」テキストボックス表示
        ' Unlike the other handlers, this enables the carry choice and does not reset it, so the
        ' carry-in selected earlier stays in effect for 加算.
        GpBox_キャリー.Enabled = True                '「キャリー」グループ有効
        GBox_BIT.Enabled = False                    'ビット数選択ボタン無効
        RB_8bit.Checked = True                      'ビット数をリセット
        Btn_クリア.PerformClick()                     'クリアボタンを押した時の処理を実行
    End Sub

    '減算(SBC)、比較CMP(CP*) を押したときの処理
    Private Sub RB_減算_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_SBC.CheckedChanged, RB_CMP.CheckedChanged
        Lbl_A.Visible = False           '「Ａレジスタ」ラベル非表示
        Lbl_M.Visible = False           '「メモリ」ラベル非表示
        Lbl_演算名.Text = " -"
        Txt_入力2.Visible = True        '「入力値2」テキストボックス表示
        Lbl_2進数.Visible = True                  '「2進数」ラベル表示
        Txt_表示1_2進.Visible = True              '「表示１」テキストボックス表示
        Txt_表示2_2進.Visible = True              '「表示２」テキストボックス表示
        Txt_表示2_1016進.Visible = True              '「表示２」テキストボックス表示

        ' This handler serves both SBC and CMP and branches on which one is checked. If neither is
        ' checked, only the shared lines above apply.
        If RB_SBC.Checked Then
            Lbl_イコール.Visible = True     '「イコール」ラベル表示
            Txt_結果.Visible = True         '「結果」テキストボックス表示
            Txt_表示3_2進.Visible = True              '「表示３」テキストボックス表示
            Txt_表示3_1016進.Visible = True              '「表示３」テキストボックス表示
            GpBox_キャリー.Enabled = True                '「キャリー」グループ有効
        ElseIf RB_CMP.Checked Then
            ' CMP hides the result boxes and the equals sign. 減算 still computes and writes them,
            ' but only the flags are visible.
            Lbl_イコール.Visible = False     '「イコール」ラベル非表示
            Txt_結果.Visible = False         '「結果」テキストボックス非表示
            Txt_表示3_2進.Visible = False              '「表示３」テキストボックス非表示
            Txt_表示3_1016進.Visible = False              '「表示３」テキストボックス非表示
            GpBox_キャリー.Enabled = False                '「キャリー」グループ無効
            ' Forcing キャリーあり makes 減算 use a borrow of 0, so CMP compares the plain values A - M.
            RB_キャリーあり.Checked = True                '「キャリーあり」選択
        End If
        GBox_BIT.Enabled = False                    'ビット数選択ボタン無効
        RB_8bit.Checked = True                      'ビット数をリセット
        Btn_クリア.PerformClick()                     'クリアボタンを押した時の処理を実行

    End Sub

    'RB_BITを押したときの処理
    Private Sub RB_BIT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_BIT.CheckedChanged
        ' BIT is the only mode that shows the A and M labels over the inputs, since N and V come
        ' from the second operand.
        Lbl_A.Visible = True            '「Ａレジスタ」ラベル表示
        Lbl_M.Visible = True            '「メモリ」ラベル表示
        ' The operator shown is AND because the bit test ANDs the operands for Z.
        Lbl_演算名.Text = "AND"
        Lbl_イコール.Visible = True     '「イコール」ラベル表示
        Txt_入力2.Visible = True        '「入力値2」テキストボックス表示
        Txt_結果.Visible = True         '「結果」テキストボックス表示
        Lbl_2進数.Visible = True                  '「2進数」ラベル表示
        Txt_表示1_2進.Visible = True
        Txt_表示2_2進.Visible = True              '「表示２」テキストボックス表示
        Txt_表示3_2進.Visible = True              '「表示３」テキストボックス表示
        Txt_表示3_1016進.Visible = True              '「表示３」テキストボックス表示
        Txt_表示2_1016進.Visible = True              '「表示２」テキストボックス表示
        GpBox_キャリー.Enabled = False                '「キャリー」グループ無効
        RB_キャリーなし.Checked = True                '「キャリーなし」選択
        GBox_BIT.Enabled = False                    'ビット数選択ボタン無効
        RB_8bit.Checked = True                      'ビット数をリセット
        Btn_クリア.PerformClick()                     'クリアボタンを押した時の処理を実行
    End Sub

    '加算　減算　乗算　割算を押したときの処理
    Private Sub RB_加算減算_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_加算.CheckedChanged, RB_減算.CheckedChanged, RB_乗算.CheckedChanged, RB_割算.CheckedChanged
        ' The remainder label is hidden unless division is checked, and the division branch below
        ' shows it again.
        If RB_割算.Checked = False Then Label_余.Visible = False                       '余を非表示
        ' The limits match the width: two hex or three decimal digits for 8 bits (FF, 255), and
        ' four hex or five decimal digits for 16 bits (FFFF, 65535). Five decimal digits can still
        ' reach 99999, which 加算減算 refuses with a message.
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

        If RB_加算.Checked = True Then
            Lbl_演算名.Text = " +"
            Txt_表示3_2進.Visible = False
        ElseIf RB_減算.Checked = True Then
            Lbl_演算名.Text = " -"
            Txt_表示3_2進.Visible = False

        ElseIf RB_乗算.Checked = True Then
            Lbl_演算名.Text = " *"
            Txt_表示3_2進.Visible = False
        ElseIf RB_割算.Checked = True Then
            Lbl_演算名.Text = " /"
            Label_余.Visible = True                       '余を表示
            ' Division reuses the binary-result box to show the remainder.
            Txt_表示3_2進.Visible = True
        End If
        Lbl_A.Visible = False           '「Ａレジスタ」ラベル非表示
        Lbl_M.Visible = False          '「メモリ」ラベル非表示
        Lbl_イコール.Visible = True     '「イコール」ラベル表示
        Txt_入力2.Visible = True        '「入力値2」テキストボックス表示
        Txt_結果.Visible = True         '「結果」テキストボックス表示
        ' The binary columns are hidden for the plain arithmetic modes, and 加算減算 never writes the
        ' operand binary boxes.
        Lbl_2進数.Visible = False                  '「2進数」ラベル非表示
        Txt_表示1_2進.Visible = False
        Txt_表示2_2進.Visible = False              '「表示２」テキストボックス非表示
        Txt_表示2_1016進.Visible = True              '「表示２」テキストボックス表示
        Txt_表示3_1016進.Visible = True              '「表示３」テキストボックス表示
        GpBox_キャリー.Enabled = False                '「キャリー」グループ無効
        RB_キャリーなし.Checked = True                '「キャリーなし」選択
        ' Only these four modes enable the width choice; every other operation handler disables it
        ' and forces 8-bit.
        GBox_BIT.Enabled = True                    'ビット数選択ボタン有効
        Btn_クリア.PerformClick()                     'クリアボタンを押した時の処理を実行
    End Sub


    'RB_入力_16進数を押したときの処理
    Private Sub RB_入力_16進数_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_入力_16進数.CheckedChanged
        ' Sets the hex MaxLength for the current width, clears the boxes, then swaps the column
        ' titles so the middle column reads as decimal. It does not test its own Checked value, so
        ' it runs the same way when hex is being turned off.
        If RB_8bit.Checked Then
            Txt_入力1.MaxLength = 2
            Txt_入力2.MaxLength = 2
        Else
            Txt_入力1.MaxLength = 4
            Txt_入力2.MaxLength = 4
        End If
        Btn_クリア.PerformClick()                     'クリアボタンを押した時の処理を実行
        ' These titles match the hex-mode displays: the main box shows hex, and the middle column
        ' shows decimal.
        Lbl_1016進数_1.Text = "16進"
        Lbl_1016進数_2.Text = "10進"
    End Sub

    'RB_入力_10進数を押したときの処理
    Private Sub RB_入力_10進数_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_入力_10進数.CheckedChanged
        ' This mirrors the hex handler for decimal: three or five digits, with the middle column
        ' titled as hex.
        If RB_8bit.Checked Then
            Txt_入力1.MaxLength = 3
            Txt_入力2.MaxLength = 3
        Else
            Txt_入力1.MaxLength = 5
            Txt_入力2.MaxLength = 5
        End If
        Btn_クリア.PerformClick()                     'クリアボタンを押した時の処理を実行
        Lbl_1016進数_1.Text = "10進"
        Lbl_1016進数_2.Text = "16進"
    End Sub

    'RB_8bitを切り替えたときの処理
    Private Sub RB_8bit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_8bit.CheckedChanged
        ' Boxes are cleared only when switching to 8-bit, where existing text could be longer than
        ' the new limit, such as a four-digit hex value. Widening to 16 bits keeps the current
        ' input.
        If RB_入力_16進数.Checked Then
            If RB_8bit.Checked Then
                Btn_クリア.PerformClick()
                Txt_入力1.MaxLength = 2
                Txt_入力2.MaxLength = 2
            Else
                ' The 16-bit hex limit of four digits covers 0–FFFF, the range masked by 加算減算.
                Txt_入力1.MaxLength = 4
                Txt_入力2.MaxLength = 4
            End If
        Else
            If RB_8bit.Checked Then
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
