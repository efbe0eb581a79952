' Handles clicks and key input on Form1. A click on any of nine list views relabels four groups of
' four offset menu items from the selected row's address and byte count, and the colour menu items
' tint the selected row. リスト判定 is the shared first step of these handlers: it points the field
' list at the ListView for the active tab and sets リスト表示, which they test before touching the
' selection. Link labels pass their text to 情報ジャンプ, which stores an address slice in list_JP and
' runs リストオール検索. Other handlers toggle the form width for the search panel, restrict text boxes to
' hex input, and save a two-item case choice in My.Settings.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs for a click on any of the nine list views, but reads its row from list, which リスト判定
    ''' sets from the selected tab. So it acts on the active tab's view rather than on sender.
    ''' </summary>
    Private Sub ListView_アセンブラ表示_Click(sender As Object, e As EventArgs) Handles _
    ListView_リスト1_アセンブラ表示.Click, _
    ListView_リスト2_アセンブラ表示.Click, _
    ListView_リスト3_アセンブラ表示.Click, _
    ListView_リスト4_アセンブラ表示.Click, _
    ListView_リスト5_アセンブラ表示.Click, _
    ListView_リスト6_アセンブラ表示.Click, _
    ListView_リスト7_アセンブラ表示.Click, _
    ListView_リスト8_アセンブラ表示.Click, _
    ListView_リスト9_アセンブラ表示.Click

        ' The copy menu item is turned off when the active tab's stored length equals either of
        ' the two values tested here, and on for any other length.
        Dim FL As Integer = ALL_レングス_リスト別(タブリスト.SelectedIndex)
        If FL = 524288 OrElse FL = 1048576 Then
            選択リストコピーToolStripMenuItem.Enabled = False
        Else
            選択リストコピーToolStripMenuItem.Enabled = True
        End If

        ' The four arrays hold menu items as Object, so Enabled and text below are resolved by
        ' late binding. Index i in each array is the item for offset i.
        Dim MENU_JSR() As Object = {ToolStripMenuItem_JSR_1, _
        ToolStripMenuItem_JSR_2, _
        ToolStripMenuItem_JSR_3, _
        ToolStripMenuItem_JSR_4}

        Dim MENU_JMP() As Object = {ToolStripMenuItem_JMP_1, _
        ToolStripMenuItem_JMP_2, _
        ToolStripMenuItem_JMP_3, _
        ToolStripMenuItem_JMP_4}

        Dim MENU_分岐() As Object = {ToolStripMenuItem_分岐_1, _
        ToolStripMenuItem_分岐_2, _
        ToolStripMenuItem_分岐_3, _
        ToolStripMenuItem_分岐_4}


        Dim MENU_部分() As Object = {TSMenu_部分_0, _
        TSMenu_部分_1, _
        TSMenu_部分_2, _
        TSMenu_部分_3}

        ' Every entry is first disabled and given a bare offset label. If the guard below exits,
        ' no label or enabled state from an earlier row is left behind.
        For i = 0 To 3
            MENU_JSR(i).Enabled = False
            MENU_JMP(i).Enabled = False
            MENU_分岐(i).Enabled = False
            MENU_部分(i).Enabled = False

            If i = 0 Then
                MENU_JSR(i).text = "±" & i
                MENU_JMP(i).text = "±" & i
                MENU_分岐(i).text = "±" & i
                MENU_部分(i).text = "±" & i
            Else
                MENU_JSR(i).text = "＋" & i
                MENU_JMP(i).text = "＋" & i
                MENU_分岐(i).text = "＋" & i
                MENU_部分(i).text = "＋" & i
            End If
        Next

        リスト判定()
        ' This guard checks that the list has items and that a row is selected.
        If リスト表示 = False OrElse list.SelectedItems.Count = 0 Then Exit Sub


        Dim LVI As New ListViewItem
        LVI = list.SelectedItems(0)
        Dim 選択 = LVI.Text
        Dim 選択state = LVI.SubItems(1).Text


        ' Column 0 is read as a two-character prefix, one separator, then four hex digits; shorter
        ' text makes Substring or ToInt32 throw. For row text starting "00:8000", SPL is "00" and
        ' ADD is &H8000 (32768).
        Dim SPL = 選択.Substring(0, 2)
        Dim ADD = Convert.ToInt32(選択.Substring(3, 4), 16)
        Dim LENGTH As Integer

        ' The second column's length decides how many offsets get menus: 2, 5, 8 and 11 characters
        ' give 1 to 4, with each step adding three characters. Any other length leaves LENGTH at
        ' 0, so the loop below enables nothing.
        Select Case 選択state.Length
            Case 2 : LENGTH = 1
            Case 5 : LENGTH = 2
            Case 8 : LENGTH = 3
            Case 11 : LENGTH = 4
        End Select


        ' Only the first LENGTH entries are enabled and labelled with an address. With ADD =
        ' &H8000 and LENGTH = 3, the entries read "±0 [00:8000]", "＋1 [00:8001]" and "＋2
        ' [00:8002]", while entry 3 stays disabled as "＋3". The 部分 items add a trailing ～. PadLeft
        ' only pads, so ADD + i above FFFF shows five hex digits.
        For i = 0 To LENGTH - 1
            MENU_JSR(i).Enabled = True
            MENU_JMP(i).Enabled = True
            MENU_分岐(i).Enabled = True
            MENU_部分(i).Enabled = True

            If i = 0 Then
                MENU_JSR(i).text = "±0 [" & SPL & ":" & Hex(ADD).PadLeft(4, "0"c) & "]"
                MENU_JMP(i).text = "±0 [" & SPL & ":" & Hex(ADD).PadLeft(4, "0"c) & "]"
                MENU_分岐(i).text = "±0 [" & SPL & ":" & Hex(ADD).PadLeft(4, "0"c) & "]"
                MENU_部分(i).text = "±0 [" & SPL & ":" & Hex(ADD).PadLeft(4, "0"c) & "～]"
            Else
                MENU_JSR(i).text = "＋" & i & " [" & SPL & ":" & Hex(ADD + i).PadLeft(4, "0"c) & "]"
                MENU_JMP(i).text = "＋" & i & " [" & SPL & ":" & Hex(ADD + i).PadLeft(4, "0"c) & "]"
                MENU_分岐(i).text = "＋" & i & " [" & SPL & ":" & Hex(ADD + i).PadLeft(4, "0"c) & "]"
                MENU_部分(i).text = "＋" & i & " [" & SPL & ":" & Hex(ADD + i).PadLeft(4, "0"c) & "～]"
            End If
        Next


    End Sub

    ''' <summary>
    ''' Shared by the click and colour handlers. It reassigns list to the ListView for the selected
    ''' tab even when that view is empty, and sets リスト表示 False when it has no items. Callers must
    ''' therefore test リスト表示 before using the selection.
    ''' </summary>
    Sub リスト判定()
        リスト表示 = True

        If リストビュー(タブリスト.SelectedIndex).Items.Count = 0 Then
            リスト表示 = False
        End If

        list = リストビュー(タブリスト.SelectedIndex)

    End Sub


    ''' <summary>
    ''' Each link handler skips its placeholder text, a letter followed by " 00:----", and otherwise
    ''' passes the label text to 情報ジャンプ. The Handles clause, not the method name, decides which
    ''' label a handler serves.
    ''' </summary>
    Private Sub LinkLabel_NMI_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel_COP_N.LinkClicked
        If LinkLabel_COP_N.Text = "C 00:----" Then Exit Sub
        情報ジャンプ(LinkLabel_COP_N.Text)
    End Sub
    Private Sub LinkLabel_RST_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel_BRK_N.LinkClicked
        If LinkLabel_BRK_N.Text = "B 00:----" Then Exit Sub
        情報ジャンプ(LinkLabel_BRK_N.Text)
    End Sub
    Private Sub LinkLabel_IB_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel_ABT_N.LinkClicked
        If LinkLabel_ABT_N.Text = "A 00:----" Then Exit Sub
        情報ジャンプ(LinkLabel_ABT_N.Text)
    End Sub
    Private Sub LinkLabel_NMI_N_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel_NMI_N.LinkClicked
        If LinkLabel_NMI_N.Text = "N 00:----" Then Exit Sub
        情報ジャンプ(LinkLabel_NMI_N.Text)
    End Sub
    Private Sub LinkLabel_IRQ_N_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel_IRQ_N.LinkClicked
        If LinkLabel_IRQ_N.Text = "I 00:----" Then Exit Sub
        情報ジャンプ(LinkLabel_IRQ_N.Text)
    End Sub


    Private Sub LinkLabel_COP_V_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel_COP_V.LinkClicked
        If LinkLabel_COP_V.Text = "C 00:----" Then Exit Sub
        情報ジャンプ(LinkLabel_COP_V.Text)
    End Sub
    Private Sub LinkLabel_ABT_V_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel_ABT_V.LinkClicked
        If LinkLabel_ABT_V.Text = "A 00:----" Then Exit Sub
        情報ジャンプ(LinkLabel_ABT_V.Text)
    End Sub
    Private Sub LinkLabel_NMI_V_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel_NMI_V.LinkClicked
        If LinkLabel_NMI_V.Text = "N 00:----" Then Exit Sub
        情報ジャンプ(LinkLabel_NMI_V.Text)
    End Sub
    Private Sub LinkLabel_RST_V_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel_RST_V.LinkClicked
        If LinkLabel_RST_V.Text = "R 00:----" Then Exit Sub
        情報ジャンプ(LinkLabel_RST_V.Text)
    End Sub
    Private Sub LinkLabel_IRQ_V_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel_IRQ_V.LinkClicked
        If LinkLabel_IRQ_V.Text = "I 00:----" Then Exit Sub
        情報ジャンプ(LinkLabel_IRQ_V.Text)
    End Sub

    ''' <summary>
    ''' Takes the seven characters after the two-character prefix, so "N 00:8000" gives "00:8000".
    ''' It stores that in list_JP and sets リスト切替 before calling リストオール検索, so both are in place when
    ''' that runs. ST needs at least nine characters or Substring throws.
    ''' </summary>
    Sub 情報ジャンプ(ByVal ST As String)
        list_JP = ST.Substring(2, 7)
        リスト切替 = True
        リストオール検索()
    End Sub


    ''' <summary>
    ''' The button text doubles as the state flag: "&lt;&lt; 検索" means the wide 653-pixel layout,
    ''' and a click switches to 473 pixels, then back again. The height is kept, the minimum height
    ''' is 480, and the maximum height is the primary screen's working area.
    ''' </summary>
    Private Sub Button_検索表示非表示_Click(sender As Object, e As EventArgs) Handles Button_検索表示非表示.Click
        Dim EOS As Rectangle = Screen.PrimaryScreen.WorkingArea
        Dim h = Me.Height
        If Button_検索表示非表示.Text = "<< 検索" Then
            Me.Size = New Size(473, h)
            Me.MinimumSize = New Size(473, 480)
            Me.MaximumSize = New Size(473, EOS.Height)
            Button_検索表示非表示.Text = "検索 >>"
        Else
            Me.Size = New Size(653, h)
            Me.MinimumSize = New Size(653, 480)
            Me.MaximumSize = New Size(653, EOS.Height)
            Button_検索表示非表示.Text = "<< 検索"
        End If
    End Sub
    ''' <summary>
    ''' Opens the search panel by clicking the toggle, but only when the panel is hidden. Calling it
    ''' when the panel is already shown does nothing.
    ''' </summary>
    Sub 検索ボタン()

        If Button_検索表示非表示.Text = "検索 >>" Then
            Button_検索表示非表示.PerformClick()
        End If

            End Sub
    Private Sub TextBox_任意データ_KeyPress(sender As Object, e As KeyPressEventArgs) Handles _
    TextBox_コード3行_1行.KeyPress, _
    TextBox_コード3行_2行.KeyPress, _
    TextBox_コード3行_3行.KeyPress, _
    TextBox_RAND_OPCR_9.KeyPress

        ' Any key other than 0-9, A-F in either case, or Backspace is marked handled, which stops
        ' it from reaching the text box. Only typed characters go through this check, and the text
        ' length is not limited here.
        If ((e.KeyChar < "0"c) OrElse (e.KeyChar > "9"c)) AndAlso _
        e.KeyChar <> "A"c AndAlso e.KeyChar <> "a"c AndAlso _
        e.KeyChar <> "B"c AndAlso e.KeyChar <> "b"c AndAlso _
        e.KeyChar <> "C"c AndAlso e.KeyChar <> "c"c AndAlso _
        e.KeyChar <> "D"c AndAlso e.KeyChar <> "d"c AndAlso _
        e.KeyChar <> "E"c AndAlso e.KeyChar <> "e"c AndAlso _
        e.KeyChar <> "F"c AndAlso e.KeyChar <> "f"c AndAlso _
        e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox_任意データ_KeyPress2(sender As Object, e As KeyPressEventArgs) Handles _
    TextBox_リスト1_アドレスジャンプ.KeyPress, _
    TextBox_リスト2_アドレスジャンプ.KeyPress, _
    TextBox_リスト3_アドレスジャンプ.KeyPress, _
    TextBox_リスト4_アドレスジャンプ.KeyPress, _
    TextBox_リスト5_アドレスジャンプ.KeyPress, _
    TextBox_リスト6_アドレスジャンプ.KeyPress, _
    TextBox_リスト7_アドレスジャンプ.KeyPress, _
    TextBox_リスト8_アドレスジャンプ.KeyPress, _
    TextBox_リスト9_アドレスジャンプ.KeyPress, _
                                   TextBox_BM1.KeyPress, _
               TextBox_BM2.KeyPress, _
               TextBox_BM3.KeyPress, _
               TextBox_BM4.KeyPress, _
               TextBox_BM5.KeyPress, _
               TextBox_BM6.KeyPress, _
               TextBox_BM7.KeyPress, _
               TextBox_BM8.KeyPress, _
               TextBox_BM9.KeyPress

        ' Same hex filter as above, with ':' also allowed.
        If ((e.KeyChar < "0"c) OrElse (e.KeyChar > "9"c)) AndAlso _
        e.KeyChar <> "A"c AndAlso e.KeyChar <> "a"c AndAlso _
        e.KeyChar <> "B"c AndAlso e.KeyChar <> "b"c AndAlso _
        e.KeyChar <> "C"c AndAlso e.KeyChar <> "c"c AndAlso _
        e.KeyChar <> "D"c AndAlso e.KeyChar <> "d"c AndAlso _
        e.KeyChar <> "E"c AndAlso e.KeyChar <> "e"c AndAlso _
        e.KeyChar <> "F"c AndAlso e.KeyChar <> "f"c AndAlso _
        e.KeyChar <> ControlChars.Back AndAlso _
        e.KeyChar <> ":"c Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The two items act as a radio pair: the clicked one is checked and the other cleared, so
    ''' clicking an item that is already checked leaves it checked. My.Settings.文字_大小 then records
    ''' True for 大文字 and False for 小文字.
    ''' </summary>
    Private Sub ToolStripMenuItem_大文字_Click_1(sender As Object, e As EventArgs) Handles ToolStripMenuItem_大文字.Click, ToolStripMenuItem_小文字.Click


        For Each item As ToolStripMenuItem In New ToolStripMenuItem() {ToolStripMenuItem_大文字, ToolStripMenuItem_小文字}
            If Object.ReferenceEquals(item, sender) Then
                item.CheckState = CheckState.Checked
            Else
                item.CheckState = CheckState.Unchecked
            End If
        Next

        If ToolStripMenuItem_大文字.Checked = True Then
            My.Settings.文字_大小 = True
        Else
            My.Settings.文字_大小 = False
        End If

    End Sub

    Private Sub ToolStripMenuItem_チェック外す_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_チェック外す.Click

        リスト判定()
        If リスト表示 = False OrElse list.SelectedItems.Count = 0 Then Exit Sub

        Dim A As Integer = list.SelectedItems(0).Index
        ' Resets the row's background to the system window colour, which clears a tint set by the
        ' handlers below.
        list.Items(A).BackColor = SystemColors.Window

    End Sub

    Private Sub ToolStripMenuItem_チェック青_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_チェック青.Click
        リスト判定()
        If リスト表示 = False OrElse list.SelectedItems.Count = 0 Then Exit Sub

        ' The colour handlers tint only the first selected row, even when several rows are
        ' selected.
        Dim A As Integer = list.SelectedItems(0).Index
        list.Items(A).BackColor = Color.SkyBlue
    End Sub

    Private Sub ToolStripMenuItem_チェック赤_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_チェック赤.Click

        リスト判定()
        If リスト表示 = False OrElse list.SelectedItems.Count = 0 Then Exit Sub

        Dim A As Integer = list.SelectedItems(0).Index
        list.Items(A).BackColor = Color.Pink

    End Sub

    Private Sub ToolStripMenuItem1_チェック黄_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1_チェック黄.Click

        リスト判定()
        If リスト表示 = False OrElse list.SelectedItems.Count = 0 Then Exit Sub

        Dim A As Integer = list.SelectedItems(0).Index
        list.Items(A).BackColor = Color.Yellow

    End Sub


End Class
