' Scans the Z80 code held in ArDataPCE for load and store instructions with an absolute address
' operand, keeps those whose 16-bit operand falls in an address window picked through
' ComboBox_bank, and lists each hit in ListView_ROMアドレス検索. The combo index fixes both the window
' and one of four scan modes: an exact operand, one range, two ranges, or (mode 4) any LD (nn),A
' whose operand lies from 4000h to BFFFh. The remaining handlers enable or disable each search
' option's controls as its radio button or check box changes, keep the two code-data range check
' boxes mutually exclusive, rebuild the range labels from their NumericUpDowns, and clear the
' result list.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "ROMイメージ上のアドレス検索"

    ''' <summary>
    ''' Runs after 検索毎クリア(), then appends one row per match: column 0 holds the six-digit hex offset
    ''' of the opcode, and column 1 holds bankName, "(" and the four-digit operand. When a mode runs
    ''' and finds nothing, it adds a single "なし" row. Combo indexes that no branch handles leave
    ''' SearchMode at 0, so no scan runs and no row is added.
    ''' </summary>
    Public Sub BANK検索()

        検索毎クリア()

        Dim bankName As String
        Dim bankL, adrL, bankH, adrH As Integer
        ' The second window is set and tested only in mode 3. In every other mode these stay 0 and
        ' are never read.
        Dim bankL2, adrL2, bankH2, adrH2 As Integer '最大で2つ
        Dim flg As Boolean
        ' Stays 0 for combo indexes without a branch below (for example 0, 6, 7 or 11). Zero
        ' matches no mode, so the method ends after the clear.
        Dim SearchMode As Integer = 0
        bankName = ""
        flg = False

        ' Every range entry sets adrL to 00h and adrH to FFh, so any low byte passes and only the
        ' high byte narrows the search. For example, index 1 accepts operands 6000h through 67FFh.
        If ComboBox_bank.SelectedIndex = 1 Then
            bankL = &H60
            adrL = &H0
            bankH = &H67
            adrH = &HFF
            bankName = "4000"
            SearchMode = 2

        ElseIf ComboBox_bank.SelectedIndex = 2 Then
            bankL = &H68
            adrL = &H0
            bankH = &H6F
            adrH = &HFF
            bankName = "6000"
            SearchMode = 2

        ElseIf ComboBox_bank.SelectedIndex = 3 Then
            bankL = &H70
            adrL = &H0
            bankH = &H77
            adrH = &HFF
            bankName = "8000"
            SearchMode = 2

        ElseIf ComboBox_bank.SelectedIndex = 4 Then
            bankL = &H78
            adrL = &H0
            bankH = &H7F
            adrH = &HFF
            bankName = "A000"
            SearchMode = 2

        ElseIf ComboBox_bank.SelectedIndex = 5 Then
            ' The only two-window case: operands 4000h–5FFFh or 8000h–BFFFh count as hits.
            bankL = &H40
            adrL = &H0
            bankH = &H5F
            adrH = &HFF
            bankL2 = &H80
            adrL2 = &H0
            bankH2 = &HBF
            adrH2 = &HFF
            bankName = "RAM"
            SearchMode = 3

        ElseIf ComboBox_bank.SelectedIndex = 8 Then
            bankL = &H60
            adrL = &H0
            bankH = &H67
            adrH = &HFF
            bankName = "4000"
            SearchMode = 2

        ElseIf ComboBox_bank.SelectedIndex = 9 Then
            bankL = &H70
            adrL = &H0
            bankH = &H77
            adrH = &HFF
            bankName = "8000"
            SearchMode = 2

        ElseIf ComboBox_bank.SelectedIndex = 10 Then
            bankL = &H80
            adrL = &H0
            bankH = &HBF
            adrH = &HFF
            bankName = "RAM"
            SearchMode = 2

        ElseIf ComboBox_bank.SelectedIndex = 13 Then
            ' Mode 1 sets no upper bound. It matches only an operand equal to bankL·100h + adrL,
            ' here exactly 6000h.
            bankL = &H60
            adrL = &H0
            bankName = "6000"
            SearchMode = 1

        ElseIf ComboBox_bank.SelectedIndex = 14 Then
            bankL = &H80
            adrL = &H0
            bankName = "8000"
            SearchMode = 1

        ElseIf ComboBox_bank.SelectedIndex = 15 Then
            bankL = &HA0
            adrL = &H0
            bankName = "A000"
            SearchMode = 1

        ElseIf ComboBox_bank.SelectedIndex = 18 Then
            bankL = &H50
            adrL = &H0
            bankH = &H57
            adrH = &HFF
            bankName = "4000"
            SearchMode = 2

        ElseIf ComboBox_bank.SelectedIndex = 19 Then
            bankL = &H70
            adrL = &H0
            bankH = &H77
            adrH = &HFF
            bankName = "6000"
            SearchMode = 2

        ElseIf ComboBox_bank.SelectedIndex = 20 Then
            bankL = &H90
            adrL = &H0
            bankH = &H97
            adrH = &HFF
            bankName = "8000"
            SearchMode = 2

        ElseIf ComboBox_bank.SelectedIndex = 21 Then
            bankL = &HB0
            adrL = &H0
            bankH = &HB7
            adrH = &HFF
            bankName = "A000"
            SearchMode = 2

        ElseIf ComboBox_bank.SelectedIndex = 22 Then
            bankL = &H98
            adrL = &H0
            bankH = &HAF
            adrH = &HFF
            bankName = "RAM"
            SearchMode = 2

        ElseIf ComboBox_bank.SelectedIndex = 23 Then
            bankL = &H80
            adrL = &H0
            bankH = &H87
            adrH = &HFF
            bankName = "SCC"
            SearchMode = 2

        ElseIf ComboBox_bank.SelectedIndex = 26 Then
            ' Mode 4 ignores every bound variable and uses its own fixed 4000h–BFFFh test.
            bankName = "ALL"
            SearchMode = 4

        End If


        Dim i As Integer

        If SearchMode = 1 Then '＊＊＊分岐＊＊＊

            ' The upper limit keeps i+3 inside the array for the four-byte prefixed forms; the
            ' three-byte forms share the same limit. With fewer than four bytes the loop body
            ' never runs and only the "なし" row appears.
            For i = 0 To ArDataPCE.Length - 4

                ' Z80 stores a 16-bit operand low byte first, so i+1 holds the low byte of the
                ' address and i+2 the high byte.
                If ArDataPCE(i) = &H22 Or ArDataPCE(i) = &H2A Or ArDataPCE(i) = &H32 Or ArDataPCE(i) = &H3A Then '22 x x, 2A x x, 32 x x, 3A x x
                    'LD (**),HL
                    'LD HL,(**)
                    'LD (**),A
                    'LD A,(**)

                    If ArDataPCE(i + 1) = adrL AndAlso ArDataPCE(i + 2) = bankL Then

                        flg = True
                        ' High byte first puts the address in normal reading order. For index 13,
                        ' bytes 32 00 60 at offset 1A2h give the row "0001A2" and "6000(6000".
                        Dim RAN1 As String = Hex(ArDataPCE(i + 2)).PadLeft(2, "0") & Hex(ArDataPCE(i + 1)).PadLeft(2, "0")
                        Dim ms(1) As String
                        ' The offset is the index into ArDataPCE, zero-padded to six hex digits.
                        ms(0) = Hex(i).PadLeft(6, "0")
                        ms(1) = bankName & "(" & RAN1
                        Me.ListView_ROMアドレス検索.Items.Add(New System.Windows.Forms.ListViewItem(ms))


                    End If

                ElseIf ArDataPCE(i) = &HDD Or ArDataPCE(i) = &HFD Then '拡張コード
                    'LD IX,(**)

                    If ArDataPCE(i + 1) = &H22 Or ArDataPCE(i + 1) = &H2A Then '22 x x, 2A x x

                        ' The match path is the Else branch. A row is added only when the low
                        ' operand equals adrL and the high operand equals bankL; a mismatch in
                        ' either one skips it.
                        If ArDataPCE(i + 2) <> adrL Or ArDataPCE(i + 3) <> bankL Then

                        Else
                            flg = True
                            Dim RAN1 As String = Hex(ArDataPCE(i + 3)).PadLeft(2, "0") & Hex(ArDataPCE(i + 2)).PadLeft(2, "0")
                            Dim ms(1) As String
                            ms(0) = Hex(i).PadLeft(6, "0")
                            ms(1) = bankName & "(" & RAN1
                            Me.ListView_ROMアドレス検索.Items.Add(New System.Windows.Forms.ListViewItem(ms))

                        End If

                    End If

                ElseIf ArDataPCE(i) = &HED Then '拡張コード

                    ' ED-prefixed forms load or store BC, DE or SP. Their operand sits one byte
                    ' later, at i+2 (low) and i+3 (high).
                    If ArDataPCE(i + 1) = &H43 Or ArDataPCE(i + 1) = &H4B Or ArDataPCE(i + 1) = &H53 Or ArDataPCE(i + 1) = &H5B Or ArDataPCE(i + 1) = &H73 Or ArDataPCE(i + 1) = &H7B Then 'ED 43 x x, ED 4B x x, ED 53 x x, ED 5B x x,  ED 73 x x, ED 7B x x

                        If ArDataPCE(i + 2) = adrL AndAlso ArDataPCE(i + 3) = bankL Then
                            'LD BC,(**)
                            'LD DE,(**)
                            'LD SP,(**)

                            flg = True

                            Dim RAN1 As String = Hex(ArDataPCE(i + 3)).PadLeft(2, "0") & Hex(ArDataPCE(i + 2)).PadLeft(2, "0")
                            Dim ms(1) As String
                            ms(0) = Hex(i).PadLeft(6, "0")
                            ms(1) = bankName & "(" & RAN1
                            Me.ListView_ROMアドレス検索.Items.Add(New System.Windows.Forms.ListViewItem(ms))

                        End If

                    End If

                End If

            Next i

            ' flg is set by any hit in the scan, so this fallback row appears only when the whole
            ' scan found nothing.
            If flg = False Then
                Dim ms(1) As String
                ms(0) = "なし"
                ms(1) = bankName
                Me.ListView_ROMアドレス検索.Items.Add(New System.Windows.Forms.ListViewItem(ms))
            End If

        ElseIf SearchMode = 2 Then '＊＊＊分岐＊＊＊

            ' Range mode: the low and high operand bytes must each lie within their inclusive
            ' bounds.
            For i = 0 To ArDataPCE.Length - 4

                If ArDataPCE(i) = &H22 Or ArDataPCE(i) = &H2A Or ArDataPCE(i) = &H32 Or ArDataPCE(i) = &H3A Then '22 x x, 2A x x, 32 x x, 3A x x
                    'LD (**),HL
                    'LD HL,(**)
                    'LD (**),A
                    'LD A,(**)

                    If (ArDataPCE(i + 1) >= adrL AndAlso ArDataPCE(i + 1) <= adrH) AndAlso (ArDataPCE(i + 2) >= bankL AndAlso ArDataPCE(i + 2) <= bankH) Then

                        ' Reached only when both bytes are inside the window. With index 1, 3A 34
                        ' 65 matches because 65h lies in 60h–67h, while 3A 34 68 does not.
                        flg = True
                        Dim RAN1 As String = Hex(ArDataPCE(i + 2)).PadLeft(2, "0") & Hex(ArDataPCE(i + 1)).PadLeft(2, "0")
                        Dim ms(1) As String
                        ms(0) = Hex(i).PadLeft(6, "0")
                        ms(1) = bankName & "(" & RAN1
                        Me.ListView_ROMアドレス検索.Items.Add(New System.Windows.Forms.ListViewItem(ms))

                    End If

                ElseIf ArDataPCE(i) = &HDD Or ArDataPCE(i) = &HFD Then '拡張コード
                    'LD IX,(**)

                    If ArDataPCE(i + 1) = &H22 Or ArDataPCE(i + 1) = &H2A Then '22 x x, 2A x x

                        ' This is the in-range test inverted: if either byte falls outside its
                        ' bounds, the opcode is skipped and the next offset is tried.
                        If (ArDataPCE(i + 2) < adrL OrElse ArDataPCE(i + 2) > adrH) OrElse (ArDataPCE(i + 3) < bankL OrElse ArDataPCE(i + 3) > bankH) Then
                            Continue For
                        End If

                        flg = True
                        Dim RAN1 As String = Hex(ArDataPCE(i + 3)).PadLeft(2, "0") & Hex(ArDataPCE(i + 2)).PadLeft(2, "0")
                        Dim ms(1) As String
                        ms(0) = Hex(i).PadLeft(6, "0")
                        ms(1) = bankName & "(" & RAN1
                        Me.ListView_ROMアドレス検索.Items.Add(New System.Windows.Forms.ListViewItem(ms))

                    End If

                ElseIf ArDataPCE(i) = &HED Then '拡張コード

                    If ArDataPCE(i + 1) = &H43 Or ArDataPCE(i + 1) = &H4B Or ArDataPCE(i + 1) = &H53 Or ArDataPCE(i + 1) = &H5B Or ArDataPCE(i + 1) = &H73 Or ArDataPCE(i + 1) = &H7B Then 'ED 43 x x, ED 4B x x, ED 53 x x, ED 5B x x,  ED 73 x x, ED 7B x x

                        ' Same inclusive bounds as the unprefixed case, applied to the operand at
                        ' i+2/i+3.
                        If (ArDataPCE(i + 2) >= adrL AndAlso ArDataPCE(i + 2) <= adrH) AndAlso (ArDataPCE(i + 3) >= bankL AndAlso ArDataPCE(i + 3) <= bankH) Then
                            'LD BC,(**)
                            'LD DE,(**)
                            'LD SP,(**)

                            flg = True
                            Dim RAN1 As String = Hex(ArDataPCE(i + 3)).PadLeft(2, "0") & Hex(ArDataPCE(i + 2)).PadLeft(2, "0")
                            Dim ms(1) As String
                            ms(0) = Hex(i).PadLeft(6, "0")
                            ms(1) = bankName & "(" & RAN1
                            Me.ListView_ROMアドレス検索.Items.Add(New System.Windows.Forms.ListViewItem(ms))

                        End If

                    End If

                End If

            Next i

            If flg = False Then
                Dim ms(1) As String
                ms(0) = "なし"
                ms(1) = bankName
                Me.ListView_ROMアドレス検索.Items.Add(New System.Windows.Forms.ListViewItem(ms))
            End If

        ElseIf SearchMode = 3 Then '＊＊＊分岐＊＊＊

            ' Two-window mode: an operand counts if it lies in either window.
            For i = 0 To ArDataPCE.Length - 4

                If ArDataPCE(i) = &H22 Or ArDataPCE(i) = &H2A Or ArDataPCE(i) = &H32 Or ArDataPCE(i) = &H3A Then '22 x x, 2A x x, 32 x x, 3A x x
                    'LD (**),HL
                    'LD HL,(**)
                    'LD (**),A
                    'LD A,(**)


                    If (ArDataPCE(i + 1) >= adrL AndAlso ArDataPCE(i + 1) <= adrH) AndAlso (ArDataPCE(i + 2) >= bankL AndAlso ArDataPCE(i + 2) <= bankH) OrElse (ArDataPCE(i + 1) >= adrL2 AndAlso ArDataPCE(i + 1) <= adrH2) AndAlso (ArDataPCE(i + 2) >= bankL2 AndAlso ArDataPCE(i + 2) <= bankH2) Then  '2
                        ' AndAlso binds tighter than OrElse, so the test reads as (first window)
                        ' OrElse (second window). With index 5, 22 10 90 matches through the
                        ' second window (90h in 80h–BFh), while 22 10 70 fits neither window.
                        flg = True
                        Dim RAN1 As String = Hex(ArDataPCE(i + 2)).PadLeft(2, "0") & Hex(ArDataPCE(i + 1)).PadLeft(2, "0")
                        Dim ms(1) As String
                        ms(0) = Hex(i).PadLeft(6, "0")
                        ms(1) = bankName & "(" & RAN1
                        Me.ListView_ROMアドレス検索.Items.Add(New System.Windows.Forms.ListViewItem(ms))

                    End If


                ElseIf ArDataPCE(i) = &HDD Or ArDataPCE(i) = &HFD Then '拡張コード
                    'LD IX,(**)

                    If ArDataPCE(i + 1) = &H22 Or ArDataPCE(i + 1) = &H2A Then '22 x x, 2A x x

                        ' Skips only when the operand is outside the first window and also outside
                        ' the second; being inside one window is enough to record it.
                        If ((ArDataPCE(i + 2) < adrL OrElse ArDataPCE(i + 2) > adrH) OrElse (ArDataPCE(i + 3) < bankL OrElse ArDataPCE(i + 3) > bankH)) AndAlso ((ArDataPCE(i + 2) < adrL2 OrElse ArDataPCE(i + 2) > adrH2) OrElse (ArDataPCE(i + 3) < bankL2 OrElse ArDataPCE(i + 3) > bankH2)) Then
                            Continue For
                        End If

                        flg = True
                        Dim RAN1 As String = Hex(ArDataPCE(i + 3)).PadLeft(2, "0") & Hex(ArDataPCE(i + 2)).PadLeft(2, "0")
                        Dim ms(1) As String
                        ms(0) = Hex(i).PadLeft(6, "0")
                        ms(1) = bankName & "(" & RAN1
                        Me.ListView_ROMアドレス検索.Items.Add(New System.Windows.Forms.ListViewItem(ms))
                    End If

                ElseIf ArDataPCE(i) = &HED Then '拡張コード

                    If ArDataPCE(i + 1) = &H43 Or ArDataPCE(i + 1) = &H4B Or ArDataPCE(i + 1) = &H53 Or ArDataPCE(i + 1) = &H5B Or ArDataPCE(i + 1) = &H73 Or ArDataPCE(i + 1) = &H7B Then 'ED 43 x x, ED 4B x x, ED 53 x x, ED 5B x x,  ED 73 x x, ED 7B x x

                        ' Same precedence as the unprefixed test: either window's pair of
                        ' conditions suffices.
                        If (ArDataPCE(i + 2) >= adrL AndAlso ArDataPCE(i + 2) <= adrH) AndAlso (ArDataPCE(i + 3) >= bankL AndAlso ArDataPCE(i + 3) <= bankH) OrElse (ArDataPCE(i + 2) >= adrL2 AndAlso ArDataPCE(i + 2) <= adrH2) AndAlso (ArDataPCE(i + 3) >= bankL2 AndAlso ArDataPCE(i + 3) <= bankH2) Then
                            'LD BC,(**)
                            'LD DE,(**)
                            'LD SP,(**)

                            flg = True
                            Dim RAN1 As String = Hex(ArDataPCE(i + 3)).PadLeft(2, "0") & Hex(ArDataPCE(i + 2)).PadLeft(2, "0")
                            Dim ms(1) As String
                            ms(0) = Hex(i).PadLeft(6, "0")
                            ms(1) = bankName & "(" & RAN1
                            Me.ListView_ROMアドレス検索.Items.Add(New System.Windows.Forms.ListViewItem(ms))

                        End If

                    End If

                End If

            Next i

            If flg = False Then
                Dim ms(1) As String
                ms(0) = "なし"
                ms(1) = bankName
                Me.ListView_ROMアドレス検索.Items.Add(New System.Windows.Forms.ListViewItem(ms))
            End If

        ElseIf SearchMode = 4 Then 'ALL  ＊＊＊分岐＊＊＊

            ' Only the three-byte LD (nn),A (32h) is tested here, so the limit allows i+2 as the
            ' last byte read.
            For i = 0 To ArDataPCE.Length - 3

                ' Combines the operand as high·100h + low. Bytes 32 00 50 give 5000h and produce
                ' the column "BANK:5000". 32 FF 3F (3FFFh) and 32 00 C0 (C000h) fall outside and
                ' are ignored.
                If ArDataPCE(i) = &H32 AndAlso ((ArDataPCE(i + 2) * &H100 + ArDataPCE(i + 1)) >= &H4000 AndAlso (ArDataPCE(i + 2) * &H100 + ArDataPCE(i + 1)) <= &HBFFF) Then
                    flg = True
                    Dim RAN1 As String = "BANK:" & Hex(ArDataPCE(i + 2)).PadLeft(2, "0") & Hex(ArDataPCE(i + 1)).PadLeft(2, "0")
                    Dim ms(1) As String
                    ms(0) = Hex(i).PadLeft(6, "0")
                    ms(1) = RAN1
                    Me.ListView_ROMアドレス検索.Items.Add(New System.Windows.Forms.ListViewItem(ms))
                End If

            Next i

            ' In this mode the "なし" row carries "ALL" as its second column.
            If flg = False Then
                Dim ms(1) As String
                ms(0) = "なし"
                ms(1) = bankName
                Me.ListView_ROMアドレス検索.Items.Add(New System.Windows.Forms.ListViewItem(ms))
            End If

        End If

    End Sub

#End Region

#Region "ラジオボタンクリックによるコンボボックスの活性不活性処理"

    ''' <summary>
    ''' CheckedChanged fires on unchecking as well as checking. Because of that, one handler also
    ''' disables the combo when another radio button in the group is chosen.
    ''' </summary>
    Private Sub RadioButton_レジスタ_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_レジスタ.CheckedChanged
        If RadioButton_レジスタ.Checked = True Then
            ComboBox_レジスタ.Enabled = True
        Else
            ComboBox_レジスタ.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Ties the INOUT combo's enabled state to the IO radio button in the same way.
    ''' </summary>
    Private Sub RadioButton_IO_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_IO.CheckedChanged
        If RadioButton_IO.Checked = True Then
            ComboBox_INOUT.Enabled = True
        Else
            ComboBox_INOUT.Enabled = False
        End If
    End Sub

    Private Sub RadioButton_bank_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_bank.CheckedChanged
        If RadioButton_bank.Checked = True Then
            ComboBox_bank.Enabled = True
        Else
            ComboBox_bank.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Only the first two code lines have a NumericUpDown; the third line is enabled through its
    ''' text box alone.
    ''' </summary>
    Private Sub RadioButton_任意検索2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_コード3行.CheckedChanged

        If RadioButton_コード3行.Checked = True Then
            TextBox_コード3行_1行.Enabled = True   '任意検索16進数コード3行パターン
            TextBox_コード3行_2行.Enabled = True
            TextBox_コード3行_3行.Enabled = True
            NumericUpDown_コード3行_1行.Enabled = True
            NumericUpDown_コード3行_2行.Enabled = True
        Else
            TextBox_コード3行_1行.Enabled = False  '任意検索16進数コード3行パターン
            TextBox_コード3行_2行.Enabled = False
            TextBox_コード3行_3行.Enabled = False
            NumericUpDown_コード3行_1行.Enabled = False
            NumericUpDown_コード3行_2行.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' When selected, the 1000h range controls follow CheckBox_コードデータ_ALL: they are disabled while
    ''' ALL is checked and enabled otherwise. When deselected, every code-data control is disabled
    ''' regardless of the check boxes.
    ''' </summary>
    Private Sub RadioButton_任意検索_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_コードデータ.CheckedChanged

        If RadioButton_コードデータ.Checked = True Then        '任意検索コードデータ検索
            If CheckBox_コードデータ_ALL.Checked = True Then
                NumericUpDown_コードデータ_1000h.Enabled = False
                Label2_コードデータ_1000h.Enabled = False
                Label1_コードデータ_1000h.Enabled = False
            Else
                NumericUpDown_コードデータ_1000h.Enabled = True
                Label1_コードデータ_1000h.Enabled = True
                Label2_コードデータ_1000h.Enabled = True
            End If
            CheckBox_コードデータ_ALL.Enabled = True
            CheckBox_コードデータ_1000h.Enabled = True
            TextBox_コードデータ_OP.Enabled = True
            TextBox_コードデータ_DATA.Enabled = True
            Label_オペコード.Enabled = True
            Label_オペランド.Enabled = True
        Else                                                 '任意検索コードデータ検索
            CheckBox_コードデータ_ALL.Enabled = False
            CheckBox_コードデータ_1000h.Enabled = False
            NumericUpDown_コードデータ_1000h.Enabled = False
            Label2_コードデータ_1000h.Enabled = False
            Label1_コードデータ_1000h.Enabled = False
            TextBox_コードデータ_OP.Enabled = False
            TextBox_コードデータ_DATA.Enabled = False
            Label_オペコード.Enabled = False
            Label_オペランド.Enabled = False
        End If

    End Sub

#End Region

#Region "CALL別1000単位,コードデータ検索"

    Private Sub NumericUpDown3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_CALL別1000単位.ValueChanged
        ' The label shows the block range for the chosen value. For example, 3 gives "000 -
        ' $3FFF", and 0Ah gives "000 - $AFFF".
        Label_CALL別1000単位_2.Text = "000" & " - $" & Hex(NumericUpDown_CALL別1000単位.Value) & "FFF"
    End Sub

    Private Sub NumericUpDown4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_コードデータ_1000h.ValueChanged
        ' Same label format for the code-data range selector; for example, 1 gives "000 - $1FFF".
        Label2_コードデータ_1000h.Text = "000" & " - $" & Hex(NumericUpDown_コードデータ_1000h.Value) & "FFF"
    End Sub

    ''' <summary>
    ''' Enables or disables all five CALL-per-1000h controls together with the radio button.
    ''' </summary>
    Private Sub RadioButton_1000call_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_CALL別1000単位.CheckedChanged
        If RadioButton_CALL別1000単位.Checked = True Then
            CheckBox_CALL別1000単位_重複.Enabled = True
            ComboBox_CALL別1000単位.Enabled = True
            Label_CALL別1000単位_1.Enabled = True
            NumericUpDown_CALL別1000単位.Enabled = True
            Label_CALL別1000単位_2.Enabled = True
        Else
            CheckBox_CALL別1000単位_重複.Enabled = False
            ComboBox_CALL別1000単位.Enabled = False
            Label_CALL別1000単位_1.Enabled = False
            NumericUpDown_CALL別1000単位.Enabled = False
            Label_CALL別1000単位_2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Together with the 1000h handler, this keeps exactly one of the two boxes checked. Checking
    ''' ALL unchecks 1000h. The 1000h handler then sets ALL to True, but ALL is already True, so no
    ''' further event fires and the chain stops. Unchecking ALL checks 1000h instead.
    ''' </summary>
    Private Sub CheckBox_任意検索1_全体_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_コードデータ_ALL.CheckedChanged
        If CheckBox_コードデータ_ALL.Checked = True Then
            CheckBox_コードデータ_1000h.Checked = False
            Label1_コードデータ_1000h.Enabled = False
            NumericUpDown_コードデータ_1000h.Enabled = False
            Label2_コードデータ_1000h.Enabled = False
        Else
            CheckBox_コードデータ_1000h.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the ALL handler. Checking 1000h enables the range controls and clears ALL.
    ''' Unchecking it turns ALL back on, and ALL's handler then disables them.
    ''' </summary>
    Private Sub CheckBox_任意検索1_1000h単位_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_コードデータ_1000h.CheckedChanged
        If CheckBox_コードデータ_1000h.Checked = True Then
            CheckBox_コードデータ_ALL.Checked = False
            Label1_コードデータ_1000h.Enabled = True
            NumericUpDown_コードデータ_1000h.Enabled = True
            Label2_コードデータ_1000h.Enabled = True
        Else
            CheckBox_コードデータ_ALL.Checked = True
        End If
    End Sub

#End Region

#Region "Cloase"

    ''' <summary>
    ''' Empties only the result list. The combo choice and every other search setting are left
    ''' unchanged.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ROM検索_クリア.Click
        ListView_ROMアドレス検索.Items.Clear()
    End Sub

#End Region

End Class
