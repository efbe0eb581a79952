' Runs the search actions of the six assembler listing views and of the byte array ArDataPCE,
' writing any hits into ListView_ROMアドレス検索. リストオール検索 looks for list_JP in the listing of the
' selected tab first; while リスト切替 stays True, it hands each other non-empty listing to リストジャンプ
' through the shared fields list, TAB_No, MSG1 and MSG2. The JSR, JMP and branch searches take the
' hex address in the first column of the selected row and add the shared offset set by the clicked
' menu item (0 to 6). They then test every byte position of ArDataPCE for an instruction whose
' operand reaches that address. Each search first calls リスト判定 and stops if リスト表示 is False, calls
' 検索毎クリア before adding rows, and calls 検索ボタン only when at least one row was added.
Option Strict On 'プロジェクトのプロパティで設定可能

Imports System.Runtime.InteropServices
Imports WindowsApplication1.MyTool

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


#Region " ☆検索（一斉） "

    '****************************
    '☆検索（一斉）
    '****************************

    Sub リストオール検索()

        ' 選択されたタブによって変更
        If TabControl1.SelectedIndex = 0 Then
            ' Tab 0 branch: the listing on the selected tab is searched first, and the other five
            ' are tried afterwards in ascending order. The other five branches follow the same
            ' pattern, each with its own listing first.
            If ListView_リスト1_アセンブラ表示.Items.Count <> 0 Then
                list = Me.ListView_リスト1_アセンブラ表示
                ' With includeSubItems False, start index 0 and prefix search True, this returns
                ' the first row whose first column begins with list_JP, or Nothing; the other
                ' columns are never matched.
                Dim item As ListViewItem = list.FindItemWithText(list_JP, False, 0, True)

                '1つの項目を検索し、
                If Not item Is Nothing Then
                    リスト切替 = False
                    ' A match clears リスト切替 above, and that is what keeps every fallback block
                    ' below from running.
                    list.Items(item.Index).[Selected] = True
                    ' Gives the listing focus so the chosen row is shown as selected.
                    list.Select()
                    Dim idx As Integer = item.Index

                    ' Scrolling to the last row first means the following call scrolls upward from
                    ' the bottom, so the match ends near the top of the view rather than at its
                    ' lower edge.
                    list.EnsureVisible(list.Items.Count - 1)
                    ' Example with 100 rows: a match at index 70 gives 100 - 41 = 59 < 70, so row
                    ' 60 is brought into view and the match lies within the last 40 rows. A match
                    ' at index 30 fails the test and is made TopItem instead.
                    If list.Items.Count - 41 < idx Then
                        list.EnsureVisible(Math.Max(0, list.Items.Count - 40))
                    Else
                        For i As Integer = 0 To 2
                            list.TopItem = item
                        Next
                    End If

                End If

            End If

            ' This method never sets リスト切替 to True, so the fallback runs only if the flag was
            ' already True on entry and no match was found above. Each later block checks the flag
            ' again, so once it becomes False the remaining listings are skipped.
            If リスト切替 = True Then
                list = Me.ListView_リスト2_アセンブラ表示
                ' Empty listings are skipped without touching TAB_No, MSG1 or MSG2.
                If list.Items.Count <> 0 Then
                    ' TAB_No gets the zero-based tab of the listing now in list, MSG1 gets the
                    ' one-based listing number as text ("2" here), and MSG2 gets "0". All of these
                    ' are set right before リストジャンプ is called.
                    TAB_No = 1
                    MSG1 = CStr(2)
                    MSG2 = CStr(0)
                    リストジャンプ()
                End If
            End If

            ' 選択されたタブによって変更
            If リスト切替 = True Then
                list = Me.ListView_リスト3_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 2
                    MSG1 = CStr(3)
                    MSG2 = CStr(0)
                    リストジャンプ()
                End If
            End If

            ' 選択されたタブによって変更
            If リスト切替 = True Then
                list = Me.ListView_リスト4_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 3
                    MSG1 = CStr(4)
                    MSG2 = CStr(0)
                    リストジャンプ()
                End If
            End If

            ' 選択されたタブによって変更
            If リスト切替 = True Then
                list = Me.ListView_リスト5_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 4
                    MSG1 = CStr(5)
                    MSG2 = CStr(0)
                    リストジャンプ()
                End If
            End If

            ' 選択されたタブによって変更
            If リスト切替 = True Then
                list = Me.ListView_リスト6_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 5
                    MSG1 = CStr(6)
                    MSG2 = CStr(0)
                    リストジャンプ()
                End If
            End If

        ElseIf TabControl1.SelectedIndex = 1 Then

            ' Same steps as the tab 0 branch, with listing 2 searched first; the fallback then
            ' tries listings 1, 3, 4, 5 and 6.
            If ListView_リスト2_アセンブラ表示.Items.Count <> 0 Then
                list = Me.ListView_リスト2_アセンブラ表示
                Dim item As ListViewItem = list.FindItemWithText(list_JP, False, 0, True)

                '1つの項目を検索し、
                If Not item Is Nothing Then
                    リスト切替 = False
                    list.Items(item.Index).[Selected] = True
                    list.Select()
                    Dim idx As Integer = item.Index

                    list.EnsureVisible(list.Items.Count - 1)
                    If list.Items.Count - 41 < idx Then
                        list.EnsureVisible(Math.Max(0, list.Items.Count - 40))
                    Else
                        For i As Integer = 0 To 2
                            list.TopItem = item
                        Next
                    End If

                End If

            End If

            If リスト切替 = True Then
                list = Me.ListView_リスト1_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 0
                    MSG1 = CStr(1)
                    MSG2 = CStr(0)
                    リストジャンプ()
                End If
            End If

            ' 選択されたタブによって変更
            If リスト切替 = True Then
                list = Me.ListView_リスト3_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 2
                    MSG1 = CStr(3)
                    MSG2 = CStr(0)
                    リストジャンプ()
                End If
            End If

            ' 選択されたタブによって変更
            If リスト切替 = True Then
                list = Me.ListView_リスト4_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 3
                    MSG1 = CStr(4)
                    MSG2 = CStr(0)
                    リストジャンプ()
                End If
            End If

            ' 選択されたタブによって変更
            If リスト切替 = True Then
                list = Me.ListView_リスト5_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 4
                    MSG1 = CStr(5)
                    MSG2 = CStr(0)
                    リストジャンプ()
                End If
            End If

            ' 選択されたタブによって変更
            If リスト切替 = True Then
                list = Me.ListView_リスト6_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 5
                    MSG1 = CStr(6)
                    MSG2 = CStr(0)
                    リストジャンプ()
                End If
            End If

        ElseIf TabControl1.SelectedIndex = 2 Then

            ' Listing 3 is searched first; the fallback tries listings 1, 2, 4, 5 and 6.
            If ListView_リスト3_アセンブラ表示.Items.Count <> 0 Then
                list = Me.ListView_リスト3_アセンブラ表示
                Dim item As ListViewItem = list.FindItemWithText(list_JP, False, 0, True)

                '1つの項目を検索し、
                If Not item Is Nothing Then
                    リスト切替 = False
                    list.Items(item.Index).[Selected] = True
                    list.Select()
                    Dim idx As Integer = item.Index

                    list.EnsureVisible(list.Items.Count - 1)
                    If list.Items.Count - 41 < idx Then
                        list.EnsureVisible(Math.Max(0, list.Items.Count - 40))
                    Else
                        For i As Integer = 0 To 2
                            list.TopItem = item
                        Next
                    End If

                End If

            End If

            If リスト切替 = True Then
                list = Me.ListView_リスト1_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 0
                    MSG1 = CStr(1)
                    MSG2 = CStr(0)
                    リストジャンプ()
                End If
            End If

            ' 選択されたタブによって変更
            If リスト切替 = True Then
                list = Me.ListView_リスト2_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 1
                    MSG1 = CStr(2)
                    MSG2 = CStr(0)
                    リストジャンプ()
                End If
            End If

            ' 選択されたタブによって変更
            If リスト切替 = True Then
                list = Me.ListView_リスト4_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 3
                    MSG1 = CStr(4)
                    MSG2 = CStr(0)
                    リストジャンプ()
                End If
            End If

            ' 選択されたタブによって変更
            If リスト切替 = True Then
                list = Me.ListView_リスト5_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 4
                    MSG1 = CStr(5)
                    MSG2 = CStr(0)
                    リストジャンプ()
                End If
            End If

            ' 選択されたタブによって変更
            If リスト切替 = True Then
                list = Me.ListView_リスト6_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 5
                    MSG1 = CStr(6)
                    MSG2 = CStr(0)
                    リストジャンプ()
                End If
            End If

        ElseIf TabControl1.SelectedIndex = 3 Then

            ' Listing 4 is searched first; the fallback tries listings 1, 2, 3, 5 and 6.
            If ListView_リスト4_アセンブラ表示.Items.Count <> 0 Then
                list = Me.ListView_リスト4_アセンブラ表示
                Dim item As ListViewItem = list.FindItemWithText(list_JP, False, 0, True)

                '1つの項目を検索し、
                If Not item Is Nothing Then
                    リスト切替 = False
                    list.Items(item.Index).[Selected] = True
                    list.Select()
                    Dim idx As Integer = item.Index

                    list.EnsureVisible(list.Items.Count - 1)
                    If list.Items.Count - 41 < idx Then
                        list.EnsureVisible(Math.Max(0, list.Items.Count - 40))
                    Else
                        For i As Integer = 0 To 2
                            list.TopItem = item
                        Next
                    End If

                End If

            End If

            If リスト切替 = True Then
                list = Me.ListView_リスト1_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 0
                    MSG1 = CStr(1)
                    MSG2 = CStr(0)
                    リストジャンプ()
                End If
            End If

            ' 選択されたタブによって変更
            If リスト切替 = True Then
                list = Me.ListView_リスト2_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 1
                    MSG1 = CStr(2)
                    MSG2 = CStr(0)
                    リストジャンプ()
                End If
            End If

            ' 選択されたタブによって変更
            If リスト切替 = True Then
                list = Me.ListView_リスト3_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 2
                    MSG1 = CStr(3)
                    MSG2 = CStr(0)
                    リストジャンプ()
                End If
            End If

            ' 選択されたタブによって変更
            If リスト切替 = True Then
                list = Me.ListView_リスト5_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 4
                    MSG1 = CStr(5)
                    MSG2 = CStr(0)
                    リストジャンプ()
                End If
            End If

            ' 選択されたタブによって変更
            If リスト切替 = True Then
                list = Me.ListView_リスト6_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 5
                    MSG1 = CStr(6)
                    MSG2 = CStr(0)
                    リストジャンプ()
                End If
            End If

        ElseIf TabControl1.SelectedIndex = 4 Then

            ' Listing 5 is searched first; the fallback tries listings 1, 2, 3, 4 and 6.
            If ListView_リスト5_アセンブラ表示.Items.Count <> 0 Then
                list = Me.ListView_リスト5_アセンブラ表示
                Dim item As ListViewItem = list.FindItemWithText(list_JP, False, 0, True)

                '1つの項目を検索し、
                If Not item Is Nothing Then
                    リスト切替 = False
                    list.Items(item.Index).[Selected] = True
                    list.Select()
                    Dim idx As Integer = item.Index

                    list.EnsureVisible(list.Items.Count - 1)
                    If list.Items.Count - 41 < idx Then
                        list.EnsureVisible(Math.Max(0, list.Items.Count - 40))
                    Else
                        For i As Integer = 0 To 2
                            list.TopItem = item
                        Next
                    End If

                End If

            End If

            If リスト切替 = True Then
                list = Me.ListView_リスト1_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 0
                    MSG1 = CStr(1)
                    MSG2 = CStr(0)
                    リストジャンプ()
                End If
            End If

            ' 選択されたタブによって変更
            If リスト切替 = True Then
                list = Me.ListView_リスト2_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 1
                    MSG1 = CStr(2)
                    MSG2 = CStr(0)
                    リストジャンプ()
                End If
            End If

            ' 選択されたタブによって変更
            If リスト切替 = True Then
                list = Me.ListView_リスト3_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 2
                    MSG1 = CStr(3)
                    MSG2 = CStr(0)
                    リストジャンプ()
                End If
            End If

            ' 選択されたタブによって変更
            If リスト切替 = True Then
                list = Me.ListView_リスト4_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 3
                    MSG1 = CStr(4)
                    MSG2 = CStr(0)
                    リストジャンプ()
                End If
            End If

            ' 選択されたタブによって変更
            If リスト切替 = True Then
                list = Me.ListView_リスト6_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 5
                    MSG1 = CStr(6)
                    MSG2 = CStr(0)
                    リストジャンプ()
                End If
            End If

        ElseIf TabControl1.SelectedIndex = 5 Then

            ' Listing 6 is searched first; the fallback tries listings 1 to 5. A SelectedIndex
            ' outside 0 to 5 matches no branch, and the method then does nothing.
            If ListView_リスト6_アセンブラ表示.Items.Count <> 0 Then
                list = Me.ListView_リスト6_アセンブラ表示
                Dim item As ListViewItem = list.FindItemWithText(list_JP, False, 0, True)

                '1つの項目を検索し、
                If Not item Is Nothing Then
                    リスト切替 = False
                    list.Items(item.Index).[Selected] = True
                    list.Select()
                    Dim idx As Integer = item.Index

                    list.EnsureVisible(list.Items.Count - 1)
                    If list.Items.Count - 41 < idx Then
                        list.EnsureVisible(Math.Max(0, list.Items.Count - 40))
                    Else
                        For i As Integer = 0 To 2
                            list.TopItem = item
                        Next
                    End If

                End If

            End If

            If リスト切替 = True Then
                list = Me.ListView_リスト1_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 0
                    MSG1 = CStr(1)
                    MSG2 = CStr(0)
                    リストジャンプ()
                End If
            End If

            ' 選択されたタブによって変更
            If リスト切替 = True Then
                list = Me.ListView_リスト2_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 1
                    MSG1 = CStr(2)
                    MSG2 = CStr(0)
                    リストジャンプ()
                End If
            End If

            ' 選択されたタブによって変更
            If リスト切替 = True Then
                list = Me.ListView_リスト3_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 2
                    MSG1 = CStr(3)
                    MSG2 = CStr(0)
                    リストジャンプ()
                End If
            End If

            ' 選択されたタブによって変更
            If リスト切替 = True Then
                list = Me.ListView_リスト4_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 3
                    MSG1 = CStr(4)
                    MSG2 = CStr(0)
                    リストジャンプ()
                End If
            End If

            ' 選択されたタブによって変更
            If リスト切替 = True Then
                list = Me.ListView_リスト5_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 4
                    MSG1 = CStr(5)
                    MSG2 = CStr(0)
                    リストジャンプ()
                End If
            End If

        End If

    End Sub

#End Region


#Region " ☆検索（JSR） "

    '****************************
    '☆検索（JSR）
    '****************************

    Private Sub ToolStripMenuItem_JSR_1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_JSR_1.Click
        ' The seven JSR menu items differ only in the offset (0 to 6) that JSR検索 adds to the
        ' selected row's address; offset is a field shared with the other searches.
        offset = 0
        JSR検索()
    End Sub
    Private Sub ToolStripMenuItem_JSR_2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_JSR_2.Click
        offset = 1
        JSR検索()
    End Sub
    Private Sub ToolStripMenuItem_JSR_3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_JSR_3.Click
        offset = 2
        JSR検索()
    End Sub
    Private Sub ToolStripMenuItem_JSR_4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_JSR_4.Click
        offset = 3
        JSR検索()
    End Sub
    Private Sub ToolStripMenuItem_JSR_5_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_JSR_5.Click
        offset = 4
        JSR検索()
    End Sub
    Private Sub ToolStripMenuItem_JSR_6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_JSR_6.Click
        offset = 5
        JSR検索()
    End Sub
    Private Sub ToolStripMenuItem_JSR_7_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_JSR_7.Click
        offset = 6
        JSR検索()
    End Sub

    '選択中リストのアドレスをJSR元を検索
    Sub JSR検索()

        リスト判定()
        ' The code below relies on リスト判定 having left リスト表示 True and list referring to the listing
        ' whose selection is read.
        If リスト表示 = False Then Exit Sub
        Dim find As Boolean
        Dim i, hi, lo, Addr2 As Integer
        Dim cAddr As String
        Dim item As New ListViewItem

        ' リスト判定 has made sure a row is selected. Only the first selected row is used.
        item = list.SelectedItems(0)  '選択されている項目(複数選択可の場合はcollectionで返される)
        ' The first column is parsed as hex. For example, text "C0F0" with offset 2 gives &HC0F2.
        ' There is no Try in this method, so text that is not hex throws out of it.
        Addr2 = Convert.ToInt32(item.Text, 16) + offset

        ' The operand compared below is two bytes, so addresses above &HFFFF could never match and
        ' are refused.
        If Addr2 > 65535 Then
            MsgBox("$FFFF以上は検索できません。", MsgBoxStyle.Exclamation, "JSR元検索")
            Exit Sub
        End If

        ' Hex returns uppercase digits without padding. Padding to four digits keeps both
        ' Substring calls below within range, because Addr2 is at most &HFFFF at this point.
        cAddr = Hex(Addr2).PadLeft(4, "0"c)

        ' Splits the target into its two bytes. For "C0F2", lo is &HF2 and hi is &HC0, matching
        ' the low-byte-first order in which the operand is compared below.
        lo = Convert.ToInt32(cAddr.Substring(2, 2), 16)
        hi = Convert.ToInt32(cAddr.Substring(0, 2), 16)

        find = False

        '検索行クリアするかしないか決定
        検索毎クリア()

        ' Every position is tested, including positions inside other instructions or data, so a
        ' hit only means the three bytes occur there. Stopping at Length - 3 keeps i + 2 inside
        ' the array, and with fewer than three bytes the loop does not run.
        For i = (0) To (ArDataPCE.Length - 3)
            ' A hit is the byte &H20 followed by lo and then hi.
            If ArDataPCE(i) = &H20 AndAlso ArDataPCE(i + 1) = lo AndAlso ArDataPCE(i + 2) = hi Then
                find = True
                ' Result row: the ArDataPCE index as six hex digits, then "JSR:" with the searched
                ' address.
                Dim dgr = New String() {Hex$(i).PadLeft(6, "0"c), "JSR:" & cAddr}
                ListView_ROMアドレス検索.Items.Add(New ListViewItem(dgr))
            End If
        Next

        ' 検索ボタン is reached only when at least one row was added; otherwise the message names the
        ' address that has no callers.
        If find = True Then
            検索ボタン()
        Else
            MsgBox("「$" & cAddr & "」のJSR元はありません。", MsgBoxStyle.Exclamation, "JSR元検索")
        End If

    End Sub

#End Region


#Region " ☆検索（JMP） "

    '****************************
    '☆検索（JMP）
    '****************************

    Private Sub ToolStripMenuItem_JMP_1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_JMP_1.Click
        ' Same offset scheme as the JSR menu items, here feeding JMP検索.
        offset = 0
        JMP検索()
    End Sub
    Private Sub ToolStripMenuItem_JMP_2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_JMP_2.Click
        offset = 1
        JMP検索()
    End Sub
    Private Sub ToolStripMenuItem_JMP_3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_JMP_3.Click
        offset = 2
        JMP検索()
    End Sub
    Private Sub ToolStripMenuItem_JMP_4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_JMP_4.Click
        offset = 3
        JMP検索()
    End Sub
    Private Sub ToolStripMenuItem_JMP_5_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_JMP_5.Click
        offset = 4
        JMP検索()
    End Sub
    Private Sub ToolStripMenuItem_JMP_6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_JMP_6.Click
        offset = 5
        JMP検索()
    End Sub
    Private Sub ToolStripMenuItem_JMP_7_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_JMP_7.Click
        offset = 6
        JMP検索()
    End Sub

    '選択中リストのアドレスをJMP元を検索
    Sub JMP検索()

        リスト判定()
        ' JMP検索 follows JSR検索 step for step; only the matched lead byte (&H4C) and the labels
        ' differ.
        If リスト表示 = False Then Exit Sub
        Dim find As Boolean
        Dim i, hi, lo, Addr2 As Integer
        Dim cAddr As String
        Dim item As New ListViewItem

        item = list.SelectedItems(0)  '選択されている項目(複数選択可の場合はcollectionで返される)
        Addr2 = Convert.ToInt32(item.Text, 16) + offset

        If Addr2 > 65535 Then
            MsgBox("$FFFF以上は検索できません。", MsgBoxStyle.Exclamation, "JMP元検索")
            Exit Sub
        End If

        cAddr = Hex(Addr2).PadLeft(4, "0"c)

        lo = Convert.ToInt32(cAddr.Substring(2, 2), 16)
        hi = Convert.ToInt32(cAddr.Substring(0, 2), 16)

        find = False

        '検索行クリアするかしないか決定
        検索毎クリア()

        For i = (0) To (ArDataPCE.Length - 3)
            ' A hit is &H4C followed by the target's low byte and then its high byte.
            If ArDataPCE(i) = &H4C AndAlso ArDataPCE(i + 1) = lo AndAlso ArDataPCE(i + 2) = hi Then
                find = True
                Dim dgr = New String() {Hex$(i).PadLeft(6, "0"c), "JMP:" & cAddr}
                ListView_ROMアドレス検索.Items.Add(New ListViewItem(dgr))
            End If
        Next

        If find = True Then
            検索ボタン()
        Else
            MsgBox("「$" & cAddr & "」のJMP元はありません。", MsgBoxStyle.Exclamation, "JMP元検索")
        End If

    End Sub

#End Region


#Region " ☆検索（分岐) "

    '****************************
    '☆検索（分岐）
    '****************************

    Private Sub ToolStripMenuItem_分岐_1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_分岐_1.Click
        ' Same offset scheme as the JSR and JMP menu items, here feeding 分岐検索.
        offset = 0
        分岐検索()
    End Sub
    Private Sub ToolStripMenuItem_分岐_2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_分岐_2.Click
        offset = 1
        分岐検索()
    End Sub
    Private Sub ToolStripMenuItem_分岐_3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_分岐_3.Click
        offset = 2
        分岐検索()
    End Sub
    Private Sub ToolStripMenuItem_分岐_4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_分岐_4.Click
        offset = 3
        分岐検索()
    End Sub
    Private Sub ToolStripMenuItem_分岐_5_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_分岐_5.Click
        offset = 4
        分岐検索()
    End Sub
    Private Sub ToolStripMenuItem_分岐_6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_分岐_6.Click
        offset = 5
        分岐検索()
    End Sub
    Private Sub ToolStripMenuItem_分岐_7_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_分岐_7.Click
        offset = 6
        分岐検索()
    End Sub

    '選択中リストのアドレスを分岐元を検索
    Sub 分岐検索()
        ' Any exception in the branch search, such as address text that is not
        ' hex, ends it with the ERR50 message.
        Try

            リスト判定()
            If リスト表示 = False Then Exit Sub
            Dim item As New ListViewItem

            ' Only the first selected row is read.
            item = list.SelectedItems(0)  ' 選択されている項目(複数選択可の場合はcollectionで返される)

            ' Both values are chosen per tab, and together they place this listing's address range
            ' inside ArDataPCE.
            Dim ROMアドレス As Integer = ROMアドレス_リスト別(TabControl1.SelectedIndex)
            Dim 開始アドレス As Integer = 開始アドレス_リスト別(TabControl1.SelectedIndex)
            Dim ALD As Integer

            Dim Addr2 As Integer = Convert.ToInt32(item.Text, 16) + offset

            If Addr2 > 65535 Then
                MsgBox("$FFFF以上は検索できません。", MsgBoxStyle.Exclamation, "JR元検索")
                Exit Sub
            End If

            ' cAddr is used only in result rows and messages; the matching below uses HexAddr.
            Dim cAddr As String = Hex(Addr2).PadLeft(4, "0"c)


            ' Converts the listing address to an index into ArDataPCE. For example, 開始アドレス &HE000,
            ' ROMアドレス &H2000 and Addr2 &HE010 give ALD &H10 and HexAddr &H2010.
            ALD = Addr2 - 開始アドレス
            Dim HexAddr As Integer = ROMアドレス + ALD

            Dim find As Boolean = False

            '検索行クリアするかしないか決定
            検索毎クリア()

            ' Stopping at Length - 3 keeps i + 2 inside the array for both instruction shapes
            ' tested below.
            For i As Integer = (0) To (ArDataPCE.Length - 3)

                ' AndAlso binds tighter than OrElse, so this reads as (first byte set AND first
                ' target test) OR (second byte set AND second target test). In the first set, the
                ' signed displacement b is at i + 1 and the target is i + 2 + b; for b of 128 or
                ' more, i - (255 - b) + 1 equals i + 2 + (b - 256). For example, at i = &H2010, b
                ' = &HFE hits &H2010 and b = &H05 hits &H2017. In the second set, the displacement
                ' is at i + 2 and the target is i + 3 + b, so at i = &H2010, b = &HFD hits &H2010.
                If (ArDataPCE(i) = &H10 OrElse ArDataPCE(i) = &H30 OrElse ArDataPCE(i) = &H44 OrElse ArDataPCE(i) = &H50 OrElse ArDataPCE(i) = &H70 OrElse ArDataPCE(i) = &H80 OrElse
                ArDataPCE(i) = &H90 OrElse ArDataPCE(i) = &HB0 OrElse ArDataPCE(i) = &HD0 OrElse ArDataPCE(i) = &HF0) AndAlso
                   ((ArDataPCE(i + 1) >= 128 AndAlso i - (255 - ArDataPCE(i + 1)) + 1 = HexAddr) OrElse
                    (ArDataPCE(i + 1) < 128 AndAlso i + ArDataPCE(i + 1) + 2 = HexAddr)) OrElse
                   (ArDataPCE(i) = &HF OrElse ArDataPCE(i) = &H1F OrElse ArDataPCE(i) = &H2F OrElse ArDataPCE(i) = &H3F OrElse ArDataPCE(i) = &H4F OrElse
                ArDataPCE(i) = &H5F OrElse ArDataPCE(i) = &H6F OrElse ArDataPCE(i) = &H7F OrElse ArDataPCE(i) = &H8F OrElse ArDataPCE(i) = &H9F OrElse
                ArDataPCE(i) = &HAF OrElse ArDataPCE(i) = &HBF OrElse ArDataPCE(i) = &HCF OrElse ArDataPCE(i) = &HDF OrElse
                    ArDataPCE(i) = &HEF OrElse ArDataPCE(i) = &HFF) AndAlso
                   ((ArDataPCE(i + 2) >= 128 AndAlso i - (255 - ArDataPCE(i + 2)) + 2 = HexAddr) OrElse
                    (ArDataPCE(i + 2) < 128 AndAlso i + ArDataPCE(i + 2) + 3 = HexAddr)) Then

                    find = True
                    ' Result row: the index of the matched lead byte as six hex digits, then the
                    ' searched address labelled 分岐.
                    Dim dgr = New String() {Hex$(i).PadLeft(6, "0"c), "分岐:" & cAddr}
                    ListView_ROMアドレス検索.Items.Add(New ListViewItem(dgr))
                End If
            Next

            If find = True Then
                検索ボタン()
            Else
                MsgBox("「$" & cAddr & "」のJR元はありません。", MsgBoxStyle.Exclamation, "JR元検索")
            End If

        Catch ex As Exception
            MsgBox("エラーが発生したため現在の作業を中止します。[ERR50]", MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub


#End Region


#Region " ☆検索（データ) "

    '****************************
    '☆検索（データ)
    '****************************

    '選択中リストのデータを検索
    Private Sub 選択リストデータアドレスを検索ToolStripMenuItem_Click(sender As Object, e As EventArgs)

        リスト判定()
        ' Reads every row of the selected listing and keeps rows whose opcode is in the set below
        ' and whose operand address falls inside this listing's own range.
        If リスト表示 = False Then Exit Sub
        Dim 項目 As ListViewItem
        Dim cAddress As String
        Dim i, j As Integer
        ' 開始アドレス and レングス bound the listing's address range, and ROMアドレス is where that range
        ' starts in the ROM indexing.
        Dim ROMアドレス As Integer = ROMアドレス_リスト別(TabControl1.SelectedIndex)
        Dim 開始アドレス As Integer = 開始アドレス_リスト別(TabControl1.SelectedIndex)
        Dim レングス As Integer = レングス_リスト別(TabControl1.SelectedIndex)
        Dim クロス As Boolean = False

        ' データリスト always has one spare empty slot at index M. Each hit fills slot M and then grows
        ' the array by one, and the spare slot is removed after the loop.
        Dim データリスト() As String = {""}
        Dim Address3, y As Integer
        Dim Tmp As String
        Dim M As Integer = 0

        '検索行クリアするかしないか決定
        検索毎クリア()

        For Each 項目 In list.Items
            ' The first two characters of the second column are read as the opcode byte. A column
            ' that is shorter or not hex throws, since this handler has no Try.
            y = Convert.ToInt32(項目.SubItems(1).Text.Substring(0, 2), 16)
            If y = &HC OrElse y = &HD OrElse y = &HE OrElse y = &H19 OrElse y = &H1C OrElse y = &H1D OrElse y = &H1E OrElse
                y = &H2C OrElse y = &H2D OrElse y = &H2E OrElse y = &H39 OrElse y = &H3C OrElse y = &H3D OrElse y = &H3E OrElse
                y = &H4D OrElse y = &H4E OrElse y = &H59 OrElse y = &H5D OrElse y = &H5E OrElse y = &H6D OrElse y = &H6E OrElse
                y = &H79 OrElse y = &H7D OrElse y = &H7E OrElse y = &H8C OrElse y = &H8D OrElse y = &H8E OrElse y = &H93 OrElse
                y = &H99 OrElse y = &H9C OrElse y = &H9D OrElse y = &H9E OrElse y = &HAC OrElse y = &HAD OrElse y = &HAE OrElse
                y = &HB3 OrElse y = &HB9 OrElse y = &HBC OrElse y = &HBD OrElse y = &HBE OrElse y = &HCC OrElse y = &HCD OrElse
                y = &HCE OrElse y = &HD9 OrElse y = &HDD OrElse y = &HDE OrElse y = &HEC OrElse y = &HED OrElse y = &HEE OrElse
                y = &HF9 OrElse y = &HFD OrElse y = &HFE Then
                cAddress = 項目.SubItems(0).Text
                ' For &H93 and &HB3, the address is taken from characters 6 to 9 of the fourth
                ' column. For every other opcode in the set, it is taken from characters 1 to 4,
                ' skipping the first character.
                If y = &H93 OrElse y = &HB3 Then
                    Address3 = Convert.ToInt32(項目.SubItems(3).Text.Substring(6, 4), 16)
                Else
                    Address3 = Convert.ToInt32(項目.SubItems(3).Text.Substring(1, 4), 16)
                End If

                ' The range is half-open: 開始アドレス is included and 開始アドレス + レングス is not, so only
                ' addresses inside this listing are kept.
                If Address3 >= 開始アドレス AndAlso Address3 < 開始アドレス + レングス Then
                    クロス = True
                    ' Uses the same mapping as 分岐検索. For example, Address3 &HE123 with 開始アドレス
                    ' &HE000 and ROMアドレス &H2000 gives j = &H2123.
                    j = Address3 - 開始アドレス + ROMアドレス
                    ' Entry layout: the six-digit ROM index, "-$", the row's own address, then the
                    ' referenced address in parentheses, for example "002123-$C010(E123)".
                    Tmp = Hex(j).PadLeft(6, "0"c) & "-$" & cAddress & "(" & Hex$(Address3).PadLeft(4, "0"c) & ")"
                    データリスト(M) = Tmp
                    M += 1
                    ReDim Preserve データリスト(M)

                End If
            End If
        Next

        ' When nothing matched, M is still 0, データリスト holds only its initial empty string, and only
        ' the message is shown.
        If クロス = True Then
            ' Drops the spare empty slot, so the sort does not place an empty string first.
            M = M - 1
            ReDim Preserve データリスト(M)
            ' The entries are sorted as strings. Because the six-digit uppercase hex index comes
            ' first, this orders them by ROM index.
            Array.Sort(データリスト)

            Dim addr1, addr2 As String

            For i = 0 To M
                ' Substring(7, 11) takes the text from "$" through ")", for example "$C010(E123)".
                ' The length of 11 fits only when the row's address text is four characters long.
                addr1 = データリスト(i).Substring(7, 11)
                addr2 = データリスト(i).Substring(0, 6)

                Dim Ri = New String() {addr2, addr1}
                ListView_ROMアドレス検索.Items.Add(New ListViewItem(Ri))
            Next
            検索ボタン()
        Else
            MsgBox("データアドレスはありません。", MsgBoxStyle.Exclamation, "DATA検索")
        End If

    End Sub

#End Region

#Region " リスト内検索 "

    ''' <summary>
    ''' Calls Show on リスト内検索 and sets no list or search state beforehand.
    ''' </summary>
    Private Sub TSMenuItem_リスト内検索_Click(sender As Object, e As EventArgs) Handles TSM_リスト内検索.Click

        リスト内検索.Show()

    End Sub

#End Region

#Region " リスト内部再逆アセ処理 "

    ''' <summary>
    ''' Each of the six handlers passes its own listing number, 1 to 6, to 逆アセ再表示 and does nothing
    ''' else.
    ''' </summary>
    Private Sub ToolStripMenuItem_再逆アセ1_Click(sender As Object, e As EventArgs)
        逆アセ再表示(1)

    End Sub

    Private Sub ToolStripMenuItem_再逆アセ2_Click(sender As Object, e As EventArgs)
        逆アセ再表示(2)

    End Sub

    Private Sub ToolStripMenuItem_再逆アセ3_Click(sender As Object, e As EventArgs)
        逆アセ再表示(3)

    End Sub

    Private Sub ToolStripMenuItem_再逆アセ4_Click(sender As Object, e As EventArgs)
        逆アセ再表示(4)

    End Sub

    Private Sub ToolStripMenuItem_再逆アセ5_Click(sender As Object, e As EventArgs)
        逆アセ再表示(5)

    End Sub

    Private Sub ToolStripMenuItem_再逆アセ6_Click(sender As Object, e As EventArgs)
        逆アセ再表示(6)

    End Sub

#End Region '★☆リスト内部再逆アセ処理★☆
End Class
