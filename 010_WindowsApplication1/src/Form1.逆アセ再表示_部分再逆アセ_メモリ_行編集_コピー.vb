' Rebuilds and edits the disassembly rows of the list picked by the current tab, and adds marking,
' copying and opcode-detail commands for it. 逆アセ再表示 and 逆アセ再部分表示 turn the first 1 to 6 bytes of
' the selected row into DB rows and decode again from the byte after them. The first hands the
' rest of the list's range to 逆アセ開始; the second decodes a span chosen in the 再逆アセ dialog by
' looping 逆アセ内部処理 and 部分再アセ表示. Those steps share state through fields: ROMアドレス and 開始アドレス hold the
' current byte offset and display address, and ST1 to ST4 and 次アドレス carry each decoded row and its
' length. The marking items keep a 100-row address history per list and marker, the copy items put
' tab-aligned row text on the clipboard, and most commands call リスト判定 first and stop when リスト表示 is
' False.
Partial Public Class Form1
    Inherits Form

    Public Sub 逆アセ再表示(ByVal data As Integer)

        リスト判定()

        If リスト表示 = False Then

            Return

        End If

        Dim I, J, K, COUNT_, START_ADD, ROM_ADD, c_, l_, START_1, ROM_1 As Integer

        Dim ST2, arrow_str_ As String


        Dim lvi As New ListViewItem
        lvi = list.SelectedItems(0)

        arrow_str_ = lvi.Text
        ' The address column is parsed as hex, so a row whose text is not hex throws here.
        START_ADD = Convert.ToInt32(arrow_str_, 16)


        ST2 = lvi.SubItems(1).Text


        ' The base display address, base ROM offset and byte length are stored per tab index, so
        ' the same code serves every list.
        START_1 = 開始アドレス_リスト別(TabControl1.SelectedIndex)
        ROM_1 = ROMアドレス_リスト別(TabControl1.SelectedIndex)

        c_ = レングス_リスト別(TabControl1.SelectedIndex)

        ' Maps the display address to a ROM offset and counts the bytes left to the range's end.
        ' Example: base &H8000 at ROM &H10 with length &H100 and a selected row at &H8010 give
        ' ROM_ADD = &H20 and l_ = &HF0.
        ROM_ADD = ROM_1 + (START_ADD - START_1)

        l_ = c_ - (START_ADD - START_1)


        COUNT_ = list.SelectedItems(0).Index

        J = list.Items.Count

        ' K is the number of rows from the selection to the end. All of them are removed at index
        ' COUNT_, because each removal shifts the next row into that slot.
        K = J - COUNT_

        ' The bar advances one step per removed row.
        ProgressBar1.Value = 0
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = K

        ' DoEvents lets the reset bar paint before the long loop starts.
        Application.DoEvents()

        ' BeginUpdate holds off redrawing until EndUpdate, so the list does not repaint for every
        ' removed row.
        list.BeginUpdate()
        For I = 0 To K - 1
            list.Items.RemoveAt(COUNT_)
            ProgressBar1.Step = 1
            ProgressBar1.PerformStep()
        Next I


        ProgressBar1.Value = 0
        list.EndUpdate()


        ' Each branch takes `data` byte pairs from ST2 at offsets 0, 3, 6 and so on, and inserts
        ' one DB row per byte with consecutive addresses, starting where the selected row was. ST2
        ' needs at least data*3-1 characters or Substring throws. For data = 3 and START_ADD =
        ' &H8010 the rows are 8010, 8011 and 8012.
        If data = 6 Then
            Dim Str(5) As String
            Dim ad(4) As String
            Str(0) = ST2.Substring(0, 2)
            Str(1) = ST2.Substring(3, 2)
            Str(2) = ST2.Substring(6, 2)
            Str(3) = ST2.Substring(9, 2)
            Str(4) = ST2.Substring(12, 2)
            Str(5) = ST2.Substring(15, 2)

            For I = 0 To 5
                ' Hex gives uppercase digits with no prefix, and PadLeft only widens, so &H12
                ' shows as 0012 and an address above &HFFFF keeps all its digits.
                ad(0) = Hex(START_ADD + I).PadLeft(4, "0"c)
                ad(1) = Str(I)
                ad(2) = "DB"
                ad(3) = ""
                ad(4) = ""
                Dim lvi1 As New ListViewItem(ad)
                list.Items.Insert(COUNT_ + I, lvi1)
            Next I

        ElseIf data = 5 Then
            Dim Str(4) As String
            Dim ad(4) As String
            Str(0) = ST2.Substring(0, 2)
            Str(1) = ST2.Substring(3, 2)
            Str(2) = ST2.Substring(6, 2)
            Str(3) = ST2.Substring(9, 2)
            Str(4) = ST2.Substring(12, 2)


            For I = 0 To 4
                ad(0) = Hex(START_ADD + I).PadLeft(4, "0"c)
                ad(1) = Str(I)
                ad(2) = "DB"
                ad(3) = ""
                ad(4) = ""
                Dim lvi1 As New ListViewItem(ad)
                list.Items.Insert(COUNT_ + I, lvi1)
            Next I

        ElseIf data = 4 Then
            Dim Str(3) As String
            Dim ad(4) As String
            Str(0) = ST2.Substring(0, 2)
            Str(1) = ST2.Substring(3, 2)
            Str(2) = ST2.Substring(6, 2)
            Str(3) = ST2.Substring(9, 2)


            For I = 0 To 3
                ad(0) = Hex(START_ADD + I).PadLeft(4, "0"c)
                ad(1) = Str(I)
                ad(2) = "DB"
                ad(3) = ""
                ad(4) = ""
                Dim lvi1 As New ListViewItem(ad)
                list.Items.Insert(COUNT_ + I, lvi1)
            Next I

        ElseIf data = 3 Then
            Dim Str(2) As String
            Dim ad(4) As String
            Str(0) = ST2.Substring(0, 2)
            Str(1) = ST2.Substring(3, 2)
            Str(2) = ST2.Substring(6, 2)

            For I = 0 To 2
                ad(0) = Hex(START_ADD + I).PadLeft(4, "0"c)
                ad(1) = Str(I)
                ad(2) = "DB"
                ad(3) = ""
                ad(4) = ""
                Dim lvi1 As New ListViewItem(ad)
                list.Items.Insert(COUNT_ + I, lvi1)
            Next I

        ElseIf data = 2 Then
            Dim Str(1) As String
            Dim ad(4) As String
            Str(0) = ST2.Substring(0, 2)
            Str(1) = ST2.Substring(3, 2)

            For I = 0 To 1
                ad(0) = Hex(START_ADD + I).PadLeft(4, "0"c)
                ad(1) = Str(I)
                ad(2) = "DB"
                ad(3) = ""
                ad(4) = ""
                Dim lvi1 As New ListViewItem(ad)
                list.Items.Insert(COUNT_ + I, lvi1)
            Next I


        ElseIf data = 1 Then
            Dim ad(4) As String
            ad(0) = Hex(START_ADD).PadLeft(4, "0"c)
            ad(1) = lvi.SubItems(1).Text.Substring(0, 2)
            ad(2) = "DB"
            ad(3) = ""
            ad(4) = ""
            Dim lvi1 As New ListViewItem(ad)
            list.Items.Insert(COUNT_, lvi1)

        End If

        開始アドレス = START_ADD + data
        ROMアドレス = ROM_ADD + data

        逆アセ開始(l_ - 1, ROM_ADD + l_ - 1)

        ' The first DB row is selected again, so later commands act on the same place.
        list.Items(COUNT_).Selected = True
        list.Select()

        ' Scrolling to the last row and then back to COUNT_ makes the list scroll upward to the
        ' row, so the row tends to land near the top of the view.
        list.EnsureVisible(list.Items.Count - 1)
        list.EnsureVisible(COUNT_)


    End Sub

    ''' <summary>
    ''' Each of these six items decodes a chosen span again, turning 1 to 6 leading bytes of the
    ''' selected row into DB rows.
    ''' </summary>
    Private Sub TSMenu_部分_1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_再逆アセ1.Click
        逆アセ再部分表示(1)
    End Sub

    Private Sub TSMenu_部分_2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_再逆アセ2.Click
        逆アセ再部分表示(2)
    End Sub

    Private Sub TSMenu_部分_3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_再逆アセ3.Click
        逆アセ再部分表示(3)
    End Sub

    Private Sub TSMenu_部分_4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_再逆アセ4.Click
        逆アセ再部分表示(4)
    End Sub

    Private Sub TSMenu_部分_5_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_再逆アセ5.Click
        逆アセ再部分表示(5)
    End Sub

    Private Sub TSMenu_部分_6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_再逆アセ6.Click
        逆アセ再部分表示(6)
    End Sub

#Region "逆アセ部分表示"

    ''' <summary>
    ''' Like 逆アセ再表示, but only a span of 行数 rows is replaced, and the byte range comes from S_BADD_I
    ''' and E_BADD_I. The first `data` bytes (1 to 6) of the selected row become DB rows.
    ''' </summary>
    Sub 逆アセ再部分表示(data As Integer)

        OFF_SET = data

        リスト判定()

        If リスト表示 = False Then

            Return

        End If


        初期 = True
        ' OFF_SET and 初期 are set before the 再逆アセ dialog is shown, and 行数, S_BADD_I and E_BADD_I
        ' are read after it closes.
        Dim Form21 As New 再逆アセ
        Form21.ShowDialog(Me)
        Form21.Dispose()

        ' A 行数 of 0 leaves the list untouched.
        If 行数 = 0 Then
            Return
        End If

        Dim I, J, c_, l_, START_ADD, COUNT_, ROM_ADD, CR_ADD, START_1, ROM_1 As Integer

        Dim ST2, arrow_str_ As String


        Dim lvi As New ListViewItem
        lvi = list.SelectedItems(0)

        arrow_str_ = lvi.Text
        ST2 = lvi.SubItems(1).Text
        START_ADD = Convert.ToInt32(arrow_str_, 16)
        START_1 = 開始アドレス_リスト別(TabControl1.SelectedIndex)
        ROM_1 = ROMアドレス_リスト別(TabControl1.SelectedIndex)
        ' l_ counts the bytes from S_BADD_I to E_BADD_I inclusive; &H20 to &H2F gives &H10.
        l_ = E_BADD_I - S_BADD_I + 1
        COUNT_ = list.SelectedItems(0).Index

        ' Exactly 行数 rows are removed at COUNT_, and rows after that span stay. By contrast,
        ' 逆アセ再表示 clears to the end of the list.
        For I = 0 To 行数 - 1
            list.Items.RemoveAt(COUNT_)
        Next I

        If data >= 4 Then
            Dim ad(4) As String
            For I = 0 To data - 1
                ad(0) = Hex(START_ADD + I).PadLeft(4, "0"c)
                ad(1) = ST2.Substring(I * 3, 2)
                ad(2) = "DB"
                ad(3) = ""
                ad(4) = ""
                list.Items.Insert(COUNT_ + I, New ListViewItem(ad))
            Next I

        ElseIf data = 3 Then
            Dim Str(2) As String
            Dim ad(4) As String
            Str(0) = ST2.Substring(0, 2)
            Str(1) = ST2.Substring(3, 2)
            Str(2) = ST2.Substring(6, 2)

            For I = 0 To 2
                ad(0) = Hex(START_ADD + I).PadLeft(4, "0"c)
                ad(1) = Str(I)
                ad(2) = "DB"
                ad(3) = ""
                ad(4) = ""
                Dim lvi1 As New ListViewItem(ad)
                list.Items.Insert(COUNT_ + I, lvi1)
            Next I

        ElseIf data = 2 Then
            Dim Str(1) As String
            Dim ad(4) As String
            Str(0) = ST2.Substring(0, 2)
            Str(1) = ST2.Substring(3, 2)

            For I = 0 To 1
                ad(0) = Hex(START_ADD + I).PadLeft(4, "0"c)
                ad(1) = Str(I)
                ad(2) = "DB"
                ad(3) = ""
                ad(4) = ""
                Dim lvi1 As New ListViewItem(ad)
                list.Items.Insert(COUNT_ + I, lvi1)
            Next I

        ElseIf data = 1 Then
            Dim ad(4) As String
            ad(0) = Hex(START_ADD).PadLeft(4, "0"c)
            ad(1) = lvi.SubItems(1).Text.Substring(0, 2)
            ad(2) = "DB"
            ad(3) = ""
            ad(4) = ""
            Dim lvi1 As New ListViewItem(ad)
            list.Items.Insert(COUNT_, lvi1)

        End If

        ' ROMアドレス is the selected row's ROM offset plus the DB bytes, and CR_ADD lies l_ bytes
        ' past it, one past the last byte to decode. Example: base &H8000 at ROM &H10, selected
        ' row &H8010, data = 2 and l_ = 4 give ROMアドレス = &H22, 開始アドレス = &H8012 and CR_ADD = &H26.
        ROMアドレス = ROM_1 + (START_ADD - START_1) + data
        開始アドレス = START_ADD + data
        CR_ADD = ROMアドレス + l_

        list.BeginUpdate()

        ProgressBar1.Value = 0
        ProgressBar1.Minimum = 0
        ' The bar is filled in bytes, because each step below is the length of the row just
        ' decoded.
        ProgressBar1.Maximum = (l_ - 1)

        Application.DoEvents()

        ' Each pass decodes one instruction at ROMアドレス into the shared ST1 to ST4 and 次アドレス
        ' fields, and 部分再アセ表示 inserts it below the DB rows and advances both addresses. The loop
        ' runs at least once and ends when ROMアドレス reaches CR_ADD. With CR_ADD = &H26, rows
        ' decoding as 2 and 3 bytes from &H22 leave it at &H27.
        J = 0
        Do
            逆アセ内部処理(ROMアドレス, CR_ADD)
            部分再アセ表示(COUNT_ + data + J)

            ProgressBar1.Step = 次アドレス
            ProgressBar1.PerformStep()
            ' DoEvents keeps the form responsive and the bar painting during a long span.
            Application.DoEvents()
            J = J + 1
        Loop While ROMアドレス <= CR_ADD - 1

        ProgressBar1.Value = 0
        list.EndUpdate()

        list.Items(COUNT_).Selected = True
        list.Select()

        list.EnsureVisible(list.Items.Count - 1)
        list.EnsureVisible(COUNT_)

    End Sub

#End Region

    ''' <summary>
    ''' Inserts the row held in 開始アドレス and ST1 to ST4 at list index `data`. It then moves ROMアドレス
    ''' and 開始アドレス forward together by 次アドレス, so both point at the next instruction.
    ''' </summary>
    Sub 部分再アセ表示(ByVal data As Integer)

        Dim lv1(4) As String
        lv1(0) = Hex(開始アドレス).PadLeft(4, "0"c)
        lv1(1) = ST1
        lv1(2) = ST2
        lv1(3) = ST3
        lv1(4) = ST4

        Dim lvi1 As New ListViewItem(lv1)
        list.Items.Insert(data, lvi1)

        ' The opcode byte is read before the addresses advance, so it belongs to the row just
        ' inserted; a value of &H40 or &H60 turns that row blue.
        If (ArDataPCE(ROMアドレス) = &H40) OrElse (ArDataPCE(ROMアドレス) = &H60) Then
            list.Items(data).ForeColor = Color.Blue
        End If

        ROMアドレス = ROMアドレス + 次アドレス
        開始アドレス = 開始アドレス + 次アドレス

    End Sub

    ''' <summary>
    ''' Records the selected row's address as marker 1 of the current tab's list. It fills that
    ''' tab's marker-1 text box, appends the address to its history array with "----" in the second
    ''' column, and checks the marker-1 radio button. If nothing is selected, or the tab index is
    ''' outside 0 to 5, nothing happens.
    ''' </summary>
    Private Sub ToolStripMenuItem_M1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_M1.Click
        Dim lvi As New ListViewItem

        If TabControl1.SelectedIndex = 0 Then

            If ListView_リスト1_アセンブラ表示.SelectedItems.Count = 0 Then

                Return

            End If

            lvi = ListView_リスト1_アセンブラ表示.SelectedItems(0)
            TextBox_リスト1_マーキング1.Text = lvi.Text
            M_ADD11(M_C11, 0) = lvi.Text
            M_ADD11(M_C11, 1) = "----"
            RadioButton_リスト1_マーキング1.Checked = True
            M_C11 = M_C11 + 1

            ' The counter is tested after the increment, so rows 0 to 99 are written before it
            ' reaches 100. At that point the latest address is copied to row 0 and counting
            ' restarts at 1, while rows 1 to 99 keep their old values until they are overwritten.
            If M_C11 = 100 Then
                MsgBox("「リスト1」の「メモリー(M1)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                M_ADD11(0, 0) = TextBox_リスト1_マーキング1.Text
                M_C11 = 1
            End If


        ElseIf TabControl1.SelectedIndex = 1 Then

            If ListView_リスト2_アセンブラ表示.SelectedItems.Count = 0 Then

                Return

            End If

            lvi = ListView_リスト2_アセンブラ表示.SelectedItems(0)
            TextBox_リスト2_マーキング1.Text = lvi.Text
            M_ADD21(M_C21, 0) = lvi.Text
            M_ADD21(M_C21, 1) = "----"
            RadioButton_リスト2_マーキング1.Checked = True
            M_C21 = M_C21 + 1

            If M_C21 = 100 Then
                MsgBox("「リスト2」の「メモリー(M1)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                M_ADD21(0, 0) = TextBox_リスト2_マーキング1.Text
                M_C21 = 1
            End If

        ElseIf TabControl1.SelectedIndex = 2 Then


            If ListView_リスト3_アセンブラ表示.SelectedItems.Count = 0 Then

                Return

            End If

            lvi = ListView_リスト3_アセンブラ表示.SelectedItems(0)
            TextBox_リスト3_マーキング1.Text = lvi.Text
            M_ADD31(M_C31, 0) = lvi.Text
            M_ADD31(M_C31, 1) = "----"
            RadioButton_リスト3_マーキング1.Checked = True
            M_C31 = M_C31 + 1

            If M_C31 = 100 Then
                MsgBox("「リスト3」の「メモリー(M1)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                M_ADD31(0, 0) = TextBox_リスト3_マーキング1.Text
                M_C31 = 1
            End If

        ElseIf TabControl1.SelectedIndex = 3 Then


            If ListView_リスト4_アセンブラ表示.SelectedItems.Count = 0 Then

                Return

            End If

            lvi = ListView_リスト4_アセンブラ表示.SelectedItems(0)
            TextBox_リスト4_マーキング1.Text = lvi.Text
            M_ADD41(M_C41, 0) = lvi.Text
            M_ADD41(M_C41, 1) = "----"
            RadioButton_リスト4_マーキング1.Checked = True
            M_C41 = M_C41 + 1

            If M_C41 = 100 Then
                MsgBox("「リスト4」の「メモリー(M1)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                M_ADD41(0, 0) = TextBox_リスト4_マーキング1.Text
                M_C41 = 1
            End If

        ElseIf TabControl1.SelectedIndex = 4 Then


            If ListView_リスト5_アセンブラ表示.SelectedItems.Count = 0 Then

                Return

            End If

            lvi = ListView_リスト5_アセンブラ表示.SelectedItems(0)
            TextBox_リスト5_マーキング1.Text = lvi.Text
            M_ADD51(M_C51, 0) = lvi.Text
            M_ADD51(M_C51, 1) = "----"
            RadioButton_リスト5_マーキング1.Checked = True
            M_C51 = M_C51 + 1

            If M_C51 = 100 Then
                MsgBox("「リスト5」の「メモリー(M1)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                M_ADD51(0, 0) = TextBox_リスト5_マーキング1.Text
                M_C51 = 1
            End If

        ElseIf TabControl1.SelectedIndex = 5 Then


            If ListView_リスト6_アセンブラ表示.SelectedItems.Count = 0 Then

                Return

            End If

            lvi = ListView_リスト6_アセンブラ表示.SelectedItems(0)
            TextBox_リスト6_マーキング1.Text = lvi.Text
            M_ADD61(M_C61, 0) = lvi.Text
            M_ADD61(M_C61, 1) = "----"
            RadioButton_リスト6_マーキング1.Checked = True
            M_C61 = M_C61 + 1

            If M_C61 = 100 Then
                MsgBox("「リスト6」の「メモリー(M1)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                M_ADD61(0, 0) = TextBox_リスト6_マーキング1.Text
                M_C61 = 1
            End If

        End If

    End Sub

    ''' <summary>
    ''' Works like the marker-1 handler but for marker 2, with its own text boxes, radio buttons,
    ''' history arrays and counters, and the same wrap at 100.
    ''' </summary>
    Private Sub ToolStripMenuItem_M2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_M2.Click
        Dim lvi As New ListViewItem

        If TabControl1.SelectedIndex = 0 Then

            If ListView_リスト1_アセンブラ表示.SelectedItems.Count = 0 Then

                Return

            End If

            lvi = ListView_リスト1_アセンブラ表示.SelectedItems(0)
            TextBox_リスト1_マーキング2.Text = lvi.Text
            M_ADD12(M_C12, 0) = lvi.Text
            M_ADD12(M_C12, 1) = "----"
            RadioButton_リスト1_マーキング2.Checked = True
            M_C12 = M_C12 + 1

            If M_C12 = 100 Then
                MsgBox("「リスト1」の「メモリー(M2)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                M_ADD12(0, 0) = TextBox_リスト1_マーキング2.Text
                M_C12 = 1
            End If

        ElseIf TabControl1.SelectedIndex = 1 Then

            If ListView_リスト2_アセンブラ表示.SelectedItems.Count = 0 Then

                Return

            End If

            lvi = ListView_リスト2_アセンブラ表示.SelectedItems(0)
            TextBox_リスト2_マーキング2.Text = lvi.Text
            M_ADD22(M_C22, 0) = lvi.Text
            M_ADD22(M_C22, 1) = "----"
            RadioButton_リスト2_マーキング2.Checked = True
            M_C22 = M_C22 + 1

            If M_C22 = 100 Then
                MsgBox("「リスト2」の「メモリー(M2)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                M_ADD22(0, 0) = TextBox_リスト2_マーキング2.Text
                M_C22 = 1
            End If

        ElseIf TabControl1.SelectedIndex = 2 Then

            If ListView_リスト3_アセンブラ表示.SelectedItems.Count = 0 Then

                Return

            End If

            lvi = ListView_リスト3_アセンブラ表示.SelectedItems(0)
            TextBox_リスト3_マーキング2.Text = lvi.Text
            M_ADD32(M_C32, 0) = lvi.Text
            M_ADD32(M_C32, 1) = "----"
            RadioButton_リスト3_マーキング2.Checked = True
            M_C32 = M_C32 + 1

            If M_C32 = 100 Then
                MsgBox("「リスト3」の「メモリー(M2)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                M_ADD32(0, 0) = TextBox_リスト3_マーキング2.Text
                M_C32 = 1
            End If

        ElseIf TabControl1.SelectedIndex = 3 Then

            If ListView_リスト4_アセンブラ表示.SelectedItems.Count = 0 Then

                Return

            End If

            lvi = ListView_リスト4_アセンブラ表示.SelectedItems(0)
            TextBox_リスト4_マーキング2.Text = lvi.Text
            M_ADD42(M_C42, 0) = lvi.Text
            M_ADD42(M_C42, 1) = "----"
            RadioButton_リスト4_マーキング2.Checked = True
            M_C42 = M_C42 + 1

            If M_C42 = 100 Then
                MsgBox("「リスト4」の「メモリー(M2)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                M_ADD42(0, 0) = TextBox_リスト4_マーキング2.Text
                M_C42 = 1
            End If

        ElseIf TabControl1.SelectedIndex = 4 Then

            If ListView_リスト5_アセンブラ表示.SelectedItems.Count = 0 Then

                Return

            End If

            lvi = ListView_リスト5_アセンブラ表示.SelectedItems(0)
            TextBox_リスト5_マーキング2.Text = lvi.Text
            M_ADD52(M_C52, 0) = lvi.Text
            M_ADD52(M_C52, 1) = "----"
            RadioButton_リスト5_マーキング2.Checked = True
            M_C52 = M_C52 + 1

            If M_C52 = 100 Then
                MsgBox("「リスト5」の「メモリー(M2)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                M_ADD52(0, 0) = TextBox_リスト5_マーキング2.Text
                M_C52 = 1
            End If

        ElseIf TabControl1.SelectedIndex = 5 Then

            If ListView_リスト6_アセンブラ表示.SelectedItems.Count = 0 Then

                Return

            End If

            lvi = ListView_リスト6_アセンブラ表示.SelectedItems(0)
            TextBox_リスト6_マーキング2.Text = lvi.Text
            M_ADD62(M_C62, 0) = lvi.Text
            M_ADD62(M_C62, 1) = "----"
            RadioButton_リスト6_マーキング2.Checked = True
            M_C62 = M_C62 + 1

            If M_C62 = 100 Then
                MsgBox("「リスト6」の「メモリー(M2)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                M_ADD62(0, 0) = TextBox_リスト6_マーキング2.Text
                M_C62 = 1
            End If

        End If


    End Sub

    ''' <summary>
    ''' Toggles the current tab's marker radio buttons. When marker 1 is not checked, marker 1
    ''' becomes checked, whatever the state of marker 2.
    ''' </summary>
    Private Sub メモリを切り替えるM1ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_M1M2.Click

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
        ElseIf TabControl1.SelectedIndex = 3 Then

            If RadioButton_リスト4_マーキング1.Checked = True Then

                RadioButton_リスト4_マーキング2.Checked = True

            Else

                RadioButton_リスト4_マーキング1.Checked = True

            End If
        ElseIf TabControl1.SelectedIndex = 4 Then

            If RadioButton_リスト5_マーキング1.Checked = True Then

                RadioButton_リスト5_マーキング2.Checked = True

            Else

                RadioButton_リスト5_マーキング1.Checked = True

            End If
        ElseIf TabControl1.SelectedIndex = 5 Then

            If RadioButton_リスト6_マーキング1.Checked = True Then

                RadioButton_リスト6_マーキング2.Checked = True

            Else

                RadioButton_リスト6_マーキング1.Checked = True

            End If
        End If

    End Sub

    ''' <summary>
    ''' The 行編集 dialog opens modally only when リスト判定 reports a usable list.
    ''' </summary>
    Private Sub ToolStripMenuItem_行挿入_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_行挿入.Click

        リスト判定()

        If リスト表示 = False Then

            Return

        End If

        Dim Form44 As New 行編集
        Form44.ShowDialog(Me)
        Form44.Dispose()

    End Sub

    ''' <summary>
    ''' Deletes the selected row after a Yes/No prompt that names its address.
    ''' </summary>
    Private Sub 行削除ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 行削除ToolStripMenuItem.Click

        Dim Mg0, COUNT_ As Integer

        リスト判定()

        If リスト表示 = False Then

            Return

        End If

        Dim lvi = New ListViewItem
        lvi = list.SelectedItems(0)

        Mg0 = MsgBox("「" & lvi.Text & "」を削除しますか？", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "行削除")

        If Mg0 = vbYes Then

            COUNT_ = list.SelectedItems(0).Index
            list.Items.RemoveAt(COUNT_)

            ' Keeps a selection at the same position, or on the previous row when the last row was
            ' removed. Example: with 5 rows, deleting index 4 leaves 4 rows and selects index 3.
            ' Deleting the only row selects nothing.
            If list.Items.Count <= COUNT_ Then
                If COUNT_ > 0 Then list.Items(COUNT_ - 1).Selected = True
            Else
                list.Items(COUNT_).Selected = True
            End If
            list.Select()

        Else
            Return
        End If

    End Sub

#Region "コピー行数指定"

    ''' <summary>
    ''' Copies only the selected row by setting 行数 to 1.
    ''' </summary>
    Private Sub 行ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 行ToolStripMenuItem.Click

        リスト判定()

        If リスト表示 = False Then

            Return

        End If

        行数 = 1
        コピー行数指定()

    End Sub

    ''' <summary>
    ''' 行数 is read after the コピー行数指定 dialog closes, and コピー行数指定 returns at once when it is 0.
    ''' </summary>
    Private Sub 行数指定ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 行数指定ToolStripMenuItem.Click
        リスト判定()

        If リスト表示 = False Then

            Return

        End If

        Dim Form39 As New コピー行数指定
        Form39.ShowDialog(Me)
        Form39.Dispose()

        コピー行数指定()

    End Sub

    ''' <summary>
    ''' Copies up to 行数 rows, starting at the selection, to the clipboard as text. On each pass it
    ''' selects the next row and reads SelectedItems(0) again, and at the end it puts the original
    ''' selection back.
    ''' </summary>
    Sub コピー行数指定()

        If 行数 = 0 Then

            Return

        End If

        Dim I, COUNT_ As Integer

        Dim lvi = New ListViewItem
        Dim ST2, ST4, ST5, ST6, ST7, STR1 As String

        ST2 = ""
        ST4 = ""
        ST5 = ""
        ST6 = ""
        ST7 = ""
        STR1 = ""
        COUNT_ = list.SelectedItems(0).Index

        For I = 0 To 行数 - 1

            Dim COUNT1 As Integer = list.SelectedItems(0).Index
            lvi = list.SelectedItems(0)
            ' Each row becomes the address padded to 4 digits, " :", a tab, then bytes, mnemonic,
            ' operand, "; " and the comment, ending in CRLF. Bytes shorter than 8 characters and
            ' operands shorter than 9 get a second tab, so later columns line up on tab stops.
            ST2 = lvi.SubItems(0).Text.PadLeft(4, "0"c) & " :" & vbTab
            If lvi.SubItems(1).Text.Length >= 8 Then
                ST4 = lvi.SubItems(1).Text & vbTab
            Else
                ST4 = lvi.SubItems(1).Text & vbTab & vbTab
            End If
            ST5 = lvi.SubItems(2).Text & vbTab

            If lvi.SubItems(3).Text.Length >= 9 Then
                ST6 = lvi.SubItems(3).Text & vbTab
            Else
                ST6 = lvi.SubItems(3).Text & vbTab & vbTab
            End If
            ST7 = "; " & lvi.SubItems(4).Text & vbCrLf

            STR1 = STR1 & ST2 & ST4 & ST5 & ST6 & ST7

            ' Stops after the last row, so asking for more rows than remain copies only those left
            ' and never selects past the end.
            If list.Items.Count - 2 < COUNT1 Then
                Exit For
            End If
            list.Items(COUNT1 + 1).Selected = True
            list.Select()

        Next I

        Clipboard.SetText(STR1)
        STR1 = ""
        ' Selecting the starting row again hides the walk done above.
        list.Items(COUNT_).Selected = True
        list.Select()

    End Sub

#End Region

    ''' <summary>
    ''' Copies every row of the current tab's list in the same format as コピー行数指定, whatever is
    ''' selected. An empty list returns early, since Clipboard.SetText rejects an empty string.
    ''' </summary>
    Private Sub 選択リストコピーToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 選択リストコピーToolStripMenuItem.Click

        list = リスト(TabControl1.SelectedIndex)

        If list.Items.Count = 0 Then

            Return

        End If

        Dim ST2, ST4, ST5, ST6, ST7, ST8, STR1 As String

        ST2 = ""
        ST4 = ""
        ST5 = ""
        ST6 = ""
        ST7 = ""
        ST8 = ""
        STR1 = ""


        For Each Item As ListViewItem In list.Items

            ST2 = Item.SubItems(0).Text.PadLeft(4, "0"c) & " :" & vbTab
            If Item.SubItems(1).Text.Length >= 8 Then
                ST4 = Item.SubItems(1).Text & vbTab
            Else
                ST4 = Item.SubItems(1).Text & vbTab & vbTab
            End If
            ST5 = Item.SubItems(2).Text & vbTab

            If Item.SubItems(3).Text.Length >= 9 Then
                ST6 = Item.SubItems(3).Text & vbTab
            Else
                ST6 = Item.SubItems(3).Text & vbTab & vbTab
            End If
            ST7 = "; " & Item.SubItems(4).Text & vbCrLf

            STR1 = STR1 & ST2 & ST4 & ST5 & ST6 & ST7

        Next

        Clipboard.SetText(STR1)
        STR1 = ""

    End Sub

    ''' <summary>
    ''' Any exception from オペコード詳細 is caught and shown as a generic error message, so a failure ends
    ''' the command instead of propagating.
    ''' </summary>
    Private Sub ニーモニック詳細ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ニーモニック詳細ToolStripMenuItem.Click

        Try

            オペコード詳細()

        Catch ex As Exception

            MsgBox("エラーが発生したため現在の作業を中止します。", MsgBoxStyle.Critical, "エラー")

        End Try

    End Sub


End Class
