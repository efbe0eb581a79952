' Rebuilds, annotates and copies rows of the assembly ListView on the current tab, in response to
' its context menu. Every handler first calls リスト判定, which points the shared field list at the
' current tab's ListView and clears リスト表示 when that list is empty. Each row holds a four-digit hex
' address, space-separated hex bytes and three further text columns, and a row's address maps to a
' ROM offset through the per-tab 開始アドレス_リスト別 and ROMアドレス_リスト別 tables. Re-disassembly splits the
' selected row's first 1 to 3 bytes into "DB" rows, then writes the resume point into the shared
' ROMアドレス and 開始アドレス before handing on to the disassembly routines. Other handlers record marker
' addresses, delete rows, build the menu labels and copy rows to the clipboard as tab-aligned
' text.
Imports System.Runtime.InteropServices
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '//////////////////////////////////////////////////////////////////////////////////////////////再逆アセ
    Sub 逆アセ再表示(ByVal data As Integer)
        ' Must run first: list is only reassigned when the current tab's list has rows, so an
        ' empty tab would leave list pointing at another tab.
        Call リスト判定()
        If リスト表示 = False Then Exit Sub
        '///////////////////////////直近の行
        Dim MOTO As Integer
        Dim LEN As Integer
        Dim MI As String
        Dim SYOKI As Integer
        Dim ROM_KAISI As Integer
        Dim SYUUTEN As Integer
        Dim flag As Integer
        Dim KEI As Integer
        Dim SAISHIN1 As Integer
        Dim SAISHIN As String = ""
        Dim SUCHI As Integer
        Dim itm As New ListViewItem
        ' Every value below comes from the selected row: its hex address text and its byte column
        ' (for example "A9 12 34", two hex digits per byte, separated by spaces).
        itm = list.SelectedItems.Item(0)
        SAISHIN = itm.Text
        SAISHIN1 = Convert.ToInt32(SAISHIN, 16)
        MI = itm.SubItems(1).Text
        SYOKI = 開始アドレス_リスト別(TabControl1.SelectedIndex)
        ROM_KAISI = ROMアドレス_リスト別(TabControl1.SelectedIndex)
        LEN = レングス_リスト別(TabControl1.SelectedIndex)
        ' Converts the row address to a ROM offset. For example, tab start 8000h, ROM start 0200h
        ' and selected 8010h give MOTO = 0200h + 10h = 0210h.
        MOTO = ROM_KAISI + (CInt(SAISHIN1) - SYOKI)
        ' Bytes left in this tab's range from the selected address. For example, a length of 100h
        ' with the selection 10h past the start gives SUCHI = F0h.
        SUCHI = LEN - (CInt(SAISHIN1) - SYOKI)
        '/////////////////////////////////////////////////////////////////////////////////////////////////逆アセ行削除
        flag = CInt(list.SelectedItems.Item(0).Index)
        KEI = list.Items.Count
        ' Counts the rows from the selection to the end of the list, all of which are discarded
        ' and regenerated.
        Dim D As Integer = KEI - flag
        ProgressBar1.Value = 0
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = CInt(D)
        ' Lets the progress bar repaint before the list is frozen by BeginUpdate.
        Application.DoEvents()
        list.BeginUpdate()
        ' Removes at the same index each time because each removal shifts the following rows up; D
        ' passes clear everything from the selection to the end.
        For K = 0 To D - 1
            list.Items.RemoveAt(Flag)
            ProgressBar1.Step = 1
            ProgressBar1.PerformStep()
        Next
        ProgressBar1.Value = 0
        list.EndUpdate()
        ' Turns the first data bytes into one-byte "DB" rows. For example, 8000h with "A9 12 34"
        ' and data = 2 gives rows 8000 "A9" and 8001 "12". Any other data value inserts nothing
        ' here but still shifts the resume point.
        If data = 2 Then
            Dim kisu(1) As String
            kisu(0) = MI.Substring(0, 2)
            kisu(1) = MI.Substring(3, 2)
            For kk = 0 To 1
                Dim singo(4) As String
                singo(0) = (Hex$(SAISHIN1 + kk)).PadLeft(4, "0"c)
                singo(1) = kisu(kk)
                singo(2) = "DB"
                singo(3) = ""
                singo(4) = ""
                Dim i1 As New ListViewItem(singo)
                list.Items.Insert(flag + kk, i1)
            Next
        ElseIf data = 1 Then
            Dim singo(4) As String
            singo(0) = (Hex$(SAISHIN1)).PadLeft(4, "0"c)
            singo(1) = itm.SubItems(1).Text.Substring(0, 2)
            singo(2) = "DB"
            singo(3) = ""
            singo(4) = ""
            Dim i1 As New ListViewItem(singo)
            list.Items.Insert(flag, i1)
        End If
        開始アドレス = SAISHIN1 + data
        ROMアドレス = MOTO + data
        ' Passes one less than the remaining length, and the ROM offset at the end of the tab's
        ' range, so the re-disassembly covers the rest of the range.
        Call 逆アセ開始(CInt(SUCHI) - 1, CInt(MOTO) + CInt(SUCHI) - 1)
        list.Items(flag).Selected = True
        list.Select()
        ' Scrolling to the last row and then back up to the selection brings the selected row to
        ' the top of the view.
        list.EnsureVisible(list.Items.Count - 1)
        list.EnsureVisible(flag)
    End Sub
    ''' <summary>
    ''' Menu items ＋1 and ＋2 re-disassemble after skipping one or two bytes of the selected row, and
    ''' are enabled by the click handler only when the row has that many bytes.
    ''' </summary>
    Private Sub TSMenu_部分_1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_再逆アセ1.Click
        Call 逆アセ再部分表示(1)
    End Sub

    Private Sub TSMenu_部分_2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_再逆アセ2.Click
        Call 逆アセ再部分表示(2)
    End Sub
    ''' <summary>
    ''' Unlike 逆アセ再表示, replaces only a block of rows: 行数 rows are removed and a range of DEF bytes
    ''' is disassembled back in place. OFF_SET and 初期 are set for other code to read.
    ''' </summary>
    Sub 逆アセ再部分表示(ByVal data As Integer)
        OFF_SET = data
        Call リスト判定()
        If リスト表示 = False Then Exit Sub
        初期 = True
        '///////////////////////////直近の行の情報取得
        Dim SAISHIN As String
        Dim MI As String
        Dim ROM_KAISI As Integer
        Dim SAISHIN1 As Integer
        Dim S_KAISI As Integer
        Dim DEF As Integer
        ' The dialog runs modally; if 行数 is still 0 afterwards, nothing in the list is changed.
        Dim f As New 再逆アセ
        f.ShowDialog(Me)
        If 行数 = 0 Then
            Exit Sub
        End If
        Dim jj, flag, MOTO_PC As Integer
        Dim itm As New ListViewItem
        itm = list.SelectedItems.Item(0)
        SAISHIN = itm.Text
        MI = itm.SubItems(1).Text
        SAISHIN1 = Convert.ToInt32(SAISHIN, 16)
        S_KAISI = 開始アドレス_リスト別(TabControl1.SelectedIndex)
        ROM_KAISI = ROMアドレス_リスト別(TabControl1.SelectedIndex)
        ' Inclusive byte count of the range S_BADD_I to E_BADD_I. For example, 10h to 1Fh gives
        ' 16.
        DEF = E_BADD_I - S_BADD_I + 1
        '/////////////////////////////////////////////////////////////////////////////////////////////////逆アセ行削除
        flag = CInt(list.SelectedItems.Item(0).Index)
        ' Removes 行数 rows starting at the selection, by the same repeated-index removal as in
        ' 逆アセ再表示.
        For DD = 0 To 行数 - 1
            list.Items.RemoveAt(flag)
        Next
        ' Up to three leading bytes can become "DB" rows here, using the byte-column layout where
        ' byte n starts at character 3n.
        If data = 3 Then
            Dim kisu(2) As String
            kisu(0) = MI.Substring(0, 2)
            kisu(1) = MI.Substring(3, 2)
            kisu(2) = MI.Substring(6, 2)
            For kk = 0 To 2
                Dim singo(4) As String
                singo(0) = (Hex$(SAISHIN1 + kk)).PadLeft(4, "0"c)
                singo(1) = kisu(kk)
                singo(2) = "DB"
                singo(3) = ""
                singo(4) = ""
                Dim i1 As New ListViewItem(singo)
                list.Items.Insert(flag + kk, i1)
            Next
        ElseIf data = 2 Then
            Dim kisu(1) As String
            kisu(0) = MI.Substring(0, 2)
            kisu(1) = MI.Substring(3, 2)
            For kk = 0 To 1
                Dim singo(4) As String
                singo(0) = (Hex$(SAISHIN1 + kk)).PadLeft(4, "0"c)
                singo(1) = kisu(kk)
                singo(2) = "DB"
                singo(3) = ""
                singo(4) = ""
                Dim i1 As New ListViewItem(singo)
                list.Items.Insert(flag + kk, i1)
            Next
        ElseIf data = 1 Then
            Dim singo(4) As String
            singo(0) = (Hex$(SAISHIN1)).PadLeft(4, "0"c)
            singo(1) = itm.SubItems(1).Text.Substring(0, 2)
            singo(2) = "DB"
            singo(3) = ""
            singo(4) = ""
            Dim i1 As New ListViewItem(singo)
            list.Items.Insert(flag, i1)
        End If
        ' Resume point as a ROM offset. For example, ROM start 0200h, tab start 8000h, selected
        ' 8004h and data = 1 give 0200h + 4 + 1 = 0205h.
        ROMアドレス = ROM_KAISI + (SAISHIN1 - S_KAISI) + data
        開始アドレス = SAISHIN1 + data
        ' Offset just past the re-disassembled block. With the example above and DEF = 16, MOTO_PC
        ' = 0215h, and the loop runs while ROMアドレス ≤ 0214h.
        MOTO_PC = ROMアドレス + DEF
        list.BeginUpdate()
        ProgressBar1.Value = 0
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = DEF - 1
        Application.DoEvents()
        jj = 0
        ' A Do…Loop While body runs at least once, so one row is always produced even when DEF ≤
        ' 0.
        Do
            Call 逆アセ内部処理(ROMアドレス, MOTO_PC)
            ' New rows go after the selection's "DB" rows, in order; jj counts the rows inserted
            ' so far.
            Call 部分再アセ表示(flag + data + jj)
            ' The bar advances by the byte count just consumed, and its maximum is DEF − 1.
            ProgressBar1.Step = 次アドレス
            ProgressBar1.PerformStep()
            Application.DoEvents()
            jj += 1
        Loop While ROMアドレス <= MOTO_PC - 1
        ProgressBar1.Value = 0
        list.EndUpdate()
        list.Items(flag).Selected = True
        list.Select()
        list.EnsureVisible(list.Items.Count - 1)
        list.EnsureVisible(flag)
    End Sub
    ''' <summary>
    ''' Inserts one row at index data from 開始アドレス and ST1 to ST4, then advances 開始アドレス and ROMアドレス
    ''' together by 次アドレス, so the two stay in step.
    ''' </summary>
    Sub 部分再アセ表示(ByVal data As Integer)
        Dim singo() As String = {(Hex$(開始アドレス)).PadLeft(4, "0"c), ST1, ST2, ST3, ST4}
        Dim i1 As New ListViewItem(singo)
        list.Items.Insert(data, i1)
        ' Checks the byte at the current offset before advancing; rows whose byte there is 6Fh or
        ' 7Fh are drawn in blue.
        If SPC_MAP_ROM(ROMアドレス) = &H6F OrElse SPC_MAP_ROM(ROMアドレス) = &H7F Then
            list.Items(data).ForeColor = Color.Blue
        End If
        ' This advance is what moves the caller's loop toward MOTO_PC.
        ROMアドレス = ROMアドレス + 次アドレス
        開始アドレス = 開始アドレス + 次アドレス
        Exit Sub
    End Sub

    ''' <summary>
    ''' Records the selected row's address as the tab's first marker: it goes into the text box and
    ''' into the next row of that tab's M_ADDx1 table with "----" in column 1, and marker radio
    ''' button 1 is checked.
    ''' </summary>
    Private Sub ToolStripMenuItem_M1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_M1.Click
        Dim itm As New ListViewItem
        If TabControl1.SelectedIndex = 0 Then
            If ListView_リスト1_アセンブラ表示.Items.Count = 0 Then Exit Sub
            itm = ListView_リスト1_アセンブラ表示.SelectedItems(0)
            TextBox_リスト1_マーキング1.Text = itm.Text
            M_ADD11(M_C11, 0) = itm.Text
            M_ADD11(M_C11, 1) = "----"
            RadioButton_リスト1_マーキング1.Checked = True
            M_C11 += 1
            ' Rows 0 to 99 are used. When the counter reaches 100, the current address is copied
            ' into row 0 and writing restarts at row 1, so later entries overwrite the older ones.
            If M_C11 = 100 Then
                MsgBox("「リスト1」の「メモリー(M1)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                M_ADD11(0, 0) = TextBox_リスト1_マーキング1.Text
                M_C11 = 1
            End If
        ElseIf TabControl1.SelectedIndex = 1 Then
            If ListView_リスト2_アセンブラ表示.Items.Count = 0 Then Exit Sub
            itm = ListView_リスト2_アセンブラ表示.SelectedItems(0)
            TextBox_リスト2_マーキング1.Text = itm.Text
            M_ADD21(M_C21, 0) = itm.Text
            M_ADD21(M_C21, 1) = "----"
            RadioButton_リスト2_マーキング1.Checked = True
            M_C21 += 1
            If M_C21 = 100 Then
                MsgBox("「リスト2」の「メモリー(M1)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                M_ADD21(0, 0) = TextBox_リスト2_マーキング1.Text
                M_C21 = 1
            End If
        ElseIf TabControl1.SelectedIndex = 2 Then
            If ListView_リスト3_アセンブラ表示.Items.Count = 0 Then Exit Sub
            itm = ListView_リスト3_アセンブラ表示.SelectedItems(0)
            TextBox_リスト3_マーキング1.Text = itm.Text
            M_ADD31(M_C31, 0) = itm.Text
            M_ADD31(M_C31, 1) = "----"
            RadioButton_リスト3_マーキング1.Checked = True
            M_C31 += 1
            If M_C31 = 100 Then
                MsgBox("「リスト3」の「メモリー(M1)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                M_ADD31(0, 0) = TextBox_リスト3_マーキング1.Text
                M_C31 = 1
            End If
        Else
            If ListView_リスト4_アセンブラ表示.Items.Count = 0 Then Exit Sub
            itm = ListView_リスト4_アセンブラ表示.SelectedItems(0)
            TextBox_リスト4_マーキング1.Text = itm.Text
            M_ADD41(M_C41, 0) = itm.Text
            M_ADD41(M_C41, 1) = "----"
            RadioButton_リスト4_マーキング1.Checked = True
            M_C41 += 1
            If M_C41 = 100 Then
                MsgBox("「リスト4」の「メモリー(M1)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                M_ADD41(0, 0) = TextBox_リスト4_マーキング1.Text
                M_C41 = 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as the M1 handler, but for the second marker: the marking2 text box and radio button,
    ''' and the M_ADDx2 tables with their own counters.
    ''' </summary>
    Private Sub ToolStripMenuItem_M2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_M2.Click
        Dim itm As New ListViewItem
        If TabControl1.SelectedIndex = 0 Then
            If ListView_リスト1_アセンブラ表示.Items.Count = 0 Then Exit Sub
            itm = ListView_リスト1_アセンブラ表示.SelectedItems(0)
            TextBox_リスト1_マーキング2.Text = itm.Text
            M_ADD12(M_C12, 0) = itm.Text
            M_ADD12(M_C12, 1) = "----"
            RadioButton_リスト1_マーキング2.Checked = True
            M_C12 += 1
            If M_C12 = 100 Then
                MsgBox("「リスト1」の「メモリー(M2)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                M_ADD12(0, 0) = TextBox_リスト1_マーキング2.Text
                M_C12 = 1
            End If
        ElseIf TabControl1.SelectedIndex = 1 Then
            If ListView_リスト2_アセンブラ表示.Items.Count = 0 Then Exit Sub
            itm = ListView_リスト2_アセンブラ表示.SelectedItems(0)
            TextBox_リスト2_マーキング2.Text = itm.Text
            M_ADD22(M_C22, 0) = itm.Text
            M_ADD22(M_C22, 1) = "----"
            RadioButton_リスト2_マーキング2.Checked = True
            M_C22 += 1
            If M_C22 = 100 Then
                MsgBox("「リスト2」の「メモリー(M2)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                M_ADD22(0, 0) = TextBox_リスト2_マーキング2.Text
                M_C22 = 1
            End If
        ElseIf TabControl1.SelectedIndex = 2 Then
            If ListView_リスト3_アセンブラ表示.Items.Count = 0 Then Exit Sub
            itm = ListView_リスト3_アセンブラ表示.SelectedItems(0)
            TextBox_リスト3_マーキング2.Text = itm.Text
            M_ADD32(M_C32, 0) = itm.Text
            M_ADD32(M_C32, 1) = "----"
            RadioButton_リスト3_マーキング2.Checked = True
            M_C32 += 1
            If M_C32 = 100 Then
                MsgBox("「リスト3」の「メモリー(M2)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                M_ADD32(0, 0) = TextBox_リスト3_マーキング2.Text
                M_C32 = 1
            End If
        Else
            If ListView_リスト4_アセンブラ表示.Items.Count = 0 Then Exit Sub
            itm = ListView_リスト4_アセンブラ表示.SelectedItems(0)
            TextBox_リスト4_マーキング2.Text = itm.Text
            M_ADD42(M_C42, 0) = itm.Text
            M_ADD42(M_C42, 1) = "----"
            RadioButton_リスト4_マーキング2.Checked = True
            M_C42 += 1
            If M_C42 = 100 Then
                MsgBox("「リスト4」の「メモリー(M2)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                M_ADD42(0, 0) = TextBox_リスト4_マーキング2.Text
                M_C42 = 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Switches the current tab between its two marker radio buttons; if neither is checked, marker
    ''' 1 ends up checked. Tab indexes above 2 all act on list 4.
    ''' </summary>
    Private Sub メモリを切り替えるM1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_M1M2.Click
        If TabControl1.SelectedIndex = 0 Then
            If RadioButton_リスト1_マーキング1.Checked = True Then
                RadioButton_リスト1_マーキング2.Checked = True
            Else
                RadioButton_リスト1_マーキング1.Checked = True
            End If
        ElseIf TabControl1.SelectedIndex = 1 Then
            If RadioButton_リスト2_マーキング1.Checked = True Then
                RadioButton_リスト2_マーキング2.Checked = True
            Else
                RadioButton_リスト2_マーキング1.Checked = True
            End If
        ElseIf TabControl1.SelectedIndex = 2 Then
            If RadioButton_リスト3_マーキング1.Checked = True Then
                RadioButton_リスト3_マーキング2.Checked = True
            Else
                RadioButton_リスト3_マーキング1.Checked = True
            End If
        Else
            If RadioButton_リスト4_マーキング1.Checked = True Then
                RadioButton_リスト4_マーキング2.Checked = True
            Else
                RadioButton_リスト4_マーキング1.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The line-edit dialog opens only when the current list has rows.
    ''' </summary>
    Private Sub ToolStripMenuItem_行挿入_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_行挿入.Click
        Call リスト判定()
        If リスト表示 = False Then Exit Sub
        Dim f As New 行編集
        f.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' After confirmation, deletes the selected row and reselects the row now at that index, or the
    ''' previous row if the last one was removed. For example, deleting index 4 of 5 rows selects
    ''' index 3.
    ''' </summary>
    Private Sub 行削除ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 行削除ToolStripMenuItem.Click
        Call リスト判定()
        If リスト表示 = False Then Exit Sub
        Dim itm As New ListViewItem
        Dim A, Flag As Integer
        itm = list.SelectedItems.Item(0)
        A = MsgBox("「" & itm.Text & "」を削除しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "行削除")
        ' 6 is the Yes result of MsgBox.
        If A = 6 Then
            Flag = CInt(list.SelectedItems.Item(0).Index)
            list.Items.RemoveAt(Flag)
            If list.Items.Count > 0 Then
                If list.Items.Count - 1 < Flag Then
                    list.Items(Flag - 1).Selected = True
                Else
                    list.Items(Flag).Selected = True
                End If
            End If
            list.Select()
        End If
    End Sub

    ''' <summary>
    ''' Copies just the selected row, by setting 行数 to 1 before the shared copy routine runs.
    ''' </summary>
    Private Sub 行ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 行ToolStripMenuItem.Click
        Call リスト判定()
        If リスト表示 = False Then Exit Sub
        行数 = 1
        Call コピー行数指定()
    End Sub

    ''' <summary>
    ''' The count dialog runs modally before copying; if it leaves 行数 at 0, the copy routine does
    ''' nothing.
    ''' </summary>
    Private Sub 行数指定ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 行数指定ToolStripMenuItem.Click
        Call リスト判定()
        If リスト表示 = False Then Exit Sub
        Dim form As New コピー行数指定
        form.ShowDialog(Me)
        Call コピー行数指定()
    End Sub
    ''' <summary>
    ''' Copies 行数 rows, starting at the selection, to the clipboard, walking down by moving the
    ''' selection one row at a time and restoring the original selection at the end.
    ''' </summary>
    Sub コピー行数指定()
        If 行数 = 0 Then Exit Sub
        Dim ALL1, ALL2, ALL3, ALL4, ALL5 As String
        Dim itm As New ListViewItem
        Dim A1, flag As Integer
        Dim ALL As String
        ALL1 = ""
        ALL2 = ""
        ALL3 = ""
        ALL4 = ""
        ALL5 = ""
        ALL = ""
        flag = CInt(list.SelectedItems.Item(0).Index)
        For A = 0 To 行数 - 1
            A1 = CInt(list.SelectedItems.Item(0).Index)
            itm = list.SelectedItems.Item(0)
            ALL1 = itm.SubItems(0).Text.PadLeft(4, "0"c) & " :" & vbTab
            ' Columns 1 and 3 get a second tab when their text is shorter than 8 characters, to
            ' keep the columns aligned. For example, "A9 12" (5 characters) gets two tabs and "A9
            ' 12 34" gets one.
            If itm.SubItems(1).Text.Length >= 8 Then
                ALL2 = itm.SubItems(1).Text & vbTab
            Else
                ALL2 = itm.SubItems(1).Text & vbTab & vbTab
            End If
            ALL3 = itm.SubItems(2).Text & vbTab
            If itm.SubItems(3).Text.Length >= 8 Then
                ALL4 = itm.SubItems(3).Text & vbTab
            Else
                ALL4 = itm.SubItems(3).Text & vbTab & vbTab
            End If
            ALL5 = "; " & itm.SubItems(4).Text & vbCrLf
            ALL = ALL & ALL1 & ALL2 & ALL3 & ALL4 & ALL5
            ' Stops at the last row, so asking for more rows than remain copies only up to the end
            ' of the list.
            If list.Items.Count - 2 < A1 Then Exit For
            list.Items(A1 + 1).Selected = True
            list.Select()
        Next A
        Clipboard.SetText(ALL)
        ALL = ""
        ' Restores the selection saved in flag before the walk moved it.
        list.Items(flag).Selected = True
        list.Select()
    End Sub

    ''' <summary>
    ''' Copies every row of the current list, not just the selection, using the same line format as
    ''' コピー行数指定: "addr :", the columns separated by tabs, then "; " and the last column.
    ''' </summary>
    Private Sub 選択リストコピーToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 選択リストコピーToolStripMenuItem.Click
        Call リスト判定()
        If リスト表示 = False Then Exit Sub
        Dim ALL1, ALL2, ALL3, ALL4, ALL5 As String
        Dim itm As ListViewItem
        Dim ALL As String
        ALL1 = ""
        ALL2 = ""
        ALL3 = ""
        ALL4 = ""
        ALL5 = ""
        ALL = ""
        For Each itm In list.Items
            ALL1 = itm.SubItems(0).Text.PadLeft(4, "0"c) & " :" & vbTab
            If itm.SubItems(1).Text.Length >= 8 Then
                ALL2 = itm.SubItems(1).Text & vbTab
            Else
                ALL2 = itm.SubItems(1).Text & vbTab & vbTab
            End If
            ALL3 = itm.SubItems(2).Text & vbTab
            If itm.SubItems(3).Text.Length >= 8 Then
                ALL4 = itm.SubItems(3).Text & vbTab
            Else
                ALL4 = itm.SubItems(3).Text & vbTab & vbTab
            End If
            ALL5 = "; " & itm.SubItems(4).Text & vbCrLf
            ALL = ALL & ALL1 & ALL2 & ALL3 & ALL4 & ALL5
        Next
        Clipboard.SetText(ALL)
        ALL = ""
    End Sub

    ''' <summary>
    ''' Any exception from the detail routine is caught and reported in one critical message box.
    ''' </summary>
    Private Sub ニーモニック詳細ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ニーモニック詳細ToolStripMenuItem.Click
        Try
            Call オペコード詳細()
        Catch ex As Exception
            MsgBox("エラーが発生したため現在の作業を中止します。", MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the context-menu labels on each click. Everything is first reset to disabled with
    ''' plain "±0"/"＋1"/"＋2" labels, so an empty list leaves every item disabled.
    ''' </summary>
    Private Sub ListView_アセンブラ表示_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView_リスト1_アセンブラ表示.Click, ListView_リスト2_アセンブラ表示.Click, ListView_リスト3_アセンブラ表示.Click, ListView_リスト4_アセンブラ表示.Click
        Dim p1(2), p2(2), p3(2) As Object
        Dim p4(2) As Object
        p1(0) = Me.ToolStripMenuItem_JSR_1
        p1(1) = Me.ToolStripMenuItem_JSR_2
        p1(2) = Me.ToolStripMenuItem_JSR_3
        p2(0) = Me.ToolStripMenuItem_JMP_1
        p2(1) = Me.ToolStripMenuItem_JMP_2
        p2(2) = Me.ToolStripMenuItem_JMP_3
        p3(0) = Me.ToolStripMenuItem_分岐_1
        p3(1) = Me.ToolStripMenuItem_分岐_2
        p3(2) = Me.ToolStripMenuItem_分岐_3
        ' p4(0) stays Nothing; the code below touches p4 only when k is not 0, so it is never
        ' used. The calls on these Object entries are late-bound.
        p4(1) = Me.ToolStripMenuItem_再逆アセ1
        p4(2) = Me.ToolStripMenuItem_再逆アセ2
        For k = 0 To 2
            p1(k).Enabled = False
            p2(k).Enabled = False
            p3(k).Enabled = False
            If k = 0 Then
                p1(k).text = "±" & CStr(k)
                p2(k).text = "±" & CStr(k)
                p3(k).text = "±" & CStr(k)
            Else
                p4(k).Enabled = False
                p1(k).text = "＋" & CStr(k)
                p2(k).text = "＋" & CStr(k)
                p3(k).text = "＋" & CStr(k)
                p4(k).text = "＋" & CStr(k)
            End If
        Next
        Call リスト判定()
        If リスト表示 = False Then Exit Sub
        Dim vv As Integer
        Dim itm As New ListViewItem
        Dim SAISHIN, MI As String
        Dim SAISHIN1 As Integer
        itm = list.SelectedItems.Item(0)
        SAISHIN = itm.Text
        SAISHIN1 = Convert.ToInt32(SAISHIN, 16)
        MI = itm.SubItems(1).Text
        ' The byte column's length shows how many bytes the row has: 2, 5 and 8 characters mean 1,
        ' 2 and 3 bytes. Any other length leaves vv at 0, so nothing is enabled.
        If MI.Length = 2 Then
            vv = 1
        ElseIf MI.Length = 5 Then
            vv = 2
        ElseIf MI.Length = 8 Then
            vv = 3
        End If

        ' Enables one item per byte and labels it with that byte's address. For example, 8000h
        ' with 3 bytes gives "±0 [8000]", "＋1 [8001]" and "＋2 [8002]", and the re-disassembly
        ' items read "＋1 [8001～]" and "＋2 [8002～]".
        For k = 0 To vv - 1
            p1(k).Enabled = True
            p2(k).Enabled = True
            p3(k).Enabled = True
            If k = 0 Then
                p1(k).text = "±0 [" & (Hex$(SAISHIN1)).PadLeft(4, "0"c) & "]"
                p2(k).text = "±0 [" & (Hex$(SAISHIN1)).PadLeft(4, "0"c) & "]"
                p3(k).text = "±0 [" & (Hex$(SAISHIN1)).PadLeft(4, "0"c) & "]"
            Else
                p4(k).Enabled = True
                p1(k).text = "＋" & CStr(k) & " [" & (Hex$(SAISHIN1 + k)).PadLeft(4, "0"c) & "]"
                p2(k).text = "＋" & CStr(k) & " [" & (Hex$(SAISHIN1 + k)).PadLeft(4, "0"c) & "]"
                p3(k).text = "＋" & CStr(k) & " [" & (Hex$(SAISHIN1 + k)).PadLeft(4, "0"c) & "]"
                p4(k).text = "＋" & CStr(k) & " [" & (Hex$(SAISHIN1 + k)).PadLeft(4, "0"c) & "～]"
            End If
        Next
    End Sub

    ''' <summary>
    ''' Shared guard for every handler: it sets リスト表示 and, only for a non-empty list, makes list
    ''' refer to the current tab's ListView.
    ''' </summary>
    Sub リスト判定()
        リスト表示 = True
        If リスト(TabControl1.SelectedIndex).Items.Count = 0 Then
            リスト表示 = False
        Else
            list = リスト(TabControl1.SelectedIndex)
        End If
    End Sub
End Class
