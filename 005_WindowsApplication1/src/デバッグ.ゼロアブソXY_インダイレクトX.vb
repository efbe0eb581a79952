' Partial methods of the デバッグ form that carry out one memory-operand operation for two addressing
' forms. The first offsets a base address by a register. The second reads a two-byte pointer at
' base plus X. Each method resolves a four-digit hex address, then splits on アドレス上限設定. Addresses
' at or above it are handled directly against Form1.M_MAP and the register text boxes. Lower
' addresses are replayed through the memory mnemonic combo box and Button_データ入力, then passed to
' IO2000_4000. Results go to the shared ログ行数 and ROG_NEM2 fields before デバッグログ runs, and the
' newest ListView row is tinted when カラー has become True.
Partial Public Class デバッグ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' コンボボックスNo is a string compared against whole numbers, so "13" matches 13 through VB's
    ''' implicit conversion. In the upper range, a code not listed below changes no register and
    ''' writes no log line, but デバッグログ is still called. レジスタ picks the offset register, and
    ''' アドレス_BYTE is passed straight to 計算HEXプラス.
    ''' </summary>
    Public Sub ゼロアブソXY_50(ByVal コンボボックスNo As String, ByVal レジスタ As String, ByVal アドレス_HEX As String, ByVal アドレス_BYTE As Integer, ByVal ROG_ADDR As String, ByVal ROG_NEM1 As String)

        カラー = False
        PPU2002 = False
        Dim アドレス_16 As String
        Dim アドレス_10 As Integer
        Dim IO_value_fix As String
        Dim IO_value As String
        Dim 動的コントロール As TextBox

        ' Any レジスタ value other than "A" or "X" falls through to the Y register.
        If レジスタ = "A" Then
            動的コントロール = TextBox_A_reg
            ComboBox_A.SelectedIndex = 0
        ElseIf レジスタ = "X" Then
            動的コントロール = TextBox_X_reg '転送先毎レジスタ値を代入
            ComboBox_X.SelectedIndex = 0 'レジスタを選択しなおすことで発生するエラーを回避。
        Else
            動的コントロール = TextBox_Y_reg
            ComboBox_Y.SelectedIndex = 0
        End If

        アドレス_16 = 計算HEXプラス(アドレス_HEX, 動的コントロール.Text, "0", アドレス_BYTE).PadLeft(4, "0")
        アドレス_10 = 変換16_10進(アドレス_16)
        ' M_MAP is indexed by the decimal form of the address. Hex treats the cell's contents as a
        ' number and the result is padded to two digits, so a cell converting to 10 gives "0A".
        IO_value = Form1.M_MAP(アドレス_10)
        IO_value_fix = Hex(IO_value).PadLeft(2, "0")

        ' Addresses at or above アドレス上限設定 are read and written here. Anything below goes through
        ' the form's own input path, so IO2000_4000 and ステータス can take part.
        If アドレス_10 >= アドレス上限設定 Then '$2000以外の処理

            If コンボボックスNo = 2 Then
                ' Clearing Text first guarantees a change notification even when the new value
                ' equals the old one.
                TextBox_A_reg.Text = ""
                TextBox_A_reg.Text = IO_value_fix
                ログ行数 = 1
                ' Setting ログ行数 to 1 makes ROG_NEM2(0) the single entry for this step; it records
                ' the address, the value and the destination register.
                ROG_NEM2(0) = "$" & アドレス_16 & ":" & "$" & IO_value_fix & " -> A"
            ElseIf コンボボックスNo = 3 Then
                TextBox_X_reg.Text = ""
                TextBox_X_reg.Text = IO_value_fix
                ログ行数 = 1
                ROG_NEM2(0) = "$" & アドレス_16 & ":" & "$" & IO_value_fix & " -> X"
            ElseIf コンボボックスNo = 4 Then
                TextBox_Y_reg.Text = ""
                TextBox_Y_reg.Text = IO_value_fix
                ログ行数 = 1
                ROG_NEM2(0) = "$" & アドレス_16 & ":" & "$" & IO_value_fix & " -> Y"
            ElseIf コンボボックスNo = 6 Then
                ' Stores pass the address and the register text to ROM空間_データ転送禁止. These branches
                ' set no log fields themselves, so ログ行数 and ROG_NEM2 keep whatever they already
                ' held.
                ROM空間_データ転送禁止(アドレス_16, TextBox_A_reg.Text)
            ElseIf コンボボックスNo = 7 Then
                ROM空間_データ転送禁止(アドレス_16, TextBox_X_reg.Text)
            ElseIf コンボボックスNo = 8 Then
                ROM空間_データ転送禁止(アドレス_16, TextBox_Y_reg.Text)
            ElseIf コンボボックスNo = 10 Then
                ' Read-modify-write: 計算INC derives the new byte from the current cell, and the
                ' same address is handed back to ROM空間_データ転送禁止.
                Dim INC_VALUE2 As String = 計算INC(IO_value_fix, True, True)
                ROM空間_データ転送禁止(アドレス_16, INC_VALUE2)
            ElseIf コンボボックスNo = 11 Then
                Dim DEC_VALUE2 As String = 計算DEC(IO_value_fix, True, True)
                ROM空間_データ転送禁止(アドレス_16, DEC_VALUE2)
            ElseIf コンボボックスNo = 13 Then
                Dim ADC_VALUE2 As String
                ' The carry combo's SelectedIndex is passed as the carry input, and the returned
                ' string replaces the A text.
                ADC_VALUE2 = 計算ADC(TextBox_A_reg.Text, IO_value_fix, CBox_C_flag.SelectedIndex, False, True, False, True)
                TextBox_A_reg.Text = ""
                TextBox_A_reg.Text = ADC_VALUE2
                ログ行数 = 1
                ROG_NEM2(0) = "$" & ADC_VALUE2 & " -> A"
            ElseIf コンボボックスNo = 14 Then
                Dim SBC_VALUE2 As String
                SBC_VALUE2 = 計算SBC(TextBox_A_reg.Text, IO_value_fix, CBox_C_flag.SelectedIndex, False, True, False, True)
                TextBox_A_reg.Text = ""
                TextBox_A_reg.Text = SBC_VALUE2
                ログ行数 = 1
                ROG_NEM2(0) = "$" & SBC_VALUE2 & " -> A"
            ElseIf コンボボックスNo = 16 Then
                Dim AND_VALUE2 As String = 計算AND(TextBox_A_reg.Text, IO_value_fix, False, False)
                TextBox_A_reg.Text = ""
                TextBox_A_reg.Text = AND_VALUE2
                ログ行数 = 1
                ROG_NEM2(0) = "$" & AND_VALUE2 & " -> A"
            ElseIf コンボボックスNo = 17 Then
                Dim ORA_VALUE2 As String = 計算ORA(TextBox_A_reg.Text, IO_value_fix, False, False)
                TextBox_A_reg.Text = ""
                TextBox_A_reg.Text = ORA_VALUE2
                ログ行数 = 1
                ROG_NEM2(0) = "$" & ORA_VALUE2 & " -> A"
            ElseIf コンボボックスNo = 18 Then
                Dim EOR_VALUE2 As String = 計算EOR(TextBox_A_reg.Text, IO_value_fix, False, False)
                TextBox_A_reg.Text = ""
                TextBox_A_reg.Text = EOR_VALUE2
                ログ行数 = 1
                ROG_NEM2(0) = "$" & EOR_VALUE2 & " -> A"
            ElseIf コンボボックスNo = 20 Then
                ' Same read-modify-write shape as INC and DEC: the shifted or rotated byte is
                ' computed from the cell value, not from a register.
                Dim ASL_VALUE2 As String = 計算ASL(IO_value_fix, True, True, True)
                ROM空間_データ転送禁止(アドレス_16, ASL_VALUE2)
            ElseIf コンボボックスNo = 21 Then
                Dim LSR_VALUE2 As String = 計算LSR(IO_value_fix, True, True, True)
                ROM空間_データ転送禁止(アドレス_16, LSR_VALUE2)
            ElseIf コンボボックスNo = 22 Then
                Dim ROL_VALUE2 As String = 計算ROL(IO_value_fix, True, True, True)
                ROM空間_データ転送禁止(アドレス_16, ROL_VALUE2)
            ElseIf コンボボックスNo = 23 Then
                Dim ROR_VALUE2 As String = 計算ROR(IO_value_fix, True, True, True)
                ROM空間_データ転送禁止(アドレス_16, ROR_VALUE2)
            ElseIf コンボボックスNo = 25 Then
                計算_CMPXY(TextBox_A_reg.Text, IO_value_fix)
                ログ行数 = 1
                ' Only flags are reported here, read from the N, Z and C combos after 計算_CMPXY has
                ' run. The first operand is always the A text, whatever レジスタ is.
                ROG_NEM2(0) = "N=" & CBox_N_flag.SelectedIndex & " Z=" & CBox_Z_flag.SelectedIndex & " C=" & CBox_C_flag.SelectedIndex
            End If
            '●$2000以外の処理-終了

        Else '$2000の処理
            ' The I/O path replays the operation through the UI. The mnemonic combo gets コンボボックスNo
            ' as its index and the address goes into TextBox_adrres1. PerformClick then raises
            ' Button_データ入力's Click synchronously, before anything below reads a register or
            ' memory.
            ComboBox_メモリ_ニーモック.SelectedIndex = コンボボックスNo
            TextBox_adrres1.Text = アドレス_16
            Button_データ入力.PerformClick()

            ' ステータス receives the decimal address and runs only while the PPU2002 menu item is
            ' ticked.
            If ToolStripMenuItem_PPU2002.Checked = True Then
                ステータス(アドレス_10)
            End If

            '●計算結果をバイト数によって参照を変える。
            If コンボボックスNo = 2 Then
                ログ行数 = 1
                ' The register text is read after the click, so the log shows whatever that
                ' handler left in the register.
                ROG_NEM2(0) = "$" & アドレス_16 & ":" & "$" & TextBox_A_reg.Text & " -> A"
            ElseIf コンボボックスNo = 3 Then
                ログ行数 = 1
                ROG_NEM2(0) = "$" & アドレス_16 & ":" & "$" & TextBox_X_reg.Text & " -> X"
            ElseIf コンボボックスNo = 4 Then
                ログ行数 = 1
                ROG_NEM2(0) = "$" & アドレス_16 & ":" & "$" & TextBox_Y_reg.Text & " -> Y"
            ElseIf コンボボックスNo = 6 Then
                ' IO2000_4000 receives the address and the value. The log line is written only if
                ' IO_CNT is False after that call.
                IO2000_4000(アドレス_16, TextBox_A_reg.Text)
                If IO_CNT = False Then
                    ログ行数 = 1
                    ROG_NEM2(0) = "$" & TextBox_A_reg.Text & " -> $" & アドレス_16
                End If
            ElseIf コンボボックスNo = 7 Then
                IO2000_4000(アドレス_16, TextBox_X_reg.Text)
                If IO_CNT = False Then
                    ログ行数 = 1
                    ROG_NEM2(0) = "$" & TextBox_X_reg.Text & " -> $" & アドレス_16
                End If
            ElseIf コンボボックスNo = 8 Then
                IO2000_4000(アドレス_16, TextBox_Y_reg.Text)
                If IO_CNT = False Then
                    ログ行数 = 1
                    ROG_NEM2(0) = "$" & TextBox_Y_reg.Text & " -> $" & アドレス_16
                End If
            ElseIf コンボボックスNo = 10 Then
                ' The byte is read back with メモリリード after the click and padded to two digits ("5"
                ' becomes "05"). It is then passed to IO2000_4000 and logged under the same IO_CNT
                ' rule.
                Dim INC_VALUE As String = メモリリード(アドレス_16).PadLeft(2, "0")
                IO2000_4000(アドレス_16, INC_VALUE)
                If IO_CNT = False Then
                    ログ行数 = 1
                    ROG_NEM2(0) = "$" & INC_VALUE & " -> $" & アドレス_16
                End If
            ElseIf コンボボックスNo = 11 Then
                Dim DEC_VALUE As String = メモリリード(アドレス_16).PadLeft(2, "0")
                IO2000_4000(アドレス_16, DEC_VALUE)
                If IO_CNT = False Then
                    ログ行数 = 1
                    ROG_NEM2(0) = "$" & DEC_VALUE & " -> $" & アドレス_16
                End If
            ElseIf コンボボックスNo = 13 Then
                ログ行数 = 1
                ROG_NEM2(0) = "$" & TextBox_A_reg.Text & " -> A"
            ElseIf コンボボックスNo = 14 Then
                ログ行数 = 1
                ROG_NEM2(0) = "$" & TextBox_A_reg.Text & " -> A"
            ElseIf コンボボックスNo = 16 Then
                ログ行数 = 1
                ROG_NEM2(0) = "$" & TextBox_A_reg.Text & " -> A"
            ElseIf コンボボックスNo = 17 Then
                ログ行数 = 1
                ROG_NEM2(0) = "$" & TextBox_A_reg.Text & " -> A"
            ElseIf コンボボックスNo = 18 Then
                ログ行数 = 1
                ROG_NEM2(0) = "$" & TextBox_A_reg.Text & " -> A"
            ElseIf コンボボックスNo = 20 Then
                Dim ASL_VALUE As String = メモリリード(アドレス_16).PadLeft(2, "0")
                IO2000_4000(アドレス_16, ASL_VALUE)
                If IO_CNT = False Then
                    ログ行数 = 1
                    ROG_NEM2(0) = "$" & ASL_VALUE & " -> $" & アドレス_16
                End If
            ElseIf コンボボックスNo = 21 Then
                Dim LSR_VALUE As String = メモリリード(アドレス_16).PadLeft(2, "0")
                IO2000_4000(アドレス_16, LSR_VALUE)
                If IO_CNT = False Then
                    ログ行数 = 1
                    ROG_NEM2(0) = "$" & LSR_VALUE & " -> $" & アドレス_16
                End If
            ElseIf コンボボックスNo = 22 Then
                Dim ROL_VALUE As String = メモリリード(アドレス_16).PadLeft(2, "0")
                IO2000_4000(アドレス_16, ROL_VALUE)
                If IO_CNT = False Then
                    ログ行数 = 1
                    ROG_NEM2(0) = "$" & ROL_VALUE & " -> $" & アドレス_16
                End If
            ElseIf コンボボックスNo = 23 Then
                Dim ROR_VALUE As String = メモリリード(アドレス_16).PadLeft(2, "0")
                IO2000_4000(アドレス_16, ROR_VALUE)
                If IO_CNT = False Then
                    ログ行数 = 1
                    ROG_NEM2(0) = "$" & ROR_VALUE & " -> $" & アドレス_16
                End If
            ElseIf コンボボックスNo = 25 Then
                ログ行数 = 1
                ROG_NEM2(0) = "N=" & CBox_N_flag.SelectedIndex & " Z=" & CBox_Z_flag.SelectedIndex & " C=" & CBox_C_flag.SelectedIndex
            End If

        End If

        デバッグログ(ROG_ADDR, ROG_NEM1)

        ' UseItemStyleForSubItems must be False for per-subitem BackColor to take effect. The loop
        ' touches subitems 0 to 7, so the newest row needs at least eight columns.
        If カラー = True Then
            '●1行毎に色を変える
            ListView_デバッグログ.Items(ListView_デバッグログ.Items.Count - 1).UseItemStyleForSubItems = False
            For 列番号 As Integer = 0 To 7
                ListView_デバッグログ.Items(ListView_デバッグログ.Items.Count - 1).SubItems(列番号).BackColor = Color.PapayaWhip
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same flow for an address read from a pointer, limited to codes 2, 6, 13, 14, 16, 17, 18 and
    ''' 25. Its arithmetic log lines also include the resolved address.
    ''' </summary>
    Public Sub インダイレクトX_60(ByVal コンボボックスNo As String, ByVal アドレス_HEX As String, ByVal ROG_ADDR As String, ByVal ROG_NEM1 As String)

        カラー = False
        PPU2002 = False

        ' Pointer fetch: the byte found using "1" becomes the high half and the byte found using
        ' "0" the low half. Both 計算HEXプラス calls use the X text and a byte count of 1.
        Dim アドレス_上位 As String = メモリリード(計算HEXプラス(アドレス_HEX, TextBox_X_reg.Text, "1", 1))
        Dim アドレス_下位 As String = メモリリード(計算HEXプラス(アドレス_HEX, TextBox_X_reg.Text, "0", 1))
        ' High text and low text are concatenated without padding; "12" and "34" give "1234",
        ' whose decimal form from 変換16_10進 selects the M_MAP cell.
        Dim アドレス_16 As String = アドレス_上位 & アドレス_下位
        Dim アドレス_10 As Integer = 変換16_10進(アドレス_16)
        Dim IO_value As String = Form1.M_MAP(アドレス_10)
        Dim IO_value_fix As String = Hex(IO_value).PadLeft(2, "0")

        ' Same split as in ゼロアブソXY_50: at or above アドレス上限設定 the cell and the A text are handled
        ' directly.
        If アドレス_10 >= アドレス上限設定 Then '$2000以外の処理

            If コンボボックスNo = 2 Then
                TextBox_A_reg.Text = ""
                TextBox_A_reg.Text = IO_value_fix
                ログ行数 = 1
                ROG_NEM2(0) = "$" & アドレス_16 & ":" & "$" & IO_value_fix & " -> A"
            ElseIf コンボボックスNo = 6 Then
                ' A store writes no log fields here; ROM空間_データ転送禁止 receives the pointer's address
                ' and the A text.
                ROM空間_データ転送禁止(アドレス_16, TextBox_A_reg.Text)
            ElseIf コンボボックスNo = 13 Then
                Dim ADC_VALUE2 As String
                ' The carry input is the C combo's SelectedIndex; the result replaces A and is
                ' logged together with the pointer's address.
                ADC_VALUE2 = 計算ADC(TextBox_A_reg.Text, IO_value_fix, CBox_C_flag.SelectedIndex, False, True, False, True)
                TextBox_A_reg.Text = ""
                TextBox_A_reg.Text = ADC_VALUE2
                ログ行数 = 1
                ROG_NEM2(0) = "$" & アドレス_16 & ":" & "$" & ADC_VALUE2 & " -> A"
            ElseIf コンボボックスNo = 14 Then
                Dim SBC_VALUE2 As String
                SBC_VALUE2 = 計算SBC(TextBox_A_reg.Text, IO_value_fix, CBox_C_flag.SelectedIndex, False, True, False, True)
                TextBox_A_reg.Text = ""
                TextBox_A_reg.Text = SBC_VALUE2
                ログ行数 = 1
                ROG_NEM2(0) = "$" & アドレス_16 & ":" & "$" & SBC_VALUE2 & " -> A"
            ElseIf コンボボックスNo = 16 Then
                Dim AND_VALUE2 As String
                AND_VALUE2 = 計算AND(TextBox_A_reg.Text, IO_value_fix, False, False)
                TextBox_A_reg.Text = ""
                TextBox_A_reg.Text = AND_VALUE2
                ログ行数 = 1
                ROG_NEM2(0) = "$" & アドレス_16 & ":" & "$" & AND_VALUE2 & " -> A"
            ElseIf コンボボックスNo = 17 Then
                Dim ORA_VALUE2 As String
                ORA_VALUE2 = 計算ORA(TextBox_A_reg.Text, IO_value_fix, False, False)
                TextBox_A_reg.Text = ""
                TextBox_A_reg.Text = ORA_VALUE2
                ログ行数 = 1
                ROG_NEM2(0) = "$" & アドレス_16 & ":" & "$" & ORA_VALUE2 & " -> A"
            ElseIf コンボボックスNo = 18 Then
                Dim EOR_VALUE2 As String
                EOR_VALUE2 = 計算EOR(TextBox_A_reg.Text, IO_value_fix, False, False)
                TextBox_A_reg.Text = ""
                TextBox_A_reg.Text = EOR_VALUE2
                ログ行数 = 1
                ROG_NEM2(0) = "$" & アドレス_16 & ":" & "$" & EOR_VALUE2 & " -> A"
            ElseIf コンボボックスNo = 25 Then
                計算_CMPXY(TextBox_A_reg.Text, IO_value_fix)
                ログ行数 = 1
                ROG_NEM2(0) = "N=" & CBox_N_flag.SelectedIndex & " Z=" & CBox_Z_flag.SelectedIndex & " C=" & CBox_C_flag.SelectedIndex
            End If
            '●$2000以外の処理-終了

        Else '$2000の処理
            ' The lower range is replayed through the mnemonic combo and the address box, and
            ' Button_データ入力's Click handler runs before the log lines read A.
            ComboBox_メモリ_ニーモック.SelectedIndex = コンボボックスNo
            TextBox_adrres1.Text = アドレス_16
            Button_データ入力.PerformClick()

            If ToolStripMenuItem_PPU2002.Checked = True Then
                ステータス(アドレス_10)
            End If

            '●計算結果をバイト数によって参照を変える。
            If コンボボックスNo = 2 Then
                ログ行数 = 1
                ROG_NEM2(0) = "$" & アドレス_16 & ":" & "$" & TextBox_A_reg.Text & " -> A"
            ElseIf コンボボックスNo = 6 Then
                ' The store is logged only when IO_CNT is False after IO2000_4000 returns.
                IO2000_4000(アドレス_16, TextBox_A_reg.Text)
                If IO_CNT = False Then
                    ログ行数 = 1
                    ROG_NEM2(0) = "$" & TextBox_A_reg.Text & " -> $" & アドレス_16
                End If
            ElseIf コンボボックスNo = 13 Then
                ログ行数 = 1
                ROG_NEM2(0) = "$" & アドレス_16 & ":" & "$" & TextBox_A_reg.Text & " -> A"
            ElseIf コンボボックスNo = 14 Then
                ログ行数 = 1
                ROG_NEM2(0) = "$" & アドレス_16 & ":" & "$" & TextBox_A_reg.Text & " -> A"
            ElseIf コンボボックスNo = 16 Then
                ログ行数 = 1
                ROG_NEM2(0) = "$" & アドレス_16 & ":" & "$" & TextBox_A_reg.Text & " -> A"
            ElseIf コンボボックスNo = 17 Then
                ログ行数 = 1
                ROG_NEM2(0) = "$" & アドレス_16 & ":" & "$" & TextBox_A_reg.Text & " -> A"
            ElseIf コンボボックスNo = 18 Then
                ログ行数 = 1
                ROG_NEM2(0) = "$" & アドレス_16 & ":" & "$" & TextBox_A_reg.Text & " -> A"
            ElseIf コンボボックスNo = 25 Then
                ログ行数 = 1
                ROG_NEM2(0) = "N=" & CBox_N_flag.SelectedIndex & " Z=" & CBox_Z_flag.SelectedIndex & " C=" & CBox_C_flag.SelectedIndex
            End If

        End If

        デバッグログ(ROG_ADDR, ROG_NEM1)

        ' The newest ListView row is tinted only if カラー was set during this call; it still needs
        ' at least eight subitems for the loop.
        If カラー = True Then
            '●1行毎に色を変える
            ListView_デバッグログ.Items(ListView_デバッグログ.Items.Count - 1).UseItemStyleForSubItems = False
            For 列番号 As Integer = 0 To 7
                ListView_デバッグログ.Items(ListView_デバッグログ.Items.Count - 1).SubItems(列番号).BackColor = Color.PapayaWhip
            Next
        End If
    End Sub

End Class
