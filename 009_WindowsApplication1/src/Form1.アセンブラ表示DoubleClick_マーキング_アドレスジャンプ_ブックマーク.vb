' Handles the four disassembly lists: double-clicking a row records its address as a mark, and it
' can follow a four-digit "$" operand to the matching row in the same list or hand off to the
' other lists through リストジャンプ. Each list has two mark slots, chosen by radio button. Each slot
' keeps its history in an M_ADD array with a running counter M_C, and the back buttons walk that
' history in reverse. Address-jump boxes, bookmark combo boxes and the bookmark menu scroll to or
' store addresses by a prefix match on each row's first column. テキストボタンNo取得 sets the shared field
' TEXTBUTTON_No, which maps a control name to slot 1-4 for the bookmark and clear handlers.
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports Microsoft.Win32

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Shared by all four lists, but the list it works on comes from TabControl1.SelectedIndex
    ''' rather than from sender. It records the mark, tries the jump target, and only then advances
    ''' the slot counter, so every array write uses the counter value from before this click.
    ''' </summary>
    Private Sub ListView_アセンブラ表示_DoubleClick(sender As System.Object, e As System.EventArgs) Handles ListView_リスト1_アセンブラ表示.DoubleClick, ListView_リスト2_アセンブラ表示.DoubleClick, ListView_リスト3_アセンブラ表示.DoubleClick, ListView_リスト4_アセンブラ表示.DoubleClick
        リスト切替 = True
        ' Two-digit code: the tens digit is the list (1-4) and the ones digit is the mark slot (1
        ' or 2). After the jump step, the counter chain at the end uses it to pick which counter
        ' to advance.
        Dim アセンブラマーキング番号 As Integer

        Dim 選択行 As New ListViewItem

        ' Any tab index from 3 upward falls to list 4. MSG2 keeps the current list number (1-4) so
        ' that list is skipped when jumping into the others.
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

        ' An empty list exits here, before SelectedItems(0) is read.
        If list.Items.Count = 0 Then Exit Sub

        選択行 = list.SelectedItems(0)

        ' The row's Text (its first column) is the address that is stored as the mark and later
        ' used as the search key.
        list_ADD = 選択行.Text    'アセンブラニモニックのリスト(アドレス)を取得

        ' The checked radio button picks mark slot 1, otherwise slot 2. The address goes into the
        ' text box and into column 0 of the history row at the current counter. Column 1 gets
        ' "----" until a jump target replaces it.
        If TabControl1.SelectedIndex = 0 Then
            If RadioButton_リスト1_マーキング1.Checked = True Then
                TextBox_リスト1_マーキング1.Text = list_ADD 'アセンブラニモニックのリスト(アドレス)を取得
                M_ADD11(M_C11, 0) = list_ADD                '      リスト1マーキング1/メモリカウント加算
                M_ADD11(M_C11, 1) = "----"                  '      リスト1マーキング1/JMP/JAS アドレス
                アセンブラマーキング番号 = 11                '      リスト1マーキング1/ラベル番号
            Else
                TextBox_リスト1_マーキング2.Text = list_ADD 'アセンブラニモニックのリスト(アドレス)を取得
                M_ADD12(M_C12, 0) = list_ADD                '      リスト1マーキング2/メモリカウント加算
                M_ADD12(M_C12, 1) = "----"                  '      リスト1マーキング2/JMP/JAS アドレス
                アセンブラマーキング番号 = 12                '      リスト1マーキング2/ラベル番号
            End If
        ElseIf TabControl1.SelectedIndex = 1 Then
            If RadioButton_リスト2_マーキング1.Checked = True Then
                TextBox_リスト2_マーキング1.Text = list_ADD 'アセンブラニモニックのリスト(アドレス)を取得
                M_ADD21(M_C21, 0) = list_ADD                '      リスト2マーキング1/メモリカウント加算
                M_ADD21(M_C21, 1) = "----"                  '      リスト2マーキング1/JMP/JAS アドレス
                アセンブラマーキング番号 = 21                '      リスト2マーキング1/ラベル番号
            Else
                TextBox_リスト2_マーキング2.Text = list_ADD 'アセンブラニモニックのリスト(アドレス)を取得
                M_ADD22(M_C22, 0) = list_ADD                '      リスト2マーキング2/メモリカウント加算
                M_ADD22(M_C22, 1) = "----"                  '      リスト2マーキング2/JMP/JAS アドレス
                アセンブラマーキング番号 = 22                '      リスト2マーキング2/ラベル番号
            End If
        ElseIf TabControl1.SelectedIndex = 2 Then
            If RadioButton_リスト3_マーキング1.Checked = True Then
                TextBox_リスト3_マーキング1.Text = list_ADD 'アセンブラニモニックのリスト(アドレス)を取得
                M_ADD31(M_C31, 0) = list_ADD                '      リスト3マーキング1/メモリカウント加算
                M_ADD31(M_C31, 1) = "----"                  '      リスト3マーキング1/JMP/JAS アドレス
                アセンブラマーキング番号 = 31                '      リスト3マーキング1/ラベル番号
            Else
                TextBox_リスト3_マーキング2.Text = list_ADD 'アセンブラニモニックのリスト(アドレス)を取得
                M_ADD32(M_C32, 0) = list_ADD                '      リスト3マーキング2/メモリカウント加算
                M_ADD32(M_C32, 1) = "----"                  '      リスト3マーキング2/JMP/JAS アドレス
                アセンブラマーキング番号 = 32                '      リスト3マーキング2/ラベル番号
            End If
        Else
            If RadioButton_リスト4_マーキング1.Checked = True Then
                TextBox_リスト4_マーキング1.Text = list_ADD 'アセンブラニモニックのリスト(アドレス)を取得
                M_ADD41(M_C41, 0) = list_ADD                '      リスト4マーキング1/メモリカウント加算
                M_ADD41(M_C41, 1) = "----"                  '      リスト4マーキング1/JMP/JAS アドレス
                アセンブラマーキング番号 = 41               '      リスト4マーキング1/ラベル番号
            Else
                TextBox_リスト4_マーキング2.Text = list_ADD 'アセンブラニモニックのリスト(アドレス)を取得
                M_ADD42(M_C42, 0) = list_ADD                '      リスト4マーキング2/メモリカウント加算
                M_ADD42(M_C42, 1) = "----"                  '      リスト4マーキング2/JMP/JAS アドレス
                アセンブラマーキング番号 = 42               '      リスト4マーキング2/ラベル番号
            End If
        End If

        ' The operand in sub-item 3 is taken only if it is 5 or 7 characters long, starts with "$"
        ' and has no comma at index 3. For example, "$C000" yields "C000" and "$1234,X" yields
        ' "1234", while "$12,X" is rejected.
        If 選択行.SubItems(3).Text.Length = 5 OrElse 選択行.SubItems(3).Text.Length = 7 Then
            If 選択行.SubItems(3).Text.Substring(0, 1) = "$" AndAlso 選択行.SubItems(3).Text.Substring(3, 1) <> "," Then

                ' The four characters after "$" become the jump target. It is then written into
                ' column 1 of the same history row that received the mark above.
                list_JP = 選択行.SubItems(3).Text.Substring(1, 4)
                If TabControl1.SelectedIndex = 0 Then
                    If RadioButton_リスト1_マーキング1.Checked = True Then
                        M_ADD11(M_C11, 1) = list_JP                 '      リスト1マーキング1/JMP/JAS アドレス
                    Else
                        M_ADD12(M_C12, 1) = list_JP                 '      リスト1マーキング2/JMP/JAS アドレス
                    End If
                ElseIf TabControl1.SelectedIndex = 1 Then
                    If RadioButton_リスト2_マーキング1.Checked = True Then
                        M_ADD21(M_C21, 1) = list_JP                 '      リスト2マーキング1/JMP/JAS アドレス
                    Else
                        M_ADD22(M_C22, 1) = list_JP                 '      リスト2マーキング2/JMP/JAS アドレス
                    End If
                ElseIf TabControl1.SelectedIndex = 2 Then
                    If RadioButton_リスト3_マーキング1.Checked = True Then
                        M_ADD31(M_C31, 1) = list_JP                 '      リスト3マーキング1/JMP/JAS アドレス
                    Else
                        M_ADD32(M_C32, 1) = list_JP                 '      リスト3マーキング2/JMP/JAS アドレス
                    End If
                Else
                    If RadioButton_リスト4_マーキング1.Checked = True Then
                        M_ADD41(M_C41, 1) = list_JP                 '      リスト4マーキング1/JMP/JAS アドレス
                    Else
                        M_ADD42(M_C42, 1) = list_JP                 '      リスト4マーキング2/JMP/JAS アドレス
                    End If
                End If

                ' The search is a prefix match on the first column only and starts at row 0, so it
                ' returns the first row whose address begins with list_JP, or Nothing.
                Dim 確認 As ListViewItem = list.FindItemWithText(list_JP, False, 0, True)

                If Not 確認 Is Nothing Then
                    リスト切替 = False

                    ' 指定された項目を選択状態にする 
                    list.Items(確認.Index).Selected = True
                    ' Focuses the list so the row selected just above is shown in an active
                    ' control.
                    list.Select()
                    Dim N As Integer = 確認.Index
                    ' Scrolls to the bottom first, then goes back up. A target in the last 40 rows
                    ' instead gets EnsureVisible(Count - 40), or row 0 in a shorter list; any other
                    ' target is set as TopItem.
                    ' With 1000 rows, N = 970 gives 959 < 970 and calls EnsureVisible(960), while
                    ' N = 900 is put at the top.
                    list.EnsureVisible(list.Items.Count - 1) 'リストを一番下までスクロールする 
                    If list.Items.Count - 41 < N Then
                        list.EnsureVisible(Math.Max(0, list.Items.Count - 40))
                    Else
                        'ハイライト表示した項目がリストの先頭に来るようにする 
                        'ItemスクロールバーがTopに設定される 
                        list.TopItem = 確認
                        '再度実行しないとうまくスクロールされない
                        list.TopItem = 確認
                        list.TopItem = 確認
                    End If
                End If
                ' Each of these four blocks reassigns list even when it does not jump, so after
                ' them list refers to the last other list assigned. リストジャンプ takes no arguments, so
                ' list, list_lbl, TAB_No and MSG1 are set just before each call. The calls run
                ' only when the target was not found in the current list and the other list has
                ' rows.
                If MSG2 <> 1 Then
                    list = ListView_リスト1_アセンブラ表示
                    If リスト切替 AndAlso list.Items.Count <> 0 Then
                        list_lbl = Label_リストからリスト1
                        TAB_No = 0
                        MSG1 = 1
                        リストジャンプ() 'リストジャンプ
                    End If
                End If
                If MSG2 <> 2 Then
                    list = ListView_リスト2_アセンブラ表示
                    If リスト切替 AndAlso list.Items.Count <> 0 Then
                        list_lbl = Label_リストからリスト2
                        TAB_No = 1
                        MSG1 = 2
                        リストジャンプ() 'リストジャンプ
                    End If
                End If
                If MSG2 <> 3 Then
                    list = ListView_リスト3_アセンブラ表示
                    If リスト切替 AndAlso list.Items.Count <> 0 Then
                        list_lbl = Label_リストからリスト3
                        TAB_No = 2
                        MSG1 = 3
                        リストジャンプ() 'リストジャンプ
                    End If
                End If
                If MSG2 <> 4 Then
                    list = ListView_リスト4_アセンブラ表示
                    If リスト切替 AndAlso list.Items.Count <> 0 Then
                        list_lbl = Label_リストからリスト4
                        TAB_No = 3
                        MSG1 = 4
                        リストジャンプ() 'リストジャンプ
                    End If
                End If

            End If
        End If
        ' The counter for the slot just written moves to the next history row. When it reaches 100
        ' the history wraps.
        If アセンブラマーキング番号 = 11 Then
            M_C11 = M_C11 + 1
            If M_C11 = 100 Then
                MsgBox("「リスト1」の「メモリー(M1)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                ' Wrap example: with M_C11 = 99, this click wrote row 99 and the counter became
                ' 100. Row 0 now gets that same address from the text box and the counter restarts
                ' at 1, so rows 0-99 are the only ones ever written.
                M_ADD11(0, 0) = TextBox_リスト1_マーキング1.Text
                M_C11 = 1
            End If
        ElseIf アセンブラマーキング番号 = 12 Then
            M_C12 = M_C12 + 1
            If M_C12 = 100 Then
                MsgBox("「リスト1」の「メモリー(M2)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                M_ADD12(0, 0) = TextBox_リスト1_マーキング2.Text
                M_C12 = 1
            End If
        ElseIf アセンブラマーキング番号 = 21 Then
            M_C21 = M_C21 + 1
            If M_C21 = 100 Then
                MsgBox("「リスト2」の「メモリー(M1)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                M_ADD21(0, 0) = TextBox_リスト2_マーキング1.Text
                M_C21 = 1
            End If
        ElseIf アセンブラマーキング番号 = 22 Then
            M_C22 = M_C22 + 1
            If M_C22 = 100 Then
                MsgBox("「リスト2」の「メモリー(M2)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                M_ADD22(0, 0) = TextBox_リスト2_マーキング2.Text
                M_C22 = 1
            End If
        ElseIf アセンブラマーキング番号 = 31 Then
            M_C31 = M_C31 + 1
            If M_C31 = 100 Then
                MsgBox("「リスト3」の「メモリー(M1)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                M_ADD31(0, 0) = TextBox_リスト3_マーキング1.Text
                M_C31 = 1
            End If
        ElseIf アセンブラマーキング番号 = 32 Then
            M_C32 = M_C32 + 1
            If M_C32 = 100 Then
                MsgBox("「リスト3」の「メモリー(M2)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                M_ADD32(0, 0) = TextBox_リスト3_マーキング2.Text
                M_C32 = 1
            End If
        ElseIf アセンブラマーキング番号 = 41 Then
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
    End Sub


    ''' <summary>
    ''' Back button for list 1, slot 1. It first scrolls to and selects the address currently in the
    ''' text box, then steps the text box back one entry in M_ADD11. The box therefore always shows
    ''' the next place a press will go.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button_リスト1_マーキング戻る1.Click
        If TextBox_リスト1_マーキング1.Text <> "" Then
            Dim 確認 As ListViewItem = ListView_リスト1_アセンブラ表示.FindItemWithText(TextBox_リスト1_マーキング1.Text, False, 0, True)

            If Not 確認 Is Nothing Then

                'ハイライト表示する項目がリストの先頭に来るようにする 
                'ItemスクロールバーがTopに設定される 

                With ListView_リスト1_アセンブラ表示
                    .TopItem = 確認
                    .TopItem = 確認
                    .TopItem = 確認

                    .TopItem.Selected = True
                    .Select()

                End With

            End If
        End If

        ' Example: marks A, B and C in rows 0-2 leave M_C11 = 3 with C shown. Presses go to C (box
        ' becomes B, counter 2), then to B (box A, counter 1), then to A (box empty, counter 0). A
        ' fourth press does nothing. The next double-click then writes at the lowered counter,
        ' overwriting the later history.
        If M_C11 >= 2 Then
            TextBox_リスト1_マーキング1.Text = M_ADD11(M_C11 - 2, 0)
            M_C11 = M_C11 - 1
        ElseIf M_C11 = 1 Then
            TextBox_リスト1_マーキング1.Text = ""
            M_C11 = 0
        End If
    End Sub
    ''' <summary>
    ''' Same back step as above, for list 1 slot 2, using M_ADD12 and M_C12.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button_リスト1_マーキング戻る2.Click
        If TextBox_リスト1_マーキング2.Text <> "" Then
            Dim 確認 As ListViewItem = ListView_リスト1_アセンブラ表示.FindItemWithText(TextBox_リスト1_マーキング2.Text, False, 0, True)

            If Not 確認 Is Nothing Then

                'ハイライト表示する項目がリストの先頭に来るようにする 
                'ItemスクロールバーがTopに設定される 

                With ListView_リスト1_アセンブラ表示
                    .TopItem = 確認
                    .TopItem = 確認
                    .TopItem = 確認

                    .TopItem.Selected = True
                    .Select()
                End With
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
    ''' Same back step for list 2 slot 1, using M_ADD21 and M_C21.
    ''' </summary>
    Private Sub Button_リスト2_マーキング戻る1_Click(sender As System.Object, e As System.EventArgs) Handles Button_リスト2_マーキング戻る1.Click
        If TextBox_リスト2_マーキング1.Text <> "" Then
            Dim 確認 As ListViewItem = ListView_リスト2_アセンブラ表示.FindItemWithText(TextBox_リスト2_マーキング1.Text, False, 0, True)

            If Not 確認 Is Nothing Then
                'ハイライト表示する項目がリストの先頭に来るようにする 
                'ItemスクロールバーがTopに設定される 
                With ListView_リスト2_アセンブラ表示
                    .TopItem = 確認
                    .TopItem = 確認
                    .TopItem = 確認

                    .TopItem.Selected = True
                    .Select()
                End With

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
    ''' Same back step for list 2 slot 2, using M_ADD22 and M_C22.
    ''' </summary>
    Private Sub Button_リスト2_マーキング戻る2_Click(sender As System.Object, e As System.EventArgs) Handles Button_リスト2_マーキング戻る2.Click
        If TextBox_リスト2_マーキング2.Text <> "" Then
            Dim 確認 As ListViewItem = ListView_リスト2_アセンブラ表示.FindItemWithText(TextBox_リスト2_マーキング2.Text, False, 0, True)

            If Not 確認 Is Nothing Then

                'ハイライト表示する項目がリストの先頭に来るようにする 
                'ItemスクロールバーがTopに設定される 
                With ListView_リスト2_アセンブラ表示
                    .TopItem = 確認
                    .TopItem = 確認
                    .TopItem = 確認

                    .TopItem.Selected = True
                    .Select()

                End With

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
    ''' Same back step for list 3 slot 1, using M_ADD31 and M_C31.
    ''' </summary>
    Private Sub Button_リスト3_マーキング戻る1_Click(sender As System.Object, e As System.EventArgs) Handles Button_リスト3_マーキング戻る1.Click
        If TextBox_リスト3_マーキング1.Text <> "" Then
            Dim 確認 As ListViewItem = ListView_リスト3_アセンブラ表示.FindItemWithText(TextBox_リスト3_マーキング1.Text, False, 0, True)

            If Not 確認 Is Nothing Then

                'ハイライト表示する項目がリストの先頭に来るようにする 
                'ItemスクロールバーがTopに設定される 
                With ListView_リスト3_アセンブラ表示
                    .TopItem = 確認
                    .TopItem = 確認
                    .TopItem = 確認

                    .TopItem.Selected = True
                    .Select()

                End With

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
    ''' Same back step for list 3 slot 2, using M_ADD32 and M_C32.
    ''' </summary>
    Private Sub Button_リスト3_マーキング戻る2_Click(sender As System.Object, e As System.EventArgs) Handles Button_リスト3_マーキング戻る2.Click
        If TextBox_リスト3_マーキング2.Text <> "" Then
            Dim 確認 As ListViewItem = ListView_リスト3_アセンブラ表示.FindItemWithText(TextBox_リスト3_マーキング2.Text, False, 0, True)

            If Not 確認 Is Nothing Then

                'ハイライト表示する項目がリストの先頭に来るようにする 
                'ItemスクロールバーがTopに設定される 
                With ListView_リスト3_アセンブラ表示
                    .TopItem = 確認
                    .TopItem = 確認
                    .TopItem = 確認

                    .TopItem.Selected = True
                    .Select()
                End With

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
    ''' Same back step for list 4 slot 1, using M_ADD41 and M_C41.
    ''' </summary>
    Private Sub Button_リスト4_マーキング戻る1_Click(sender As System.Object, e As System.EventArgs) Handles Button_リスト4_マーキング戻る1.Click
        If TextBox_リスト4_マーキング1.Text <> "" Then
            Dim 確認 As ListViewItem = ListView_リスト4_アセンブラ表示.FindItemWithText(TextBox_リスト4_マーキング1.Text, False, 0, True)

            If Not 確認 Is Nothing Then

                'ハイライト表示する項目がリストの先頭に来るようにする 
                'ItemスクロールバーがTopに設定される 
                With ListView_リスト4_アセンブラ表示
                    .TopItem = 確認
                    .TopItem = 確認
                    .TopItem = 確認

                    .TopItem.Selected = True
                    .Select()

                End With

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
    ''' Same back step for list 4 slot 2, using M_ADD42 and M_C42.
    ''' </summary>
    Private Sub Button_リスト4_マーキング戻る2_Click(sender As System.Object, e As System.EventArgs) Handles Button_リスト4_マーキング戻る2.Click
        If TextBox_リスト4_マーキング2.Text <> "" Then
            Dim 確認 As ListViewItem = ListView_リスト4_アセンブラ表示.FindItemWithText(TextBox_リスト4_マーキング2.Text, False, 0, True)

            If Not 確認 Is Nothing Then

                'ハイライト表示する項目がリストの先頭に来るようにする 
                'ItemスクロールバーがTopに設定される 
                With ListView_リスト4_アセンブラ表示
                    .TopItem = 確認
                    .TopItem = 確認
                    .TopItem = 確認

                    .TopItem.Selected = True
                    .Select()
                End With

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
    ''' Runs on every keystroke as well as on the button, so the list follows the typed prefix.
    ''' Typing "C" jumps to the first address starting with "C", then "C0" narrows it further.
    ''' Unlike the back buttons, it only scrolls and leaves the selection alone.
    ''' </summary>
    Private Sub searchBox_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox_リスト1_アドレスジャンプ.TextChanged, Button_リスト1_アドレスジャンプ.Click
        If TextBox_リスト1_アドレスジャンプ.Text <> "" Then
            Dim 確認 As ListViewItem = ListView_リスト1_アセンブラ表示.FindItemWithText(TextBox_リスト1_アドレスジャンプ.Text, False, 0, True)

            If Not 確認 Is Nothing Then

                'ハイライト表示する項目がリストの先頭に来るようにする 
                'ItemスクロールバーがTopに設定される 
                With ListView_リスト1_アセンブラ表示
                    .TopItem = 確認
                    .TopItem = 確認
                    .TopItem = 確認

                End With

            End If
        End If
    End Sub
    ''' <summary>
    ''' Prefix address jump for list 2, run on typing or on its button.
    ''' </summary>
    Private Sub TextBox_リスト2_アドレスジャンプ_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox_リスト2_アドレスジャンプ.TextChanged, Button_リスト2_アドレスジャンプ.Click
        If TextBox_リスト2_アドレスジャンプ.Text <> "" Then
            Dim 確認 As ListViewItem = ListView_リスト2_アセンブラ表示.FindItemWithText(TextBox_リスト2_アドレスジャンプ.Text, False, 0, True)

            If Not 確認 Is Nothing Then

                'ハイライト表示する項目がリストの先頭に来るようにする 
                'ItemスクロールバーがTopに設定される 
                With ListView_リスト2_アセンブラ表示
                    .TopItem = 確認
                    .TopItem = 確認
                    .TopItem = 確認

                End With

            End If
        End If
    End Sub
    ''' <summary>
    ''' Prefix address jump for list 3, run on typing or on its button.
    ''' </summary>
    Private Sub TextBox_リスト3_アドレスジャンプ_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox_リスト3_アドレスジャンプ.TextChanged, Button_リスト3_アドレスジャンプ.Click
        If TextBox_リスト3_アドレスジャンプ.Text <> "" Then
            Dim 確認 As ListViewItem = ListView_リスト3_アセンブラ表示.FindItemWithText(TextBox_リスト3_アドレスジャンプ.Text, False, 0, True)

            If Not 確認 Is Nothing Then

                'ハイライト表示する項目がリストの先頭に来るようにする 
                'ItemスクロールバーがTopに設定される 
                With ListView_リスト3_アセンブラ表示
                    .TopItem = 確認
                    .TopItem = 確認
                    .TopItem = 確認

                End With

            End If
        End If
    End Sub
    ''' <summary>
    ''' Prefix address jump for list 4, run on typing or on its button.
    ''' </summary>
    Private Sub TextBox_リスト4_アドレスジャンプ_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox_リスト4_アドレスジャンプ.TextChanged, Button_リスト4_アドレスジャンプ.Click
        If TextBox_リスト4_アドレスジャンプ.Text <> "" Then
            Dim 確認 As ListViewItem = ListView_リスト4_アセンブラ表示.FindItemWithText(TextBox_リスト4_アドレスジャンプ.Text, False, 0, True)

            If Not 確認 Is Nothing Then

                'ハイライト表示する項目がリストの先頭に来るようにする 
                'ItemスクロールバーがTopに設定される 
                With ListView_リスト4_アセンブラ表示
                    .TopItem = 確認
                    .TopItem = 確認
                    .TopItem = 確認

                End With

            End If
        End If
    End Sub

    ''' <summary>
    ''' One handler for all four clear buttons; the button's name decides which address-jump box is
    ''' emptied.
    ''' </summary>
    Private Sub Button_リスト_アドレス消去_Click(sender As System.Object, e As System.EventArgs) Handles _
        Button_リスト1_アドレスクリア.Click, _
        Button_リスト2_アドレスクリア.Click, _
        Button_リスト3_アドレスクリア.Click, _
        Button_リスト4_アドレスクリア.Click

        Dim ボタン As Button = DirectCast(sender, Button)  'アドレスクリア処理
        'コントロール名の取得
        テキストボタンNo取得(ボタン.Name)
        ' ADDR_TEXT is indexed 1-4 here, matching the slot numbers set by テキストボタンNo取得.
        ADDR_TEXT(TEXTBUTTON_No).Text = ""
    End Sub

    ''' <summary>
    ''' Maps a control name to slot 1-4 by storing it in the field TEXTBUTTON_No. The callers ignore
    ''' the return value and read the field instead. With no As clause, the return type is Object.
    ''' </summary>
    Function テキストボタンNo取得(ByVal テキストボタン名 As String)

        Select Case テキストボタン名
            Case "Button_BM1", "Button_CL_BM1", "Button_JP_BM1", "TextBox_BM1", "Button_TCL_BM1", "Button_リスト1_アドレスクリア"

                TEXTBUTTON_No = 1

            Case "Button_BM2", "Button_CL_BM2", "Button_JP_BM2", "TextBox_BM2", "Button_TCL_BM2", "Button_リスト2_アドレスクリア"
                TEXTBUTTON_No = 2

            Case "Button_BM3", "Button_CL_BM3", "Button_JP_BM3", "TextBox_BM3", "Button_TCL_BM3", "Button_リスト3_アドレスクリア"
                TEXTBUTTON_No = 3
            Case "Button_BM4", "Button_CL_BM4", "Button_JP_BM4", "TextBox_BM4", "Button_TCL_BM4", "Button_リスト4_アドレスクリア"
                TEXTBUTTON_No = 4
            ' An unknown name leaves TEXTBUTTON_No at whatever value it last held.
            Case Else

        End Select
        Return TEXTBUTTON_No

    End Function

    ''' <summary>
    ''' Adds the text from the slot's bookmark text box to that slot's combo box and selects the new
    ''' entry.
    ''' </summary>
    Private Sub Button_BM_Click(sender As System.Object, e As System.EventArgs) Handles Button_BM1.Click, Button_BM2.Click, Button_BM3.Click, Button_BM4.Click

        Dim ボタン As Button = DirectCast(sender, Button)  'ブックマーク追加処理

        テキストボタンNo取得(ボタン.Name)

        Dim 書込み As String = BM_TEXT(TEXTBUTTON_No).Text

        ' An empty text adds nothing; duplicate entries are not checked and get added again.
        If 書込み = "" Then Exit Sub

        BM_COMB(TEXTBUTTON_No).Items.Add(書込み)             '追加
        BM_COMB(TEXTBUTTON_No).SelectedIndex = BM_COMB(TEXTBUTTON_No).Items.Count - 1 '最後を選択状態にする

    End Sub

    ''' <summary>
    ''' Empties only the bookmark text box of the pressed button's slot; the combo box entries stay.
    ''' </summary>
    Private Sub Button_TCL_BM_Click(sender As System.Object, e As System.EventArgs) Handles Button_TCL_BM1.Click, Button_TCL_BM2.Click, Button_TCL_BM3.Click, Button_TCL_BM4.Click

        Dim ボタン As Button = DirectCast(sender, Button)  'テキストクリア処理

        テキストボタンNo取得(ボタン.Name)

        BM_TEXT(TEXTBUTTON_No).Text = ""

    End Sub

    ''' <summary>
    ''' Removes the currently selected bookmark from the slot's combo box.
    ''' </summary>
    Private Sub Button_CL_BM_Click(sender As System.Object, e As System.EventArgs) Handles Button_CL_BM1.Click, Button_CL_BM2.Click, Button_CL_BM3.Click, Button_CL_BM4.Click

        Dim ボタン As Button = DirectCast(sender, Button) 'ブックマーク削除処理


        テキストボタンNo取得(ボタン.Name)
        ' Both guards are needed because RemoveAt would fail on an index of -1, which is what
        ' SelectedIndex returns when nothing is selected.
        If BM_COMB(TEXTBUTTON_No).Items.Count = 0 Then Exit Sub
        If BM_COMB(TEXTBUTTON_No).SelectedIndex < 0 Then Exit Sub
        BM_COMB(TEXTBUTTON_No).Items.RemoveAt(BM_COMB(TEXTBUTTON_No).SelectedIndex)

    End Sub

    ''' <summary>
    ''' Jumps to the bookmark selected in the slot's combo box. The リスト array is indexed from 0, so
    ''' slot n uses リスト(n - 1), while BM_COMB uses n directly.
    ''' </summary>
    Private Sub Button_JP_BM_Click(sender As System.Object, e As System.EventArgs) Handles Button_JP_BM1.Click, Button_JP_BM2.Click, Button_JP_BM3.Click, Button_JP_BM4.Click

        Dim ボタン As Button = DirectCast(sender, Button)  'ブックマーク選択ジャンプ

        テキストボタンNo取得(ボタン.Name)

        ブックマークJP(リスト(TEXTBUTTON_No - 1), CStr(BM_COMB(TEXTBUTTON_No).SelectedItem))

    End Sub

    ''' <summary>
    ''' Scrolls the given list so the first row whose address starts with アドレス is at the top. The
    ''' row is not selected, and nothing happens when no row matches.
    ''' </summary>
    Public Sub ブックマークJP(ByVal リスト As ListView, ByVal アドレス As String)

        Dim 確認 As ListViewItem = リスト.FindItemWithText(アドレス, False, 0, True)

        If Not 確認 Is Nothing Then

            'ハイライト表示する項目がリストの先頭に来るようにする 
            'ItemスクロールバーがTopに設定される 
            With リスト
                .TopItem = 確認
                .TopItem = 確認
                .TopItem = 確認


            End With

        End If
    End Sub




    ''' <summary>
    ''' Context-menu bookmark: stores the selected row's address in the combo box for the current
    ''' tab and selects it, with tab index 3 or higher going to the fourth box.
    ''' </summary>
    Private Sub ToolStripMenuItem_BM_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem_BM.Click
        'ディスアセンブラのリストのブックマーク追加処理
        リスト判定()

        ' After リスト判定 runs, this handler reads リスト表示 and list, and goes no further when リスト表示 is
        ' False.
        If リスト表示 = False Then Exit Sub

        Dim 選択行 As New ListViewItem

        選択行 = list.SelectedItems(0)

        If TabControl1.SelectedIndex = 0 Then

            ComboBox_BM1.Items.Add(選択行.Text) '追加
            ComboBox_BM1.SelectedIndex = ComboBox_BM1.Items.Count - 1 '最後を選択状態にする

        ElseIf TabControl1.SelectedIndex = 1 Then

            ComboBox_BM2.Items.Add(選択行.Text) '追加
            ComboBox_BM2.SelectedIndex = ComboBox_BM2.Items.Count - 1 '最後を選択状態にする

        ElseIf TabControl1.SelectedIndex = 2 Then

            ComboBox_BM3.Items.Add(選択行.Text) '追加
            ComboBox_BM3.SelectedIndex = ComboBox_BM3.Items.Count - 1 '最後を選択状態にする

        Else

            ComboBox_BM4.Items.Add(選択行.Text) '追加
            ComboBox_BM4.SelectedIndex = ComboBox_BM4.Items.Count - 1 '最後を選択状態にする
        End If

    End Sub


End Class
