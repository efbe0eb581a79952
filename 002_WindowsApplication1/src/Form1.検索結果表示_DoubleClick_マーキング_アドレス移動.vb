' Fills the ROM address search list with bank:address rows, switches the ROM search option
' controls on and off, and lets the user move around nine disassembly listings. Double-clicking a
' listing row saves its address as a marking in the shared arrays M_ADD and M_C. It also reads a
' jump target from the operand column, scrolls to that target, and hands it to the other listings
' when the current one lacks it. The back, clear and address-jump buttons use the same M_ADD, M_C,
' list, list_ADD and list_JP state. The double-click path must call マーキング表示, then ジャンプ表示メモリ保存,
' then メモリ保存クリア, because the counter may only advance after both slots of an entry are written.
Option Strict Off
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Splits the hex string OR_TXT into bytes, low byte first, and returns a six-element Object
    ''' array. When OC_TXT &gt;= 0, element 0 is OC_TXT, elements 1 to 3 are the bytes, and element
    ''' 4 is the byte count plus one. When OC_TXT is negative, the bytes start at element 0 and
    ''' element 4 is the byte count alone. Element 5 is always the zero-padded string. Unused byte
    ''' elements are 0. An empty OR_TXT matches no branch, so every element stays Nothing. A non-hex
    ''' character makes Convert.ToInt32 throw.
    ''' </summary>
    Public Function コードランド(ByVal OC_TXT As Integer, ByVal OR_TXT As String)
        Dim Value_2 As Integer
        Dim Value_1 As Integer
        Dim Value_0 As Integer
        Dim args(5) As Object
        Dim Value As String
        ' Example: OC_TXT = 32 and OR_TXT = "1234" take the 3-to-4-character branch. That gives
        ' {32, &H34, &H12, 0, 3, "1234"}. With OC_TXT = -1, the same text gives {&H34, &H12, 0, 0,
        ' 2, "1234"}.
        If OC_TXT >= 0 Then
            If OR_TXT.Length >= 5 Then
                ' Five characters are padded to six, so "12345" becomes "012345" and yields &H45,
                ' &H23, &H01. PadLeft never truncates, so with more than six characters only the
                ' first six are read by the Substring calls.
                Value = OR_TXT.PadLeft(6, "0")
                Value_2 = System.Convert.ToInt32(Value.Substring(4, 2), 16)
                Value_1 = System.Convert.ToInt32(Value.Substring(2, 2), 16)
                Value_0 = System.Convert.ToInt32(Value.Substring(0, 2), 16)
                args(0) = OC_TXT
                args(1) = Value_2
                args(2) = Value_1
                args(3) = Value_0
                args(4) = 4
                args(5) = Value
            ElseIf OR_TXT.Length >= 3 Then
                Value = OR_TXT.PadLeft(4, "0")
                Value_2 = System.Convert.ToInt32(Value.Substring(2, 2), 16)
                Value_1 = System.Convert.ToInt32(Value.Substring(0, 2), 16)
                args(0) = OC_TXT
                args(1) = Value_2
                args(2) = Value_1
                args(3) = 0
                args(4) = 3
                args(5) = Value
            ElseIf OR_TXT.Length >= 1 Then
                Value = OR_TXT.PadLeft(2, "0")
                Value_2 = System.Convert.ToInt32(OR_TXT, 16)
                args(0) = OC_TXT
                args(1) = Value_2
                args(2) = 0
                args(3) = 0
                args(4) = 2
                args(5) = Value
            End If
        Else
            If OR_TXT.Length >= 5 Then
                Value = OR_TXT.PadLeft(6, "0")
                Value_2 = System.Convert.ToInt32(Value.Substring(4, 2), 16)
                Value_1 = System.Convert.ToInt32(Value.Substring(2, 2), 16)
                Value_0 = System.Convert.ToInt32(Value.Substring(0, 2), 16)
                args(0) = Value_2
                args(1) = Value_1
                args(2) = Value_0
                args(3) = 0
                args(4) = 3
                args(5) = Value
            ElseIf OR_TXT.Length >= 3 Then
                Value = OR_TXT.PadLeft(4, "0")
                Value_2 = System.Convert.ToInt32(Value.Substring(2, 2), 16)
                Value_1 = System.Convert.ToInt32(Value.Substring(0, 2), 16)
                args(0) = Value_2
                args(1) = Value_1
                args(2) = 0
                args(3) = 0
                args(4) = 2
                args(5) = Value
            ElseIf OR_TXT.Length >= 1 Then
                Value = OR_TXT.PadLeft(2, "0")
                Value_2 = System.Convert.ToInt32(OR_TXT, 16)
                args(0) = Value_2
                args(1) = 0
                args(2) = 0
                args(3) = 0
                args(4) = 1
                args(5) = Value
            End If
        End If
        ' With Option Strict Off and no As clause, the function returns this array as Object.
        ' Callers index into it late-bound.
        Return args
    End Function

    ''' <summary>
    ''' Adds a search result row. The first column is "BB:AAAA" in uppercase hex, for example bank
    ''' &amp;H80 and address &amp;H8000 give "80:8000". The second column is the remark. A value
    ''' wider than its pad width (bank &gt; &amp;HFF, address &gt; &amp;HFFFF) is shown with more
    ''' digits, because PadLeft does not cut.
    ''' </summary>
    Public Sub 検索結果リスト表示1(ByVal バンク As Integer, ByVal アドレス As Integer, ByVal 備考 As String)
        Dim itemTmp() As String = New String(1) {}
        itemTmp(0) = Hex(バンク).PadLeft(2, "0") & ":" & Hex(アドレス).PadLeft(4, "0")
        itemTmp(1) = 備考
        ListView_ROMアドレス検索.Items.Add(New System.Windows.Forms.ListViewItem(itemTmp))
    End Sub
    ''' <summary>
    ''' Same row layout as 検索結果リスト表示1, but the address column gets an "R" prefix, for example
    ''' "R12:ABCD". 検索結果表示_ROM is the caller.
    ''' </summary>
    Public Sub 検索結果リスト表示2(ByVal バンク As Integer, ByVal アドレス As Integer, ByVal 備考 As String)
        Dim itemTmp() As String = New String(1) {}
        itemTmp(0) = "R" & Hex(バンク).PadLeft(2, "0") & ":" & Hex(アドレス).PadLeft(4, "0")
        itemTmp(1) = 備考
        ListView_ROMアドレス検索.Items.Add(New System.Windows.Forms.ListViewItem(itemTmp))
    End Sub

    ''' <summary>
    ''' Treats DATA as a 24-bit value. The top two hex digits are the bank and the lower four are
    ''' the address. BANK_OFF is added to the bank only. Example: DATA = &amp;H12ABCD and BANK_OFF =
    ''' &amp;H80 give bank &amp;H92 and the row "92:ABCD".
    ''' </summary>
    Public Sub 検索結果表示(ByVal DATA As Integer, ByVal BANK_OFF As Integer, ByVal 備考 As String)
        Dim Value_0 As String
        Dim Bank As Integer
        Dim Address As Integer
        ' Padding to six digits keeps the bank in the first two characters even when DATA <
        ' &H100000. For example &H1234 becomes "001234", which gives bank 0 and address &H1234.
        Value_0 = Hex(DATA).PadLeft(6, "0")
        Bank = System.Convert.ToInt32(Value_0.Substring(0, 2), 16) + BANK_OFF
        Address = System.Convert.ToInt32(Value_0.Substring(2, 4), 16)
        検索結果リスト表示1(Bank, Address, 備考)
    End Sub

    ''' <summary>
    ''' The bank comes straight from BANK, and DATA's own top byte is ignored. ADD_OFF is added to
    ''' the low 16 bits of DATA and may carry past &amp;HFFFF. For example &amp;H01FFF0 with ADD_OFF
    ''' &amp;H20 shows as "BB:10010", because the bank is never adjusted.
    ''' </summary>
    Public Sub 検索結果表示_JUMP(ByVal DATA As Integer, ByVal ADD_OFF As Integer, ByVal BANK As Integer, ByVal 備考 As String)
        Dim Value_0 As String
        Dim Bank_JP As Integer
        Dim Address As Integer
        Value_0 = Hex(DATA).PadLeft(6, "0")
        Bank_JP = BANK
        ' Substring(2, 4) keeps the four low digits of the padded value, so only DATA's low 16
        ' bits reach the addition.
        Address = System.Convert.ToInt32(Value_0.Substring(2, 4), 16) + ADD_OFF
        検索結果リスト表示1(Bank_JP, Address, 備考)
    End Sub

    ''' <summary>
    ''' Same bank and address split as 検索結果表示. The row goes through 検索結果リスト表示2, so it gets the "R"
    ''' prefix.
    ''' </summary>
    Public Sub 検索結果表示_ROM(ByVal DATA As Integer, ByVal BANK_OFF As Integer, ByVal 備考 As String)
        Dim Value_0 As String
        Dim Bank As Integer
        Dim Address As Integer
        Value_0 = Hex(DATA).PadLeft(6, "0")
        Bank = System.Convert.ToInt32(Value_0.Substring(0, 2), 16) + BANK_OFF
        Address = System.Convert.ToInt32(Value_0.Substring(2, 4), 16)
        検索結果リスト表示2(Bank, Address, 備考)
    End Sub

    ''' <summary>
    ''' Turns a linear offset into a bank:address pair, where each &amp;H8000-byte block becomes its
    ''' own bank at addresses &amp;H8000 to &amp;HFFFF. バンクオフセット is then added to the bank.
    ''' </summary>
    Public Sub 検索結果表示_連続スキップ(ByVal ロムアドレス As Integer, ByVal バンクオフセット As Integer, ByVal 備考 As String)
        Dim AddMac As Integer
        Dim Value_0 As String
        Dim Bank As Integer
        Dim Address As Integer
        Dim Mac65C816_bank As Integer
        Dim Mac65C816_ADD As Integer
        ' Integer division picks the block index as the bank. Adding 32768 places the address in
        ' the upper half of the bank.
        Mac65C816_bank = (ロムアドレス \ 32768) * 65536 + 32768
        Mac65C816_ADD = (ロムアドレス Mod 32768)

        ' Example: ロムアドレス = &H12345 gives block 2, so &H28000, plus remainder &H2345, plus offset
        ' &H80 * 65536. The total is &H82A345, which is displayed as "82:A345".
        AddMac = Mac65C816_bank + Mac65C816_ADD + (バンクオフセット * 65536) '算出した変換アドレスからオフセットを足す
        ' The sum is split back into text digits, the same way as in 検索結果表示. A sum above &HFFFFFF
        ' would give more than six digits, and then the first two digits would no longer be the
        ' whole bank.
        Value_0 = Hex(AddMac).PadLeft(6, "0")
        Bank = System.Convert.ToInt32(Value_0.Substring(0, 2), 16)
        Address = System.Convert.ToInt32(Value_0.Substring(2, 4), 16)
        検索結果リスト表示1(Bank, Address, 備考)
    End Sub

    ''' <summary>
    ''' The I/O port combo box is only usable while its radio button is selected.
    ''' </summary>
    Private Sub RadioButton_PSG等_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton_IOポート.CheckedChanged

        If RadioButton_IOポート.Checked Then
            ComboBox_io.Enabled = True
        Else
            ComboBox_io.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Enables the three pattern text boxes and the two NumericUpDown controls only while the
    ''' three-line code search is selected. Passing ラジオ = False targets those option controls, not
    ''' the radio button itself.
    ''' </summary>
    Private Sub RadioButton_コード3行_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton_コード3行.CheckedChanged
        If RadioButton_コード3行.Checked Then
            ROM検索2_コード3行(True, False)
        Else
            ROM検索2_コード3行(False, False)
        End If
    End Sub

    ''' <summary>
    ''' Enables the JSR-by-bank options only while that search mode is selected.
    ''' </summary>
    Private Sub RadioButton_CALL別1000単位_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton_JSRバンク単位.CheckedChanged

        If RadioButton_JSRバンク単位.Checked Then
            ROM検索3_JSRバンク単位(True, False)
        Else
            ROM検索3_JSRバンク単位(False, False)
        End If
    End Sub

    ''' <summary>
    ''' When this mode is selected, ComboBox_OPCR_4 follows CheckBox_ALL_OPCR_1 and is enabled only
    ''' when ALL is unchecked. When the mode is not selected, all five option controls are disabled
    ''' whatever the check state.
    ''' </summary>
    Private Sub RadioButton_コードデータ_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton_コードランド.CheckedChanged

        If RadioButton_コードランド.Checked Then
            If CheckBox_ALL_OPCR_1.Checked Then
                ComboBox_OPCR_4.Enabled = False
            Else
                ComboBox_OPCR_4.Enabled = True
            End If
            CheckBox_ALL_OPCR_1.Enabled = True
            CheckBox_バンク_OPCR_2.Enabled = True
            ComboBox_OPOR_ROM検索.Enabled = True
            TextBox_RAND_OPCR_9.Enabled = True
        Else
            CheckBox_ALL_OPCR_1.Enabled = False
            CheckBox_バンク_OPCR_2.Enabled = False
            ComboBox_OPCR_4.Enabled = False
            ComboBox_OPOR_ROM検索.Enabled = False
            TextBox_RAND_OPCR_9.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Together with the next handler, this keeps exactly one of CheckBox_ALL_OPCR_1 and
    ''' CheckBox_バンク_OPCR_2 checked. Setting the other box raises its handler once. That handler
    ''' then assigns a value the first box already has, and an unchanged Checked raises no further
    ''' event, so the pair does not loop.
    ''' </summary>
    Private Sub CheckBox_コードデータ_ALL_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_ALL_OPCR_1.CheckedChanged
        If CheckBox_ALL_OPCR_1.Checked Then
            CheckBox_バンク_OPCR_2.Checked = False
            ComboBox_OPCR_4.Enabled = False
        Else
            CheckBox_バンク_OPCR_2.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Checking the bank box unchecks ALL and enables ComboBox_OPCR_4. Unchecking it checks ALL
    ''' again.
    ''' </summary>
    Private Sub CheckBox_コードデータ_1000h_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_バンク_OPCR_2.CheckedChanged
        If CheckBox_バンク_OPCR_2.Checked Then
            CheckBox_ALL_OPCR_1.Checked = False
            ComboBox_OPCR_4.Enabled = True
        Else
            CheckBox_ALL_OPCR_1.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' The ROM検索1 to ROM検索4 helpers share one pattern. ラジオ = True enables or disables only the
    ''' mode's radio button, and ラジオ = False does the same for that mode's option controls.
    ''' </summary>
    Public Sub ROM検索1_IO(ByVal 有無 As Boolean, ByVal ラジオ As Boolean)
        If ラジオ Then
            RadioButton_IOポート.Enabled = 有無
        Else
            ComboBox_io.Enabled = 有無
        End If
    End Sub

    ''' <summary>
    ''' 有無 is applied to all five input controls of the three-line search at once.
    ''' </summary>
    Public Sub ROM検索2_コード3行(ByVal 有無 As Boolean, ByVal ラジオ As Boolean)
        If ラジオ Then
            RadioButton_コード3行.Enabled = 有無
        Else
            TextBox_コード3行_1行.Enabled = 有無
            TextBox_コード3行_2行.Enabled = 有無
            TextBox_コード3行_3行.Enabled = 有無
            NumericUpDown_コード3行_1行.Enabled = 有無
            NumericUpDown_コード3行_2行.Enabled = 有無
        End If
    End Sub

    ''' <summary>
    ''' 有無 is applied to the check box and both combo boxes of the JSR-by-bank search.
    ''' </summary>
    Public Sub ROM検索3_JSRバンク単位(ByVal 有無 As Boolean, ByVal ラジオ As Boolean)
        If ラジオ Then
            RadioButton_JSRバンク単位.Enabled = 有無
        Else
            CheckBox_JSRバンク単位_5.Enabled = 有無
            ComboBox_JSRバンク単位_2.Enabled = 有無
            ComboBox_JSRバンク単位_4.Enabled = 有無
        End If
    End Sub

    ''' <summary>
    ''' Sets the same five controls as the コードランド radio handler. Unlike that handler, it does not
    ''' look at CheckBox_ALL_OPCR_1 for ComboBox_OPCR_4.
    ''' </summary>
    Public Sub ROM検索4_コードランド(ByVal 有無 As Boolean, ByVal ラジオ As Boolean)
        If ラジオ Then
            RadioButton_コードランド.Enabled = 有無
        Else
            CheckBox_ALL_OPCR_1.Enabled = 有無
            CheckBox_バンク_OPCR_2.Enabled = 有無
            ComboBox_OPCR_4.Enabled = 有無
            ComboBox_OPOR_ROM検索.Enabled = 有無
            TextBox_RAND_OPCR_9.Enabled = 有無
        End If
    End Sub

    ''' <summary>
    ''' Turns the search button, the clear button and the clear-each-search check box on or off
    ''' together.
    ''' </summary>
    Public Sub ROM検索5(ByVal 有無 As Boolean)
        Button_ROM検索_クリア.Enabled = 有無
        Button_ROM検索.Enabled = 有無
        CheckBox_検索毎にクリア.Enabled = 有無
    End Sub

    ''' <summary>
    ''' Removes every row from the ROM address search list.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_ROM検索_クリア.Click
        ListView_ROMアドレス検索.Items.Clear()
    End Sub

    ''' <summary>
    ''' One handler serves all nine disassembly listings. It decides which listing was clicked from
    ''' the selected tab, not from sender, so the tab index and the list are assumed to match.
    ''' </summary>
    Private Sub ListView_アセンブラ表示_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView_リスト1_アセンブラ表示.DoubleClick, ListView_リスト2_アセンブラ表示.DoubleClick, ListView_リスト3_アセンブラ表示.DoubleClick, ListView_リスト4_アセンブラ表示.DoubleClick, ListView_リスト5_アセンブラ表示.DoubleClick, ListView_リスト6_アセンブラ表示.DoubleClick, ListView_リスト7_アセンブラ表示.DoubleClick, ListView_リスト8_アセンブラ表示.DoubleClick, ListView_リスト9_アセンブラ表示.DoubleClick

        Dim data_LIST As Integer
        Dim atoItem As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem()

        Dim str As String
        Dim JUMP_SET As Boolean

        リスト切替 = True '全てのリストでジャンプ表示を可能にする
        ' リスト切替 is reset to True first, so other listings are searched unless the jump target
        ' turns up in this one. The shared field list points at the active listing and is
        ' reassigned further down.
        list = リストビュー(タブリスト.SelectedIndex)
        data_LIST = タブリスト.SelectedIndex + 1

        ' An empty listing ends the handler here, before any marking or counter changes.
        If list.Items.Count = 0 Then
            Exit Sub
        End If

        atoItem = list.SelectedItems(0)

        ' The clicked row's first-column text is saved in list_ADD, which マーキング表示 then records.
        list_ADD = atoItem.Text

        ' Each tab index 0 to 8 maps to listing 1 to 9, and the radio button picks marking slot 1
        ' or 2. The key passed last is listing * 10 + slot, for example tab 2 with slot 2 gives
        ' 32.
        If タブリスト.SelectedIndex = 0 Then
            If RadioButton_リスト1_マーキング1.Checked Then
                マーキング表示(1, 1, 11)
            Else
                マーキング表示(1, 2, 12)
            End If
        ElseIf タブリスト.SelectedIndex = 1 Then
            If RadioButton_リスト2_マーキング1.Checked Then
                マーキング表示(2, 1, 21)
            Else
                マーキング表示(2, 2, 22)
            End If
        ElseIf タブリスト.SelectedIndex = 2 Then
            If RadioButton_リスト3_マーキング1.Checked Then
                マーキング表示(3, 1, 31)
            Else
                マーキング表示(3, 2, 32)
            End If
        ElseIf タブリスト.SelectedIndex = 3 Then
            If RadioButton_リスト4_マーキング1.Checked Then
                マーキング表示(4, 1, 41)
            Else
                マーキング表示(4, 2, 42)
            End If
        ElseIf タブリスト.SelectedIndex = 4 Then
            If RadioButton_リスト5_マーキング1.Checked Then
                マーキング表示(5, 1, 51)
            Else
                マーキング表示(5, 2, 52)
            End If
        ElseIf タブリスト.SelectedIndex = 5 Then
            If RadioButton_リスト6_マーキング1.Checked Then
                マーキング表示(6, 1, 61)
            Else
                マーキング表示(6, 2, 62)
            End If
        ElseIf タブリスト.SelectedIndex = 6 Then
            If RadioButton_リスト7_マーキング1.Checked Then
                マーキング表示(7, 1, 71)
            Else
                マーキング表示(7, 2, 72)
            End If
        ElseIf タブリスト.SelectedIndex = 7 Then
            If RadioButton_リスト8_マーキング1.Checked Then
                マーキング表示(8, 1, 81)
            Else
                マーキング表示(8, 2, 82)
            End If
        ElseIf タブリスト.SelectedIndex = 8 Then
            If RadioButton_リスト9_マーキング1.Checked Then
                マーキング表示(9, 1, 91)
            Else
                マーキング表示(9, 2, 92)
            End If
        End If

        ' Sub-item 3 holds the operand text, and a jump target is read from it by length.
        str = atoItem.SubItems(3).Text

        ' The row's own bank is the first two characters of its address column. Operands that
        ' carry no bank use it.
        Dim Bank As String = atoItem.SubItems(0).Text.Substring(0, 2)

        JUMP_SET = False
        ' Operands of four characters or fewer never set a jump.
        If str.Length > 4 Then ' jsr $xxxx とかはジャンプ先がみつかるとかの場合のみ
            Dim ATAMAJI2 As String

            ATAMAJI2 = str.Substring(0, 1)

            ' A five-character operand such as "$1234" becomes "BB:1234". It is rejected when its
            ' fourth character is a comma, as in "$12,x".
            If str.Length = 5 Then

                Dim siji2 As String

                siji2 = str.Substring(3, 1)
                If siji2 <> "," Then '$00:0000,x(25文字)とかは除く

                    Dim jump_ADD As String

                    jump_ADD = str.Substring(1, 4)
                    list_JP = Bank & ":" & jump_ADD
                    JUMP_SET = True

                End If
            ElseIf str.Length = 7 Then
                ' A seven-character operand with a comma at index 5, such as "$1234,x", keeps the
                ' four address digits and uses the row's bank.
                Dim ATAMAJI4 As String
                ATAMAJI4 = str.Substring(5, 1)
                If ATAMAJI4 = "," Then
                    Dim jump_ADD As String

                    jump_ADD = str.Substring(1, 4)
                    list_JP = Bank & ":" & jump_ADD
                    JUMP_SET = True
                End If
            ElseIf str.Length = 8 Then
                ' An eight-character operand such as "$12:3456" carries its own bank, which gives
                ' "12:3456".
                Dim JP_Bank As String
                Dim JP_ADD As String

                JP_Bank = str.Substring(1, 2)
                JP_ADD = str.Substring(4, 4)
                list_JP = JP_Bank & ":" & JP_ADD
                JUMP_SET = True
            ElseIf str.Length = 10 Then
                Dim JP_Bank As String
                Dim JP_ADD As String

                JP_Bank = str.Substring(1, 2)
                JP_ADD = str.Substring(4, 4)
                list_JP = JP_Bank & ":" & JP_ADD
                JUMP_SET = True

            End If
        End If

        ' The same tab-to-key mapping as above writes list_JP into slot 1 of the current marking
        ' entry. This must happen before メモリ保存クリア advances the counter.
        If JUMP_SET Then
            If タブリスト.SelectedIndex = 0 Then
                If RadioButton_リスト1_マーキング1.Checked Then
                    ジャンプ表示メモリ保存(1, 1, 11)
                Else
                    ジャンプ表示メモリ保存(1, 2, 12)
                End If
            ElseIf タブリスト.SelectedIndex = 1 Then
                If RadioButton_リスト2_マーキング1.Checked Then
                    ジャンプ表示メモリ保存(2, 1, 21)
                Else
                    ジャンプ表示メモリ保存(2, 2, 22)
                End If
            ElseIf タブリスト.SelectedIndex = 2 Then
                If RadioButton_リスト3_マーキング1.Checked Then
                    ジャンプ表示メモリ保存(3, 1, 31)
                Else
                    ジャンプ表示メモリ保存(3, 2, 32)
                End If
            ElseIf タブリスト.SelectedIndex = 3 Then
                If RadioButton_リスト4_マーキング1.Checked Then
                    ジャンプ表示メモリ保存(4, 1, 41)
                Else
                    ジャンプ表示メモリ保存(4, 2, 42)
                End If
            ElseIf タブリスト.SelectedIndex = 4 Then
                If RadioButton_リスト5_マーキング1.Checked Then
                    ジャンプ表示メモリ保存(5, 1, 51)
                Else
                    ジャンプ表示メモリ保存(5, 2, 52)
                End If
            ElseIf タブリスト.SelectedIndex = 5 Then
                If RadioButton_リスト6_マーキング1.Checked Then
                    ジャンプ表示メモリ保存(6, 1, 61)
                Else
                    ジャンプ表示メモリ保存(6, 2, 62)
                End If
            ElseIf タブリスト.SelectedIndex = 6 Then
                If RadioButton_リスト7_マーキング1.Checked Then
                    ジャンプ表示メモリ保存(7, 1, 71)
                Else
                    ジャンプ表示メモリ保存(7, 2, 72)
                End If
            ElseIf タブリスト.SelectedIndex = 7 Then
                If RadioButton_リスト8_マーキング1.Checked Then
                    ジャンプ表示メモリ保存(8, 1, 81)
                Else
                    ジャンプ表示メモリ保存(8, 2, 82)
                End If
            ElseIf タブリスト.SelectedIndex = 8 Then
                If RadioButton_リスト9_マーキング1.Checked Then
                    ジャンプ表示メモリ保存(9, 1, 91)
                Else
                    ジャンプ表示メモリ保存(9, 2, 92)
                End If
            End If

            Dim itemA As System.Windows.Forms.ListViewItem
            ' Searches only the item text, from row 0, with prefix matching. The first row whose
            ' address column begins with list_JP wins.
            itemA = list.FindItemWithText(list_JP, False, 0, True) 'リストがテーブルorジャンプ先のリストの場合の処理

            ' When the target is found here, リスト切替 becomes False, so the loop below tries no other
            ' listing.
            If (Not itemA Is Nothing) Then
                リスト切替 = False
                list.Items(itemA.Index).Selected = True

                list.Select()

                Dim sel_index As Integer

                sel_index = itemA.Index
                ' Scrolls to the last row first. A target among the last 41 rows is then shown by
                ' bringing row Count - 40 (row 0 in a shorter listing) into view; any other target
                ' becomes the top row.
                list.EnsureVisible(list.Items.Count - 1)
                If list.Items.Count - 41 < sel_index Then 'ジャンプ先が下の方の外に出た時
                    list.EnsureVisible(Math.Max(0, list.Items.Count - 40))
                Else
                    list.TopItem = itemA
                    list.TopItem = itemA
                    list.TopItem = itemA
                End If
            End If

            ' For every listing except the clicked one, list is pointed at it and リストジャンプ is
            ' called, provided it has rows and リスト切替 is still True. The flag is read again before
            ' each listing, so once it turns False the remaining listings are skipped.
            If data_LIST <> 1 Then
                list = ListView_リスト1_アセンブラ表示
                If リスト切替 Then
                    If (list.Items.Count <> 0) Then
                        リストジャンプ(1, 1, data_LIST)
                    End If
                End If
            End If
            If data_LIST <> 2 Then
                list = ListView_リスト2_アセンブラ表示
                If リスト切替 Then
                    If (list.Items.Count <> 0) Then
                        リストジャンプ(2, 2, data_LIST)
                    End If
                End If
            End If
            If data_LIST <> 3 Then
                list = ListView_リスト3_アセンブラ表示
                If リスト切替 Then
                    If (list.Items.Count <> 0) Then
                        リストジャンプ(3, 3, data_LIST)
                    End If
                End If
            End If
            If data_LIST <> 4 Then
                list = ListView_リスト4_アセンブラ表示
                If リスト切替 Then
                    If (list.Items.Count <> 0) Then
                        リストジャンプ(4, 4, data_LIST)
                    End If
                End If
            End If
            If data_LIST <> 5 Then
                list = ListView_リスト5_アセンブラ表示
                If リスト切替 Then
                    If (list.Items.Count <> 0) Then
                        リストジャンプ(5, 5, data_LIST)
                    End If
                End If
            End If
            If data_LIST <> 6 Then
                list = ListView_リスト6_アセンブラ表示
                If リスト切替 Then
                    If (list.Items.Count <> 0) Then
                        リストジャンプ(6, 6, data_LIST)
                    End If
                End If
            End If
            If data_LIST <> 7 Then
                list = ListView_リスト7_アセンブラ表示
                If リスト切替 Then
                    If (list.Items.Count <> 0) Then
                        リストジャンプ(7, 7, data_LIST)
                    End If
                End If
            End If
            If data_LIST <> 8 Then
                list = ListView_リスト8_アセンブラ表示
                If リスト切替 Then
                    If (list.Items.Count <> 0) Then
                        リストジャンプ(8, 8, data_LIST)
                    End If
                End If
            End If
            If data_LIST <> 9 Then
                list = ListView_リスト9_アセンブラ表示
                If リスト切替 Then
                    If (list.Items.Count <> 0) Then
                        リストジャンプ(9, 9, data_LIST)
                    End If
                End If
            End If
        End If

        ' マーキングNo was set by マーキング表示 during this click. Its value picks whose counter advances. If
        ' the tab index was outside 0 to 8, an older key stays in effect.
        If マーキングNo = 11 Then
            メモリ保存クリア(1, 1, 11)
        ElseIf マーキングNo = 12 Then
            メモリ保存クリア(1, 2, 12)
        ElseIf マーキングNo = 21 Then
            メモリ保存クリア(2, 1, 21)
        ElseIf マーキングNo = 22 Then
            メモリ保存クリア(2, 2, 22)
        ElseIf マーキングNo = 31 Then
            メモリ保存クリア(3, 1, 31)
        ElseIf マーキングNo = 32 Then
            メモリ保存クリア(3, 2, 32)
        ElseIf マーキングNo = 41 Then
            メモリ保存クリア(4, 1, 41)
        ElseIf マーキングNo = 42 Then
            メモリ保存クリア(4, 2, 42)
        ElseIf マーキングNo = 51 Then
            メモリ保存クリア(5, 1, 51)
        ElseIf マーキングNo = 52 Then
            メモリ保存クリア(5, 2, 52)
        ElseIf マーキングNo = 61 Then
            メモリ保存クリア(6, 1, 61)
        ElseIf マーキングNo = 62 Then
            メモリ保存クリア(6, 2, 62)
        ElseIf マーキングNo = 71 Then
            メモリ保存クリア(7, 1, 71)
        ElseIf マーキングNo = 72 Then
            メモリ保存クリア(7, 2, 72)
        ElseIf マーキングNo = 81 Then
            メモリ保存クリア(8, 1, 81)
        ElseIf マーキングNo = 82 Then
            メモリ保存クリア(8, 2, 82)
        ElseIf マーキングNo = 91 Then
            メモリ保存クリア(9, 1, 91)
        ElseIf マーキングNo = 92 Then
            メモリ保存クリア(9, 2, 92)
        End If

    End Sub

    ''' <summary>
    ''' Shows the clicked address in the marking text box. It also records the address in entry
    ''' M_C(DATA10) of that key's history.
    ''' </summary>
    Public Sub マーキング表示(ByVal DATA1 As Integer, ByVal DATA2 As Integer, ByVal DATA10 As Integer)
        マーキングテキスト(DATA1, DATA2).Text = list_ADD
        ' Slot 0 holds the marked address and slot 1 holds the jump target. "----" stays in slot 1
        ' when no jump is found.
        M_ADD(DATA10, M_C(DATA10), 0) = list_ADD
        M_ADD(DATA10, M_C(DATA10), 1) = "----"
        マーキングNo = DATA10
    End Sub

    ''' <summary>
    ''' Writes to the same entry as マーキング表示 because M_C has not advanced yet. DATA1 and DATA2 are
    ''' not used.
    ''' </summary>
    Public Sub ジャンプ表示メモリ保存(ByVal DATA1 As Integer, ByVal DATA2 As Integer, ByVal DATA10 As Integer)
        M_ADD(DATA10, M_C(DATA10), 1) = list_JP
    End Sub

    ''' <summary>
    ''' Moves the key's history counter to the next entry after a double-click has filled the
    ''' current one.
    ''' </summary>
    Public Sub メモリ保存クリア(ByVal DATA1 As Integer, ByVal DATA2 As Integer, ByVal DATA10 As Integer)
        M_C(DATA10) = M_C(DATA10) + 1
        ' Reaching 100 means entries 0 to 99 are full. The history then restarts with only the
        ' current marking text as entry 0, and the counter at 1.
        If M_C(DATA10) = 100 Then
            MsgBox("「リスト" & DATA1 & "」の「メモリー(M" & DATA2 & ")」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "クリア")
            M_ADD(DATA10, 0, 0) = マーキングテキスト(DATA1, DATA2).Text
            M_C(DATA10) = 1
        End If
    End Sub

    ''' <summary>
    ''' Each back button passes its listing number twice (L_No and DATA1), then its slot and the
    ''' combined key.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_リスト1_マーキング戻る1.Click
        マーキング戻る(1, 1, 1, 11)
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_リスト1_マーキング戻る2.Click
        マーキング戻る(1, 1, 2, 12)
    End Sub

    Private Sub Button_リスト2_マーキング戻る1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト2_マーキング戻る1.Click
        マーキング戻る(2, 2, 1, 21)
    End Sub

    Private Sub Button_リスト2_マーキング戻る2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト2_マーキング戻る2.Click
        マーキング戻る(2, 2, 2, 22)
    End Sub

    Private Sub Button_リスト3_マーキング戻る1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト3_マーキング戻る1.Click
        マーキング戻る(3, 3, 1, 31)
    End Sub

    Private Sub Button_リスト3_マーキング戻る2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト3_マーキング戻る2.Click
        マーキング戻る(3, 3, 2, 32)
    End Sub

    Private Sub Button_リスト4_マーキング戻る1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト4_マーキング戻る1.Click
        マーキング戻る(4, 4, 1, 41)
    End Sub

    Private Sub Button_リスト4_マーキング戻る2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト4_マーキング戻る2.Click
        マーキング戻る(4, 4, 2, 42)
    End Sub

    Private Sub Button_リスト5_マーキング戻る1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト5_マーキング戻る1.Click
        マーキング戻る(5, 5, 1, 51)
    End Sub

    Private Sub Button_リスト5_マーキング戻る2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト5_マーキング戻る2.Click
        マーキング戻る(5, 5, 2, 52)
    End Sub

    Private Sub Button_リスト6_マーキング戻る1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト6_マーキング戻る1.Click
        マーキング戻る(6, 6, 1, 61)
    End Sub

    Private Sub Button_リスト6_マーキング戻る2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト6_マーキング戻る2.Click
        マーキング戻る(6, 6, 2, 62)
    End Sub

    Private Sub Button_リスト7_マーキング戻る1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト7_マーキング戻る1.Click
        マーキング戻る(7, 7, 1, 71)
    End Sub

    Private Sub Button_リスト7_マーキング戻る2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト7_マーキング戻る2.Click
        マーキング戻る(7, 7, 2, 72)
    End Sub

    Private Sub Button_リスト8_マーキング戻る1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト8_マーキング戻る1.Click
        マーキング戻る(8, 8, 1, 81)
    End Sub

    Private Sub Button_リスト8_マーキング戻る2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト8_マーキング戻る2.Click
        マーキング戻る(8, 8, 2, 82)
    End Sub

    Private Sub Button_リスト9_マーキング戻る1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト9_マーキング戻る1.Click
        マーキング戻る(9, 9, 1, 91)
    End Sub

    Private Sub Button_リスト9_マーキング戻る2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト9_マーキング戻る2.Click
        マーキング戻る(9, 9, 2, 92)
    End Sub

    ''' <summary>
    ''' First scrolls the listing to the address shown in the marking text box and selects it, using
    ''' a prefix match on the item text. It then steps the text back one entry in history. Example:
    ''' markings A, B, C leave M_C = 3 with C shown. One press scrolls to C and shows B, leaving M_C
    ''' at 2. Further presses show A, then an empty box at M_C = 0. After that nothing changes.
    ''' </summary>
    Public Sub マーキング戻る(ByVal L_No As Integer, ByVal DATA1 As Integer, ByVal DATA2 As Integer, ByVal DATA10 As Integer)
        ' An empty marking text skips the scroll, but the counter logic below still runs.
        If マーキングテキスト(DATA1, DATA2).Text <> "" Then
            Dim itemA As System.Windows.Forms.ListViewItem
            itemA = リストビュー(L_No - 1).FindItemWithText(マーキングテキスト(DATA1, DATA2).Text, False, 0, True)
            If (Not itemA Is Nothing) Then
                リストビュー(L_No - 1).TopItem = itemA
                リストビュー(L_No - 1).TopItem = itemA
                リストビュー(L_No - 1).TopItem = itemA
                リストビュー(L_No - 1).TopItem.Selected = True
                リストビュー(L_No - 1).Select()
            End If
        End If

        ' Entry M_C - 1 is the marking on screen, so M_C - 2 is the one before it.
        If M_C(DATA10) >= 2 Then
            マーキングテキスト(DATA1, DATA2).Text = M_ADD(DATA10, M_C(DATA10) - 2, 0) 'マーキングの出力
            M_C(DATA10) = M_C(DATA10) - 1 'マーキングメモリーを１つ減らす
        ElseIf M_C(DATA10) = 1 Then
            マーキングテキスト(DATA1, DATA2).Text = ""
            M_C(DATA10) = M_C(DATA10) - 1 'マーキングメモリーを１つ減らす
        End If

    End Sub

    ''' <summary>
    ''' Each clear button hands クリア_メモリ its listing number, slot and combined key, in the same 11 to
    ''' 92 scheme.
    ''' </summary>
    Private Sub Buttonリスト1_マーキングクリア1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonリスト1_マーキングクリア1.Click
        クリア_メモリ(1, 1, 11)
    End Sub

    Private Sub Buttonリスト1_マーキングクリア2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonリスト1_マーキングクリア2.Click
        クリア_メモリ(1, 2, 12)

    End Sub

    Private Sub Buttonリスト2_マーキングクリア1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonリスト2_マーキングクリア1.Click
        クリア_メモリ(2, 1, 21)
    End Sub

    Private Sub Buttonリスト2_マーキングクリア2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonリスト2_マーキングクリア2.Click
        クリア_メモリ(2, 2, 22)
    End Sub

    Private Sub Buttonリスト3_マーキングクリア1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonリスト3_マーキングクリア1.Click
        クリア_メモリ(3, 1, 31)
    End Sub

    Private Sub Buttonリスト3_マーキングクリア2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonリスト3_マーキングクリア2.Click
        クリア_メモリ(3, 2, 32)
    End Sub

    Private Sub Buttonリスト4_マーキングクリア1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonリスト4_マーキングクリア1.Click
        クリア_メモリ(4, 1, 41)
    End Sub

    Private Sub Buttonリスト4_マーキングクリア2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonリスト4_マーキングクリア2.Click
        クリア_メモリ(4, 2, 42)
    End Sub

    Private Sub Buttonリスト5_マーキングクリア1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonリスト5_マーキングクリア1.Click
        クリア_メモリ(5, 1, 51)
    End Sub

    Private Sub Buttonリスト5_マーキングクリア2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonリスト5_マーキングクリア2.Click
        クリア_メモリ(5, 2, 52)
    End Sub

    Private Sub Buttonリスト6_マーキングクリア1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonリスト6_マーキングクリア1.Click
        クリア_メモリ(6, 1, 61)
    End Sub

    Private Sub Buttonリスト6_マーキングクリア2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonリスト6_マーキングクリア2.Click
        クリア_メモリ(6, 2, 62)
    End Sub

    Private Sub Buttonリスト7_マーキングクリア1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonリスト7_マーキングクリア1.Click
        クリア_メモリ(7, 1, 71)
    End Sub

    Private Sub Buttonリスト7_マーキングクリア2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonリスト7_マーキングクリア2.Click
        クリア_メモリ(7, 2, 72)
    End Sub

    Private Sub Buttonリスト8_マーキングクリア1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonリスト8_マーキングクリア1.Click
        クリア_メモリ(8, 1, 81)
    End Sub

    Private Sub Buttonリスト8_マーキングクリア2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonリスト8_マーキングクリア2.Click
        クリア_メモリ(8, 2, 82)
    End Sub

    Private Sub Buttonリスト9_マーキングクリア1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonリスト9_マーキングクリア1.Click
        クリア_メモリ(9, 1, 91)
    End Sub

    Private Sub Buttonリスト9_マーキングクリア2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonリスト9_マーキングクリア2.Click
        クリア_メモリ(9, 2, 92)
    End Sub

    ''' <summary>
    ''' Each listing's jump text box and jump button both call アドレス移動, so the list scrolls while the
    ''' user types as well as on click.
    ''' </summary>
    Private Sub searchBox_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox_リスト1_アドレスジャンプ.TextChanged, Button_リスト1_アドレスジャンプ.Click
        アドレス移動(1)
    End Sub

    Private Sub TextBox_リスト2_アドレスジャンプ_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox_リスト2_アドレスジャンプ.TextChanged, Button_リスト2_アドレスジャンプ.Click
        アドレス移動(2)
    End Sub

    Private Sub TextBox_リスト3_アドレスジャンプ_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_リスト3_アドレスジャンプ.TextChanged, Button_リスト3_アドレスジャンプ.Click
        アドレス移動(3)
    End Sub

    Private Sub TextBox_リスト4_アドレスジャンプ_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_リスト4_アドレスジャンプ.TextChanged, Button_リスト4_アドレスジャンプ.Click
        アドレス移動(4)
    End Sub

    Private Sub TextBox_リスト5_アドレスジャンプ_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_リスト5_アドレスジャンプ.TextChanged, Button_リスト5_アドレスジャンプ.Click
        アドレス移動(5)
    End Sub

    Private Sub TextBox_リスト6_アドレスジャンプ_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_リスト6_アドレスジャンプ.TextChanged, Button_リスト6_アドレスジャンプ.Click
        アドレス移動(6)
    End Sub

    Private Sub TextBox_リスト7_アドレスジャンプ_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_リスト7_アドレスジャンプ.TextChanged, Button_リスト7_アドレスジャンプ.Click
        アドレス移動(7)
    End Sub

    Private Sub TextBox_リスト8_アドレスジャンプ_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_リスト8_アドレスジャンプ.TextChanged, Button_リスト8_アドレスジャンプ.Click
        アドレス移動(8)
    End Sub

    Private Sub TextBox_リスト9_アドレスジャンプ_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_リスト9_アドレスジャンプ.TextChanged, Button_リスト9_アドレスジャンプ.Click
        アドレス移動(9)
    End Sub

    ''' <summary>
    ''' Scrolls listing DATA1 so that the first row whose address text starts with the typed string
    ''' is at the top.
    ''' </summary>
    Public Sub アドレス移動(ByVal DATA1 As Integer)
        Dim searchStr As String
        Dim itemA As System.Windows.Forms.ListViewItem

        searchStr = ADDR_TEXT(DATA1).Text
        ' An empty box does nothing. Clearing the box elsewhere therefore leaves the list where it
        ' is.
        If searchStr = "" Then
            Exit Sub
        End If
        ' After two bank digits such as "80", a colon is added and the caret moves to the end so
        ' typing goes on after it. Setting Text raises TextChanged again, but the string is then
        ' three characters long, so this branch does not repeat. Deleting back to two characters
        ' adds the colon again.
        If searchStr.Length = 2 Then
            searchStr = searchStr & ":"
            ADDR_TEXT(DATA1).Text = searchStr
            Me.ActiveControl = ADDR_TEXT(DATA1)
            ADDR_TEXT(DATA1).SelectionStart = ADDR_TEXT(DATA1).Text.Length
        End If
        ' A partial entry such as "80:" matches the first row in that bank, because the match is a
        ' prefix match.
        itemA = リストビュー(DATA1 - 1).FindItemWithText(searchStr, False, 0, True)
        If (Not itemA Is Nothing) Then
            リストビュー(DATA1 - 1).TopItem = itemA
            リストビュー(DATA1 - 1).TopItem = itemA
            リストビュー(DATA1 - 1).TopItem = itemA
        End If
    End Sub

    ''' <summary>
    ''' One handler serves the nine address-clear buttons. It works out which text box to clear from
    ''' the clicked button's name.
    ''' </summary>
    Private Sub Button_リスト_アドレス消去_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト1_アドレス消去.Click, Button_リスト2_アドレス消去.Click, Button_リスト3_アドレス消去.Click, Button_リスト4_アドレス消去.Click, Button_リスト5_アドレス消去.Click, Button_リスト6_アドレス消去.Click, Button_リスト7_アドレス消去.Click, Button_リスト8_アドレス消去.Click, Button_リスト9_アドレス消去.Click
        Dim myObject As System.Windows.Forms.Button = CType(sender, System.Windows.Forms.Button)
        テキストボタンNo取得(myObject.Name)
        ' TEXTBUTTON_No is read after テキストボタンNo取得 has been given the button's name. Emptying the
        ' box raises TextChanged, and アドレス移動 then exits on the empty string.
        ADDR_TEXT(TEXTBUTTON_No).Text = ""
    End Sub

End Class
