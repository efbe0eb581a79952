' Keeps four bookmark combo boxes of addresses for four disassembly list views, jumps between
' those lists to an address, and scans the ROM byte array ArDataPCE for instructions that reach an
' address chosen in a list. The handlers share form fields rather than parameters: TEXTBUTTON_No
' holds the bookmark slot, list holds the list view being worked on, list_JP holds the address
' text to find, and リスト切替 stays True while no list has yet matched. A caller must set list,
' list_JP, TAB_No, MSG1 and MSG2 before リストジャンプ runs, and リスト判定 is called before list or リスト表示 is
' read. Each search writes rows of a six-digit ROM offset plus a label into ListView_ROMアドレス検索,
' and double-clicking such a row turns the offset back into a list address and runs リストオール検索.
Option Explicit On
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps a control name to its bookmark slot 1 to 4 by storing it in the shared field
    ''' TEXTBUTTON_No. The handlers below ignore the return value and read the field instead.
    ''' </summary>
    Public Function テキストボタンNo取得(ByVal テキストボタン名 As String)
        Select Case テキストボタン名
            ' Each Case groups the six controls of one slot: the add, remove, jump and text-clear
            ' buttons, the text box, and the list address-clear button.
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
        ' A name that matches no Case leaves the field alone, so the slot from the previous call
        ' is returned.
        Return TEXTBUTTON_No
    End Function

    ''' <summary>
    ''' Adds the text of the slot's text box as a new entry in that slot's combo box. BM_TEXT and
    ''' BM_COMB are indexed by slot number 1 to 4.
    ''' </summary>
    Private Sub Button_BM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles Button_BM1.Click, Button_BM2.Click, Button_BM3.Click, Button_BM4.Click

        Dim BM_btn As Button = CType(sender, Button)
        テキストボタンNo取得(BM_btn.Name)

        Dim BM_名称 As String = BM_TEXT(TEXTBUTTON_No).Text
        ' Empty text is ignored. Duplicates are not checked, so the same address can be added
        ' twice.
        If BM_名称 = "" Then
        Else
            BM_COMB(TEXTBUTTON_No).Items.Add(BM_名称)
            ' Count - 1 selects the last entry. In an unsorted combo box, that is the entry just
            ' added.
            BM_COMB(TEXTBUTTON_No).SelectedIndex = BM_COMB(TEXTBUTTON_No).Items.Count - 1
        End If
    End Sub

    ''' <summary>
    ''' Clears only the slot's text box. The entries already in the combo box stay.
    ''' </summary>
    Private Sub Button_TCL_BM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles Button_TCL_BM1.Click, Button_TCL_BM2.Click, Button_TCL_BM3.Click, Button_TCL_BM4.Click

        Dim CL_btn As Button = CType(sender, Button)
        テキストボタンNo取得(CL_btn.Name)

        BM_TEXT(TEXTBUTTON_No).Text = ""
    End Sub

    ''' <summary>
    ''' Removes the selected entry from the slot's combo box.
    ''' </summary>
    Private Sub Button_CL_BM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles Button_CL_BM2.Click, Button_CL_BM3.Click, Button_CL_BM4.Click, Button_CL_BM1.Click

        Dim CL_btn As Button = CType(sender, Button)
        テキストボタンNo取得(CL_btn.Name)

        ' SelectedIndex is -1 when nothing is selected, and RemoveAt would reject that index, so
        ' the removal is guarded.
        If BM_COMB(TEXTBUTTON_No).Items.Count <> 0 AndAlso BM_COMB(TEXTBUTTON_No).SelectedIndex >= 0 Then
            BM_COMB(TEXTBUTTON_No).Items.RemoveAt(BM_COMB(TEXTBUTTON_No).SelectedIndex)
        End If

    End Sub

    ''' <summary>
    ''' Scrolls the slot's list view to the selected bookmark. リスト is zero-based, so slot 1 uses
    ''' リスト(0).
    ''' </summary>
    Private Sub Button_JP_BM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles Button_JP_BM1.Click, Button_JP_BM2.Click, Button_JP_BM3.Click, Button_JP_BM4.Click

        Dim JP_btn As Button = CType(sender, Button)
        テキストボタンNo取得(JP_btn.Name)

        ブックマークJP(リスト(TEXTBUTTON_No - 1), CStr(BM_COMB(TEXTBUTTON_No).SelectedItem))
    End Sub

    ''' <summary>
    ''' Finds the first row, from index 0, whose first-column text starts with アドレス, and makes it
    ''' the top visible row. Because the search matches a prefix, "12" finds a row "1234" if no
    ''' earlier row also starts with "12".
    ''' </summary>
    Public Sub ブックマークJP(ByVal リスト As ListView, ByVal アドレス As String)

        Dim item As ListViewItem = リスト.FindItemWithText(アドレス, False, 0, True)
        ' When no row matches, nothing happens and no message is shown.
        If item Is Nothing Then
        Else
            リスト.TopItem = item
            リスト.TopItem = item
            リスト.TopItem = item
        End If

    End Sub

    ''' <summary>
    ''' Bookmarks the first-column text of the selected row in the list that リスト判定 sets up. The text
    ''' goes into the combo box of the current tab.
    ''' </summary>
    Private Sub ToolStripMenuItem_BM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles ToolStripMenuItem_BM.Click

        リスト判定()

        ' リスト表示 is set by リスト判定. When it is False, the click does nothing.
        If リスト表示 = False Then
        Else
            Dim item As New ListViewItem
            ' When several rows are selected, only the first is bookmarked.
            item = list.SelectedItems(0)

            ' Tab indexes 0, 1 and 2 map to combo boxes 1, 2 and 3. Any other index goes to
            ' ComboBox_BM4.
            If TabControl1.SelectedIndex = 0 Then
                ComboBox_BM1.Items.Add(item.Text)
                ComboBox_BM1.SelectedIndex = ComboBox_BM1.Items.Count - 1
            ElseIf TabControl1.SelectedIndex = 1 Then
                ComboBox_BM2.Items.Add(item.Text)
                ComboBox_BM2.SelectedIndex = ComboBox_BM2.Items.Count - 1
            ElseIf TabControl1.SelectedIndex = 2 Then
                ComboBox_BM3.Items.Add(item.Text)
                ComboBox_BM3.SelectedIndex = ComboBox_BM3.Items.Count - 1
            Else
                ComboBox_BM4.Items.Add(item.Text)
                ComboBox_BM4.SelectedIndex = ComboBox_BM4.Items.Count - 1
            End If
        End If

    End Sub

    ''' <summary>
    ''' Handles a double-click on a search result row. It reads the ROM offset from the row,
    ''' converts it to an address within whichever list covers that offset, stores the result in
    ''' list_JP, and calls リストオール検索.
    ''' </summary>
    Private Sub ListView_リスト2_検索_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles ListView_ROMアドレス検索.DoubleClick

        ' An empty result list exits before リスト切替 is set.
        If ListView_ROMアドレス検索.Items.Count = 0 Then Exit Sub

        リスト切替 = True

        ' リスト切替 was set True just above, so リストオール検索 keeps trying the other lists until one of
        ' them matches.
        Dim item As New ListViewItem
        item = ListView_ROMアドレス検索.SelectedItems(0)

        ' A row whose text is exactly "なし" is skipped.
        If item.Text = "なし" Then Exit Sub

        ' The address each list starts at, for lists 1 to 4 in indexes 0 to 3.
        Dim リスト1_開始アドレス As Integer = 開始アドレス_リスト別(0)
        Dim リスト2_開始アドレス As Integer = 開始アドレス_リスト別(1)
        Dim リスト3_開始アドレス As Integer = 開始アドレス_リスト別(2)
        Dim リスト4_開始アドレス As Integer = 開始アドレス_リスト別(3)

        ' The ROM offset where each list's data begins, in the same index order.
        Dim リスト1_ROMアドレス As Integer = ROMアドレス_リスト別(0)
        Dim リスト2_ROMアドレス As Integer = ROMアドレス_リスト別(1)
        Dim リスト3_ROMアドレス As Integer = ROMアドレス_リスト別(2)
        Dim リスト4_ROMアドレス As Integer = ROMアドレス_リスト別(3)

        Dim ADD_No As String = item.Text.Substring(2, 4)
        ' The searches write the offset as six hex digits, and this takes the five digits after
        ' the first. For example, "01A2B3" becomes "1A2B3".
        Dim ADD_NoJP As String = item.Text.Substring(1, 5)

        ' Each value is the distance of the ROM offset from a list's ROM start. A negative value,
        ' or one past the list's size, means the offset is outside that list.
        Dim リスト1ADD As Integer = Convert.ToInt32(ADD_NoJP, 16) - リスト1_ROMアドレス
        Dim リスト2ADD As Integer = Convert.ToInt32(ADD_NoJP, 16) - リスト2_ROMアドレス
        Dim リスト3ADD As Integer = Convert.ToInt32(ADD_NoJP, 16) - リスト3_ROMアドレス
        Dim リスト4ADD As Integer = Convert.ToInt32(ADD_NoJP, 16) - リスト4_ROMアドレス

        Dim リスト1_JP_ADD As String
        Dim リスト2_JP_ADD As String
        Dim リスト3_JP_ADD As String
        Dim リスト4_JP_ADD As String

        ' リストタイプ chooses the layout: type 1 is one list of &H8000 bytes, type 2 is four lists of
        ' &H2000 bytes, and type 3 is two lists of &H4000 bytes. Any other value leaves list_JP as
        ' it was, and the search below still runs with it.
        If リストタイプ = 1 Then
            ' An offset outside list 1's range exits with no message.
            If 0 <= リスト1ADD AndAlso リスト1ADD < &H8000 Then
                リスト1_JP_ADD = Conversion.Hex(リスト1_開始アドレス + リスト1ADD)
                リスト1_JP_ADD = リスト1_JP_ADD.PadLeft(4, "0"c)
                ' list_JP becomes the list address in uppercase hex, padded to at least four
                ' digits. It is used later as prefix search text.
                list_JP = CStr(リスト1_JP_ADD)
            Else
                Exit Sub
            End If
        ElseIf リストタイプ = 2 Then
            ' Lists are tried from 1 to 4, and the first range that holds the offset wins. For
            ' example, with list 2's ROM start at &H2000 and start address &H4000, offset &H2100
            ' fails list 1 (&H2100 is not below &H2000), gives &H100 for list 2, and sets list_JP
            ' to "4100".
            If 0 <= リスト1ADD AndAlso リスト1ADD < &H2000 Then
                リスト1_JP_ADD = Conversion.Hex(リスト1_開始アドレス + リスト1ADD)
                リスト1_JP_ADD = リスト1_JP_ADD.PadLeft(4, "0"c)
                list_JP = CStr(リスト1_JP_ADD)
            ElseIf 0 <= リスト2ADD AndAlso リスト2ADD < &H2000 Then
                リスト2_JP_ADD = Conversion.Hex(リスト2_開始アドレス + リスト2ADD)
                リスト2_JP_ADD = リスト2_JP_ADD.PadLeft(4, "0"c)
                list_JP = CStr(リスト2_JP_ADD)
            ElseIf 0 <= リスト3ADD AndAlso リスト3ADD < &H2000 Then
                リスト3_JP_ADD = Conversion.Hex(リスト3_開始アドレス + リスト3ADD)
                リスト3_JP_ADD = リスト3_JP_ADD.PadLeft(4, "0"c)
                list_JP = CStr(リスト3_JP_ADD)
            ElseIf 0 <= リスト4ADD AndAlso リスト4ADD < &H2000 Then
                リスト4_JP_ADD = Conversion.Hex(リスト4_開始アドレス + リスト4ADD)
                リスト4_JP_ADD = リスト4_JP_ADD.PadLeft(4, "0"c)
                list_JP = CStr(リスト4_JP_ADD)
            Else
                ' An offset outside all four ranges exits with no message.
                Exit Sub
            End If
        ElseIf リストタイプ = 3 Then
            If 0 <= リスト1ADD AndAlso リスト1ADD < &H4000 Then
                リスト1_JP_ADD = Conversion.Hex(リスト1_開始アドレス + リスト1ADD)
                リスト1_JP_ADD = リスト1_JP_ADD.PadLeft(4, "0"c)
                list_JP = CStr(リスト1_JP_ADD)
            ElseIf 0 <= リスト2ADD AndAlso リスト2ADD < &H4000 Then
                リスト2_JP_ADD = Conversion.Hex(リスト2_開始アドレス + リスト2ADD)
                リスト2_JP_ADD = リスト2_JP_ADD.PadLeft(4, "0"c)
                list_JP = CStr(リスト2_JP_ADD)
            Else
                ' With two lists, an offset outside both ranges also exits silently.
                Exit Sub
            End If
        End If

        リストオール検索()

    End Sub

    ''' <summary>
    ''' Looks for list_JP in the current tab's list first, then selects and scrolls to the match. If
    ''' it is not found, each other non-empty list is handed to リストジャンプ in a fixed order. A match in
    ''' any list clears リスト切替, which stops the lists after it.
    ''' </summary>
    Public Sub リストオール検索()

        ' On tab 0 the order is list 1, then lists 2, 3 and 4.
        If TabControl1.SelectedIndex = 0 Then

            'List1からList4の順に検索してください
            If ListView_リスト1_アセンブラ表示.Items.Count <> 0 Then
                ' list is a shared field. リストジャンプ reads it, so it is reassigned before each call.
                list = ListView_リスト1_アセンブラ表示

                ' Matches a prefix of the first-column text, starting from row 0.
                Dim item As ListViewItem = list.FindItemWithText(list_JP, False, 0, True)
                If item Is Nothing Then
                Else
                    リスト切替 = False
                    ' Selects the match and gives the list focus, so the selection is visible.
                    list.Items(item.Index).Selected = True
                    list.Select()
                    Dim Linetop As Integer = item.Index
                    ' Scrolling to the last row first means the next step moves the view upward.
                    ' For example, with 1000 rows and a match at 980, 959 < 980, so the last 40
                    ' rows are shown. A match at 500 becomes the top row instead.
                    list.EnsureVisible(list.Items.Count - 1)
                    If (list.Items.Count - 41) < Linetop Then
                        list.EnsureVisible(list.Items.Count - 40)
                    Else
                        list.TopItem = item
                        list.TopItem = item
                        list.TopItem = item
                    End If
                End If

            End If

            ' This runs only while no list has matched yet, and an empty list is skipped.
            If リスト切替 Then
                list = ListView_リスト2_アセンブラ表示
                If list.Items.Count <> 0 Then
                    ' TAB_No is the tab to switch to, and MSG1 is the list number shown in the
                    ' prompt. MSG2 "0" keeps リストジャンプ from updating list_lbl.
                    TAB_No = 1
                    MSG1 = CStr(2)
                    MSG2 = CStr(0)
                    リストジャンプ()
                End If
            End If

            If リスト切替 Then
                list = ListView_リスト3_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 2
                    MSG1 = CStr(3)
                    MSG2 = CStr(0)
                    リストジャンプ()
                End If
            End If

            If リスト切替 Then
                list = ListView_リスト4_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 3
                    MSG1 = CStr(4)
                    MSG2 = CStr(0)
                    リストジャンプ()
                    ' List 4 is the last candidate for tab 0, so the method ends here either way.
                    Exit Sub
                End If
            End If

        ElseIf TabControl1.SelectedIndex = 1 Then

            ' On tab 1 the order is list 2, then lists 1, 3 and 4.
            If ListView_リスト2_アセンブラ表示.Items.Count <> 0 Then
                list = ListView_リスト2_アセンブラ表示
                Dim item As ListViewItem = list.FindItemWithText(list_JP, False, 0, True)
                If item Is Nothing Then
                Else
                    リスト切替 = False
                    list.Items(item.Index).Selected = True
                    list.Select()
                    Dim Linetop As Integer = item.Index
                    list.EnsureVisible(list.Items.Count - 1)
                    If (list.Items.Count - 41) < Linetop Then
                        list.EnsureVisible(list.Items.Count - 40)
                    Else
                        list.TopItem = item
                        list.TopItem = item
                        list.TopItem = item
                    End If
                End If
            End If


            If リスト切替 Then
                list = ListView_リスト1_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 0
                    MSG1 = CStr(1)
                    MSG2 = CStr(0)
                    リストジャンプ()
                End If
            End If

            If リスト切替 Then
                list = ListView_リスト3_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 2
                    MSG1 = CStr(3)
                    MSG2 = CStr(0)
                    リストジャンプ()
                End If
            End If

            If リスト切替 Then
                list = ListView_リスト4_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 3
                    MSG1 = CStr(4)
                    MSG2 = CStr(0)
                    リストジャンプ()
                    Exit Sub
                End If
            End If

        ElseIf TabControl1.SelectedIndex = 2 Then

            ' On tab 2 the order is list 3, then lists 1, 2 and 4.
            If ListView_リスト3_アセンブラ表示.Items.Count <> 0 Then
                list = ListView_リスト3_アセンブラ表示
                Dim item As ListViewItem = list.FindItemWithText(list_JP, False, 0, True)
                If item Is Nothing Then
                Else
                    リスト切替 = False
                    list.Items(item.Index).Selected = True
                    list.Select()
                    Dim Linetop As Integer = item.Index
                    list.EnsureVisible(list.Items.Count - 1)
                    If (list.Items.Count - 41) < Linetop Then
                        list.EnsureVisible(list.Items.Count - 40)
                    Else
                        list.TopItem = item
                        list.TopItem = item
                        list.TopItem = item
                    End If
                End If
            End If

            If リスト切替 Then
                list = ListView_リスト1_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 0
                    MSG1 = CStr(1)
                    MSG2 = CStr(0)
                    リストジャンプ()
                End If
            End If

            If リスト切替 Then
                list = ListView_リスト2_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 1
                    MSG1 = CStr(2)
                    MSG2 = CStr(0)
                    リストジャンプ()
                End If
            End If

            If リスト切替 Then
                list = ListView_リスト4_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 3
                    MSG1 = CStr(4)
                    MSG2 = CStr(0)
                    リストジャンプ()
                    Exit Sub
                End If
            End If

        ElseIf TabControl1.SelectedIndex = 3 Then

            ' On tab 3 the order is list 4, then lists 1, 2 and 3.
            If ListView_リスト4_アセンブラ表示.Items.Count <> 0 Then
                list = ListView_リスト4_アセンブラ表示
                Dim item As ListViewItem = list.FindItemWithText(list_JP, False, 0, True)
                If item Is Nothing Then
                Else
                    リスト切替 = False
                    list.Items(item.Index).Selected = True
                    list.Select()
                    Dim Linetop As Integer = item.Index
                    list.EnsureVisible(list.Items.Count - 1)
                    If (list.Items.Count - 41) < Linetop Then
                        list.EnsureVisible(list.Items.Count - 40)
                    Else
                        list.TopItem = item
                        list.TopItem = item
                        list.TopItem = item
                    End If
                End If
            End If

            If リスト切替 Then
                list = ListView_リスト1_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 0
                    MSG1 = CStr(1)
                    MSG2 = CStr(0)
                    リストジャンプ()
                End If
            End If

            If リスト切替 Then
                list = ListView_リスト2_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 1
                    MSG1 = CStr(2)
                    MSG2 = CStr(0)
                    リストジャンプ()
                End If
            End If

            If リスト切替 Then
                list = ListView_リスト3_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 2
                    MSG1 = CStr(3)
                    MSG2 = CStr(0)
                    リストジャンプ()
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Searches the shared list for list_JP. On a match it asks the user whether to switch to that
    ''' list, and on Yes it selects and scrolls to the row there.
    ''' </summary>
    Public Sub リストジャンプ()

        Dim item As ListViewItem = list.FindItemWithText(list_JP, False, 0, True)
        If item Is Nothing Then
        Else
            リスト切替 = False

            ' Chr(13) breaks the prompt into two lines.
            Dim result As MsgBoxResult = MsgBox("リスト" + MSG1 + "にジャンプ先の「$" + _
                           list_JP + "」があります。" + Chr(13) + "リスト" + MSG1 + "に切り替えますか？", _
                           MsgBoxStyle.Question + MsgBoxStyle.YesNo, "リスト切替")
            ' リスト切替 is already False here, so answering No also stops the lists that follow in
            ' リストオール検索.
            If result = MsgBoxResult.Yes Then

                ' The tab is switched before selecting, so the target list is the one on screen.
                TabControl1.SelectedIndex = TAB_No

                list.Items(item.Index).Selected = True
                list.Select()
                Dim Linetop As Integer = item.Index
                list.EnsureVisible(list.Items.Count - 1)
                If (list.Items.Count - 41) < Linetop Then
                    ' Math.Max keeps the index at 0 or above when the list has fewer than 40 rows.
                    list.EnsureVisible(Math.Max(0, list.Items.Count - 40))
                Else
                    list.TopItem = item
                    list.TopItem = item
                    list.TopItem = item
                End If
                ' MSG2 is read as a number, and only a positive list number updates list_lbl.
                ' Every call in this file passes "0".
                If CDbl(MSG2) > 0 Then
                    list_lbl.Text = "リスト" + MSG2 + "(" + list_ADD + ")" + " → " + list_JP
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' The four CALL menu items set offset to 0 through 3. That offset is added to the selected
    ''' row's address, so the search can target an address a few bytes into the row.
    ''' </summary>
    Private Sub ToolStripMenuItem_JSR_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles ToolStripMenuItem_JSR_1.Click

        offset = 0
        JSR検索()
    End Sub

    Private Sub ToolStripMenuItem_JSR_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles ToolStripMenuItem_JSR_2.Click

        offset = 1
        JSR検索()
    End Sub

    Private Sub ToolStripMenuItem_JSR_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles ToolStripMenuItem_JSR_3.Click

        offset = 2
        JSR検索()
    End Sub

    Private Sub ToolStripMenuItem_JSR_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles ToolStripMenuItem_JSR_4.Click

        offset = 3
        JSR検索()
    End Sub

    ''' <summary>
    ''' Scans all of ArDataPCE for any of nine byte values followed by the target address, low byte
    ''' first and then high byte. Each hit is added to ListView_ROMアドレス検索 as the ROM offset plus
    ''' "CALL:" and the address.
    ''' </summary>
    Public Sub JSR検索()
        リスト判定()

        If リスト表示 = False Then
        Else
            Dim item As New ListViewItem
            item = list.SelectedItems(0)
            ' The row's first column is read as a hex address.
            Dim 開始アドレス As String = item.Text
            Dim 検索アドレス As Integer = Convert.ToInt32(開始アドレス, 16) + offset

            ' Only 16-bit targets can be searched. For example, row "FFFE" with offset 3 gives
            ' &H10001, which shows the message.
            If &HFFFF < 検索アドレス Then
                MsgBox("$FFFF以上は検索できません。", MsgBoxStyle.Exclamation, "CALL元検索")
                Exit Sub
            End If

            ' For &H1234 the padded text is "1234", so L is &H34 and H is &H12.
            Dim 検索アドレスJ As String = (Conversion.Hex(検索アドレス)).PadLeft(4, "0"c)
            Dim 検索アドレスL As Integer = Convert.ToInt32(検索アドレスJ.Substring(2, 2), 16)
            Dim 検索アドレスH As Integer = Convert.ToInt32(検索アドレスJ.Substring(0, 2), 16)
            Dim i As Integer

            Dim 結果発見 As Boolean = False
            検索毎クリア()
            ' Stopping at Length - 3 keeps i + 2 inside the array. An array shorter than three
            ' bytes is not scanned.
            For i = 0 To ArDataPCE.Length - 3
                If ArDataPCE(i) = &HC4 OrElse ArDataPCE(i) = &HCC OrElse ArDataPCE(i) = &HCD OrElse _
                   ArDataPCE(i) = &HD4 OrElse ArDataPCE(i) = &HDC OrElse ArDataPCE(i) = &HE4 OrElse _
                   ArDataPCE(i) = &HEC OrElse ArDataPCE(i) = &HF4 OrElse ArDataPCE(i) = &HFC Then
                    If ArDataPCE(i + 1) = 検索アドレスL AndAlso ArDataPCE(i + 2) = 検索アドレスH Then
                        結果発見 = True
                        ' The six-digit padded offset is the format the double-click handler reads
                        ' back with Substring(1, 5).
                        Dim str() As String = {Conversion.Hex(i).PadLeft(6, "0"c), "CALL:" + 検索アドレスJ}
                        ListView_ROMアドレス検索.Items.Add(New ListViewItem(str))
                    End If
                End If
            Next

            ' With no hit, a message is shown instead, and the result list is left as it was after
            ' the clear.
            If 結果発見 Then
                検索ボタン()
            Else
                MsgBox("「$" + 検索アドレスJ + "」のCALL元はありません。", MsgBoxStyle.Exclamation, "CALL元検索")
            End If

        End If
    End Sub

    ''' <summary>
    ''' The four JP menu items set offset to 0 through 3, as the CALL items do.
    ''' </summary>
    Private Sub ToolStripMenuItem_JMP_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles ToolStripMenuItem_JMP_1.Click

        offset = 0
        JMP検索()
    End Sub

    Private Sub ToolStripMenuItem_JMP_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles ToolStripMenuItem_JMP_2.Click

        offset = 1
        JMP検索()
    End Sub

    Private Sub ToolStripMenuItem_JMP_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles ToolStripMenuItem_JMP_3.Click

        offset = 2
        JMP検索()
    End Sub

    Private Sub ToolStripMenuItem_JMP_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles ToolStripMenuItem_JMP_4.Click

        offset = 3
        JMP検索()
    End Sub

    ''' <summary>
    ''' Works like JSR検索 but matches a different set of nine byte values, labels hits "JP:", and
    ''' uses JP in its messages.
    ''' </summary>
    Public Sub JMP検索()
        リスト判定()

        If リスト表示 = False Then
        Else
            Dim item As New ListViewItem
            item = list.SelectedItems(0)
            Dim 開始アドレス As String = item.Text
            Dim 検索アドレス As Integer = Convert.ToInt32(開始アドレス, 16) + offset

            If &HFFFF < 検索アドレス Then
                MsgBox("$FFFF以上は検索できません。", MsgBoxStyle.Exclamation, "JP元検索")
                Exit Sub
            End If

            Dim 検索アドレスJ As String = (Conversion.Hex(検索アドレス)).PadLeft(4, "0"c)
            Dim 検索アドレスL As Integer = Convert.ToInt32(検索アドレスJ.Substring(2, 2), 16)
            Dim 検索アドレスH As Integer = Convert.ToInt32(検索アドレスJ.Substring(0, 2), 16)
            Dim i As Integer

            Dim 結果発見 As Boolean = False
            検索毎クリア()
            ' As in JSR検索, stopping at Length - 3 keeps both address bytes in range.
            For i = 0 To ArDataPCE.Length - 3
                If ArDataPCE(i) = &HC2 OrElse ArDataPCE(i) = &HC3 OrElse ArDataPCE(i) = &HCA OrElse _
                   ArDataPCE(i) = &HD2 OrElse ArDataPCE(i) = &HDA OrElse ArDataPCE(i) = &HE2 OrElse _
                   ArDataPCE(i) = &HEA OrElse ArDataPCE(i) = &HF2 OrElse ArDataPCE(i) = &HFA Then
                    If ArDataPCE(i + 1) = 検索アドレスL AndAlso ArDataPCE(i + 2) = 検索アドレスH Then
                        結果発見 = True
                        Dim str() As String = {Conversion.Hex(i).PadLeft(6, "0"c), "JP:" + 検索アドレスJ}
                        ListView_ROMアドレス検索.Items.Add(New ListViewItem(str))
                    End If
                End If
            Next

            If 結果発見 Then
                検索ボタン()
            Else
                MsgBox("「$" + 検索アドレスJ + "」のJP元はありません。", MsgBoxStyle.Exclamation, "JP元検索")
            End If

        End If
    End Sub

    ''' <summary>
    ''' The four JR menu items set offset to 0 through 3 before 分岐検索 runs.
    ''' </summary>
    Private Sub ToolStripMenuItem_分岐_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles ToolStripMenuItem_分岐_1.Click

        offset = 0
        分岐検索()
    End Sub

    Private Sub ToolStripMenuItem_分岐_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles ToolStripMenuItem_分岐_2.Click

        offset = 1
        分岐検索()
    End Sub

    Private Sub ToolStripMenuItem_分岐_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles ToolStripMenuItem_分岐_3.Click

        offset = 2
        分岐検索()
    End Sub

    Private Sub ToolStripMenuItem_分岐_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles ToolStripMenuItem_分岐_4.Click

        offset = 3
        分岐検索()
    End Sub

    ''' <summary>
    ''' Finds two-byte instructions, one of six byte values, whose second byte is a signed
    ''' displacement that lands on the target. The target's list address is first turned into a ROM
    ''' offset using the current tab's list.
    ''' </summary>
    Public Sub 分岐検索()
        Try
            リスト判定()

            ' Exit Try leaves the block, and nothing follows it, so the method ends.
            If リスト表示 = False Then Exit Try

            Dim item As New ListViewItem
            item = list.SelectedItems(0)

            Dim 開始ROMアドレス As Integer
            Dim 開始アドレス As Integer
            Dim 検索アドレスJ As String
            Dim 検索アドレスRom As Integer
            Dim 分岐先アドレス As Integer
            Dim 開始位置There As Integer

            開始ROMアドレス = ROMアドレス_リスト別(TabControl1.SelectedIndex)
            開始アドレス = 開始アドレス_リスト別(TabControl1.SelectedIndex)
            分岐先アドレス = Convert.ToInt32(item.Text, 16) + offset

            ' The same 16-bit limit applies here. Exit Sub inside the Try also ends the method.
            If &HFFFF < 分岐先アドレス Then
                MsgBox("$FFFF以上は検索できません。", MsgBoxStyle.Exclamation, "JR元検索")
                Exit Sub
            End If

            検索アドレスJ = (Conversion.Hex(分岐先アドレス)).PadLeft(4, "0"c)
            検索アドレスRom = 分岐先アドレス - 開始アドレス
            開始位置There = 開始ROMアドレス + 検索アドレスRom

            ' 開始位置There is the target as a ROM offset: the list's ROM start plus the target's
            ' distance from the list's start address. For example, ROM start &H4000, start address
            ' &H8000 and target &H8010 give &H4010.
            Dim 結果発見 As Boolean
            Dim i As Integer
            結果発見 = False
            検索毎クリア()
            ' Stopping at Length - 2 keeps the displacement byte i + 1 inside the array.
            For i = 0 To ArDataPCE.Length - 2
                If ArDataPCE(i) = &H10 OrElse ArDataPCE(i) = &H18 OrElse ArDataPCE(i) = &H20 OrElse _
                   ArDataPCE(i) = &H28 OrElse ArDataPCE(i) = &H30 OrElse ArDataPCE(i) = &H38 Then
                    ' The target is i + 2 plus the displacement, where a byte of &H80 or more
                    ' counts as negative: i - (&HFF - d) + 1 equals i + 2 + d - 256. For example,
                    ' at i = &H100, d = &HFE reaches &H100 and d = &H05 reaches &H107.
                    If (ArDataPCE(i + 1) >= &H80 AndAlso (i - (&HFF - ArDataPCE(i + 1))) + 1 = 開始位置There) OrElse _
                       (ArDataPCE(i + 1) < &H80 AndAlso i + ArDataPCE(i + 1) + 2 = 開始位置There) Then
                        結果発見 = True

                        ' The label shows the target's list address, not its ROM offset.
                        Dim str() As String = {Conversion.Hex(i).PadLeft(6, "0"c), "JR:" + 検索アドレスJ}
                        ListView_ROMアドレス検索.Items.Add(New ListViewItem(str))
                    End If
                End If
            Next

            If 結果発見 Then
                検索ボタン()
            Else
                MsgBox("「$" + 検索アドレスJ + "」のJR元はありません。", MsgBoxStyle.Exclamation, "JR元検索")
            End If

        Catch ex As Exception
            ' Any exception in the Try ends here with the ERR50 message, such as no selected row
            ' or row text that is not hex.
            MsgBox("エラーが発生したため現在の作業を中止します。[ERR50]", MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the リスト内検索 form with Show, which does not block this form.
    ''' </summary>
    Private Sub TSMenuItem_リスト内検索_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles TSM_リスト内検索.Click

        リスト内検索.Show()
    End Sub


End Class
