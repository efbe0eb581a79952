' Keeps a back-navigation history of addresses for four ListViews of hex code rows, one per tab.
' Double-clicking a row pushes that row's address onto one of two mark stacks, chosen by a radio
' button. When the row's first code byte is in one of several fixed sets, the handler also pulls a
' four-character target out of the row and scrolls to it. If the clicked list has no such row, the
' other three lists are tried through リストジャンプ. Each stack is a two-column array M_ADDxy plus a
' counter M_Cxy, and the back buttons share them: a press scrolls to the address in the text box,
' then pops the box to the previous entry.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Serves all four lists, but the list used comes from TabControl1.SelectedIndex rather than
    ''' sender, so the click is taken to be on the list of the visible tab.
    ''' </summary>
    Private Sub ListView_アセンブラ表示_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView_リスト1_アセンブラ表示.DoubleClick, ListView_リスト2_アセンブラ表示.DoubleClick, ListView_リスト3_アセンブラ表示.DoubleClick, ListView_リスト4_アセンブラ表示.DoubleClick
        リスト切替 = True

        Dim item As System.Windows.Forms.ListViewItem
        item = New System.Windows.Forms.ListViewItem()

        Dim MSG_No As Integer

        ' Tab indexes 0, 1 and 2 map to lists 1 to 3, and any other index maps to list 4. MSG2
        ' keeps the 1-based number of the clicked list so the fallback can skip it.
        If TabControl1.SelectedIndex = 0 Then
            list = ListView_リスト1_アセンブラ表示
            MSG2 = 1
        ElseIf TabControl1.SelectedIndex = 1 Then
            list = ListView_リスト2_アセンブラ表示
            MSG2 = 2
        ElseIf TabControl1.SelectedIndex = 2 Then
            list = ListView_リスト3_アセンブラ表示
            MSG2 = 3
        Else
            list = ListView_リスト4_アセンブラ表示
            MSG2 = 4
        End If

        ' An empty list gives nothing to mark, so no history entry is written and no counter
        ' moves.
        If list.Items.Count = 0 Then
            Exit Sub
        End If

        ' Only the first selected row is used. Its own text (column 0) is the address that becomes
        ' the history entry.
        item = list.SelectedItems(0)

        list_ADD = item.Text

        Dim OP1_2, OP2_2, AD_L2 As String

        OP1_2 = ""
        OP2_2 = ""
        AD_L2 = ""

        Dim sf2 As Boolean
        sf2 = False

        ' Column 1 holds two-digit hex bytes separated by single spaces, so its length gives the
        ' byte count. Length 8 means three bytes at offsets 0, 3 and 6, length 5 means two, and
        ' length 2 means one. Any other length leaves OP1_2 empty, so no group below matches and
        ' sf2 stays False.
        If item.SubItems(1).Text.Length = 8 Then

            OP1_2 = item.SubItems(1).Text.Substring(0, 2)     'OP1_2とは16進2桁のメモリーコード
            OP2_2 = item.SubItems(1).Text.Substring(3, 2)     'OP2_2とは16進2桁のメモリーコード
            AD_L2 = item.SubItems(1).Text.Substring(6, 2)     'AD_L2とは16進2桁のメモリーコード

        ElseIf item.SubItems(1).Text.Length = 5 Then

            OP1_2 = item.SubItems(1).Text.Substring(0, 2)     'OP1_2とは16進2桁のメモリーコード
            OP2_2 = item.SubItems(1).Text.Substring(3, 2)     'OP2_2とは16進2桁のメモリーコード

        ElseIf item.SubItems(1).Text.Length = 2 Then

            OP1_2 = item.SubItems(1).Text       'OP1_2とは16進2桁のメモリーコード

        End If

        ' The group that the first byte falls in decides where the four-character target comes
        ' from. sf2 records that a target was found.
        If OP1_2 = "0C" OrElse _
           OP1_2 = "0E" OrElse _
           OP1_2 = "2C" OrElse _
           OP1_2 = "3F" OrElse _
           OP1_2 = "4C" OrElse _
           OP1_2 = "4E" OrElse _
           OP1_2 = "5F" OrElse _
           OP1_2 = "6C" OrElse _
           OP1_2 = "8C" OrElse _
           OP1_2 = "AC" OrElse _
           OP1_2 = "C5" OrElse _
           OP1_2 = "C9" OrElse _
           OP1_2 = "CC" OrElse _
           OP1_2 = "D5" OrElse _
           OP1_2 = "D6" OrElse _
           OP1_2 = "1F" OrElse _
           OP1_2 = "05" OrElse _
           OP1_2 = "25" OrElse _
           OP1_2 = "45" OrElse _
           OP1_2 = "65" OrElse _
           OP1_2 = "85" OrElse _
           OP1_2 = "A5" OrElse _
           OP1_2 = "E5" OrElse _
           OP1_2 = "15" OrElse _
           OP1_2 = "35" OrElse _
           OP1_2 = "55" OrElse _
           OP1_2 = "75" OrElse _
           OP1_2 = "95" OrElse _
           OP1_2 = "B5" OrElse _
           OP1_2 = "F5" OrElse _
           OP1_2 = "16" OrElse _
           OP1_2 = "36" OrElse _
           OP1_2 = "56" OrElse _
           OP1_2 = "76" OrElse _
           OP1_2 = "96" OrElse _
           OP1_2 = "B6" OrElse _
           OP1_2 = "F6" OrElse _
           OP1_2 = "1E" OrElse _
           OP1_2 = "E9" OrElse _
           OP1_2 = "5E" OrElse _
           OP1_2 = "EC" Then
            ' For this group the target is built from the row's own bytes, third byte first. For
            ' code text "0C 34 12", list_JP becomes "12" & "34" = "1234".
            list_JP = AD_L2 & OP2_2
            sf2 = True
        ElseIf OP1_2 = "10" OrElse _
           OP1_2 = "2F" OrElse _
           OP1_2 = "30" OrElse _
           OP1_2 = "50" OrElse _
           OP1_2 = "70" OrElse _
           OP1_2 = "90" OrElse _
           OP1_2 = "B0" OrElse _
           OP1_2 = "D0" OrElse _
           OP1_2 = "F0" OrElse _
           OP1_2 = "CA" OrElse _
           OP1_2 = "EA" OrElse _
           OP1_2 = "4F" OrElse _
           OP1_2 = "01" OrElse _
           OP1_2 = "11" OrElse _
           OP1_2 = "21" OrElse _
           OP1_2 = "31" OrElse _
           OP1_2 = "41" OrElse _
           OP1_2 = "51" OrElse _
           OP1_2 = "61" OrElse _
           OP1_2 = "71" OrElse _
           OP1_2 = "81" OrElse _
           OP1_2 = "91" OrElse _
           OP1_2 = "A1" OrElse _
           OP1_2 = "B1" OrElse _
           OP1_2 = "C1" OrElse _
           OP1_2 = "D1" OrElse _
           OP1_2 = "E1" OrElse _
           OP1_2 = "F1" Then
            ' For these values the target is copied from column 3 as the four characters at offset
            ' 1. The later groups read offsets 5, 10, 3 or 4, so column 3 must hold at least
            ' offset + 4 characters or Substring throws.
            list_JP = item.SubItems(3).Text.Substring(1, 4)
            sf2 = True
        ElseIf OP1_2 = "2E" OrElse OP1_2 = "6E" Then
            ' These two values read the four characters starting at offset 5 of column 3.
            list_JP = item.SubItems(3).Text.Substring(5, 4)
            sf2 = True
        ElseIf OP1_2 = "03" OrElse _
           OP1_2 = "13" OrElse _
           OP1_2 = "23" OrElse _
           OP1_2 = "33" OrElse _
           OP1_2 = "43" OrElse _
           OP1_2 = "53" OrElse _
           OP1_2 = "63" OrElse _
           OP1_2 = "73" OrElse _
           OP1_2 = "83" OrElse _
           OP1_2 = "93" OrElse _
           OP1_2 = "A3" OrElse _
           OP1_2 = "B3" OrElse _
           OP1_2 = "C3" OrElse _
           OP1_2 = "D3" OrElse _
           OP1_2 = "E3" OrElse _
           OP1_2 = "F3" Then
            ' This group reads the four characters starting at offset 10, the farthest into column
            ' 3 of any group.
            list_JP = item.SubItems(3).Text.Substring(10, 4)
            sf2 = True
        ElseIf OP1_2 = "FE" OrElse _
               OP1_2 = "0A" OrElse _
               OP1_2 = "4A" OrElse _
               OP1_2 = "8A" OrElse _
               OP1_2 = "AA" Then
            ' This group reads the four characters starting at offset 3 of column 3.
            list_JP = item.SubItems(3).Text.Substring(3, 4)
            sf2 = True
        ElseIf OP1_2 = "2A" OrElse OP1_2 = "6A" Then
            ' This group reads the four characters starting at offset 4 of column 3.
            list_JP = item.SubItems(3).Text.Substring(4, 4)
            sf2 = True

        End If

        ' The mark goes into history whether or not a target was found. The text box of the
        ' checked mark (M1, otherwise M2) shows the address. The current slot M_Cxy of the
        ' matching array gets the address in column 0 and "----" in column 1 as the no-target
        ' placeholder. MSG_No = list number × 10 + mark number picks which counter to advance at
        ' the end.
        If TabControl1.SelectedIndex = 0 Then
            If RadioButton_リスト1_マーキング1.Checked Then
                TextBox_リスト1_マーキング1.Text = list_ADD
                M_ADD11(M_C11, 0) = list_ADD
                M_ADD11(M_C11, 1) = "----"
                MSG_No = 11
            Else
                TextBox_リスト1_マーキング2.Text = list_ADD
                M_ADD12(M_C12, 0) = list_ADD
                M_ADD12(M_C12, 1) = "----"
                MSG_No = 12
            End If
        ElseIf TabControl1.SelectedIndex = 1 Then
            If RadioButton_リスト2_マーキング1.Checked Then
                TextBox_リスト2_マーキング1.Text = list_ADD
                M_ADD21(M_C21, 0) = list_ADD
                M_ADD21(M_C21, 1) = "----"
                MSG_No = 21
            Else
                TextBox_リスト2_マーキング2.Text = list_ADD
                M_ADD22(M_C22, 0) = list_ADD
                M_ADD22(M_C22, 1) = "----"
                MSG_No = 22
            End If
        ElseIf TabControl1.SelectedIndex = 2 Then
            If RadioButton_リスト3_マーキング1.Checked Then
                TextBox_リスト3_マーキング1.Text = list_ADD
                M_ADD31(M_C31, 0) = list_ADD
                M_ADD31(M_C31, 1) = "----"
                MSG_No = 31
            Else
                TextBox_リスト3_マーキング2.Text = list_ADD
                M_ADD32(M_C32, 0) = list_ADD
                M_ADD32(M_C32, 1) = "----"
                MSG_No = 32
            End If
        Else
            If RadioButton_リスト4_マーキング1.Checked Then
                TextBox_リスト4_マーキング1.Text = list_ADD
                M_ADD41(M_C41, 0) = list_ADD
                M_ADD41(M_C41, 1) = "----"
                MSG_No = 41
            Else
                TextBox_リスト4_マーキング2.Text = list_ADD
                M_ADD42(M_C42, 0) = list_ADD
                M_ADD42(M_C42, 1) = "----"
                MSG_No = 42
            End If
        End If

        ' Column 1 of the slot just written is overwritten with the target only when a byte group
        ' matched.
        If sf2 = True Then

            If TabControl1.SelectedIndex = 0 Then
                If RadioButton_リスト1_マーキング1.Checked Then
                    M_ADD11(M_C11, 1) = list_JP
                Else
                    M_ADD12(M_C12, 1) = list_JP
                End If
            ElseIf TabControl1.SelectedIndex = 1 Then
                If RadioButton_リスト2_マーキング1.Checked Then
                    M_ADD21(M_C21, 1) = list_JP
                Else
                    M_ADD22(M_C22, 1) = list_JP
                End If
            ElseIf TabControl1.SelectedIndex = 2 Then
                If RadioButton_リスト3_マーキング1.Checked Then
                    M_ADD31(M_C31, 1) = list_JP
                Else
                    M_ADD32(M_C32, 1) = list_JP
                End If
            Else
                If RadioButton_リスト4_マーキング1.Checked Then
                    M_ADD41(M_C41, 1) = list_JP
                Else
                    M_ADD42(M_C42, 1) = list_JP
                End If
            End If

            ' With isPrefixSearch True and subitems excluded, this returns the first row from
            ' index 0 whose address text begins with list_JP, so a longer address starting with
            ' the target also matches. A hit clears リスト切替 and scrolls to, selects and focuses that
            ' row in the clicked list.
            Dim itemA As System.Windows.Forms.ListViewItem = _
                list.FindItemWithText(list_JP, False, 0, True)
            If Not (itemA Is Nothing) Then
                リスト切替 = False
                list.TopItem = itemA
                list.TopItem = itemA
                list.TopItem = itemA
                itemA.Selected = True
                list.Select()
            End If

            ' When the clicked list has no match, each other non-empty list is tried in order 1 to
            ' 4 by loading list, list_lbl, TAB_No and MSG1 and then calling リストジャンプ. リスト切替 is
            ' rechecked before each try, so a call that clears it stops the later ones. Afterwards
            ' list may point to a different list than the one clicked.
            If MSG2 <> 1 Then
                list = ListView_リスト1_アセンブラ表示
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

            ' List 4 is tried last, so if リストジャンプ clears リスト切替 on an earlier list, this one is
            ' skipped.
            If MSG2 <> 4 Then
                list = ListView_リスト4_アセンブラ表示
                If リスト切替 = True AndAlso list.Items.Count <> 0 Then
                    list_lbl = Label_リストからリスト4
                    TAB_No = 3
                    MSG1 = 4
                    リストジャンプ()
                End If
            End If

        End If

        ' The counter advances only after its slot is filled, so it points at the next free slot
        ' and the entry shown in the text box sits at M_Cxy - 1. Slots 0 to 99 are written. On
        ' reaching 100 the user is warned and only the newest mark is kept.
        If MSG_No = 11 Then
            M_C11 = M_C11 + 1
            If M_C11 = 100 Then
                MsgBox("「リスト1」の「メモリー(M1)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                ' The text box holds the address just stored at slot 99. Copying it to slot 0 with
                ' the counter at 1 means the next back press jumps to it and then clears the box.
                M_ADD11(0, 0) = TextBox_リスト1_マーキング1.Text
                M_C11 = 1
            End If
        ElseIf MSG_No = 12 Then
            M_C12 = M_C12 + 1
            If M_C12 = 100 Then
                MsgBox("「リスト1」の「メモリー(M2)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                M_ADD12(0, 0) = TextBox_リスト1_マーキング2.Text
                M_C12 = 1
            End If
        ElseIf MSG_No = 21 Then
            M_C21 = M_C21 + 1
            If M_C21 = 100 Then
                MsgBox("「リスト2」の「メモリー(M1)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                M_ADD21(0, 0) = TextBox_リスト2_マーキング1.Text
                M_C21 = 1
            End If
        ElseIf MSG_No = 22 Then
            M_C22 = M_C22 + 1
            If M_C22 = 100 Then
                MsgBox("「リスト2」の「メモリー(M2)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                M_ADD22(0, 0) = TextBox_リスト2_マーキング2.Text
                M_C22 = 1
            End If
        ElseIf MSG_No = 31 Then
            M_C31 = M_C31 + 1
            If M_C31 = 100 Then
                MsgBox("「リスト3」の「メモリー(M1)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                M_ADD31(0, 0) = TextBox_リスト3_マーキング1.Text
                M_C31 = 1
            End If
        ElseIf MSG_No = 32 Then
            M_C32 = M_C32 + 1
            If M_C32 = 100 Then
                MsgBox("「リスト3」の「メモリー(M2)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                M_ADD32(0, 0) = TextBox_リスト3_マーキング2.Text
                M_C32 = 1
            End If
        ElseIf MSG_No = 41 Then
            M_C41 = M_C41 + 1
            If M_C41 = 100 Then
                MsgBox("「リスト4」の「メモリー(M1)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                M_ADD41(0, 0) = TextBox_リスト4_マーキング1.Text
                M_C41 = 1
            End If
        Else
            ' Any MSG_No not matched above, in practice 42, advances the list 4 M2 counter.
            M_C42 = M_C42 + 1
            If M_C42 = 100 Then
                MsgBox("「リスト4」の「メモリー(M2)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                M_ADD42(0, 0) = TextBox_リスト4_マーキング2.Text
                M_C42 = 1
            End If
        End If

    End Sub

    ''' <summary>
    ''' Back step for list 1 M1. Trace with entries A, B, C in slots 0 to 2 and M_C11 = 3: the first
    ''' press jumps to C and shows B (M_C11 = 2). The next jumps to B and shows A (1), the next
    ''' jumps to A and clears the box (0), and a further press does nothing.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト1_マーキング戻る1.Click
        ' An empty box means the history is used up, so no search is made.
        If TextBox_リスト1_マーキング1.Text <> "" Then
            ' Same prefix search as the double-click handler, run on list 1 only. It matches the
            ' stored address, not the column 1 target.
            Dim itemA As System.Windows.Forms.ListViewItem = _
    Me.ListView_リスト1_アセンブラ表示.FindItemWithText(TextBox_リスト1_マーキング1.Text, False, 0, True)
            If Not (itemA Is Nothing) Then
                ListView_リスト1_アセンブラ表示.TopItem = itemA
                ListView_リスト1_アセンブラ表示.TopItem = itemA
                ListView_リスト1_アセンブラ表示.TopItem = itemA
                itemA.Selected = True
                ListView_リスト1_アセンブラ表示.Select()
            End If
        End If

        ' Slot M_C11 - 2 is the entry before the one just jumped to, because the shown entry sits
        ' at M_C11 - 1.
        If M_C11 >= 2 Then
            TextBox_リスト1_マーキング1.Text = M_ADD11(M_C11 - 2, 0)
            M_C11 = M_C11 - 1
        ElseIf M_C11 = 1 Then
            TextBox_リスト1_マーキング1.Text = ""
            M_C11 = 0
        End If
    End Sub
    ''' <summary>
    ''' Same back step for list 1 M2, driven by M_ADD12 and M_C12.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト1_マーキング戻る2.Click
        If TextBox_リスト1_マーキング2.Text <> "" Then
            Dim itemA As System.Windows.Forms.ListViewItem = _
    Me.ListView_リスト1_アセンブラ表示.FindItemWithText(TextBox_リスト1_マーキング2.Text, False, 0, True)
            If Not (itemA Is Nothing) Then
                ListView_リスト1_アセンブラ表示.TopItem = itemA
                ListView_リスト1_アセンブラ表示.TopItem = itemA
                ListView_リスト1_アセンブラ表示.TopItem = itemA
                itemA.Selected = True
                ListView_リスト1_アセンブラ表示.Select()
            End If
        End If

        ' Slot M_C12 - 2 holds the entry before the one shown; at 1 the box is cleared and the
        ' counter reaches 0.
        If M_C12 >= 2 Then
            TextBox_リスト1_マーキング2.Text = M_ADD12(M_C12 - 2, 0)
            M_C12 = M_C12 - 1
        ElseIf M_C12 = 1 Then
            TextBox_リスト1_マーキング2.Text = ""
            M_C12 = 0
        End If
    End Sub

    ''' <summary>
    ''' Same back step for list 2 M1, driven by M_ADD21 and M_C21.
    ''' </summary>
    Private Sub Button_リスト2_マーキング戻る1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト2_マーキング戻る1.Click
        If TextBox_リスト2_マーキング1.Text <> "" Then
            Dim itemA As System.Windows.Forms.ListViewItem = _
    Me.ListView_リスト2_アセンブラ表示.FindItemWithText(TextBox_リスト2_マーキング1.Text, False, 0, True)
            If Not (itemA Is Nothing) Then
                ListView_リスト2_アセンブラ表示.TopItem = itemA
                ListView_リスト2_アセンブラ表示.TopItem = itemA
                ListView_リスト2_アセンブラ表示.TopItem = itemA
                itemA.Selected = True
                ListView_リスト2_アセンブラ表示.Select()
            End If
        End If

        If M_C21 >= 2 Then
            TextBox_リスト2_マーキング1.Text = M_ADD21(M_C21 - 2, 0)
            M_C21 = M_C21 - 1
        ElseIf M_C21 = 1 Then
            TextBox_リスト2_マーキング1.Text = ""
            M_C21 = 0
        End If
    End Sub
    ''' <summary>
    ''' Same back step for list 2 M2, driven by M_ADD22 and M_C22.
    ''' </summary>
    Private Sub Button_リスト2_マーキング戻る2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト2_マーキング戻る2.Click
        If TextBox_リスト2_マーキング2.Text <> "" Then
            Dim itemA As System.Windows.Forms.ListViewItem = _
    Me.ListView_リスト2_アセンブラ表示.FindItemWithText(TextBox_リスト2_マーキング2.Text, False, 0, True)
            If Not (itemA Is Nothing) Then
                ListView_リスト2_アセンブラ表示.TopItem = itemA
                ListView_リスト2_アセンブラ表示.TopItem = itemA
                ListView_リスト2_アセンブラ表示.TopItem = itemA
                itemA.Selected = True
                ListView_リスト2_アセンブラ表示.Select()
            End If
        End If

        If M_C22 >= 2 Then
            TextBox_リスト2_マーキング2.Text = M_ADD22(M_C22 - 2, 0)
            M_C22 = M_C22 - 1
        ElseIf M_C22 = 1 Then
            TextBox_リスト2_マーキング2.Text = ""
            M_C22 = 0
        End If
    End Sub

    ''' <summary>
    ''' Same back step for list 3 M1, driven by M_ADD31 and M_C31.
    ''' </summary>
    Private Sub Button_リスト3_マーキング戻る1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト3_マーキング戻る1.Click
        If TextBox_リスト3_マーキング1.Text <> "" Then
            Dim itemA As System.Windows.Forms.ListViewItem = _
    Me.ListView_リスト3_アセンブラ表示.FindItemWithText(TextBox_リスト3_マーキング1.Text, False, 0, True)
            If Not (itemA Is Nothing) Then
                ListView_リスト3_アセンブラ表示.TopItem = itemA
                ListView_リスト3_アセンブラ表示.TopItem = itemA
                ListView_リスト3_アセンブラ表示.TopItem = itemA
                itemA.Selected = True
                ListView_リスト3_アセンブラ表示.Select()
            End If
        End If

        If M_C31 >= 2 Then
            TextBox_リスト3_マーキング1.Text = M_ADD31(M_C31 - 2, 0)
            M_C31 = M_C31 - 1
        ElseIf M_C31 = 1 Then
            TextBox_リスト3_マーキング1.Text = ""
            M_C31 = 0
        End If
    End Sub
    ''' <summary>
    ''' Same back step for list 3 M2, driven by M_ADD32 and M_C32.
    ''' </summary>
    Private Sub Button_リスト3_マーキング戻る2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト3_マーキング戻る2.Click
        If TextBox_リスト3_マーキング2.Text <> "" Then
            Dim itemA As System.Windows.Forms.ListViewItem = _
    Me.ListView_リスト3_アセンブラ表示.FindItemWithText(TextBox_リスト3_マーキング2.Text, False, 0, True)
            If Not (itemA Is Nothing) Then
                ListView_リスト3_アセンブラ表示.TopItem = itemA
                ListView_リスト3_アセンブラ表示.TopItem = itemA
                ListView_リスト3_アセンブラ表示.TopItem = itemA
                itemA.Selected = True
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
    ''' Same back step for list 4 M1, driven by M_ADD41 and M_C41.
    ''' </summary>
    Private Sub Button_リスト4_マーキング戻る1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト4_マーキング戻る1.Click
        If TextBox_リスト4_マーキング1.Text <> "" Then
            Dim itemA As System.Windows.Forms.ListViewItem = _
    Me.ListView_リスト4_アセンブラ表示.FindItemWithText(TextBox_リスト4_マーキング1.Text, False, 0, True)
            If Not (itemA Is Nothing) Then
                ListView_リスト4_アセンブラ表示.TopItem = itemA
                ListView_リスト4_アセンブラ表示.TopItem = itemA
                ListView_リスト4_アセンブラ表示.TopItem = itemA
                itemA.Selected = True
                ListView_リスト4_アセンブラ表示.Select()
            End If
        End If

        ' At 0 neither branch runs, so pressing again with an empty box leaves both the box and
        ' the counter unchanged.
        If M_C41 >= 2 Then
            TextBox_リスト4_マーキング1.Text = M_ADD41(M_C41 - 2, 0)
            M_C41 = M_C41 - 1
        ElseIf M_C41 = 1 Then
            TextBox_リスト4_マーキング1.Text = ""
            M_C41 = 0
        End If
    End Sub

End Class
