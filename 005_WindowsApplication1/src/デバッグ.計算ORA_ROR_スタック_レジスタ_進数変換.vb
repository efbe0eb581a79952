' Simulates an 8-bit CPU's A, X, Y, P and stack-pointer registers on a debugging form, computing
' logic, compare, bit-test and shift results on two-digit hex strings and showing each flag in a
' combo box whose selected index (0 or 1) is the flag bit. The P text box and the eight flag
' combos mirror each other: a flag change rebuilds P, and a new P value spreads its bits back to
' the combos, with Pテキストチェンジ stopping the echo. Stack actions are chosen in ComboBox_スタック, whose
' selection handler previews the bytes to push or pull. The button then writes or reads page $01
' of ListView_memory, moves the stack pointer with wrap-around, and logs each byte in a five-line
' review list. Register text changes update N and Z and feed the stack and memory data boxes, and
' the hex entry boxes accept only hex digits and Backspace.
Partial Public Class デバッグ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ORs the two hex operands as integers and returns at least two hex digits, e.g. "0F" and "F0"
    ''' give "FF", and a result of 5 pads to "05"; the result goes to Nフラグ and Zフラグ only when the
    ''' matching argument is True.
    ''' </summary>
    Private Function 計算ORA(ByVal HEX_データ1 As String, ByVal HEX_データ2 As String, ByVal N_FLG As Boolean, ByVal Z_FLG As Boolean)
        Dim data1 As Integer = 変換16_10進(HEX_データ1)
        Dim data2 As Integer = 変換16_10進(HEX_データ2)

        Dim 計算結果_int As Integer = data1 Or data2
        Dim 計算結果_hex As String = Hex(計算結果_int).PadLeft(2, "0")
        If N_FLG = True Then
            Nフラグ(計算結果_hex)
        End If
        If Z_FLG = True Then
            Zフラグ(計算結果_hex)
        End If
        Return 計算結果_hex
    End Function

    ''' <summary>
    ''' Same flow as 計算ORA but with Xor, e.g. "FF" and "0F" give "F0".
    ''' </summary>
    Private Function 計算EOR(ByVal HEX_データ1 As String, ByVal HEX_データ2 As String, ByVal N_FLG As Boolean, ByVal Z_FLG As Boolean)
        Dim data1 As Integer = 変換16_10進(HEX_データ1)
        Dim data2 As Integer = 変換16_10進(HEX_データ2)

        Dim 計算結果_int As Integer = data1 Xor data2
        Dim 計算結果_hex As String = Hex(計算結果_int).PadLeft(2, "0")
        If N_FLG = True Then
            Nフラグ(計算結果_hex)
        End If
        If Z_FLG = True Then
            Zフラグ(計算結果_hex)
        End If
        Return 計算結果_hex
    End Function
    ''' <summary>
    ''' Sets N, Z and C from the first operand minus the second and leaves both operands unchanged;
    ''' the form's flag combos use index 0 for a clear flag and 1 for a set one.
    ''' </summary>
    Sub 計算_CMPXY(ByVal HEX_データ1 As String, ByVal HEX_データ2 As String)
        Dim 計算結果_hex As String
        Dim 計算結果_int As Integer

        Dim data1 As Integer = 変換16_10進(HEX_データ1)
        Dim data2 As Integer = 変換16_10進(HEX_データ2)

        ' A lower first operand wraps through &H100, e.g. "10" minus "20" gives &H100 - &H10 =
        ' &HF0; the result is then cut to its low byte as two digits.
        If data1 = data2 Then
            計算結果_int = 0
        ElseIf data1 < data2 Then
            計算結果_int = &H100 - (data2 - data1)
        Else
            計算結果_int = data1 - data2
        End If


        計算結果_hex = Hex(計算結果_int).PadLeft(4, "0").Substring(2, 2)
        Nフラグ(計算結果_hex)
        Zフラグ(計算結果_hex)
        ' C is 0 only when the first operand is lower (a borrow), and 1 for equal or greater.
        If data1 < data2 Then
            CBox_C_flag.SelectedIndex = 0
        Else
            CBox_C_flag.SelectedIndex = 1
        End If

    End Sub
    ''' <summary>
    ''' N and V are copied straight from bits 7 and 6 of the second operand, while Z depends on the
    ''' AND of both; e.g. "01" with "C0" sets N=1 and V=1, and because 01 And C0 is 0 it sets Z=1.
    ''' No register is changed.
    ''' </summary>
    Sub 計算BIT(ByVal HEX_データ1 As String, ByVal HEX_データ2 As String)
        Dim data1_int As Integer
        Dim data2_hex As String
        Dim N_int As Integer
        Dim V_int As Integer
        data1_int = 変換16_10進(HEX_データ1)
        Dim data2_int As Integer = 変換16_10進(HEX_データ2)

        data2_hex = 変換16_2進(HEX_データ2)

        ' Implicit String-to-Integer conversion turns the "0" or "1" digit into the combo index;
        ' this relies on 変換16_2進 returning exactly eight digits, i.e. an operand of FF or less.
        N_int = data2_hex.Substring(0, 1)
        V_int = data2_hex.Substring(1, 1)
        Dim data3_int As Integer = data1_int And data2_int
        CBox_N_flag.SelectedIndex = N_int
        CBox_V_flag.SelectedIndex = V_int
        If data3_int = 0 Then
            CBox_Z_flag.SelectedIndex = 1
        Else
            CBox_Z_flag.SelectedIndex = 0
        End If

    End Sub


    ''' <summary>
    ''' Shifts left on the 8-digit binary string: bit 7 drops into C and a "0" enters bit 0, e.g.
    ''' "81" gives "00000010" = "02" with C=1; each flag is written only when its argument is True.
    ''' </summary>
    Private Function 計算ASL(ByVal HEX_データ As String, ByVal N_FLG As Boolean, ByVal Z_FLG As Boolean, ByVal C_FLG As Boolean)
        Dim 計算結果_hex As String
        Dim 計算結果_2 As String = 変換16_2進(HEX_データ)
        Dim 計算結果2_2 = 計算結果_2.Substring(1, 7)
        Dim C_int = Convert.ToInt32(計算結果_2.Substring(0, 1))
        計算結果_hex = 変換2_16進(計算結果2_2 & "0")
        If N_FLG = True Then
            Nフラグ(計算結果_hex)
        End If
        If Z_FLG = True Then
            Zフラグ(計算結果_hex)
        End If
        If C_FLG = True Then
            CBox_C_flag.SelectedIndex = C_int
        End If

        Return 計算結果_hex
    End Function
    ''' <summary>
    ''' Mirror of 計算ASL: bit 0 goes to C and a "0" enters bit 7, e.g. "81" gives "01000000" = "40"
    ''' with C=1, so the result always has bit 7 clear.
    ''' </summary>
    Private Function 計算LSR(ByVal HEX_データ As String, ByVal N_FLG As Boolean, ByVal Z_FLG As Boolean, ByVal C_FLG As Boolean)
        Dim 計算結果_hex As String
        Dim 計算結果_2 As String = 変換16_2進(HEX_データ)
        Dim 計算結果2_2 = 計算結果_2.Substring(0, 7)
        Dim C_int = Convert.ToInt32(計算結果_2.Substring(7, 1))
        計算結果_hex = 変換2_16進("0" & 計算結果2_2)
        If N_FLG = True Then
            Nフラグ(計算結果_hex)
        End If
        If Z_FLG = True Then
            Zフラグ(計算結果_hex)
        End If
        If C_FLG = True Then
            CBox_C_flag.SelectedIndex = C_int
        End If
        Return 計算結果_hex
    End Function
    ''' <summary>
    ''' The old C goes to bit 0 and the old bit 7 to C. For example, 81 with C=0 becomes 02 with C=1.
    ''' </summary>
    Private Function 計算ROL(ByVal HEX_データ As String, ByVal N_FLG As Boolean, ByVal Z_FLG As Boolean, ByVal C_FLG As Boolean)
        Dim 計算結果_hex As String
        Dim 計算結果_2 As String = 変換16_2進(HEX_データ)
        Dim 計算結果2_2 = 計算結果_2.Substring(1, 7)
        Dim C_2 = 計算結果_2.Substring(0, 1)
        Dim C_int = Convert.ToInt32(C_2)
        計算結果_hex = 変換2_16進(計算結果2_2 & CBox_C_flag.SelectedIndex)
        If N_FLG = True Then
            Nフラグ(計算結果_hex)
        End If
        If Z_FLG = True Then
            Zフラグ(計算結果_hex)
        End If
        If C_FLG = True Then
            CBox_C_flag.SelectedIndex = C_int
        End If
        Return 計算結果_hex
    End Function
    ''' <summary>
    ''' The old C goes to bit 7 and the old bit 0 to C. For example, 81 with C=0 becomes 40 with C=1.
    ''' </summary>
    Private Function 計算ROR(ByVal HEX_データ As String, ByVal N_FLG As Boolean, ByVal Z_FLG As Boolean, ByVal C_FLG As Boolean)
        Dim 計算結果_hex As String
        Dim 計算結果_2 As String = 変換16_2進(HEX_データ)
        Dim 計算結果2_2 = 計算結果_2.Substring(0, 7)
        Dim C_2 = 計算結果_2.Substring(7, 1)
        Dim C_int = Convert.ToInt32(C_2)
        計算結果_hex = 変換2_16進(CBox_C_flag.SelectedIndex & 計算結果2_2)
        If N_FLG = True Then
            Nフラグ(計算結果_hex)
        End If
        If Z_FLG = True Then
            Zフラグ(計算結果_hex)
        End If
        If C_FLG = True Then
            CBox_C_flag.SelectedIndex = C_int
        End If
        Return 計算結果_hex
    End Function
    Private Sub CBox_連続_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CBox_連続.CheckedChanged
        ' The second address box is editable only while the continuous option is checked.
        If CBox_連続.Checked = True Then
            TextBox_adrres2.Enabled = True
        Else
            TextBox_adrres2.Enabled = False
        End If
    End Sub


    Private Sub Button_スタック入力_Click(sender As Object, e As System.EventArgs) Handles Button_スタック入力.Click
        ' Every action needs a non-empty TextBox_STACK_DATA; entries that do not use it get "-"
        ' from the selection handler so they still pass, while an empty box, e.g. after no program
        ' row was selected, makes the click do nothing.
        If TextBox_STACK_DATA.Text <> "" Then
            If TextBox_STACK_DATA.Text = "" Then

            Else
                ' Entries 0 to 5 push and entries 6 to 11 pull; each S_DATA_PUSH call pushes one
                ' byte, so multi-byte entries push the high byte first.
                If ComboBox_スタック.SelectedIndex = 0 Then
                    TextBox_STACK_DATA.Text = TextBox_STACK_DATA.Text.PadLeft(2, "0")
                    S_DATA_PUSH(TextBox_STACK_DATA.Text, "PHA")

                ElseIf ComboBox_スタック.SelectedIndex = 1 Then
                    TextBox_STACK_DATA.Text = TextBox_STACK_DATA.Text.PadLeft(2, "0")
                    S_DATA_PUSH(TextBox_STACK_DATA.Text, "PHP")

                ElseIf ComboBox_スタック.SelectedIndex = 2 Then
                    TextBox_STACK_DATA2.Text = TextBox_STACK_DATA2.Text.PadLeft(4, "0")
                    ' Pushes the entered address plus 2, high byte first, e.g. "C000" pushes "C0"
                    ' then "02"; padding the sum to four digits makes the split always yield two
                    ' bytes.
                    Dim buf1 As String = Hex(変換16_10進(TextBox_STACK_DATA2.Text) + 2).PadLeft(4, "0")
                    Dim data1_2 As String = buf1.Substring(0, 2)
                    Dim data2_2 As String = buf1.Substring(2, 2)

                    S_DATA_PUSH(data1_2, "PHJ_H")

                    S_DATA_PUSH(data2_2, "PHJ_L")


                ElseIf ComboBox_スタック.SelectedIndex = 3 Then
                    TextBox_STACK_DATA2.Text = TextBox_STACK_DATA2.Text.PadLeft(4, "0")

                    ' Same as the entry above but with the address plus 1, e.g. "C000" pushes "C0"
                    ' then "01", after which B is set.
                    Dim buf1 As String = Hex(変換16_10進(TextBox_STACK_DATA2.Text) + 1).PadLeft(4, "0")
                    Dim data1_2 As String = buf1.Substring(0, 2)
                    Dim data2_2 As String = buf1.Substring(2, 2)

                    S_DATA_PUSH(data1_2, "PHB_H")

                    S_DATA_PUSH(data2_2, "PHB_L")

                    CBox_B_flag.SelectedIndex = 1
                ElseIf ComboBox_スタック.SelectedIndex = 4 Then
                    TextBox_STACK_DATA2.Text = TextBox_STACK_DATA2.Text.PadLeft(4, "0")
                    ' Pushes the address as entered with no offset, high then low, clears B,
                    ' pushes the TextBox_STACK_DATA byte that the selection handler filled from P,
                    ' then sets I.
                    Dim data1_2 As String = TextBox_STACK_DATA2.Text.Substring(0, 2)
                    Dim data2_2 As String = TextBox_STACK_DATA2.Text.Substring(2, 2)

                    S_DATA_PUSH(data1_2, "PHN_H")

                    S_DATA_PUSH(data2_2, "PHN_L")
                    CBox_B_flag.SelectedIndex = 0

                    S_DATA_PUSH(TextBox_STACK_DATA.Text, "PHN_P")
                    CBox_I_flag.SelectedIndex = 1
                ElseIf ComboBox_スタック.SelectedIndex = 5 Then
                    ' Same sequence as the previous entry.
                    TextBox_STACK_DATA2.Text = TextBox_STACK_DATA2.Text.PadLeft(4, "0")
                    Dim data1_2 As String = TextBox_STACK_DATA2.Text.Substring(0, 2)
                    Dim data2_2 As String = TextBox_STACK_DATA2.Text.Substring(2, 2)

                    S_DATA_PUSH(data1_2, "PHI_H")

                    S_DATA_PUSH(data2_2, "PHI_L")
                    CBox_B_flag.SelectedIndex = 0

                    S_DATA_PUSH(TextBox_STACK_DATA.Text, "PHI_P")
                    CBox_I_flag.SelectedIndex = 1

                End If

                ' Pulls run in reverse of the matching pushes: low byte before high, and for
                ' entries 10 and 11 the status byte first.
                If ComboBox_スタック.SelectedIndex = 6 Then
                    S_DATA_PULL(6, "PLA")
                ElseIf ComboBox_スタック.SelectedIndex = 7 Then
                    S_DATA_PULL(7, "PLP")
                ElseIf ComboBox_スタック.SelectedIndex = 8 Then
                    S_DATA_PULL(8, "PLJ_L")
                    S_DATA_PULL(8, "PLJ_H")
                ElseIf ComboBox_スタック.SelectedIndex = 9 Then
                    S_DATA_PULL(9, "PLB_L")
                    S_DATA_PULL(9, "PLB_H")
                ElseIf ComboBox_スタック.SelectedIndex = 10 Then
                    S_DATA_PULL(10, "PLN_P")
                    S_DATA_PULL(10, "PLN_L")
                    S_DATA_PULL(10, "PLN_H")
                ElseIf ComboBox_スタック.SelectedIndex = 11 Then
                    S_DATA_PULL(11, "PLI_P")
                    S_DATA_PULL(11, "PLI_L")
                    S_DATA_PULL(11, "PLI_H")
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes the byte at $01 followed by the current stack pointer and then decrements the
    ''' pointer; the review line is logged first, so it shows the slot written rather than the new
    ''' pointer.
    ''' </summary>
    Sub S_DATA_PUSH(ByVal データ_HEX As String, ByVal ニーモニック名 As String)
        STACK_REBU(TextBox_STACK.Text, データ_HEX, ニーモニック名)

        Dim アドレス移動_key1 As String
        Dim データ入力indx1 As Integer
        Dim データ入力indx2 As Integer
        Dim buf As String


        Dim data As Integer
        data = Convert.ToInt32(TextBox_STACK.Text, 16)
        ' And &HFF wraps 00 down to FF instead of going negative.
        Dim data_next As Integer = (data - 1) And &HFF
        TextBox_STACK.Text = Hex(data_next).PadLeft(2, "0")
        ' The write address uses the pointer from before the decrement, e.g. SP "FD" gives "01FD",
        ' row &H1F0 / 16 = 31 and column D = 13, which is SubItems(14) because subitem 0 is the
        ' row's address text; this expects row n of ListView_memory to hold addresses n*16 to
        ' n*16+15.
        buf = Hex(data + &H100).PadLeft(4, "0")
        データ入力indx1 = CInt(Convert.ToInt32(buf.Substring(0, 3) & "0", 16) / 16)
        データ入力indx2 = Convert.ToInt32(buf.Substring(3, 1), 16)
        ListView_memory.Items(データ入力indx1).SubItems(データ入力indx2 + 1).Text = データ_HEX

        アドレス移動_key1 = buf.Substring(0, 3) & "0"
        アドレス移動(ListView_memory, アドレス移動_key1)
    End Sub
    ''' <summary>
    ''' Loads the register from TextBox_STACK_DATA, which the selection handler filled with the byte
    ''' at SP+1, then increments the pointer with wrap-around (FF becomes 00), scrolls to the new
    ''' slot and logs the byte read there; entries 8 and 9 change no register.
    ''' </summary>
    Sub S_DATA_PULL(ByVal コンボNo As Integer, ByVal ニーモニック名 As String)
        If コンボNo = 6 Then
            ' Assigning A raises TextBox_A_reg_TextChanged, which also updates N and Z from the
            ' pulled value when テキストチェンジ is True.
            TextBox_A_reg.Text = TextBox_STACK_DATA.Text
        ElseIf コンボNo = 7 Then
            ' Assigning P raises TextBox_P_reg_TextChanged, which spreads the pulled byte into the
            ' flag combos.
            TextBox_P_reg.Text = TextBox_STACK_DATA.Text
        ElseIf コンボNo = 10 Then
            TextBox_P_reg.Text = TextBox_STACK_DATA.Text
        ElseIf コンボNo = 11 Then
            TextBox_P_reg.Text = TextBox_STACK_DATA.Text
        End If
        Dim アドレス_HEX As String
        Dim buf1 As String

        Dim data As Integer
        data = Convert.ToInt32(TextBox_STACK.Text, 16) + 1
        data = data And &HFF
        TextBox_STACK.Text = Hex(data).PadLeft(2, "0")
        buf1 = Hex(data + &H100).PadLeft(4, "0")

        'ListView1の表示データ移動
        アドレス_HEX = buf1.Substring(0, 3) & "0"
        アドレス移動(ListView_memory, アドレス_HEX)
        Dim データ_HEX As String = メモリリード(buf1)

        STACK_REBU(TextBox_STACK.Text, データ_HEX, ニーモニック名)

    End Sub
    ''' <summary>
    ''' Keeps at most five lines by dropping the oldest before adding; each line reads like
    ''' "$01FD:3A/PHA", built from the stack-pointer digits, the byte and the mnemonic tag.
    ''' </summary>
    Sub STACK_REBU(ByVal アドレス_HEX As String, ByVal データ_HEX As String, ByVal ニーモニック名 As String)
        If ListBox_STACK_レビュー.Items.Count = 5 Then
            ListBox_STACK_レビュー.Items.RemoveAt(0)
        End If

        ListBox_STACK_レビュー.Items.Add("$01" & アドレス_HEX & ":" & データ_HEX & "/" & ニーモニック名)
    End Sub
    ''' <summary>
    ''' Rounds the jump address down to its 16-byte row start by padding and then replacing the last
    ''' digit with 0, e.g. "123" becomes "0123" and the search key "0120"; the padded text is
    ''' written back into the box.
    ''' </summary>
    Private Sub Button_移動_Click(sender As System.Object, e As System.EventArgs) Handles Button_移動.Click
        TextBox_ジャンプ.Text = TextBox_ジャンプ.Text.PadLeft(4, "0")
        Dim アドレス_HEX As String = TextBox_ジャンプ.Text.Substring(0, 3) & "0"
        アドレス移動(ListView_memory, アドレス_HEX)
    End Sub
    Sub アドレス移動(ByVal list_name As System.Windows.Forms.ListView, ByVal data As String)
        'ListView1の表示データ移動
        Dim lvi As ListViewItem


        ' Prefix search on item text only, with subitems excluded, from the first row; if no row
        ' starts with the key, nothing is scrolled or selected.
        lvi = list_name.FindItemWithText(data, False, 0, True)


        'Itemが見つかった時は選択状態にする
        If lvi IsNot Nothing Then
            list_name.TopItem = lvi
            list_name.TopItem = lvi
            list_name.TopItem = lvi
            ' The found row is selected and focus moves to the list so the selection is visible.
            list_name.TopItem.Selected = True

            list_name.Select()

        End If
    End Sub


    ''' <summary>
    ''' Rebuilds P from all eight flag combos whenever one changes, reading them in N V R B D I Z C
    ''' order as bits 7 to 0, e.g. only N and Z set gives "10000010" = "82".
    ''' </summary>
    Private Sub CBox_N_flag_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CBox_N_flag.SelectedIndexChanged, CBox_V_flag.SelectedIndexChanged, CBox_R_flag.SelectedIndexChanged, CBox_B_flag.SelectedIndexChanged, CBox_D_flag.SelectedIndexChanged, CBox_I_flag.SelectedIndexChanged, CBox_Z_flag.SelectedIndexChanged, CBox_C_flag.SelectedIndexChanged
        If テキストチェンジ = False Then Return
        ' Pテキストチェンジ is False while TextBox_P_reg_TextChanged sets the combos from P, so a
        ' half-updated set of combos is not written back into P during that loop.
        If Pテキストチェンジ = False Then Return
        Dim Cbox_配列(7) As ComboBox
        Cbox_配列(0) = CBox_N_flag
        Cbox_配列(1) = CBox_V_flag
        Cbox_配列(2) = CBox_R_flag
        Cbox_配列(3) = CBox_B_flag
        Cbox_配列(4) = CBox_D_flag
        Cbox_配列(5) = CBox_I_flag
        Cbox_配列(6) = CBox_Z_flag
        Cbox_配列(7) = CBox_C_flag


        ' Stops while any combo has no items yet, because an empty combo gives no 0 or 1 index to
        ' build the bit string from.
        For ccc As Integer = 0 To 7
            If Cbox_配列(ccc).Items.Count = 0 Then Exit Sub
        Next

        Dim Nbuf As String
        Dim Vbuf As String
        Dim Rbuf As String
        Dim Bbuf As String
        Dim Dbuf As String
        Dim Ibuf As String
        Dim Zbuf As String
        Dim Cbuf As String

        Dim C_indx As Integer
        C_indx = CBox_N_flag.SelectedIndex
        Nbuf = C_indx.ToString
        C_indx = CBox_V_flag.SelectedIndex
        Vbuf = C_indx.ToString
        C_indx = CBox_R_flag.SelectedIndex
        Rbuf = C_indx.ToString
        C_indx = CBox_B_flag.SelectedIndex
        Bbuf = C_indx.ToString
        C_indx = CBox_D_flag.SelectedIndex
        Dbuf = C_indx.ToString
        C_indx = CBox_I_flag.SelectedIndex
        Ibuf = C_indx.ToString
        C_indx = CBox_Z_flag.SelectedIndex
        Zbuf = C_indx.ToString
        C_indx = CBox_C_flag.SelectedIndex
        Cbuf = C_indx.ToString
        TextBox_P_reg.Text = Hex(Convert.ToInt32(Nbuf & Vbuf & Rbuf & Bbuf & Dbuf & Ibuf & Zbuf & Cbuf, 2)).PadLeft(2, "0")

    End Sub

    ''' <summary>
    ''' Mirrors A into the stack data box when A PUSH is selected and into the memory data box when
    ''' memory entry 6 is selected, then sets N from bit 7 and Z from zero, e.g. "80" gives N=1, Z=0
    ''' and "00" gives N=0, Z=1.
    ''' </summary>
    Private Sub TextBox_A_reg_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox_A_reg.TextChanged
        If テキストチェンジ = False Then Return
        If ComboBox_スタック.SelectedIndex = 0 Then
            TextBox_STACK_DATA.Text = TextBox_A_reg.Text
        End If
        If ComboBox_メモリ_ニーモック.SelectedIndex = 6 Then
            TextBox_data.Text = TextBox_A_reg.Text
        End If
        ' An empty box keeps the mirrors but skips the flag update, since Convert.ToInt32 cannot
        ' parse an empty string.
        If TextBox_A_reg.Text = "" Then Exit Sub
        Dim Int_A As Integer = Convert.ToInt32(TextBox_A_reg.Text, 16)
        If Int_A >= 128 Then
            CBox_N_flag.SelectedIndex = 1
        Else
            CBox_N_flag.SelectedIndex = 0
        End If


        If Int_A = 0 Then
            CBox_Z_flag.SelectedIndex = 1
        Else
            CBox_Z_flag.SelectedIndex = 0
        End If


    End Sub

    ''' <summary>
    ''' Same as the A handler but for X, mirroring into the memory data box for memory entry 7.
    ''' </summary>
    Private Sub TextBox_X_reg_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox_X_reg.TextChanged
        If テキストチェンジ = False Then Return

        If ComboBox_メモリ_ニーモック.SelectedIndex = 7 Then
            TextBox_data.Text = TextBox_X_reg.Text
        End If
        If TextBox_X_reg.Text = "" Then Exit Sub
        Dim Int_X As Integer = Convert.ToInt32(TextBox_X_reg.Text, 16)

        If Int_X >= 128 Then
            CBox_N_flag.SelectedIndex = 1
        Else
            CBox_N_flag.SelectedIndex = 0
        End If


        If Int_X = 0 Then
            CBox_Z_flag.SelectedIndex = 1
        Else
            CBox_Z_flag.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Same as the A handler but for Y, mirroring into the memory data box for memory entry 8.
    ''' </summary>
    Private Sub TextBox_Y_reg_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox_Y_reg.TextChanged
        If テキストチェンジ = False Then Return
        If ComboBox_メモリ_ニーモック.SelectedIndex = 8 Then
            TextBox_data.Text = TextBox_Y_reg.Text
        End If
        If TextBox_Y_reg.Text = "" Then Exit Sub
        Dim Int_Y As Integer = Convert.ToInt32(TextBox_Y_reg.Text, 16)

        If Int_Y >= 128 Then
            CBox_N_flag.SelectedIndex = 1
        Else
            CBox_N_flag.SelectedIndex = 0
        End If


        If Int_Y = 0 Then
            CBox_Z_flag.SelectedIndex = 1
        Else
            CBox_Z_flag.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Spreads P's eight bits into the flag combos, bit 7 to N down to bit 0 to C, e.g. "82"
    ''' selects index 1 for N and Z and 0 for the rest; it also mirrors P into the stack data box
    ''' when P PUSH is selected.
    ''' </summary>
    Private Sub TextBox_P_reg_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox_P_reg.TextChanged

        ' This is cleared before the guards, so after the early returns below it stays False, and
        ' flag-combo changes do not rebuild P until this handler next runs to its end.
        Pテキストチェンジ = False
        If テキストチェンジ = False Then Return
        If ComboBox_スタック.SelectedIndex = 1 Then
            TextBox_STACK_DATA.Text = TextBox_P_reg.Text
        End If
        If TextBox_P_reg.Text = "" Then Exit Sub
        Dim Int_P As Integer = Convert.ToInt32(TextBox_P_reg.Text, 16)

        Dim Cbuf_P As String = Convert.ToString(Int_P, 2).PadLeft(8, "0")
        Dim CCbuf(7) As String
        For Ccount As Integer = 0 To 7
            CCbuf(Ccount) = Cbuf_P.Substring(Ccount, 1)
        Next
        Dim Cbox_配列(7) As ComboBox
        Cbox_配列(0) = CBox_N_flag
        Cbox_配列(1) = CBox_V_flag
        Cbox_配列(2) = CBox_R_flag
        Cbox_配列(3) = CBox_B_flag
        Cbox_配列(4) = CBox_D_flag
        Cbox_配列(5) = CBox_I_flag
        Cbox_配列(6) = CBox_Z_flag
        Cbox_配列(7) = CBox_C_flag

        For Ccount As Integer = 0 To 7
            If CCbuf(Ccount) = "0" Then
                Cbox_配列(Ccount).SelectedIndex = 0
            Else
                Cbox_配列(Ccount).SelectedIndex = 1
            End If
        Next
        ' Re-enabled only after all eight combos are set, so the combo handler rebuilds P again
        ' for later user edits.
        Pテキストチェンジ = True
    End Sub

    ''' <summary>
    ''' Prefills the stack data boxes and the button caption for the chosen action so the button can
    ''' act on them: pushes take A, P or the selected program row, and pulls read bytes above the
    ''' stack pointer without moving it.
    ''' </summary>
    Private Sub ComboBox_スタック_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox_スタック.SelectedIndexChanged

        If ComboBox_スタック.SelectedIndex = 0 Then
            PUSH_STACK_DATA表示1(TextBox_A_reg.Text, "-", "A PUSH")

        ElseIf ComboBox_スタック.SelectedIndex = 1 Then
            PUSH_STACK_DATA表示1(TextBox_P_reg.Text, "-", "P PUSH")

        ElseIf ComboBox_スタック.SelectedIndex = 2 Then
            ' JSR and BRK put "-" in the byte box, which is still non-empty and so passes the
            ' check in the button handler.
            PUSH_STACK_DATA表示2(1, "JSR PUSH")
        ElseIf ComboBox_スタック.SelectedIndex = 3 Then
            PUSH_STACK_DATA表示2(1, "BRK PUSH")
        ElseIf ComboBox_スタック.SelectedIndex = 4 Then
            PUSH_STACK_DATA表示2(2, "NMI PUSH")
        ElseIf ComboBox_スタック.SelectedIndex = 5 Then
            PUSH_STACK_DATA表示2(2, "IRQ PUSH")
        ElseIf ComboBox_スタック.SelectedIndex = 6 Then
            ' Shows the byte at SP+1, which is the one the next pull will read.
            TextBox_STACK_DATA.Text = PULL_STACK_DATA(1)
            TextBox_STACK_DATA2.Text = "-"
            Button_スタック入力.Text = "A PULL"
        ElseIf ComboBox_スタック.SelectedIndex = 7 Then
            TextBox_STACK_DATA.Text = PULL_STACK_DATA(1)
            TextBox_STACK_DATA2.Text = "-"
            Button_スタック入力.Text = "P PULL"
        ElseIf ComboBox_スタック.SelectedIndex = 8 Then
            Dim data1_16 As String = PULL_STACK_DATA(1)
            Dim data2_16 As String = PULL_STACK_DATA(2)
            ' Rebuilds the address from the low byte at SP+1 and the high byte at SP+2 and adds 1,
            ' e.g. "02" and "C0" give "C002" + 1 = "C003"; the BRK entry below shows the same
            ' bytes without the +1.
            Dim Jdata_buf As String = Hex(Convert.ToInt32(data2_16 & data1_16, 16) + 1).PadLeft(4, "0")
            TextBox_STACK_DATA.Text = "-"
            TextBox_STACK_DATA2.Text = Jdata_buf
            Button_スタック入力.Text = "JSR PULL"
        ElseIf ComboBox_スタック.SelectedIndex = 9 Then
            Dim data1_16 As String = PULL_STACK_DATA(1)
            Dim data2_16 As String = PULL_STACK_DATA(2)
            Dim Jdata_buf As String = (data2_16 & data1_16).PadLeft(4, "0")
            TextBox_STACK_DATA.Text = "-"

            TextBox_STACK_DATA2.Text = Jdata_buf
            Button_スタック入力.Text = "BRK PULL"
        ElseIf ComboBox_スタック.SelectedIndex = 10 Then
            ' Interrupt entries read P at SP+1, the address low byte at SP+2 and the high byte at
            ' SP+3, matching the push order high, low, P on a downward-growing stack.
            Dim data1_16 As String = PULL_STACK_DATA(1)
            Dim data2_16 As String = PULL_STACK_DATA(2)
            Dim data3_16 As String = PULL_STACK_DATA(3)
            Dim Jdata_buf As String = (data3_16 & data2_16).PadLeft(4, "0")
            TextBox_STACK_DATA.Text = data1_16

            TextBox_STACK_DATA2.Text = Jdata_buf
            Button_スタック入力.Text = "NMI PULL"
        ElseIf ComboBox_スタック.SelectedIndex = 11 Then
            Dim data1_16 As String = PULL_STACK_DATA(1)
            Dim data2_16 As String = PULL_STACK_DATA(2)
            Dim data3_16 As String = PULL_STACK_DATA(3)
            Dim Jdata_buf As String = (data3_16 & data2_16).PadLeft(4, "0")
            TextBox_STACK_DATA.Text = data1_16

            TextBox_STACK_DATA2.Text = Jdata_buf
            Button_スタック入力.Text = "IRQ PULL"
        End If
    End Sub
    Sub PUSH_STACK_DATA表示1(ByVal データ1 As String, ByVal データ2 As String, ByVal ボタン表示 As String)
        TextBox_STACK_DATA.Text = データ1
        TextBox_STACK_DATA2.Text = データ2
        Button_スタック入力.Text = ボタン表示
    End Sub
    ''' <summary>
    ''' Takes the address from the first selected row of the list on Form1's active tab; type 1 puts
    ''' "-" in the byte box and type 2 puts the current P there. With no row selected, both boxes
    ''' are cleared, so the button handler does nothing.
    ''' </summary>
    Sub PUSH_STACK_DATA表示2(ByVal タイプ As Integer, ByVal ボタン表示 As String)
        Button_スタック入力.Text = ボタン表示
        Dim リスト番号 As Integer = Form1.TabControl1.SelectedIndex
        Dim lV As ListView = Form1.リスト(リスト番号)
        Dim indx_串 As Integer
        Dim data_串1 As String

        If lV.Items.Count = 0 OrElse lV.SelectedItems.Count = 0 Then
            TextBox_STACK_DATA.Text = ""
            TextBox_STACK_DATA2.Text = ""
            Exit Sub
        End If


        indx_串 = lV.SelectedItems(0).Index
        Dim item_串 As New ListViewItem
        item_串 = lV.SelectedItems(0)
        data_串1 = item_串.Text
        If タイプ = 1 Then
            TextBox_STACK_DATA.Text = "-"
        Else
            TextBox_STACK_DATA.Text = TextBox_P_reg.Text
        End If
        TextBox_STACK_DATA2.Text = data_串1
    End Sub

    ''' <summary>
    ''' Reads the byte at $01 followed by the stack pointer plus the given offset, wrapping within
    ''' the page, without changing the pointer; e.g. SP "FF" with offset 1 reads "0100".
    ''' </summary>
    Function PULL_STACK_DATA(ByVal 読取レン As Integer)
        Dim STACK, aaa As String

        Dim data As Integer
        data = Convert.ToInt32(TextBox_STACK.Text, 16) + 読取レン
        data = data And &HFF

        aaa = Hex(data + &H100).PadLeft(4, "0")
        STACK = メモリリード(aaa)

        Return (STACK)
    End Function

    ''' <summary>
    ''' Applies the chosen operation to A: entries 1 and 2 copy A into X or Y and take N and Z from
    ''' it, entries 3 to 6 shift or rotate A with all three flags, and index 0 does nothing.
    ''' </summary>
    Private Sub Button_A計算_Click(sender As System.Object, e As System.EventArgs) Handles Button_A計算.Click
        If TextBox_A_reg.Text = "" Then Exit Sub

        If ComboBox_A.SelectedIndex = 1 Then
            TextBox_X_reg.Text = TextBox_A_reg.Text
            Nフラグ(TextBox_A_reg.Text)
            Zフラグ(TextBox_A_reg.Text)
        ElseIf ComboBox_A.SelectedIndex = 2 Then
            TextBox_Y_reg.Text = TextBox_A_reg.Text
            Nフラグ(TextBox_A_reg.Text)
            Zフラグ(TextBox_A_reg.Text)
        ElseIf ComboBox_A.SelectedIndex = 3 Then
            ' Writing the result back to A also raises TextBox_A_reg_TextChanged, which sets N and
            ' Z again from the same value.
            TextBox_A_reg.Text = 計算ASL(TextBox_A_reg.Text, True, True, True)
        ElseIf ComboBox_A.SelectedIndex = 4 Then
            TextBox_A_reg.Text = 計算LSR(TextBox_A_reg.Text, True, True, True)
        ElseIf ComboBox_A.SelectedIndex = 5 Then
            TextBox_A_reg.Text = 計算ROL(TextBox_A_reg.Text, True, True, True)
        ElseIf ComboBox_A.SelectedIndex = 6 Then
            TextBox_A_reg.Text = 計算ROR(TextBox_A_reg.Text, True, True, True)
        End If
    End Sub
    ''' <summary>
    ''' X operations: 1 and 2 increment and decrement, 3 copies X to A with N and Z, and 4 copies X
    ''' into the stack pointer without touching the flags.
    ''' </summary>
    Private Sub Button_X計算_Click(sender As System.Object, e As System.EventArgs) Handles Button_X計算.Click
        If TextBox_X_reg.Text = "" Then Exit Sub

        If ComboBox_X.SelectedIndex = 1 Then
            ' The flag arguments are False, yet writing the result to TextBox_X_reg raises its
            ' TextChanged handler, which sets N and Z when テキストチェンジ is True.
            Dim Xbuf As String = 計算INC(TextBox_X_reg.Text, False, False)
            TextBox_X_reg.Text = Xbuf
        ElseIf ComboBox_X.SelectedIndex = 2 Then
            Dim Xbuf As String = 計算DEC(TextBox_X_reg.Text, False, False)
            TextBox_X_reg.Text = Xbuf
        ElseIf ComboBox_X.SelectedIndex = 3 Then
            TextBox_A_reg.Text = TextBox_X_reg.Text
            Nフラグ(TextBox_X_reg.Text)
            Zフラグ(TextBox_X_reg.Text)
        ElseIf ComboBox_X.SelectedIndex = 4 Then
            TextBox_STACK.Text = TextBox_X_reg.Text
        End If
    End Sub

    ''' <summary>
    ''' Same as the X operations but for Y, without the stack-pointer copy.
    ''' </summary>
    Private Sub Button_Y計算_Click(sender As System.Object, e As System.EventArgs) Handles Button_Y計算.Click
        If TextBox_Y_reg.Text = "" Then Exit Sub

        If ComboBox_Y.SelectedIndex = 1 Then
            Dim Xbuf As String = 計算INC(TextBox_Y_reg.Text, False, False)
            TextBox_Y_reg.Text = Xbuf
        ElseIf ComboBox_Y.SelectedIndex = 2 Then
            Dim Xbuf As String = 計算DEC(TextBox_Y_reg.Text, False, False)
            TextBox_Y_reg.Text = Xbuf
        ElseIf ComboBox_Y.SelectedIndex = 3 Then
            TextBox_A_reg.Text = TextBox_Y_reg.Text
            Nフラグ(TextBox_Y_reg.Text)
            Zフラグ(TextBox_Y_reg.Text)
        End If
    End Sub
    ''' <summary>
    ''' Parses a hex string as an Int32; invalid digits or an empty string make Convert.ToInt32
    ''' throw.
    ''' </summary>
    Private Function 変換16_10進(ByVal HEX_データ As String)
        Dim data1 As Integer
        data1 = Convert.ToInt32(HEX_データ, 16)
        Return data1
    End Function
    ''' <summary>
    ''' Returns at least eight binary digits, e.g. "81" gives "10000001"; the shift, rotate and BIT
    ''' code index bits 0 to 7 of it, so they need a value of FF or less.
    ''' </summary>
    Private Function 変換16_2進(ByVal HEX_データ As String)
        Dim data1 As Integer
        Dim 計算結果_2 As String
        data1 = Convert.ToInt32(HEX_データ, 16)
        計算結果_2 = Convert.ToString(data1, 2).PadLeft(8, "0")

        Return 計算結果_2

    End Function

    ''' <summary>
    ''' Keeps only the low byte by padding to four digits and taking the last two, e.g. &amp;H1FE
    ''' gives "01FE" and returns "FE"; this holds for values up to FFFF.
    ''' </summary>
    Private Function 変換10_16進(ByVal INT_データ_1BYTE As Integer)
        Dim 計算結果_hex As String = Hex(INT_データ_1BYTE).PadLeft(4, "0").Substring(2, 2)
        Return 計算結果_hex
    End Function
    ''' <summary>
    ''' Converts a binary string to Int32 and then to the two-digit low byte through 変換10_16進, e.g.
    ''' "00000010" gives "02".
    ''' </summary>
    Private Function 変換2_16進(ByVal 進数2 As String)
        Dim 計算結果_hex As String
        Dim 計算結果_int = Convert.ToInt32(進数2, 2)
        計算結果_hex = 変換10_16進(計算結果_int)
        Return 計算結果_hex
    End Function

    ''' <summary>
    ''' Adds three hex values and truncates to one byte when バイト is 1, or to two bytes otherwise;
    ''' e.g. "FF"+"01"+"00" with 1 gives "0100" and returns "00", and "FFFF"+"0002"+"0" with 2 gives
    ''' "00010001" and returns "0001".
    ''' </summary>
    Private Function 計算HEXプラス(ByVal HEX_データ1 As String, ByVal HEX_データ2 As String, ByVal HEX_データ3 As String, ByVal バイト As String)

        Dim data1 As Integer = Convert.ToInt32(HEX_データ1, 16)
        Dim data2 As Integer = Convert.ToInt32(HEX_データ2, 16)
        Dim data3 As Integer = Convert.ToInt32(HEX_データ3, 16)

        Dim 計算結果_hex As String
        ' バイト is a String compared with the number 1, so Visual Basic converts it to a number for
        ' the test.
        If バイト = 1 Then
            計算結果_hex = Hex(data1 + data2 + data3).PadLeft(4, "0").Substring(2, 2)
        Else
            計算結果_hex = Hex(data1 + data2 + data3).PadLeft(8, "0").Substring(4, 4)
        End If

        Return 計算結果_hex
    End Function

    ''' <summary>
    ''' Lets only 0-9, A-F, a-f and Backspace through; setting Handled for any other key keeps it
    ''' out of the box.
    ''' </summary>
    Private Sub TextBox_16進_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_A_reg.KeyPress, TextBox_X_reg.KeyPress, TextBox_Y_reg.KeyPress, TextBox_P_reg.KeyPress, TextBox_STACK_DATA.KeyPress, TextBox_adrres1.KeyPress, TextBox_data.KeyPress, TextBox_ジャンプ.KeyPress, TextBox_STACK.KeyPress, TextBox_adrres2.KeyPress
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And _
       e.KeyChar <> "A"c And e.KeyChar <> "a"c And _
       e.KeyChar <> "B"c And e.KeyChar <> "b"c And _
       e.KeyChar <> "C"c And e.KeyChar <> "c"c And _
       e.KeyChar <> "D"c And e.KeyChar <> "d"c And _
       e.KeyChar <> "E"c And e.KeyChar <> "e"c And _
       e.KeyChar <> "F"c And e.KeyChar <> "f"c And _
           CStr(e.KeyChar) <> ControlChars.Back Then
            'キータイプが上記以外の場合
            e.Handled = True
        End If
    End Sub
End Class
