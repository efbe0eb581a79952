' Drives a debugger form that applies one 6502-style load, store, arithmetic, shift, compare or
' BIT step to register text boxes, flag combo boxes and the memory map, then records a trace line.
' Each public method sets the shared trace buffer (ログ行数 and ROG_NEM2(0)) before calling デバッグログ, so
' the text written to ROG_NEM2(0) is what that call logs. ゼロアブソ takes one of two routes. At or
' above アドレス上限設定 it computes the result here through the 計算 helpers and ROM空間_データ転送禁止. Below it,
' it hands the work to the form's data-input button, calls IO2000_4000 for writes, and only
' formats the log afterwards.
Partial Public Class デバッグ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Immediate-mode load: copies the given hex text straight into the named register's box
    ''' without reading memory, then logs. If レジスタ名 is not "A", "X" or "Y", no register changes and
    ''' ROG_NEM2(0) keeps its old text, but デバッグログ is still called.
    ''' </summary>
    Public Sub イミディエイトLDAXY_32(ByVal レジスタ名 As String, ByVal 即値_HEX As String, ByVal ROG_ADDR As String, ByVal ROG_NEM1 As String)

        ' PPU2002 is cleared at entry in both methods, so any earlier value does not carry into
        ' this step.
        PPU2002 = False

        ' Only the exact upper-case strings "A", "X" and "Y" match. Every branch clears the box,
        ' sets it, resets the source combo and writes a one-line trace such as "$3F -> A".
        If レジスタ名 = "A" Then
            TextBox_A_reg.Text = ""
            TextBox_A_reg.Text = 即値_HEX
            ' Index 0 is the first entry of the register's trace combo. It is reset on every
            ' immediate load.
            ComboBox_A.SelectedIndex = 0 'NONEにしておく デバッグようトレース情報用
            ログ行数 = 1
            ROG_NEM2(0) = "$" & 即値_HEX & " -> A"
        ElseIf レジスタ名 = "X" Then
            TextBox_X_reg.Text = ""
            TextBox_X_reg.Text = 即値_HEX
            ComboBox_X.SelectedIndex = 0 'NONEにしておく デバッグようトレース情報用
            ログ行数 = 1
            ROG_NEM2(0) = "$" & 即値_HEX & " -> X"
        ElseIf レジスタ名 = "Y" Then
            TextBox_Y_reg.Text = ""
            TextBox_Y_reg.Text = 即値_HEX
            ComboBox_Y.SelectedIndex = 0 'NONEにしておく デバッグようトレース情報用
            ログ行数 = 1
            ROG_NEM2(0) = "$" & 即値_HEX & " -> Y"
        End If

        デバッグログ(ROG_ADDR, ROG_NEM1)
    End Sub
    ''' <summary>
    ''' Performs a zero-page or absolute operation chosen by コンボボックスNo: 2–4 load, 6–8 store, 10/11
    ''' INC/DEC, 13/14 ADC/SBC, 16–18 AND/ORA/EOR, 20–23 shifts and rotates, 25–27 compares, 28 BIT.
    ''' Any other number changes nothing in the upper branch and logs whatever trace text was
    ''' already present.
    ''' </summary>
    Public Sub ゼロアブソ(ByVal コンボボックスNo As String, ByVal アドレス_HEX As String, ByVal ROG_ADDR As String, ByVal ROG_NEM1 As String)
        カラー = False
        PPU2002 = False
        Dim ZERO_ABS As String
        ' Zero-page operands arrive as two digits, so "3F" becomes "003F". Longer strings are left
        ' unchanged by PadLeft.
        ZERO_ABS = アドレス_HEX.PadLeft(4, "0") 'アドレスが2桁の物についても、4桁にして扱う

        Dim J As Integer = 変換16_10進(ZERO_ABS)
        ' Memory is read before the branch, using the numeric address. A stored value of 5 becomes
        ' Hex "5" and is then padded to "05", so MEM_DATA_16 is always at least two digits.
        Dim MEM_DATA As Integer = Form1.M_MAP(J)
        Dim MEM_DATA_16 As String = Hex(MEM_DATA).PadLeft(2, "0")
        ' This comparison against アドレス上限設定 picks the route. Addresses at or above it are computed
        ' here. Lower addresses go through the data-input button and the I/O handler.
        If J >= アドレス上限設定 Then

            ' Loads put the memory byte into the register box and log in the form "$0010:$05 ->
            ' A".
            If コンボボックスNo = 2 Then 'LDA ゼロページ
                TextBox_A_reg.Text = ""
                TextBox_A_reg.Text = MEM_DATA_16

                ログ行数 = 1
                ROG_NEM2(0) = "$" & ZERO_ABS & ":$" & MEM_DATA_16 & " -> A"

            ElseIf コンボボックスNo = 3 Then 'LDX ゼロページ
                TextBox_X_reg.Text = ""
                TextBox_X_reg.Text = MEM_DATA_16

                ログ行数 = 1
                ROG_NEM2(0) = "$" & ZERO_ABS & ":$" & MEM_DATA_16 & " -> X"

            ElseIf コンボボックスNo = 4 Then 'LDY ゼロページ
                TextBox_Y_reg.Text = ""
                TextBox_Y_reg.Text = MEM_DATA_16

                ログ行数 = 1
                ROG_NEM2(0) = "$" & ZERO_ABS & ":$" & MEM_DATA_16 & " -> Y"

            ElseIf コンボボックスNo = 6 Then 'STA ゼロページ
                ' Stores and read-modify-write results in this branch are passed to ROM空間_データ転送禁止
                ' together with the address. No trace line is set here, so the log line reuses the
                ' existing ROG_NEM2(0).
                ROM空間_データ転送禁止(ZERO_ABS, TextBox_A_reg.Text)

            ElseIf コンボボックスNo = 7 Then 'STX ゼロページ
                ROM空間_データ転送禁止(ZERO_ABS, TextBox_X_reg.Text)

            ElseIf コンボボックスNo = 8 Then 'STY ゼロページ
                ROM空間_データ転送禁止(ZERO_ABS, TextBox_Y_reg.Text)

            ElseIf コンボボックスNo = 10 Then 'INC ゼロページ
                ' INC, DEC and the shifts work on the byte read above and pass their result back
                ' to the same address.
                Dim INCres As String = 計算INC(MEM_DATA_16, True, True)

                ROM空間_データ転送禁止(ZERO_ABS, INCres)

            ElseIf コンボボックスNo = 11 Then 'DEC ゼロページ
                Dim DECres As String = 計算DEC(MEM_DATA_16, True, True)

                ROM空間_データ転送禁止(ZERO_ABS, DECres)

            ElseIf コンボボックスNo = 13 Then 'ADC ゼロページ
                Dim ADCres As String

                ' The carry combo's SelectedIndex is passed as the carry input. The returned text
                ' replaces A.
                ADCres = 計算ADC(TextBox_A_reg.Text, MEM_DATA_16, CBox_C_flag.SelectedIndex, False, True, False, True)

                ' A is cleared before the new value is written. This holds for each arithmetic and
                ' logic branch.
                TextBox_A_reg.Text = "" 'アキュムレータに演算結果格納
                TextBox_A_reg.Text = ADCres

                ログ行数 = 1
                ROG_NEM2(0) = "$" & ADCres & " -> A"

            ElseIf コンボボックスNo = 14 Then 'SBC ゼロページ
                Dim SBCres As String

                SBCres = 計算SBC(TextBox_A_reg.Text, MEM_DATA_16, CBox_C_flag.SelectedIndex, False, True, False, True)

                TextBox_A_reg.Text = "" 'アキュムレータに演算結果格納
                TextBox_A_reg.Text = SBCres

                ログ行数 = 1
                ROG_NEM2(0) = "$" & SBCres & " -> A"

            ElseIf コンボボックスNo = 16 Then 'AND ゼロページ
                Dim ANDres As String

                ' AND, ORA and EOR combine A with the memory byte and write the result back to A.
                ' Unlike ADC/SBC, no carry is passed.
                ANDres = 計算AND(TextBox_A_reg.Text, MEM_DATA_16, False, False)

                TextBox_A_reg.Text = "" 'アキュムレータに演算結果格納
                TextBox_A_reg.Text = ANDres

                ログ行数 = 1
                ROG_NEM2(0) = "$" & ANDres & " -> A"

            ElseIf コンボボックスNo = 17 Then 'ORA ゼロページ
                Dim ORAres As String

                ORAres = 計算ORA(TextBox_A_reg.Text, MEM_DATA_16, False, False)

                TextBox_A_reg.Text = "" 'アキュムレータに演算結果格納
                TextBox_A_reg.Text = ORAres

                ログ行数 = 1
                ROG_NEM2(0) = "$" & ORAres & " -> A"

            ElseIf コンボボックスNo = 18 Then 'EOR ゼロページ
                Dim EORres As String

                EORres = 計算EOR(TextBox_A_reg.Text, MEM_DATA_16, False, False)

                TextBox_A_reg.Text = "" 'アキュムレータに演算結果格納
                TextBox_A_reg.Text = EORres

                ログ行数 = 1
                ROG_NEM2(0) = "$" & EORres & " -> A"

            ElseIf コンボボックスNo = 20 Then 'ASL ゼロページ
                Dim ASLres As String
                ' ASL, LSR, ROL and ROR modify the memory byte, not A, and the result goes back to
                ' the same address.
                ASLres = 計算ASL(MEM_DATA_16, True, True, True)
                ROM空間_データ転送禁止(ZERO_ABS, ASLres)

            ElseIf コンボボックスNo = 21 Then 'LSR ゼロページ
                Dim LSRres As String

                LSRres = 計算LSR(MEM_DATA_16, True, True, True)

                ROM空間_データ転送禁止(ZERO_ABS, LSRres)
            ElseIf コンボボックスNo = 22 Then 'ROL ゼロページ
                Dim ROLres As String

                ROLres = 計算ROL(MEM_DATA_16, True, True, True)

                ROM空間_データ転送禁止(ZERO_ABS, ROLres)

            ElseIf コンボボックスNo = 23 Then 'ROR ゼロページ
                Dim RORres As String

                RORres = 計算ROR(MEM_DATA_16, True, True, True)

                ROM空間_データ転送禁止(ZERO_ABS, RORres)

            ElseIf コンボボックスNo = 25 Then 'CMP ゼロページ
                ' Compares do not change any register. The trace line is built after the call, so
                ' it shows the N, Z and C flags as the call left them.
                Call 計算_CMPXY(TextBox_A_reg.Text, MEM_DATA_16)

                ログ行数 = 1
                ROG_NEM2(0) = "N=" & CBox_N_flag.SelectedIndex & " Z=" & CBox_Z_flag.SelectedIndex & " C=" & CBox_C_flag.SelectedIndex

            ElseIf コンボボックスNo = 26 Then 'CPX ゼロページ
                Call 計算_CMPXY(TextBox_X_reg.Text, MEM_DATA_16)

                ログ行数 = 1
                ROG_NEM2(0) = "N=" & CBox_N_flag.SelectedIndex & " Z=" & CBox_Z_flag.SelectedIndex & " C=" & CBox_C_flag.SelectedIndex

            ElseIf コンボボックスNo = 27 Then 'CPY ゼロページ
                Call 計算_CMPXY(TextBox_Y_reg.Text, MEM_DATA_16)

                ログ行数 = 1
                ROG_NEM2(0) = "N=" & CBox_N_flag.SelectedIndex & " Z=" & CBox_Z_flag.SelectedIndex & " C=" & CBox_C_flag.SelectedIndex

            ElseIf コンボボックスNo = 28 Then
                ' Code 28 (BIT) is logged in the same N/Z/C format as the compares.
                Call 計算BIT(TextBox_A_reg.Text, MEM_DATA_16)

                ログ行数 = 1
                ROG_NEM2(0) = "N=" & CBox_N_flag.SelectedIndex & " Z=" & CBox_Z_flag.SelectedIndex & " C=" & CBox_C_flag.SelectedIndex
            End If

        Else

            ' The operation is routed through the form's own controls. The combo is set to the
            ' operation code and the address box to the padded address, and the data-input button
            ' click then runs the operation.
            ComboBox_メモリ_ニーモック.SelectedIndex = コンボボックスNo 'デバッグ時、トレース用
            TextBox_adrres1.Text = ZERO_ABS
            ' PerformClick runs the button's handler synchronously. Because of that, the register
            ' boxes read by the trace lines below already hold the results.
            Button_データ入力.PerformClick()


            ' ステータス receives the numeric address only when the PPU2002 menu item is checked.
            If ToolStripMenuItem_PPU2002.Checked = True Then
                ステータス(J)
            End If

            ' Load traces read the register box after the button handler ran, not MEM_DATA_16.
            If コンボボックスNo = 2 Then 'LDA ゼロページ

                ログ行数 = 1
                ROG_NEM2(0) = "$" & ZERO_ABS & ":$" & TextBox_A_reg.Text & " -> A" 'デバッグ時、トレース用

            ElseIf コンボボックスNo = 3 Then 'LDX ゼロページ

                ログ行数 = 1
                ROG_NEM2(0) = "$" & ZERO_ABS & ":$" & TextBox_X_reg.Text & " -> X" 'デバッグ時、トレース用

            ElseIf コンボボックスNo = 4 Then 'LDY ゼロページ

                ログ行数 = 1
                ROG_NEM2(0) = "$" & ZERO_ABS & ":$" & TextBox_Y_reg.Text & " -> Y" 'デバッグ時、トレース用

            ElseIf コンボボックスNo = 6 Then 'STA ゼロページ

                ' Stores pass the register text to IO2000_4000. A trace line such as "$05 ->
                ' $2000" is written only when IO_CNT is False after that call.
                IO2000_4000(ZERO_ABS, TextBox_A_reg.Text)
                If IO_CNT = False Then
                    ログ行数 = 1
                    ROG_NEM2(0) = "$" & TextBox_A_reg.Text & " -> $" & ZERO_ABS
                End If

            ElseIf コンボボックスNo = 7 Then 'STX ゼロページ

                IO2000_4000(ZERO_ABS, TextBox_X_reg.Text)
                If IO_CNT = False Then
                    ログ行数 = 1
                    ROG_NEM2(0) = "$" & TextBox_X_reg.Text & " -> $" & ZERO_ABS
                End If

            ElseIf コンボボックスNo = 8 Then 'STY ゼロページ

                IO2000_4000(ZERO_ABS, TextBox_Y_reg.Text)
                If IO_CNT = False Then
                    ログ行数 = 1
                    ROG_NEM2(0) = "$" & TextBox_Y_reg.Text & " -> $" & ZERO_ABS
                End If

            ElseIf コンボボックスNo = 10 Then 'INC ゼロページ

                ' For read-modify-write codes, the value sent to IO2000_4000 and logged is re-read
                ' from memory after the button handler. It is padded to two hex digits.
                Dim INCres As String = (メモリリード(ZERO_ABS)).PadLeft(2, "0")

                IO2000_4000(ZERO_ABS, INCres)
                If IO_CNT = False Then
                    ログ行数 = 1
                    ROG_NEM2(0) = "$" & INCres & " -> $" & ZERO_ABS
                End If

            ElseIf コンボボックスNo = 11 Then 'DEC ゼロページ

                Dim DECres As String

                DECres = (メモリリード(ZERO_ABS)).PadLeft(2, "0")

                IO2000_4000(ZERO_ABS, DECres)
                If IO_CNT = False Then
                    ログ行数 = 1
                    ROG_NEM2(0) = "$" & DECres & " -> $" & ZERO_ABS
                End If
            ElseIf コンボボックスNo = 13 Then 'ADC

                ログ行数 = 1
                ' ADC, SBC and the logic operations take their result from A, which the button
                ' handler has already updated.
                ROG_NEM2(0) = "$" & TextBox_A_reg.Text & " -> A" 'デバッグ時、トレース用
            ElseIf コンボボックスNo = 14 Then 'SBC

                ログ行数 = 1
                ROG_NEM2(0) = "$" & TextBox_A_reg.Text & " -> A" 'デバッグ時、トレース用
            ElseIf コンボボックスNo = 16 Then 'AND

                ログ行数 = 1
                ROG_NEM2(0) = "$" & TextBox_A_reg.Text & " -> A" 'デバッグ時、トレース用
            ElseIf コンボボックスNo = 17 Then 'ORA

                ログ行数 = 1
                ROG_NEM2(0) = "$" & TextBox_A_reg.Text & " -> A" 'デバッグ時、トレース用
            ElseIf コンボボックスNo = 18 Then 'EOR

                ログ行数 = 1
                ROG_NEM2(0) = "$" & TextBox_A_reg.Text & " -> A" 'デバッグ時、トレース用
            ElseIf コンボボックスNo = 20 Then 'ASL ゼロページ

                Dim ASLres As String

                ASLres = (メモリリード(ZERO_ABS)).PadLeft(2, "0")

                IO2000_4000(ZERO_ABS, ASLres)
                If IO_CNT = False Then
                    ログ行数 = 1
                    ROG_NEM2(0) = "$" & ASLres & " -> $" & ZERO_ABS
                End If

            ElseIf コンボボックスNo = 21 Then 'LSR ゼロページ

                Dim LSRres As String

                LSRres = (メモリリード(ZERO_ABS)).PadLeft(2, "0")

                IO2000_4000(ZERO_ABS, LSRres)
                If IO_CNT = False Then
                    ログ行数 = 1
                    ROG_NEM2(0) = "$" & LSRres & " -> $" & ZERO_ABS
                End If

            ElseIf コンボボックスNo = 22 Then 'ROL ゼロページ

                Dim ROLres As String

                ROLres = (メモリリード(ZERO_ABS)).PadLeft(2, "0")

                IO2000_4000(ZERO_ABS, ROLres)
                If IO_CNT = False Then
                    ログ行数 = 1
                    ROG_NEM2(0) = "$" & ROLres & " -> $" & ZERO_ABS
                End If

            ElseIf コンボボックスNo = 23 Then 'ROR ゼリページ

                Dim RORres As String

                RORres = (メモリリード(ZERO_ABS)).PadLeft(2, "0")

                IO2000_4000(ZERO_ABS, RORres)
                If IO_CNT = False Then
                    ログ行数 = 1
                    ROG_NEM2(0) = "$" & RORres & " -> $" & ZERO_ABS
                End If

            ElseIf コンボボックスNo = 25 Then 'CMP ゼロページ

                ログ行数 = 1
                ' Compare and BIT traces read the flag combos, which the button handler has
                ' already updated.
                ROG_NEM2(0) = "N=" & CBox_N_flag.SelectedIndex & " Z=" & CBox_Z_flag.SelectedIndex & " C=" & CBox_C_flag.SelectedIndex

            ElseIf コンボボックスNo = 26 Then 'CPX ゼロページ

                ログ行数 = 1
                ROG_NEM2(0) = "N=" & CBox_N_flag.SelectedIndex & " Z=" & CBox_Z_flag.SelectedIndex & " C=" & CBox_C_flag.SelectedIndex

            ElseIf コンボボックスNo = 27 Then 'CPY ゼロページ

                ログ行数 = 1
                ROG_NEM2(0) = "N=" & CBox_N_flag.SelectedIndex & " Z=" & CBox_Z_flag.SelectedIndex & " C=" & CBox_C_flag.SelectedIndex

            ElseIf コンボボックスNo = 28 Then

                ログ行数 = 1
                ROG_NEM2(0) = "N=" & CBox_N_flag.SelectedIndex & " Z=" & CBox_Z_flag.SelectedIndex & " C=" & CBox_C_flag.SelectedIndex

            End If
        End If
        デバッグログ(ROG_ADDR, ROG_NEM1)
        ' When a callee has set カラー, the newest log row is highlighted. Count - 1 assumes デバッグログ
        ' left at least one row in the list.
        If カラー = True Then
            ' Turning off UseItemStyleForSubItems is what lets the per-sub-item BackColor below
            ' take effect instead of the row's style.
            ListView_デバッグログ.Items(ListView_デバッグログ.Items.Count - 1).UseItemStyleForSubItems = False
            ' Sub-items 0 through 7 are coloured, so the row must have at least eight sub-items.
            For I = 0 To 7
                ListView_デバッグログ.Items(ListView_デバッグログ.Items.Count - 1).SubItems(I).BackColor = Color.PapayaWhip
            Next
        End If

    End Sub
End Class
