' Manages the ROM search settings and the six disassembly listings of Form1. The settings handlers
' only enable or disable controls and relabel ranges. The code/operand radio button gates its
' sub-options, the ALL and 1000h check boxes keep each other exclusive, and the up-down values are
' shown as hex address ranges. Double-clicking a listing row records its address in a history kept
' per listing and per marker (the M_ADD arrays and their M_C counters). When the row's operand is
' a plain four-digit $ address, it also jumps to that address in the same listing or, failing
' that, calls リストジャンプ for the other listings. The back buttons scroll to the address shown in a
' marker box and then step that history one entry back.
Imports System.Drawing.Design
Imports System.Drawing.Imaging

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every change of RadioButton_コードランド, both when it becomes checked and when it is
    ''' unchecked, so the two branches must stay mirror images. Checking enables the check boxes,
    ''' opcode and operand boxes, and enables the range up-down and its labels only while ALL is not
    ''' ticked; unchecking disables all of them whatever the check boxes say.
    ''' </summary>
    Private Sub RadioButton_コードデータ_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton_コードランド.CheckedChanged

        If RadioButton_コードランド.Checked = True Then
            If CheckBox_コードランド_ALL.Checked = True Then
                NumericUpDown_コードランド_1000h.Enabled = False
                Label2_コードランド_1000h.Enabled = False

                Label1_コードランド_1000h.Enabled = False
            Else
                NumericUpDown_コードランド_1000h.Enabled = True
                Label1_コードランド_1000h.Enabled = True
                Label2_コードランド_1000h.Enabled = True
            End If
            ' The two range check boxes stay usable whenever this mode is on, even when the range
            ' controls above are greyed out.
            CheckBox_コードランド_ALL.Enabled = True
            CheckBox_コードランド_1000h.Enabled = True
            TextBox_オペコード.Enabled = True
            TextBox_オペランド.Enabled = True
            Label_オペコード.Enabled = True
            Label_オペランド.Enabled = True
        Else
            CheckBox_コードランド_ALL.Enabled = False
            CheckBox_コードランド_1000h.Enabled = False
            NumericUpDown_コードランド_1000h.Enabled = False
            Label2_コードランド_1000h.Enabled = False
            Label1_コードランド_1000h.Enabled = False
            TextBox_オペコード.Enabled = False
            TextBox_オペランド.Enabled = False
            Label_オペコード.Enabled = False
            Label_オペランド.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Enables the duplicate check box, combo box, range up-down and both labels only while this
    ''' radio button is checked; the handler also runs when it is unchecked because another option
    ''' was chosen, which greys them all out again.
    ''' </summary>
    Private Sub RadioButton_CALL別1000単位_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton_CALL別1000単位.CheckedChanged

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

    Private Sub NumericUpDown_CALL別1000単位_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_CALL別1000単位.ValueChanged
        ' Hex gives the value as uppercase hex without leading zeros, so the label shows one
        ' 1000h-sized block: a value of 10 shows "000 - $AFFF" and 0 shows "000 - $0FFF".
        Label_CALL別1000単位_2.Text = "000 - $" & Hex(NumericUpDown_CALL別1000単位.Value) & "FFF"
    End Sub

    ''' <summary>
    ''' ALL and 1000h behave like a pair of radio buttons: ticking one clears the other and clearing
    ''' one ticks the other, so after any click exactly one of them is ticked.
    ''' </summary>
    Private Sub CheckBox_コードデータ_ALL_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_コードランド_ALL.CheckedChanged
        If CheckBox_コードランド_ALL.Checked = True Then
            ' Setting the other box fires its handler too; the chain stops because CheckedChanged
            ' is not raised when a box is set to the value it already has.
            CheckBox_コードランド_1000h.Checked = False
            Label1_コードランド_1000h.Enabled = False
            NumericUpDown_コードランド_1000h.Enabled = False
            Label2_コードランド_1000h.Enabled = False
        Else
            ' Unticking ALL ticks 1000h, and that box's handler re-enables the range up-down and
            ' its labels.
            CheckBox_コードランド_1000h.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the ALL handler; ticking 1000h is what makes the block number editable.
    ''' </summary>
    Private Sub CheckBox_コードデータ_1000h_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_コードランド_1000h.CheckedChanged

        If CheckBox_コードランド_1000h.Checked = True Then
            CheckBox_コードランド_ALL.Checked = False
            Label1_コードランド_1000h.Enabled = True
            NumericUpDown_コードランド_1000h.Enabled = True
            Label2_コードランド_1000h.Enabled = True
        Else
            ' Unticking 1000h ticks ALL, whose handler greys the range controls out again.
            CheckBox_コードランド_ALL.Checked = True
        End If

    End Sub

    Private Sub NumericUpDown_コードデータ_1000h_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_コードランド_1000h.ValueChanged
        ' Same block label as the CALL range: a value of 3 shows "000 - $3FFF".
        Label2_コードランド_1000h.Text = "000 - $" & Hex(NumericUpDown_コードランド_1000h.Value) & "FFF"
    End Sub

    ''' <summary>
    ''' Empties the ROM address search results; nothing else in the search settings is reset here.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ROM検索_クリア.Click
        ListView_ROMアドレス検索.Items.Clear()
    End Sub

    ''' <summary>
    ''' Shared by all six listings, but the listing worked on is picked from TabControl1's selected
    ''' tab, not from sender. It writes the double-clicked row's address into the chosen history.
    ''' When the operand is a four-digit $ address, it follows it and finally advances that
    ''' history's counter.
    ''' </summary>
    Private Sub ListView_アセンブラ表示_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView_リスト1_アセンブラ表示.DoubleClick, ListView_リスト2_アセンブラ表示.DoubleClick, ListView_リスト3_アセンブラ表示.DoubleClick, ListView_リスト4_アセンブラ表示.DoubleClick, ListView_リスト5_アセンブラ表示.DoubleClick, ListView_リスト6_アセンブラ表示.DoubleClick

        Dim List_SelectItem As System.Windows.Forms.ListViewItem

        Dim FOUND_ As System.Windows.Forms.ListViewItem
        ' N_ records which history was written: the tens digit is the listing (1–6) and the units
        ' digit the marker (1 or 2); it picks the counter to advance at the end.
        Dim N_ As Integer

        リスト切替 = True

        ' リスト切替 was just set True; it stays True only while the jump target has not been found in
        ' the current listing, and it decides below whether the other listings are tried.
        List_SelectItem = New ListViewItem
        ' MSG2 keeps the 1-based number of the current listing so the hand-off below can skip it;
        ' the shared list field points at the listing being worked on.
        If TabControl1.SelectedIndex = 0 Then
            list = ListView_リスト1_アセンブラ表示
            MSG2 = 1
        ElseIf TabControl1.SelectedIndex = 1 Then
            list = ListView_リスト2_アセンブラ表示
            MSG2 = 2
        ElseIf TabControl1.SelectedIndex = 2 Then
            list = ListView_リスト3_アセンブラ表示
            MSG2 = 3
        ElseIf TabControl1.SelectedIndex = 3 Then
            list = ListView_リスト4_アセンブラ表示
            MSG2 = 4
        ElseIf TabControl1.SelectedIndex = 4 Then
            list = ListView_リスト5_アセンブラ表示
            MSG2 = 5
        ElseIf TabControl1.SelectedIndex = 5 Then
            list = ListView_リスト6_アセンブラ表示
            MSG2 = 6
        End If

        ' An empty listing ends the handler before any history entry is written or any counter
        ' moves.
        If list.Items.Count = 0 Then
            Exit Sub
        Else
            List_SelectItem = list.SelectedItems(0) 'クリックした行のアイテム取得
            ' The item's own text (first column) is the row's address; the marker boxes show it
            ' and the back buttons later search for it.
            list_ADD = List_SelectItem.Text
            ' Each branch writes the address into slot M_Cxy, column 0, of the chosen history and
            ' puts "----" in column 1 as the jump target until an operand address replaces it
            ' below; the marker radio button picks history 1 or 2.
            If TabControl1.SelectedIndex = 0 Then
                If RadioButton_リスト1_マーキング1.Checked = True Then
                    TextBox_リスト1_マーキング1.Text = list_ADD
                    M_ADD11(M_C11, 0) = list_ADD
                    M_ADD11(M_C11, 1) = "----"
                    N_ = 11
                Else
                    TextBox_リスト1_マーキング2.Text = list_ADD
                    M_ADD12(M_C12, 0) = list_ADD
                    M_ADD12(M_C12, 1) = "----"
                    N_ = 12
                End If
            ElseIf TabControl1.SelectedIndex = 1 Then
                If RadioButton_リスト2_マーキング1.Checked = True Then
                    TextBox_リスト2_マーキング1.Text = list_ADD
                    M_ADD21(M_C21, 0) = list_ADD
                    M_ADD21(M_C21, 1) = "----"
                    N_ = 21
                Else
                    TextBox_リスト2_マーキング2.Text = list_ADD
                    M_ADD22(M_C22, 0) = list_ADD
                    M_ADD22(M_C22, 1) = "----"
                    N_ = 22
                End If
            ElseIf TabControl1.SelectedIndex = 2 Then
                If RadioButton_リスト3_マーキング1.Checked = True Then
                    TextBox_リスト3_マーキング1.Text = list_ADD
                    M_ADD31(M_C31, 0) = list_ADD
                    M_ADD31(M_C31, 1) = "----"
                    N_ = 31
                Else
                    TextBox_リスト3_マーキング2.Text = list_ADD
                    M_ADD32(M_C32, 0) = list_ADD
                    M_ADD32(M_C32, 1) = "----"
                    N_ = 32
                End If
            ElseIf TabControl1.SelectedIndex = 3 Then
                If RadioButton_リスト4_マーキング1.Checked = True Then
                    TextBox_リスト4_マーキング1.Text = list_ADD
                    M_ADD41(M_C41, 0) = list_ADD
                    M_ADD41(M_C41, 1) = "----"
                    N_ = 41
                Else
                    TextBox_リスト4_マーキング2.Text = list_ADD
                    M_ADD42(M_C42, 0) = list_ADD
                    M_ADD42(M_C42, 1) = "----"
                    N_ = 42

                End If
            ElseIf TabControl1.SelectedIndex = 4 Then
                If RadioButton_リスト5_マーキング1.Checked = True Then
                    TextBox_リスト5_マーキング1.Text = list_ADD
                    M_ADD51(M_C51, 0) = list_ADD
                    M_ADD51(M_C51, 1) = "----"
                    N_ = 51
                Else
                    TextBox_リスト5_マーキング2.Text = list_ADD
                    M_ADD52(M_C52, 0) = list_ADD
                    M_ADD52(M_C52, 1) = "----"
                    N_ = 52
                End If
            ElseIf TabControl1.SelectedIndex = 5 Then
                If RadioButton_リスト6_マーキング1.Checked = True Then
                    TextBox_リスト6_マーキング1.Text = list_ADD
                    M_ADD61(M_C61, 0) = list_ADD
                    M_ADD61(M_C61, 1) = "----"
                    N_ = 61
                Else
                    TextBox_リスト6_マーキング2.Text = list_ADD
                    M_ADD62(M_C62, 0) = list_ADD
                    M_ADD62(M_C62, 1) = "----"
                    N_ = 62
                End If
            End If

            ' Only operands of 5 or 7 characters that start with $ and have no comma at index 3
            ' count as a jump target. For example "$C05A" and "$C05A,X" both give C05A, while
            ' "$12,X" (comma at index 3) is skipped. The row must have at least four columns for
            ' SubItems(3) to exist.
            If List_SelectItem.SubItems(3).Text.Length = 5 OrElse List_SelectItem.SubItems(3).Text.Length = 7 Then
                If List_SelectItem.SubItems(3).Text.Substring(0, 1) = "$" AndAlso List_SelectItem.SubItems(3).Text.Substring(3, 1) <> "," Then
                    ' Characters 1 to 4 are the four address digits that follow the $.
                    list_JP = CStr(List_SelectItem.SubItems(3).Text.Substring(1, 4))
                    ' Overwrites the "----" written above in the same slot, because M_Cxy has not
                    ' been advanced yet.
                    If TabControl1.SelectedIndex = 0 Then
                        If RadioButton_リスト1_マーキング1.Checked = True Then
                            M_ADD11(M_C11, 1) = list_JP
                        Else
                            M_ADD12(M_C12, 1) = list_JP
                        End If
                    ElseIf TabControl1.SelectedIndex = 1 Then
                        If RadioButton_リスト2_マーキング1.Checked = True Then
                            M_ADD21(M_C21, 1) = list_JP
                        Else
                            M_ADD22(M_C22, 1) = list_JP
                        End If
                    ElseIf TabControl1.SelectedIndex = 2 Then
                        If RadioButton_リスト3_マーキング1.Checked = True Then
                            M_ADD31(M_C31, 1) = list_JP
                        Else
                            M_ADD32(M_C32, 1) = list_JP
                        End If
                    ElseIf TabControl1.SelectedIndex = 3 Then
                        If RadioButton_リスト4_マーキング1.Checked = True Then
                            M_ADD41(M_C41, 1) = list_JP
                        Else
                            M_ADD42(M_C42, 1) = list_JP
                        End If
                    ElseIf TabControl1.SelectedIndex = 4 Then
                        If RadioButton_リスト5_マーキング1.Checked = True Then
                            M_ADD51(M_C51, 1) = list_JP
                        Else
                            M_ADD52(M_C52, 1) = list_JP
                        End If
                    ElseIf TabControl1.SelectedIndex = 5 Then
                        If RadioButton_リスト6_マーキング1.Checked = True Then
                            M_ADD61(M_C61, 1) = list_JP
                        Else
                            M_ADD62(M_C62, 1) = list_JP
                        End If
                    End If

                    ' Prefix search on the first column only, starting at row 0, so the first row
                    ' whose address begins with list_JP is taken.
                    FOUND_ = list.FindItemWithText(list_JP, False, 0, True) '先頭の項目から検索
                    If Not FOUND_ Is Nothing Then 'あったら
                        リスト切替 = False
                        ' With リスト切替 now False, none of the other listings are tried below; the
                        ' row is selected and the listing focused so the selection shows.
                        list.Items.Item(FOUND_.Index).Selected = True
                        list.Select()

                        Dim N As Integer = FOUND_.Index

                        ' The listing is first scrolled to its last row, then positioned by case.
                        ' With 1000 rows, a target at index 975 (above 959) gets EnsureVisible on
                        ' row 960. A target at index 500 is made the top row.
                        list.EnsureVisible(list.Items.Count - 1)
                        If (list.Items.Count - 41) < N Then
                            list.EnsureVisible(Math.Max(0, list.Items.Count - 40)) '一番下だけ位置修正
                        Else
                            list.TopItem = FOUND_
                            list.TopItem = FOUND_
                            list.TopItem = FOUND_
                        End If
                    End If

                    ' Each other listing that has rows is tried in order 1 to 6 by calling
                    ' リストジャンプ, with list, list_lbl, TAB_No (0-based) and MSG1 (1-based) set first.
                    ' リスト切替 is re-read before each one, so once it is False no later listing is
                    ' tried. Afterwards list points at the last listing set here, not at the
                    ' double-clicked one.
                    If MSG2 <> 1 Then
                        list = ListView_リスト1_アセンブラ表示
                        ' A listing with no rows is never passed to リストジャンプ.
                        If リスト切替 = True AndAlso list.Items.Count <> 0 Then
                            list_lbl = Label_リストからリスト1
                            TAB_No = 0
                            MSG1 = 1
                            リストジャンプ()
                        End If
                    End If
                    If MSG2 <> 2 Then
                        list = ListView_リスト2_アセンブラ表示
                        If リスト切替 = True AndAlso list.Items.Count <> 0 Then
                            list_lbl = Label_リストからリスト2
                            TAB_No = 1
                            MSG1 = 2
                            リストジャンプ()
                        End If
                    End If
                    If MSG2 <> 3 Then
                        list = ListView_リスト3_アセンブラ表示
                        If リスト切替 = True AndAlso list.Items.Count <> 0 Then
                            list_lbl = Label_リストからリスト3
                            TAB_No = 2
                            MSG1 = 3
                            リストジャンプ()
                        End If
                    End If
                    If MSG2 <> 4 Then
                        list = ListView_リスト4_アセンブラ表示
                        If リスト切替 = True AndAlso list.Items.Count <> 0 Then
                            list_lbl = Label_リストからリスト4
                            TAB_No = 3
                            MSG1 = 4
                            リストジャンプ()
                        End If
                    End If
                    If MSG2 <> 5 Then
                        list = ListView_リスト5_アセンブラ表示
                        If リスト切替 = True AndAlso list.Items.Count <> 0 Then
                            list_lbl = Label_リストからリスト5
                            TAB_No = 4
                            MSG1 = 5
                            リストジャンプ()
                        End If
                    End If
                    If MSG2 <> 6 Then
                        list = ListView_リスト6_アセンブラ表示
                        If リスト切替 = True AndAlso list.Items.Count <> 0 Then
                            list_lbl = Label_リストからリスト6
                            TAB_No = 5
                            MSG1 = 6
                            リストジャンプ()
                        End If
                    End If

                End If
            End If
            '-----------------------------------------------------------------------------------------------------------------------------------

            If N_ = 11 Then
                ' The counter advances only after the jump logic, so both columns of the new entry
                ' went to the same slot. At 100 the history restarts: slot 0 gets the address now
                ' in the marker box and the counter becomes 1. For example, M_C11 at 99 writes
                ' slot 99, reaches 100, warns, sets slot 0 and drops to 1. Each history array
                ' therefore needs at least 100 rows.
                M_C11 = M_C11 + 1
                If M_C11 = 100 Then
                    ' The message box blocks until closed, then the restart proceeds; the user
                    ' cannot decline it.
                    MsgBox("「リスト1」の「メモリー(M1)」が100になりましたのでクリアします。", vbExclamation, "クリア")
                    M_ADD11(0, 0) = TextBox_リスト1_マーキング1.Text
                    M_C11 = 1
                End If
            ElseIf N_ = 12 Then
                ' Same rollover for listing 1, marker 2; each of the twelve histories keeps its
                ' own counter and restarts on its own.
                M_C12 = M_C12 + 1
                If M_C12 = 100 Then
                    MsgBox("「リスト1」の「メモリー(M2)」が100になりましたのでクリアします。", vbExclamation, "クリア")
                    M_ADD12(0, 0) = TextBox_リスト1_マーキング2.Text
                    M_C12 = 1
                End If
            ElseIf N_ = 21 Then
                ' Listing 2, marker 1: the box text written to slot 0 is the address just
                ' double-clicked, because the box was set earlier in this handler.
                M_C21 = M_C21 + 1
                If M_C21 = 100 Then
                    MsgBox("「リスト2」の「メモリー(M1)」が100になりましたのでクリアします。", vbExclamation, "クリア")
                    M_ADD21(0, 0) = TextBox_リスト2_マーキング1.Text
                    M_C21 = 1
                End If
            ElseIf N_ = 22 Then
                M_C22 = M_C22 + 1
                If M_C22 = 100 Then
                    MsgBox("「リスト2」の「メモリー(M2)」が100になりましたのでクリアします。", vbExclamation, "クリア")
                    M_ADD22(0, 0) = TextBox_リスト2_マーキング2.Text
                    M_C22 = 1
                End If
            ElseIf N_ = 31 Then
                M_C31 = M_C31 + 1
                If M_C31 = 100 Then
                    MsgBox("「リスト3」の「メモリー(M1)」が100になりましたのでクリアします。", vbExclamation, "クリア")
                    M_ADD31(0, 0) = TextBox_リスト3_マーキング1.Text
                    M_C31 = 1
                End If
            ElseIf N_ = 32 Then
                M_C32 = M_C32 + 1
                If M_C32 = 100 Then
                    MsgBox("「リスト3」の「メモリー(M2)」が100になりましたのでクリアします。", vbExclamation, "クリア")
                    M_ADD32(0, 0) = TextBox_リスト3_マーキング2.Text
                    M_C32 = 1
                End If
            ElseIf N_ = 41 Then
                M_C41 = M_C41 + 1
                If M_C41 = 100 Then
                    MsgBox("「リスト4」の「メモリー(M1)」が100になりましたのでクリアします。", vbExclamation, "クリア")
                    M_ADD41(0, 0) = TextBox_リスト4_マーキング1.Text
                    M_C41 = 1
                End If
            ElseIf N_ = 42 Then
                M_C42 = M_C42 + 1
                If M_C42 = 100 Then
                    MsgBox("「リスト4」の「メモリー(M2)」が100になりましたのでクリアします。", vbExclamation, "クリア")
                    M_ADD42(0, 0) = TextBox_リスト4_マーキング2.Text
                    M_C42 = 1
                End If
            ElseIf N_ = 51 Then
                M_C51 = M_C51 + 1
                If M_C51 = 100 Then
                    MsgBox("「リスト5」の「メモリー(M1)」が100になりましたのでクリアします。", vbExclamation, "クリア")
                    M_ADD51(0, 0) = TextBox_リスト5_マーキング1.Text
                    M_C51 = 1
                End If
            ElseIf N_ = 52 Then
                M_C52 = M_C52 + 1
                If M_C52 = 100 Then
                    MsgBox("「リスト5」の「メモリー(M2)」が100になりましたのでクリアします。", vbExclamation, "クリア")
                    M_ADD52(0, 0) = TextBox_リスト5_マーキング2.Text
                    M_C52 = 1
                End If
            ElseIf N_ = 61 Then
                M_C61 = M_C61 + 1
                If M_C61 = 100 Then
                    MsgBox("「リスト6」の「メモリー(M1)」が100になりましたのでクリアします。", vbExclamation, "クリア")
                    M_ADD61(0, 0) = TextBox_リスト6_マーキング1.Text
                    M_C61 = 1
                End If
            ElseIf N_ = 62 Then
                ' Last of the twelve cases; if N_ matched none of them no counter moves, but every
                ' path above that writes a history also sets N_.
                M_C62 = M_C62 + 1
                If M_C62 = 100 Then
                    MsgBox("「リスト6」の「メモリー(M2)」が100になりましたのでクリアします。", vbExclamation, "クリア")
                    M_ADD62(0, 0) = TextBox_リスト6_マーキング2.Text
                    M_C62 = 1
                End If
            End If


        End If

    End Sub
    ''' <summary>
    ''' Back for listing 1, marker 1: it first scrolls to and selects the first row starting with
    ''' the address now in the box, then steps the history back by one. With M_C11 at 3 (slots 0–2
    ''' filled, box showing slot 2), one press jumps to slot 2's address, shows slot 1's in the box
    ''' and leaves M_C11 at 2.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト1_マーキング戻る1.Click
        Dim STR As String = TextBox_リスト1_マーキング1.Text
        Dim FOUND_ As System.Windows.Forms.ListViewItem
        ' An empty box skips the search; the box is empty after the history has been stepped back
        ' to 0.
        If STR <> "" Then
            FOUND_ = ListView_リスト1_アセンブラ表示.FindItemWithText(STR, False, 0, True) '先頭の項目から検索
            If Not (FOUND_ Is Nothing) Then 'あったら
                ' Setting TopItem scrolls the found row to the top of the view as far as the
                ' listing can scroll; the assignment is repeated three times, the same as in the
                ' double-click handler.
                ListView_リスト1_アセンブラ表示.TopItem = FOUND_
                ListView_リスト1_アセンブラ表示.TopItem = FOUND_
                ListView_リスト1_アセンブラ表示.TopItem = FOUND_
                ' The found row is then selected, even when it cannot become the top row. Select
                ' gives the listing focus so the selection shows.
                FOUND_.Selected = True
                ListView_リスト1_アセンブラ表示.Select()
            End If
        End If
        ' Only column 0 (the marked address) is read back; the jump target recorded in column 1 is
        ' not used here. At 1 the box is cleared and the counter goes to 0; at 0 nothing changes.
        If M_C11 >= 2 Then
            TextBox_リスト1_マーキング1.Text = M_ADD11(M_C11 - 2, 0)
            M_C11 = M_C11 - 1
        ElseIf M_C11 = 1 Then
            TextBox_リスト1_マーキング1.Text = ""
            M_C11 = 0
        End If
    End Sub
    ''' <summary>
    ''' Same search-then-step-back sequence as the marker-1 back button, but over listing 1's second
    ''' history, M_ADD12 with counter M_C12.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト1_マーキング戻る2.Click
        Dim STR As String = TextBox_リスト1_マーキング2.Text
        Dim FOUND_ As System.Windows.Forms.ListViewItem
        If STR <> "" Then
            FOUND_ = ListView_リスト1_アセンブラ表示.FindItemWithText(STR, False, 0, True) '先頭の項目から検索
            If Not (FOUND_ Is Nothing) Then 'あったら
                ListView_リスト1_アセンブラ表示.TopItem = FOUND_
                ListView_リスト1_アセンブラ表示.TopItem = FOUND_
                ListView_リスト1_アセンブラ表示.TopItem = FOUND_
                FOUND_.Selected = True
                ListView_リスト1_アセンブラ表示.Select()
            End If
        End If
        ' Slot M_C12 − 1 holds the address now shown, so M_C12 − 2 is the one before it; with
        ' M_C12 at 2 the box shows slot 0.
        If M_C12 >= 2 Then
            TextBox_リスト1_マーキング2.Text = M_ADD12(M_C12 - 2, 0)
            M_C12 = M_C12 - 1
        ElseIf M_C12 = 1 Then
            TextBox_リスト1_マーキング2.Text = ""
            M_C12 = 0
        End If
    End Sub

    ''' <summary>
    ''' Back button for listing 2, marker 1, over M_ADD21 and M_C21, searching ListView_リスト2_アセンブラ表示
    ''' only.
    ''' </summary>
    Private Sub Button_リスト2_マーキング戻る1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト2_マーキング戻る1.Click
        Dim STR As String = TextBox_リスト2_マーキング1.Text
        Dim FOUND_ As System.Windows.Forms.ListViewItem
        If STR <> "" Then
            FOUND_ = ListView_リスト2_アセンブラ表示.FindItemWithText(STR, False, 0, True) '先頭の項目から検索
            If Not (FOUND_ Is Nothing) Then 'あったら
                ListView_リスト2_アセンブラ表示.TopItem = FOUND_
                ListView_リスト2_アセンブラ表示.TopItem = FOUND_
                ListView_リスト2_アセンブラ表示.TopItem = FOUND_
                FOUND_.Selected = True
                ListView_リスト2_アセンブラ表示.Select()
            End If
        End If
        ' A counter of 2 or more shows the previous entry; 1 empties the box so the next press
        ' does no search.
        If M_C21 >= 2 Then
            TextBox_リスト2_マーキング1.Text = M_ADD21(M_C21 - 2, 0)
            M_C21 = M_C21 - 1
        ElseIf M_C21 = 1 Then
            TextBox_リスト2_マーキング1.Text = ""
            M_C21 = 0
        End If
    End Sub
    ''' <summary>
    ''' Back button for listing 2, marker 2, over M_ADD22 and M_C22.
    ''' </summary>
    Private Sub Button_リスト2_マーキング戻る2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト2_マーキング戻る2.Click
        Dim STR As String = TextBox_リスト2_マーキング2.Text
        Dim FOUND_ As System.Windows.Forms.ListViewItem
        If STR <> "" Then
            FOUND_ = ListView_リスト2_アセンブラ表示.FindItemWithText(STR, False, 0, True) '先頭の項目から検索
            If Not (FOUND_ Is Nothing) Then 'あったら
                ListView_リスト2_アセンブラ表示.TopItem = FOUND_
                ListView_リスト2_アセンブラ表示.TopItem = FOUND_
                ListView_リスト2_アセンブラ表示.TopItem = FOUND_
                FOUND_.Selected = True
                ListView_リスト2_アセンブラ表示.Select()
            End If
        End If
        ' Index M_C22 − 2 is the entry before the one now shown, since M_C22 − 1 holds the shown
        ' one.
        If M_C22 >= 2 Then
            TextBox_リスト2_マーキング2.Text = M_ADD22(M_C22 - 2, 0)
            M_C22 = M_C22 - 1
        ElseIf M_C22 = 1 Then
            TextBox_リスト2_マーキング2.Text = ""
            M_C22 = 0
        End If
    End Sub

    ''' <summary>
    ''' Back button for listing 3, marker 1, over M_ADD31 and M_C31; the history it steps is the one
    ''' the double-click handler fills when listing 3's marker-1 radio button is checked.
    ''' </summary>
    Private Sub Button_リスト3_マーキング戻る1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト3_マーキング戻る1.Click
        Dim STR As String = TextBox_リスト3_マーキング1.Text
        Dim FOUND_ As System.Windows.Forms.ListViewItem
        If STR <> "" Then
            FOUND_ = ListView_リスト3_アセンブラ表示.FindItemWithText(STR, False, 0, True) '先頭の項目から検索
            If Not (FOUND_ Is Nothing) Then 'あったら
                ListView_リスト3_アセンブラ表示.TopItem = FOUND_
                ListView_リスト3_アセンブラ表示.TopItem = FOUND_
                ListView_リスト3_アセンブラ表示.TopItem = FOUND_
                FOUND_.Selected = True
                ListView_リスト3_アセンブラ表示.Select()
            End If
        End If
        ' Stepping back does not erase the entry; the next double-click writes over slot M_C31.
        If M_C31 >= 2 Then
            TextBox_リスト3_マーキング1.Text = M_ADD31(M_C31 - 2, 0)
            M_C31 = M_C31 - 1
        ElseIf M_C31 = 1 Then
            TextBox_リスト3_マーキング1.Text = ""
            M_C31 = 0
        End If
    End Sub
    ''' <summary>
    ''' Back button for listing 3, marker 2, over M_ADD32 and M_C32.
    ''' </summary>
    Private Sub Button_リスト3_マーキング戻る2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト3_マーキング戻る2.Click
        Dim STR As String = TextBox_リスト3_マーキング2.Text
        Dim FOUND_ As System.Windows.Forms.ListViewItem
        If STR <> "" Then
            FOUND_ = ListView_リスト3_アセンブラ表示.FindItemWithText(STR, False, 0, True) '先頭の項目から検索
            If Not (FOUND_ Is Nothing) Then 'あったら
                ListView_リスト3_アセンブラ表示.TopItem = FOUND_
                ListView_リスト3_アセンブラ表示.TopItem = FOUND_
                ListView_リスト3_アセンブラ表示.TopItem = FOUND_
                FOUND_.Selected = True
                ListView_リスト3_アセンブラ表示.Select()
            End If
        End If
        If M_C32 >= 2 Then
            TextBox_リスト3_マーキング2.Text = M_ADD32(M_C32 - 2, 0)
            M_C32 = M_C32 - 1
        ElseIf M_C32 = 1 Then
            TextBox_リスト3_マーキング2.Text = ""
            M_C32 = 0
        End If
    End Sub

    ''' <summary>
    ''' Back button for listing 4, marker 1, over M_ADD41 and M_C41, searching
    ''' ListView_リスト4_アセンブラ表示.
    ''' </summary>
    Private Sub Button_リスト4_マーキング戻る1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト4_マーキング戻る1.Click
        Dim STR As String = TextBox_リスト4_マーキング1.Text
        Dim FOUND_ As System.Windows.Forms.ListViewItem
        If STR <> "" Then
            FOUND_ = ListView_リスト4_アセンブラ表示.FindItemWithText(STR, False, 0, True) '先頭の項目から検索
            If Not (FOUND_ Is Nothing) Then 'あったら
                ListView_リスト4_アセンブラ表示.TopItem = FOUND_
                ListView_リスト4_アセンブラ表示.TopItem = FOUND_
                ListView_リスト4_アセンブラ表示.TopItem = FOUND_
                FOUND_.Selected = True
                ListView_リスト4_アセンブラ表示.Select()
            End If
        End If
        ' After a rollover at 100 the counter is 1, so one press here clears the box instead of
        ' reaching older entries.
        If M_C41 >= 2 Then
            TextBox_リスト4_マーキング1.Text = M_ADD41(M_C41 - 2, 0)
            M_C41 = M_C41 - 1
        ElseIf M_C41 = 1 Then
            TextBox_リスト4_マーキング1.Text = ""
            M_C41 = 0
        End If
    End Sub
    ''' <summary>
    ''' Back button for listing 4, marker 2, over M_ADD42 and M_C42.
    ''' </summary>
    Private Sub Button_リスト4_マーキング戻る2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト4_マーキング戻る2.Click
        Dim STR As String = TextBox_リスト4_マーキング2.Text
        Dim FOUND_ As System.Windows.Forms.ListViewItem
        If STR <> "" Then
            FOUND_ = ListView_リスト4_アセンブラ表示.FindItemWithText(STR, False, 0, True) '先頭の項目から検索
            If Not (FOUND_ Is Nothing) Then 'あったら
                ListView_リスト4_アセンブラ表示.TopItem = FOUND_
                ListView_リスト4_アセンブラ表示.TopItem = FOUND_
                ListView_リスト4_アセンブラ表示.TopItem = FOUND_
                FOUND_.Selected = True
                ListView_リスト4_アセンブラ表示.Select()
            End If
        End If
        ' Counter and box move together: the box always shows slot M_C42 − 1 after this step, or
        ' is empty at 0.
        If M_C42 >= 2 Then
            TextBox_リスト4_マーキング2.Text = M_ADD42(M_C42 - 2, 0)
            M_C42 = M_C42 - 1
        ElseIf M_C42 = 1 Then
            TextBox_リスト4_マーキング2.Text = ""
            M_C42 = 0
        End If
    End Sub

    ''' <summary>
    ''' Back button for listing 5, marker 1, over M_ADD51 and M_C51.
    ''' </summary>
    Private Sub Button_リスト5_マーキング戻る1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト5_マーキング戻る1.Click
        Dim STR As String = TextBox_リスト5_マーキング1.Text
        Dim FOUND_ As System.Windows.Forms.ListViewItem
        If STR <> "" Then
            FOUND_ = ListView_リスト5_アセンブラ表示.FindItemWithText(STR, False, 0, True) '先頭の項目から検索
            If Not (FOUND_ Is Nothing) Then 'あったら
                ListView_リスト5_アセンブラ表示.TopItem = FOUND_
                ListView_リスト5_アセンブラ表示.TopItem = FOUND_
                ListView_リスト5_アセンブラ表示.TopItem = FOUND_
                FOUND_.Selected = True
                ListView_リスト5_アセンブラ表示.Select()
            End If
        End If
        If M_C51 >= 2 Then
            TextBox_リスト5_マーキング1.Text = M_ADD51(M_C51 - 2, 0)
            M_C51 = M_C51 - 1
        ElseIf M_C51 = 1 Then
            TextBox_リスト5_マーキング1.Text = ""
            M_C51 = 0
        End If
    End Sub
    ''' <summary>
    ''' Back button for listing 5, marker 2, over M_ADD52 and M_C52, searching
    ''' ListView_リスト5_アセンブラ表示.
    ''' </summary>
    Private Sub Button_リスト5_マーキング戻る2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト5_マーキング戻る2.Click
        Dim STR As String = TextBox_リスト5_マーキング2.Text
        Dim FOUND_ As System.Windows.Forms.ListViewItem
        If STR <> "" Then
            FOUND_ = ListView_リスト5_アセンブラ表示.FindItemWithText(STR, False, 0, True) '先頭の項目から検索
            If Not (FOUND_ Is Nothing) Then 'あったら
                ListView_リスト5_アセンブラ表示.TopItem = FOUND_
                ListView_リスト5_アセンブラ表示.TopItem = FOUND_
                ListView_リスト5_アセンブラ表示.TopItem = FOUND_
                FOUND_.Selected = True
                ListView_リスト5_アセンブラ表示.Select()
            End If
        End If
        ' With M_C52 at 5, the box shows slot 3 afterwards and the counter is 4.
        If M_C52 >= 2 Then
            TextBox_リスト5_マーキング2.Text = M_ADD52(M_C52 - 2, 0)
            M_C52 = M_C52 - 1
        ElseIf M_C52 = 1 Then
            TextBox_リスト5_マーキング2.Text = ""
            M_C52 = 0
        End If
    End Sub

    ''' <summary>
    ''' Back button for listing 6, marker 1, over M_ADD61 and M_C61; same jump, select and step-back
    ''' sequence as the others.
    ''' </summary>
    Private Sub Button_リスト6_マーキング戻る1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト6_マーキング戻る1.Click
        Dim STR As String = TextBox_リスト6_マーキング1.Text
        Dim FOUND_ As System.Windows.Forms.ListViewItem
        If STR <> "" Then
            FOUND_ = ListView_リスト6_アセンブラ表示.FindItemWithText(STR, False, 0, True) '先頭の項目から検索
            If Not (FOUND_ Is Nothing) Then 'あったら
                ListView_リスト6_アセンブラ表示.TopItem = FOUND_
                ListView_リスト6_アセンブラ表示.TopItem = FOUND_
                ListView_リスト6_アセンブラ表示.TopItem = FOUND_
                FOUND_.Selected = True
                ListView_リスト6_アセンブラ表示.Select()
            End If
        End If
        ' A counter of 0 leaves box and counter unchanged; if the box still holds text, the jump
        ' above still runs.
        If M_C61 >= 2 Then
            TextBox_リスト6_マーキング1.Text = M_ADD61(M_C61 - 2, 0)
            M_C61 = M_C61 - 1
        ElseIf M_C61 = 1 Then
            TextBox_リスト6_マーキング1.Text = ""
            M_C61 = 0
        End If
    End Sub
End Class
