' Jumps between an address list and disassembly list views, and finds references to a selected
' disassembly row in the raw ROM bytes. Double-clicking a hit in ListView_ROMアドレス検索 converts its
' ROM offset into a CPU address string (list_JP). リストオール検索 looks for that address in the current
' tab's list first, then offers the other lists one at a time through リストジャンプ. The JSR, JMP,
' branch and data-address searches each clear the hit list, scan ROM_DATA or the current list, and
' fill ListView_ROMアドレス検索 with six-digit ROM offsets. 逆アセ再表示 cuts the current list at the selected
' row, marks one or two bytes as DB, and disassembles the rest again. The methods share form-level
' state: list, list_JP, offset, リスト切替, TAB_No, MSG1 and MSG2, and the per-list start address, ROM
' address and length arrays.
Imports System.Windows.Forms.ListView
Imports System.Runtime.InteropServices

Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Turns a hit row into a CPU address in list_JP and hands it to リストオール検索. It first sets リスト切替
    ''' to True, so the fallback search over the other lists is armed. It returns early, leaving
    ''' list_JP unchanged, when the hit list is empty or the row reads なし. It also returns early
    ''' when the offset falls outside every window allowed by the current リストタイプ.
    ''' </summary>
    Private Sub ListView_リスト2_検索_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles ListView_ROMアドレス検索.DoubleClick
        If ListView_ROMアドレス検索.Items.Count = 0 Then
            Exit Sub
        End If
        リスト切替 = True
        Dim list_REG1 As Integer
        Dim list_REG2 As Integer
        Dim list_REG3 As Integer
        Dim list_REG4 As Integer
        Dim list_JP_REG As String
        Dim list_ADD_REG As String

        Dim selctString As New ListViewItem

        selctString = ListView_ROMアドレス検索.SelectedItems(0)

        If selctString.Text = "なし" Then
            Exit Sub
        End If

        Dim list_add1 As Integer = 開始アドレス_リスト別(0)
        Dim list_add2 As Integer = 開始アドレス_リスト別(1)
        Dim list_add3 As Integer = 開始アドレス_リスト別(2)
        Dim list_add4 As Integer = 開始アドレス_リスト別(3)

        Dim ROM_add1 As Integer = ROMアドレス_リスト別(0)
        Dim ROM_add2 As Integer = ROMアドレス_リスト別(1)
        Dim ROM_add3 As Integer = ROMアドレス_リスト別(2)
        Dim ROM_add4 As Integer = ROMアドレス_リスト別(3)

        list_ADD_REG = selctString.Text.Substring(2, 4)
        ' The hit text is a six-digit hex ROM offset, and Substring(1, 5) drops its first digit.
        ' For example, "004010" becomes "04010", which is &H4010.
        list_JP_REG = selctString.Text.Substring(1, 5)

        ' Subtracting each list's ROM start gives the distance into that list. A negative value
        ' means the offset lies before that list's data.
        list_REG1 = Convert.ToInt32(list_JP_REG, 16) - ROM_add1
        list_REG2 = Convert.ToInt32(list_JP_REG, 16) - ROM_add2
        list_REG3 = Convert.ToInt32(list_JP_REG, 16) - ROM_add3
        list_REG4 = Convert.ToInt32(list_JP_REG, 16) - ROM_add4

        ' Each リストタイプ sets how many list windows exist and how large each one is. The first window
        ' that holds the offset wins, and the result is that list's start address plus the
        ' distance. For example, with ROM_add1 = &H10 and list_add1 = &H8000, the offset &H4010
        ' gives list_REG1 = &H4000, which is inside type 1's 32768-byte window, so list_JP becomes
        ' "C000".
        If リストタイプ = 1 Then
            If list_REG1 >= 0 AndAlso list_REG1 < 32768 Then

                list_JP = Hex(list_add1 + list_REG1).PadLeft(4, "0")

            Else
                Exit Sub
            End If


        ElseIf リストタイプ = 2 Then
            If list_REG1 >= 0 AndAlso list_REG1 < 8192 Then

                list_JP = Hex(list_add1 + list_REG1).PadLeft(4, "0")
            ElseIf list_REG2 >= 0 AndAlso list_REG2 < 8192 Then
                list_JP = Hex(list_add2 + list_REG2).PadLeft(4, "0")
            ElseIf list_REG3 >= 0 AndAlso list_REG3 < 8192 Then
                list_JP = Hex(list_add3 + list_REG3).PadLeft(4, "0")
            ElseIf list_REG4 >= 0 AndAlso list_REG4 < 8192 Then
                list_JP = Hex(list_add4 + list_REG4).PadLeft(4, "0")
            Else
                Exit Sub
            End If
        ElseIf リストタイプ = 3 Then
            If list_REG1 >= 0 AndAlso list_REG1 < 16384 Then

                list_JP = Hex(list_add1 + list_REG1).PadLeft(4, "0")
            ElseIf list_REG2 >= 0 AndAlso list_REG2 < 16384 Then
                list_JP = Hex(list_add2 + list_REG2).PadLeft(4, "0")
            Else
                Exit Sub
            End If
        ElseIf リストタイプ = 4 Then

            If list_REG1 >= 0 AndAlso list_REG1 < 16384 Then

                list_JP = Hex(list_add1 + list_REG1).PadLeft(4, "0")
            ElseIf list_REG2 >= 0 AndAlso list_REG2 < 8192 Then
                list_JP = Hex(list_add2 + list_REG2).PadLeft(4, "0")
            ElseIf list_REG3 >= 0 AndAlso list_REG3 < 8192 Then
                list_JP = Hex(list_add3 + list_REG3).PadLeft(4, "0")
            Else
                Exit Sub
            End If
        ElseIf リストタイプ = 5 Then

            If list_REG1 >= 0 AndAlso list_REG1 < 8192 Then

                list_JP = Hex(list_add1 + list_REG1).PadLeft(4, "0")
            ElseIf list_REG2 >= 0 AndAlso list_REG2 < 16384 + 8192 Then
                list_JP = Hex(list_add2 + list_REG2).PadLeft(4, "0")
            Else
                Exit Sub
            End If
        ElseIf リストタイプ = 6 Then

            If list_REG1 >= 0 AndAlso list_REG1 < 8192 Then

                list_JP = Hex(list_add1 + list_REG1).PadLeft(4, "0")
            ElseIf list_REG2 >= 0 AndAlso list_REG2 < 8192 Then
                list_JP = Hex(list_add2 + list_REG2).PadLeft(4, "0")
            ElseIf list_REG3 >= 0 AndAlso list_REG3 < 16384 Then
                list_JP = Hex(list_add3 + list_REG3).PadLeft(4, "0")
            Else
                Exit Sub
            End If
        ElseIf リストタイプ = 7 Then

            If list_REG1 >= 0 AndAlso list_REG1 < 8192 Then

                list_JP = Hex(list_add1 + list_REG1).PadLeft(4, "0")
            ElseIf list_REG2 >= 0 AndAlso list_REG2 < 16384 Then
                list_JP = Hex(list_add2 + list_REG2).PadLeft(4, "0")
            ElseIf list_REG3 >= 0 AndAlso list_REG3 < 8192 Then
                list_JP = Hex(list_add3 + list_REG3).PadLeft(4, "0")
            Else
                Exit Sub
            End If
        End If

        リストオール検索()

    End Sub

    ''' <summary>
    ''' Selects the row for list_JP in the list on the current tab and scrolls to it. If that list
    ''' is empty or has no match, リスト切替 stays True. The other lists are then offered in ascending
    ''' order, skipping the current one, through リストジャンプ. The first list that contains the address
    ''' sets リスト切替 to False, and that stops the chain.
    ''' </summary>
    Public Sub リストオール検索()
        Dim SelectItem As ListViewItem
        Dim maxno As Integer
        If TabControl1.SelectedIndex = 0 Then
            ' An Integer compared with Nothing is compared with 0, so this branch is taken only
            ' when the list has no rows.
            If ListView_リスト1_アセンブラ表示.Items.Count = Nothing Then
            Else
                list = ListView_リスト1_アセンブラ表示

                ' The arguments mean: do not search subitems, start at row 0, and match by prefix.
                ' The first row whose address text begins with list_JP is therefore found.
                SelectItem = list.FindItemWithText(list_JP, False, 0, True)
                If SelectItem IsNot Nothing Then
                    リスト切替 = False
                    With list
                        '指定した行を選択させる
                        .Items(SelectItem.Index).Selected = True
                        'コントロールにフォーカスセット
                        .Select()

                    End With

                    maxno = SelectItem.Index

                    ' The list is scrolled to the end first. If the match is among the last 41
                    ' rows, the last 40 rows are shown; otherwise the match is made the top row.
                    ' For example, with 100 rows, index 70 gives 59 < 70, so row 60 is made
                    ' visible; index 30 puts row 30 at the top.
                    list.EnsureVisible(list.Items.Count - 1)

                    If (list.Items.Count - 41) < maxno Then
                        list.EnsureVisible(Math.Max(0, list.Items.Count - 40))
                    Else
                        With list
                            .TopItem() = SelectItem
                            .TopItem() = SelectItem
                            .TopItem() = SelectItem
                        End With
                    End If

                Else

                End If

            End If
            ' These blocks run only while no list has claimed the address, so at most one switch
            ' is offered.
            If リスト切替 = True Then
                list = ListView_リスト2_アセンブラ表示
                If list.Items.Count = Nothing Then
                Else
                    TAB_No = 1
                    ' MSG1 is the 1-based list number shown in the prompt. TAB_No is the tab to
                    ' switch to. MSG2 = 0 keeps list_lbl unchanged.
                    MSG1 = 2
                    MSG2 = 0
                    リストジャンプ()
                End If
            End If
            If リスト切替 = True Then
                list = ListView_リスト3_アセンブラ表示
                If list.Items.Count = Nothing Then
                Else
                    TAB_No = 2
                    MSG1 = 3
                    MSG2 = 0
                    リストジャンプ()
                End If
            End If
            If リスト切替 = True Then
                list = ListView_リスト4_アセンブラ表示
                If list.Items.Count = Nothing Then
                Else
                    TAB_No = 3
                    MSG1 = 4
                    MSG2 = 0
                    リストジャンプ()
                End If
            End If

        ElseIf TabControl1.SelectedIndex = 1 Then

            ' Same procedure with list 2 tried first; the others follow in the order 1, 3, 4.
            If ListView_リスト2_アセンブラ表示.Items.Count = Nothing Then

            Else
                list = ListView_リスト2_アセンブラ表示
                SelectItem = list.FindItemWithText(list_JP, False, 0, True)
                If SelectItem IsNot Nothing Then
                    リスト切替 = False

                    With list
                        '指定した行を選択させる
                        .Items(SelectItem.Index).Selected = True
                        'コントロールにフォーカスセット
                        .Select()
                    End With

                    maxno = SelectItem.Index

                    list.EnsureVisible(list.Items.Count - 1)

                    If (list.Items.Count - 41) < maxno Then
                        list.EnsureVisible(Math.Max(0, list.Items.Count - 40))
                    Else
                        With list
                            .TopItem() = SelectItem
                            .TopItem() = SelectItem
                            .TopItem() = SelectItem
                        End With
                    End If


                Else
                End If
            End If
            If リスト切替 = True Then

                list = ListView_リスト1_アセンブラ表示
                If list.Items.Count = Nothing Then
                Else
                    TAB_No = 0
                    MSG1 = 1

                    MSG2 = 0
                    リストジャンプ()
                End If
            End If
            If リスト切替 = True Then
                list = ListView_リスト3_アセンブラ表示
                If list.Items.Count = Nothing Then
                Else
                    TAB_No = 2
                    MSG1 = 3
                    MSG2 = 0
                    リストジャンプ()
                End If
            End If
            If リスト切替 = True Then
                list = ListView_リスト4_アセンブラ表示

                If list.Items.Count = Nothing Then
                Else
                    TAB_No = 3
                    MSG1 = 4
                    MSG2 = 0
                    リストジャンプ()
                End If
            End If

        ElseIf TabControl1.SelectedIndex = 2 Then
            ' Same procedure with list 3 tried first; the others follow in the order 1, 2, 4.
            If ListView_リスト3_アセンブラ表示.Items.Count = Nothing Then

            Else

                list = ListView_リスト3_アセンブラ表示
                SelectItem = list.FindItemWithText(list_JP, False, 0, True)
                If SelectItem IsNot Nothing Then
                    リスト切替 = False

                    With list
                        '指定した行を選択させる
                        .Items(SelectItem.Index).Selected = True
                        'コントロールにフォーカスセット
                        .Select()
                    End With
                    maxno = SelectItem.Index

                    list.EnsureVisible(list.Items.Count - 1)

                    If (list.Items.Count - 41) < maxno Then
                        list.EnsureVisible(Math.Max(0, list.Items.Count - 40))
                    Else
                        With list
                            .TopItem() = SelectItem
                            .TopItem() = SelectItem
                            .TopItem() = SelectItem
                        End With
                    End If


                Else
                End If
            End If
            If リスト切替 = True Then
                list = ListView_リスト1_アセンブラ表示
                If list.Items.Count = Nothing Then
                Else
                    TAB_No = 0
                    MSG1 = 1
                    MSG2 = 0
                    リストジャンプ()
                End If
            End If
            If リスト切替 = True Then
                list = ListView_リスト2_アセンブラ表示
                If list.Items.Count = Nothing Then
                Else
                    TAB_No = 1
                    MSG1 = 2


                    MSG2 = 0
                    リストジャンプ()
                End If
            End If
            If リスト切替 = True Then
                list = ListView_リスト4_アセンブラ表示

                If list.Items.Count = Nothing Then
                Else
                    TAB_No = 3
                    MSG1 = 4
                    MSG2 = 0
                    リストジャンプ()
                End If
            End If
        ElseIf TabControl1.SelectedIndex = 3 Then
            ' Same procedure with list 4 tried first; the others follow in the order 1, 2, 3.
            If ListView_リスト4_アセンブラ表示.Items.Count = Nothing Then
            Else
                list = ListView_リスト4_アセンブラ表示
                SelectItem = list.FindItemWithText(list_JP, False, 0, True)
                If SelectItem IsNot Nothing Then
                    リスト切替 = False

                    With list
                        '指定した行を選択させる
                        .Items(SelectItem.Index).Selected = True
                        'コントロールにフォーカスセット
                        .Select()
                    End With

                    maxno = SelectItem.Index

                    list.EnsureVisible(list.Items.Count - 1)

                    If (list.Items.Count - 41) < maxno Then
                        list.EnsureVisible(Math.Max(0, list.Items.Count - 40))
                    Else
                        With list
                            .TopItem() = SelectItem
                            .TopItem() = SelectItem
                            .TopItem() = SelectItem
                        End With
                    End If


                Else

                End If
            End If
            If リスト切替 = True Then
                list = ListView_リスト1_アセンブラ表示
                If list.Items.Count = Nothing Then
                Else
                    TAB_No = 0
                    MSG1 = 1
                    MSG2 = 0
                    リストジャンプ()
                End If
            End If
            If リスト切替 = True Then
                list = ListView_リスト2_アセンブラ表示
                If list.Items.Count = Nothing Then
                Else
                    TAB_No = 1
                    MSG1 = 2
                    MSG2 = 0
                    リストジャンプ()
                End If
            End If
            If リスト切替 = True Then
                list = ListView_リスト3_アセンブラ表示
                If list.Items.Count = Nothing Then
                Else
                    TAB_No = 2
                    MSG1 = 3
                    MSG2 = 0
                    リストジャンプ()
                End If
            End If

        End If

    End Sub
    ''' <summary>
    ''' Expects list, TAB_No, MSG1 and MSG2 to be set by the caller. It searches list for list_JP by
    ''' prefix, asks before switching tabs, and then selects and scrolls exactly as リストオール検索 does.
    ''' </summary>
    Public Sub リストジャンプ()
        Dim SelectItem As ListViewItem = list.FindItemWithText(list_JP, False, 0, True)
        Dim maxno As Integer

        If SelectItem IsNot Nothing Then
            リスト切替 = False

            Dim ans As Integer

            ans = MsgBox("リスト" & MSG1 & "にジャンプ先の「" & "$" & list_JP & "」があります。" & vbCr & "リスト" & MSG1 & "に切り替えますか？", _
                         MsgBoxStyle.Question + MsgBoxStyle.YesNo, "リスト切替")
            If ans = vbYes Then
                ' The tab is switched before the row is selected, so the selection and scrolling
                ' act on the visible list.
                TabControl1.SelectedIndex = TAB_No

                With list
                    '指定した行を選択させる
                    .Items(SelectItem.Index).Selected = True
                    'コントロールにフォーカスセット
                    .Select()
                End With

                maxno = SelectItem.Index

                list.EnsureVisible(list.Items.Count - 1)

                If (list.Items.Count - 41) < maxno Then
                    list.EnsureVisible(Math.Max(0, list.Items.Count - 40))
                Else
                    With list
                        .TopItem() = SelectItem
                        .TopItem() = SelectItem
                        .TopItem() = SelectItem
                    End With
                End If


                ' Only callers that set MSG2 above 0 update the label, which shows the source list
                ' and list_ADD, an arrow, and the target address.
                If MSG2 > 0 Then
                    list_lbl.Text = "リスト" & MSG2 & "(" & list_ADD & ")" & " → " & list_JP
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Each of the eight clear buttons calls its own クリア_メモリ routine, numbered by list and slot.
    ''' </summary>
    Private Sub Buttonリスト1_マーキングクリア1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Buttonリスト1_マーキングクリア1.Click
        クリア_メモリ11()

    End Sub
    Private Sub Buttonリスト1_マーキングクリア2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Buttonリスト1_マーキングクリア2.Click
        クリア_メモリ12()

    End Sub
    Private Sub Buttonリスト2_マーキングクリア1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Buttonリスト2_マーキングクリア1.Click
        クリア_メモリ21()

    End Sub
    Private Sub Buttonリスト2_マーキングクリア2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Buttonリスト2_マーキングクリア2.Click
        クリア_メモリ22()

    End Sub
    Private Sub Buttonリスト3_マーキングクリア1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Buttonリスト3_マーキングクリア1.Click
        クリア_メモリ31()

    End Sub
    Private Sub Buttonリスト3_マーキングクリア2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Buttonリスト3_マーキングクリア2.Click
        クリア_メモリ32()

    End Sub
    Private Sub Buttonリスト4_マーキングクリア1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Buttonリスト4_マーキングクリア1.Click
        クリア_メモリ41()

    End Sub
    Private Sub Buttonリスト4_マーキングクリア2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Buttonリスト4_マーキングクリア2.Click
        クリア_メモリ42()

    End Sub

    'リスト検索
#Region "MENU"
    ''' <summary>
    ''' The three menu entries differ only in offset (0, 1 or 2). That value is added to the
    ''' selected row's address to choose the target address.
    ''' </summary>
    Private Sub ToolStripMenuItem_JSR_1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem_JSR_1.Click
        offset = 0
        JSR検索()
    End Sub
    Private Sub ToolStripMenuItem_JSR_2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem_JSR_2.Click
        offset = 1
        JSR検索()
    End Sub
    Private Sub ToolStripMenuItem_JSR_3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem_JSR_3.Click
        offset = 2
        JSR検索()
    End Sub
    ''' <summary>
    ''' Finds every ROM position where byte &amp;H20 is followed by the target address, low byte
    ''' first. Each such position is listed as a JSR source. The match is tested at every byte
    ''' position, including bytes inside data or inside other instructions.
    ''' </summary>
    Public Sub JSR検索()

        Dim selctString As New ListViewItem

        Dim find_int As Integer
        Dim ListAddopne As String
        Dim find_lsb As Integer
        Dim find_msb As Integer
        Dim find_flag As Boolean
        Dim listAddJpStr As String
        リスト判定()
        If リスト表示 = False Then
            Exit Sub
        End If
        selctString = list.SelectedItems(0)
        ' The row text is read as hex, and offset is added. With row "C003" and offset 2, the
        ' target is &HC005.
        find_int = Convert.ToInt32((selctString.Text), 16) + offset
        ' Targets above &HFFFF cannot be split into two bytes, so they are refused.
        If 65535 < find_int Then
            MsgBox("$FFFF以上は検索できません。", 48 + 0, "JSR元検索")
            Exit Sub
        End If


        ' The address is padded to four hex digits and split. "C005" gives find_msb = &HC0 and
        ' find_lsb = &H05, so the bytes sought are 20 05 C0.
        listAddJpStr = Hex(find_int).PadLeft(4, "0")
        find_lsb = Convert.ToInt32(listAddJpStr.Substring(2, 2), 16)
        find_msb = Convert.ToInt32(listAddJpStr.Substring(0, 2), 16)
        find_flag = False

        検索毎クリア()
        ' Stopping at Length - 3 keeps i + 2 inside the array; if ROM_DATA has fewer than 3 bytes,
        ' the loop does not run.
        For i = 0 To ROM_DATA.Length - 3
            If ROM_DATA(i) = &H20 AndAlso ROM_DATA(i + 1) = find_lsb AndAlso ROM_DATA(i + 2) = find_msb Then
                find_flag = True
                ' The hit column holds the byte's index in ROM_DATA as six hex digits. The
                ' double-click handler parses this format.
                ListAddopne = Hex(i).PadLeft(6, "0")
                Dim Dat() As String = {ListAddopne, "JSR:" & listAddJpStr}
                ListView_ROMアドレス検索.Items.Add(New System.Windows.Forms.ListViewItem(Dat))
            End If
        Next i

        ' 検索ボタン is called only when at least one hit was added; otherwise a message reports that
        ' nothing was found.
        If find_flag = True Then
            検索ボタン()
        Else
            MsgBox("「$" & listAddJpStr & "」のJSR元はありません。", 48 + 0, "JSR元検索")
        End If
    End Sub
    Private Sub ToolStripMenuItem_JMP_1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem_JMP_1.Click
        offset = 0
        JMP検索()
    End Sub
    Private Sub ToolStripMenuItem_JMP_2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem_JMP_2.Click
        offset = 1
        JMP検索()
    End Sub
    Private Sub ToolStripMenuItem_JMP_3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem_JMP_3.Click
        offset = 2
        JMP検索()
    End Sub
    ''' <summary>
    ''' Same scan as JSR検索, but it looks for byte &amp;H4C followed by the little-endian target and
    ''' labels hits JMP.
    ''' </summary>
    Public Sub JMP検索()

        Dim selctString As New ListViewItem

        Dim find_int As Integer
        Dim ListAddopne As String
        Dim find_lsb As Integer
        Dim find_msb As Integer
        Dim find_flag As Boolean
        Dim listAddJpStr As String

        リスト判定()
        If リスト表示 = False Then
            Exit Sub
        End If
        selctString = list.SelectedItems(0)
        find_int = Convert.ToInt32((selctString.Text), 16) + offset
        If 65535 < find_int Then
            MsgBox("$FFFF以上は検索できません。", 48 + 0, "JMP元検索")
            Exit Sub
        End If


        listAddJpStr = Hex(find_int).PadLeft(4, "0")
        find_lsb = Convert.ToInt32(listAddJpStr.Substring(2, 2), 16)
        find_msb = Convert.ToInt32(listAddJpStr.Substring(0, 2), 16)
        find_flag = False

        検索毎クリア()
        For i = 0 To ROM_DATA.Length - 3
            If ROM_DATA(i) = &H4C AndAlso ROM_DATA(i + 1) = find_lsb AndAlso ROM_DATA(i + 2) = find_msb Then
                find_flag = True
                ListAddopne = Hex(i).PadLeft(6, "0")
                Dim Dat() As String = {ListAddopne, "JMP:" & listAddJpStr}
                ListView_ROMアドレス検索.Items.Add(New System.Windows.Forms.ListViewItem(Dat))
            End If
        Next i

        If find_flag = True Then
            検索ボタン()
        Else
            MsgBox("「$" & listAddJpStr & "」のJMP元はありません。", 48 + 0, "JMP元検索")
        End If
    End Sub
    Private Sub ToolStripMenuItem_分岐_1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem_分岐_1.Click
        offset = 0
        分岐検索()
    End Sub
    Private Sub ToolStripMenuItem_分岐_2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem_分岐_2.Click
        offset = 1
        分岐検索()
    End Sub
    Private Sub ToolStripMenuItem_分岐_3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem_分岐_3.Click
        offset = 2
        分岐検索()
    End Sub
    ''' <summary>
    ''' Finds relative branches whose destination is the selected address. The target is turned into
    ''' a ROM offset, and each two-byte branch in ROM_DATA is resolved to the ROM offset it reaches.
    ''' Any exception in the process, such as unparsable row text, ends with the ERR50 message.
    ''' </summary>
    Public Sub 分岐検索()
        Try
            Dim selctString As New ListViewItem
            Dim find_int As Integer
            Dim ListAddopne As String
            Dim find_flag As Boolean
            Dim listAddJpStr As String
            Dim ROMadd1 As Integer
            Dim StartAdd As Integer
            Dim reladd As Integer
            Dim calcROMadd As Integer

            リスト判定()
            If リスト表示 = False Then
                Exit Sub
            End If

            ' This reads the selection from the リスト array entry for the current tab, while the row
            ' address and ranges come from that same tab's index.
            selctString = リスト(TabControl1.SelectedIndex).SelectedItems(0)
            ROMadd1 = ROMアドレス_リスト別(TabControl1.SelectedIndex)
            StartAdd = 開始アドレス_リスト別(TabControl1.SelectedIndex)

            find_int = Convert.ToInt32((selctString.Text), 16) + offset
            If 65535 < find_int Then
                MsgBox("$FFFF以上は検索できません。", 48 + 0, "JR元検索")
                Exit Sub
            End If
            listAddJpStr = Hex(find_int).PadLeft(4, "0")
            ' The CPU target becomes a ROM offset. With StartAdd = &H8000, ROMadd1 = &H10 and
            ' target $8020, reladd = &H20 and calcROMadd = &H30.
            reladd = find_int - StartAdd
            calcROMadd = ROMadd1 + reladd
            find_flag = False

            検索毎クリア()
            ' Stopping at Length - 2 keeps i + 1 inside the array.
            For i = 0 To ROM_DATA.Length - 2
                ' Only these eight first-byte values are treated as branches. All of them have
                ' &H10 set in their low nibble pattern xy0 with odd x.
                If ROM_DATA(i) = &H10 _
                    OrElse ROM_DATA(i) = &H30 _
                    OrElse ROM_DATA(i) = &H50 _
                    OrElse ROM_DATA(i) = &H70 _
                    OrElse ROM_DATA(i) = &H90 _
                    OrElse ROM_DATA(i) = &HB0 _
                    OrElse ROM_DATA(i) = &HD0 _
                    OrElse ROM_DATA(i) = &HF0 Then

                    ' The operand is a signed displacement from the end of the two-byte
                    ' instruction. For a forward case, i = &H20 with operand &H0E gives &H20 +
                    ' &H0E + 2 = &H30. For a backward case, i = &H40 with operand &HEE gives &H40
                    ' - (255 - 238) + 1 = &H30, the same as &H42 - 18.
                    If (ROM_DATA(i + 1) >= &H80 _
                        AndAlso i - (255 - ROM_DATA(i + 1)) + 1 = calcROMadd) _
                        OrElse (ROM_DATA(i + 1) < &H80 _
                        AndAlso i + ROM_DATA(i + 1) + 2 = calcROMadd) Then
                        find_flag = True
                        ListAddopne = Hex(i).PadLeft(6, "0")
                        Dim Dat() As String = {ListAddopne, "分岐:" & listAddJpStr}
                        ListView_ROMアドレス検索.Items.Add(New System.Windows.Forms.ListViewItem(Dat))
                    End If
                End If
            Next i

            If find_flag = True Then
                検索ボタン()
            Else
                MsgBox("「$" & listAddJpStr & "」のJR元はありません。", 48 + 0, "JR元検索")
            End If
        Catch ex As Exception
            ' Any failure inside the search, including a missing selection, is reported here and
            ' the search stops.
            MsgBox("エラーが発生したため現在の作業を中止します。[ERR50]", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "エラー")
        End Try

    End Sub
    ''' <summary>
    ''' Opens the in-list search form.
    ''' </summary>
    Private Sub TSMenuItem_リスト内検索_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSM_リスト内検索.Click
        リスト内検索.Show()
    End Sub

    ''' <summary>
    ''' Lists the rows of the current list that refer to a data address inside the list's own CPU
    ''' range. Each result is shown as its ROM offset together with the referencing row address and
    ''' the referenced address, sorted by ROM offset.
    ''' </summary>
    Private Sub 選択リストデータアドレスを検索ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        リスト判定()
        If リスト表示 = False Then
            Exit Sub
        End If

        Dim listdata_int As Integer

        Dim findstr As String
        Dim findstr2 As String
        Dim i As Integer
        Dim j As Integer
        Dim find_flag As Boolean
        Dim ROMadd As Integer
        Dim StartAdd As Integer
        Dim LENGTH As Integer
        Dim calcROMadd As Integer
        Dim listAddStr As String

        ROMadd = ROMアドレス_リスト別(TabControl1.SelectedIndex)
        StartAdd = 開始アドレス_リスト別(TabControl1.SelectedIndex)
        LENGTH = レングス_リスト別(TabControl1.SelectedIndex)
        find_flag = False
        Dim Str(0) As String
        Dim datJP As Integer
        Dim str_add As String
        検索毎クリア()
        For Each dr As ListViewItem In list.Items
            ' Column 1 holds the row's bytes as hex text, and its first two characters are the
            ' first byte.
            listdata_int = Convert.ToInt32(dr.SubItems(1).Text.Substring(0, 2), 16)

            ' Only rows whose first byte is one of these values are examined. For these rows,
            ' column 3 is read as holding a four-digit address.
            If listdata_int = &HD _
                OrElse listdata_int = &HE _
                OrElse listdata_int = &H19 _
                OrElse listdata_int = &H1D _
                OrElse listdata_int = &H1E _
                OrElse listdata_int = &H2C _
                OrElse listdata_int = &H2D _
                OrElse listdata_int = &H2E _
                OrElse listdata_int = &H39 _
                OrElse listdata_int = &H3D _
                OrElse listdata_int = &H3E _
                OrElse listdata_int = &H4D _
                OrElse listdata_int = &H4E _
                OrElse listdata_int = &H59 _
                OrElse listdata_int = &H5D _
                OrElse listdata_int = &H5E _
                OrElse listdata_int = &H6D _
                OrElse listdata_int = &H6E _
                OrElse listdata_int = &H79 _
                OrElse listdata_int = &H7D _
                OrElse listdata_int = &H7E _
                OrElse listdata_int = &H8C _
                OrElse listdata_int = &H8D _
                OrElse listdata_int = &H8E _
                OrElse listdata_int = &H99 _
                OrElse listdata_int = &H9D _
                OrElse listdata_int = &HAC _
                OrElse listdata_int = &HAD _
                OrElse listdata_int = &HAE _
                OrElse listdata_int = &HB9 _
                OrElse listdata_int = &HBC _
                OrElse listdata_int = &HBD _
                OrElse listdata_int = &HBE _
                OrElse listdata_int = &HCC _
                OrElse listdata_int = &HCD _
                OrElse listdata_int = &HCE _
                OrElse listdata_int = &HD9 _
                OrElse listdata_int = &HDD _
                OrElse listdata_int = &HDE _
                OrElse listdata_int = &HEC _
                OrElse listdata_int = &HED _
                OrElse listdata_int = &HEE _
                OrElse listdata_int = &HF9 _
                OrElse listdata_int = &HFD _
                OrElse listdata_int = &HFE Then
                listAddStr = dr.SubItems(0).Text
                ' One leading character of the operand text is skipped before four hex digits are
                ' read. For example, "$8123,X" gives &H8123.
                datJP = Convert.ToInt32((dr.SubItems(3).Text.Substring(1, 4)), 16)
                ' The range is half-open: [StartAdd, StartAdd + LENGTH).
                If datJP >= StartAdd AndAlso datJP < StartAdd + LENGTH Then
                    find_flag = True
                    ' For example, with datJP = &H8123, StartAdd = &H8000, ROMadd = &H10 and row
                    ' "C010", the ROM offset is &H133. The entry becomes "000133-$C010(8123)".
                    calcROMadd = datJP - StartAdd + ROMadd
                    str_add = Hex(calcROMadd).PadLeft(6, "0") & "-$" & listAddStr & "(" & Hex(datJP) & ")"
                    ' j starts at 0, and the array is grown by one after each store. This always
                    ' leaves one empty slot at the end.
                    Str(j) = str_add
                    j = j + 1
                    ReDim Preserve Str(j)

                End If
            End If


        Next
        If find_flag = True Then
            ' Drops the trailing empty slot so that it does not sort to the front and get split
            ' below.
            j = j - 1
            ReDim Preserve Str(j)

            ' The entries start with six uppercase hex digits, so plain string order equals
            ' numeric order of ROM offset.
            Array.Sort(Str)
            For i = 0 To j
                ' Characters 7 to 17 hold "$row(address)", and characters 0 to 5 hold the ROM
                ' offset. With the example above, these are "$C010(8123)" and "000133".
                findstr = Str(i).Substring(7, 11)
                findstr2 = Str(i).Substring(0, 6)
                Dim Dat() As String = {findstr2, findstr}
                ListView_ROMアドレス検索.Items.Add(New System.Windows.Forms.ListViewItem(Dat))
            Next i


            検索ボタン()
        Else
            MsgBox("データアドレスはありません。", 48 + 0, "DATA検索")
        End If
    End Sub
    ''' <summary>
    ''' Passes 1, meaning one byte is marked as DB.
    ''' </summary>
    Private Sub ToolStripMenuItem_再逆アセ1_Click(ByVal sender As Object, ByVal e As EventArgs)
        逆アセ再表示(1)
    End Sub
    Private Sub ToolStripMenuItem_再逆アセ2_Click(ByVal sender As Object, ByVal e As EventArgs)
        逆アセ再表示(2)
    End Sub
    ''' <summary>
    ''' data is the number of bytes (1 or 2) at the selected row to mark as DB. Every row from the
    ''' selection down is removed, the DB rows are inserted, and the remainder of the list's range
    ''' is disassembled again starting right after them.
    ''' </summary>
    Public Sub 逆アセ再表示(ByVal data As Integer)
        リスト判定()
        If リスト表示 = False Then
            Exit Sub
        End If

        Dim selctString As New ListViewItem
        Dim listAddJpStr As String
        Dim listAddJp_int As Integer
        Dim listdataStr As String
        Dim StartAdd As Integer
        Dim ROMadd1 As Integer
        Dim LENGTH As Integer
        Dim calcROMadd As Integer
        Dim calcLENGTH As Integer
        Dim SumLine As Integer
        Dim NowLine As Integer
        Dim addLine As Integer
        Dim dat_Jp As Integer
        Dim i As Integer

        selctString = list.SelectedItems(0)

        listAddJpStr = selctString.Text
        listAddJp_int = Convert.ToInt32((listAddJpStr), 16)
        listdataStr = selctString.SubItems(1).Text
        StartAdd = 開始アドレス_リスト別(TabControl1.SelectedIndex)
        ROMadd1 = ROMアドレス_リスト別(TabControl1.SelectedIndex)
        LENGTH = レングス_リスト別(TabControl1.SelectedIndex)

        ' For example, with StartAdd = &H8000, ROMadd1 = &H10, LENGTH = &H4000 and row $8100,
        ' calcROMadd is &H110 and calcLENGTH is &H3F00.
        calcROMadd = ROMadd1 + (listAddJp_int - StartAdd)

        calcLENGTH = LENGTH - (listAddJp_int - StartAdd)

        ' Two bytes need column 1 text of at least five characters ("AA BB"); otherwise nothing
        ' changes.
        If data = 2 AndAlso listdataStr.Length < 5 Then
            Exit Sub
        End If

        NowLine = list.SelectedItems(0).Index
        SumLine = list.Items.Count
        ' This is the number of rows from the selection to the end, and it sets the progress bar's
        ' range.
        addLine = SumLine - NowLine
        With ProgressBar1
            .Value = 0
            .Minimum = 0
            .Maximum = addLine

        End With
        Application.DoEvents()
        ' Updates are suspended while rows are deleted one at a time.
        list.BeginUpdate()
        '<3:アイテムの挿入が完了した時は、ListViewオブジェクトのEndUpdateメソッドを呼び

        For i = 0 To addLine - 1
            ' Removing the same index each time works because the following rows shift up into
            ' that index.
            list.Items.RemoveAt(NowLine)
            With ProgressBar1
                .Step = 1
                .PerformStep()
            End With
        Next

        ProgressBar1.Value = 0
        list.EndUpdate()

        ' The two bytes are read from positions 0–1 and 3–4 of the column 1 text. They are
        ' inserted as consecutive DB rows at the row address and at the address plus 1.
        If data = 2 Then
            Dim f_masterArray(1) As String

            f_masterArray(0) = listdataStr.Substring(0, 2)

            f_masterArray(1) = listdataStr.Substring(3, 2)


            '<2:指定した項目をListViewへ追加する
            For dat_Jp = 0 To 1

                Dim Dat() As String = {Hex(listAddJp_int + dat_Jp).PadLeft(4, "0"), f_masterArray(dat_Jp), "DB", "", ""}
                Dim newItem As ListViewItem = New ListViewItem(Dat)
                list.Items.Insert(NowLine + dat_Jp, newItem)

            Next
        ElseIf data = 1 Then

            ' For one byte, only the first byte of column 1 is kept as a DB row.
            Dim Dat() As String = {Hex(listAddJp_int).PadLeft(4, "0"), selctString.SubItems(1).Text.Substring(0, 2), "DB", "", ""}
            Dim newItem As ListViewItem = New ListViewItem(Dat)


            '<2:指定した項目をListViewへ追加する

            list.Items.Insert(NowLine, newItem)

        End If

        開始アドレス = listAddJp_int + data
        ' Disassembly resumes after the DB bytes, for example at $8101 and ROM &H111 when data =
        ' 1. The second argument to 逆アセ開始 works out to ROMadd1 + LENGTH - 1, the last ROM offset
        ' of the list's range, whatever row was selected; in the example this is &H400F.
        ROMアドレス = calcROMadd + data

        逆アセ開始(calcLENGTH - 1, calcROMadd + calcLENGTH - 1)

        '<3:追加された部分を選択状態にして、ビューの表示範囲に入るようにスクロー

        With list

            '指定した行を選択させる
            .Items(NowLine).Selected = True
            'コントロールにフォーカスセット
            .Select()
            ' Scrolling to the end first makes the next call scroll back up to the first DB row.
            .EnsureVisible(list.Items.Count - 1)

            .EnsureVisible(NowLine)
        End With
    End Sub
    ''' <summary>
    ''' The 再逆アセ menu entries call 逆アセ再部分表示 with byte count 1 or 2 and mode "Normal".
    ''' </summary>
    Private Sub TSMenu_部分_1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem_再逆アセ1.Click
        逆アセ再部分表示(1, "Normal")
    End Sub
    Private Sub TSMenu_部分_2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem_再逆アセ2.Click
        逆アセ再部分表示(2, "Normal")
    End Sub
#End Region

End Class
