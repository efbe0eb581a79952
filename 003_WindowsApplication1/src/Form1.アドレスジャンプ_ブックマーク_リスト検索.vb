' Drives address navigation across four disassembly ListViews: jump boxes, a step-back history for
' list 4, per-list bookmark combo boxes, and scans of SPC_MAP_ROM for CALL, JMP and branch
' instructions whose target equals the selected row's address. Every jump finds a row by prefix
' match on its first column with FindItemWithText and scrolls it to the top by assigning TopItem.
' The shared bookmark handlers turn the sender's control name into a number 1–4 with テキストボタンNo取得,
' which leaves it in TEXTBUTTON_No for the caller to index BM_TEXT, BM_COMB, ADDR_TEXT and リスト.
' Scan hits go into ListView_ROMアドレス検索. Double-clicking a hit stores its address in list_JP and
' calls リストオール検索, which tries the current tab first and then the other lists through リストジャンプ.
' These two methods pass state through the fields list, リスト切替, TAB_No, MSG1 and MSG2.
Partial Public Class Form1
    Inherits Form

    'リスト4アドレスマーキング 戻る
    Private Sub Button_リスト4_マーキング戻る2_Click(sender As System.Object, e As System.EventArgs) Handles Button_リスト4_マーキング戻る2.Click
        ' The jump uses the address already in the box, and the history update below runs
        ' afterwards, so the box then holds the address the next click will go back to.
        If TextBox_リスト4_マーキング2.Text <> "" Then
            ' The arguments mean no subitem search, start at row 0 and prefix match, so the first
            ' row whose address column starts with the text is found; the result is Nothing when
            ' no row matches.
            Dim lvItem As ListViewItem = ListView_リスト4_アセンブラ表示.FindItemWithText(TextBox_リスト4_マーキング2.Text, False, 0, True)
            If lvItem IsNot Nothing Then
                With ListView_リスト4_アセンブラ表示
                    .TopItem = lvItem 'ここで一旦選択項目をリストの一番上に
                    .TopItem = lvItem 'その後、再度移動することで目的の行を一番上に持ってくる
                    .TopItem = lvItem
                    ' Selecting the row and focusing the ListView makes the highlight visible,
                    ' unlike the plain jump boxes below, which only scroll.
                    lvItem.Selected = True
                    .Select()
                End With
            End If
        End If
        ' M_C42 counts the marks stored in M_ADD42, with the newest at M_C42 - 1; stepping back
        ' loads the entry before it and shrinks the count. Example: with M_C42 = 3 the box gets
        ' M_ADD42(1, 0) and M_C42 becomes 2.
        If M_C42 >= 2 Then
            TextBox_リスト4_マーキング2.Text = M_ADD42(M_C42 - 2, 0)
            M_C42 = M_C42 - 1
        ElseIf M_C42 = 1 Then
            ' When one mark remains there is nothing earlier, so the box is emptied and the count
            ' reset to 0; with a count of 0 nothing changes.
            TextBox_リスト4_マーキング2.Text = ""
            M_C42 = 0
        End If
    End Sub

    'リスト1アドレス移動
    Private Sub searchBox_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox_リスト1_アドレスジャンプ.TextChanged, Button_リスト1_アドレスジャンプ.Click
        ' Wired to both TextChanged and the button's Click, so the list scrolls on every keystroke
        ' as well as on demand; an empty box is ignored, and text with no matching row leaves the
        ' view unchanged.
        If TextBox_リスト1_アドレスジャンプ.Text <> "" Then
            ' Prefix search: typing "12" scrolls to the first address beginning with 12, and each
            ' further digit narrows the match.
            Dim lvItem As ListViewItem = ListView_リスト1_アセンブラ表示.FindItemWithText(TextBox_リスト1_アドレスジャンプ.Text, False, 0, True)
            If lvItem IsNot Nothing Then
                With ListView_リスト1_アセンブラ表示
                    ' Only scrolls; the row is not selected, and focus stays in the text box so
                    ' typing can continue.
                    .TopItem = lvItem
                    .TopItem = lvItem
                    .TopItem = lvItem
                End With
            End If
        End If
    End Sub

    'リスト2アドレス移動
    Private Sub TextBox_リスト2_アドレスジャンプ_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox_リスト2_アドレスジャンプ.TextChanged, Button_リスト2_アドレスジャンプ.Click
        ' Same behaviour as the list 1 jump, run against list 2's ListView.
        If TextBox_リスト2_アドレスジャンプ.Text <> "" Then
            Dim lvItem As ListViewItem = ListView_リスト2_アセンブラ表示.FindItemWithText(TextBox_リスト2_アドレスジャンプ.Text, False, 0, True)
            If lvItem IsNot Nothing Then
                With ListView_リスト2_アセンブラ表示
                    .TopItem = lvItem
                    .TopItem = lvItem
                    .TopItem = lvItem
                End With
            End If
        End If
    End Sub

    'リスト3アドレス移動
    Private Sub TextBox_リスト3_アドレスジャンプ_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox_リスト3_アドレスジャンプ.TextChanged, Button_リスト3_アドレスジャンプ.Click
        ' Same behaviour as the list 1 jump, run against list 3's ListView.
        If TextBox_リスト3_アドレスジャンプ.Text <> "" Then
            Dim lvItem As ListViewItem = ListView_リスト3_アセンブラ表示.FindItemWithText(TextBox_リスト3_アドレスジャンプ.Text, False, 0, True)
            If lvItem IsNot Nothing Then
                With ListView_リスト3_アセンブラ表示
                    .TopItem = lvItem
                    .TopItem = lvItem
                    .TopItem = lvItem
                End With
            End If
        End If
    End Sub

    'リスト4アドレス移動
    Private Sub TextBox_リスト4_アドレスジャンプ_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox_リスト4_アドレスジャンプ.TextChanged, Button_リスト4_アドレスジャンプ.Click
        ' Same behaviour as the list 1 jump, run against list 4's ListView.
        If TextBox_リスト4_アドレスジャンプ.Text <> "" Then
            Dim lvItem As ListViewItem = ListView_リスト4_アセンブラ表示.FindItemWithText(TextBox_リスト4_アドレスジャンプ.Text, False, 0, True)
            If lvItem IsNot Nothing Then
                With ListView_リスト4_アセンブラ表示
                    .TopItem = lvItem
                    .TopItem = lvItem
                    .TopItem = lvItem
                End With
            End If
        End If
    End Sub

    'リスト1、リスト2、リスト3、リスト4 アドレスジャンプテキストボックスのクリア
    Private Sub Button_リスト_アドレス消去_Click(sender As System.Object, e As System.EventArgs) Handles Button_リスト1_アドレスクリア.Click, Button_リスト2_アドレスクリア.Click, Button_リスト3_アドレスクリア.Click, Button_リスト4_アドレスクリア.Click
        ' The sender's Name is mapped to 1–4, and the result is read from the TEXTBUTTON_No field,
        ' not from the return value.
        Dim BUTTONNAME As Button = CType(sender, Button)
        テキストボタンNo取得(BUTTONNAME.Name)
        ' ADDR_TEXT is indexed directly by the 1-based number from the lookup.
        ADDR_TEXT(TEXTBUTTON_No).Text = ""
    End Sub

    ''' <summary>
    ''' Maps a control name to a number, where the trailing digit of each listed name decides the
    ''' result: every name ending in 1 gives 1, and so on up to 4. A name not listed leaves
    ''' TEXTBUTTON_No at whatever the previous call set.
    ''' </summary>
    Function テキストボタンNo取得(ByVal テキストボタン名 As String)
        Select Case テキストボタン名
            Case "Button_BM1", "Button_CL_BM1", "Button_JP_BM1", "TextBox_BM1", _
                   "Button_TCL_BM1", "Button_リスト1_アドレスクリア"
                TEXTBUTTON_No = 1
            Case "Button_BM2", "Button_CL_BM2", "Button_JP_BM2", "TextBox_BM2", _
                    "Button_TCL_BM2", "Button_リスト2_アドレスクリア"
                TEXTBUTTON_No = 2
            Case "Button_BM3", "Button_CL_BM3", "Button_JP_BM3", "TextBox_BM3", _
                    "Button_TCL_BM3", "Button_リスト3_アドレスクリア"
                TEXTBUTTON_No = 3
            Case "Button_BM4", "Button_CL_BM4", "Button_JP_BM4", "TextBox_BM4", _
                    "Button_TCL_BM4", "Button_リスト4_アドレスクリア"
                TEXTBUTTON_No = 4
        End Select
        ' Callers in this file discard the return value and read TEXTBUTTON_No instead, so the
        ' field assignment is what matters.
        Return TEXTBUTTON_No
    End Function

    Private Sub Button_BM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_BM1.Click, Button_BM2.Click, Button_BM3.Click, Button_BM4.Click
        Dim BUTTONNAME As Button = CType(sender, Button)
        テキストボタンNo取得(BUTTONNAME.Name)
        ' PadLeft pads only on the left and never truncates: "3A" becomes "003A", while "12345"
        ' stays five characters. It runs before the empty check, but the padded value of an empty
        ' box is never used.
        Dim BM_TEXTADD As String = BM_TEXT(TEXTBUTTON_No).Text.PadLeft(4, "0") 'テキストボックスに入力されている文字列を４桁にする
        If (BM_TEXT(TEXTBUTTON_No).Text = "") Then
            Exit Sub
        End If
        ' Duplicates are not checked, so the same address can appear more than once; the newly
        ' added entry is then selected.
        BM_COMB(TEXTBUTTON_No).Items.Add(BM_TEXTADD)
        BM_COMB(TEXTBUTTON_No).SelectedIndex = BM_COMB(TEXTBUTTON_No).Items.Count - 1
    End Sub

    'ブックマーク テキストクリア・全消し
    Private Sub Button_TCL_BM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_TCL_BM1.Click, Button_TCL_BM2.Click, Button_TCL_BM3.Click, Button_TCL_BM4.Click
        Dim BUTTONNAME As Button = CType(sender, Button)
        テキストボタンNo取得(BUTTONNAME.Name)
        ' Clears only the bookmark text box; the entries in the combo box stay.
        BM_TEXT(TEXTBUTTON_No).Text = ""
    End Sub

    'ブックマーク 選択項目消去
    Private Sub Button_CL_BM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_CL_BM1.Click, Button_CL_BM2.Click, Button_CL_BM3.Click, Button_CL_BM4.Click
        Dim BUTTONNAME As Button = CType(sender, Button)
        テキストボタンNo取得(BUTTONNAME.Name)
        ' With no entries or nothing selected, there is no valid index to remove, so the click
        ' does nothing.
        If BM_COMB(TEXTBUTTON_No).Items.Count = 0 OrElse BM_COMB(TEXTBUTTON_No).SelectedIndex < 0 Then
            Exit Sub
        End If
        BM_COMB(TEXTBUTTON_No).Items.RemoveAt(BM_COMB(TEXTBUTTON_No).SelectedIndex)
    End Sub

    'ブックマーク ジャンプ
    Private Sub Button_JP_BM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_JP_BM1.Click, Button_JP_BM2.Click, Button_JP_BM3.Click, Button_JP_BM4.Click
        ' The jump goes to リスト(n - 1), so リスト is zero-based while BM_COMB is indexed 1–4; bookmark
        ' set n targets the ListView at index n - 1.
        Dim BUTTONNAME As Button = CType(sender, Button)
        テキストボタンNo取得(BUTTONNAME.Name)
        ブックマークJP(リスト(TEXTBUTTON_No - 1), BM_COMB(TEXTBUTTON_No).SelectedItem)
    End Sub

    'ブックマーク ジャンプ メソッド
    Sub ブックマークJP(ByVal リスト As ListView, ByVal アドレス As String)
        ' Uses the same prefix search as the jump boxes, so a stored address padded to four digits
        ' matches the first row whose address starts with it.
        Dim lvItem As ListViewItem = リスト.FindItemWithText(アドレス, False, 0, True)
        ' An address not present in the list is ignored without a message.
        If lvItem IsNot Nothing Then
            With リスト
                .TopItem = lvItem
                .TopItem = lvItem
                .TopItem = lvItem
            End With
        End If
    End Sub

    'ブックマーク 追加
    Private Sub ToolStripMenuItem_BM_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem_BM.Click
        リスト判定()
        ' リスト判定 runs first and sets リスト表示; when it is False the menu does nothing, and otherwise
        ' list and its first selected row supply the address.
        If リスト表示 = False Then
            Exit Sub
        End If
        Dim lvItem As New ListViewItem
        ' SelectedItems(0) is the first selected row; the New ListViewItem above is replaced at
        ' once.
        lvItem = list.SelectedItems(0)
        ' The bookmark goes to the combo box of the visible tab: tab 0 to ComboBox_BM1 through tab
        ' 2 to ComboBox_BM3, and any other index to ComboBox_BM4. The row's Text is stored as is,
        ' without padding.
        If TabControl1.SelectedIndex = 0 Then
            ComboBox_BM1.Items.Add(lvItem.Text)
            ComboBox_BM1.SelectedIndex = ComboBox_BM1.Items.Count - 1 'セレクト項目は、最後に追加されたものになる
        ElseIf TabControl1.SelectedIndex = 1 Then
            ComboBox_BM2.Items.Add(lvItem.Text)
            ComboBox_BM2.SelectedIndex = ComboBox_BM2.Items.Count - 1 'セレクト項目は、最後に追加されたものになる
        ElseIf TabControl1.SelectedIndex = 2 Then
            ComboBox_BM3.Items.Add(lvItem.Text)
            ComboBox_BM3.SelectedIndex = ComboBox_BM3.Items.Count - 1 'セレクト項目は、最後に追加されたものになる
        Else
            ComboBox_BM4.Items.Add(lvItem.Text)
            ComboBox_BM4.SelectedIndex = ComboBox_BM4.Items.Count - 1 'セレクト項目は、最後に追加されたものになる
        End If
    End Sub

    'ROM検索ダブルクリック
    Private Sub ListView_リスト2_検索_DoubleClick(sender As System.Object, e As System.EventArgs) Handles ListView_ROMアドレス検索.DoubleClick
        ' An empty result list gives nothing to act on, so the double-click returns.
        If ListView_ROMアドレス検索.Items.Count = 0 Then
            Exit Sub
        End If
        リスト切替 = True
        ' リスト切替 was raised just above; リストオール検索 and リストジャンプ clear it once a list holds the
        ' address, and later lists are tried only while it stays True.
        Dim lvItem As New ListViewItem
        lvItem = ListView_ROMアドレス検索.SelectedItems(0)
        ' A row whose text is "なし" carries no address, so it is skipped.
        If lvItem.Text = "なし" Then
            Exit Sub
        End If

        ' The first column holds the ROM index as six hex digits, and Substring(2, 4) keeps the
        ' last four. For example, "00ABCD" gives "ABCD", which becomes the address searched for in
        ' each list.
        list_JP = lvItem.SubItems(0).Text.Substring(2, 4)

        リストオール検索()
    End Sub

    'リスト移動
    Sub リストオール検索()
        ' Each branch checks the current tab's list first. Only when that finds no match does it
        ' offer the other three lists, in ascending order, skipping empty ones.
        If TabControl1.SelectedIndex = 0 Then '現在がリスト1表示なら
            '===============リスト1========================
            If ListView_リスト1_アセンブラ表示.Items.Count <> 0 Then
                list = ListView_リスト1_アセンブラ表示
                ' Prefix match on list_JP as in the jump boxes; a hit clears リスト切替, so none of the
                ' fallbacks below run.
                Dim lvItem As ListViewItem = list.FindItemWithText(list_JP, False, 0, True)
                If lvItem IsNot Nothing Then
                    リスト切替 = False
                    With list
                        .TopItem = lvItem
                        .TopItem = lvItem
                        .TopItem = lvItem
                        lvItem.Selected = True
                        .Select()
                    End With
                End If
            End If
            '==　リスト2 =========================================
            If リスト切替 Then '元のリストになかった場合（検索中フラグがたっている場合
                ' list is a shared field that リストジャンプ searches, so it must be set before the call.
                ' TAB_No is the tab to switch to and MSG1 the list number shown in the prompt.
                ' MSG2 = 0 skips the label update.
                list = ListView_リスト2_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 1
                    MSG1 = 2
                    MSG2 = 0
                    リストジャンプ()
                End If
            End If
            '=====リスト3 ========================================
            If リスト切替 Then '元のリストになかった場合（検索中フラグがたっている場合
                list = ListView_リスト3_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 2
                    MSG1 = 3
                    MSG2 = 0
                    リストジャンプ()
                End If
            End If
            '=====リスト4 ========================================
            If リスト切替 Then '元のリストになかった場合（検索中フラグがたっている場合
                list = ListView_リスト4_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 3
                    MSG1 = 4
                    MSG2 = 0
                    リストジャンプ()
                End If
            End If
        ElseIf TabControl1.SelectedIndex = 1 Then
            '===============リスト2========================
            If ListView_リスト2_アセンブラ表示.Items.Count <> 0 Then
                ' Same sequence with list 2 searched first; the fallbacks are lists 1, 3 and 4.
                list = ListView_リスト2_アセンブラ表示
                Dim lvItem As ListViewItem = list.FindItemWithText(list_JP, False, 0, True)
                If lvItem IsNot Nothing Then
                    リスト切替 = False
                    With list
                        .TopItem = lvItem
                        .TopItem = lvItem
                        .TopItem = lvItem
                        lvItem.Selected = True
                        .Select()
                    End With
                End If
            End If
            '==　リスト1 =========================================
            If リスト切替 Then '元のリストになかった場合（検索中フラグがたっている場合
                list = ListView_リスト1_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 0
                    MSG1 = 1
                    MSG2 = 0
                    リストジャンプ()
                End If
            End If
            '=====リスト3 ========================================
            If リスト切替 Then '元のリストになかった場合（検索中フラグがたっている場合
                list = ListView_リスト3_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 2
                    MSG1 = 3
                    MSG2 = 0
                    リストジャンプ()
                End If
            End If
            '=====リスト4 ========================================
            If リスト切替 Then '元のリストになかった場合（検索中フラグがたっている場合
                list = ListView_リスト4_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 3
                    MSG1 = 4
                    MSG2 = 0
                    リストジャンプ()
                End If
            End If
        ElseIf TabControl1.SelectedIndex = 2 Then
            '===============リスト3========================
            If ListView_リスト3_アセンブラ表示.Items.Count <> 0 Then
                ' Same sequence with list 3 searched first; the fallbacks are lists 1, 2 and 4.
                list = ListView_リスト3_アセンブラ表示
                Dim lvItem As ListViewItem = list.FindItemWithText(list_JP, False, 0, True)
                If lvItem IsNot Nothing Then
                    リスト切替 = False
                    With list
                        .TopItem = lvItem
                        .TopItem = lvItem
                        .TopItem = lvItem
                        lvItem.Selected = True
                        .Select()
                    End With
                End If
            End If
            '==　リスト1 =========================================
            If リスト切替 Then '元のリストになかった場合（検索中フラグがたっている場合
                list = ListView_リスト1_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 0
                    MSG1 = 1
                    MSG2 = 0
                    リストジャンプ()
                End If
            End If
            '=====リスト2 ========================================
            If リスト切替 Then '元のリストになかった場合（検索中フラグがたっている場合
                list = ListView_リスト2_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 1
                    MSG1 = 2
                    MSG2 = 0
                    リストジャンプ()
                End If
            End If
            '=====リスト4 ========================================
            If リスト切替 Then '元のリストになかった場合（検索中フラグがたっている場合
                list = ListView_リスト4_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 3
                    MSG1 = 4
                    MSG2 = 0
                    リストジャンプ()
                End If
            End If
        ElseIf TabControl1.SelectedIndex = 3 Then
            '===============リスト4========================
            If ListView_リスト4_アセンブラ表示.Items.Count <> 0 Then
                ' Same sequence with list 4 searched first; the fallbacks are lists 1, 2 and 3.
                list = ListView_リスト4_アセンブラ表示
                Dim lvItem As ListViewItem = list.FindItemWithText(list_JP, False, 0, True)
                If lvItem IsNot Nothing Then
                    リスト切替 = False
                    With list
                        .TopItem = lvItem
                        .TopItem = lvItem
                        .TopItem = lvItem
                        lvItem.Selected = True
                        .Select()
                    End With
                End If
            End If
            '==　リスト1 =========================================
            If リスト切替 Then '元のリストになかった場合（検索中フラグがたっている場合
                list = ListView_リスト1_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 0
                    MSG1 = 1
                    MSG2 = 0
                    リストジャンプ()
                End If
            End If
            '=====リスト2 ========================================
            If リスト切替 Then '元のリストになかった場合（検索中フラグがたっている場合
                list = ListView_リスト2_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 1
                    MSG1 = 2
                    MSG2 = 0
                    リストジャンプ()
                End If
            End If
            '=====リスト3 ========================================
            If リスト切替 Then '元のリストになかった場合（検索中フラグがたっている場合
                list = ListView_リスト3_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 2
                    MSG1 = 3
                    MSG2 = 0
                    リストジャンプ()
                End If
            End If
        End If
    End Sub

    'リスト移動
    Sub リストジャンプ()
        ' Searches the list field set by the caller. Finding the address clears リスト切替 whatever the
        ' user answers, so choosing No still stops the caller from offering later lists.
        Dim lvItem As ListViewItem = list.FindItemWithText(list_JP, False, 0, True)
        If lvItem IsNot Nothing Then
            リスト切替 = False
            ' The prompt names list MSG1 and the address list_JP; MsgBox returns 6 for Yes and 7
            ' for No.
            Dim result As Integer = MsgBox("リスト" & MSG1 & "にジャンプ先の「$" & list_JP & "」があります。" + vbCr + "リスト" & MSG1 & "に切り替えますか？", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "リスト切替")
            If (result = 6) Then ' YESの場合（6）
                ' The tab switches first, so the target ListView is visible before it is scrolled,
                ' selected and focused.
                TabControl1.SelectedIndex = TAB_No
                With list
                    .TopItem = lvItem
                    .TopItem = lvItem
                    .TopItem = lvItem
                    lvItem.Selected = True
                    .Select()
                End With
                ' With MSG2 = 0, as every call in this file sets it, the label is left unchanged.
                ' A positive MSG2 writes list number MSG2, list_ADD and list_JP into list_lbl.
                If MSG2 > 0 Then
                    list_lbl.Text = "リスト" & MSG2 & "(" & list_ADD & ") → " & list_JP
                End If
            Else ' NO の場合(7) デフォルトは「はい」
                'キャンセル
            End If
        End If
    End Sub

    '各リストマーキングクリア
    Private Sub Buttonリスト1_マーキングクリア1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonリスト1_マーキングクリア1.Click
        クリア_メモリ11()
    End Sub

    '=======================================================================
    Private Sub Buttonリスト1_マーキングクリア2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonリスト1_マーキングクリア2.Click
        クリア_メモリ12()
    End Sub
    '=======================================================================
    Private Sub Buttonリスト2_マーキングクリア1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonリスト2_マーキングクリア1.Click
        クリア_メモリ21()
    End Sub
    '=======================================================================
    Private Sub Buttonリスト2_マーキングクリア2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonリスト2_マーキングクリア2.Click
        クリア_メモリ22()
    End Sub
    '=======================================================================
    Private Sub Buttonリスト3_マーキングクリア1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonリスト3_マーキングクリア1.Click
        クリア_メモリ31()
    End Sub
    '=======================================================================
    Private Sub Buttonリスト3_マーキングクリア2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonリスト3_マーキングクリア2.Click
        クリア_メモリ32()
    End Sub
    '=======================================================================
    Private Sub Buttonリスト4_マーキングクリア1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonリスト4_マーキングクリア1.Click
        クリア_メモリ41()
    End Sub
    '=======================================================================
    Private Sub Buttonリスト4_マーキングクリア2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonリスト4_マーキングクリア2.Click
        クリア_メモリ42()
    End Sub

    'JSR検索
    Private Sub ToolStripMenuItem_JSR_1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem_JSR_1.Click
        ' The three menu items add 0, 1 or 2 to the selected row's address, so the search can
        ' target the row itself or either of the next two bytes.
        offset = 0
        JSR検索()
    End Sub
    Private Sub ToolStripMenuItem_JSR_2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem_JSR_2.Click
        offset = 1
        JSR検索()
    End Sub
    Private Sub ToolStripMenuItem_JSR_3_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem_JSR_3.Click
        offset = 2
        JSR検索()
    End Sub
    Sub JSR検索()
        リスト判定()
        If リスト表示 = False Then
            Exit Sub
        End If
        Dim index, アドレスH, アドレスL, Hexadd As Integer
        Dim HEXSTR As String
        Dim FOUNDFLG As Boolean
        Dim RESULT(1) As String

        Dim lvItem As New ListViewItem
        lvItem = list.SelectedItems(0)

        ' The first column is parsed as hex; for example, row "1234" with offset 1 gives 4661,
        ' which is &H1235.
        Hexadd = Convert.ToInt32(lvItem.Text, 16) + offset '10進数に変換（あとで16進に戻すが）

        ' A target above $FFFF cannot be matched by the two operand bytes compared below, so it is
        ' refused with a message.
        If Hexadd > 65535 Then
            MsgBox("$FFFF以上は検索できません。", MsgBoxStyle.Exclamation, "CALL元検索")
            Exit Sub
        End If


        ' Padding to four digits lets the two Substring calls split the high and low bytes: $0012
        ' becomes "0012", giving low &H12 and high &H00.
        HEXSTR = Hex(Hexadd).PadLeft(4, "0") '16進数に変換
        アドレスL = Convert.ToInt32(HEXSTR.Substring(2, 2), 16) '下位アドレス
        アドレスH = Convert.ToInt32(HEXSTR.Substring(0, 2), 16) '上位アドレス
        FOUNDFLG = False

        検索毎クリア()

        '検索
        For index = 0 To SPC_MAP_ROM.Length - 3
            ' &H3F is the opcode the result text labels CALL. A match needs the next two bytes to
            ' hold the target with the low byte first, e.g. 3F 34 12 for $1234, and the loop ends
            ' at Length - 3 so index + 2 stays inside the array.
            If SPC_MAP_ROM(index) = &H3F Then
                If (SPC_MAP_ROM(index + 1) = アドレスL) AndAlso (SPC_MAP_ROM(index + 2) = アドレスH) Then
                    FOUNDFLG = True
                    ' The ROM index is recorded as six hex digits; the double-click handler later
                    ' reads the last four back as the jump address.
                    RESULT(0) = Hex(index).PadLeft(6, "0") '6桁にして
                    RESULT(1) = "CALL " & "$" & HEXSTR
                    ListView_ROMアドレス検索.Items.Add(New ListViewItem(RESULT))
                End If
            End If
        Next

        ' 検索毎クリア ran before the scan. 検索ボタン is called only when at least one row was added;
        ' otherwise a message names the address.
        If FOUNDFLG = True Then
            検索ボタン()
        Else
            MsgBox("「$" & HEXSTR & "」のCALL元はありません。", MsgBoxStyle.Exclamation, "CALL元検索")
        End If
    End Sub

    'JMP検索
    Private Sub ToolStripMenuItem_JMP_1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem_JMP_1.Click
        ' Uses the same offset convention as the CALL search.
        offset = 0
        JMP検索()
    End Sub
    Private Sub ToolStripMenuItem_JMP_2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem_JMP_2.Click
        offset = 1
        JMP検索()
    End Sub
    Private Sub ToolStripMenuItem_JMP_3_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem_JMP_3.Click
        offset = 2
        JMP検索()
    End Sub
    Sub JMP検索()
        リスト判定()
        If リスト表示 = False Then
            Exit Sub
        End If
        Dim index, アドレスH, アドレスL, Hexadd As Integer
        Dim HEXSTR As String
        Dim FOUNDFLG As Boolean
        Dim RESULT(1) As String

        Dim lvItem As New ListViewItem
        lvItem = list.SelectedItems(0)

        Hexadd = Convert.ToInt32(lvItem.Text, 16) + offset '10進数に変換（あとで16進に戻すが）

        If Hexadd > 65535 Then
            MsgBox("$FFFF以上は検索できません。", MsgBoxStyle.Exclamation, "JMP元検索")
            Exit Sub
        End If

        HEXSTR = Hex(Hexadd).PadLeft(4, "0") '16進数に変換
        アドレスL = Convert.ToInt32(HEXSTR.Substring(2, 2), 16) '下位アドレス
        アドレスH = Convert.ToInt32(HEXSTR.Substring(0, 2), 16) '上位アドレス
        FOUNDFLG = False

        検索毎クリア()

        '検索
        For index = 0 To SPC_MAP_ROM.Length - 3
            ' Same scan as the CALL search, but on &H5F, which the result text labels JMP, with
            ' the same low-byte-first operand check.
            If SPC_MAP_ROM(index) = &H5F Then
                If (SPC_MAP_ROM(index + 1) = アドレスL) AndAlso (SPC_MAP_ROM(index + 2) = アドレスH) Then
                    FOUNDFLG = True
                    RESULT(0) = Hex(index).PadLeft(6, "0") '6桁にして
                    RESULT(1) = "JMP " & "$" & HEXSTR
                    ListView_ROMアドレス検索.Items.Add(New ListViewItem(RESULT))
                End If
            End If
        Next

        If FOUNDFLG = True Then
            検索ボタン()
        Else
            MsgBox("「$" & HEXSTR & "」のJMP元はありません。", MsgBoxStyle.Exclamation, "JMP元検索")
        End If
    End Sub

    '分岐検索
    Private Sub ToolStripMenuItem_分岐_1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem_分岐_1.Click
        ' Uses the same offset convention as the CALL search.
        offset = 0
        分岐検索()
    End Sub
    Private Sub ToolStripMenuItem_分岐_2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem_分岐_2.Click
        offset = 1
        分岐検索()
    End Sub
    Private Sub ToolStripMenuItem_分岐_3_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem_分岐_3.Click
        offset = 2
        分岐検索()
    End Sub
    Sub 分岐検索()
        ' Any exception inside, for example from parsing the row text, ends the search with the
        ' ERR50 message.
        Try
            リスト判定()
            If リスト表示 = False Then
                Exit Sub
            End If
            Dim index, アドレスH, アドレスL, Hexadd, SUB_AJ, NEW_V1 As Integer
            Dim HEXSTR As String
            Dim FOUNDFLG As Boolean
            Dim RESULT(1) As String

            Dim lvItem As New ListViewItem
            lvItem = list.SelectedItems(0)

            アドレスL = ROMアドレス_リスト別(TabControl1.SelectedIndex)
            アドレスH = 開始アドレス_リスト別(TabControl1.SelectedIndex)

            ' The row's first column is parsed as hex and the offset added, exactly as in the CALL
            ' search.
            Hexadd = Convert.ToInt32(lvItem.Text, 16) + offset
            If Hexadd > 65535 Then
                MsgBox("$FFFF以上は検索できません。", MsgBoxStyle.Exclamation, "分岐元検索")
                Exit Sub
            End If

            ' HEXSTR is used only for the result text and messages; the branch match below
            ' compares with Hexadd.
            HEXSTR = Hex(Hexadd).PadLeft(4, "0") '16進数に変換

            SUB_AJ = Hexadd - アドレスH
            NEW_V1 = アドレスL + SUB_AJ

            FOUNDFLG = False

            検索毎クリア()

            '検索
            For index = 0 To SPC_MAP_ROM.Length - 2
                '第一オペコード
                If (SPC_MAP_ROM(index) = &H10) OrElse (SPC_MAP_ROM(index) = &H2F) OrElse _
                (SPC_MAP_ROM(index) = &H30) OrElse (SPC_MAP_ROM(index) = &H50) OrElse _
                (SPC_MAP_ROM(index) = &H70) OrElse (SPC_MAP_ROM(index) = &H90) OrElse _
                (SPC_MAP_ROM(index) = &HB0) OrElse (SPC_MAP_ROM(index) = &HD0) OrElse (SPC_MAP_ROM(index) = &HF0) OrElse _
                (SPC_MAP_ROM(index) = &HFE) Then
                    ' For the first group of opcodes, the byte after the opcode is a signed
                    ' displacement from the end of a two-byte instruction, and the target is
                    ' compared with the ROM index itself. A value d of 128 or more counts as
                    ' negative: index - (255 - d) + 1 equals index + 2 + (d - 256). Example: at
                    ' index &H100, d = &HFE gives &H100 and d = &H05 gives &H107.
                    If ((SPC_MAP_ROM(index + 1) >= 128) AndAlso ((index - (255 - SPC_MAP_ROM(index + 1))) + 1) = Hexadd) OrElse _
                    ((SPC_MAP_ROM(index + 1) < 128) AndAlso ((index + SPC_MAP_ROM(index + 1) + 2)) = Hexadd) Then
                        FOUNDFLG = True
                        RESULT(0) = Hex(index).PadLeft(6, "0") '6桁にして
                        RESULT(1) = "分岐:" & HEXSTR
                        ListView_ROMアドレス検索.Items.Add(New ListViewItem(RESULT))
                    End If
                End If
                '第二オペコード
                If (SPC_MAP_ROM(index) = &H2E) OrElse (SPC_MAP_ROM(index) = &H6E) OrElse (SPC_MAP_ROM(index) = &HDE) OrElse _
                (SPC_MAP_ROM(index) = &H3) OrElse (SPC_MAP_ROM(index) = &H13) OrElse _
                (SPC_MAP_ROM(index) = &H23) OrElse (SPC_MAP_ROM(index) = &H33) OrElse _
                (SPC_MAP_ROM(index) = &H43) OrElse (SPC_MAP_ROM(index) = &H53) OrElse _
                (SPC_MAP_ROM(index) = &H63) OrElse (SPC_MAP_ROM(index) = &H73) OrElse _
                (SPC_MAP_ROM(index) = &H83) OrElse (SPC_MAP_ROM(index) = &H93) OrElse _
                (SPC_MAP_ROM(index) = &HA3) OrElse (SPC_MAP_ROM(index) = &HB3) OrElse _
                (SPC_MAP_ROM(index) = &HC3) OrElse (SPC_MAP_ROM(index) = &HD3) OrElse _
                (SPC_MAP_ROM(index) = &HE3) OrElse (SPC_MAP_ROM(index) = &HF3) Then
                    ' For the second group, the displacement is the third byte and the instruction
                    ' is three bytes long, so the target is index + 3 plus the signed value.
                    ' Example: at index &H200, d = &HFD gives 512 - 2 + 2 = &H200, and d = &H10
                    ' gives &H213.
                    If ((SPC_MAP_ROM(index + 2) >= 128) AndAlso ((index - (255 - SPC_MAP_ROM(index + 2))) + 2) = Hexadd) OrElse _
                    ((SPC_MAP_ROM(index + 2) < 128) AndAlso ((index + SPC_MAP_ROM(index + 2) + 3)) = Hexadd) Then
                        FOUNDFLG = True
                        RESULT(0) = Hex(index).PadLeft(6, "0") '6桁にして
                        RESULT(1) = "分岐:" & HEXSTR
                        ListView_ROMアドレス検索.Items.Add(New ListViewItem(RESULT))
                    End If
                End If
            Next

            ' Results from both opcode groups share one list, and a single hit is enough to call
            ' 検索ボタン.
            If FOUNDFLG = True Then
                検索ボタン()
            Else
                MsgBox("「$" & HEXSTR & "」の分岐元はありません。", MsgBoxStyle.Exclamation, "分岐元検索")
            End If

        Catch ex As Exception
            MsgBox("エラーが発生したため現在の作業を中止します。[ERR50]", MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub

    'リスト内検索メニュー
    Private Sub TSMenuItem_リスト内検索_Click(sender As System.Object, e As System.EventArgs) Handles TSM_リスト内検索.Click
        リスト内検索.Show()
    End Sub

    '逆アセ再変換
    Private Sub ToolStripMenuItem_再逆アセ1_Click(sender As System.Object, e As System.EventArgs)
        逆アセ再表示(1)
    End Sub
    Private Sub ToolStripMenuItem_再逆アセ2_Click(sender As System.Object, e As System.EventArgs)
        逆アセ再表示(2)
    End Sub

End Class
