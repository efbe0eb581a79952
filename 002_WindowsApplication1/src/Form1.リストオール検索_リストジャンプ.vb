Option Strict On

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Searches the open listing first, then the others in ascending number, skipping the open one.
    ''' The first match ends the search: in the open listing the row is selected directly, in
    ''' another listing the user is asked through リストジャンプ. A SelectedIndex of -1 or above 8 searches
    ''' nothing.
    ''' </summary>
    Public Sub リストオール検索()

        ' Each branch searches the open listing itself and then passes each other listing to
        ' リストジャンプ, one block after another, linked by リスト切替. Nothing here sets リスト切替 to True or
        ' 検索結果 to False. The caller must set リスト切替 to True first, or no other listing is searched.
        ' The caller must also clear 検索結果 to tell a miss from an earlier hit.
        If タブリスト.SelectedIndex = 0 Then 'リスト1
            'リスト1
            If ListView_リスト1_アセンブラ表示.Items.Count <> 0 Then
                ' list is a shared field: the search and scroll below use it, and every later
                ' block reassigns it before calling リストジャンプ. After a hit in the open listing it
                ' stays on that listing. If nothing matches anywhere, it ends on the last listing
                ' assigned, listing 9 in this branch, even when that listing was empty.
                list = ListView_リスト1_アセンブラ表示
                ' Prefix search from row 0 over the item text only, not subitems. The first row
                ' whose text begins with list_JP matches, so a target that is the leading part of
                ' a longer row text stops on that row.
                Dim item As ListViewItem = list.FindItemWithText(list_JP, False, 0, True)
                ' Without a match neither flag changes, so the blocks for the other listings run
                ' only if リスト切替 was already True on entry.
                If item IsNot Nothing Then
                    リスト切替 = False
                    検索結果 = True
                    ' Select moves focus to the listing so the chosen row belongs to the active
                    ' control.
                    list.Items(item.Index).Selected = True
                    list.Select()
                    Dim i1 As Integer
                    ' i1 keeps the match index, which is compared with the row count just below.
                    i1 = item.Index
                    ' Scrolling to the last row first means the later TopItem assignment moves the
                    ' view upward, leaving the target as the top row.
                    list.EnsureVisible(list.Items.Count - 1)
                    ' A target in the last 40 rows cannot become the top row because the view
                    ' stops at the end, so row Count-40 is scrolled in instead. With 100 rows,
                    ' index 70 gives 59 < 70, so row 60 is scrolled in; index 50 gives 59 < 50
                    ' false, so row 50 is put at the top.
                    If (list.Items.Count - 41) < i1 Then
                        ' With fewer than 41 rows, Count - 41 is negative, so every match takes
                        ' this path, and Math.Max keeps the index at 0 or above. With 30 rows and
                        ' a match at index 5, -11 < 5 holds and Math.Max(-10, 0) gives 0, so row 0
                        ' is scrolled in from the bottom.
                        list.EnsureVisible(Math.Max(list.Items.Count - 40, 0))
                    Else
                        ' The three assignments set the same row each time. With 100 rows the
                        ' boundary is index 59, which comes here because 59 < 59 is false; index
                        ' 60 goes to the branch above.
                        list.TopItem = item
                        list.TopItem = item
                        list.TopItem = item
                    End If
                End If
            End If
            'リスト2
            If リスト切替 = True Then
                ' list is set before the call because リストジャンプ searches this field, not its
                ' argument.
                list = ListView_リスト2_アセンブラ表示
                ' An empty listing is skipped and リスト切替 stays True, so the next listing is tried.
                ' list still refers to the empty listing until the next block reassigns it.
                If list.Items.Count <> 0 Then
                    リストジャンプ(2, 2, 0)
                End If
            End If
            'リスト3
            If リスト切替 = True Then
                ' Every block tests リスト切替 again. A match in listing 2 therefore skips listings 3
                ' to 9, whether the user answered Yes or No.
                list = ListView_リスト3_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(3, 3, 0)
                End If
            End If
            'リスト4
            If リスト切替 = True Then
                ' The order of these blocks is the search order. Moving a block changes which
                ' listing wins when several contain a row starting with list_JP.
                list = ListView_リスト4_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(4, 4, 0)
                End If
            End If
            'リスト5
            If リスト切替 = True Then
                list = ListView_リスト5_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(5, 5, 0)
                End If
            End If
            'リスト6
            If リスト切替 = True Then
                list = ListView_リスト6_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(6, 6, 0)
                End If
            End If
            'リスト7
            If リスト切替 = True Then
                list = ListView_リスト7_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(7, 7, 0)
                End If
            End If
            'リスト8
            If リスト切替 = True Then
                list = ListView_リスト8_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(8, 8, 0)
                End If
            End If
            'リスト9
            If リスト切替 = True Then
                ' Listing 9 is the last one searched. With no match anywhere, リスト切替 is still True
                ' when this branch returns, and 検索結果 keeps whatever value it had on entry.
                list = ListView_リスト9_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(9, 9, 0)
                End If
            End If
        ElseIf タブリスト.SelectedIndex = 1 Then 'リスト2
            'リスト2
            If ListView_リスト2_アセンブラ表示.Items.Count <> 0 Then
                ' Same steps as the branch for listing 1. Here the order is listing 2, then
                ' listings 1 and 3 to 9.
                list = ListView_リスト2_アセンブラ表示
                ' A hit in the open listing is selected without a prompt. Hits found in other
                ' listings go through the Yes/No question in リストジャンプ.
                Dim item As ListViewItem = list.FindItemWithText(list_JP, False, 0, True)
                If item IsNot Nothing Then
                    リスト切替 = False
                    検索結果 = True
                    list.Items(item.Index).Selected = True
                    list.Select()
                    Dim i1 As Integer
                    i1 = item.Index
                    ' Count - 1 is the last valid index and is at least 0 here, because the Count
                    ' check above passed and a row matched.
                    list.EnsureVisible(list.Items.Count - 1)
                    ' With exactly 41 rows, Count - 41 is 0, so only a match at index 0 reaches
                    ' the TopItem assignments; any later index scrolls row 1 into view.
                    If (list.Items.Count - 41) < i1 Then
                        list.EnsureVisible(Math.Max(list.Items.Count - 40, 0))
                    Else
                        list.TopItem = item
                        list.TopItem = item
                        list.TopItem = item
                    End If
                End If
            End If
            'リスト1
            If リスト切替 = True Then
                ' Listing 1 comes before listing 3 here because the other listings are taken in
                ' ascending order with the open one, listing 2, left out.
                list = ListView_リスト1_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(1, 1, 0)
                End If
            End If
            'リスト3
            If リスト切替 = True Then
                list = ListView_リスト3_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(3, 3, 0)
                End If
            End If
            'リスト4
            If リスト切替 = True Then
                list = ListView_リスト4_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(4, 4, 0)
                End If
            End If
            'リスト5
            If リスト切替 = True Then
                list = ListView_リスト5_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(5, 5, 0)
                End If
            End If
            'リスト6
            If リスト切替 = True Then
                list = ListView_リスト6_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(6, 6, 0)
                End If
            End If
            'リスト7
            If リスト切替 = True Then
                list = ListView_リスト7_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(7, 7, 0)
                End If
            End If
            'リスト8
            If リスト切替 = True Then
                list = ListView_リスト8_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(8, 8, 0)
                End If
            End If
            'リスト9
            If リスト切替 = True Then
                ' Listing 9 is the last block of this branch; a hit here or nowhere ends the
                ' search either way.
                list = ListView_リスト9_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(9, 9, 0)
                End If
            End If
        ElseIf タブリスト.SelectedIndex = 2 Then 'リスト3
            'リスト3
            If ListView_リスト3_アセンブラ表示.Items.Count <> 0 Then
                ' Search order in this branch: listing 3, then 1, 2 and 4 to 9.
                list = ListView_リスト3_アセンブラ表示
                ' The search is by prefix and takes the first row in row order. With list_JP
                ' "C00", a row "C000" at index 4 is found before a row "C00" at index 9.
                Dim item As ListViewItem = list.FindItemWithText(list_JP, False, 0, True)
                If item IsNot Nothing Then
                    リスト切替 = False
                    検索結果 = True
                    list.Items(item.Index).Selected = True
                    list.Select()
                    Dim i1 As Integer
                    i1 = item.Index
                    list.EnsureVisible(list.Items.Count - 1)
                    If (list.Items.Count - 41) < i1 Then
                        list.EnsureVisible(Math.Max(list.Items.Count - 40, 0))
                    Else
                        list.TopItem = item
                        list.TopItem = item
                        list.TopItem = item
                    End If
                End If
            End If
            'リスト1
            If リスト切替 = True Then
                ' A hit in listing 1 raises the prompt before listings 2 and 4 to 9 are searched;
                ' a hit in one of those stays unreported.
                list = ListView_リスト1_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(1, 1, 0)
                End If
            End If
            'リスト2
            If リスト切替 = True Then
                list = ListView_リスト2_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(2, 2, 0)
                End If
            End If
            'リスト4
            If リスト切替 = True Then
                list = ListView_リスト4_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(4, 4, 0)
                End If
            End If
            'リスト5
            If リスト切替 = True Then
                list = ListView_リスト5_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(5, 5, 0)
                End If
            End If
            'リスト6
            If リスト切替 = True Then
                list = ListView_リスト6_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(6, 6, 0)
                End If
            End If
            'リスト7
            If リスト切替 = True Then
                list = ListView_リスト7_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(7, 7, 0)
                End If
            End If
            'リスト8
            If リスト切替 = True Then
                list = ListView_リスト8_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(8, 8, 0)
                End If
            End If
            'リスト9
            If リスト切替 = True Then
                ' When nothing matched, list ends on listing 9 and the open tab and its selection
                ' are unchanged.
                list = ListView_リスト9_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(9, 9, 0)
                End If
            End If
        ElseIf タブリスト.SelectedIndex = 3 Then 'リスト4
            'リスト4
            If ListView_リスト4_アセンブラ表示.Items.Count <> 0 Then
                ' Search order in this branch: listing 4, then 1 to 3 and 5 to 9.
                list = ListView_リスト4_アセンブラ表示
                ' startIndex 0 makes every search start at row 0, not after the current selection.
                ' If the listing is unchanged, repeating the search lands on the same row again.
                Dim item As ListViewItem = list.FindItemWithText(list_JP, False, 0, True)
                If item IsNot Nothing Then
                    リスト切替 = False
                    検索結果 = True
                    list.Items(item.Index).Selected = True
                    list.Select()
                    Dim i1 As Integer
                    i1 = item.Index
                    list.EnsureVisible(list.Items.Count - 1)
                    If (list.Items.Count - 41) < i1 Then
                        list.EnsureVisible(Math.Max(list.Items.Count - 40, 0))
                    Else
                        list.TopItem = item
                        list.TopItem = item
                        list.TopItem = item
                    End If
                End If
            End If
            'リスト1
            If リスト切替 = True Then
                ' The same chained blocks as in the other branches; only the listing left out
                ' differs.
                list = ListView_リスト1_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(1, 1, 0)
                End If
            End If
            'リスト2
            If リスト切替 = True Then
                list = ListView_リスト2_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(2, 2, 0)
                End If
            End If
            'リスト3
            If リスト切替 = True Then
                list = ListView_リスト3_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(3, 3, 0)
                End If
            End If
            'リスト5
            If リスト切替 = True Then
                list = ListView_リスト5_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(5, 5, 0)
                End If
            End If
            'リスト6
            If リスト切替 = True Then
                list = ListView_リスト6_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(6, 6, 0)
                End If
            End If
            'リスト7
            If リスト切替 = True Then
                list = ListView_リスト7_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(7, 7, 0)
                End If
            End If
            'リスト8
            If リスト切替 = True Then
                list = ListView_リスト8_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(8, 8, 0)
                End If
            End If
            'リスト9
            If リスト切替 = True Then
                list = ListView_リスト9_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(9, 9, 0)
                End If
            End If
        ElseIf タブリスト.SelectedIndex = 4 Then 'リスト5
            'リスト5
            If ListView_リスト5_アセンブラ表示.Items.Count <> 0 Then
                ' Search order in this branch: listing 5, then 1 to 4 and 6 to 9.
                list = ListView_リスト5_アセンブラ表示
                Dim item As ListViewItem = list.FindItemWithText(list_JP, False, 0, True)
                If item IsNot Nothing Then
                    リスト切替 = False
                    検索結果 = True
                    list.Items(item.Index).Selected = True
                    list.Select()
                    Dim i1 As Integer
                    i1 = item.Index
                    list.EnsureVisible(list.Items.Count - 1)
                    If (list.Items.Count - 41) < i1 Then
                        ' For the last 40 rows the target is only scrolled into view, not placed
                        ' at the top, so where it shows depends on how many rows the control
                        ' displays.
                        list.EnsureVisible(Math.Max(list.Items.Count - 40, 0))
                    Else
                        list.TopItem = item
                        list.TopItem = item
                        list.TopItem = item
                    End If
                End If
            End If
            'リスト1
            If リスト切替 = True Then
                list = ListView_リスト1_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(1, 1, 0)
                End If
            End If
            'リスト2
            If リスト切替 = True Then
                list = ListView_リスト2_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(2, 2, 0)
                End If
            End If
            'リスト3
            If リスト切替 = True Then
                list = ListView_リスト3_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(3, 3, 0)
                End If
            End If
            'リスト4
            If リスト切替 = True Then
                list = ListView_リスト4_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(4, 4, 0)
                End If
            End If
            'リスト6
            If リスト切替 = True Then
                list = ListView_リスト6_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(6, 6, 0)
                End If
            End If
            'リスト7
            If リスト切替 = True Then
                list = ListView_リスト7_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(7, 7, 0)
                End If
            End If
            'リスト8
            If リスト切替 = True Then
                list = ListView_リスト8_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(8, 8, 0)
                End If
            End If
            'リスト9
            If リスト切替 = True Then
                list = ListView_リスト9_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(9, 9, 0)
                End If
            End If
        ElseIf タブリスト.SelectedIndex = 5 Then 'リスト6
            'リスト6
            If ListView_リスト6_アセンブラ表示.Items.Count <> 0 Then
                ' Search order in this branch: listing 6, then 1 to 5 and 7 to 9.
                list = ListView_リスト6_アセンブラ表示
                Dim item As ListViewItem = list.FindItemWithText(list_JP, False, 0, True)
                If item IsNot Nothing Then
                    リスト切替 = False
                    検索結果 = True
                    list.Items(item.Index).Selected = True
                    list.Select()
                    Dim i1 As Integer
                    i1 = item.Index
                    list.EnsureVisible(list.Items.Count - 1)
                    If (list.Items.Count - 41) < i1 Then
                        list.EnsureVisible(Math.Max(list.Items.Count - 40, 0))
                    Else
                        list.TopItem = item
                        list.TopItem = item
                        list.TopItem = item
                    End If
                End If
            End If
            'リスト1
            If リスト切替 = True Then
                list = ListView_リスト1_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(1, 1, 0)
                End If
            End If
            'リスト2
            If リスト切替 = True Then
                list = ListView_リスト2_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(2, 2, 0)
                End If
            End If
            'リスト3
            If リスト切替 = True Then
                list = ListView_リスト3_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(3, 3, 0)
                End If
            End If
            'リスト4
            If リスト切替 = True Then
                list = ListView_リスト4_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(4, 4, 0)
                End If
            End If
            'リスト5
            If リスト切替 = True Then
                list = ListView_リスト5_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(5, 5, 0)
                End If
            End If
            'リスト7
            If リスト切替 = True Then
                list = ListView_リスト7_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(7, 7, 0)
                End If
            End If
            'リスト8
            If リスト切替 = True Then
                list = ListView_リスト8_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(8, 8, 0)
                End If
            End If
            'リスト9
            If リスト切替 = True Then
                list = ListView_リスト9_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(9, 9, 0)
                End If
            End If
        ElseIf タブリスト.SelectedIndex = 6 Then 'リスト7
            'リスト7
            If ListView_リスト7_アセンブラ表示.Items.Count <> 0 Then
                ' Search order in this branch: listing 7, then 1 to 6, 8 and 9.
                list = ListView_リスト7_アセンブラ表示
                Dim item As ListViewItem = list.FindItemWithText(list_JP, False, 0, True)
                If item IsNot Nothing Then
                    リスト切替 = False
                    検索結果 = True
                    list.Items(item.Index).Selected = True
                    list.Select()
                    Dim i1 As Integer
                    i1 = item.Index
                    list.EnsureVisible(list.Items.Count - 1)
                    If (list.Items.Count - 41) < i1 Then
                        list.EnsureVisible(Math.Max(list.Items.Count - 40, 0))
                    Else
                        list.TopItem = item
                        list.TopItem = item
                        list.TopItem = item
                    End If
                End If
            End If
            'リスト1
            If リスト切替 = True Then
                list = ListView_リスト1_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(1, 1, 0)
                End If
            End If
            'リスト2
            If リスト切替 = True Then
                list = ListView_リスト2_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(2, 2, 0)
                End If
            End If
            'リスト3
            If リスト切替 = True Then
                list = ListView_リスト3_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(3, 3, 0)
                End If
            End If
            'リスト4
            If リスト切替 = True Then
                list = ListView_リスト4_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(4, 4, 0)
                End If
            End If
            'リスト5
            If リスト切替 = True Then
                list = ListView_リスト5_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(5, 5, 0)
                End If
            End If
            'リスト6
            If リスト切替 = True Then
                list = ListView_リスト6_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(6, 6, 0)
                End If
            End If
            'リスト8
            If リスト切替 = True Then
                list = ListView_リスト8_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(8, 8, 0)
                End If
            End If
            'リスト9
            If リスト切替 = True Then
                list = ListView_リスト9_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(9, 9, 0)
                End If
            End If
        ElseIf タブリスト.SelectedIndex = 7 Then 'リスト8
            'リスト8
            If ListView_リスト8_アセンブラ表示.Items.Count <> 0 Then
                ' Search order in this branch: listing 8, then 1 to 7 and 9.
                list = ListView_リスト8_アセンブラ表示
                Dim item As ListViewItem = list.FindItemWithText(list_JP, False, 0, True)
                If item IsNot Nothing Then
                    リスト切替 = False
                    検索結果 = True
                    list.Items(item.Index).Selected = True
                    list.Select()
                    Dim i1 As Integer
                    i1 = item.Index
                    list.EnsureVisible(list.Items.Count - 1)
                    If (list.Items.Count - 41) < i1 Then
                        list.EnsureVisible(Math.Max(list.Items.Count - 40, 0))
                    Else
                        list.TopItem = item
                        list.TopItem = item
                        list.TopItem = item
                    End If
                End If
            End If
            'リスト1
            If リスト切替 = True Then
                list = ListView_リスト1_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(1, 1, 0)
                End If
            End If
            'リスト2
            If リスト切替 = True Then
                list = ListView_リスト2_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(2, 2, 0)
                End If
            End If
            'リスト3
            If リスト切替 = True Then
                list = ListView_リスト3_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(3, 3, 0)
                End If
            End If
            'リスト4
            If リスト切替 = True Then
                list = ListView_リスト4_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(4, 4, 0)
                End If
            End If
            'リスト5
            If リスト切替 = True Then
                list = ListView_リスト5_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(5, 5, 0)
                End If
            End If
            'リスト6
            If リスト切替 = True Then
                list = ListView_リスト6_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(6, 6, 0)
                End If
            End If
            'リスト7
            If リスト切替 = True Then
                list = ListView_リスト7_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(7, 7, 0)
                End If
            End If
            'リスト9
            If リスト切替 = True Then
                list = ListView_リスト9_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(9, 9, 0)
                End If
            End If
        ElseIf タブリスト.SelectedIndex = 8 Then 'リスト9
            'リスト9
            If ListView_リスト9_アセンブラ表示.Items.Count <> 0 Then
                ' Search order in this branch: listing 9, then 1 to 8.
                list = ListView_リスト9_アセンブラ表示
                Dim item As ListViewItem = list.FindItemWithText(list_JP, False, 0, True)
                If item IsNot Nothing Then
                    リスト切替 = False
                    検索結果 = True
                    list.Items(item.Index).Selected = True
                    list.Select()
                    Dim i1 As Integer
                    i1 = item.Index
                    list.EnsureVisible(list.Items.Count - 1)
                    If (list.Items.Count - 41) < i1 Then
                        list.EnsureVisible(Math.Max(list.Items.Count - 40, 0))
                    Else
                        list.TopItem = item
                        list.TopItem = item
                        list.TopItem = item
                    End If
                End If
            End If
            'リスト1
            If リスト切替 = True Then
                list = ListView_リスト1_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(1, 1, 0)
                End If
            End If
            'リスト2
            If リスト切替 = True Then
                list = ListView_リスト2_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(2, 2, 0)
                End If
            End If
            'リスト3
            If リスト切替 = True Then
                list = ListView_リスト3_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(3, 3, 0)
                End If
            End If
            'リスト4
            If リスト切替 = True Then
                list = ListView_リスト4_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(4, 4, 0)
                End If
            End If
            'リスト5
            If リスト切替 = True Then
                list = ListView_リスト5_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(5, 5, 0)
                End If
            End If
            'リスト6
            If リスト切替 = True Then
                list = ListView_リスト6_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(6, 6, 0)
                End If
            End If
            'リスト7
            If リスト切替 = True Then
                list = ListView_リスト7_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(7, 7, 0)
                End If
            End If
            'リスト8
            If リスト切替 = True Then
                ' Listing 8 is the last block of this branch, so with no match anywhere list ends
                ' on listing 8 rather than 9.
                list = ListView_リスト8_アセンブラ表示
                If list.Items.Count <> 0 Then
                    リストジャンプ(8, 8, 0)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Searches list, which the caller sets, for list_JP and, on a match, asks whether to switch to
    ''' listing MSG1. A match clears リスト切替 and sets 検索結果 even when the user answers No, so after a
    ''' decline the remaining listings are not searched and the search still counts as found. TAB_No
    ''' here shadows the field and is the listing number from 1 to 9; the tab index is TAB_No - 1.
    ''' </summary>
    Public Sub リストジャンプ(ByVal TAB_No As Integer, ByVal MSG1 As Integer, ByVal MSG2 As Integer)
        ' i receives the MsgBox answer; only vbYes leads to the tab switch.
        Dim i As Integer
        ' The same prefix search as in リストオール検索, repeated on whichever listing list holds.
        Dim item As ListViewItem = list.FindItemWithText(list_JP, False, 0, True)
        ' No match leaves both flags and the tab untouched, so リスト切替 stays as the caller had it
        ' and リストオール検索 goes on to its next block. list is left as the caller set it.
        If item IsNot Nothing Then
            リスト切替 = False
            検索結果 = True
            ' The prompt names listing MSG1; every caller here passes the same value as TAB_No.
            i = MsgBox("リスト" & MSG1 & "にジャンプ先の「$" & list_JP & "」があります。" & vbCr & "リスト" & MSG1 & "に切り替えますか？", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "リスト切替")
            ' Any answer other than Yes ends the call here with the flags already set. The open
            ' tab, the selection and the scroll position stay as they were.
            If i = vbYes Then
                ' The tab is switched before selecting and scrolling, so the listing is on the
                ' shown page when it takes focus.
                Dim i1 As Integer

                タブリスト.SelectedIndex = (TAB_No - 1)

                ' Same selection and scroll rule as in リストオール検索: bottom first, then the target at
                ' the top, or for the last 40 rows, row Count-40 scrolled in.
                list.Items(item.Index).Selected = True
                ' After the switch, タブリスト.SelectedIndex is TAB_No - 1, the index リストオール検索 uses for
                ' listing TAB_No. A following search therefore starts from the listing just shown.
                list.Select()
                i1 = item.Index
                ' The match guarantees at least one row, so Count - 1 is 0 or more here.
                list.EnsureVisible(list.Items.Count - 1)
                If (list.Items.Count - 41) < i1 Then
                    ' With fewer than 41 rows, Math.Max turns the negative Count - 40 into 0, so
                    ' row 0 is scrolled in.
                    list.EnsureVisible(Math.Max(list.Items.Count - 40, 0))
                Else
                    list.TopItem = item
                    list.TopItem = item
                    list.TopItem = item
                End If

                ' Only a positive MSG2 writes the jump note, to the label at index TAB_No. With
                ' MSG2 = 3, list_ADD "8000" and list_JP "C000" the text is "L3(8000) → C000".
                ' Every call in リストオール検索 passes 0, so that path never writes it.
                If MSG2 > 0 Then
                    リストからリストジャンプ(TAB_No).Text = "L" & MSG2 & "(" & list_ADD & ") → " & list_JP
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Menu item _JSR_1 sets offset 0; each item sets one less than its number, from 0 to 3. The
    ''' handler names follow the offset, not the item number.
    ''' </summary>
    Private Sub TSMenu_JSR_0_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem_JSR_1.Click
        ' JSR検索 takes no arguments, so offset is set first; the value stays in the field after the
        ' call.
        offset = 0
        ' The four handlers differ only in the value stored before the call; JSR検索 reads it from
        ' the field.
        JSR検索()
    End Sub

    Private Sub TSMenu_JSR_1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem_JSR_2.Click
        ' Handler for the second menu item; the offset it stores is one less than that item's
        ' number.
        offset = 1
        JSR検索()
    End Sub

    Private Sub TSMenu_JSR_2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem_JSR_3.Click
        ' Handler for the third menu item, storing offset 2 before the same call.
        offset = 2
        JSR検索()
    End Sub

    Private Sub TSMenu_JSR_3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem_JSR_4.Click
        ' Offset 3, from the fourth item, is the largest value these handlers set.
        offset = 3
        JSR検索()
    End Sub
End Class
