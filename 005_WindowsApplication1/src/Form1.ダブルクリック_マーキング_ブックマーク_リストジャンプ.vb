' Handles navigation within three assembler listings, each shown on a tab of TabControl1.
' Double-clicking a row records its address in one of two marker histories for that list. When the
' row's operand is a "$" address, the handler searches the current list for it, then the others,
' and offers to switch tabs. Marker back buttons walk each history backwards, address and bookmark
' controls jump to the first row whose text starts with a given address, and a ROM search list
' feeds リストオール検索. The handlers share fields: list is the ListView being searched, list_JP the
' target, list_ADD the source address, リスト切替 stays True until some list contains the target, and
' TAB_No, MSG1, MSG2 and list_lbl must be set before リストジャンプ runs.
Partial Public Class Form1
    Inherits Form

#Region "アセンブラ表示ダブルクリック"
    '////////////////////////////////////////////////////////////////////
    'アセンブラリスト ダブルクリック
    '////////////////////////////////////////////////////////////////////
    Private Sub ListView_アセンブラ表示_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles ListView_リスト1_アセンブラ表示.DoubleClick, ListView_リスト2_アセンブラ表示.DoubleClick, ListView_リスト3_アセンブラ表示.DoubleClick
        リスト切替 = True
        ' Holds a two-digit code for the list and marker whose history was written (11 for list 1
        ' marker 1, up to 32 for list 3 marker 2). It stays 0 when the tab index is not 0 to 2, so
        ' the counting block at the end then updates nothing.
        Dim MAC_Num As Integer ''実行カウント
        Dim ary As New ListViewItem  ''インスタンス

        ''リスト取得
        If TabControl1.SelectedIndex = 0 Then
            ' list is the ListView searched below and is later reassigned to the other lists
            ' before each call to リストジャンプ. MSG2 records the source list number 1 to 3, which
            ' decides which list is skipped in the cross-list search and which number appears in
            ' the jump label.
            list = ListView_リスト1_アセンブラ表示 '
            MSG2 = 1

        ElseIf TabControl1.SelectedIndex = 1 Then
            list = ListView_リスト2_アセンブラ表示 '
            MSG2 = 2

        ElseIf TabControl1.SelectedIndex = 2 Then
            list = ListView_リスト3_アセンブラ表示 '
            MSG2 = 3
        End If

        ' An empty listing has nothing to select, so nothing is recorded and no counter moves.
        If list.Items.Count = 0 Then Exit Sub


        ' Only the first selected row is used. Its Text is the row address, kept in list_ADD so
        ' that リストジャンプ can show it in the label as the jump source.
        ary = list.SelectedItems(0)
        list_ADD = ary.Text '' 選択行：$8000

        ''リストに配置
        If TabControl1.SelectedIndex = 0 Then
            ' The checked radio button chooses which of the two marker histories receives the
            ' address. The textbox shows it, and the array row at the current counter stores it in
            ' column 0 with "----" in column 1 as a placeholder. The counter is not advanced here
            ' but in the counting block at the end, so the row written is the one at the counter's
            ' value before the increment.
            If RadioButton_リスト1_マーキング1.Checked = True Then
                TextBox_リスト1_マーキング1.Text = list_ADD
                M_ADD11(M_C11, 0) = list_ADD
                M_ADD11(M_C11, 1) = "----"
                MAC_Num = 11
            Else
                TextBox_リスト1_マーキング2.Text = list_ADD
                M_ADD12(M_C12, 0) = list_ADD
                M_ADD12(M_C12, 1) = "----"
                MAC_Num = 12
            End If
        ElseIf TabControl1.SelectedIndex = 1 Then
            ' Same recording for list 2, into M_ADD21 or M_ADD22 at their own counters.
            If RadioButton_リスト2_マーキング1.Checked = True Then
                TextBox_リスト2_マーキング1.Text = list_ADD
                M_ADD21(M_C21, 0) = list_ADD
                M_ADD21(M_C21, 1) = "----"
                MAC_Num = 21
            Else
                TextBox_リスト2_マーキング2.Text = list_ADD
                M_ADD22(M_C22, 0) = list_ADD
                M_ADD22(M_C22, 1) = "----"
                MAC_Num = 22
            End If
        ElseIf TabControl1.SelectedIndex = 2 Then
            ' Same recording for list 3, into M_ADD31 or M_ADD32.
            If RadioButton_リスト3_マーキング1.Checked = True Then
                TextBox_リスト3_マーキング1.Text = list_ADD
                M_ADD31(M_C31, 0) = list_ADD
                M_ADD31(M_C31, 1) = "----"
                MAC_Num = 31
            Else
                TextBox_リスト3_マーキング2.Text = list_ADD
                M_ADD32(M_C32, 0) = list_ADD
                M_ADD32(M_C32, 1) = "----"
                MAC_Num = 32
            End If
        End If

        ''選択行の内容が "JMP/JSR $****" ならば、
        ''選択行：$8036  $406C

        ''**JP用
        If ary.SubItems(3).Text.Length = 5 Or ary.SubItems(3).Text.Length = 7 Then ''ADCの場合、文字数が7になる
            ' The operand column (sub-item 3) is taken as a jump target only when it has 5 or 7
            ' characters, starts with "$", and its fourth character is not a comma. The four
            ' characters after "$" become list_JP, so "$406C" gives "406C".
            If ary.SubItems(3).Text.Substring(0, 1) = "$" Then
                If ary.SubItems(3).Text.Substring(3, 1) <> "," Then
                    list_JP = ary.SubItems(3).Text.Substring(1, 4) ''$4425.font_change などが発生するので抽出する
                    ''リストに配置
                    If TabControl1.SelectedIndex = 0 Then
                        If RadioButton_リスト1_マーキング1.Checked = True Then
                            ' The extracted target replaces the "----" placeholder in column 1 of
                            ' the same history row, pairing the recorded address with its jump
                            ' target.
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
                    End If


                    ''同タブ内
                    ''選択行：$8036  $406C
                    Dim itemFocus As ListViewItem = list.FindItemWithText(list_JP, False, 0, True)
                    '' リストアイテムが見つかったか調べる
                    If (Not itemFocus Is Nothing) Then
                        リスト切替 = False
                        ' The source list is searched first, by prefix on the row text only,
                        ' starting at row 0. A hit clears リスト切替 so that none of the other lists is
                        ' searched below; the row is then selected and the listing gets focus.
                        list.Items(itemFocus.Index).Selected = True '
                        list.Select()
                        Dim indexNo As Integer
                        indexNo = itemFocus.Index
                        ' Scrolls to the last row first, then places the target. If the target
                        ' lies within the last 40 rows (Count - 41 < index), EnsureVisible(Count -
                        ' 40) keeps the view near the end; otherwise the target becomes the top
                        ' row. With 100 rows, index 70 gives 59 < 70, so row 60 is made visible;
                        ' index 30 gives 59 < 30 false, so row 30 goes to the top.
                        list.EnsureVisible(list.Items.Count - 1) '
                        ' 最終行とサーチ行の行数の差が取得行数の40未満の場合、
                        If (list.Items.Count - 41) < indexNo Then
                            ' 取得行数を超える手前まで表示する
                            list.EnsureVisible(list.Items.Count - 40)
                        Else
                            list.TopItem = itemFocus '
                            list.TopItem = itemFocus '
                            list.TopItem = itemFocus '
                        End If
                    End If
                    ' When the source list lacks the target, the other two lists are tried in
                    ' order 1, 2, 3, skipping the source, each only while リスト切替 is still True.
                    ' リストジャンプ clears it as soon as a list holds the target, whether or not the
                    ' user accepts the switch, so at most one prompt appears. The assignment to
                    ' list comes before the リスト切替 check, so afterwards list refers to the last
                    ' list visited, not to the source list.
                    If MSG2 <> 1 Then
                        list = ListView_リスト1_アセンブラ表示 '
                        If リスト切替 = True Then  '' $***↲が同一ページにない場合
                            If list.Items.Count <> 0 Then '' リスト内にデータが無ければ、判断しない
                                ' list_lbl is the label リストジャンプ writes the "source → target" text
                                ' into when the user accepts. TAB_No is the tab it selects, and
                                ' MSG1 the list number shown in its prompt.
                                list_lbl = Label_リストからリスト1
                                TAB_No = 0
                                MSG1 = 1
                                リストジャンプ()
                            End If '-------------------------------------------------------------------------------------------
                        End If '-------------------------------------------------------------------------------------------
                    End If
                    ' Same step for list 2, which is selected as tab index 1.
                    If MSG2 <> 2 Then
                        list = ListView_リスト2_アセンブラ表示 '
                        If リスト切替 = True Then  '' $***↲が同一ページにない場合
                            If list.Items.Count <> 0 Then '' リスト内にデータが無ければ、判断しない
                                list_lbl = Label_リストからリスト2
                                TAB_No = 1
                                MSG1 = 2
                                リストジャンプ()
                            End If '----------------------------------------------------------------------------------------
                        End If '-------------------------------------------------------------------------------------------
                    End If
                    If MSG2 <> 3 Then
                        list = ListView_リスト3_アセンブラ表示 '
                        If リスト切替 = True Then  '' $***↲が同一ページにない場合
                            If list.Items.Count <> 0 Then '' リスト内にデータが無ければ、判断しない
                                list_lbl = Label_リストからリスト3
                                TAB_No = 2
                                MSG1 = 3
                                リストジャンプ()
                            End If '----------------------------------------------------------------------------------------
                        End If '-------------------------------------------------------------------------------------------
                    End If
                End If
            End If
        End If

        ''* メモリーカウント*************************************************************


        ''**M11
        If MAC_Num = 11 Then
            ' The counter advances after the row at its old value was written, so it points at the
            ' row the next double-click will write.
            M_C11 = M_C11 + 1
            ' メモリー数が100になったらメッセージを表示
            If M_C11 = 100 Then
                ' On reaching 100, the history restarts instead of growing. After the warning, row
                ' 0 is overwritten with the address just put in the marker textbox and the counter
                ' becomes 1, so the next address goes to row 1. For example, the 100th marking
                ' writes row 99 and the counter reaches 100; the history then restarts with that
                ' address in row 0. The arrays are therefore written at rows up to 99, and column
                ' 1 of row 0 is not updated here.
                MsgBox("「リスト1」の「メモリー(M1)」が100になりましたのでクリアします。", _
                           MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "クリア")

                '次の1カウント目と2カウント目を
                M_ADD11(0, 0) = TextBox_リスト1_マーキング1.Text
                M_C11 = 1
            End If

        ElseIf MAC_Num = 12 Then
            ' Same wrap rule for list 1 marker 2.
            M_C12 = M_C12 + 1
            ' メモリー数が100になったらメッセージを表示
            If M_C12 = 100 Then
                MsgBox("「リスト1」の「メモリー(M2)」が100になりましたのでクリアします。", _
                       MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "クリア")

                '次の1カウント目と2カウント目を
                M_ADD12(0, 0) = TextBox_リスト1_マーキング2.Text
                M_C12 = 1
            End If

        ElseIf MAC_Num = 21 Then
            ' Same wrap rule for list 2 marker 1.
            M_C21 = M_C21 + 1
            ' メモリー数が100になったらメッセージを表示
            If M_C21 = 100 Then
                MsgBox("「リスト2」の「メモリー(M1)」が100になりましたのでクリアします。", _
                           MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "クリア")

                '次の1カウント目と2カウント目を
                M_ADD21(0, 0) = TextBox_リスト2_マーキング1.Text
                M_C21 = 1
            End If

        ElseIf MAC_Num = 22 Then
            ' Same wrap rule for list 2 marker 2.
            M_C22 = M_C22 + 1
            ' メモリー数が100になったらメッセージを表示
            If M_C22 = 100 Then
                MsgBox("「リスト2」の「メモリー(M2)」が100になりましたのでクリアします。", _
                       MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "クリア")

                '次の1カウント目と2カウント目を
                M_ADD22(0, 0) = TextBox_リスト2_マーキング2.Text
                M_C22 = 1
            End If

        ElseIf MAC_Num = 31 Then
            ' Same wrap rule for list 3 marker 1.
            M_C31 = M_C31 + 1
            ' メモリー数が100になったらメッセージを表示
            If M_C31 = 100 Then
                MsgBox("「リスト3」の「メモリー(M1)」が100になりましたのでクリアします。", _
                           MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "クリア")

                '次の1カウント目と2カウント目を
                M_ADD31(0, 0) = TextBox_リスト3_マーキング1.Text
                M_C31 = 1
            End If

        ElseIf MAC_Num = 32 Then
            ' Same wrap rule for list 3 marker 2.
            M_C32 = M_C32 + 1
            ' メモリー数が100になったらメッセージを表示
            If M_C32 = 100 Then
                MsgBox("「リスト3」の「メモリー(M2)」が100になりましたのでクリアします。", _
                       MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "クリア")

                '次の1カウント目と2カウント目を
                M_ADD32(0, 0) = TextBox_リスト3_マーキング2.Text
                M_C32 = 1
            End If

        End If
    End Sub
#End Region


#Region "マーキング戻る"
    '''''''''''''''''''''''''''''''''''''''''''''''
    'アドレス戻るボタン
    '''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_リスト1_マーキング戻る1.Click
        ' アセンブラの行を移動
        If TextBox_リスト1_マーキング1.Text <> "" Then
            ' Jumps first to the address shown in marker 1's textbox, by prefix match on row text,
            ' and puts that row at the top and selects it. Only then is the textbox stepped back,
            ' so each press goes to the displayed address and leaves the previous one in the
            ' textbox for the next press.
            Dim itemFocus As ListViewItem = ListView_リスト1_アセンブラ表示.FindItemWithText(TextBox_リスト1_マーキング1.Text, False, 0, True)
            '' リストアイテムが見つかったか調べる
            If (Not itemFocus Is Nothing) Then

                ListView_リスト1_アセンブラ表示.TopItem = itemFocus '
                ListView_リスト1_アセンブラ表示.TopItem = itemFocus '
                ListView_リスト1_アセンブラ表示.TopItem = itemFocus '
                ListView_リスト1_アセンブラ表示.TopItem.Selected = True '
                ListView_リスト1_アセンブラ表示.Select()
            End If
        End If


        ' Stepping back reads row counter - 2 because the counter points one past the latest
        ' entry, which is the one just jumped to. With A, B, C in rows 0 to 2 and counter 3, the
        ' textbox shows C; a press jumps to C, shows B and sets the counter to 2. The next presses
        ' jump to B, then A, ending with an empty textbox and counter 0. At 0 nothing changes, and
        ' a later double-click overwrites rows from the counter upward.
        If M_C11 >= 2 Then '2以上なら戻る
            TextBox_リスト1_マーキング1.Text = M_ADD11(M_C11 - 2, 0)
            M_C11 = M_C11 - 1
        ElseIf M_C11 = 1 Then  '1なら「0」
            TextBox_リスト1_マーキング1.Text = "" '0行目にデータは無い
            M_C11 = 0 '戻り行きない
        End If
    End Sub

    '''''''''''''''''''''''''''''''''''''''''''''''
    'M2マーキング戻るボタン
    '''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_リスト1_マーキング戻る2.Click
        ' アセンブラの行を移動
        If TextBox_リスト1_マーキング2.Text <> "" Then
            ' Same jump-then-step-back order as the marker 1 button, using marker 2's textbox,
            ' M_ADD12 and M_C12.
            Dim itemFocus As ListViewItem = ListView_リスト1_アセンブラ表示.FindItemWithText(TextBox_リスト1_マーキング2.Text, False, 0, True)
            '' リストアイテムが見つかったか調べる
            If (Not itemFocus Is Nothing) Then

                ListView_リスト1_アセンブラ表示.TopItem = itemFocus '
                ListView_リスト1_アセンブラ表示.TopItem = itemFocus '
                ListView_リスト1_アセンブラ表示.TopItem = itemFocus '
                ListView_リスト1_アセンブラ表示.TopItem.Selected = True '
                ListView_リスト1_アセンブラ表示.Select()
            End If
        End If

        If M_C12 >= 2 Then '2以上なら戻る
            TextBox_リスト1_マーキング2.Text = M_ADD12(M_C12 - 2, 0)
            M_C12 = M_C12 - 1
        ElseIf M_C12 = 1 Then  '1なら「0」
            TextBox_リスト1_マーキング2.Text = "" '0行目にデータは無い
            M_C12 = 0 '戻り行きない
        End If
    End Sub


    ''' <summary>
    ''' Back button for list 2 marker 1, over M_ADD21 and M_C21 and jumping in list 2's listing.
    ''' </summary>
    Private Sub Button_リスト2_マーキング戻る1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト2_マーキング戻る1.Click
        ' アセンブラの行を移動
        If TextBox_リスト2_マーキング1.Text <> "" Then
            Dim itemFocus As ListViewItem = ListView_リスト2_アセンブラ表示.FindItemWithText(TextBox_リスト2_マーキング1.Text, False, 0, True)
            '' リストアイテムが見つかったか調べる
            If (Not itemFocus Is Nothing) Then

                ListView_リスト2_アセンブラ表示.TopItem = itemFocus '
                ListView_リスト2_アセンブラ表示.TopItem = itemFocus '
                ListView_リスト2_アセンブラ表示.TopItem = itemFocus '
                ListView_リスト2_アセンブラ表示.TopItem.Selected = True '
                ListView_リスト2_アセンブラ表示.Select()
            End If
        End If

        If M_C21 >= 2 Then '2以上なら戻る
            TextBox_リスト2_マーキング1.Text = M_ADD21(M_C21 - 2, 0)
            M_C21 = M_C21 - 1
        ElseIf M_C21 = 1 Then  '1なら「0」
            TextBox_リスト2_マーキング1.Text = "" '0行目にデータは無い
            M_C21 = 0 '戻り行きない
        End If
    End Sub


    ''' <summary>
    ''' Back button for list 2 marker 2, over M_ADD22 and M_C22.
    ''' </summary>
    Private Sub Button_リスト2_マーキング戻る2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト2_マーキング戻る2.Click
        ' アセンブラの行を移動
        If TextBox_リスト2_マーキング2.Text <> "" Then
            Dim itemFocus As ListViewItem = ListView_リスト2_アセンブラ表示.FindItemWithText(TextBox_リスト2_マーキング2.Text, False, 0, True)
            '' リストアイテムが見つかったか調べる
            If (Not itemFocus Is Nothing) Then

                ListView_リスト2_アセンブラ表示.TopItem = itemFocus '
                ListView_リスト2_アセンブラ表示.TopItem = itemFocus '
                ListView_リスト2_アセンブラ表示.TopItem = itemFocus '
                ListView_リスト2_アセンブラ表示.TopItem.Selected = True '
                ListView_リスト2_アセンブラ表示.Select()
            End If
        End If

        If M_C22 >= 2 Then '2以上なら戻る
            TextBox_リスト2_マーキング2.Text = M_ADD22(M_C22 - 2, 0)
            M_C22 = M_C22 - 1
        ElseIf M_C22 = 1 Then  '1なら「0」
            TextBox_リスト2_マーキング2.Text = "" '0行目にデータは無い
            M_C22 = 0 '戻り行きない
        End If
    End Sub


    ''' <summary>
    ''' Back button for list 3 marker 1, over M_ADD31 and M_C31 and jumping in list 3's listing.
    ''' </summary>
    Private Sub Button_リスト3_マーキング戻る1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト3_マーキング戻る1.Click
        ' アセンブラの行を移動
        If TextBox_リスト3_マーキング1.Text <> "" Then
            Dim itemFocus As ListViewItem = ListView_リスト3_アセンブラ表示.FindItemWithText(TextBox_リスト3_マーキング1.Text, False, 0, True)
            '' リストアイテムが見つかったか調べる
            If (Not itemFocus Is Nothing) Then

                ListView_リスト3_アセンブラ表示.TopItem = itemFocus '
                ListView_リスト3_アセンブラ表示.TopItem = itemFocus '
                ListView_リスト3_アセンブラ表示.TopItem = itemFocus '
                ListView_リスト3_アセンブラ表示.TopItem.Selected = True '
                ListView_リスト3_アセンブラ表示.Select()
            End If
        End If

        If M_C31 >= 2 Then '2以上なら戻る
            TextBox_リスト3_マーキング1.Text = M_ADD31(M_C31 - 2, 0)
            M_C31 = M_C31 - 1
        ElseIf M_C31 = 1 Then  '1なら「0」
            TextBox_リスト3_マーキング1.Text = "" '0行目にデータは無い
            M_C31 = 0 '戻り行きない
        End If
    End Sub


    ''' <summary>
    ''' Back button for list 3 marker 2, over M_ADD32 and M_C32.
    ''' </summary>
    Private Sub Button_リスト3_マーキング戻る2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト3_マーキング戻る2.Click
        ' アセンブラの行を移動
        If TextBox_リスト3_マーキング2.Text <> "" Then
            Dim itemFocus As ListViewItem = ListView_リスト3_アセンブラ表示.FindItemWithText(TextBox_リスト3_マーキング2.Text, False, 0, True)
            '' リストアイテムが見つかったか調べる
            If (Not itemFocus Is Nothing) Then

                ListView_リスト3_アセンブラ表示.TopItem = itemFocus '
                ListView_リスト3_アセンブラ表示.TopItem = itemFocus '
                ListView_リスト3_アセンブラ表示.TopItem = itemFocus '
                ListView_リスト3_アセンブラ表示.TopItem.Selected = True '
                ListView_リスト3_アセンブラ表示.Select()
            End If
        End If

        If M_C32 >= 2 Then '2以上なら戻る
            TextBox_リスト3_マーキング2.Text = M_ADD32(M_C32 - 2, 0)
            M_C32 = M_C32 - 1
        ElseIf M_C32 = 1 Then  '1なら「0」
            TextBox_リスト3_マーキング2.Text = "" '0行目にデータは無い
            M_C32 = 0 '戻り行きない
        End If
    End Sub


    '''''''''''''''''''''''''''''''''''''''''''''''
    'メモリークリアボタン
    '''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub Buttonリスト1_マーキングクリア1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Buttonリスト1_マーキングクリア1.Click
        クリア_メモリ11()
    End Sub

    ''' <summary>
    ''' Each clear button delegates to its own クリア_メモリ routine, paired by digits: list 1 marker 2
    ''' calls クリア_メモリ12.
    ''' </summary>
    Private Sub Buttonリスト1_マーキングクリア2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Buttonリスト1_マーキングクリア2.Click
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


#End Region

#Region "アドレスジャンプ"
    '''''''''''''''''''''''''''''''''''''''''''''''''
    'アドレスジャンプ
    '''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub searchBox_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox_リスト1_アドレスジャンプ.TextChanged, Button_リスト1_アドレスジャンプ.Click
        '-------------------------------------------------------------------------
        'アドレスジャンプ
        '-------------------------------------------------------------------------
        If TextBox_リスト1_アドレスジャンプ.Text <> "" Then
            ' Serves both typing and the jump button. On every text change, the first row whose
            ' text starts with the typed text is scrolled to the top. Typing "4" then "45" first
            ' jumps to the first row starting with "4", then to the first starting with "45".
            ' Nothing is selected, unlike the marker jumps, and text with no match leaves the view
            ' where it is.
            Dim itemFocus As ListViewItem = ListView_リスト1_アセンブラ表示.FindItemWithText(TextBox_リスト1_アドレスジャンプ.Text, False, 0, True)
            '' リストアイテムが見つかったか調べる
            If (Not itemFocus Is Nothing) Then

                ListView_リスト1_アセンブラ表示.TopItem = itemFocus '
                ListView_リスト1_アセンブラ表示.TopItem = itemFocus '
                ListView_リスト1_アセンブラ表示.TopItem = itemFocus '
            End If
        End If
    End Sub


    ''' <summary>
    ''' Same incremental prefix jump for list 2's address box and button.
    ''' </summary>
    Private Sub TextBox_リスト2_アドレスジャンプ_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_リスト2_アドレスジャンプ.TextChanged, Button_リスト2_アドレスジャンプ.Click
        '-------------------------------------------------------------------------
        'アドレスジャンプ
        '-------------------------------------------------------------------------
        If TextBox_リスト2_アドレスジャンプ.Text <> "" Then
            Dim itemFocus As ListViewItem = ListView_リスト2_アセンブラ表示.FindItemWithText(TextBox_リスト2_アドレスジャンプ.Text, False, 0, True)
            '' リストアイテムが見つかったか調べる
            If (Not itemFocus Is Nothing) Then

                ListView_リスト2_アセンブラ表示.TopItem = itemFocus '
                ListView_リスト2_アセンブラ表示.TopItem = itemFocus '
                ListView_リスト2_アセンブラ表示.TopItem = itemFocus '
            End If
        End If
    End Sub


    ''' <summary>
    ''' Same incremental prefix jump for list 3's address box and button.
    ''' </summary>
    Private Sub TextBox_リスト3_アドレスジャンプ_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_リスト3_アドレスジャンプ.TextChanged, Button_リスト3_アドレスジャンプ.Click
        '-------------------------------------------------------------------------
        'アドレスジャンプ
        '-------------------------------------------------------------------------
        If TextBox_リスト3_アドレスジャンプ.Text <> "" Then
            Dim itemFocus As ListViewItem = ListView_リスト3_アセンブラ表示.FindItemWithText(TextBox_リスト3_アドレスジャンプ.Text, False, 0, True)
            '' リストアイテムが見つかったか調べる
            If (Not itemFocus Is Nothing) Then

                ListView_リスト3_アセンブラ表示.TopItem = itemFocus '
                ListView_リスト3_アセンブラ表示.TopItem = itemFocus '
                ListView_リスト3_アセンブラ表示.TopItem = itemFocus '
            End If
        End If
    End Sub
#End Region

#Region "アドレス消去"

    '-------------------------------------------------------------------------
    'アドレスを消去
    '-------------------------------------------------------------------------
    Private Sub Button_リスト_アドレス消去_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_リスト1_アドレスクリア.Click, Button_リスト2_アドレスクリア.Click, Button_リスト3_アドレスクリア.Click

        'テキストボタンNo取得
        Dim mButton As Button = sender ' クリック元取得
        テキストボタンNo取得(mButton.Name)

        ' ADDR_TEXT is indexed by the number 1 to 3 that テキストボタンNo取得 derives from the clicked
        ' button's name, so the list 1 button clears ADDR_TEXT(1).
        ADDR_TEXT(TEXTBUTTON_No).Text = "" 'テキストボックス
    End Sub

    ''' <summary>
    ''' Maps a control name to list number 1 to 3 by storing it in the shared field TEXTBUTTON_No;
    ''' callers read that field after the call rather than the return value. Declared without a
    ''' return type, it returns Object. A name matching no Case leaves TEXTBUTTON_No at the value
    ''' from the previous call.
    ''' </summary>
    Function テキストボタンNo取得(ByVal テキストボタン名 As String)
        Select Case テキストボタン名
            ' The bookmark add, clear, jump and text-clear buttons, the bookmark textbox and the
            ' address clear button of one list all map to the same number, so one shared handler
            ' per action serves all three lists.
            Case "Button_BM1", "Button_CL_BM1", "Button_JP_BM1", "TextBox_BM1", "Button_TCL_BM1", "Button_リスト1_アドレスクリア"
                TEXTBUTTON_No = 1
            Case "Button_BM2", "Button_CL_BM2", "Button_JP_BM2", "TextBox_BM2", "Button_TCL_BM2", "Button_リスト2_アドレスクリア"
                TEXTBUTTON_No = 2
            Case "Button_BM3", "Button_CL_BM3", "Button_JP_BM3", "TextBox_BM3", "Button_TCL_BM3", "Button_リスト3_アドレスクリア"
                TEXTBUTTON_No = 3
        End Select
        Return TEXTBUTTON_No
    End Function

#End Region

#Region "ブックマーク"
    '-------------------------------------------------------------------------
    'アドレスを追加する
    '-------------------------------------------------------------------------
    Private Sub Button_BM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_BM1.Click, Button_BM2.Click, Button_BM3.Click

        'テキストボタンNo取得
        Dim mButton As Button = sender ' クリック元取得
        テキストボタンNo取得(mButton.Name)

        ' Empty text adds nothing. Otherwise the text is left-padded with zeros to four
        ' characters, so "45" becomes "0045", while longer text is kept whole by PadLeft. The new
        ' entry is then selected so that the jump button uses it directly.
        Dim txtBM As String 'テキストボックスの内容を参照
        If BM_TEXT(TEXTBUTTON_No).Text = "" Then Exit Sub
        txtBM = BM_TEXT(TEXTBUTTON_No).Text.PadLeft(4, "0"c)
        BM_COMB(TEXTBUTTON_No).Items.Add(txtBM)
        BM_COMB(TEXTBUTTON_No).SelectedIndex = BM_COMB(TEXTBUTTON_No).Items.Count - 1
    End Sub

    '-------------------------------------------------------------------------
    'テキストボックスの内容を消去
    '-------------------------------------------------------------------------
    Private Sub Button_TCL_BM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_TCL_BM1.Click, Button_TCL_BM2.Click, Button_TCL_BM3.Click

        'テキストボタンNo取得
        Dim mButton As Button = sender ' クリック元取得
        テキストボタンNo取得(mButton.Name)

        ' Clears only the bookmark textbox of the clicked list; the combo entries stay.
        BM_TEXT(TEXTBUTTON_No).Text = "" 'テキストボックス
    End Sub

    '-------------------------------------------------------------------------
    'アドレスを消去する
    '-------------------------------------------------------------------------
    Private Sub Button_CL_BM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_CL_BM1.Click, Button_CL_BM2.Click, Button_CL_BM3.Click
        'テキストボタンNo取得
        Dim mButton As Button = sender ' クリック元取得
        テキストボタンNo取得(mButton.Name)

        '指定のコンボボックスにアイテムが無ければ、抜ける
        If BM_COMB(TEXTBUTTON_No).Items.Count = 0 Then Exit Sub
        ' Removes the selected entry. With no selection the index is -1 and nothing is removed.
        If BM_COMB(TEXTBUTTON_No).SelectedIndex < 0 Then Exit Sub
        BM_COMB(TEXTBUTTON_No).Items.RemoveAt(BM_COMB(TEXTBUTTON_No).SelectedIndex)

    End Sub

    '-------------------------------------------------------------------------
    'ブックマークジャンプ処理
    '-------------------------------------------------------------------------
    Private Sub Button_JP_BM_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_JP_BM1.Click, Button_JP_BM2.Click, Button_JP_BM3.Click
        'テキストボタンNo取得
        Dim mButton As Button = sender ' クリック元取得
        テキストボタンNo取得(mButton.Name)

        ブックマークJP(リスト(TEXTBUTTON_No - 1), BM_COMB(TEXTBUTTON_No).SelectedItem)
    End Sub

    ''' <summary>
    ''' Scrolls the given listing so that the first row whose text starts with the address becomes
    ''' the top row; the row is not selected, and an address found nowhere leaves the view
    ''' unchanged. The jump buttons pass リスト(TEXTBUTTON_No - 1) because リスト is indexed from 0 while
    ''' list numbers start at 1, with the combo's selected entry converted to String.
    ''' </summary>
    Public Sub ブックマークJP(ByVal リスト As ListView, ByVal アドレス As String)
        Dim itemFocus As ListViewItem = リスト.FindItemWithText(アドレス, False, 0, True)
        ' リストアイテムが見つかったか調べる
        If (Not (itemFocus Is Nothing)) Then
            ' 見つかった場合、そのアイテムを先頭に表示する
            With リスト
                .TopItem = itemFocus '
                .TopItem = itemFocus '
                .TopItem = itemFocus '
            End With
        End If
    End Sub

    ''' <summary>
    ''' Adds the selected row's address text, unpadded, to the bookmark combo of the current tab and
    ''' selects it. It exits when リスト表示 is False after リスト判定 returns, and otherwise reads the shared
    ''' list field and takes its first selected row.
    ''' </summary>
    Private Sub ToolStripMenuItem_BM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_BM.Click
        リスト判定()
        If リスト表示 = False Then Exit Sub
        Dim ary As New ListViewItem
        ary = list.SelectedItems(0)

        If TabControl1.SelectedIndex = 0 Then
            ComboBox_BM1.Items.Add(ary.Text)
            ComboBox_BM1.SelectedIndex = (ComboBox_BM1.Items.Count - 1)
        ElseIf TabControl1.SelectedIndex = 1 Then
            ComboBox_BM2.Items.Add(ary.Text)
            ComboBox_BM2.SelectedIndex = (ComboBox_BM2.Items.Count - 1)
        ElseIf TabControl1.SelectedIndex = 2 Then
            ComboBox_BM3.Items.Add(ary.Text)
            ComboBox_BM3.SelectedIndex = (ComboBox_BM3.Items.Count - 1)
        End If
    End Sub

#End Region

#Region "ROMアドレスリスト"
    ''''''''''''''''''''''''''''''''''''''''''''''''''''
    'ROMアドレス検索リスト ダブルクリック
    ''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub ListView_リスト2_検索_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView_ROMアドレス検索.DoubleClick
        ' Empty results and the "なし" entry are ignored. リスト切替 is set to True before searching
        ' because リストオール検索 only ever clears it; without this reset, an earlier successful search
        ' would stop the other lists from being searched.
        If ListView_ROMアドレス検索.Items.Count = 0 Then Exit Sub
        リスト切替 = True
        Dim ary As New ListViewItem
        ary = ListView_ROMアドレス検索.SelectedItems(0)

        If ary.Text = "なし" Then Exit Sub

        ' list_JP is the shared target read by リストオール検索 and リストジャンプ. リスト内検索 writes
        ' 6-digit ROM offsets; their last four digits are the listing address.
        list_JP = Strings.Right(ary.Text, 4) '結果を代入

        ' The search starts from the tab currently shown, so the same result can lead to different
        ' lists depending on the visible tab.
        Call リストオール検索()
    End Sub
#End Region

#Region "リストジャンプ" ''リストをジャンプする

    '--------------------------------------------------------------
    ' リストジャンプ  ''リストをジャンプする
    '--------------------------------------------------------------
    Public Sub リストジャンプ()
        ' Searches the ListView held in list for the first row starting with list_JP. Callers must
        ' first set list, list_JP, TAB_No, MSG1 and MSG2, plus list_lbl when MSG2 is above 0. A
        ' hit clears リスト切替 before the prompt, so the caller's remaining searches stop even if the
        ' user answers No; a miss changes neither リスト切替 nor the view.
        Dim itemFocus As ListViewItem = list.FindItemWithText(list_JP, False, 0, True) ' リスト作成
        ''リスト作成
        ' リストアイテムが見つかったか調べる
        If (Not itemFocus Is Nothing) Then
            リスト切替 = False
            '-------------------------------------------------------------------------------------------
            ' 見つかった場合、SelectedプロパティをTrueにして選択状態にし、
            ' EnsureVisibleメソッドでそのアイテムが表示されるようにスクロールする
            'リスト切替が必要な場合 $⇒$5F01 $4684 => /startup/region_move.src とする
            '-------------------------------------------------------------------------------------------
            'リスト切替が必要な場合 $5F01 $4684 => /startup/region_move.src とする
            '-------------------------------------------------------------------------------------------
            Dim result As Integer  ' 結果判断用
            Dim m_line As Integer
            ' The prompt names list MSG1 and the target, so MSG1 = 2 with list_JP = "406C" asks
            ' whether to switch to リスト2 for "$406C". On Yes, the tab at TAB_No is shown and the
            ' row is selected and scrolled with the same last-40-rows rule as the double-click
            ' handler.
            result = MsgBox("リスト" & MSG1 & "にジャンプ先の「$" & list_JP & "」があります。" & vbCr _
                   & "リスト" & MSG1 & "に切り替えますか？", _
                   MsgBoxStyle.Question + MsgBoxStyle.YesNo, "リスト切替") '
            If result = MsgBoxResult.Yes Then ''
                TabControl1.SelectedIndex = TAB_No  ''ラベルを書き込むリストが常にリスト1でない為
                list.Items(itemFocus.Index).Selected = True '
                list.Select()
                m_line = itemFocus.Index
                list.EnsureVisible(list.Items.Count - 1) '
                ' 最終行とサーチ行の行数の差が取得行数の40未満の場合、
                If (list.Items.Count - 41) < m_line Then
                    ' 取得行数を超える手前まで表示する
                    list.EnsureVisible(list.Items.Count - 40)
                Else
                    list.TopItem = itemFocus '
                    list.TopItem = itemFocus '
                    list.TopItem = itemFocus '
                End If  '' リストジャンプ時にラベル表示する

                ''''--------------------------------------------------------------------------
                '''     ラベル設定
                ''''--------------------------------------------------------------------------
                If MSG2 > 0 Then
                    ' MSG2 is the source list number set by the double-click handler, and リストオール検索
                    ' passes 0 so that no label is written. With MSG2 = 1, list_ADD = "8036" and
                    ' list_JP = "406C", the label reads "リスト1(8036) → 406C".
                    list_lbl.Text = "リスト" & MSG2 & "(" & list_ADD & ") → " & list_JP
                End If
            Else
                ' On No the tab stays as it is, but リスト切替 has already been cleared.
                Exit Sub
            End If
        End If             ''リスト作成
    End Sub                ''リストをジャンプする

    '--------------------------------------------------------------
    ' オール検索 ここから始まる
    '--------------------------------------------------------------
    Public Sub リストオール検索()
        '!!!!! 起動時は、リスト１を表示 と決めてある。
        '■ 全てのリストを  「list_JP」(= $45BC 等) の場所を検索する

        If TabControl1.SelectedIndex = 0 Then
            'まず、リスト１ 検索開始 アドレスは表示されているので、それだけを検索
            '●（表示と内容が同じなので、リスト１は再検索する必要あり）
            If ListView_リスト1_アセンブラ表示.Items.Count <> 0 Then '' リスト内にデータが無ければ、判断しない
                ' The shown tab's list is searched directly: a hit selects and scrolls the row
                ' with no prompt and clears リスト切替. An empty list is skipped without being
                ' searched, and the remaining lists are then tried.
                list = ListView_リスト1_アセンブラ表示 '
                Dim itemFocus As ListViewItem = list.FindItemWithText(list_JP, False, 0, True)
                '' リストアイテムが見つかったか調べる
                If (Not itemFocus Is Nothing) Then
                    リスト切替 = False '')リスト検索に入った
                    list.Items(itemFocus.Index).Selected = True '
                    list.Select()
                    Dim m_line As Integer
                    m_line = itemFocus.Index
                    list.EnsureVisible(list.Items.Count - 1) '
                    ' 最終行とサーチ行の行数の差が取得行数の40未満の場合、
                    If (list.Items.Count - 41) < m_line Then
                        ' 取得行数を超える手前まで表示する
                        list.EnsureVisible(list.Items.Count - 40)
                    Else
                        list.TopItem = itemFocus '
                        list.TopItem = itemFocus '
                        list.TopItem = itemFocus '
                    End If
                End If
            End If
            '------------------------------------------------------------------------------------------------------------------------
            '表示中のリストに無ければ、残りのリストを「１ー２ー３」順で検索する
            If リスト切替 = True Then ''表示中のリストに無かった
                ' The other lists are tried through リストジャンプ, each only while no earlier list held
                ' the target, with MSG2 = 0 so that no label is written; MSG2 stays 0 afterwards.
                ' list is reassigned only when the search continues, so after a hit it still
                ' refers to the list that held the target.
                list = ListView_リスト2_アセンブラ表示 '
                If list.Items.Count <> 0 Then '' リスト内にデータが無ければ、判断しない
                    TAB_No = 1
                    MSG1 = 2
                    MSG2 = 0 'ラベル書き込まない
                    リストジャンプ()
                End If
            End If
            '------------------------------------------------------------------------------------------------------------------------
            If リスト切替 = True Then '
                list = ListView_リスト3_アセンブラ表示 ''
                If list.Items.Count <> 0 Then '' リスト内にデータが無ければ、判断しない
                    TAB_No = 2
                    MSG1 = 3
                    MSG2 = 0 'ラベル書き込まない
                    リストジャンプ()
                End If
            End If
            '------------------------------------------------------------------------------------------------------------------------
        ElseIf TabControl1.SelectedIndex = 1 Then
            '----------------------------------------------------------------------------
            'まず、リスト２　検索開始
            '----------------------------------------------------------------------------
            If ListView_リスト2_アセンブラ表示.Items.Count <> 0 Then '' リスト内にデータが無ければ、判断しない
                ' Same order for tab index 1: list 2 is searched directly, then lists 1 and 3
                ' through リストジャンプ.
                list = ListView_リスト2_アセンブラ表示 '
                Dim itemFocus As ListViewItem = list.FindItemWithText(list_JP, False, 0, True)
                ' リストアイテムが見つかったか調べる
                If (Not itemFocus Is Nothing) Then
                    リスト切替 = False
                    list.Items(itemFocus.Index).Selected = True '
                    list.Select()
                    Dim m_line As Integer
                    m_line = itemFocus.Index
                    list.EnsureVisible(list.Items.Count - 1) '
                    ' 最終行とサーチ行の行数の差が取得行数の40未満の場合、
                    If (list.Items.Count - 41) < m_line Then
                        ' 取得行数を超える手前まで表示する
                        list.EnsureVisible(list.Items.Count - 40)
                    Else
                        list.TopItem = itemFocus '
                        list.TopItem = itemFocus '
                        list.TopItem = itemFocus '
                    End If
                End If
            End If

            '------------------------------------------------------------------------------------------------------------------------
            If リスト切替 = True Then
                ' List 1 is tried first among the remaining lists, so it gets the prompt when both
                ' lists 1 and 3 contain the target.
                list = ListView_リスト1_アセンブラ表示 ''
                If list.Items.Count <> 0 Then '' リスト内にデータが無ければ、判断しない
                    TAB_No = 0
                    MSG1 = 1
                    MSG2 = 0 'ラベル書き込まない
                    リストジャンプ()
                End If
            End If
            '-------------------------------------------------------------------------------------------------------------------------
            If リスト切替 = True Then ''
                list = ListView_リスト3_アセンブラ表示 '
                If list.Items.Count <> 0 Then '' リスト内にデータが無ければ、判断しない
                    TAB_No = 2
                    MSG1 = 3
                    MSG2 = 0 'ラベル書き込まない
                    リストジャンプ()
                End If
            End If
            '------------------------------------------------------------------------------------------------------------------------

        ElseIf TabControl1.SelectedIndex = 2 Then
            '----------------------------------------------------------------------------
            'まず、リスト３　検索開始
            '----------------------------------------------------------------------------
            If ListView_リスト3_アセンブラ表示.Items.Count <> 0 Then '' リスト内にデータが無ければ、判断しない  '
                ' Same order for tab index 2: list 3 is searched directly, then lists 1 and 2
                ' through リストジャンプ.
                list = ListView_リスト3_アセンブラ表示 '
                Dim itemFocus As ListViewItem = list.FindItemWithText(list_JP, False, 0, True)
                '' リストアイテムが見つかったか調べる
                If (Not itemFocus Is Nothing) Then
                    リスト切替 = False
                    list.Items(itemFocus.Index).Selected = True '
                    list.Select()
                    Dim m_line As Integer
                    m_line = itemFocus.Index
                    list.EnsureVisible(list.Items.Count - 1) '
                    ' 最終行とサーチ行の行数の差が取得行数の40未満の場合、
                    If (list.Items.Count - 41) < m_line Then
                        ' 取得行数を超える手前まで表示する
                        list.EnsureVisible(list.Items.Count - 40)
                    Else
                        list.TopItem = itemFocus '
                        list.TopItem = itemFocus '
                        list.TopItem = itemFocus '
                    End If
                End If
            End If
            '------------------------------------------------------------------------------------------------------------------------
            If リスト切替 = True Then ''
                ' List 1 again precedes list 2 among the remaining lists.
                list = ListView_リスト1_アセンブラ表示 '
                If list.Items.Count <> 0 Then '' リスト内にデータが無ければ、判断しない
                    TAB_No = 0
                    MSG1 = 1
                    MSG2 = 0 'ラベル書き込まない
                    リストジャンプ()
                End If
            End If
            '-------------------------------------------------------------------------------------------------------------------------
            If リスト切替 = True Then ''
                list = ListView_リスト2_アセンブラ表示 '
                If list.Items.Count <> 0 Then '' リスト内にデータが無ければ、判断しない
                    TAB_No = 1
                    MSG1 = 2
                    MSG2 = 0 'ラベル書き込まない
                    リストジャンプ()
                End If
            End If
            '------------------------------------------------------------------------------------------------------------------------
        End If
    End Sub

#End Region

#Region "JSR検索"
    ''' <summary>
    ''' The three menu items differ only in the value stored in offset, 0, 1 or 2, before JSR検索 is
    ''' called.
    ''' </summary>
    Private Sub ToolStripMenuItem_JSR_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_JSR_1.Click
        offset = 0
        JSR検索()
    End Sub

    ''' <summary>
    ''' Stores offset 1 before calling JSR検索.
    ''' </summary>
    Private Sub ToolStripMenuItem_JSR_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_JSR_2.Click
        offset = 1
        JSR検索()
    End Sub

    ''' <summary>
    ''' Stores offset 2 before calling JSR検索.
    ''' </summary>
    Private Sub ToolStripMenuItem_JSR_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_JSR_3.Click
        offset = 2
        JSR検索()
    End Sub
#End Region

End Class
