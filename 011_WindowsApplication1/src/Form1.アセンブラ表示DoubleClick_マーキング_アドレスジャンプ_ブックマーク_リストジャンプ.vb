' Handles navigation in three disassembly list views. Double-clicking a row records its address in
' a per-list, per-marker history. For jump-type instructions it also finds the target address in
' the same list, or offers to switch to another list that has it. Back buttons walk that history,
' text boxes and bookmark combo boxes jump by address prefix, and a ROM-address list converts a
' selected ROM address into a list address. The handlers share form fields such as list, list_JP,
' list_ADD, MSG1, MSG2, TAB_No and リスト切替, and the double-click handler sets these before each call
' to リストジャンプ.
Imports Microsoft.Win32
Imports System.Runtime.InteropServices

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Shared double-click handler for all three disassembly lists. It stores the clicked address
    ''' in the active marker's history. If the instruction is jp/call/jr/djnz/rst, it jumps to the
    ''' target in the current list or else offers each other list that contains it. It always ends
    ''' by advancing the marker's history counter.
    ''' </summary>
    Private Sub ListView_アセンブラ表示_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) _
                                                        Handles ListView_リスト1_アセンブラ表示.DoubleClick, ListView_リスト2_アセンブラ表示.DoubleClick, ListView_リスト3_アセンブラ表示.DoubleClick
        ' Encodes list and marker as tens and units digits (11 = list 1 marker 1, 32 = list 3
        ' marker 2), so the counter step after the label knows which history to advance.
        Dim 行数 As Integer

        リスト切替 = True

        Dim myListViewItem As New ListViewItem    'アイテム


        ' The tab index picks the list; MSG2 holds its 1-based number, used later to skip this
        ' list in the cross-list search and in the jump label text.
        If TabControl1.SelectedIndex = 0 Then
            list = ListView_リスト1_アセンブラ表示
            MSG2 = 1
        ElseIf TabControl1.SelectedIndex = 1 Then
            list = ListView_リスト2_アセンブラ表示
            MSG2 = 2
        ElseIf TabControl1.SelectedIndex = 2 Then
            list = ListView_リスト3_アセンブラ表示
            MSG2 = 3
        End If


        'アイテムが0の時スルー
        If list.Items.Count = 0 Then
            Exit Sub
        End If


        ' Relies on the double-click having left a selected row; only the first selected row is
        ' used.
        myListViewItem = list.SelectedItems(0)

        ' The item text (column 0) is the row's address; it is kept in list_ADD for the label that
        ' リストジャンプ writes.
        list_ADD = myListViewItem.Text

        ' The radio button decides whether marker 1 or marker 2 receives the address. The address
        ' goes into row M_Cxx, column 0, and column 1 starts as "----" until a jump target is
        ' found below.
        If (TabControl1.SelectedIndex = 0) Then
            If (RadioButton_リスト1_マーキング1.Checked = True) Then
                TextBox_リスト1_マーキング1.Text = list_ADD
                M_ADD11(M_C11, 0) = list_ADD
                M_ADD11(M_C11, 1) = "----"
                行数 = 11
            Else
                TextBox_リスト1_マーキング2.Text = list_ADD
                M_ADD12(M_C12, 0) = list_ADD
                M_ADD12(M_C12, 1) = "----"
                行数 = 12
            End If
        ElseIf (TabControl1.SelectedIndex = 1) Then
            If (RadioButton_リスト2_マーキング1.Checked = True) Then
                TextBox_リスト2_マーキング1.Text = list_ADD
                M_ADD21(M_C21, 0) = list_ADD
                M_ADD21(M_C21, 1) = "----"
                行数 = 21
            Else
                TextBox_リスト2_マーキング2.Text = list_ADD
                M_ADD22(M_C22, 0) = list_ADD
                M_ADD22(M_C22, 1) = "----"
                行数 = 22
            End If
        ElseIf (TabControl1.SelectedIndex = 2) Then
            If (RadioButton_リスト3_マーキング1.Checked = True) Then
                TextBox_リスト3_マーキング1.Text = list_ADD
                M_ADD31(M_C31, 0) = list_ADD
                M_ADD31(M_C31, 1) = "----"
                行数 = 31
            Else
                TextBox_リスト3_マーキング2.Text = list_ADD
                M_ADD32(M_C32, 0) = list_ADD
                M_ADD32(M_C32, 1) = "----"
                行数 = 32
            End If
        End If

        '他リストジャンプ 該当リストだけジャンプしない

        'リストがjp又はcallの時 $1234の形に出来る
        If (myListViewItem.SubItems(2).Text) = "jp" Or (myListViewItem.SubItems(2).Text) = "JP" Or (myListViewItem.SubItems(2).Text) = "call" _
         Or (myListViewItem.SubItems(2).Text) = "CALL" Or (myListViewItem.SubItems(2).Text) = "jr" Or (myListViewItem.SubItems(2).Text) = "JR" _
         Or (myListViewItem.SubItems(2).Text) = "djnz" Or (myListViewItem.SubItems(2).Text) = "DJNZ" Or (myListViewItem.SubItems(2).Text) = "rst" _
         Or (myListViewItem.SubItems(2).Text) = "RST" Then

            ' Operand forms accepted: "$1234" gives "1234"; a 3-char prefix such as "nz,$1234" has
            ' "$" at index 3 and gives "1234"; a 2-char prefix such as "z,$1234" has "$" at index
            ' 2. The index 3 test runs before the index 2 test. Only exact lower or upper case
            ' mnemonics pass the check above.
            If (myListViewItem.SubItems(3).Text).Substring(0, 1) = "$" Then
                list_JP = (myListViewItem.SubItems(3).Text).Substring(1, 4)

            ElseIf (myListViewItem.SubItems(3).Text).Substring(3, 1) = "$" Then
                list_JP = (myListViewItem.SubItems(3).Text).Substring(4, 4)

            ElseIf (myListViewItem.SubItems(3).Text).Substring(2, 1) = "$" Then
                list_JP = (myListViewItem.SubItems(3).Text).Substring(3, 4)

            Else
                ' No "$" operand found: no target is recorded and no jump happens, but the history
                ' counter is still advanced.
                GoTo マーキング加算
            End If

            ' Replaces the "----" placeholder in column 1 with the four-character target address
            ' for the same history row.
            If (TabControl1.SelectedIndex = 0) Then
                If (RadioButton_リスト1_マーキング1.Checked = True) Then
                    M_ADD11(M_C11, 1) = list_JP
                Else
                    M_ADD12(M_C12, 1) = list_JP
                End If
            ElseIf (TabControl1.SelectedIndex = 1) Then
                If (RadioButton_リスト2_マーキング1.Checked = True) Then
                    M_ADD21(M_C21, 1) = list_JP
                Else
                    M_ADD22(M_C22, 1) = list_JP
                End If
            ElseIf (TabControl1.SelectedIndex = 2) Then
                If (RadioButton_リスト3_マーキング1.Checked = True) Then
                    M_ADD31(M_C31, 1) = list_JP
                Else
                    M_ADD32(M_C32, 1) = list_JP
                End If
            End If

            ' Prefix search on the item text only (no subitems), starting at row 0, so the first
            ' row whose address begins with list_JP is taken.
            Dim findItem1 As ListViewItem = list.FindItemWithText(list_JP, False, 0, True)
            If findItem1 IsNot Nothing Then
                リスト切替 = False
                list.Items(findItem1.Index).Selected = True
                list.Select()
                Dim Listカウント As Integer
                Listカウント = findItem1.Index
                ' Scrolls to the last row first, so the following scroll moves upward onto the
                ' target.
                list.EnsureVisible(list.Items.Count - 1)

                ' With 100 rows, a target at index 70 satisfies 59 < 70, so the view shows from
                ' row 60 to the end. A target at index 50 is made the top row instead, so the
                ' bottom of the list is not scrolled past.
                If (list.Items.Count - 41) < Listカウント Then
                    list.EnsureVisible(Math.Max(0, list.Items.Count - 40))
                Else
                    list.TopItem = findItem1            '選択アイテムを最上段
                    list.TopItem = findItem1            '選択アイテムを最上段
                    list.TopItem = findItem1            '選択アイテムを最上段
                End If
            End If
            ' Tries the other lists in order 1, 2, 3, skipping the source list. Once リストジャンプ finds
            ' the target in one list it clears リスト切替, so later lists are not asked, whether the
            ' user answered Yes or No.
            If MSG2 <> 1 Then
                list = ListView_リスト1_アセンブラ表示
                If リスト切替 = True Then

                    If list.Items.Count <> 0 Then
                        ' Sets the label, tab index and list number that リストジャンプ reads, since it
                        ' takes no parameters.
                        list_lbl = Label_リストからリスト1
                        TAB_No = 0
                        MSG1 = 1
                        リストジャンプ()
                    End If
                End If
            End If
            If MSG2 <> 2 Then
                list = ListView_リスト2_アセンブラ表示
                If リスト切替 = True Then

                    If list.Items.Count <> 0 Then
                        list_lbl = Label_リストからリスト2
                        TAB_No = 1
                        MSG1 = 2
                        リストジャンプ()
                    End If
                End If
            End If
            If MSG2 <> 3 Then
                list = ListView_リスト3_アセンブラ表示
                If リスト切替 = True Then

                    If list.Items.Count <> 0 Then
                        list_lbl = Label_リストからリスト3
                        TAB_No = 2
                        MSG1 = 3
                        リストジャンプ()
                    End If
                End If

            End If
        End If

マーキング加算:
        ' Advances the counter of the history that was written to. At 100 the message box is
        ' shown, the history collapses to a single entry (row 0 = address currently in the text
        ' box) and the counter becomes 1. Rows 0 to 99 are the only ones ever written.
        If (行数 = 11) Then
            M_C11 = M_C11 + 1
            ' Example: the 100th mark is written at row 99, the counter reaches 100, and row 0
            ' then takes that same address with the counter reset to 1.
            If (M_C11 = 100) Then
                MsgBox("「リスト1」の「メモリー(M1)」が100になりましたのでクリアします。", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "クリア")
                M_ADD11(0, 0) = TextBox_リスト1_マーキング1.Text
                M_C11 = 1
            End If
        ElseIf (行数 = 12) Then
            M_C12 = M_C12 + 1
            If (M_C12 = 100) Then
                MsgBox("「リスト1」の「メモリー(M2)」が100になりましたのでクリアします。", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "クリア")
                M_ADD12(0, 0) = TextBox_リスト1_マーキング2.Text
                M_C12 = 1
            End If
        ElseIf (行数 = 21) Then
            M_C21 = M_C21 + 1
            If (M_C21 = 100) Then
                MsgBox("「リスト2」の「メモリー(M1)」が100になりましたのでクリアします。", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "クリア")
                M_ADD21(0, 0) = TextBox_リスト2_マーキング1.Text
                M_C21 = 1
            End If
        ElseIf (行数 = 22) Then
            M_C22 = M_C22 + 1
            If (M_C22 = 100) Then
                MsgBox("「リスト2」の「メモリー(M2)」が100になりましたのでクリアします。", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "クリア")
                M_ADD22(0, 0) = TextBox_リスト2_マーキング2.Text
                M_C22 = 1
            End If
        ElseIf (行数 = 31) Then
            M_C31 = M_C31 + 1
            If (M_C31 = 100) Then
                MsgBox("「リスト3」の「メモリー(M1)」が100になりましたのでクリアします。", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "クリア")
                M_ADD31(0, 0) = TextBox_リスト3_マーキング1.Text
                M_C31 = 1
            End If
        ElseIf (行数 = 32) Then
            M_C32 = M_C32 + 1
            If (M_C32 = 100) Then
                MsgBox("「リスト3」の「メモリー(M2)」が100になりましたのでクリアします。", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "クリア")
                M_ADD32(0, 0) = TextBox_リスト3_マーキング2.Text
                M_C32 = 1
            End If
        End If

    End Sub

#Region "マーキング戻る"

    ''' <summary>
    ''' Back button for list 1 marker 1. It first jumps to, selects and focuses the address shown in
    ''' the text box, then steps the text box back one entry in M_ADD11.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト1_マーキング戻る1.Click
        'リスト1 マーキング戻る1
        If TextBox_リスト1_マーキング1.Text <> "" Then
            Dim findItem1 As ListViewItem = ListView_リスト1_アセンブラ表示.FindItemWithText(TextBox_リスト1_マーキング1.Text, False, 0, True)
            If findItem1 IsNot Nothing Then
                ListView_リスト1_アセンブラ表示.TopItem = findItem1    'ジャンプしたい項目へjump
                ListView_リスト1_アセンブラ表示.TopItem = findItem1    'ジャンプしたい項目へjump
                ListView_リスト1_アセンブラ表示.TopItem = findItem1    'ジャンプしたい項目へjump
                ListView_リスト1_アセンブラ表示.TopItem.Selected = True
                ListView_リスト1_アセンブラ表示.Select()
            End If
        End If

        ' Example: marks A, B, C occupy rows 0 to 2 with M_C11 = 3 and C shown. A press jumps to C
        ' and shows B (M_C11 = 2). The next press jumps to B and shows A (1). The next jumps to A
        ' and clears the box (0). At 0 nothing further changes.
        If (M_C11 >= 2) Then
            TextBox_リスト1_マーキング1.Text = M_ADD11(M_C11 - 2, 0)
            M_C11 = M_C11 - 1
        ElseIf (M_C11 = 1) Then
            TextBox_リスト1_マーキング1.Text = ""
            M_C11 = 0
        End If
    End Sub

    ''' <summary>
    ''' Same back-step logic as above for list 1 marker 2, using M_ADD12 and M_C12.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト1_マーキング戻る2.Click

        If TextBox_リスト1_マーキング2.Text <> "" Then
            'リスト1 マーキング戻る2
            Dim findItem1 As ListViewItem = ListView_リスト1_アセンブラ表示.FindItemWithText(TextBox_リスト1_マーキング2.Text, False, 0, True)
            If findItem1 IsNot Nothing Then
                ListView_リスト1_アセンブラ表示.TopItem = findItem1    'ジャンプしたい項目へjump
                ListView_リスト1_アセンブラ表示.TopItem = findItem1    'ジャンプしたい項目へjump
                ListView_リスト1_アセンブラ表示.TopItem = findItem1    'ジャンプしたい項目へjump
                ListView_リスト1_アセンブラ表示.TopItem.Selected = True
                ListView_リスト1_アセンブラ表示.Select()
            End If
        End If

        If (M_C12 >= 2) Then
            TextBox_リスト1_マーキング2.Text = M_ADD12(M_C12 - 2, 0)
            M_C12 = M_C12 - 1
        ElseIf (M_C12 = 1) Then
            TextBox_リスト1_マーキング2.Text = ""
            M_C12 = 0
        End If
    End Sub

    ''' <summary>
    ''' Same back-step logic for list 2 marker 1, using M_ADD21 and M_C21.
    ''' </summary>
    Private Sub Button_リスト2_マーキング戻る1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト2_マーキング戻る1.Click
        'リスト2 マーキング戻る1
        If TextBox_リスト2_マーキング1.Text <> "" Then
            Dim findItem1 As ListViewItem = ListView_リスト2_アセンブラ表示.FindItemWithText(TextBox_リスト2_マーキング1.Text, False, 0, True)
            If findItem1 IsNot Nothing Then
                ListView_リスト2_アセンブラ表示.TopItem = findItem1    'ジャンプしたい項目へjump
                ListView_リスト2_アセンブラ表示.TopItem = findItem1    'ジャンプしたい項目へjump
                ListView_リスト2_アセンブラ表示.TopItem = findItem1    'ジャンプしたい項目へjump
                ListView_リスト2_アセンブラ表示.TopItem.Selected = True
                ListView_リスト2_アセンブラ表示.Select()
            End If
        End If

        If (M_C21 >= 2) Then
            TextBox_リスト2_マーキング1.Text = M_ADD21(M_C21 - 2, 0)
            M_C21 = M_C21 - 1
        ElseIf (M_C21 = 1) Then
            TextBox_リスト2_マーキング1.Text = ""
            M_C21 = 0
        End If
    End Sub

    ''' <summary>
    ''' Same back-step logic for list 2 marker 2, using M_ADD22 and M_C22.
    ''' </summary>
    Private Sub Button_リスト2_マーキング戻る2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト2_マーキング戻る2.Click
        'リスト2 マーキング戻る2
        If TextBox_リスト2_マーキング2.Text <> "" Then
            Dim findItem1 As ListViewItem = ListView_リスト2_アセンブラ表示.FindItemWithText(TextBox_リスト2_マーキング2.Text, False, 0, True)
            If findItem1 IsNot Nothing Then
                ListView_リスト2_アセンブラ表示.TopItem = findItem1    'ジャンプしたい項目へjump
                ListView_リスト2_アセンブラ表示.TopItem = findItem1    'ジャンプしたい項目へjump
                ListView_リスト2_アセンブラ表示.TopItem = findItem1    'ジャンプしたい項目へjump
                ListView_リスト2_アセンブラ表示.TopItem.Selected = True
                ListView_リスト2_アセンブラ表示.Select()
            End If
        End If

        If (M_C22 >= 2) Then
            TextBox_リスト2_マーキング2.Text = M_ADD22(M_C22 - 2, 0)
            M_C22 = M_C22 - 1
        ElseIf (M_C22 = 1) Then
            TextBox_リスト2_マーキング2.Text = ""
            M_C22 = 0
        End If
    End Sub

    ''' <summary>
    ''' Same back-step logic for list 3 marker 1, using M_ADD31 and M_C31.
    ''' </summary>
    Private Sub Button_リスト3_マーキング戻る1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト3_マーキング戻る1.Click
        'リスト3 マーキング戻る1

        If TextBox_リスト3_マーキング1.Text <> "" Then
            Dim findItem1 As ListViewItem = ListView_リスト3_アセンブラ表示.FindItemWithText(TextBox_リスト3_マーキング1.Text, False, 0, True)
            If findItem1 IsNot Nothing Then
                ListView_リスト3_アセンブラ表示.TopItem = findItem1    'ジャンプしたい項目へjump
                ListView_リスト3_アセンブラ表示.TopItem = findItem1    'ジャンプしたい項目へjump
                ListView_リスト3_アセンブラ表示.TopItem = findItem1    'ジャンプしたい項目へjump
                ListView_リスト3_アセンブラ表示.TopItem.Selected = True
                ListView_リスト3_アセンブラ表示.Select()
            End If
        End If

        If (M_C31 >= 2) Then
            TextBox_リスト3_マーキング1.Text = M_ADD31(M_C31 - 2, 0)
            M_C31 = M_C31 - 1
        ElseIf (M_C31 = 1) Then
            TextBox_リスト3_マーキング1.Text = ""
            M_C31 = 0
        End If
    End Sub

    ''' <summary>
    ''' Same back-step logic for list 3 marker 2, using M_ADD32 and M_C32.
    ''' </summary>
    Private Sub Button_リスト3_マーキング戻る2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト3_マーキング戻る2.Click
        'リスト3 マーキング戻る2
        If TextBox_リスト3_マーキング2.Text <> "" Then
            Dim findItem1 As ListViewItem = ListView_リスト3_アセンブラ表示.FindItemWithText(TextBox_リスト3_マーキング2.Text, False, 0, True)
            If findItem1 IsNot Nothing Then
                ListView_リスト3_アセンブラ表示.TopItem = findItem1    'ジャンプしたい項目へjump
                ListView_リスト3_アセンブラ表示.TopItem = findItem1    'ジャンプしたい項目へjump
                ListView_リスト3_アセンブラ表示.TopItem = findItem1    'ジャンプしたい項目へjump
                ListView_リスト3_アセンブラ表示.TopItem.Selected = True
                ListView_リスト3_アセンブラ表示.Select()
            End If
        End If

        If (M_C32 >= 2) Then
            TextBox_リスト3_マーキング2.Text = M_ADD32(M_C32 - 2, 0)
            M_C32 = M_C32 - 1
        ElseIf (M_C32 = 1) Then
            TextBox_リスト3_マーキング2.Text = ""
            M_C32 = 0
        End If
    End Sub

#End Region

#Region "マーキングクリア"

    ''' <summary>
    ''' Each clear button calls its own クリア_メモリ routine; the two digits match the list and marker
    ''' numbering used by 行数.
    ''' </summary>
    Private Sub Buttonリスト1_マーキングクリア1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                                Handles Buttonリスト1_マーキングクリア1.Click
        クリア_メモリ11()
    End Sub

    Private Sub Buttonリスト1_マーキングクリア2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                                Handles Buttonリスト1_マーキングクリア2.Click
        クリア_メモリ12()
    End Sub

    Private Sub Buttonリスト2_マーキングクリア1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                                Handles Buttonリスト2_マーキングクリア1.Click
        クリア_メモリ21()
    End Sub

    Private Sub Buttonリスト2_マーキングクリア2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                                Handles Buttonリスト2_マーキングクリア2.Click
        クリア_メモリ22()
    End Sub

    Private Sub Buttonリスト3_マーキングクリア1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                                Handles Buttonリスト3_マーキングクリア1.Click
        クリア_メモリ31()
    End Sub

    Private Sub Buttonリスト3_マーキングクリア2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                                Handles Buttonリスト3_マーキングクリア2.Click
        クリア_メモリ32()
    End Sub

#End Region

#Region "アドレスジャンプ"

    ''' <summary>
    ''' Runs on every text change as well as on the button, so the list scrolls while the user
    ''' types. Typing "12" already shows the first row starting with "12". It scrolls only and
    ''' changes neither selection nor focus.
    ''' </summary>
    Private Sub searchBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles TextBox_リスト1_アドレスジャンプ.TextChanged, Button_リスト1_アドレスジャンプ.Click

        'リスト1
        If TextBox_リスト1_アドレスジャンプ.Text <> "" Then

            ' Prefix search on item text from row 0; an empty box exits above, and no match leaves
            ' the view unchanged.
            Dim findItem1 As ListViewItem = ListView_リスト1_アセンブラ表示.FindItemWithText(TextBox_リスト1_アドレスジャンプ.Text, False, 0, True)
            If findItem1 IsNot Nothing Then
                ListView_リスト1_アセンブラ表示.TopItem = findItem1    'ジャンプしたい項目へjump
                ListView_リスト1_アセンブラ表示.TopItem = findItem1    'ジャンプしたい項目へjump
                ListView_リスト1_アセンブラ表示.TopItem = findItem1    'ジャンプしたい項目へjump
            End If
        Else
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Same as the list 1 address jump, applied to list 2.
    ''' </summary>
    Private Sub TextBox_リスト2_アドレスジャンプ_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
         Handles TextBox_リスト2_アドレスジャンプ.TextChanged, Button_リスト2_アドレスジャンプ.Click

        'リスト2
        If TextBox_リスト2_アドレスジャンプ.Text <> "" Then
            Dim findItem1 As ListViewItem = ListView_リスト2_アセンブラ表示.FindItemWithText(TextBox_リスト2_アドレスジャンプ.Text, False, 0, True)
            If findItem1 IsNot Nothing Then
                ListView_リスト2_アセンブラ表示.TopItem = findItem1    'ジャンプしたい項目へjump
                ListView_リスト2_アセンブラ表示.TopItem = findItem1    'ジャンプしたい項目へjump
                ListView_リスト2_アセンブラ表示.TopItem = findItem1    'ジャンプしたい項目へjump
            End If
        Else
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Same as the list 1 address jump, applied to list 3.
    ''' </summary>
    Private Sub TextBox_リスト3_アドレスジャンプ_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
       Handles TextBox_リスト3_アドレスジャンプ.TextChanged, Button_リスト3_アドレスジャンプ.Click

        'リスト3
        If TextBox_リスト3_アドレスジャンプ.Text <> "" Then
            Dim findItem1 As ListViewItem = ListView_リスト3_アセンブラ表示.FindItemWithText(TextBox_リスト3_アドレスジャンプ.Text, False, 0, True)
            If findItem1 IsNot Nothing Then
                ListView_リスト3_アセンブラ表示.TopItem = findItem1    'ジャンプしたい項目へjump
                ListView_リスト3_アセンブラ表示.TopItem = findItem1    'ジャンプしたい項目へjump
                ListView_リスト3_アセンブラ表示.TopItem = findItem1    'ジャンプしたい項目へjump
            End If
        Else
            Exit Sub
        End If
    End Sub

    'アドレス消去
    Private Sub Button_リスト_アドレス消去_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                            Handles Button_リスト1_アドレスクリア.Click, Button_リスト2_アドレスクリア.Click, Button_リスト3_アドレスクリア.Click
        ' One handler serves all three clear buttons; the button's Name is mapped to 1, 2 or 3 to
        ' pick the matching address box.
        Dim myBtn As Button = CType(sender, Button)

        テキストボタンNo取得(myBtn.Name)

        ' Uses the field TEXTBUTTON_No set by the call above; the function's return value is not
        ' used here.
        ADDR_TEXT(TEXTBUTTON_No).Text = ""

    End Sub

    ''' <summary>
    ''' Maps a control name to list number 1 to 3 by storing it in the field TEXTBUTTON_No and also
    ''' returning it. An unlisted name leaves the field at its previous value, so adding a control
    ''' means adding its exact Name here.
    ''' </summary>
    Public Function テキストボタンNo取得(ByVal テキストボタン名 As String)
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

        End Select
        ' Callers in this file read TEXTBUTTON_No directly rather than this return value.
        Return TEXTBUTTON_No
    End Function

#End Region

#Region "ブックマーク"


    ''' <summary>
    ''' Adds the typed bookmark address to list n's combo box and selects the new entry. Duplicates
    ''' are added again; only an empty text is rejected.
    ''' </summary>
    Private Sub Button_BM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_BM1.Click, Button_BM2.Click, Button_BM3.Click
        Dim myBtn As Button = CType(sender, Button)

        テキストボタンNo取得(myBtn.Name)
        Dim BMアドレス As String
        BMアドレス = BM_TEXT(TEXTBUTTON_No).Text

        '空の時は入らないようにする
        If (BMアドレス <> "") Then
            BM_COMB(TEXTBUTTON_No).Items.Add(BMアドレス)
            ' Selecting the last index makes the just-added address the current bookmark for the
            ' jump button.
            BM_COMB(TEXTBUTTON_No).SelectedIndex = BM_COMB(TEXTBUTTON_No).Items.Count - 1
        End If
    End Sub

    ''' <summary>
    ''' Clears only the bookmark input text box; the combo box entries stay.
    ''' </summary>
    Private Sub Button_TCL_BM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_TCL_BM1.Click, Button_TCL_BM2.Click, Button_TCL_BM3.Click

        Dim myBtn As Button = CType(sender, Button)
        テキストボタンNo取得(myBtn.Name)

        BM_TEXT(TEXTBUTTON_No).Text = ""
    End Sub

    ''' <summary>
    ''' Removes the currently selected bookmark; with nothing selected (SelectedIndex -1) nothing is
    ''' removed.
    ''' </summary>
    Private Sub Button_CL_BM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_CL_BM1.Click, Button_CL_BM2.Click, Button_CL_BM3.Click
        Dim myBtn As Button = CType(sender, Button)
        テキストボタンNo取得(myBtn.Name)

        If (BM_COMB(TEXTBUTTON_No).Items.Count <> 0) And (BM_COMB(TEXTBUTTON_No).SelectedIndex >= 0) Then
            BM_COMB(TEXTBUTTON_No).Items.RemoveAt(BM_COMB(TEXTBUTTON_No).SelectedIndex)
        End If
    End Sub

    ''' <summary>
    ''' BM_COMB is indexed 1 to 3 while the リスト array is indexed from 0, hence TEXTBUTTON_No - 1 for
    ''' the list view.
    ''' </summary>
    Private Sub Button_JP_BM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_JP_BM1.Click, Button_JP_BM2.Click, Button_JP_BM3.Click
        Dim myBtn As Button = CType(sender, Button)
        テキストボタンNo取得(myBtn.Name)

        ブックマークJP(リスト(TEXTBUTTON_No - 1), BM_COMB(TEXTBUTTON_No).SelectedItem)
    End Sub
    ''' <summary>
    ''' Scrolls the given list so the first row whose address starts with アドレス is at the top; no
    ''' match leaves the view unchanged, and the selection is not changed.
    ''' </summary>
    Public Sub ブックマークJP(ByVal リスト As ListView, ByVal アドレス As String)
        Dim findItem1 As ListViewItem = リスト.FindItemWithText(アドレス, False, 0, True)
        If findItem1 IsNot Nothing Then
            リスト.TopItem = findItem1    'ジャンプしたい項目へjump
            リスト.TopItem = findItem1    'ジャンプしたい項目へjump
            リスト.TopItem = findItem1    'ジャンプしたい項目へjump
        End If
    End Sub

    ''' <summary>
    ''' Context-menu command that bookmarks the selected row's address in the combo box of the
    ''' active tab.
    ''' </summary>
    Private Sub ToolStripMenuItem_BM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_BM.Click
        'ブックマークに追加
        Dim myListViewItem As New ListViewItem    'アイテム

        Call リスト判定()

        ' Relies on list and リスト表示 as left by リスト判定; exits when there is no selected row.
        If リスト表示 = False OrElse list.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        myListViewItem = list.SelectedItems(0)

        If TabControl1.SelectedIndex = 0 Then
            ComboBox_BM1.Items.Add(myListViewItem.Text)
            ComboBox_BM1.SelectedIndex = ComboBox_BM1.Items.Count - 1
        ElseIf TabControl1.SelectedIndex = 1 Then
            ComboBox_BM2.Items.Add(myListViewItem.Text)
            ComboBox_BM2.SelectedIndex = ComboBox_BM2.Items.Count - 1
        ElseIf TabControl1.SelectedIndex = 2 Then
            ComboBox_BM3.Items.Add(myListViewItem.Text)
            ComboBox_BM3.SelectedIndex = ComboBox_BM3.Items.Count - 1
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Converts a selected ROM address into a list address and hands it to リストオール検索 through
    ''' list_JP. The rows "なし" and an empty list are ignored.
    ''' </summary>
    Private Sub ListView_リスト2_検索_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView_ROMアドレス検索.DoubleClick
        'ROMアドレス検索リストのダブルクリック
        'ROMアドレスからジャンプ先の$xxxxを検出する
        Dim myROMADD As String
        Dim myADD As String
        Dim myJPDWN As String
        Dim myPRG_J As Integer
        Dim myPRG_D As Integer
        Dim myPRG_W As Integer
        Dim UパラJP As Integer
        Dim UパラD As Integer
        Dim UパラW As Integer
        Dim Uジャンプ幅 As Integer
        Dim UROM先頭アドレスJ As Integer
        Dim UROM先頭アドレスD As Integer
        Dim UROM先頭アドレスW As Integer

        'ROMアドレスと各リストのROM先頭アドレスとの差を計算し、範囲内に入っていたら表示する。
        '範囲外の場合は表示しない

        If ListView_ROMアドレス検索.Items.Count = 0 Then
            Exit Sub
        End If

        リスト切替 = True

        Dim myListViewItem As New ListViewItem    'アイテム

        ' Relies on a row being selected after the double-click.
        myListViewItem = ListView_ROMアドレス検索.SelectedItems(0)

        If myListViewItem.Text = "なし" Then
            Exit Sub
        End If

        '配列に入れる
        UパラJP = 開始アドレス_リスト別(0)
        UパラD = 開始アドレス_リスト別(1)
        UパラW = 開始アドレス_リスト別(2)
        UROM先頭アドレスJ = ROMアドレス_リスト別(0)
        UROM先頭アドレスD = ROMアドレス_リスト別(1)
        UROM先頭アドレスW = ROMアドレス_リスト別(2)

        myROMADD = myListViewItem.Text  'ROMアドレス$の取り込み
        myADD = myROMADD.Substring(2, 4)
        ' Takes the five characters after the first one as a hex value, e.g. "$04123" gives
        ' "04123" = &H4123.
        myJPDWN = myROMADD.Substring(1, 5)

        ' Each offset is the ROM value minus that list's ROM base; a negative result means the
        ' address lies before that list's ROM area.
        myPRG_J = Convert.ToInt32(myJPDWN, 16) - UROM先頭アドレスJ
        myPRG_D = Convert.ToInt32(myJPDWN, 16) - UROM先頭アドレスD
        myPRG_W = Convert.ToInt32(myJPDWN, 16) - UROM先頭アドレスW

        ' リストタイプ 1 uses only the J mapping with a window of &HC000 bytes; otherwise J, D and W
        ' each have an &H4000 window, checked in that order with the first fit winning. An address
        ' outside every window exits without searching.
        If リストタイプ = 1 Then
            'Pグループ一緒版　0x0000 - 0xBfff
            If myPRG_J >= 0 And myPRG_J < &HC000 Then
                ' Example: ROM value &H4123, J ROM base &H4000 and J start &H8000 give offset
                ' &H123 and list_JP "8123". A result below four digits is left-padded with zeros,
                ' e.g. "23" becomes "0023".
                list_JP = Hex(UパラJP + myPRG_J).PadLeft(4, "0"c)
            Else
                Exit Sub
            End If
        Else
            'P、D、W独立版　0x0000 - 0x3fff
            If myPRG_J >= 0 And myPRG_J < &H4000 Then
                list_JP = Hex(UパラJP + myPRG_J).PadLeft(4, "0"c)
            ElseIf myPRG_D >= 0 And myPRG_D < &H4000 Then
                list_JP = Hex(UパラD + myPRG_D).PadLeft(4, "0"c)
            ElseIf myPRG_W >= 0 And myPRG_W < &H4000 Then
                list_JP = Hex(UパラW + myPRG_W).PadLeft(4, "0"c)
            Else
                Exit Sub
            End If
        End If

        リストオール検索()

    End Sub

    ''' <summary>
    ''' Searches the list in the field list for list_JP and, if found, asks whether to switch to tab
    ''' TAB_No. list, list_JP, MSG1, TAB_No, list_lbl, MSG2 and list_ADD must be set by the caller
    ''' beforehand.
    ''' </summary>
    Public Sub リストジャンプ()

        ' Same prefix search as elsewhere: first row from index 0 whose item text starts with
        ' list_JP.
        Dim findItem1 As ListViewItem = list.FindItemWithText(list_JP, False, 0, True)
        If findItem1 IsNot Nothing Then
            リスト切替 = False   '自動切替中はオートジャンプさせない

            ' The prompt names list MSG1 and the address; only a Yes answer switches tabs and
            ' scrolls, but リスト切替 is already cleared either way.
            If MsgBox("リスト" + CStr(MSG1) + "にジャンプ先の「$" + list_JP + "」があります。" + vbCr + "リスト" _
            + CStr(MSG1) + "に切り替えますか？", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "リスト切替") = MsgBoxResult.Yes Then

                ' Switches the tab before selecting and scrolling, so the jump is done on the list
                ' now shown.
                TabControl1.SelectedIndex = TAB_No

                list.Items(findItem1.Index).Selected = True
                list.Select()
                Dim Listカウント As Integer
                Listカウント = findItem1.Index
                ' Same scroll rule as the double-click handler: scroll to the end, then either
                ' show the last rows or put the target at the top.
                list.EnsureVisible(list.Items.Count - 1)
                If (list.Items.Count - 41) < Listカウント Then
                    list.EnsureVisible(Math.Max(0, list.Items.Count - 40))
                Else
                    list.TopItem = findItem1            '選択アイテムを最上段
                    list.TopItem = findItem1            '選択アイテムを最上段
                    list.TopItem = findItem1            '選択アイテムを最上段
                End If

                ' Writes "リスト<source>(<clicked address>) → <target>" into the label of the list
                ' that was jumped to.
                If MSG2 > 0 Then '基本的に常にtrueになるので常に表示
                    list_lbl.Text = "リスト" + CStr(MSG2) + "(" + list_ADD + ") → " + list_JP
                End If

            End If
        End If

    End Sub


End Class
