' Drives a debug form in which a ListView acts as memory, sixteen byte cells to a row, and a
' mnemonic combo box picks an operation to run on one address against the A, X and Y register text
' boxes and the N, V, Z and C flag combo boxes. Choosing a mnemonic runs the selection handler
' first, which enables or disables the address, data and range inputs and presets the data box.
' Pressing the input button then validates the boxes, left-pads the address to four and the data
' to two hex digits, and dispatches on the same index. Reads and writes go through the
' row-and-column mapping in メモリリード, メモリライト and メモリライト連続, and ADC, SBC and AND return a two-digit
' hex result while updating only the flag boxes their Boolean arguments ask for. All state lives
' in the form's controls: the hex strings in the text boxes and the flag combo indices are the
' shared registers.
Partial Class デバッグ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every active branch checks its inputs with エラー判定 or エラー判定連続 first and exits without touching
    ''' memory or registers when that returns True. Indices 1, 5, 9, 12, 15, 19 and 24 do nothing.
    ''' Padded values are written back into the text boxes before use, so the user sees the
    ''' normalized form; for example, address "3f" becomes "003f".
    ''' </summary>
    Private Sub Button_データ入力_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_データ入力.Click

        If ComboBox_メモリ_ニーモック.SelectedIndex = 0 Then

            ' With the range box checked, the same byte fills every address from the first address
            ' box through the second, inclusive.
            If CBox_連続.Checked = True Then ' 連続管理
                If エラー判定連続() = True Then Exit Sub

                TextBox_adrres1.Text = TextBox_adrres1.Text.PadLeft(4, "0")
                TextBox_adrres2.Text = TextBox_adrres2.Text.PadLeft(4, "0")
                TextBox_data.Text = TextBox_data.Text.PadLeft(2, "0")

                メモリライト連続(TextBox_adrres1.Text, TextBox_adrres2.Text, TextBox_data.Text)

            Else
                ' A single write needs both the address and the data box filled, and the address
                ' must not exceed アドレス上限設定.
                If エラー判定(True, "", True) = True Then Exit Sub

                TextBox_adrres1.Text = TextBox_adrres1.Text.PadLeft(4, "0")
                TextBox_data.Text = TextBox_data.Text.PadLeft(2, "0")

                メモリライト(TextBox_adrres1.Text, TextBox_data.Text)

            End If


        ElseIf ComboBox_メモリ_ニーモック.SelectedIndex = 1 Then ' ニー選択NOP


        ElseIf ComboBox_メモリ_ニーモック.SelectedIndex = 2 Then

            ' Loading into A needs only the address; the byte read from memory replaces the A box
            ' text. Branches 3 and 4 do the same for X and Y.
            If エラー判定(False, "", False) = True Then Exit Sub
            TextBox_adrres1.Text = TextBox_adrres1.Text.PadLeft(4, "0")
            TextBox_A_reg.Text = ""
            TextBox_A_reg.Text = メモリリード(TextBox_adrres1.Text)
        ElseIf ComboBox_メモリ_ニーモック.SelectedIndex = 3 Then

            If エラー判定(False, "", False) = True Then Exit Sub
            TextBox_adrres1.Text = TextBox_adrres1.Text.PadLeft(4, "0")
            TextBox_X_reg.Text = ""
            TextBox_X_reg.Text = メモリリード(TextBox_adrres1.Text)

        ElseIf ComboBox_メモリ_ニーモック.SelectedIndex = 4 Then

            If エラー判定(False, "", False) = True Then Exit Sub
            TextBox_adrres1.Text = TextBox_adrres1.Text.PadLeft(4, "0")

            TextBox_Y_reg.Text = ""
            TextBox_Y_reg.Text = メモリリード(TextBox_adrres1.Text)

        ElseIf ComboBox_メモリ_ニーモック.SelectedIndex = 5 Then ' ニー選択NOP

        ElseIf ComboBox_メモリ_ニーモック.SelectedIndex = 6 Then
            ' Store branches 6 to 8 write whatever TextBox_data holds. The selection handler
            ' copied the register text into that box when the mnemonic was chosen and disabled it,
            ' so a register changed afterwards is not what gets stored unless the mnemonic is
            ' chosen again.
            If CBox_連続.Checked = True Then ' 連続管理


                If エラー判定連続() = True Then Exit Sub

                TextBox_adrres1.Text = TextBox_adrres1.Text.PadLeft(4, "0")
                TextBox_adrres2.Text = TextBox_adrres2.Text.PadLeft(4, "0")
                TextBox_data.Text = TextBox_data.Text.PadLeft(2, "0")

                メモリライト連続(TextBox_adrres1.Text, TextBox_adrres2.Text, TextBox_data.Text)

            Else
                If エラー判定(True, "", True) = True Then Exit Sub

                TextBox_adrres1.Text = TextBox_adrres1.Text.PadLeft(4, "0")
                TextBox_data.Text = TextBox_data.Text.PadLeft(2, "0")


                メモリライト(TextBox_adrres1.Text, TextBox_data.Text)

            End If

        ElseIf ComboBox_メモリ_ニーモック.SelectedIndex = 7 Then
            If CBox_連続.Checked = True Then ' 連続管理


                If エラー判定連続() = True Then Exit Sub

                TextBox_adrres1.Text = TextBox_adrres1.Text.PadLeft(4, "0")
                TextBox_adrres2.Text = TextBox_adrres2.Text.PadLeft(4, "0")
                TextBox_data.Text = TextBox_data.Text.PadLeft(2, "0")

                メモリライト連続(TextBox_adrres1.Text, TextBox_adrres2.Text, TextBox_data.Text)

            Else
                If エラー判定(True, "", True) = True Then Exit Sub

                TextBox_adrres1.Text = TextBox_adrres1.Text.PadLeft(4, "0")
                TextBox_data.Text = TextBox_data.Text.PadLeft(2, "0")


                メモリライト(TextBox_adrres1.Text, TextBox_data.Text)

            End If

        ElseIf ComboBox_メモリ_ニーモック.SelectedIndex = 8 Then
            If CBox_連続.Checked = True Then ' 連続管理


                If エラー判定連続() = True Then Exit Sub

                TextBox_adrres1.Text = TextBox_adrres1.Text.PadLeft(4, "0")
                TextBox_adrres2.Text = TextBox_adrres2.Text.PadLeft(4, "0")
                TextBox_data.Text = TextBox_data.Text.PadLeft(2, "0")

                メモリライト連続(TextBox_adrres1.Text, TextBox_adrres2.Text, TextBox_data.Text)

            Else
                If エラー判定(True, "", True) = True Then Exit Sub

                TextBox_adrres1.Text = TextBox_adrres1.Text.PadLeft(4, "0")
                TextBox_data.Text = TextBox_data.Text.PadLeft(2, "0")


                メモリライト(TextBox_adrres1.Text, TextBox_data.Text)

            End If

        ElseIf ComboBox_メモリ_ニーモック.SelectedIndex = 9 Then ' ニー選択NOP

        ElseIf ComboBox_メモリ_ニーモック.SelectedIndex = 10 Then
            If エラー判定(False, "", False) = True Then Exit Sub

            TextBox_adrres1.Text = TextBox_adrres1.Text.PadLeft(4, "0")

            ' Read-modify-write: the byte at the address goes through 計算INC, which updates N and
            ' Z, and the result is written back to the same cell.
            Dim INC_計算 As String = 計算INC(メモリリード(TextBox_adrres1.Text), True, True)

            メモリライト(TextBox_adrres1.Text, INC_計算)

        ElseIf ComboBox_メモリ_ニーモック.SelectedIndex = 11 Then
            If エラー判定(False, "", False) = True Then Exit Sub

            TextBox_adrres1.Text = TextBox_adrres1.Text.PadLeft(4, "0")

            ' Same read-modify-write as INC, with 計算DEC.
            Dim DEC_計算 As String = 計算DEC(メモリリード(TextBox_adrres1.Text), True, True)

            メモリライト(TextBox_adrres1.Text, DEC_計算)

        ElseIf ComboBox_メモリ_ニーモック.SelectedIndex = 12 Then ' ニー選択NOP

        ElseIf ComboBox_メモリ_ニーモック.SelectedIndex = 13 Then
            ' A must hold text as well as the address.
            If エラー判定(False, "A", False) = True Then Exit Sub

            TextBox_adrres1.Text = TextBox_adrres1.Text.PadLeft(4, "0")

            ' The C flag combo's index is used as the carry-in value, 0 or 1. The result replaces
            ' A, and memory is not written.
            Dim ADC_計算 As String = 計算ADC(TextBox_A_reg.Text, メモリリード(TextBox_adrres1.Text), CBox_C_flag.SelectedIndex, False, True, False, True)
            TextBox_A_reg.Text = ""
            TextBox_A_reg.Text = ADC_計算

        ElseIf ComboBox_メモリ_ニーモック.SelectedIndex = 14 Then
            If エラー判定(False, "A", False) = True Then Exit Sub

            TextBox_adrres1.Text = TextBox_adrres1.Text.PadLeft(4, "0")

            ' The same carry index goes in here, and 計算SBC inverts it into a borrow.
            Dim SBC_計算 As String = 計算SBC(TextBox_A_reg.Text, メモリリード(TextBox_adrres1.Text), CBox_C_flag.SelectedIndex, False, True, False, True)
            TextBox_A_reg.Text = ""
            TextBox_A_reg.Text = SBC_計算

        ElseIf ComboBox_メモリ_ニーモック.SelectedIndex = 15 Then ' ニー選択NOP

        ElseIf ComboBox_メモリ_ニーモック.SelectedIndex = 16 Then
            If エラー判定(False, "A", False) = True Then Exit Sub

            TextBox_adrres1.Text = TextBox_adrres1.Text.PadLeft(4, "0")

            ' AND, ORA and EOR combine A with the memory byte and put the result in A; the Boolean
            ' arguments choose which flag boxes the helper updates.
            Dim AND_計算 As String = 計算AND(TextBox_A_reg.Text, メモリリード(TextBox_adrres1.Text), False, False)
            TextBox_A_reg.Text = ""
            TextBox_A_reg.Text = AND_計算

        ElseIf ComboBox_メモリ_ニーモック.SelectedIndex = 17 Then
            If エラー判定(False, "A", False) = True Then Exit Sub

            TextBox_adrres1.Text = TextBox_adrres1.Text.PadLeft(4, "0")

            Dim ORA_計算 As String = 計算ORA(TextBox_A_reg.Text, メモリリード(TextBox_adrres1.Text), False, False)
            TextBox_A_reg.Text = ""
            TextBox_A_reg.Text = ORA_計算

        ElseIf ComboBox_メモリ_ニーモック.SelectedIndex = 18 Then
            If エラー判定(False, "A", False) = True Then Exit Sub

            TextBox_adrres1.Text = TextBox_adrres1.Text.PadLeft(4, "0")

            Dim EOR_計算 As String = 計算EOR(TextBox_A_reg.Text, メモリリード(TextBox_adrres1.Text), False, False)
            TextBox_A_reg.Text = ""
            TextBox_A_reg.Text = EOR_計算

        ElseIf ComboBox_メモリ_ニーモック.SelectedIndex = 19 Then ' ニー選択NOP

        ElseIf ComboBox_メモリ_ニーモック.SelectedIndex = 20 Then
            ' Shifts and rotates work on memory in place: the byte is read, passed through the
            ' helper and written back at the same address.
            If エラー判定(False, "", True) = True Then Exit Sub

            TextBox_adrres1.Text = TextBox_adrres1.Text.PadLeft(4, "0")

            Dim ASL_計算 As String = 計算ASL(メモリリード(TextBox_adrres1.Text), True, True, True)
            メモリライト(TextBox_adrres1.Text, ASL_計算)

        ElseIf ComboBox_メモリ_ニーモック.SelectedIndex = 21 Then
            If エラー判定(False, "", True) = True Then Exit Sub

            TextBox_adrres1.Text = TextBox_adrres1.Text.PadLeft(4, "0")

            Dim LSR_計算 As String = 計算LSR(メモリリード(TextBox_adrres1.Text), True, True, True)
            メモリライト(TextBox_adrres1.Text, LSR_計算)

        ElseIf ComboBox_メモリ_ニーモック.SelectedIndex = 22 Then
            If エラー判定(False, "", True) = True Then Exit Sub

            TextBox_adrres1.Text = TextBox_adrres1.Text.PadLeft(4, "0")

            Dim ROL_計算 As String = 計算ROL(メモリリード(TextBox_adrres1.Text), True, True, True)
            メモリライト(TextBox_adrres1.Text, ROL_計算)

        ElseIf ComboBox_メモリ_ニーモック.SelectedIndex = 23 Then
            If エラー判定(False, "", True) = True Then Exit Sub

            TextBox_adrres1.Text = TextBox_adrres1.Text.PadLeft(4, "0")

            Dim ROR_計算 As String = 計算ROR(メモリリード(TextBox_adrres1.Text), True, True, True)
            メモリライト(TextBox_adrres1.Text, ROR_計算)

        ElseIf ComboBox_メモリ_ニーモック.SelectedIndex = 24 Then ' ニー選択NOP

        ElseIf ComboBox_メモリ_ニーモック.SelectedIndex = 25 Then
            ' Compare writes neither memory nor the register box; only 計算_CMPXY's own effects
            ' remain. Branches 26 and 27 do the same with X and Y and require that register's box
            ' to be filled.
            If エラー判定(False, "A", False) = True Then Exit Sub

            TextBox_adrres1.Text = TextBox_adrres1.Text.PadLeft(4, "0")

            計算_CMPXY(TextBox_A_reg.Text, メモリリード(TextBox_adrres1.Text))

        ElseIf ComboBox_メモリ_ニーモック.SelectedIndex = 26 Then
            If エラー判定(False, "X", False) = True Then Exit Sub

            TextBox_adrres1.Text = TextBox_adrres1.Text.PadLeft(4, "0")

            計算_CMPXY(TextBox_X_reg.Text, メモリリード(TextBox_adrres1.Text))

        ElseIf ComboBox_メモリ_ニーモック.SelectedIndex = 27 Then
            If エラー判定(False, "Y", False) = True Then Exit Sub

            TextBox_adrres1.Text = TextBox_adrres1.Text.PadLeft(4, "0")

            計算_CMPXY(TextBox_Y_reg.Text, メモリリード(TextBox_adrres1.Text))

        ElseIf ComboBox_メモリ_ニーモック.SelectedIndex = 28 Then
            ' BIT passes A and the memory byte to 計算BIT; nothing is written back here.
            If エラー判定(False, "A", False) = True Then Exit Sub

            TextBox_adrres1.Text = TextBox_adrres1.Text.PadLeft(4, "0")

            計算BIT(TextBox_A_reg.Text, メモリリード(TextBox_adrres1.Text))

        End If


    End Sub

    ''' <summary>
    ''' Each call resets the inputs through テキストイネーブル. Separator indices disable everything. The
    ''' range check box is enabled only for indices 0 and 6 to 8, and only index 0 leaves the data
    ''' box editable. Read and read-modify-write mnemonics show "--" in the disabled data box as a
    ''' placeholder.
    ''' </summary>
    Private Sub ComboBox_メモリ_ニーモック_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_メモリ_ニーモック.SelectedIndexChanged


        If Me.ComboBox_メモリ_ニーモック.SelectedIndex = 0 Then
            テキストイネーブル(True, True, True, True)
            TextBox_data.Text = ""
        ElseIf Me.ComboBox_メモリ_ニーモック.SelectedIndex = 1 Then '  ニー選択NOP
            テキストイネーブル(False, False, False, False)
            TextBox_data.Text = ""
        ElseIf Me.ComboBox_メモリ_ニーモック.SelectedIndex = 2 Then
            テキストイネーブル(True, False, True, False)
            TextBox_data.Text = "--"
            ' The combo box for the register an operation uses is reset to index 0 whenever that
            ' mnemonic is chosen.
            ComboBox_A.SelectedIndex = 0


        ElseIf Me.ComboBox_メモリ_ニーモック.SelectedIndex = 3 Then
            テキストイネーブル(True, False, True, False)
            TextBox_data.Text = "--"
            ComboBox_X.SelectedIndex = 0

        ElseIf Me.ComboBox_メモリ_ニーモック.SelectedIndex = 4 Then
            テキストイネーブル(True, False, True, False)
            TextBox_data.Text = "--"
            ComboBox_Y.SelectedIndex = 0


        ElseIf Me.ComboBox_メモリ_ニーモック.SelectedIndex = 5 Then '  ニー選択NOP
            テキストイネーブル(False, False, False, False)
            TextBox_data.Text = ""
        ElseIf Me.ComboBox_メモリ_ニーモック.SelectedIndex = 6 Then
            テキストイネーブル(True, False, True, True)
            ' The A text is copied at selection time and becomes the byte written by the store
            ' branch; indices 7 and 8 copy X and Y the same way.
            TextBox_data.Text = TextBox_A_reg.Text
            ComboBox_A.SelectedIndex = 0

        ElseIf Me.ComboBox_メモリ_ニーモック.SelectedIndex = 7 Then
            テキストイネーブル(True, False, True, True)
            TextBox_data.Text = TextBox_X_reg.Text
            ComboBox_X.SelectedIndex = 0

        ElseIf Me.ComboBox_メモリ_ニーモック.SelectedIndex = 8 Then
            テキストイネーブル(True, False, True, True)
            TextBox_data.Text = TextBox_Y_reg.Text
            ComboBox_Y.SelectedIndex = 0


        ElseIf Me.ComboBox_メモリ_ニーモック.SelectedIndex = 9 Then '  ニー選択NOP
            テキストイネーブル(False, False, False, False)
            TextBox_data.Text = ""
        ElseIf Me.ComboBox_メモリ_ニーモック.SelectedIndex = 10 Then
            テキストイネーブル(True, False, True, False)
            TextBox_data.Text = "--"
        ElseIf Me.ComboBox_メモリ_ニーモック.SelectedIndex = 11 Then
            テキストイネーブル(True, False, True, False)
            TextBox_data.Text = "--"


        ElseIf Me.ComboBox_メモリ_ニーモック.SelectedIndex = 12 Then '  ニー選択NOP
            テキストイネーブル(False, False, False, False)
            TextBox_data.Text = ""
        ElseIf Me.ComboBox_メモリ_ニーモック.SelectedIndex = 13 Then
            テキストイネーブル(True, False, True, False)
            TextBox_data.Text = "--"
            ComboBox_A.SelectedIndex = 0

        ElseIf Me.ComboBox_メモリ_ニーモック.SelectedIndex = 14 Then
            テキストイネーブル(True, False, True, False)
            TextBox_data.Text = "--"
            ComboBox_A.SelectedIndex = 0

        ElseIf Me.ComboBox_メモリ_ニーモック.SelectedIndex = 15 Then '  ニー選択NOP
            テキストイネーブル(False, False, False, False)
            TextBox_data.Text = ""
        ElseIf Me.ComboBox_メモリ_ニーモック.SelectedIndex = 16 Then
            テキストイネーブル(True, False, True, False)
            TextBox_data.Text = "--"
            ComboBox_A.SelectedIndex = 0

        ElseIf Me.ComboBox_メモリ_ニーモック.SelectedIndex = 17 Then
            テキストイネーブル(True, False, True, False)
            TextBox_data.Text = "--"
            ComboBox_A.SelectedIndex = 0

        ElseIf Me.ComboBox_メモリ_ニーモック.SelectedIndex = 18 Then
            テキストイネーブル(True, False, True, False)
            TextBox_data.Text = "--"
            ComboBox_A.SelectedIndex = 0


        ElseIf Me.ComboBox_メモリ_ニーモック.SelectedIndex = 19 Then '  ニー選択NOP
            テキストイネーブル(False, False, False, False)
            TextBox_data.Text = ""
        ElseIf Me.ComboBox_メモリ_ニーモック.SelectedIndex = 20 Then
            テキストイネーブル(True, False, True, False)
            TextBox_data.Text = "--"
        ElseIf Me.ComboBox_メモリ_ニーモック.SelectedIndex = 21 Then
            テキストイネーブル(True, False, True, False)
            TextBox_data.Text = "--"
        ElseIf Me.ComboBox_メモリ_ニーモック.SelectedIndex = 22 Then
            テキストイネーブル(True, False, True, False)
            TextBox_data.Text = "--"
        ElseIf Me.ComboBox_メモリ_ニーモック.SelectedIndex = 23 Then
            テキストイネーブル(True, False, True, False)
            TextBox_data.Text = "--"


        ElseIf Me.ComboBox_メモリ_ニーモック.SelectedIndex = 24 Then '  ニー選択NOP
            テキストイネーブル(False, False, False, False)
            TextBox_data.Text = ""
        ElseIf Me.ComboBox_メモリ_ニーモック.SelectedIndex = 25 Then
            テキストイネーブル(True, False, True, False)
            TextBox_data.Text = "--"
            ComboBox_A.SelectedIndex = 0

        ElseIf Me.ComboBox_メモリ_ニーモック.SelectedIndex = 26 Then
            テキストイネーブル(True, False, True, False)
            TextBox_data.Text = "--"
            ComboBox_X.SelectedIndex = 0

        ElseIf Me.ComboBox_メモリ_ニーモック.SelectedIndex = 27 Then
            テキストイネーブル(True, False, True, False)
            TextBox_data.Text = "--"
            ComboBox_Y.SelectedIndex = 0


        ElseIf Me.ComboBox_メモリ_ニーモック.SelectedIndex = 28 Then
            テキストイネーブル(True, False, True, False)
            TextBox_data.Text = ""
            ComboBox_A.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' The four Booleans enable, in order, the first address box, the data box, the input button
    ''' and the range check box. Every call also clears the second address box and unchecks range
    ''' mode, so a previous range never carries over to a new mnemonic.
    ''' </summary>
    Sub テキストイネーブル(ByVal data1 As Boolean, ByVal data2 As Boolean, ByVal data3 As Boolean, ByVal data4 As Boolean) '   アドレスデータのイネーブル クリア

        TextBox_adrres1.Enabled = data1
        TextBox_adrres2.Text = ""
        TextBox_data.Enabled = data2
        Button_データ入力.Enabled = data3
        CBox_連続.Enabled = data4
        CBox_連続.Checked = False
    End Sub

    ''' <summary>
    ''' Writes one byte cell in place, then passes the row's base address, the last digit replaced
    ''' by 0, to アドレス移動.
    ''' </summary>
    Sub メモリライト(ByVal HEX_アドレス As String, ByVal HEX_データ As String)
        HEX_アドレス = HEX_アドレス.PadLeft(4, "0")
        HEX_データ = HEX_データ.PadLeft(2, "0")
        ' The top three digits pick the row and the last digit the column. For "1A3F", "1A30" is
        ' 6704, and dividing by 16 gives row 419. F gives subitem 16, because the +1 skips subitem
        ' 0. The division is exact because the last digit was forced to 0, so the Integer
        ' conversion never rounds.
        Dim ROW As Integer = Convert.ToInt32((HEX_アドレス.Substring(0, 3) + "0"), 16) / 16
        Dim INR As Integer = Convert.ToInt32(HEX_アドレス.Substring(3, 1), 16)
        ' Items(ROW) must exist; a row beyond the list's item count makes this indexer throw.
        ListView_memory.Items(ROW).SubItems(INR + 1).Text = HEX_データ

        Dim ADRESS As String = HEX_アドレス.Substring(0, 3) + "0"
        アドレス移動(ListView_memory, ADRESS)
    End Sub

    ''' <summary>
    ''' Fills an inclusive address range with one byte, walking across rows. The loop is driven only
    ''' by the difference between the two addresses and by the first address's row and column.
    ''' </summary>
    Sub メモリライト連続(ByVal HEX_アドレス1 As String, ByVal HEX_アドレス2 As String, ByVal HEX_データ As String)
        HEX_アドレス1 = HEX_アドレス1.PadLeft(4, "0")

        HEX_アドレス2 = HEX_アドレス2.PadLeft(4, "0")
        HEX_データ = HEX_データ.PadLeft(2, "0")

        Dim ADRESS1 As Integer = Convert.ToInt32(HEX_アドレス1, 16)

        Dim ADRESS1_ROW As Integer = Convert.ToInt32((HEX_アドレス1.Substring(0, 3) + "0"), 16) / 16
        Dim ADRESS1_INR As Integer = Convert.ToInt32(HEX_アドレス1.Substring(3, 1), 16)

        Dim ADRESS2 As Integer = Convert.ToInt32(HEX_アドレス2, 16)
        Dim ADRESS2_ROW As Integer = Convert.ToInt32((HEX_アドレス2.Substring(0, 3) + "0"), 16) / 16
        Dim ADRESS2_INR As Integer = Convert.ToInt32(HEX_アドレス2.Substring(3, 1), 16)

        ' Counts the cells after the first one. The loop runs 進みアドレス + 1 times, and it runs zero
        ' times if the second address is lower.
        Dim 進みアドレス As Integer = ADRESS2 - ADRESS1

        Dim INR As Integer = ADRESS1_INR
        Dim ROW As Integer = 0

        For 現在アドレス As Integer = 0 To 進みアドレス
            ' The column wraps from 16 back to 0 and moves down one row. For example, 00FE to 0101
            ' gives 3, so four cells are written: row 15 at columns 14 and 15, then row 16 at
            ' columns 0 and 1.
            If INR = 16 Then
                INR = 0
                ROW = ROW + 1
            End If

            ListView_memory.Items(ADRESS1_ROW + ROW).SubItems(INR + 1).Text = HEX_データ
            INR = INR + 1
        Next

        ' Only the starting row's base address is passed to アドレス移動, even when the range spans
        ' several rows.
        Dim ADRESS As String = HEX_アドレス1.Substring(0, 3) + "0"
        アドレス移動(ListView_memory, ADRESS)
    End Sub

    ''' <summary>
    ''' Reads the cell using the same row and column mapping as メモリライト and pads it to two
    ''' characters, so an empty cell reads as "00". Like a write, a read also passes the row base to
    ''' アドレス移動.
    ''' </summary>
    Private Function メモリリード(ByVal HEX_アドレス As String)

        HEX_アドレス = HEX_アドレス.PadLeft(4, "0")

        Dim ROW As Integer = Convert.ToInt32(HEX_アドレス.Substring(0, 3) + "0", 16) / 16
        Dim INR As Integer = Convert.ToInt32(HEX_アドレス.Substring(3, 1), 16)

        Dim Data As String = ListView_memory.Items(ROW).SubItems(INR + 1).Text.PadLeft(2, "0")
        Dim ADRESS As String = HEX_アドレス.Substring(0, 3) + "0"
        アドレス移動(ListView_memory, ADRESS)

        Return Data

    End Function

    ''' <summary>
    ''' Returns True when the operation must not run. The checks go in order: the first address is
    ''' filled, then the data box is filled if メモリデータTXT is set, then the address is not above
    ''' アドレス上限設定. Last, the named register box must be filled when AXYレジスタTXT is "A", "X" or "Y"; ""
    ''' skips that check. An address equal to アドレス上限設定 passes.
    ''' </summary>
    Private Function エラー判定(ByVal メモリデータTXT As Boolean, ByVal AXYレジスタTXT As String, ByVal ライト As Boolean)

        Dim ADRESS1_check As Integer  'ADR確認

        Dim H_Error As Boolean = False

        If TextBox_adrres1.Text = "" Then
            H_Error = True : Return H_Error

        ElseIf メモリデータTXT = True Then
            If TextBox_data.Text = "" Then
                H_Error = True : Return H_Error
            End If
        End If

        ' Text that is not hex makes Convert.ToInt32 throw, and nothing in this method handles it.
        ADRESS1_check = Convert.ToInt32(TextBox_adrres1.Text, 16)

        If ADRESS1_check > アドレス上限設定 Then
            H_Error = True : Return H_Error
        End If

        If AXYレジスタTXT = "A" Then
            If TextBox_A_reg.Text = "" Then
                H_Error = True : Return H_Error
            End If

        ElseIf AXYレジスタTXT = "X" Then
            If TextBox_X_reg.Text = "" Then
                H_Error = True : Return H_Error
            End If

        ElseIf AXYレジスタTXT = "Y" Then
            If TextBox_Y_reg.Text = "" Then
                H_Error = True : Return H_Error
            End If
        End If

        Return H_Error
    End Function

    ''' <summary>
    ''' Range-mode check. All three boxes must be filled, and both addresses must be strictly below
    ''' アドレス上限設定, whereas the single check also allows equality. The first address must not exceed
    ''' the second, which keeps the fill loop's count non-negative.
    ''' </summary>
    Private Function エラー判定連続()

        Dim ADRESS1_check As Integer
        Dim ADRESS2_check As Integer

        Dim H_Error As Boolean = False

        If TextBox_adrres1.Text = "" Or TextBox_adrres2.Text = "" Or TextBox_data.Text = "" Then
            H_Error = True : Return H_Error
        End If

        ADRESS1_check = Convert.ToInt32(TextBox_adrres1.Text, 16)
        ADRESS2_check = Convert.ToInt32(TextBox_adrres2.Text, 16)

        If ADRESS1_check >= アドレス上限設定 Then
            H_Error = True : Return H_Error
        End If

        If ADRESS2_check >= アドレス上限設定 Then
            H_Error = True : Return H_Error
        End If

        If ADRESS1_check > ADRESS2_check Then
            H_Error = True : Return H_Error
        End If

        Return H_Error

    End Function

    Sub Nフラグ(ByVal HEX_データ As String)

        ' The N combo index becomes the digit value of the leftmost character of 変換16_2進's result.
        ' CODE is an Object, so Substring is bound at run time.
        Dim CODE As Object = 変換16_2進(HEX_データ)
        Dim NUM As Integer = Convert.ToInt32(CODE.Substring(0, 1))
        CBox_N_flag.SelectedIndex = NUM

    End Sub

    Sub Zフラグ(ByVal HEX_データ As String)

        Dim CODE As Integer = 変換16_10進(HEX_データ)

        ' Index 1 marks a zero value and 0 any other value, matching the V and C boxes, where 1
        ' means set.
        If CODE = 0 Then
            CBox_Z_flag.SelectedIndex = 1
        Else
            CBox_Z_flag.SelectedIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' Adds A, the memory byte and the carry index, then derives the chosen flags from the sum and
    ''' its low byte.
    ''' </summary>
    Private Function 計算ADC(ByVal HEX_データ1 As String, ByVal HEX_データ2 As String, ByVal INT_Cフラグデータ As Integer, ByVal N_FLG As Boolean, ByVal V_FLG As Boolean, ByVal Z_FLG As Boolean, ByVal C_FLG As Boolean)
        Dim DEC_データ1 As Integer = 変換16_10進(HEX_データ1)
        Dim DEC_データ2 As Integer = 変換16_10進(HEX_データ2)
        Dim INT_計算データ As Integer = INT_Cフラグデータ
        Dim INT_計算結果 As Integer = (DEC_データ1 + DEC_データ2 + INT_計算データ)
        ' Hex of the sum, padded to four digits and cut to digits 2 and 3, is the low byte. FF +
        ' 01 + 1 = 257 gives "0101" and the result "01". The largest sum, FF + FF + 1 = 511 =
        ' "01FF", still fits the pad.
        Dim HEX_計算結果 As String = Hex(INT_計算結果).PadLeft(4, "0").Substring(2, 2)
        Dim DEC_チェックキー As Integer = 変換16_10進(HEX_計算結果)

        If N_FLG = True Then
            Nフラグ(HEX_計算結果)
        End If

        If V_FLG = True Then
            ' V is set when A and the operand have the same sign and the 8-bit result has the
            ' other. For example, 50 + 50 = A0 sets V, while 50 + 90 = E0 does not.
            If ((DEC_データ1 Xor DEC_チェックキー) And (DEC_データ2 Xor DEC_チェックキー) And &H80) <> 0 Then
                CBox_V_flag.SelectedIndex = 1
            Else
                CBox_V_flag.SelectedIndex = 0
            End If

        End If

        If Z_FLG = True Then
            Zフラグ(HEX_計算結果)
        End If

        If C_FLG = True Then
            ' C comes from the full sum, not the low byte, so 257 sets it.
            If INT_計算結果 >= 256 Then
                CBox_C_flag.SelectedIndex = 1
            Else
                CBox_C_flag.SelectedIndex = 0
            End If
        End If

        Return HEX_計算結果

    End Function

    Private Function 計算SBC(ByVal HEX_データ1 As String, ByVal HEX_データ2 As String, ByVal INT_Cフラグデータ As Integer, ByVal N_FLG As Boolean, ByVal V_FLG As Boolean, ByVal Z_FLG As Boolean, ByVal C_FLG As Boolean)
        Dim DEC_データ1 As Integer = 変換16_10進(HEX_データ1)
        Dim DEC_データ2 As Integer = 変換16_10進(HEX_データ2)
        ' The C flag index is inverted into a borrow: C = 1 subtracts nothing extra, and C = 0
        ' subtracts one more.
        Dim INT_計算データ As Integer = INT_Cフラグデータ

        '実機確認位置
        If INT_計算データ = 0 Then
            INT_計算データ = 1
        Else
            INT_計算データ = 0
        End If

        Dim DEC_計算結果 As Integer
        Dim HEX_計算結果 As String

        ' Three cases keep the result in 0 to 255 without masking. Equal values give 0. A larger
        ' subtrahend wraps; for example, A = 05, M = 07, C = 1 gives 256 − 2 = 254 = FE. Otherwise
        ' the result is a plain difference.
        If DEC_データ1 = (DEC_データ2 + INT_計算データ) Then
            DEC_計算結果 = 0
        ElseIf DEC_データ1 < (DEC_データ2 + INT_計算データ) Then
            DEC_計算結果 = (256 - ((DEC_データ2 + INT_計算データ) - DEC_データ1))
        Else
            DEC_計算結果 = DEC_データ1 - (DEC_データ2 + INT_計算データ)

        End If

        HEX_計算結果 = Hex(DEC_計算結果).PadLeft(4, "0").Substring(2, 2)


        If N_FLG = True Then
            Nフラグ(HEX_計算結果)
        End If

        If V_FLG = True Then
            ' V is set when A and the operand have different signs and the result's sign differs
            ' from A's. For example, 80 - 01 with C = 1 gives 7F and sets V, and so does 50 - B0.
            If ((DEC_データ1 Xor DEC_データ2) And (DEC_データ1 Xor DEC_計算結果) And &H80) <> 0 Then
                CBox_V_flag.SelectedIndex = 1
            Else
                CBox_V_flag.SelectedIndex = 0
            End If
        End If

        If Z_FLG = True Then
            Zフラグ(HEX_計算結果)
        End If

        If C_FLG = True Then
            ' C ends as 1 when no borrow was needed and 0 when the subtraction wrapped, so FE from
            ' that example clears C.
            If DEC_データ1 < (DEC_データ2 + INT_計算データ) Then
                CBox_C_flag.SelectedIndex = 0
            Else
                CBox_C_flag.SelectedIndex = 1
            End If
        End If

        Return HEX_計算結果

    End Function

    Function 計算INC(ByVal HEX_ダータ As String, ByVal N_FLG As Boolean, ByVal Z_FLG As Boolean)

        ' Adds 1 with no masking, so how FF + 1 = 256 appears depends on 変換10_16進. N and Z are
        ' taken from the formatted text.
        Dim DEC_データ1 As Integer = 変換16_10進(HEX_ダータ) + 1
        Dim HEX_計算結果 As String = 変換10_16進(DEC_データ1)

        If N_FLG = True Then
            Nフラグ(HEX_計算結果)
        End If

        If Z_FLG = True Then
            Zフラグ(HEX_計算結果)
        End If

        Return HEX_計算結果
    End Function

    Function 計算DEC(ByVal HEX_ダータ As String, ByVal N_FLG As Boolean, ByVal Z_FLG As Boolean)

        ' Subtracts 1 with no masking, so 00 − 1 = −1 is handed to 変換10_16進 as it is.
        Dim DEC_データ1 As Integer = 変換16_10進(HEX_ダータ) - 1
        Dim HEX_計算結果 As String = 変換10_16進(DEC_データ1)

        If N_FLG = True Then
            Nフラグ(HEX_計算結果)
        End If

        If Z_FLG = True Then
            Zフラグ(HEX_計算結果)
        End If

        Return HEX_計算結果
    End Function

    Private Function 計算AND(ByVal HEX_データ1 As String, ByVal HEX_データ2 As String, ByVal N_FLG As Boolean, ByVal Z_FLG As Boolean)

        Dim DEC_データ1 As Integer = 変換16_10進(HEX_データ1)
        Dim DEC_データ2 As Integer = 変換16_10進(HEX_データ2)

        ' ANDing two bytes gives at most FF, so padding to two digits yields a fixed width. For
        ' example, 3C And 0F = 0C, which Hex gives as "C" before padding.
        Dim DEC_計算結果 As Integer = DEC_データ1 And DEC_データ2
        Dim HEX_計算結果 As String = Hex(DEC_計算結果).PadLeft(2, "0")

        If N_FLG = True Then
            Nフラグ(HEX_計算結果)
        End If

        If Z_FLG = True Then
            Zフラグ(HEX_計算結果)
        End If

        Return HEX_計算結果
    End Function

End Class
