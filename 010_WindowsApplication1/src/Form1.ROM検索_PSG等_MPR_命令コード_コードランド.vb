' Searches the loaded ROM bytes in ArDataPCE for patterns built from the form's controls and lists
' each hit in ListView_ROMアドレス検索 as a hex offset plus a label or the matched value. Five
' independent blocks run in order, one for each checked radio button: fixed I/O register addresses
' (PSG等), MPR byte pairs, an opcode pattern with user-set gaps (コード3行), JSR/JMP targets inside one
' 4 KB window, and a free operand or opcode-plus-operand search (コードランド). Each block turns the
' control values into code1/code2/code3/codelen, scans the array, and adds a "なし" row when nothing
' matched. Any exception, such as bad hex input or an index past the end of the array, is caught
' and reported as ERR40. The three CheckedChanged handlers enable a mode's input controls only
' while that mode's radio button is checked.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''-------------------------------------
    '' ROMアドレス検索処理
    ''-------------------------------------
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ROM検索.Click
        ' ftxt is the label for the second column. In the PSG block it is replaced by the address
        ' actually found on each hit, so a "なし" row shows the last value assigned.
        Dim ftxt As String
        Dim cnt1 As Integer
        ' The meaning of code1, code2 and code3 depends on the mode. In the PSG block they are the
        ' low byte, the high byte and the inclusive upper low byte of a range. In the MPR block
        ' they are an opcode and a bit mask. In the opcode-pattern block they are the bytes to
        ' match.
        Dim code1 As Integer = 0
        Dim code2 As Integer = 0
        Dim code3 As Integer = 0
        ' In the PSG block codelen chooses exact match (1) or range match (2). In the
        ' opcode-pattern block it holds a byte distance read from a NumericUpDown.
        Dim codelen As Integer = 0
        ' fcod records whether any block has added a hit. It decides whether the "なし" placeholder
        ' row is added.
        Dim fcod As Boolean

        ' Every failure in the blocks below reaches the single Catch, which ends the search with a
        ' message. This includes Convert.ToInt32 on text that is not hex, reading ArDataPCE past
        ' its end, and ArDataPCE being Nothing.
        Try
            ' The blocks below are separate If statements rather than an ElseIf chain, so this
            ' guard only ensures that at least one of them will run.
            If (RadioButton_MPR.Checked = False) AndAlso (RadioButton_コード3行.Checked = False) AndAlso _
               (RadioButton_CALL別1000単位.Checked = False) AndAlso (RadioButton_コードランド.Checked = False) AndAlso _
               (RadioButton_PSG等.Checked = False) Then
                MsgBox("検索するものを選択してください。", MsgBoxStyle.Exclamation, "選択エラー")
                Exit Sub
            End If
            ' fcod is set once for the whole click. Each block relies on it still being False when
            ' its own scan starts.
            fcod = False

            ''-----------------------------------------
            '' PSG等の割り付けレジスタの検索時
            ''-----------------------------------------
            If RadioButton_PSG等.Checked = True Then
                検索毎クリア()
                ftxt = ""
                ' Each entry sets code1 to the low byte and code2 to the high byte of a 16-bit
                ' address. For example, index 5 gives code1=2 and code2=4, which is address $0402
                ' stored in ROM as the bytes 02 04.
                If ComboBox_PSG等.SelectedIndex = 0 Then '' VPC 0-0 
                    code1 = 0
                    code2 = 0
                    codelen = 1
                    ftxt = "$0000"
                ElseIf ComboBox_PSG等.SelectedIndex = 1 Then '' VPC 0-2 
                    code1 = 2
                    code2 = 0
                    codelen = 1
                    ftxt = "$0002"
                ElseIf ComboBox_PSG等.SelectedIndex = 2 Then '' VPC 0-3 
                    code1 = 3
                    code2 = 0
                    codelen = 1
                    ftxt = "$0003"
                ElseIf ComboBox_PSG等.SelectedIndex = 3 Then '' VPC 0-ALL 
                    ' Range entries set codelen=2 and match any low byte from code1 through code3
                    ' under high byte code2. Here that is $0000 through $0003.
                    code1 = 0
                    code3 = 3
                    code2 = 0
                    codelen = 2
                    ftxt = "VDC-ALL"
                ElseIf ComboBox_PSG等.SelectedIndex = 4 Then '' VCE 0-0 
                    code1 = 0
                    code2 = 4
                    codelen = 1
                    ftxt = "$0400"
                ElseIf ComboBox_PSG等.SelectedIndex = 5 Then '' VCE 0-2 
                    code1 = 2
                    code2 = 4
                    codelen = 1
                    ftxt = "$0402"
                ElseIf ComboBox_PSG等.SelectedIndex = 6 Then '' VCE 0-3
                    code1 = 3
                    code2 = 4
                    codelen = 1
                    ftxt = "$0403"
                ElseIf ComboBox_PSG等.SelectedIndex = 7 Then '' VCE 0-4
                    code1 = 4
                    code2 = 4
                    codelen = 1
                    ftxt = "$0404"
                ElseIf ComboBox_PSG等.SelectedIndex = 8 Then '' VCE 0-5 
                    code1 = 5
                    code2 = 4
                    codelen = 1
                    ftxt = "$0405"
                ElseIf ComboBox_PSG等.SelectedIndex = 9 Then '' VCE 0-ALL 
                    code1 = 0
                    code3 = 5
                    code2 = 4
                    codelen = 2
                    ftxt = "VCE-ALL"
                ElseIf ComboBox_PSG等.SelectedIndex = 10 Then '' PSG 0-0
                    code1 = 0
                    code2 = 8
                    codelen = 1
                    ftxt = "$0800"
                ElseIf ComboBox_PSG等.SelectedIndex = 11 Then '' PSG 0-1 
                    code1 = 1
                    code2 = 8
                    codelen = 1
                    ftxt = "$0801"
                ElseIf ComboBox_PSG等.SelectedIndex = 12 Then '' PSG 0-2 
                    code1 = 2
                    code2 = 8
                    codelen = 1
                    ftxt = "$0802"
                ElseIf ComboBox_PSG等.SelectedIndex = 13 Then '' PSG 0-3 
                    code1 = 3
                    code2 = 8
                    codelen = 1
                    ftxt = "$0803"
                ElseIf ComboBox_PSG等.SelectedIndex = 14 Then '' PSG 0-4
                    code1 = 4
                    code2 = 8
                    codelen = 1
                    ftxt = "$0804"
                ElseIf ComboBox_PSG等.SelectedIndex = 15 Then '' PSG 0-5 
                    code1 = 5
                    code2 = 8
                    codelen = 1
                    ftxt = "$0805"
                ElseIf ComboBox_PSG等.SelectedIndex = 16 Then '' PSG 0-6 
                    code1 = 6
                    code2 = 8
                    codelen = 1
                    ftxt = "$0806"
                ElseIf ComboBox_PSG等.SelectedIndex = 17 Then '' PSG 0-7 
                    code1 = 7
                    code2 = 8
                    codelen = 1
                    ftxt = "$0807"
                ElseIf ComboBox_PSG等.SelectedIndex = 18 Then '' 'PSG 0-8 
                    code1 = 8
                    code2 = 8
                    codelen = 1
                    ftxt = "$0808"
                ElseIf ComboBox_PSG等.SelectedIndex = 19 Then '' PSG 0-9 
                    code1 = 9
                    code2 = 8
                    codelen = 1
                    ftxt = "$0809"
                ElseIf ComboBox_PSG等.SelectedIndex = 20 Then '' PSG 0-ALL 
                    code1 = 0
                    code3 = 9
                    code2 = 8
                    codelen = 2
                    ftxt = "PSG-ALL"
                ElseIf ComboBox_PSG等.SelectedIndex = 21 Then '' TIMER 0-0 
                    code1 = 0
                    code2 = 12
                    codelen = 1
                    ftxt = "$0C00"
                ElseIf ComboBox_PSG等.SelectedIndex = 22 Then '' TIMER 0-1 
                    code1 = 1
                    code2 = 12
                    codelen = 1
                    ftxt = "$0C01"
                ElseIf ComboBox_PSG等.SelectedIndex = 23 Then '' TIMER 0-ALL 
                    code1 = 0
                    code3 = 1
                    code2 = 12
                    codelen = 2
                    ftxt = "TIM-ALL"
                ElseIf ComboBox_PSG等.SelectedIndex = 24 Then '' IRQ 0-0 
                    code1 = 0
                    code2 = 16
                    codelen = 1
                    ftxt = "$1000"
                ElseIf ComboBox_PSG等.SelectedIndex = 25 Then '' IRQ 0-2 
                    code1 = 2
                    code2 = 20
                    codelen = 1
                    ftxt = "$1402"
                ElseIf ComboBox_PSG等.SelectedIndex = 26 Then '' IRQ 0-3 
                    code1 = 3
                    code2 = 20
                    codelen = 1
                    ftxt = "$1403"
                ElseIf ComboBox_PSG等.SelectedIndex = 27 Then '' IRQ 0-ALL 
                    ' This range starts at low byte 2, so IRQ-ALL covers $1402-$1403 only and does
                    ' not include the $1000 of index 24.
                    code1 = 2
                    code3 = 3
                    code2 = 20
                    codelen = 2
                    ftxt = "IRQ-ALL"
                ElseIf ComboBox_PSG等.SelectedIndex = 28 Then '' CD-ROM^2 0-ALL 
                    ' With high byte 24 (0x18) and low bytes 0 through 15, this covers
                    ' $1800-$180F.
                    code1 = 0
                    code3 = 15
                    code2 = 24
                    codelen = 2
                    ftxt = "CD-ROM"
                ElseIf ComboBox_PSG等.SelectedIndex = 29 Then '' A-CARD 0-ALL 
                    ' With high byte 26 (0x1A) and low bytes 0 through 10, this covers
                    ' $1A00-$1A0A.
                    code1 = 0
                    code3 = 10
                    code2 = 26
                    codelen = 2
                    ftxt = "A-CARD"
                End If
                ' If no entry is selected, codelen stays 0 and the range branch below runs with
                ' code1, code2 and code3 all 0. That branch then matches only address $0000 and
                ' leaves ftxt empty.
                If codelen = 1 Then
                    ' The condition reads up to cnt1+3, so the scan stops four bytes before the
                    ' end to stay inside the array.
                    For cnt1 = 0 To ArDataPCE.Length - 4
                        ' AndAlso binds tighter than OrElse, so the test is true in either of two
                        ' cases. In the first, the byte is one of the listed values and the next
                        ' two bytes are the address. In the second, the byte is 0x93 or 0xB3 and
                        ' the address sits one byte later, at cnt1+2 and cnt1+3.
                        If (ArDataPCE(cnt1) = &HC OrElse ArDataPCE(cnt1) = &HD OrElse ArDataPCE(cnt1) = &HE OrElse ArDataPCE(cnt1) = &H19 _
                        OrElse ArDataPCE(cnt1) = &H1C OrElse ArDataPCE(cnt1) = &H1D OrElse ArDataPCE(cnt1) = &H1E OrElse ArDataPCE(cnt1) = &H2C _
                        OrElse ArDataPCE(cnt1) = &H2D OrElse ArDataPCE(cnt1) = &H2E OrElse ArDataPCE(cnt1) = &H39 OrElse ArDataPCE(cnt1) = &H3C _
                        OrElse ArDataPCE(cnt1) = &H3D OrElse ArDataPCE(cnt1) = &H3E OrElse ArDataPCE(cnt1) = &H4D OrElse ArDataPCE(cnt1) = &H4E _
                        OrElse ArDataPCE(cnt1) = &H59 OrElse ArDataPCE(cnt1) = &H5D OrElse ArDataPCE(cnt1) = &H5E OrElse ArDataPCE(cnt1) = &H6D _
                        OrElse ArDataPCE(cnt1) = &H6E OrElse ArDataPCE(cnt1) = &H79 OrElse ArDataPCE(cnt1) = &H7D OrElse ArDataPCE(cnt1) = &H7E _
                        OrElse ArDataPCE(cnt1) = &H8C OrElse ArDataPCE(cnt1) = &H8D OrElse ArDataPCE(cnt1) = &H8E OrElse ArDataPCE(cnt1) = &H99 _
                        OrElse ArDataPCE(cnt1) = &H9C OrElse ArDataPCE(cnt1) = &H9D OrElse ArDataPCE(cnt1) = &H9E OrElse ArDataPCE(cnt1) = &HAC _
                        OrElse ArDataPCE(cnt1) = &HAD OrElse ArDataPCE(cnt1) = &HAE OrElse ArDataPCE(cnt1) = &HB9 OrElse ArDataPCE(cnt1) = &HBC OrElse ArDataPCE(cnt1) = &HBD _
                        OrElse ArDataPCE(cnt1) = &HBE OrElse ArDataPCE(cnt1) = &HCC OrElse ArDataPCE(cnt1) = &HCD OrElse ArDataPCE(cnt1) = &HCE _
                        OrElse ArDataPCE(cnt1) = &HD9 OrElse ArDataPCE(cnt1) = &HDD OrElse ArDataPCE(cnt1) = &HDE OrElse ArDataPCE(cnt1) = &HEC OrElse ArDataPCE(cnt1) = &HED _
                        OrElse ArDataPCE(cnt1) = &HEE OrElse ArDataPCE(cnt1) = &HF9 OrElse ArDataPCE(cnt1) = &HFD OrElse ArDataPCE(cnt1) = &HFE _
                        ) AndAlso (ArDataPCE(cnt1 + 1) = code1 AndAlso ArDataPCE(cnt1 + 2) = code2) OrElse (ArDataPCE(cnt1) = &H93 OrElse ArDataPCE(cnt1) = &HB3) AndAlso _
                        (ArDataPCE(cnt1 + 2) = code1 AndAlso ArDataPCE(cnt1 + 3) = code2) Then
                            ' On a hit, fcod is set and the matched address text is rebuilt from
                            ' the ROM bytes themselves, so range searches show the exact register
                            ' that was hit.
                            fcod = True
                            If ArDataPCE(cnt1) = &H93 OrElse ArDataPCE(cnt1) = &HB3 Then
                                ' For the 0x93/0xB3 form, the high byte at cnt1+3 is printed
                                ' first. For example, bytes B3 xx 03 04 give "$0403".
                                ftxt = "$" + Hex(ArDataPCE(cnt1 + 3)).PadLeft(2, "0") + Hex(ArDataPCE(cnt1 + 2)).PadLeft(2, "0")
                            Else
                                ' For the other form, the address follows the first byte with the
                                ' low byte first. For example, bytes 8D 02 04 give "$0402".
                                ftxt = "$" + Hex(ArDataPCE(cnt1 + 2)).PadLeft(2, "0") + Hex(ArDataPCE(cnt1 + 1)).PadLeft(2, "0")
                            End If
                            Dim arList1(1) As String
                            ' The first column is the byte offset into ArDataPCE in hex, padded to
                            ' five digits.
                            arList1(0) = Hex(cnt1).PadLeft(5, "0")
                            arList1(1) = ftxt
                            Dim item20 As ListViewItem = New ListViewItem(arList1)
                            ListView_ROMアドレス検索.Items.Add(item20)
                        End If
                    Next
                    ' When nothing matched, one row with "なし" and the selected label (for example
                    ' "$0402") is added so the list is not left empty.
                    If fcod = False Then
                        Dim arList1(1) As String
                        arList1(0) = "なし"
                        arList1(1) = ftxt
                        Dim item20 As ListViewItem = New ListViewItem(arList1)
                        ListView_ROMアドレス検索.Items.Add(item20)
                    End If
                Else
                    ' The range version of the scan uses the same first-byte set and the same two
                    ' address layouts, but the low byte may be anything from code1 to code3. For
                    ' example, VCE-ALL (0..5, high 4) matches $0400-$0405.
                    For cnt1 = 0 To ArDataPCE.Length - 4
                        If (ArDataPCE(cnt1) = &HC OrElse ArDataPCE(cnt1) = &HD OrElse ArDataPCE(cnt1) = &HE OrElse ArDataPCE(cnt1) = &H19 _
                        OrElse ArDataPCE(cnt1) = &H1C OrElse ArDataPCE(cnt1) = &H1D OrElse ArDataPCE(cnt1) = &H1E OrElse ArDataPCE(cnt1) = &H2C _
                        OrElse ArDataPCE(cnt1) = &H2D OrElse ArDataPCE(cnt1) = &H2E OrElse ArDataPCE(cnt1) = &H39 OrElse ArDataPCE(cnt1) = &H3C _
                        OrElse ArDataPCE(cnt1) = &H3D OrElse ArDataPCE(cnt1) = &H3E OrElse ArDataPCE(cnt1) = &H4D OrElse ArDataPCE(cnt1) = &H4E _
                        OrElse ArDataPCE(cnt1) = &H59 OrElse ArDataPCE(cnt1) = &H5D OrElse ArDataPCE(cnt1) = &H5E OrElse ArDataPCE(cnt1) = &H6D _
                        OrElse ArDataPCE(cnt1) = &H6E OrElse ArDataPCE(cnt1) = &H79 OrElse ArDataPCE(cnt1) = &H7D OrElse ArDataPCE(cnt1) = &H7E _
                        OrElse ArDataPCE(cnt1) = &H8C OrElse ArDataPCE(cnt1) = &H8D OrElse ArDataPCE(cnt1) = &H8E OrElse ArDataPCE(cnt1) = &H99 _
                        OrElse ArDataPCE(cnt1) = &H9C OrElse ArDataPCE(cnt1) = &H9D OrElse ArDataPCE(cnt1) = &H9E OrElse ArDataPCE(cnt1) = &HAC _
                        OrElse ArDataPCE(cnt1) = &HAD OrElse ArDataPCE(cnt1) = &HAE OrElse ArDataPCE(cnt1) = &HB9 OrElse ArDataPCE(cnt1) = &HBC OrElse ArDataPCE(cnt1) = &HBD _
                        OrElse ArDataPCE(cnt1) = &HBE OrElse ArDataPCE(cnt1) = &HCC OrElse ArDataPCE(cnt1) = &HCD OrElse ArDataPCE(cnt1) = &HCE _
                        OrElse ArDataPCE(cnt1) = &HD9 OrElse ArDataPCE(cnt1) = &HDD OrElse ArDataPCE(cnt1) = &HDE OrElse ArDataPCE(cnt1) = &HEC OrElse ArDataPCE(cnt1) = &HED _
                        OrElse ArDataPCE(cnt1) = &HEE OrElse ArDataPCE(cnt1) = &HF9 OrElse ArDataPCE(cnt1) = &HFD OrElse ArDataPCE(cnt1) = &HFE _
                        ) AndAlso (ArDataPCE(cnt1 + 1) >= code1 AndAlso ArDataPCE(cnt1 + 1) <= code3 AndAlso ArDataPCE(cnt1 + 2) = code2) OrElse _
                        (ArDataPCE(cnt1) = &H93 OrElse ArDataPCE(cnt1) = &HB3) AndAlso _
                        (ArDataPCE(cnt1 + 2) >= code1 AndAlso ArDataPCE(cnt1 + 2) <= code3 AndAlso ArDataPCE(cnt1 + 3) = code2) Then
                            fcod = True
                            If ArDataPCE(cnt1) = &H93 OrElse ArDataPCE(cnt1) = &HB3 Then
                                ftxt = "$" + Hex(ArDataPCE(cnt1 + 3)).PadLeft(2, "0") + Hex(ArDataPCE(cnt1 + 2)).PadLeft(2, "0")
                            Else
                                ftxt = "$" + Hex(ArDataPCE(cnt1 + 2)).PadLeft(2, "0") + Hex(ArDataPCE(cnt1 + 1)).PadLeft(2, "0")
                            End If
                            Dim arList1(1) As String
                            arList1(0) = Hex(cnt1).PadLeft(5, "0")
                            arList1(1) = ftxt
                            Dim item20 As ListViewItem = New ListViewItem(arList1)
                            ListView_ROMアドレス検索.Items.Add(item20)
                        End If
                    Next
                    If fcod = False Then
                        Dim arList1(1) As String
                        arList1(0) = "なし"
                        arList1(1) = ftxt
                        Dim item20 As ListViewItem = New ListViewItem(arList1)
                        ListView_ROMアドレス検索.Items.Add(item20)
                    End If
                End If
            End If
            ''-----------------------------------------
            '' MPRの検索時
            ''-----------------------------------------
            If RadioButton_MPR.Checked = True Then
                検索毎クリア()
                ftxt = ""
                If CmbBox_MPR.SelectedIndex = 0 Then
                    '' 書きこみ時
                    code1 = &H53
                    ' code1 is 0x53 for the write entries and 0x43 for the read entries, following
                    ' the inline comments. code2 is a single set bit for MPR n (1 << n), so MPR0
                    ' gives 1 and MPR7 gives 128.
                    code2 = 1
                    ftxt = "MPR0-W"
                ElseIf CmbBox_MPR.SelectedIndex = 1 Then
                    '' 読み込み時
                    code1 = &H43
                    code2 = 1
                    ftxt = "MPR0-R"
                ElseIf CmbBox_MPR.SelectedIndex = 2 Then
                    '' 書きこみ時
                    code1 = &H53
                    code2 = 2
                    ftxt = "MPR1-W"
                ElseIf CmbBox_MPR.SelectedIndex = 3 Then
                    '' 読み込み時
                    code1 = &H43
                    code2 = 2
                    ftxt = "MPR1-R"
                ElseIf CmbBox_MPR.SelectedIndex = 4 Then
                    '' 書きこみ時
                    code1 = &H53
                    code2 = 4
                    ftxt = "MPR2-W"
                ElseIf CmbBox_MPR.SelectedIndex = 5 Then
                    '' 読み込み時
                    code1 = &H43
                    code2 = 4
                    ftxt = "MPR2-R"
                ElseIf CmbBox_MPR.SelectedIndex = 6 Then
                    '' 書きこみ時
                    code1 = &H53
                    code2 = 8
                    ftxt = "MPR3-W"
                ElseIf CmbBox_MPR.SelectedIndex = 7 Then
                    '' 読み込み時
                    code1 = &H43
                    code2 = 8
                    ftxt = "MPR3-R"
                ElseIf CmbBox_MPR.SelectedIndex = 8 Then
                    '' 書きこみ時
                    code1 = &H53
                    code2 = 16
                    ftxt = "MPR4-W"
                ElseIf CmbBox_MPR.SelectedIndex = 9 Then
                    '' 読み込み時
                    code1 = &H43
                    code2 = 16
                    ftxt = "MPR4-R"
                ElseIf CmbBox_MPR.SelectedIndex = 10 Then
                    '' 書きこみ時
                    code1 = &H53
                    code2 = 32
                    ftxt = "MPR5-W"
                ElseIf CmbBox_MPR.SelectedIndex = 11 Then
                    '' 読み込み時
                    code1 = &H43
                    code2 = 32
                    ftxt = "MPR5-R"
                ElseIf CmbBox_MPR.SelectedIndex = 12 Then
                    '' 書きこみ時
                    code1 = &H53
                    code2 = 64
                    ftxt = "MPR6-W"
                ElseIf CmbBox_MPR.SelectedIndex = 13 Then
                    '' 読み込み時
                    code1 = &H43
                    code2 = 64
                    ftxt = "MPR6-R"
                ElseIf CmbBox_MPR.SelectedIndex = 14 Then
                    '' 書きこみ時
                    code1 = &H53
                    code2 = 128
                    ftxt = "MPR7-W"
                ElseIf CmbBox_MPR.SelectedIndex = 15 Then
                    '' 読み込み時
                    code1 = &H43
                    code2 = 128
                    ftxt = "MPR7-R"
                End If
                ' The scan looks for the two-byte pair code1 followed by code2. It stops one byte
                ' early because it reads cnt1+1. If no entry is selected, both values stay 0 and
                ' the scan looks for 00 00.
                For cnt1 = 0 To ArDataPCE.Length - 2
                    If ArDataPCE(cnt1) = code1 AndAlso ArDataPCE(cnt1 + 1) = code2 Then
                        fcod = True
                        Dim arList1(1) As String
                        arList1(0) = Hex(cnt1).PadLeft(5, "0")
                        arList1(1) = ftxt
                        Dim item20 As ListViewItem = New ListViewItem(arList1)
                        ListView_ROMアドレス検索.Items.Add(item20)
                    End If
                Next
                If fcod = False Then
                    Dim arList1(1) As String
                    arList1(0) = "なし"
                    arList1(1) = ftxt
                    Dim item20 As ListViewItem = New ListViewItem(arList1)
                    ListView_ROMアドレス検索.Items.Add(item20)
                End If
            End If
            ''-----------------------------------------
            '' 命令コードの検索時
            ''-----------------------------------------
            If RadioButton_コード3行.Checked = True Then
                検索毎クリア()
                ' The third pattern byte is optional, but the first two are required. This check
                ' returns before anything is added to the list.
                If TextBox_コード3行_1行.Text = "" OrElse TextBox_コード3行_2行.Text = "" Then
                    MsgBox("1行目または2行目のオペコードを入力してください。", MsgBoxStyle.Exclamation, "入力エラー")
                    Exit Sub
                End If
                ftxt = "OPcode3行"
                ' In two-byte mode, code1 must be at offset n and code2 at offset n+codelen. Here
                ' codelen is the distance set in the first NumericUpDown.
                If TextBox_コード3行_3行.Text = "" Then
                    ' The text boxes are parsed as hex. Any non-hex character throws, and the
                    ' Catch reports ERR40.
                    code1 = Convert.ToInt32(TextBox_コード3行_1行.Text, 16)
                    code2 = Convert.ToInt32(TextBox_コード3行_2行.Text, 16)
                    codelen = Convert.ToInt32(NumericUpDown_コード3行_1行.Value)
                    ' The loop ends at Length-(codelen+1) so that cnt1+codelen is at most the last
                    ' index. For example, with codelen 3 and a 0x100-byte array, the last n
                    ' checked is 0xFC.
                    For cnt1 = 0 To ArDataPCE.Length - (codelen + 1)
                        If ArDataPCE(cnt1) = code1 AndAlso ArDataPCE(codelen + cnt1) = code2 Then
                            fcod = True
                            Dim arList1(1) As String
                            ' Offsets in this mode and in the modes below are padded to six
                            ' digits, while the PSG and MPR blocks use five.
                            arList1(0) = Hex(cnt1).PadLeft(6, "0")
                            arList1(1) = ftxt
                            Dim item20 As ListViewItem = New ListViewItem(arList1)
                            ListView_ROMアドレス検索.Items.Add(item20)
                        End If
                    Next
                    If fcod = False Then
                        Dim arList1(1) As String
                        arList1(0) = "なし"
                        arList1(1) = ftxt
                        Dim item20 As ListViewItem = New ListViewItem(arList1)
                        ListView_ROMアドレス検索.Items.Add(item20)
                    End If
                Else
                    ' In three-byte mode, code1 is at n, code2 at n+ofs1, and code3 at
                    ' n+ofs1+codelen. The second gap is measured from the second byte, not from n.
                    Dim ofs1 As Integer
                    code1 = Convert.ToInt32(TextBox_コード3行_1行.Text, 16)
                    code2 = Convert.ToInt32(TextBox_コード3行_2行.Text, 16)
                    code3 = Convert.ToInt32(TextBox_コード3行_3行.Text, 16)
                    ofs1 = Convert.ToInt32(NumericUpDown_コード3行_1行.Value)
                    ' Here codelen is reused to hold the second gap, not a mode flag.
                    codelen = Convert.ToInt32(NumericUpDown_コード3行_2行.Value)
                    ' The bound keeps the farthest read, n+ofs1+codelen, inside the array. For
                    ' example, ofs1=2 and codelen=3 check bytes n, n+2 and n+5.
                    For cnt1 = 0 To ArDataPCE.Length - (ofs1 + codelen + 1)
                        If ArDataPCE(cnt1) = code1 AndAlso ArDataPCE(ofs1 + cnt1) = code2 AndAlso _
                        ArDataPCE(ofs1 + codelen + cnt1) = code3 Then
                            fcod = True
                            Dim arList1(1) As String
                            arList1(0) = Hex(cnt1).PadLeft(6, "0")
                            arList1(1) = ftxt
                            Dim item20 As ListViewItem = New ListViewItem(arList1)
                            ListView_ROMアドレス検索.Items.Add(item20)
                        End If
                    Next
                    If fcod = False Then
                        Dim arList1(1) As String
                        arList1(0) = "なし"
                        arList1(1) = ftxt
                        Dim item20 As ListViewItem = New ListViewItem(arList1)
                        ListView_ROMアドレス検索.Items.Add(item20)
                    End If
                End If
            End If
            ''-----------------------------------------
            '' CALL命令別1000単位の検索時
            ''-----------------------------------------
            If RadioButton_CALL別1000単位.Checked = True Then
                Dim opcode As Integer
                Dim crms As Integer
                Dim fldt As String
                検索毎クリア()
                ' crms is fixed at 999 here, so the one-operand branch below is the one taken. In
                ' that branch the target is the two bytes right after the opcode.
                crms = 999
                ' Index 0 selects opcode 0x20, labelled JSR. Any other index, including no
                ' selection, selects 0x4C, labelled JMP.
                If ComboBox_CALL別1000単位.SelectedIndex = 0 Then
                    opcode = &H20
                    ftxt = "JSR"
                Else
                    opcode = &H4C
                    ftxt = "JMP"
                End If
                ' The NumericUpDown picks a 4 KB window. For example, a value of 3 gives a start
                ' of 0x3000. If the window runs past the end of ArDataPCE, the read throws and
                ' ERR40 is shown.
                code1 = Convert.ToInt32(NumericUpDown_CALL別1000単位.Value * &H1000)
                ' The loop stops four bytes before the window's end, so for start 0x3000 the last
                ' offset checked is 0x3FFC.
                For cnt1 = code1 To code1 + &H1000 - 4
                    If crms = 999 Then '' JMP、JSR xxひとつの場合
                        If ArDataPCE(cnt1) = opcode Then
                            fcod = True
                            ' The target is printed high byte first, with no "$". For example,
                            ' bytes 20 34 12 give "1234".
                            fldt = Hex(ArDataPCE(cnt1 + 2)).PadLeft(2, "0") + Hex(ArDataPCE(cnt1 + 1)).PadLeft(2, "0")
                            ' When the duplicate option is checked, a target already shown
                            ' anywhere in the list is skipped, so each target appears once with
                            ' the offset of its first occurrence.
                            If CheckBox_CALL別1000単位_重複.Checked = True Then
                                ' The very first hit is added without a lookup.
                                If ListView_ROMアドレス検索.Items.Count = 0 Then
                                    Dim arList1(1) As String
                                    arList1(0) = Hex(cnt1).PadLeft(6, "0")
                                    arList1(1) = fldt
                                    Dim item20 As ListViewItem = New ListViewItem(arList1)
                                    ListView_ROMアドレス検索.Items.Add(item20)
                                Else
                                    Dim fitem As ListViewItem
                                    ' The lookup includes subitems and needs a whole match, so fldt
                                    ' can only equal the target column, since the offset column
                                    ' always has six digits or more.
                                    fitem = ListView_ROMアドレス検索.FindItemWithText(fldt, True, 0, False)
                                    ' The empty Then branch means a target that is already listed
                                    ' is not added again.
                                    If Not fitem Is Nothing Then
                                    Else
                                        Dim arList1(1) As String
                                        arList1(0) = Hex(cnt1).PadLeft(6, "0")
                                        arList1(1) = fldt
                                        Dim item20 As ListViewItem = New ListViewItem(arList1)
                                        ListView_ROMアドレス検索.Items.Add(item20)
                                    End If
                                End If
                            Else '' 重複しないばあい
                                Dim arList1(1) As String
                                arList1(0) = Hex(cnt1).PadLeft(6, "0")
                                arList1(1) = fldt
                                Dim item20 As ListViewItem = New ListViewItem(arList1)
                                ListView_ROMアドレス検索.Items.Add(item20)
                            End If
                        End If
                    Else '' JMP、JSR xx,xxの場合
                        If ArDataPCE(cnt1) = opcode AndAlso ArDataPCE(cnt1 + 1) = crms Then
                            fcod = True
                            fldt = Hex(ArDataPCE(cnt1 + 3)).PadLeft(2, "0") + Hex(ArDataPCE(cnt1 + 2)).PadLeft(2, "0")
                            If CheckBox_CALL別1000単位_重複.Checked = True Then
                                If ListView_ROMアドレス検索.Items.Count = 0 Then
                                    Dim arList1(1) As String
                                    arList1(0) = Hex(cnt1).PadLeft(6, "0")
                                    arList1(1) = fldt
                                    Dim item20 As ListViewItem = New ListViewItem(arList1)
                                    ListView_ROMアドレス検索.Items.Add(item20)
                                Else
                                    Dim fitem As ListViewItem
                                    ' This lookup works the same way as the one in the one-operand
                                    ' branch, but uses the target read from cnt1+2 and cnt1+3.
                                    fitem = ListView_ROMアドレス検索.FindItemWithText(fldt, True, 0, False)
                                    If Not fitem Is Nothing Then
                                    Else
                                        Dim arList1(1) As String
                                        arList1(0) = Hex(cnt1).PadLeft(6, "0")
                                        arList1(1) = fldt
                                        Dim item20 As ListViewItem = New ListViewItem(arList1)
                                        ListView_ROMアドレス検索.Items.Add(item20)
                                    End If
                                End If
                            Else
                                Dim arList1(1) As String
                                arList1(0) = Hex(cnt1).PadLeft(6, "0")
                                arList1(1) = fldt
                                Dim item20 As ListViewItem = New ListViewItem(arList1)
                                ListView_ROMアドレス検索.Items.Add(item20)
                            End If
                        End If
                    End If
                Next
                ' With no hit, the placeholder row shows the mnemonic chosen above, "JSR" or
                ' "JMP", instead of an address.
                If fcod = False Then
                    Dim arList1(1) As String
                    arList1(0) = "なし"
                    arList1(1) = ftxt
                    Dim item20 As ListViewItem = New ListViewItem(arList1)
                    ListView_ROMアドレス検索.Items.Add(item20)
                End If
            End If
            ''-----------------------------------------
            '' コードランドの検索時
            ''-----------------------------------------
            If RadioButton_コードランド.Checked = True Then
                Dim cmrs As Integer
                Dim startrs As Integer
                Dim rslt As Integer
                検索毎クリア()
                If TextBox_オペランド.Text = "" Then
                    MsgBox("オペランドを入力してください。", MsgBoxStyle.Exclamation, "入力エラー")
                    Exit Sub
                End If
                ' cmrs is an exclusive end offset. The ALL option searches the whole array, and
                ' otherwise the search covers one 4 KB window starting at NumericUpDown × 0x1000.
                If CheckBox_コードランド_ALL.Checked = True Then
                    startrs = 0
                    cmrs = ArDataPCE.Length
                Else
                    startrs = Convert.ToInt32(NumericUpDown_コードランド_1000h.Value * &H1000)
                    cmrs = startrs + &H1000
                End If
                ' With no opcode entered, only the operand bytes are matched, whatever byte comes
                ' before them.
                If TextBox_オペコード.Text = "" Then '' オペランドだけの場合
                    ' Three or more hex digits mean a 16-bit operand, and one or two digits mean a
                    ' single byte.
                    If TextBox_オペランド.TextLength >= 3 Then
                        '' 16bit検索
                        Dim hx1 As String
                        Dim hx21 As String
                        Dim hx22 As String
                        Dim ival1 As Integer
                        Dim ival2 As Integer
                        Dim fldt As String
                        ' The operand is padded to four digits and split, and the low half is
                        ' searched first. For example, "ABC" becomes "0ABC" and matches the bytes
                        ' BC 0A.
                        hx1 = TextBox_オペランド.Text.PadLeft(4, "0")
                        hx21 = hx1.Substring(0, 2)
                        hx22 = hx1.Substring(2, 2)
                        ival1 = Convert.ToInt32(hx22, 16)
                        ival2 = Convert.ToInt32(hx21, 16)
                        fldt = hx1
                        ' This scan reads cnt1+1, so it ends two bytes before cmrs.
                        For cnt1 = startrs To cmrs - 2
                            If ArDataPCE(cnt1) = ival1 AndAlso ArDataPCE(cnt1 + 1) = ival2 Then
                                fcod = True
                                Dim arList1(1) As String
                                arList1(0) = Hex(cnt1).PadLeft(6, "0")
                                arList1(1) = fldt
                                Dim item20 As ListViewItem = New ListViewItem(arList1)
                                ListView_ROMアドレス検索.Items.Add(item20)
                            End If
                        Next
                        If fcod = False Then
                            Dim arList1(1) As String
                            arList1(0) = "なし"
                            arList1(1) = fldt
                            Dim item20 As ListViewItem = New ListViewItem(arList1)
                            ListView_ROMアドレス検索.Items.Add(item20)
                        End If
                    Else
                        '' 8bit検索
                        rslt = 6
                        ' rslt starts at 6, the value of vbYes, so a windowed search runs without
                        ' asking. Only an ALL search prompts, because a single byte value can
                        ' match very often across the whole ROM.
                        If CheckBox_コードランド_ALL.Checked = True Then
                            rslt = MsgBox("検索数がかなり多くなることが予想されます。" + vbCr + "検索しますか？" + vbCr + _
                            "(かなり時間がかかります。フリーズ状態に見えますが検索終了までお待ち下さい。)", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "検索しますか？")
                        End If
                        ' Answering No leaves through Exit Sub after the list has been cleared,
                        ' without adding a "なし" row.
                        If rslt = vbYes Then
                            Dim hx1 As String
                            Dim ival1 As Integer
                            Dim fldt As String
                            ' The single byte is padded to two digits, so "A" is searched as 0x0A
                            ' and shown as "0A".
                            hx1 = TextBox_オペランド.Text.PadLeft(2, "0")
                            ival1 = Convert.ToInt32(hx1, 16)
                            fldt = hx1
                            ' This scan reads only cnt1, so it can run up to cmrs-1.
                            For cnt1 = startrs To cmrs - 1
                                If ArDataPCE(cnt1) = ival1 Then
                                    fcod = True
                                    Dim arList1(1) As String
                                    arList1(0) = Hex(cnt1).PadLeft(6, "0")
                                    arList1(1) = fldt
                                    Dim item20 As ListViewItem = New ListViewItem(arList1)
                                    ListView_ROMアドレス検索.Items.Add(item20)
                                End If
                            Next
                            If fcod = False Then
                                Dim arList1(1) As String
                                arList1(0) = "なし"
                                arList1(1) = fldt
                                Dim item20 As ListViewItem = New ListViewItem(arList1)
                                ListView_ROMアドレス検索.Items.Add(item20)
                            End If
                        Else
                            Exit Sub
                        End If
                    End If
                Else '' コード指定ありの場合
                    ' With an opcode given, an operand of three or more digits forms a three-byte
                    ' pattern (opcode, low, high). A shorter operand forms a two-byte pattern.
                    If TextBox_オペランド.TextLength >= 3 Then
                        '' 3byte検索
                        Dim cmhx As String
                        Dim bsyohx As String
                        Dim bsyohx21 As String
                        Dim bsyohx22 As String
                        Dim oval As Integer
                        Dim bval1 As Integer
                        Dim bval2 As Integer
                        Dim fldt As String
                        ' For example, opcode "20" with operand "1234" matches the bytes 20 34 12
                        ' and is shown as "20:1234".
                        cmhx = TextBox_オペコード.Text.PadLeft(2, "0")
                        bsyohx = TextBox_オペランド.Text.PadLeft(4, "0")
                        bsyohx21 = bsyohx.Substring(0, 2)
                        bsyohx22 = bsyohx.Substring(2, 2)
                        oval = Convert.ToInt32(cmhx, 16)
                        bval1 = Convert.ToInt32(bsyohx22, 16)
                        bval2 = Convert.ToInt32(bsyohx21, 16)
                        fldt = cmhx + ":" + bsyohx
                        ' The scan reads up to cnt1+2, so it ends three bytes before cmrs.
                        For cnt1 = startrs To cmrs - 3
                            If ArDataPCE(cnt1) = oval AndAlso ArDataPCE(cnt1 + 1) = bval1 AndAlso ArDataPCE(cnt1 + 2) = bval2 Then
                                fcod = True
                                Dim arList1(1) As String
                                arList1(0) = Hex(cnt1).PadLeft(6, "0")
                                arList1(1) = fldt
                                Dim item20 As ListViewItem = New ListViewItem(arList1)
                                ListView_ROMアドレス検索.Items.Add(item20)
                            End If
                        Next
                        If fcod = False Then
                            Dim arList1(1) As String
                            arList1(0) = "なし"
                            arList1(1) = fldt
                            Dim item20 As ListViewItem = New ListViewItem(arList1)
                            ListView_ROMアドレス検索.Items.Add(item20)
                        End If
                    Else
                        '' 2byte検索
                        Dim cmhx As String
                        Dim bsyohx As String
                        Dim oval As Integer
                        Dim bval As Integer
                        Dim fldt As String
                        ' For example, opcode "A9" with operand "5" matches the bytes A9 05 and is
                        ' shown as "A9:05".
                        cmhx = TextBox_オペコード.Text.PadLeft(2, "0")
                        bsyohx = TextBox_オペランド.Text.PadLeft(2, "0")
                        oval = Convert.ToInt32(cmhx, 16)
                        bval = Convert.ToInt32(bsyohx, 16)
                        fldt = cmhx + ":" + bsyohx
                        ' The scan reads cnt1+1, so it ends two bytes before cmrs.
                        For cnt1 = startrs To cmrs - 2
                            If ArDataPCE(cnt1) = oval AndAlso ArDataPCE(cnt1 + 1) = bval Then
                                fcod = True
                                Dim arList1(1) As String
                                arList1(0) = Hex(cnt1).PadLeft(6, "0")
                                arList1(1) = fldt
                                Dim item20 As ListViewItem = New ListViewItem(arList1)
                                ListView_ROMアドレス検索.Items.Add(item20)
                            End If
                        Next
                        If fcod = False Then
                            Dim arList1(1) As String
                            arList1(0) = "なし"
                            arList1(1) = fldt
                            Dim item20 As ListViewItem = New ListViewItem(arList1)
                            ListView_ROMアドレス検索.Items.Add(item20)
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            ' Rows added before the exception stay in the list, because nothing here removes them.
            MsgBox("エラーが発生したため現在の作業を中止します。[ERR40]", MsgBoxStyle.OkOnly + _
            MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub
    ''' <summary>
    ''' ComboBox_PSG等 can be used only while its radio button is checked. This handler also runs
    ''' when the button is unchecked, which disables the combo again.
    ''' </summary>
    Private Sub RadioButton_PSG等_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_PSG等.CheckedChanged
        If RadioButton_PSG等.Checked = True Then
            ComboBox_PSG等.Enabled = True
        Else
            ComboBox_PSG等.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' CmbBox_MPR follows the checked state of the MPR radio button in the same way.
    ''' </summary>
    Private Sub RadioButton_MPR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_MPR.CheckedChanged
        If RadioButton_MPR.Checked = True Then
            CmbBox_MPR.Enabled = True
        Else
            CmbBox_MPR.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' All five inputs of the opcode-pattern search are enabled or disabled together, including the
    ''' optional third byte and the second gap.
    ''' </summary>
    Private Sub RadioButton_コード3行_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_コード3行.CheckedChanged
        If RadioButton_コード3行.Checked = True Then
            TextBox_コード3行_1行.Enabled = True
            TextBox_コード3行_2行.Enabled = True
            TextBox_コード3行_3行.Enabled = True
            NumericUpDown_コード3行_1行.Enabled = True
            NumericUpDown_コード3行_2行.Enabled = True
        Else
            TextBox_コード3行_1行.Enabled = False
            TextBox_コード3行_2行.Enabled = False
            TextBox_コード3行_3行.Enabled = False
            NumericUpDown_コード3行_1行.Enabled = False
            NumericUpDown_コード3行_2行.Enabled = False
        End If
    End Sub

End Class
