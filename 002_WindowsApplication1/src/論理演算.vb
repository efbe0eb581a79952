''' <summary>
''' Runs an 8- or 16-bit calculator for logic, shift, rotate, add, subtract, compare and bit-test
''' operations, and shows each operand and the result in binary, hexadecimal and decimal along with
''' N, V, Z and C flags. The calculate button dispatches to one operation method based on the
''' checked operation radio button. Each method reads Txt_入力1 and Txt_入力2 in the chosen radix,
''' checks the width limit, computes the result and writes the display fields and flags. The
''' operation handlers set which fields are visible and whether the carry group is enabled, and
''' every change of operation, radix or width clears the form through Btn_クリア.PerformClick. The AND,
''' OR and XOR paths pass operands through the shared fields 出力10進1, 出力10進2 and ERR, which the input
''' helper methods fill.
''' </summary>
Public Class 論理演算
    ''' <summary>
    ''' Error flag shared with 入力10進1 and 入力10進2, which only ever set it to True when a decimal
    ''' operand exceeds the width limit. A caller must reset it to False before calling the helpers
    ''' and read it only after both have run.
    ''' </summary>
    Dim ERR As Boolean
    ''' <summary>
    ''' First operand as a number, written by 入力16進1 or 入力10進1 and read by the AND/OR/XOR method
    ''' right after; it is only meaningful within the current click.
    ''' </summary>
    Dim 出力10進1 As Integer
    Dim 出力10進2 As Integer

    ''' <summary>
    ''' The checks run in a fixed order, and Return stops at the first checked button. SBC and CMP
    ''' share 減算, which tells them apart by RB_SBC. The 加算 and 減算 buttons share 加算減算, which tells
    ''' them apart by RB_加算.
    ''' </summary>
    Private Sub Btn_計算_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_計算.Click
        ' Any exception raised inside an operation is caught here and shown as one generic error
        ' message. This includes Convert.ToInt32 failing on text that is not a number in the
        ' chosen radix or is too large for Integer.
        Try
            If RB_AND.Checked = True Then
                アンドand()
                Return
            End If
            If RB_ORA.Checked = True Then
                オーアールOR()
                Return
            End If
            If RB_EOR.Checked = True Then
                エックスOR()
                Return
            End If
            If RB_ASL.Checked = True Then
                左シフト()
                Return
            End If
            If RB_LSR.Checked = True Then
                右シフト()
                Return
            End If
            If RB_ROL.Checked = True Then
                左ローテート()
                Return
            End If
            If RB_ROR.Checked = True Then
                右ローテート()
                Return
            End If
            If RB_ADC.Checked = True Then
                加算()
                Return
            End If
            If RB_SBC.Checked = True OrElse RB_CMP.Checked = True Then
                減算()
                Return
            End If
            If RB_BIT.Checked = True Then
                bit()
                Return
            End If
            If RB_加算.Checked = True OrElse RB_減算.Checked = True Then
                加算減算()
            End If


        Catch ex As Exception 'エラー時処理
            MsgBox("エラーが発生したため現在の作業を中止します。", MsgBoxStyle.Critical, "エラー")
        End Try

    End Sub

    ''' <summary>
    ''' In hex mode Txt_結果 gets the hex result and the third side field gets the decimal value; in
    ''' decimal mode the two are swapped. Example, 8-bit hex: F0 AND 9C = 90, binary 10010000, so
    ''' N=1 and Z=0. V and C show "-" because AND does not set them.
    ''' </summary>
    Public Sub アンドand()
        Dim バイト, サイズ As Integer

        ' Both operands are required, and this check runs before any parsing so that empty text
        ' never reaches Convert.ToInt32.
        If Txt_入力1.Text = "" OrElse Txt_入力2.Text = "" Then
            MsgBox("入力されていません。", MsgBoxStyle.Exclamation, "エラー")
            Exit Sub
        End If
        If RB_入力_16進数.Checked = True Then
            ' バイト is the bit width used to pad the binary strings, and サイズ is the number of hex
            ' digits (2 or 4). On a single-line If, every colon-separated statement after Then
            ' belongs to Then, and every one after Else belongs to Else.
            If RB_8bit.Checked Then バイト = 8 : サイズ = 2 Else バイト = 16 : サイズ = 4
            入力16進1(バイト)
            入力16進2(バイト)
            ' The hex branch has no range check of its own. The radix and width handlers set the
            ' input MaxLength to 2 or 4 hex digits.
            Dim 出力10進 As Integer = 出力10進1 And 出力10進2
            ' Convert.ToString with base 2 drops leading zeros, and PadLeft restores the full
            ' width so that character 0 is the top bit read by Nフラグ_7BIT. Example: 0x05 gives
            ' "101", which becomes "00000101".
            Dim 出力2進 As String = Convert.ToString(出力10進, 2).PadLeft(バイト, "0"c)
            Dim 出力16進 As String = Hex(出力10進).PadLeft(サイズ, "0"c)
            Txt_結果.Text = 出力16進
            Txt_表示3_2進.Text = 出力2進
            Txt_表示3_1016進.Text = 出力10進
            Nフラグ_7BIT(出力2進)
            Txt_V.Text = "-"
            Zフラグ_1BIT(出力10進)
            Txt_C.Text = "-"
        Else
            ' The helpers never clear ERR, so without this reset an earlier out-of-range entry
            ' would keep rejecting valid input.
            ERR = False
            Dim バイト1, サイズ1, ERR1 As Integer
            ' ERR1 is the largest allowed value; it is passed to the helpers and also quoted in
            ' the error message.
            If RB_8bit.Checked = True Then バイト1 = 8 : サイズ1 = 2 : ERR1 = 255 Else バイト1 = 16 : サイズ1 = 4 : ERR1 = 65535
            入力10進1(バイト1, サイズ1, ERR1)
            入力10進2(バイト1, サイズ1, ERR1)
            ' This test runs only after both helpers, so an over-limit first operand does not stop
            ' the second from being parsed. Either one over the limit aborts before any result is
            ' written. Example, 8-bit: 300 shows "入力は255までです。".
            If ERR = True Then
                MsgBox("入力は" & ERR1 & "までです。", MsgBoxStyle.Exclamation, "エラー")
                Exit Sub
            End If
            Dim 出力10進 As Integer = 出力10進1 And 出力10進2
            Dim 出力2進 As String = Convert.ToString(出力10進, 2).PadLeft(バイト1, "0"c)
            Dim 出力16進 As String = Hex(出力10進).PadLeft(サイズ1, "0"c)
            Txt_結果.Text = 出力10進
            Txt_表示3_2進.Text = 出力2進
            Txt_表示3_1016進.Text = 出力16進
            Nフラグ_7BIT(出力2進)
            Txt_V.Text = "-"
            Zフラグ_1BIT(出力10進)
            Txt_C.Text = "-"
        End If
    End Sub
    ''' <summary>
    ''' Parses the first operand as base 16 into the shared field, then shows its binary form padded
    ''' to bit characters and its decimal value.
    ''' </summary>
    Public Sub 入力16進1(ByVal bit As Integer)
        出力10進1 = Convert.ToInt32(Txt_入力1.Text, 16)
        Dim 出力2進 As String = Convert.ToString(出力10進1, 2).PadLeft(bit, "0"c)
        Txt_表示1_2進.Text = 出力2進
        Txt_表示1_1016進.Text = 出力10進1
    End Sub
    ''' <summary>
    ''' Same as 入力16進1, for the second operand and its display fields.
    ''' </summary>
    Public Sub 入力16進2(ByVal bit As Integer)
        出力10進2 = Convert.ToInt32(Txt_入力2.Text, 16)
        Dim 出力2進 As String = Convert.ToString(出力10進2, 2).PadLeft(bit, "0"c)
        Txt_表示2_2進.Text = 出力2進
        Txt_表示2_1016進.Text = 出力10進2
    End Sub

    ''' <summary>
    ''' bit1 is the binary width, bit2 the hex digit count and data the largest allowed value. The
    ''' value is stored in 出力10進1 even when it is over the limit, but the displays are written only
    ''' when it is within range.
    ''' </summary>
    Public Sub 入力10進1(ByVal bit1 As Integer, ByVal bit2 As Integer, ByVal data As Integer)
        Dim 入力10進1 As Integer = Convert.ToInt32(Txt_入力1.Text)
        Dim 出力2進 As String = Convert.ToString(入力10進1, 2).PadLeft(bit1, "0"c)
        Dim 出力16進 As String = Hex(入力10進1).PadLeft(bit2, "0"c)
        出力10進1 = 入力10進1
        ' Example, 8-bit (data = 255): 256 sets ERR and leaves the displays untouched, while 255
        ' passes.
        If 入力10進1 > data Then
            ERR = True
        Else
            Txt_表示1_2進.Text = 出力2進
            Txt_表示1_1016進.Text = 出力16進
        End If
    End Sub
    Public Sub 入力10進2(ByVal bit1 As Integer, ByVal bit2 As Integer, ByVal data As Integer)
        Dim 入力10進2 As Integer = Convert.ToInt32(Txt_入力2.Text)
        Dim 出力2進 As String = Convert.ToString(入力10進2, 2).PadLeft(bit1, "0"c)
        Dim 出力16進 As String = Hex(入力10進2).PadLeft(bit2, "0"c)
        出力10進2 = 入力10進2
        If 入力10進2 > data Then
            ERR = True
        Else
            Txt_表示2_2進.Text = 出力2進
            Txt_表示2_1016進.Text = 出力16進
        End If
    End Sub
    ''' <summary>
    ''' Takes the first character of the binary string as N, which is the top bit only when the
    ''' caller has padded DATA1 to the full width.
    ''' </summary>
    Public Sub Nフラグ_7BIT(ByVal DATA1 As String)
        Txt_N.Text = DATA1.Substring(0, 1)
    End Sub
    ''' <summary>
    ''' Writes 1 only when DATA1 is between 1 and 127 and DATA2 is at least 128; otherwise it writes
    ''' 0. Example: (5, 200) gives 1, while (0, 200) and (5, 100) give 0. The bounds are fixed 8-bit
    ''' values.
    ''' </summary>
    Public Sub Vフラグ_6BIT(ByVal DATA1 As Integer, ByVal DATA2 As Integer)
        If DATA1 >= 1 AndAlso DATA1 <= 127 AndAlso DATA2 >= 128 Then
            Txt_V.Text = 1
        Else
            Txt_V.Text = 0
        End If
    End Sub
    ''' <summary>
    ''' Z is 1 only for a zero value and 0 for any other.
    ''' </summary>
    Public Sub Zフラグ_1BIT(ByVal DATA1 As Integer)
        If DATA1 = 0 Then
            Txt_Z.Text = 1
        Else
            Txt_Z.Text = 0
        End If
    End Sub
    ''' <summary>
    ''' Follows アンドand step for step, using Or in place of And. Example, 8-bit hex: 0F OR 30 = 3F,
    ''' binary 00111111, so N=0 and Z=0.
    ''' </summary>
    Public Sub オーアールOR()
        Dim バイト, サイズ As Integer

        If Txt_入力1.Text = "" OrElse Txt_入力2.Text = "" Then
            MsgBox("入力されていません。", MsgBoxStyle.Exclamation, "エラー")
            Exit Sub
        End If
        If RB_入力_16進数.Checked = True Then
            If RB_8bit.Checked Then バイト = 8 : サイズ = 2 Else バイト = 16 : サイズ = 4
            入力16進1(バイト)
            入力16進2(バイト)
            Dim 出力10進 As Integer = 出力10進1 Or 出力10進2
            Dim 出力2進 As String = Convert.ToString(出力10進, 2).PadLeft(バイト, "0"c)
            Dim 結果 As String = Hex(出力10進).PadLeft(サイズ, "0"c)
            Txt_結果.Text = 結果
            Txt_表示3_2進.Text = 出力2進
            Txt_表示3_1016進.Text = 出力10進
            Nフラグ_7BIT(出力2進)
            Txt_V.Text = "-"
            Zフラグ_1BIT(出力10進)
            Txt_C.Text = "-"
        Else
            ' Reset for the same reason as in アンドand: the decimal helpers only set ERR to True.
            ERR = False
            Dim バイト1, サイズ1, ERR1 As Integer
            If RB_8bit.Checked = True Then バイト1 = 8 : サイズ1 = 2 : ERR1 = 255 Else バイト1 = 16 : サイズ1 = 4 : ERR1 = 65535
            入力10進1(バイト1, サイズ1, ERR1)
            入力10進2(バイト1, サイズ1, ERR1)
            If ERR = True Then
                MsgBox("入力は" & ERR1 & "までです。", MsgBoxStyle.Exclamation, "エラー")
                Exit Sub
            End If
            Dim 出力10進 As Integer = 出力10進1 Or 出力10進2
            Dim 出力2進 As String = Convert.ToString(出力10進, 2).PadLeft(バイト1, "0"c)
            Dim 出力16進 As String = Hex(出力10進).PadLeft(サイズ1, "0"c)
            Txt_結果.Text = 出力10進
            Txt_表示3_2進.Text = 出力2進
            Txt_表示3_1016進.Text = 出力16進
            Nフラグ_7BIT(出力2進)
            Txt_V.Text = "-"
            Zフラグ_1BIT(出力10進)
            Txt_C.Text = "-"
        End If
    End Sub
    ''' <summary>
    ''' Follows アンドand step for step, using Xor. Example, 8-bit hex: AA XOR AA = 00, so Z=1 and N=0.
    ''' In 16-bit decimal, 1 XOR 3 = 2, shown as hex 0002.
    ''' </summary>
    Public Sub エックスOR()
        Dim バイト, サイズ As Integer

        If Txt_入力1.Text = "" OrElse Txt_入力2.Text = "" Then
            MsgBox("入力されていません。", MsgBoxStyle.Exclamation, "エラー")
            Exit Sub
        End If
        If RB_入力_16進数.Checked = True Then
            If RB_8bit.Checked Then バイト = 8 : サイズ = 2 Else バイト = 16 : サイズ = 4
            入力16進1(バイト)
            入力16進2(バイト)
            Dim 出力10進 As Integer = 出力10進1 Xor 出力10進2
            Dim 出力2進 As String = Convert.ToString(出力10進, 2).PadLeft(バイト, "0"c)
            Dim 出力16進 As String = Hex(出力10進).PadLeft(サイズ, "0"c)
            Txt_結果.Text = 出力16進
            Txt_表示3_2進.Text = 出力2進
            Txt_表示3_1016進.Text = 出力10進
            Nフラグ_7BIT(出力2進)
            Txt_V.Text = "-"
            Zフラグ_1BIT(出力10進)
            Txt_C.Text = "-"
        Else
            ERR = False
            Dim バイト1, サイズ1, ERR1 As Integer
            If RB_8bit.Checked = True Then バイト1 = 8 : サイズ1 = 2 : ERR1 = 255 Else バイト1 = 16 : サイズ1 = 4 : ERR1 = 65535
            入力10進1(バイト1, サイズ1, ERR1)
            入力10進2(バイト1, サイズ1, ERR1)
            If ERR = True Then
                MsgBox("入力は" & ERR1 & "までです。", MsgBoxStyle.Exclamation, "エラー")
                Exit Sub
            End If
            Dim 出力10進 As Integer = 出力10進1 Xor 出力10進2
            Dim 出力2進 As String = Convert.ToString(出力10進, 2).PadLeft(バイト1, "0"c)
            Dim 出力16進 As String = Hex(出力10進).PadLeft(サイズ1, "0"c)
            Txt_結果.Text = 出力10進
            Txt_表示3_2進.Text = 出力2進
            Txt_表示3_1016進.Text = 出力16進
            Nフラグ_7BIT(出力2進)
            Txt_V.Text = "-"
            Zフラグ_1BIT(出力10進)
            Txt_C.Text = "-"
        End If
    End Sub
    ''' <summary>
    ''' Shifts left on the padded binary string: the top bit is dropped into C and a "0" is
    ''' appended. Example, 8-bit hex 81 = 10000001: A = "0000001" and C = "1", so the result is
    ''' 00000010 = 2, shown as 02 with N=0, Z=0 and C=1.
    ''' </summary>
    Public Sub 左シフト()
        Dim BIT, NB, ERR2, SIZE As Integer

        If Txt_入力1.Text = "" Then
            MsgBox("入力されていません。", MsgBoxStyle.Exclamation, "エラー")
            Exit Sub
        End If

        ' BIT is the width, NB = BIT - 1 is the number of bits kept, SIZE is the hex digit count
        ' and ERR2 is the largest decimal input.
        If RB_8bit.Checked = True Then BIT = 8 : NB = 7 : SIZE = 2 : ERR2 = 255 Else BIT = 16 : NB = 15 : SIZE = 4 : ERR2 = 65535

        If RB_入力_16進数.Checked = True Then
            Dim 入力10進 As Integer = Convert.ToInt32(Txt_入力1.Text, 16)
            Dim 出力2進 As String = Convert.ToString(入力10進, 2).PadLeft(BIT, "0"c)
            ' Substring(1, NB) keeps every bit except the top one, so the string must be exactly
            ' BIT characters long.
            Dim A As String = 出力2進.Substring(1, NB)
            Dim C As String = 出力2進.Substring(0, 1)
            Dim 左シフト As String = A & "0"
            ' The shifted value is held as decimal text in a String. Hex and the "= 0" test below
            ' depend on Visual Basic's implicit conversion back to a number.
            Dim 左シフト10 As String = Convert.ToInt32(左シフト, 2)
            Dim 左シフト16 As String = Hex(左シフト10).PadLeft(SIZE, "0"c)
            Txt_表示1_2進.Text = 出力2進
            Txt_表示3_2進.Text = 左シフト
            Txt_表示1_1016進.Text = 入力10進
            Txt_表示3_1016進.Text = 左シフト10
            Txt_結果.Text = 左シフト16
            Txt_N.Text = 左シフト.Substring(0, 1)
            If 左シフト10 = 0 Then Txt_Z.Text = 1 Else Txt_Z.Text = 0
            Txt_C.Text = C
        Else
            ' The range check must come before the binary string is built, because a value over
            ' ERR2 would give more than BIT characters and the Substring calls would then pick the
            ' wrong bits.
            Dim 入力10進 As Integer = Convert.ToInt32(Txt_入力1.Text)
            If 入力10進 > ERR2 Then
                MsgBox("入力は" & ERR2 & "までです。", MsgBoxStyle.Exclamation, "エラー")
                Exit Sub
            End If
            Dim 出力2進 As String = Convert.ToString(入力10進, 2).PadLeft(BIT, "0"c)
            Dim A As String = 出力2進.Substring(1, NB)
            Dim C As String = 出力2進.Substring(0, 1)
            Dim 左シフト As String = A & "0"
            Dim 左シフト10 As String = Convert.ToInt32(左シフト, 2)
            Dim 入力10進16 As String = Hex(入力10進).PadLeft(SIZE, "0"c)
            Dim 左シフト16 As String = Hex(左シフト10).PadLeft(SIZE, "0"c)
            Txt_表示1_2進.Text = 出力2進
            Txt_表示3_2進.Text = 左シフト
            Txt_表示1_1016進.Text = 入力10進16
            Txt_表示3_1016進.Text = 左シフト16
            Txt_結果.Text = 左シフト10
            Txt_N.Text = 左シフト.Substring(0, 1)
            If 左シフト10 = 0 Then Txt_Z.Text = 1 Else Txt_Z.Text = 0
            Txt_C.Text = C
        End If
    End Sub
    ''' <summary>
    ''' Logical shift right: the lowest bit goes to C and a "0" is prepended to the first NB bits.
    ''' Example, 8-bit hex 81: C = "1" and the result is 01000000 = 64, shown as 40.
    ''' </summary>
    Public Sub 右シフト()
        Dim BIT, NB, ERR2, SIZE As Integer

        If Txt_入力1.Text = "" Then
            MsgBox("入力されていません。", MsgBoxStyle.Exclamation, "エラー")
            Exit Sub
        End If
        If RB_8bit.Checked = True Then BIT = 8 : NB = 7 : SIZE = 2 : ERR2 = 255 Else BIT = 16 : NB = 15 : SIZE = 4 : ERR2 = 65535

        If RB_入力_16進数.Checked = True Then
            Dim 入力10進 As Integer = Convert.ToInt32(Txt_入力1.Text, 16)
            Dim 出力2進 As String = Convert.ToString(入力10進, 2).PadLeft(BIT, "0"c)
            Dim C, 右シフト, 右シフト10, 右シフト16 As String
            ' Index NB is the last character of the padded string, which is the lowest bit.
            C = 出力2進.Substring(NB, 1)
            Dim B As String = 出力2進.Substring(0, NB)
            右シフト = "0" & B
            右シフト10 = Convert.ToInt32(右シフト, 2)
            右シフト16 = Hex(右シフト10).PadLeft(SIZE, "0"c)
            Txt_表示1_2進.Text = 出力2進
            Txt_表示3_2進.Text = 右シフト
            Txt_表示1_1016進.Text = 入力10進
            Txt_表示3_1016進.Text = 右シフト10
            Txt_結果.Text = 右シフト16
            ' N is always "0" here, because the prepended character is the new top bit.
            Txt_N.Text = 右シフト.Substring(0, 1)
            If 右シフト10 = 0 Then Txt_Z.Text = 1 Else Txt_Z.Text = 0
            Txt_C.Text = C
        Else
            Dim 入力10進 As Integer = Convert.ToInt32(Txt_入力1.Text)
            If 入力10進 > ERR2 Then
                MsgBox("入力は" & ERR2 & "までです。", MsgBoxStyle.Exclamation, "エラー")
                Exit Sub
            End If
            Dim 出力2進 As String = Convert.ToString(入力10進, 2).PadLeft(BIT, "0"c)
            Dim C, 右シフト, 右シフト10, 右シフト16 As String
            C = 出力2進.Substring(NB, 1)
            Dim B As String = 出力2進.Substring(0, NB)
            右シフト = "0" & B
            右シフト10 = Convert.ToInt32(右シフト, 2)
            Dim 入力10進16 As String = Hex(入力10進).PadLeft(SIZE, "0"c)
            右シフト16 = Hex(右シフト10).PadLeft(SIZE, "0"c)
            Txt_表示1_2進.Text = 出力2進
            Txt_表示3_2進.Text = 右シフト
            Txt_表示1_1016進.Text = 入力10進16
            Txt_表示3_1016進.Text = 右シフト16
            Txt_結果.Text = 右シフト10
            Txt_N.Text = 右シフト.Substring(0, 1)
            If 右シフト10 = 0 Then Txt_Z.Text = 1 Else Txt_Z.Text = 0
            Txt_C.Text = C
        End If
    End Sub
    ''' <summary>
    ''' Rotates left within BIT bits: the top bit moves to the low end and is also copied to C. The
    ''' old carry is not shifted in. Example, 8-bit hex 81: the result is 00000011 = 3, shown as 03
    ''' with C=1 and N=0.
    ''' </summary>
    Public Sub 左ローテート()
        Dim BIT, BIT1, SIZE, ERR2 As Integer

        If Txt_入力1.Text = "" Then
            MsgBox("入力されていません。", MsgBoxStyle.Exclamation, "エラー")
            Exit Sub
        End If
        If RB_8bit.Checked = True Then BIT = 8 : BIT1 = 7 : SIZE = 2 : ERR2 = 255 Else BIT = 16 : BIT1 = 15 : SIZE = 4 : ERR2 = 65535

        If RB_入力_16進数.Checked = True Then
            Dim 入力10進 As Integer = Convert.ToInt32(Txt_入力1.Text, 16)
            Dim 出力2進 As String = Convert.ToString(入力10進, 2).PadLeft(BIT, "0"c)
            Dim N, 左ローテート, 左ローテート10, 左ローテート16 As String
            ' The local N holds the old top bit, which becomes both the new lowest bit and the C
            ' flag; it is not the N flag.
            N = 出力2進.Substring(0, 1)
            Dim B As String = 出力2進.Substring(1, BIT1)
            左ローテート = B & N
            左ローテート10 = Convert.ToInt32(左ローテート, 2)
            左ローテート16 = Hex(左ローテート10).PadLeft(SIZE, "0"c)
            Txt_表示1_2進.Text = 出力2進
            Txt_表示3_2進.Text = 左ローテート
            Txt_表示1_1016進.Text = 入力10進
            Txt_表示3_1016進.Text = 左ローテート10
            Txt_結果.Text = 左ローテート16
            Txt_N.Text = 左ローテート.Substring(0, 1)
            If 左ローテート10 = 0 Then Txt_Z.Text = 1 Else Txt_Z.Text = 0
            Txt_C.Text = N
        Else
            Dim 入力10進 As Integer = Convert.ToInt32(Txt_入力1.Text)
            If 入力10進 > ERR2 Then
                MsgBox("入力は" & ERR2 & "までです。", MsgBoxStyle.Exclamation, "エラー")
                Exit Sub
            End If
            Dim 出力2進 As String = Convert.ToString(入力10進, 2).PadLeft(BIT, "0"c)
            Dim N, 左ローテート, 左ローテート10, 左ローテート16 As String
            Dim B As String = 出力2進.Substring(1, BIT1)
            N = 出力2進.Substring(0, 1)
            左ローテート = B & N
            左ローテート10 = Convert.ToInt32(左ローテート, 2)

            Dim 入力10進16 As String = Hex(入力10進).PadLeft(SIZE, "0"c)
            左ローテート16 = Hex(左ローテート10).PadLeft(SIZE, "0"c)

            Txt_表示1_2進.Text = 出力2進
            Txt_表示3_2進.Text = 左ローテート
            Txt_表示1_1016進.Text = 入力10進16
            Txt_表示3_1016進.Text = 左ローテート16
            Txt_結果.Text = 左ローテート10
            Txt_N.Text = 左ローテート.Substring(0, 1)
            If 左ローテート10 = 0 Then Txt_Z.Text = 1 Else Txt_Z.Text = 0
            Txt_C.Text = N
        End If
    End Sub
    ''' <summary>
    ''' Rotates right within BIT bits: the lowest bit moves to the front and is copied to C.
    ''' Example, 8-bit hex 81: the result is 11000000 = 192, shown as C0 with N=1 and C=1. In
    ''' 16-bit, 0001 becomes 8000.
    ''' </summary>
    Public Sub 右ローテート()
        Dim BIT, BIT1, SIZE, ERR2 As Integer

        If Txt_入力1.Text = "" Then
            MsgBox("入力されていません。", MsgBoxStyle.Exclamation, "エラー")
            Exit Sub
        End If
        If RB_8bit.Checked = True Then BIT = 8 : BIT1 = 7 : SIZE = 2 : ERR2 = 255 Else BIT = 16 : BIT1 = 15 : SIZE = 4 : ERR2 = 65535

        If RB_入力_16進数.Checked = True Then
            Dim 入力10進 As Integer = Convert.ToInt32(Txt_入力1.Text, 16)
            Dim 出力2進 As String = Convert.ToString(入力10進, 2).PadLeft(BIT, "0"c)
            Dim N, B, 右ローテート, 右ローテート10, 右ローテート16 As String
            ' BIT1 = BIT - 1 indexes the last character, so N is the lowest bit and B holds the
            ' remaining higher bits in order.
            N = 出力2進.Substring(BIT1, 1)
            B = 出力2進.Substring(0, BIT1)
            右ローテート = N & B
            右ローテート10 = Convert.ToInt32(右ローテート, 2)
            右ローテート16 = Hex(右ローテート10).PadLeft(SIZE, "0"c)
            Txt_表示1_2進.Text = 出力2進
            Txt_表示3_2進.Text = 右ローテート
            Txt_表示1_1016進.Text = 入力10進
            Txt_表示3_1016進.Text = 右ローテート10
            Txt_結果.Text = 右ローテート16
            Txt_N.Text = 右ローテート.Substring(0, 1)
            If 右ローテート10 = 0 Then Txt_Z.Text = 1 Else Txt_Z.Text = 0
            Txt_C.Text = N
        Else

            Dim 入力10進 As Integer = Convert.ToInt32(Txt_入力1.Text)
            If 入力10進 > ERR2 Then
                MsgBox("入力は" & ERR2 & "までです。", MsgBoxStyle.Exclamation, "エラー")
                Exit Sub
            End If
            Dim 出力2進 As String = Convert.ToString(入力10進, 2).PadLeft(BIT, "0"c)
            Dim N, B, 右ローテート, 右ローテート10, 右ローテート16 As String
            N = 出力2進.Substring(BIT1, 1)
            B = 出力2進.Substring(0, BIT1)
            右ローテート = N & B
            右ローテート10 = Convert.ToInt32(右ローテート, 2)

            Dim 入力10進16 As String = Hex(入力10進).PadLeft(SIZE, "0"c)
            右ローテート16 = Hex(右ローテート10).PadLeft(SIZE, "0"c)

            Txt_表示1_2進.Text = 出力2進
            Txt_表示3_2進.Text = 右ローテート
            Txt_表示1_1016進.Text = 入力10進16
            Txt_表示3_1016進.Text = 右ローテート16
            Txt_結果.Text = 右ローテート10
            Txt_N.Text = 右ローテート.Substring(0, 1)
            If 右ローテート10 = 0 Then Txt_Z.Text = 1 Else Txt_Z.Text = 0
            Txt_C.Text = N
        End If
    End Sub
    ''' <summary>
    ''' Adds with carry-in. The raw sum can reach 2*ERR2 + 1 (511 or 131071), so subtracting ERR2 +
    ''' 1 once is enough to wrap it. Example, 8-bit hex FF + 02 with carry: 258 becomes 2, with C=1,
    ''' Z=0 and N=0.
    ''' </summary>
    Public Sub 加算()
        Dim BIT, SIZE, ERR2 As Integer

        If Txt_入力1.Text = "" OrElse Txt_入力2.Text = "" Then
            MsgBox("入力されていません。", MsgBoxStyle.Exclamation, "エラー")
            Exit Sub
        End If

        If RB_8bit.Checked = True Then BIT = 8 : SIZE = 2 : ERR2 = 255 Else BIT = 16 : SIZE = 4 : ERR2 = 65535
        If RB_入力_16進数.Checked = True Then
            Dim キャリー, 足し算結果10 As Integer
            ' The carry-in is 0 only when "no carry" is selected, and 1 otherwise.
            If RB_キャリーなし.Checked = True Then キャリー = 0 Else キャリー = 1
            Dim 入力10進1 As Integer = Convert.ToInt32(Txt_入力1.Text, 16)
            Dim 入力10進2 As Integer = Convert.ToInt32(Txt_入力2.Text, 16)
            Dim 足し算 As Integer = 入力10進1 + 入力10進2 + キャリー

            ' The three comparisons against ERR2 + 1 are mutually exclusive, so exactly one of
            ' them assigns 足し算結果10.
            If 足し算 = ERR2 + 1 Then 足し算結果10 = 0
            If 足し算 > ERR2 + 1 Then 足し算結果10 = 足し算 - (ERR2 + 1)
            If 足し算 < ERR2 + 1 Then 足し算結果10 = 足し算

            Dim 出力2進1 As String = Convert.ToString(入力10進1, 2).PadLeft(BIT, "0"c)
            Dim 出力2進2 As String = Convert.ToString(入力10進2, 2).PadLeft(BIT, "0"c)
            Dim 足し算結果2 As String = Convert.ToString(足し算結果10, 2).PadLeft(BIT, "0"c)
            Dim 足し算結果16 As String = Hex(足し算結果10).PadLeft(SIZE, "0"c)
            Txt_表示1_2進.Text = 出力2進1
            Txt_表示2_2進.Text = 出力2進2
            Txt_表示3_2進.Text = 足し算結果2
            Txt_表示1_1016進.Text = 入力10進1
            Txt_表示2_1016進.Text = 入力10進2
            Txt_表示3_1016進.Text = 足し算結果10
            Txt_結果.Text = 足し算結果16

            Txt_N.Text = 足し算結果2.Substring(0, 1)
            ' This is the ADC overflow rule, with half = (ERR2 + 1) / 2 (128 in 8-bit, 32768 in
            ' 16-bit). V is 1 only when both operands share a sign bit and the wrapped result's
            ' sign bit differs from it. Example, 8-bit: 7F + 01 = 80
            ' gives V=1, and 01 + C8 gives V=0.
            If ((入力10進1 Xor 足し算結果10) And (入力10進2 Xor 足し算結果10) And ((ERR2 + 1) \ 2)) <> 0 Then
                Txt_V.Text = 1
            Else
                Txt_V.Text = 0
            End If
            If 足し算結果10 = 0 Then Txt_Z.Text = 1 Else Txt_Z.Text = 0

            ' C is taken from the unwrapped sum; the thresholds 256 and 65536 equal ERR2 + 1 for
            ' the two widths.
            If RB_8bit.Checked = True Then
                If 足し算 >= 256 Then Txt_C.Text = 1 Else Txt_C.Text = 0
            Else
                If 足し算 >= 65536 Then Txt_C.Text = 1 Else Txt_C.Text = 0
            End If
        Else

            ' The decimal branch range-checks both operands before adding. Example, 8-bit: 200 +
            ' 100 with no carry gives 300, which wraps to 44 (hex 2C) with C=1.
            Dim キャリー, 足し算結果10 As Integer
            If RB_キャリーなし.Checked = True Then キャリー = 0 Else キャリー = 1
            Dim 入力10進1 As Integer = Convert.ToInt32(Txt_入力1.Text)
            ' Holds the hex text of the second operand for its side display.
            Dim 入力10進3 As String
            Dim 入力10進2 As Integer = Convert.ToInt32(Txt_入力2.Text)
            If 入力10進1 > ERR2 OrElse 入力10進2 > ERR2 Then
                MsgBox("入力は" & ERR2 & "までです。", MsgBoxStyle.Exclamation, "エラー")
                Exit Sub
            End If
            Dim 足し算 As Integer = 入力10進1 + 入力10進2 + キャリー

            If 足し算 = ERR2 + 1 Then 足し算結果10 = 0
            If 足し算 > ERR2 + 1 Then 足し算結果10 = 足し算 - (ERR2 + 1)
            If 足し算 < ERR2 + 1 Then 足し算結果10 = 足し算

            Dim 出力2進1 As String = Convert.ToString(入力10進1, 2).PadLeft(BIT, "0"c)
            Dim 出力2進2 As String = Convert.ToString(入力10進2, 2).PadLeft(BIT, "0"c)
            Dim 足し算結果2 As String = Convert.ToString(足し算結果10, 2).PadLeft(BIT, "0"c)
            Dim 足し算結果16 As String
            Dim 入力10進16_1 As String = Hex(入力10進1).PadLeft(SIZE, "0"c)
            入力10進3 = Hex(入力10進2).PadLeft(SIZE, "0"c)
            足し算結果16 = Hex(足し算結果10).PadLeft(SIZE, "0"c)
            Txt_表示1_2進.Text = 出力2進1
            Txt_表示2_2進.Text = 出力2進2
            Txt_表示3_2進.Text = 足し算結果2
            Txt_表示1_1016進.Text = 入力10進16_1
            Txt_表示2_1016進.Text = 入力10進3
            Txt_表示3_1016進.Text = 足し算結果16
            Txt_結果.Text = 足し算結果10

            Txt_N.Text = 足し算結果2.Substring(0, 1)
            If ((入力10進1 Xor 足し算結果10) And (入力10進2 Xor 足し算結果10) And ((ERR2 + 1) \ 2)) <> 0 Then
                Txt_V.Text = 1
            Else
                Txt_V.Text = 0
            End If
            If 足し算結果10 = 0 Then Txt_Z.Text = 1 Else Txt_Z.Text = 0

            If RB_8bit.Checked = True Then
                If 足し算 >= 256 Then Txt_C.Text = 1 Else Txt_C.Text = 0
            Else
                If 足し算 >= 65536 Then Txt_C.Text = 1 Else Txt_C.Text = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Subtracts with borrow. キャリー here is the borrow: "no carry" gives 1 and "carry" gives 0, so
    ''' the result is a - b - (1 - C). A negative difference wraps by adding ERR2 + 1. Example,
    ''' 8-bit hex 10 - 20 with carry set: 16 &lt; 32, so 256 - 16 = 240, shown as F0 with N=1 and
    ''' C=0.
    ''' </summary>
    Public Sub 減算()
        Dim BIT, SIZE, ERR2 As Integer

        If Txt_入力1.Text = "" OrElse Txt_入力2.Text = "" Then
            MsgBox("入力されていません。", MsgBoxStyle.Exclamation, "エラー")
            Exit Sub
        End If

        If RB_8bit.Checked = True Then BIT = 8 : SIZE = 2 : ERR2 = 255 Else BIT = 16 : SIZE = 4 : ERR2 = 65535
        If RB_入力_16進数.Checked = True Then
            Dim キャリー, 引き算結果10 As Integer
            If RB_キャリーなし.Checked = True Then キャリー = 1 Else キャリー = 0
            Dim 入力10進1 As Integer = Convert.ToInt32(Txt_入力1.Text, 16)
            Dim 入力10進2 As Integer = Convert.ToInt32(Txt_入力2.Text, 16)

            ' The three cases are: exactly zero; underflow, which is wrapped into the width; and a
            ' plain positive difference.
            If 入力10進1 = 入力10進2 + キャリー Then
                引き算結果10 = 0
            ElseIf 入力10進1 < 入力10進2 + キャリー Then
                引き算結果10 = ERR2 + 1 - (入力10進2 + キャリー - 入力10進1)
            Else
                引き算結果10 = 入力10進1 - (入力10進2 + キャリー)
            End If

            Dim 出力2進1 As String = Convert.ToString(入力10進1, 2).PadLeft(BIT, "0"c)
            Dim 出力2進2 As String = Convert.ToString(入力10進2, 2).PadLeft(BIT, "0"c)
            Dim 引き算結果2 As String = Convert.ToString(引き算結果10, 2).PadLeft(BIT, "0"c)
            Dim 引き算結果16 As String = Hex(引き算結果10).PadLeft(SIZE, "0"c)
            Txt_表示1_2進.Text = 出力2進1
            Txt_表示2_2進.Text = 出力2進2
            Txt_表示3_2進.Text = 引き算結果2
            Txt_表示1_1016進.Text = 入力10進1
            Txt_表示2_1016進.Text = 入力10進2
            Txt_表示3_1016進.Text = 引き算結果10
            Txt_結果.Text = 引き算結果16
            Txt_N.Text = 引き算結果2.Substring(0, 1)
            If RB_SBC.Checked Then
                ' This is the SBC overflow rule. V is 1 only when the operands' sign bits differ
                ' and the result's sign bit differs from the first operand's.
                If ((入力10進1 Xor 入力10進2) And (入力10進1 Xor 引き算結果10) And ((ERR2 + 1) \ 2)) <> 0 Then Txt_V.Text = 1 Else Txt_V.Text = 0
            Else
                ' CMP leaves V as "-", so only SBC ever writes a 0 or 1 here. Example for SBC: hex
                ' 80 - 01 with carry set gives 7F, and (80 Xor 01) And (80 Xor 7F) And 80 = 80, so
                ' V=1.
                Txt_V.Text = "-"
            End If
            If 引き算結果10 = 0 Then Txt_Z.Text = 1 Else Txt_Z.Text = 0
            ' C is 1 when nothing was borrowed, that is when the minuend is at least the
            ' subtrahend plus the borrow. Example: 20 - 10 with carry set gives C=1.
            If 入力10進1 < 入力10進2 + キャリー Then Txt_C.Text = 0 Else Txt_C.Text = 1
        Else
            ' The decimal branch follows the same steps after the range check. For CMP the mode
            ' handler forces "carry" on, so the borrow is 0 and the flags reflect a plain a - b.
            ' The result is still computed and written into the hidden fields.
            Dim キャリー, 引き算結果10 As Integer
            If RB_キャリーなし.Checked = True Then キャリー = 1 Else キャリー = 0
            Dim 入力10進1 As Integer = Convert.ToInt32(Txt_入力1.Text)
            Dim 入力10進2 As Integer = Convert.ToInt32(Txt_入力2.Text)
            If 入力10進1 > ERR2 OrElse 入力10進2 > ERR2 Then
                MsgBox("入力は" & ERR2 & "までです。", MsgBoxStyle.Exclamation, "エラー")
                Exit Sub
            End If

            If 入力10進1 = 入力10進2 + キャリー Then
                引き算結果10 = 0
            ElseIf 入力10進1 < 入力10進2 + キャリー Then
                引き算結果10 = ERR2 + 1 - (入力10進2 + キャリー - 入力10進1)
            Else
                引き算結果10 = 入力10進1 - (入力10進2 + キャリー)
            End If

            Dim 出力2進1 As String = Convert.ToString(入力10進1, 2).PadLeft(BIT, "0"c)
            Dim 出力2進2 As String = Convert.ToString(入力10進2, 2).PadLeft(BIT, "0"c)
            Dim 引き算結果2 As String = Convert.ToString(引き算結果10, 2).PadLeft(BIT, "0"c)
            Dim 入力10進16_1 As String = Hex(入力10進1).PadLeft(SIZE, "0"c)
            Dim 入力10進16_2 As String = Hex(入力10進2).PadLeft(SIZE, "0"c)
            Dim 引き算結果16 As String = Hex(引き算結果10).PadLeft(SIZE, "0"c)
            Txt_表示1_2進.Text = 出力2進1
            Txt_表示2_2進.Text = 出力2進2
            Txt_表示3_2進.Text = 引き算結果2
            Txt_表示1_1016進.Text = 入力10進16_1
            Txt_表示2_1016進.Text = 入力10進16_2
            Txt_表示3_1016進.Text = 引き算結果16
            Txt_結果.Text = 引き算結果10
            Txt_N.Text = 引き算結果2.Substring(0, 1)
            If RB_SBC.Checked Then
                If ((入力10進1 Xor 入力10進2) And (入力10進1 Xor 引き算結果10) And ((ERR2 + 1) \ 2)) <> 0 Then Txt_V.Text = 1 Else Txt_V.Text = 0
            Else
                Txt_V.Text = "-"
            End If
            If 引き算結果10 = 0 Then Txt_Z.Text = 1 Else Txt_Z.Text = 0
            If 入力10進1 < 入力10進2 + キャリー Then Txt_C.Text = 0 Else Txt_C.Text = 1
        End If
    End Sub
    ''' <summary>
    ''' Bit test: Z comes from the AND of the two operands, while N and V are copied from the top
    ''' two bits of the second operand, not from the AND. C is not written. Example, 8-bit hex 0F
    ''' and C0: the AND is 00, so Z=1, N=1 and V=1.
    ''' </summary>
    Public Sub bit()
        Dim BIT, SIZE, ERR2 As Integer

        If Txt_入力1.Text = "" OrElse Txt_入力2.Text = "" Then
            MsgBox("入力されていません。", MsgBoxStyle.Exclamation, "エラー")
            Exit Sub
        End If

        If RB_8bit.Checked = True Then BIT = 8 : SIZE = 2 : ERR2 = 255 Else BIT = 16 : SIZE = 4 : ERR2 = 65535
        If RB_入力_16進数.Checked = True Then
            Dim 入力10進1 As Integer = Convert.ToInt32(Txt_入力1.Text, 16)
            Dim 入力10進2 As Integer = Convert.ToInt32(Txt_入力2.Text, 16)
            Dim AND_bit As Integer = 入力10進1 And 入力10進2
            Dim 入力2進1 As String = Convert.ToString(入力10進1, 2).PadLeft(BIT, "0"c)
            Dim 入力2進2 As String = Convert.ToString(入力10進2, 2).PadLeft(BIT, "0"c)
            Dim AND_bit2 As String = Convert.ToString(AND_bit, 2).PadLeft(BIT, "0"c)
            Dim AND_bit16 As String = Hex(AND_bit).PadLeft(SIZE, "0"c)
            Txt_表示1_2進.Text = 入力2進1
            Txt_表示2_2進.Text = 入力2進2
            Txt_表示3_2進.Text = AND_bit2
            Txt_表示1_1016進.Text = 入力10進1
            Txt_表示2_1016進.Text = 入力10進2
            Txt_表示3_1016進.Text = AND_bit
            Txt_結果.Text = AND_bit16

            ' These indices read the top two bits of the padded string: bits 7 and 6 in 8-bit,
            ' bits 15 and 14 in 16-bit.
            Txt_N.Text = 入力2進2.Substring(0, 1)   '入力10進2
            Txt_V.Text = 入力2進2.Substring(1, 1)   '入力10進2
            If AND_bit = 0 Then Txt_Z.Text = 1 Else Txt_Z.Text = 0
        Else
            Dim 入力10進1 As Integer = Convert.ToInt32(Txt_入力1.Text)
            Dim 入力10進2 As Integer = Convert.ToInt32(Txt_入力2.Text)
            If 入力10進1 > ERR2 OrElse 入力10進2 > ERR2 Then
                MsgBox("入力は" & ERR2 & "までです。", MsgBoxStyle.Exclamation, "エラー")
                Exit Sub
            End If
            Dim 入力2進1 As String = Convert.ToString(入力10進1, 2).PadLeft(BIT, "0"c)
            Dim 入力2進2 As String = Convert.ToString(入力10進2, 2).PadLeft(BIT, "0"c)
            Dim AND_bit As Integer = 入力10進1 And 入力10進2
            Dim AND_bit2 As String = Convert.ToString(AND_bit, 2).PadLeft(BIT, "0"c)
            Dim 入力10進16_1 As String = Hex(入力10進1).PadLeft(SIZE, "0"c)
            Dim 入力10進16_2 As String = Hex(入力10進2).PadLeft(SIZE, "0"c)
            Dim AND_bit16 As String = Hex(AND_bit).PadLeft(SIZE, "0"c)
            Txt_表示1_2進.Text = 入力2進1
            Txt_表示2_2進.Text = 入力2進2
            Txt_表示3_2進.Text = AND_bit2
            Txt_表示1_1016進.Text = 入力10進16_1
            Txt_表示2_1016進.Text = 入力10進16_2
            Txt_表示3_1016進.Text = AND_bit16
            Txt_結果.Text = AND_bit

            Txt_N.Text = 入力2進2.Substring(0, 1)
            Txt_V.Text = 入力2進2.Substring(1, 1)
            If AND_bit = 0 Then Txt_Z.Text = 1 Else Txt_Z.Text = 0
        End If
    End Sub
    ''' <summary>
    ''' Plain wrap-around add or subtract with no carry and no flags; the result is masked with ERR2
    ''' (FF or FFFF). Because Integer is two's complement, a negative difference masks to the top of
    ''' the range. Example, 8-bit hex 05 - 07 = -2, which becomes FE (254). In 16-bit, FFFF + 0001
    ''' becomes 0000.
    ''' </summary>
    Public Sub 加算減算()
        Dim BIT, SIZE, ERR2 As Integer
        If Txt_入力1.Text = "" OrElse Txt_入力2.Text = "" Then
            MsgBox("入力されていません。", MsgBoxStyle.Exclamation, "エラー")
            Exit Sub
        End If

        If RB_8bit.Checked = True Then BIT = 8 : SIZE = 2 : ERR2 = 255 Else BIT = 16 : SIZE = 4 : ERR2 = 65535
        If RB_入力_16進数.Checked = True Then
            Dim 入力10進1 As Integer = Convert.ToInt32(Txt_入力1.Text, 16)
            Dim 入力10進2 As Integer = Convert.ToInt32(Txt_入力2.Text, 16)
            Dim AND_bit As Integer
            ' RB_加算 chooses between addition and subtraction, since this method serves both
            ' buttons.
            If RB_加算.Checked Then AND_bit = (入力10進1 + 入力10進2) And ERR2 Else AND_bit = (入力10進1 - 入力10進2) And ERR2
            Dim AND_bit16 As String = Hex(AND_bit).PadLeft(SIZE, "0"c)
            Dim 入力2進1 As String = Convert.ToString(入力10進1, 2).PadLeft(BIT, "0"c)
            Dim 入力2進2 As String = Convert.ToString(入力10進2, 2).PadLeft(BIT, "0"c)
            Dim AND_bit2 As String = Convert.ToString(AND_bit, 2).PadLeft(BIT, "0"c)
            Txt_表示1_1016進.Text = 入力10進1
            Txt_表示2_1016進.Text = 入力10進2
            Txt_表示3_1016進.Text = AND_bit
            Txt_表示1_2進.Text = 入力2進1
            Txt_表示2_2進.Text = 入力2進2
            Txt_表示3_2進.Text = AND_bit2
            Txt_結果.Text = AND_bit16
        Else
            Dim 入力10進1 As Integer = Convert.ToInt32(Txt_入力1.Text)
            Dim 入力10進2 As Integer = Convert.ToInt32(Txt_入力2.Text)
            If 入力10進1 > ERR2 OrElse 入力10進2 > ERR2 Then
                MsgBox("入力は" & ERR2 & "までです。", MsgBoxStyle.Exclamation, "エラー")
                Exit Sub
            End If
            Dim AND_bit As Integer
            If RB_加算.Checked Then AND_bit = (入力10進1 + 入力10進2) And ERR2 Else AND_bit = (入力10進1 - 入力10進2) And ERR2
            Dim 入力10進16_1 As String = Hex(入力10進1).PadLeft(SIZE, "0"c)
            Dim 入力10進16_2 As String = Hex(入力10進2).PadLeft(SIZE, "0"c)
            Dim AND_bit16 As String = Hex(AND_bit And ERR2).PadLeft(SIZE, "0"c)
            Dim 入力2進1 As String = Convert.ToString(入力10進1, 2).PadLeft(BIT, "0"c)
            Dim 入力2進2 As String = Convert.ToString(入力10進2, 2).PadLeft(BIT, "0"c)
            Dim AND_bit2 As String = Convert.ToString(AND_bit, 2).PadLeft(BIT, "0"c)
            Txt_表示1_1016進.Text = 入力10進16_1
            Txt_表示2_1016進.Text = 入力10進16_2
            Txt_表示3_1016進.Text = AND_bit16
            Txt_表示1_2進.Text = 入力2進1
            Txt_表示2_2進.Text = 入力2進2
            Txt_表示3_2進.Text = AND_bit2
            Txt_結果.Text = AND_bit
        End If
    End Sub

    ''' <summary>
    ''' Empties the inputs and result fields and sets the flags to "-". Every mode, radix and width
    ''' handler calls this through PerformClick, so switching any of them throws away the current
    ''' entries.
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
    ''' Both input boxes share this filter. Hex mode accepts 0-9, A-F, a-f and backspace; decimal
    ''' mode accepts only digits and backspace. Setting e.Handled to True discards the key, and a
    ''' minus sign is not among the accepted keys.
    ''' </summary>
    Private Sub TextBox_任意データ_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_入力1.KeyPress, Txt_入力2.KeyPress
        If RB_入力_16進数.Checked = True Then
            If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> "A"c And e.KeyChar <> "a"c And e.KeyChar <> "B"c And e.KeyChar <> "b"c And _
          e.KeyChar <> "C"c And e.KeyChar <> "c"c And e.KeyChar <> "D"c And e.KeyChar <> "d"c And e.KeyChar <> "E"c And e.KeyChar <> "e"c And _
          e.KeyChar <> "F"c And e.KeyChar <> "f"c And e.KeyChar <> vbBack Then e.Handled = True
        Else
            If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
                e.Handled = True
            End If
        End If
    End Sub


    ''' <summary>
    ''' AND layout: shows the second operand and the result, disables the carry group and resets it
    ''' to "no carry", hides the A and M labels, then clears. CheckedChanged fires both when a radio
    ''' button is checked and when it is unchecked, and this handler does not test the sender's
    ''' state.
    ''' </summary>
    Private Sub RB_and_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_AND.CheckedChanged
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
        Btn_クリア.PerformClick()
    End Sub

    ''' <summary>
    ''' Sets the same layout as the AND handler, with the operation label set to OR.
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
        Btn_クリア.PerformClick()
    End Sub

    ''' <summary>
    ''' Sets the same layout as the AND handler, with the operation label set to XOR.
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
        Btn_クリア.PerformClick()
    End Sub

    ''' <summary>
    ''' Single-operand layout: hides the second operand fields and the equals label, because the
    ''' shift and rotate methods read only Txt_入力1.
    ''' </summary>
    Private Sub RB_左シフト_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_ASL.CheckedChanged
        Lbl_演算名.Text = "　左シフト→"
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
        Btn_クリア.PerformClick()
    End Sub

    ''' <summary>
    ''' Sets the same single-operand layout as the left shift handler, with its own label.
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
        Btn_クリア.PerformClick()
    End Sub

    ''' <summary>
    ''' Sets the same single-operand layout, for rotate left.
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
        Btn_クリア.PerformClick()
    End Sub

    ''' <summary>
    ''' Sets the same single-operand layout, for rotate right.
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
        Btn_クリア.PerformClick()
    End Sub

    ''' <summary>
    ''' Unlike the other operation handlers, this one enables the carry group and leaves the current
    ''' carry choice as it is, which 加算 then uses as carry-in.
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
        Btn_クリア.PerformClick()
    End Sub

    ''' <summary>
    ''' Serves both SBC and CMP and branches on RB_SBC. For CMP it forces "carry" on, so 減算
    ''' subtracts with no borrow, and it hides the result fields so only the flags are shown.
    ''' </summary>
    Private Sub RB_減算_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_SBC.CheckedChanged, RB_CMP.CheckedChanged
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
            RB_キャリーあり.Checked = True
            Txt_結果.Visible = False
            Txt_表示3_2進.Visible = False
            Txt_表示3_1016進.Visible = False
            Lbl_イコール.Visible = False
        End If
        Lbl_A.Visible = False
        Lbl_M.Visible = False
        Btn_クリア.PerformClick()
    End Sub

    ''' <summary>
    ''' Bit-test layout: shows the A and M labels next to the two operands, with the operation label
    ''' set to "AND".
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
        Btn_クリア.PerformClick()
    End Sub

    ''' <summary>
    ''' Serves both the plain add and plain subtract buttons. Unlike the other operation handlers,
    ''' it also sets MaxLength from the radix and width: 2 or 4 hex digits, or 3 or 5 decimal
    ''' digits.
    ''' </summary>
    Private Sub RB_加算減算_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_加算.CheckedChanged, RB_減算.CheckedChanged
        If RB_入力_16進数.Checked Then
            If RB_8bit.Checked Then
                Txt_入力1.MaxLength = 2
                Txt_入力2.MaxLength = 2
            Else
                Txt_入力1.MaxLength = 4
                Txt_入力2.MaxLength = 4
            End If
        Else
            If RB_8bit.Checked Then
                Txt_入力1.MaxLength = 3
                Txt_入力2.MaxLength = 3
            Else
                Txt_入力1.MaxLength = 5
                Txt_入力2.MaxLength = 5
            End If
        End If
        If RB_加算.Checked Then Lbl_演算名.Text = " +" Else Lbl_演算名.Text = " -"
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
    End Sub

    ''' <summary>
    ''' In hex mode, 2 or 4 digits allow at most FF or FFFF. The form is cleared because text
    ''' entered in the old radix may not parse in the new one. The label texts swap between 16進 and
    ''' 10進, matching how hex mode shows the result in hex and the side fields in decimal, while
    ''' decimal mode does the reverse.
    ''' </summary>
    Private Sub RB_入力_16進数_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_入力_16進数.CheckedChanged
        If RB_8bit.Checked Then
            Txt_入力1.MaxLength = 2
            Txt_入力2.MaxLength = 2
        Else
            Txt_入力1.MaxLength = 4
            Txt_入力2.MaxLength = 4
        End If
        Btn_クリア.PerformClick()
        Lbl_1016進数_1.Text = "16進"
        Lbl_1016進数_2.Text = "10進"
    End Sub

    ''' <summary>
    ''' 3 or 5 decimal digits allow values up to 999 or 99999, so the range checks in the operation
    ''' methods reject anything over 255 or 65535.
    ''' </summary>
    Private Sub RB_入力_10進数_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_入力_10進数.CheckedChanged
        If RB_8bit.Checked Then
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
    ''' Only RB_8bit is handled. Choosing the other width unchecks RB_8bit, which also fires this
    ''' event and lands in the Else branches with the 16-bit limits. The form is cleared so that no
    ''' operand from the old width is reused.
    ''' </summary>
    Private Sub RB_8bit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_8bit.CheckedChanged
        If RB_入力_16進数.Checked Then
            If RB_8bit.Checked Then
                Btn_クリア.PerformClick()
                Txt_入力1.MaxLength = 2
                Txt_入力2.MaxLength = 2
            Else
                Btn_クリア.PerformClick()
                Txt_入力1.MaxLength = 4
                Txt_入力2.MaxLength = 4
            End If
        Else
            If RB_8bit.Checked Then
                Btn_クリア.PerformClick()
                Txt_入力1.MaxLength = 3
                Txt_入力2.MaxLength = 3
            Else
                Btn_クリア.PerformClick()
                Txt_入力1.MaxLength = 5
                Txt_入力2.MaxLength = 5
            End If
        End If
    End Sub

End Class
