' Handles events on a form that shows four disassembly lists, one per tab page. Clicking a row
' fills per-byte-offset jump, branch and re-disassembly menu items with that row's addresses, and
' the colour check items recolour the selected row. Every list action first calls リスト判定, which
' sets the shared fields リスト表示 and list from the selected tab, so it must run before list is read.
' The info link labels copy a four-character address into list_JP and call 情報ジャンプ. Other handlers
' show or hide the search panel, allow only hex input in text boxes, enable the ROM combo boxes
' and save the letter-case setting.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ' リストとタブページの関連付け



    Private Sub ListView_アセンブラ表示_Click(sender As Object, e As EventArgs) Handles ListView_リスト1_アセンブラ表示.Click, ListView_リスト2_アセンブラ表示.Click, ListView_リスト3_アセンブラ表示.Click, ListView_リスト4_アセンブラ表示.Click
        ' Each array holds one menu item per byte offset 0 to 3. SaisakiSuu(0) is never set, so
        ' the code below touches SaisakiSuu only when i is 1 or more. The elements are typed
        ' Object, so .Enabled and .text are late-bound calls.
        Dim JSR(3) As Object, JMP(3) As Object, Store(3) As Object, SaisakiSuu(3) As Object

        JSR(0) = ToolStripMenuItem_JSR_1
        JSR(1) = ToolStripMenuItem_JSR_2
        JSR(2) = ToolStripMenuItem_JSR_3
        JSR(3) = ToolStripMenuItem_JSR_4
        JMP(0) = ToolStripMenuItem_JMP_1
        JMP(1) = ToolStripMenuItem_JMP_2
        JMP(2) = ToolStripMenuItem_JMP_3
        JMP(3) = ToolStripMenuItem_JMP_4
        Store(0) = ToolStripMenuItem_分岐_1
        Store(1) = ToolStripMenuItem_分岐_2
        Store(2) = ToolStripMenuItem_分岐_3
        Store(3) = ToolStripMenuItem_分岐_4
        SaisakiSuu(1) = ToolStripMenuItem_再逆アセ1
        SaisakiSuu(2) = ToolStripMenuItem_再逆アセ2
        SaisakiSuu(3) = ToolStripMenuItem_再逆アセ3

        ' Every item is disabled and given a bare offset label before the selection is read, so no
        ' address from an earlier row stays visible when the list is empty.
        For i As Integer = 0 To 3
            JSR(i).Enabled = False
            JMP(i).Enabled = False
            Store(i).Enabled = False
            If i = 0 Then
                JSR(i).text = "±" & i
                JMP(i).text = "±" & i
                Store(i).text = "±" & i
            Else
                SaisakiSuu(i).Enabled = False
                JSR(i).text = "＋" & i
                JMP(i).text = "＋" & i
                Store(i).text = "＋" & i
                SaisakiSuu(i).text = "＋" & i
            End If
        Next

        リスト判定()
        ' リスト判定 has just set リスト表示 and list. If the current tab's list is empty, all items stay
        ' disabled.
        If リスト表示 = True Then
            Dim w As New ListViewItem

            w = list.SelectedItems.Item(0)
            ' The first column is read as a hex address, for example "C000" gives 49152.
            Dim address As Integer = Convert.ToInt32(w.Text, 16)

            Dim code As String = w.SubItems(1).Text
            Dim 対象部 As Integer

            ' The code column holds two hex digits per byte with one separator between bytes, so
            ' lengths 2, 5, 8 and 11 mean 1 to 4 bytes. For example, "A9 00" has length 5, which
            ' gives 2. Any other length leaves 対象部 at 0, so the loop below enables nothing.
            If code.Length = 2 Then
                対象部 = 1
            ElseIf code.Length = 5 Then
                対象部 = 2
            ElseIf code.Length = 8 Then
                対象部 = 3
            ElseIf code.Length = 11 Then
                対象部 = 4
            End If
            ' One set of items is enabled per instruction byte. For a 3-byte row at C000 the
            ' labels become ±0 [C000], ＋1 [C001] and ＋2 [C002]. Hex plus PadLeft(4) gives at least
            ' four digits. Re-disassembly starts only from offset 1, and its label ends in ～.
            For i As Integer = 0 To 対象部 - 1
                JSR(i).Enabled = True
                JMP(i).Enabled = True
                Store(i).Enabled = True
                If i = 0 Then
                    JSR(i).text = "±0 [" & Hex(address).PadLeft(4, "0"c) & "]"
                    JMP(i).text = "±0 [" & Hex(address).PadLeft(4, "0"c) & "]"
                    Store(i).text = "±0 [" & Hex(address).PadLeft(4, "0"c) & "]"
                Else
                    SaisakiSuu(i).Enabled = True
                    JSR(i).text = "＋" & i & " [" & Hex(address + i).PadLeft(4, "0"c) & "]"
                    JMP(i).text = "＋" & i & " [" & Hex(address + i).PadLeft(4, "0"c) & "]"
                    Store(i).text = "＋" & i & " [" & Hex(address + i).PadLeft(4, "0"c) & "]"
                    SaisakiSuu(i).text = "＋" & i & " [" & Hex(address + i).PadLeft(4, "0"c) & "～]"
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Each check handler recolours only the first selected row. SystemColors.Window restores the
    ''' default background. The Count check skips the handler when no row is selected.
    ''' </summary>
    Private Sub ToolStripMenuItem_チェック外す_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_チェック外す.Click
        リスト判定()
        If リスト表示 = True AndAlso list.SelectedItems.Count > 0 Then
            Dim num As Integer = list.SelectedItems.Item(0).Index
            list.Items.Item(num).backcolor = SystemColors.Window

        End If
    End Sub

    Private Sub ToolStripMenuItem_チェック青_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_チェック青.Click
        リスト判定()
        If リスト表示 = True AndAlso list.SelectedItems.Count > 0 Then
            Dim num As Integer = list.SelectedItems.Item(0).Index
            list.Items.Item(num).backcolor = Color.SkyBlue
        End If
    End Sub

    Private Sub ToolStripMenuItem_チェック赤_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_チェック赤.Click
        リスト判定()
        If リスト表示 = True AndAlso list.SelectedItems.Count > 0 Then
            Dim num As Integer = list.SelectedItems.Item(0).Index
            list.Items.Item(num).backcolor = Color.Pink

        End If
    End Sub

    Private Sub ToolStripMenuItem1_チェック黄_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1_チェック黄.Click
        リスト判定()
        If リスト表示 = True AndAlso list.SelectedItems.Count > 0 Then
            Dim num As Integer = list.SelectedItems.Item(0).Index
            list.Items.Item(num).backcolor = Color.Yellow
        End If

    End Sub

    Private Sub ToolStripMenuItem_チェック緑_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_チェック緑.Click
        リスト判定()
        If リスト表示 = True AndAlso list.SelectedItems.Count > 0 Then
            Dim num As Integer = list.SelectedItems.Item(0).Index
            list.Items.Item(num).backcolor = Color.LimeGreen

        End If
    End Sub

    Private Sub ToolStripMenuItem_チェックオレンジ_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_チェックオレンジ.Click
        リスト判定()
        If リスト表示 = True AndAlso list.SelectedItems.Count > 0 Then
            Dim num As Integer = list.SelectedItems.Item(0).Index
            list.Items.Item(num).backcolor = Color.Orange

        End If
    End Sub


    ''' <summary>
    ''' リスト is indexed by the tab index, so the tab order must match the order of the list array.
    ''' When the list is empty, the method exits before assigning list, so list keeps its earlier
    ''' value; callers must test リスト表示 first.
    ''' </summary>
    Public Sub リスト判定()
        リスト表示 = True

        If リスト(TabControl1.SelectedIndex).Items.Count = 0 Then

            リスト表示 = False
            Exit Sub
        End If

        list = リスト(TabControl1.SelectedIndex)
    End Sub

    Private Sub LinkLabel_INI_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel_INI.LinkClicked
        ' "----" is the label's no-address text. Substring(5, 4) takes the four characters after
        ' "INI:$", so "INI:$8000" gives "8000".
        If LinkLabel_INI.Text = "INI:$----" Then Exit Sub
        list_JP = LinkLabel_INI.Text.Substring(5, 4)
        情報ジャンプ()
    End Sub

    Private Sub LinkLabel_STA_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel_STA.LinkClicked
        If LinkLabel_STA.Text = "STA:$----" Then Exit Sub
        list_JP = LinkLabel_STA.Text.Substring(5, 4)
        情報ジャンプ()
    End Sub

    Private Sub LinkLabel_DEV_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel_DEV.LinkClicked
        If LinkLabel_DEV.Text = "DEV:$----" Then Exit Sub
        list_JP = LinkLabel_DEV.Text.Substring(5, 4)
        情報ジャンプ()
    End Sub

    Private Sub LinkLabel_TXT_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel_TXT.LinkClicked
        If LinkLabel_TXT.Text = "TXT:$----" Then Exit Sub
        list_JP = LinkLabel_TXT.Text.Substring(5, 4)
        情報ジャンプ()
    End Sub

    ''' <summary>
    ''' リスト切替 is set before リストオール検索 is called, so the flag is already True during that search.
    ''' </summary>
    Public Sub 情報ジャンプ()
        リスト切替 = True
        リストオール検索()

    End Sub

    Private Sub Button_検索_表示非表示_Click(sender As Object, e As EventArgs) Handles Button_検索表示非表示.Click
        Dim desktopSize As Rectangle = Screen.PrimaryScreen.WorkingArea
        Dim hight As Integer = Me.Height
        ' The button text holds the panel state. "<< 検索" means the panel is shown, so the click
        ' shrinks the form to width 450; any other text widens it. The current height is kept, and
        ' the maximum height is the primary screen's working area.
        If Button_検索表示非表示.Text = "<< 検索" Then
            Size = New Size(450, hight)
            MinimumSize = New Size(450, 490)
            MaximumSize = New Size(450, desktopSize.Height)
            Button_検索表示非表示.Text = "検索 >>"
        Else
            Size = New Size(602, hight)
            MinimumSize = New Size(630, 490)

            MaximumSize = New Size(630, desktopSize.Height)
            Button_検索表示非表示.Text = "<< 検索"
        End If
    End Sub

    ''' <summary>
    ''' Opens the search panel only when it is collapsed, by reusing the toggle handler through
    ''' PerformClick.
    ''' </summary>
    Public Sub 検索ボタン()
        If Button_検索表示非表示.Text = "検索 >>" Then Button_検索表示非表示.PerformClick()
    End Sub

    Private Sub TextBox_任意データ_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox_コードデータ_OP.KeyPress, TextBox_コードデータ_DATA.KeyPress, TextBox_リスト1_アドレスジャンプ.KeyPress, TextBox_リスト2_アドレスジャンプ.KeyPress, TextBox_リスト3_アドレスジャンプ.KeyPress, TextBox_リスト4_アドレスジャンプ.KeyPress, TextBox_コード3行_1行.KeyPress, TextBox_コード3行_2行.KeyPress, TextBox_コード3行_3行.KeyPress, TextBox_BM1.KeyPress, TextBox_BM2.KeyPress, TextBox_BM3.KeyPress, TextBox_BM4.KeyPress
        ' Lets through only 0-9, A-F, a-f and backspace. Any other key is marked Handled, so the
        ' text box ignores it.
        If (e.KeyChar < "0"c Or "9"c < e.KeyChar) And _
          e.KeyChar <> "A"c And e.KeyChar <> "a"c And _
          e.KeyChar <> "B"c And e.KeyChar <> "b"c And _
          e.KeyChar <> "C"c And e.KeyChar <> "c"c And _
          e.KeyChar <> "D"c And e.KeyChar <> "d"c And _
          e.KeyChar <> "E"c And e.KeyChar <> "e"c And _
          e.KeyChar <> "F"c And e.KeyChar <> "f"c And _
          e.KeyChar <> vbBack Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Each list's ROM combo box is usable only while its checkbox is checked; the same pattern
    ''' repeats for lists 2 to 4.
    ''' </summary>
    Private Sub CkBox_リスト1_CheckedChanged(sender As Object, e As EventArgs) Handles CkBox_リスト1.CheckedChanged
        If CkBox_リスト1.Checked = True Then
            CmbBox_リスト1_ROM.Enabled = True
        Else
            CmbBox_リスト1_ROM.Enabled = False
        End If
    End Sub

    Private Sub CkBox_リスト2_CheckedChanged(sender As Object, e As EventArgs) Handles CkBox_リスト2.CheckedChanged
        If CkBox_リスト2.Checked = True Then
            CmbBox_リスト2_ROM.Enabled = True
        Else
            CmbBox_リスト2_ROM.Enabled = False
        End If

    End Sub


    Private Sub CkBox_リスト3_CheckedChanged(sender As Object, e As EventArgs) Handles CkBox_リスト3.CheckedChanged
        If CkBox_リスト3.Checked = True Then
            CmbBox_リスト3_ROM.Enabled = True
        Else
            CmbBox_リスト3_ROM.Enabled = False
        End If
    End Sub

    Private Sub CkBox_リスト4_CheckedChanged(sender As Object, e As EventArgs) Handles CkBox_リスト4.CheckedChanged
        If CkBox_リスト4.Checked = True Then
            CmbBox_リスト4_ROM.Enabled = True
        Else
            CmbBox_リスト4_ROM.Enabled = False
        End If
    End Sub

    Private Sub ToolStripMenuItem_大文字_Click_1(sender As Object, e As EventArgs) Handles ToolStripMenuItem_大文字.Click, ToolStripMenuItem_小文字.Click
        ' The two menu items act as a radio pair: the clicked item becomes checked and the other
        ' unchecked. The result is then stored in My.Settings.文字_大小, True meaning uppercase.
        Dim menu() As System.Windows.Forms.ToolStripMenuItem = {ToolStripMenuItem_大文字, ToolStripMenuItem_小文字}
        For Each m As System.Windows.Forms.ToolStripMenuItem In menu
            If m Is sender Then
                m.CheckState = CheckState.Checked
            Else
                m.CheckState = CheckState.Unchecked
            End If
        Next
        If ToolStripMenuItem_大文字.Checked = True Then
            My.Settings.文字_大小 = True

        Else
            My.Settings.文字_大小 = False
        End If
    End Sub
End Class
