' Lets the user mark addresses in four disassembly ListViews (one per tab) and jump between them.
' A double-click records the clicked row's address in one of two marking histories for that list.
' For jp, call, jr, djnz and rst rows it also pulls the hex target from the operand and scrolls to
' it, and if the current list lacks that address it calls リストジャンプ for each other non-empty list.
' Each history is a two-column array M_ADDxy (address, then target or "----") with a counter
' M_Cxy; the double-click advances the counter and the back buttons walk it down, while the
' TextBox holds the next address to return to. The shared fields list, list_lbl, TAB_No, MSG1,
' MSG2 and リスト切替 are set right before each リストジャンプ call, and the address-jump boxes scroll a list
' to the first row whose address starts with the typed text.
Option Explicit On
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' All four lists share this handler, and the list to work on is taken from the selected tab
    ''' rather than from sender, so the double-clicked list is assumed to be the one on the visible
    ''' tab.
    ''' </summary>
    Private Sub ListView_アセンブラ表示_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView_リスト1_アセンブラ表示.DoubleClick, ListView_リスト4_アセンブラ表示.DoubleClick, ListView_リスト3_アセンブラ表示.DoubleClick, ListView_リスト2_アセンブラ表示.DoubleClick
        'このリストをアセンブリ表示中のリストにする
        リスト切替 = True
        Dim dclm As New ListViewItem
        ' MSG2 keeps the 1-based number of this list so the cross-list search below skips it; any
        ' tab index other than 0, 1 or 2 falls to list 4.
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
        ' On an empty list nothing happens at all, not even the counter step at 終点.
        If list.Items.Count <> 0 Then
            'ADDRを取得する
            dclm = list.SelectedItems.Item(0)
            list_ADD = dclm.Text
            Dim YY As Integer
            'ADDR入力
            If TabControl1.SelectedIndex = 0 Then
                If RadioButton_リスト1_マーキング1.Checked = True Then
                    TextBox_リスト1_マーキング1.Text = list_ADD
                    M_ADD11(M_C11, 0) = list_ADD
                    M_ADD11(M_C11, 1) = "----"
                    YY = 11
                Else
                    TextBox_リスト1_マーキング2.Text = list_ADD
                    M_ADD12(M_C12, 0) = list_ADD
                    M_ADD12(M_C12, 1) = "----"
                    YY = 12
                End If
            ElseIf TabControl1.SelectedIndex = 1 Then
                If RadioButton_リスト2_マーキング1.Checked = True Then
                    TextBox_リスト2_マーキング1.Text = list_ADD
                    M_ADD21(M_C21, 0) = list_ADD
                    M_ADD21(M_C21, 1) = "----"
                    YY = 21
                Else
                    TextBox_リスト2_マーキング2.Text = list_ADD
                    M_ADD22(M_C22, 0) = list_ADD
                    M_ADD22(M_C22, 1) = "----"
                    YY = 22
                End If
            ElseIf TabControl1.SelectedIndex = 2 Then
                If RadioButton_リスト3_マーキング1.Checked = True Then
                    TextBox_リスト3_マーキング1.Text = list_ADD
                    M_ADD31(M_C31, 0) = list_ADD
                    M_ADD31(M_C31, 1) = "----"
                    YY = 31
                Else
                    TextBox_リスト3_マーキング2.Text = list_ADD
                    M_ADD32(M_C32, 0) = list_ADD
                    M_ADD32(M_C32, 1) = "----"
                    YY = 32
                End If
            Else
                If RadioButton_リスト4_マーキング1.Checked = True Then
                    TextBox_リスト4_マーキング1.Text = list_ADD
                    M_ADD41(M_C41, 0) = list_ADD
                    M_ADD41(M_C41, 1) = "----"
                    YY = 41
                Else
                    TextBox_リスト4_マーキング2.Text = list_ADD
                    M_ADD42(M_C42, 0) = list_ADD
                    M_ADD42(M_C42, 1) = "----"
                    YY = 42
                End If
            End If
            'ゴールアドレス取得
            '#####################ゴール取得開始##############################################################################################
            If dclm.SubItems.Item(2).Text = "jp" Or dclm.SubItems.Item(2).Text = "JP" Or dclm.SubItems.Item(2).Text = "call" Or dclm.SubItems.Item(2).Text = "CALL" Or dclm.SubItems.Item(2).Text = "jr" Or dclm.SubItems.Item(2).Text = "JR" Or dclm.SubItems.Item(2).Text = "djnz" Or dclm.SubItems.Item(2).Text = "DJNZ" Or dclm.SubItems.Item(2).Text = "rst" Or dclm.SubItems.Item(2).Text = "RST" Then
                ' Three operand layouts are accepted, each yielding four characters after the "$":
                ' "$1A2B" gives "1A2B", "nz,$1A2B" ($ at index 3, length 8) gives "1A2B", and
                ' "z,$1A2B" ($ at index 2, length 7) gives "1A2B". The leading-$ test runs first,
                ' and the length checks keep Substring in range.
                If dclm.SubItems.Item(3).Text.Length >= 5 AndAlso dclm.SubItems.Item(3).Text.Substring(0, 1) = "$" Then
                    list_JP = dclm.SubItems.Item(3).Text.Substring(1, 4)
                ElseIf dclm.SubItems.Item(3).Text.Length >= 8 AndAlso dclm.SubItems.Item(3).Text.Substring(3, 1) = "$" Then
                    list_JP = dclm.SubItems.Item(3).Text.Substring(4, 4)
                ElseIf dclm.SubItems.Item(3).Text.Length >= 7 AndAlso dclm.SubItems.Item(3).Text.Substring(2, 1) = "$" Then
                    list_JP = dclm.SubItems.Item(3).Text.Substring(3, 4)
                Else
                    ' An operand in none of these forms skips the target handling but still
                    ' reaches 終点, so the mark is counted with "----" as its target.
                    GoTo 終点
                End If
                ' Overwrites the "----" placeholder in the same slot that was just filled, using
                ' the same tab and radio choice as above.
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
                Else
                    If RadioButton_リスト4_マーキング1.Checked = True Then
                        M_ADD41(M_C41, 1) = list_JP
                    Else
                        M_ADD42(M_C42, 1) = list_JP
                    End If
                End If
                Dim jd As ListViewItem
                'アセンリストのジャンプアドレスが無ければリスト１～4でサーチする
                jd = list.FindItemWithText(list_JP, False, 0, True)
                If jd Is Nothing Then
                Else
                    リスト切替 = False

                    list.Items.Item(jd.Index).Selected = True
                    list.Select()
                    Dim idX As Integer
                    idX = jd.Index
                    ' The view is first scrolled to the last row. If the target lies within the
                    ' last 41 rows, the view is kept near the end; otherwise the target becomes
                    ' the top row. With 1000 rows and the target at 970, 959 < 970, so item 960 is
                    ' made visible; with the target at 500 the TopItem branch runs.
                    list.EnsureVisible(list.Items.Count - 1)
                    If (list.Items.Count - 41) < idX Then
                        list.EnsureVisible(Math.Max(0, list.Items.Count - 40))
                    Else
                        list.TopItem = jd
                        list.TopItem = jd
                        list.TopItem = jd
                    End If
                End If
                ' The other three lists are tried in order 1 to 4 while リスト切替 is still True.
                ' Before each リストジャンプ call, list, list_lbl, TAB_No (0-based tab) and MSG1 (1-based
                ' list number) are set. list is reassigned even when the flag is False, so after
                ' this block it no longer points at the double-clicked list.
                If MSG2 <> 1 Then
                    list = ListView_リスト1_アセンブラ表示
                    If リスト切替 Then
                        If list.Items.Count <> 0 Then
                            list_lbl = Label_リストからリスト1
                            TAB_No = 0
                            MSG1 = 1
                            リストジャンプ()
                        End If
                    End If
                End If
                If MSG2 <> 2 Then
                    list = ListView_リスト2_アセンブラ表示
                    If リスト切替 Then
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
                    If リスト切替 Then
                        If list.Items.Count <> 0 Then
                            list_lbl = Label_リストからリスト3
                            TAB_No = 2
                            MSG1 = 3
                            リストジャンプ()
                        End If
                    End If
                End If
                If MSG2 <> 4 Then
                    list = ListView_リスト4_アセンブラ表示
                    If リスト切替 Then
                        If list.Items.Count <> 0 Then
                            list_lbl = Label_リストからリスト4
                            TAB_No = 3
                            MSG1 = 4
                            リストジャンプ()
                        End If
                    End If
                End If
            End If
終点:
            '#####################終点################################################################################################################
            If YY = 11 Then
                M_C11 = M_C11 + 1
                If M_C11 = 100 Then
                    MsgBox("「リスト1」の「メモリー(M1)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                    M_ADD11(0, 0) = TextBox_リスト1_マーキング1.Text
                    M_C11 = 1
                End If
            ElseIf YY = 12 Then
                M_C12 = M_C12 + 1
                If M_C12 = 100 Then
                    MsgBox("「リスト1」の「メモリー(M2)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                    M_ADD12(0, 0) = TextBox_リスト1_マーキング2.Text
                    M_C12 = 1
                End If
            ElseIf YY = 21 Then
                M_C21 = M_C21 + 1
                If M_C21 = 100 Then
                    MsgBox("「リスト2」の「メモリー(M1)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                    M_ADD21(0, 0) = TextBox_リスト2_マーキング1.Text
                    M_C21 = 1
                End If

            ElseIf YY = 22 Then
                M_C22 = M_C22 + 1
                If M_C22 = 100 Then
                    MsgBox("「リスト2」の「メモリー(M2)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                    M_ADD22(0, 0) = TextBox_リスト2_マーキング2.Text
                    M_C22 = 1
                End If

            ElseIf YY = 31 Then
                M_C31 = M_C31 + 1
                If M_C31 = 100 Then
                    MsgBox("「リスト3」の「メモリー(M1)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                    M_ADD31(0, 0) = TextBox_リスト3_マーキング1.Text
                    M_C31 = 1
                End If
            ElseIf YY = 32 Then
                M_C32 = M_C32 + 1
                If M_C32 = 100 Then
                    MsgBox("「リスト3」の「メモリー(M2)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                    M_ADD32(0, 0) = TextBox_リスト3_マーキング2.Text
                    M_C32 = 1
                End If

            ElseIf YY = 41 Then
                M_C41 = M_C41 + 1
                If M_C41 = 100 Then
                    MsgBox("「リスト4」の「メモリー(M1)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                    M_ADD41(0, 0) = TextBox_リスト4_マーキング1.Text
                    M_C41 = 1
                End If
            Else
                M_C42 = M_C42 + 1
                If M_C42 = 100 Then
                    MsgBox("「リスト4」の「メモリー(M2)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                    M_ADD42(0, 0) = TextBox_リスト4_マーキング2.Text
                    M_C42 = 1
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Back button for list 1, marking 1. It first scrolls to and selects the address shown in the
    ''' TextBox, then loads the previous history entry into the TextBox for the next press.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト1_マーキング戻る1.Click
        ' FindItemWithText is a prefix search on the address column; when no row matches, only the
        ' history step below runs.
        If TextBox_リスト1_マーキング1.Text <> "" Then
            Dim jd As ListViewItem
            'あればカーソルを移動する
            jd = ListView_リスト1_アセンブラ表示.FindItemWithText(TextBox_リスト1_マーキング1.Text, False, 0, True)
            If jd Is Nothing Then
            Else
                ListView_リスト1_アセンブラ表示.TopItem = jd
                ListView_リスト1_アセンブラ表示.TopItem = jd
                ListView_リスト1_アセンブラ表示.TopItem = jd
                ListView_リスト1_アセンブラ表示.TopItem.Selected = True
                ListView_リスト1_アセンブラ表示.Select()
            End If
        End If

        ' The TextBox shows entry M_C11-1, so entry M_C11-2 is the one before it. Trace: after
        ' marking A then B, M_C11 is 2 and the box shows B. The first press scrolls to B, shows A
        ' and leaves M_C11 at 1. The second press scrolls to A, empties the box and sets M_C11 to
        ' 0. Later presses do nothing.
        If M_C11 >= 2 Then
            TextBox_リスト1_マーキング1.Text = M_ADD11(M_C11 - 2, 0)
            M_C11 = M_C11 - 1
        ElseIf M_C11 = 1 Then
            TextBox_リスト1_マーキング1.Text = ""
            M_C11 = 0
        End If
    End Sub

    ''' <summary>
    ''' Same jump-then-step-back as Button2_Click, on list 1's second marking history (M_ADD12,
    ''' M_C12).
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト1_マーキング戻る2.Click
        If TextBox_リスト1_マーキング2.Text <> "" Then
            Dim jd As ListViewItem
            'あればカーソルを移動する
            jd = ListView_リスト1_アセンブラ表示.FindItemWithText(TextBox_リスト1_マーキング2.Text, False, 0, True)
            If jd Is Nothing Then
            Else
                ListView_リスト1_アセンブラ表示.TopItem = jd
                ListView_リスト1_アセンブラ表示.TopItem = jd
                ListView_リスト1_アセンブラ表示.TopItem = jd
                ListView_リスト1_アセンブラ表示.TopItem.Selected = True
                ListView_リスト1_アセンブラ表示.Select()
            End If
        End If

        If M_C12 >= 2 Then
            TextBox_リスト1_マーキング2.Text = M_ADD12(M_C12 - 2, 0)
            M_C12 = M_C12 - 1
        ElseIf M_C12 = 1 Then
            TextBox_リスト1_マーキング2.Text = ""
            M_C12 = 0
        End If
    End Sub


    ''' <summary>
    ''' Same jump-then-step-back on list 2's first marking history (M_ADD21, M_C21).
    ''' </summary>
    Private Sub Button_リスト2_マーキング戻る1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト2_マーキング戻る1.Click
        If TextBox_リスト2_マーキング1.Text <> "" Then
            Dim jd As ListViewItem
            'あればカーソルを移動する
            jd = ListView_リスト2_アセンブラ表示.FindItemWithText(TextBox_リスト2_マーキング1.Text, False, 0, True)
            If jd Is Nothing Then
            Else
                ListView_リスト2_アセンブラ表示.TopItem = jd
                ListView_リスト2_アセンブラ表示.TopItem = jd
                ListView_リスト2_アセンブラ表示.TopItem = jd
                ListView_リスト2_アセンブラ表示.TopItem.Selected = True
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
    ''' Same jump-then-step-back on list 2's second marking history (M_ADD22, M_C22).
    ''' </summary>
    Private Sub Button_リスト2_マーキング戻る2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト2_マーキング戻る2.Click
        If TextBox_リスト2_マーキング2.Text <> "" Then
            Dim jd As ListViewItem
            'あればカーソルを移動する
            jd = ListView_リスト2_アセンブラ表示.FindItemWithText(TextBox_リスト2_マーキング2.Text, False, 0, True)
            If jd Is Nothing Then
            Else
                ListView_リスト2_アセンブラ表示.TopItem = jd
                ListView_リスト2_アセンブラ表示.TopItem = jd
                ListView_リスト2_アセンブラ表示.TopItem = jd
                ListView_リスト2_アセンブラ表示.TopItem.Selected = True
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
    ''' Same jump-then-step-back on list 3's first marking history (M_ADD31, M_C31).
    ''' </summary>
    Private Sub Button_リスト3_マーキング戻る1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト3_マーキング戻る1.Click
        If TextBox_リスト3_マーキング1.Text <> "" Then
            Dim jd As ListViewItem
            'あればカーソルを移動する
            jd = ListView_リスト3_アセンブラ表示.FindItemWithText(TextBox_リスト3_マーキング1.Text, False, 0, True)
            If jd Is Nothing Then
            Else
                ListView_リスト3_アセンブラ表示.TopItem = jd
                ListView_リスト3_アセンブラ表示.TopItem = jd
                ListView_リスト3_アセンブラ表示.TopItem = jd
                ListView_リスト3_アセンブラ表示.TopItem.Selected = True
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
    ''' Same jump-then-step-back on list 3's second marking history (M_ADD32, M_C32).
    ''' </summary>
    Private Sub Button_リスト3_マーキング戻る2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト3_マーキング戻る2.Click
        If TextBox_リスト3_マーキング2.Text <> "" Then
            Dim jd As ListViewItem
            'あればカーソルを移動する
            jd = ListView_リスト3_アセンブラ表示.FindItemWithText(TextBox_リスト3_マーキング2.Text, False, 0, True)
            If jd Is Nothing Then

            Else
                ListView_リスト3_アセンブラ表示.TopItem = jd
                ListView_リスト3_アセンブラ表示.TopItem = jd
                ListView_リスト3_アセンブラ表示.TopItem = jd
                ListView_リスト3_アセンブラ表示.TopItem.Selected = True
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
    ''' Same jump-then-step-back on list 4's first marking history (M_ADD41, M_C41).
    ''' </summary>
    Private Sub Button_リスト4_マーキング戻る1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト4_マーキング戻る1.Click
        If TextBox_リスト4_マーキング1.Text <> "" Then
            Dim jd As ListViewItem
            'あればカーソルを移動する
            jd = ListView_リスト4_アセンブラ表示.FindItemWithText(TextBox_リスト4_マーキング1.Text, False, 0, True)
            If jd Is Nothing Then
            Else
                ListView_リスト4_アセンブラ表示.TopItem = jd
                ListView_リスト4_アセンブラ表示.TopItem = jd
                ListView_リスト4_アセンブラ表示.TopItem = jd
                ListView_リスト4_アセンブラ表示.TopItem.Selected = True
                ListView_リスト4_アセンブラ表示.Select()

            End If
        End If

        If M_C41 >= 2 Then
            TextBox_リスト4_マーキング1.Text = M_ADD41(M_C41 - 2, 0)
            M_C41 = M_C41 - 1
        ElseIf M_C41 = 1 Then
            TextBox_リスト4_マーキング1.Text = ""
            M_C41 = 0
        End If
    End Sub

    ''' <summary>
    ''' Same jump-then-step-back on list 4's second marking history (M_ADD42, M_C42).
    ''' </summary>
    Private Sub Button_リスト4_マーキング戻る2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト4_マーキング戻る2.Click
        If TextBox_リスト4_マーキング2.Text <> "" Then
            Dim jd As ListViewItem
            'あればカーソルを移動する
            jd = ListView_リスト4_アセンブラ表示.FindItemWithText(TextBox_リスト4_マーキング2.Text, False, 0, True)
            If jd Is Nothing Then
            Else
                ListView_リスト4_アセンブラ表示.TopItem = jd
                ListView_リスト4_アセンブラ表示.TopItem = jd
                ListView_リスト4_アセンブラ表示.TopItem = jd
                ListView_リスト4_アセンブラ表示.TopItem.Selected = True
                ListView_リスト4_アセンブラ表示.Select()
            End If
        End If

        If M_C42 >= 2 Then
            TextBox_リスト4_マーキング2.Text = M_ADD42(M_C42 - 2, 0)
            M_C42 = M_C42 - 1
        ElseIf M_C42 = 1 Then
            TextBox_リスト4_マーキング2.Text = ""
            M_C42 = 0
        End If
    End Sub

    ''' <summary>
    ''' Each clear button hands off to the クリア_メモリ routine whose digits match its list and marking
    ''' number, here 1 and 1.
    ''' </summary>
    Private Sub Buttonリスト1_マーキングクリア1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonリスト1_マーキングクリア1.Click
        クリア_メモリ11()
    End Sub

    Private Sub Buttonリスト1_マーキングクリア2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonリスト1_マーキングクリア2.Click
        クリア_メモリ12()
    End Sub


    Private Sub Buttonリスト2_マーキングクリア1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonリスト2_マーキングクリア1.Click
        クリア_メモリ21()
    End Sub

    Private Sub Buttonリスト2_マーキングクリア2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonリスト2_マーキングクリア2.Click
        クリア_メモリ22()
    End Sub

    Private Sub Buttonリスト3_マーキングクリア1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonリスト3_マーキングクリア1.Click
        クリア_メモリ31()
    End Sub

    Private Sub Buttonリスト3_マーキングクリア2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonリスト3_マーキングクリア2.Click
        クリア_メモリ32()
    End Sub

    Private Sub Buttonリスト4_マーキングクリア1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonリスト4_マーキングクリア1.Click
        クリア_メモリ41()
    End Sub

    Private Sub Buttonリスト4_マーキングクリア2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonリスト4_マーキングクリア2.Click
        クリア_メモリ42()
    End Sub

    ''' <summary>
    ''' Runs on every keystroke as well as on the button, so the view follows the typed prefix:
    ''' typing "8" goes to the first address starting with 8, and "80" narrows it further. The row
    ''' is only scrolled to the top, not selected, and an empty box leaves the view alone.
    ''' </summary>
    Private Sub searchBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_リスト1_アドレスジャンプ.TextChanged, Button_リスト1_アドレスジャンプ.Click
        If TextBox_リスト1_アドレスジャンプ.Text <> "" Then
            Dim jd As ListViewItem
            'あればカーソルを移動する
            jd = ListView_リスト1_アセンブラ表示.FindItemWithText(TextBox_リスト1_アドレスジャンプ.Text, False, 0, True)
            If jd Is Nothing Then
            Else
                ListView_リスト1_アセンブラ表示.TopItem = jd
                ListView_リスト1_アセンブラ表示.TopItem = jd
                ListView_リスト1_アセンブラ表示.TopItem = jd
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same prefix jump as searchBox_TextChanged, applied to list 2.
    ''' </summary>
    Private Sub TextBox_リスト2_アドレスジャンプ_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_リスト2_アドレスジャンプ.TextChanged, Button_リスト2_アドレスジャンプ.Click
        If TextBox_リスト2_アドレスジャンプ.Text <> "" Then
            Dim jd As ListViewItem
            'あればカーソルを移動する
            jd = ListView_リスト2_アセンブラ表示.FindItemWithText(TextBox_リスト2_アドレスジャンプ.Text, False, 0, True)
            If jd Is Nothing Then
            Else
                ListView_リスト2_アセンブラ表示.TopItem = jd
                ListView_リスト2_アセンブラ表示.TopItem = jd
                ListView_リスト2_アセンブラ表示.TopItem = jd
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same prefix jump as searchBox_TextChanged, applied to list 3.
    ''' </summary>
    Private Sub TextBox_リスト3_アドレスジャンプ_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_リスト3_アドレスジャンプ.TextChanged, Button_リスト3_アドレスジャンプ.Click
        If TextBox_リスト3_アドレスジャンプ.Text <> "" Then
            Dim jd As ListViewItem
            'あればカーソルを移動する
            jd = ListView_リスト3_アセンブラ表示.FindItemWithText(TextBox_リスト3_アドレスジャンプ.Text, False, 0, True)
            If jd Is Nothing Then
            Else
                ListView_リスト3_アセンブラ表示.TopItem = jd
                ListView_リスト3_アセンブラ表示.TopItem = jd
                ListView_リスト3_アセンブラ表示.TopItem = jd
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same prefix jump as searchBox_TextChanged, applied to list 4.
    ''' </summary>
    Private Sub TextBox_リスト4_アドレスジャンプ_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_リスト4_アドレスジャンプ.TextChanged, Button_リスト4_アドレスジャンプ.Click
        If TextBox_リスト4_アドレスジャンプ.Text <> "" Then
            Dim jd As ListViewItem
            'あればカーソルを移動する
            jd = ListView_リスト4_アセンブラ表示.FindItemWithText(TextBox_リスト4_アドレスジャンプ.Text, False, 0, True)
            If jd Is Nothing Then
            Else
                ListView_リスト4_アセンブラ表示.TopItem = jd
                ListView_リスト4_アセンブラ表示.TopItem = jd
                ListView_リスト4_アセンブラ表示.TopItem = jd
            End If
        End If
    End Sub
    ''' <summary>
    ''' The four address-clear buttons share this handler, so the sender's Name is the only thing
    ''' that tells them apart. It is passed to テキストボタンNo取得, and the TextBox cleared is ADDR_TEXT at
    ''' index TEXTBUTTON_No, which is read right after that call.
    ''' </summary>
    Private Sub Button_リスト_アドレス消去_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_リスト1_アドレスクリア.Click, Button_リスト2_アドレスクリア.Click, Button_リスト4_アドレスクリア.Click, Button_リスト3_アドレスクリア.Click
        Dim btn As Button = CType(sender, Button)
        テキストボタンNo取得(btn.Name)
        ADDR_TEXT(TEXTBUTTON_No).Text = ""
    End Sub

End Class
