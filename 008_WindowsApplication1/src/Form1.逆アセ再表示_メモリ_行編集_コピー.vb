' Menu handlers for the list on the selected tab. They scan rows for 16-bit operands that fall
' inside the list's address range, turn 1–3 bytes at the selected row into "DB" rows and
' redisassemble what follows, record marked addresses in two memories per tab, insert and delete
' rows, and copy rows to the clipboard as tab-aligned text. Most handlers call リスト判定 first, act
' only when リスト表示 is True, and then work through list. Per-tab start address, ROM address and
' length come from arrays indexed by TabControl1.SelectedIndex, and a row address maps to a ROM
' offset as ROM + (address − start). Redisassembly shares 開始アドレス, ROMアドレス, 次アドレス and 行数 with other
' routines and dialogs, so these must hold the right values before the calls that read them.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'データアドレスを検索
    Private Sub 選択リストデータアドレスを検索ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' W_ADD_I holds the 16-bit address parsed from a row's operand text, and AFE_FLAG records
        ' whether at least one such address fell inside the list range.
        Dim W_ADD_I As Integer
        Dim AFE_FLAG As Boolean

        リスト判定()
        If リスト表示 = True Then
            ' リスト数 receives the list's ROM address and 開始リスト数 its start address; with レングス they
            ' define the window [start, start + length) that operands are matched against.
            Dim リスト数 As Integer = ROMアドレス_リスト別(TabControl1.SelectedIndex)
            Dim 開始リスト数 As Integer = 開始アドレス_リスト別(TabControl1.SelectedIndex)
            Dim レングス As Integer = レングス_リスト別(TabControl1.SelectedIndex)

            AFE_FLAG = False

            Dim スキップコード As String
            Dim 一桁目 As Integer, 二桁目 As Integer, 行数 As Integer

            ' W_ADD grows by one slot per hit through ReDim Preserve, so it always carries one
            ' empty spare slot at the end, which is trimmed after the loop; WC counts the hits.
            Dim W_ADD(0) As String
            Dim WC As Integer = 0

            検索毎クリア()

            For Each item As ListViewItem In list.Items
                ' A row is skipped unless its byte column has at least five characters, as in "AA
                ' BB", because the second byte is read at index 3.
                If item.SubItems(1).Text.Length >= 5 Then
                    一桁目 = Convert.ToInt32(item.SubItems(1).Text.Substring(0, 2), 16)
                    二桁目 = Convert.ToInt32(item.SubItems(1).Text.Substring(3, 2), 16)

                    Dim FlagNo As Integer = 0
                    ' FlagNo picks where the four hex digits of the operand address start in
                    ' column 3: for 1 and 3 they start at index 5, for 2 at index 4, and 0 ignores
                    ' the row. The second byte is checked only when the first byte is &HDD, &HFD
                    ' or &HED.
                    Select Case 一桁目
                        Case &H1, &H11, &H21, &H2A, &H31
                            FlagNo = 1
                        Case &H3A
                            FlagNo = 2
                        Case &HDD, &HFD
                            Select Case 二桁目
                                Case &H21, &H2A
                                    FlagNo = 3
                            End Select
                        Case &HED
                            Select Case 二桁目
                                Case &H4B, &H5B, &H7B
                                    FlagNo = 3
                            End Select
                    End Select

                    If FlagNo <> 0 Then
                        スキップコード = item.SubItems(0).Text
                        If FlagNo = 1 Then
                            W_ADD_I = Convert.ToInt32(item.SubItems(3).Text.Substring(5, 4), 16)
                        ElseIf FlagNo = 2 Then
                            W_ADD_I = Convert.ToInt32(item.SubItems(3).Text.Substring(4, 4), 16)
                        ElseIf FlagNo = 3 Then
                            W_ADD_I = Convert.ToInt32(item.SubItems(3).Text.Substring(5, 4), 16)
                        End If
                        ' Worked example: start &H4000, length &H2000, ROM &H10 and operand
                        ' &H4123. The operand is in range, so 行数 = &H4123 − &H4000 + &H10 = &H133
                        ' and the entry is "000133-$" & row address & "(4123)".
                        If W_ADD_I >= 開始リスト数 AndAlso W_ADD_I < (開始リスト数 + レングス) Then
                            AFE_FLAG = True
                            行数 = W_ADD_I - 開始リスト数 + リスト数
                            ' The six-digit zero-padded hex prefix makes Array.Sort's string order
                            ' match ROM-offset order, since Hex always yields uppercase digits.
                            Dim warustemp As String = Hex(行数).PadLeft(6, "0"c) & "-$" & スキップコード & "(" & Hex(W_ADD_I).PadLeft(4, "0"c) & ")"
                            W_ADD(WC) = warustemp
                            WC += 1
                            ReDim Preserve W_ADD(WC)
                        End If
                    End If
                End If
            Next

            ' Reducing WC by one drops the spare slot left by the last ReDim. This branch runs
            ' only after at least one hit, so WC is 0 or more afterwards.
            If AFE_FLAG = True Then
                WC -= 1
                ReDim Preserve W_ADD(WC)
                Array.Sort(W_ADD)
                For GG As Integer = 0 To WC
                    ' Index 7 skips the six-digit prefix and the "-". With a four-character row
                    ' address the 11 characters are "$xxxx(yyyy)", and the prefix becomes the
                    ' first column.
                    Dim warudata As String = W_ADD(GG).Substring(7, 11)
                    Dim warudata2 As String = W_ADD(GG).Substring(0, 6)
                    Dim warudata3() As String = {warudata2, warudata}
                    ListView_ROMアドレス検索.Items.Add(New ListViewItem(warudata3))
                Next

                検索ボタン()

            Else
                ' With no hit, the result list stays as 検索毎クリア left it and only this message
                ' appears.
                MsgBox("データアドレスはありません。", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DATA検索")
                Exit Sub
            End If

        End If
    End Sub

    '上書きアセ (１バイト)
    Private Sub ToolStripMenuItem_再逆アセ1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The argument is the number of bytes at the selected row that 逆アセ再表示 turns into "DB"
        ' rows.
        Call 逆アセ再表示(1)
    End Sub

    '上書きアセ (2バイト)
    Private Sub ToolStripMenuItem_再逆アセ2_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Call 逆アセ再表示(2)
    End Sub

    '上書きアセ (3バイト)
    Private Sub ToolStripMenuItem_再逆アセ3_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Call 逆アセ再表示(3)
    End Sub

    '上書き逆アセ
    Sub 逆アセ再表示(ByVal data As Integer)
        リスト判定()
        If リスト表示 = True Then
            ' The method turns data (1–3) bytes at the selected row into "DB" rows, discards every
            ' row from the selection to the end, and restarts disassembly just after those bytes
            ' up to the end of the list range.
            Dim item As New ListViewItem()
            item = list.SelectedItems(0)
            Dim ascii2 As Integer = Convert.ToInt32(item.Text, 16)
            Dim Slasar As String = item.SubItems(1).Text
            Dim リスト開始アドレス As Integer = 開始アドレス_リスト別(TabControl1.SelectedIndex)  '開始アドレス取得
            Dim ルートアドレス As Integer = ROMアドレス_リスト別(TabControl1.SelectedIndex)  'ROMアドレス取得
            Dim レングス As Integer = レングス_リスト別(TabControl1.SelectedIndex)  'レングス取得
            ' asx is the ROM offset of the selected row and asl the number of bytes from that row
            ' to the end of the range. Example: start &H8000, ROM &H200, length &H1000 and
            ' selected row &H8010 give asx = &H210 and asl = &HFF0.
            Dim asx As Integer = ルートアドレス + (ascii2 - リスト開始アドレス)
            Dim asl As Integer = レングス - (ascii2 - リスト開始アドレス)

            Dim ind As Integer
            ind = list.SelectedItems(0).Index
            Dim su As Integer = list.Items.Count - ind
            Dim holder(2) As String

            ProgressBar1.Value = 0
            ProgressBar1.Minimum = 0
            ProgressBar1.Maximum = su
            Application.DoEvents()

            list.BeginUpdate()
            ' Removing at the same index ind each pass makes later rows shift up, so su passes
            ' clear rows ind through the last. For example, 10 rows with ind 6 give su = 4, which
            ' removes rows 6–9.
            For ix As Integer = 0 To su - 1
                list.Items.RemoveAt(ind)
                ProgressBar1.Step = 1
                ProgressBar1.PerformStep()
            Next
            ProgressBar1.Value = 0
            list.EndUpdate()

            ' The byte column is read as two-digit bytes one character apart, at indices 0, 3 and
            ' 6, so data = 3 needs at least eight characters there. Slasar was captured before the
            ' rows were removed.
            If data = 3 Then
                holder(0) = Slasar.Substring(0, 2)
                holder(1) = Slasar.Substring(3, 2)
                holder(2) = Slasar.Substring(6, 2)
                For i As Integer = 0 To 2
                    Dim data3() As String = {Hex(ascii2 + i).PadLeft(4, "0"c), holder(i), "DB", "", ""}
                    Dim item3 As New ListViewItem(data3)
                    list.Items.Insert(ind + i, item3)
                Next
            ElseIf data = 2 Then
                holder(0) = Slasar.Substring(0, 2)
                holder(1) = Slasar.Substring(3, 2)
                For i As Integer = 0 To 1
                    Dim data2() As String = {Hex(ascii2 + i).PadLeft(4, "0"c), holder(i), "DB", "", ""}
                    Dim item2 As New ListViewItem(data2)
                    list.Items.Insert(ind + i, item2)
                Next
            ElseIf data = 1 Then
                Dim data1() As String = {Hex(ascii2).PadLeft(4, "0"c), item.SubItems(1).Text.Substring(0, 2), "DB", "", ""}
                Dim item1 As New ListViewItem(data1)
                list.Items.Insert(ind, item1)
            End If

            開始アドレス = ascii2 + data
            ' 開始アドレス and ROMアドレス both move past the DB bytes. With the example above and data 2
            ' they become &H8012 and &H212, and 逆アセ開始 gets asl − 1 = &HFEF and the range's last
            ' ROM offset, &H210 + &HFF0 − 1 = &H11FF.
            ROMアドレス = asx + data
            逆アセ開始(asl - 1, asx + asl - 1)
            list.Items(ind).Selected = True
            list.Select()
            ' Scrolling to the last row first and then back to ind leaves the selected row at the
            ' top of the view rather than the bottom.
            list.EnsureVisible(list.Items.Count - 1)
            list.EnsureVisible(ind)
        End If
    End Sub

    '部分再アセ (１バイト)
    Private Sub TSMenu_部分_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_再逆アセ1.Click
        逆アセ再部分表示(1)
    End Sub

    '部分再アセ (2バイト)
    Private Sub TSMenu_部分_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_再逆アセ2.Click
        逆アセ再部分表示(2)
    End Sub

    '部分再アセ (3バイト)
    Private Sub TSMenu_部分_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_再逆アセ3.Click
        逆アセ再部分表示(3)
    End Sub

    Public Sub 逆アセ再部分表示(ByVal data As Integer)
        Dim x As String
        Dim y As String
        Dim END_adr As Integer
        Dim att As Integer

        ' OFF_SET and 初期 are set before the 再逆アセ dialog opens. After it closes, 行数 gives the
        ' number of rows to replace, and zero ends the method with no change.
        OFF_SET = data
        リスト判定()

        If リスト表示 = True Then
            初期 = True
            Dim f3 As New 再逆アセ
            f3.ShowDialog(Me)
            If 行数 <> 0 Then
                Dim item As New ListViewItem()
                item = list.SelectedItems(0)
                x = item.Text
                ' x and y are read before any rows are removed, because the DB rows are rebuilt
                ' from the first replaced row's address and byte text.
                y = item.SubItems(1).Text   'OPコード取得
                Dim ascii2 As Integer = Convert.ToInt32(x, 16)  'アドレスHEX変換
                Dim st_ad As Integer = 開始アドレス_リスト別(TabControl1.SelectedIndex) 'アドレスを配列から取得
                Dim roo_ad As Integer = ROMアドレス_リスト別(TabControl1.SelectedIndex)  'ROMアドレス取得

                ' att is the inclusive byte count from S_BADD_I to E_BADD_I; for example, &H100 to
                ' &H105 gives 6.
                att = E_BADD_I - S_BADD_I + 1
                Dim ind As Integer = list.SelectedItems(0).Index
                ' Removing at ind 行数 times deletes that many rows, starting at the selection.
                For X2 As Integer = 0 To 行数 - 1
                    list.Items.RemoveAt(ind)
                Next

                If data = 3 Then
                    Dim holder(2) As String
                    holder(0) = y.Substring(0, 2)
                    holder(1) = y.Substring(3, 2)
                    holder(2) = y.Substring(6, 2)
                    For i As Integer = 0 To 2
                        Dim data3() As String = {Hex(ascii2 + i).PadLeft(4, "0"c), holder(i), "DB", "", ""}
                        Dim item3 As New ListViewItem(data3)
                        list.Items.Insert(ind + i, item3)
                    Next
                ElseIf data = 2 Then
                    Dim holder(1) As String
                    holder(0) = y.Substring(0, 2)
                    holder(1) = y.Substring(3, 2)
                    For i As Integer = 0 To 1
                        Dim data2() As String = {Hex(ascii2 + i).PadLeft(4, "0"c), holder(i), "DB", "", ""}
                        Dim item2 As New ListViewItem(data2)
                        list.Items.Insert(ind + i, item2)
                    Next
                ElseIf data = 1 Then
                    Dim data1() As String = {Hex(ascii2).PadLeft(4, "0"c), item.SubItems(1).Text.Substring(0, 2), "DB", "", ""}
                    Dim item1 As New ListViewItem(data1)
                    list.Items.Insert(ind, item1)
                End If

                ' The selected row's ROM offset plus data is the first byte after the DB rows, and
                ' END_adr lies att bytes beyond it. With offset &H210, data 1 and att 6, the
                ' decoding covers &H211 up to, but not including, &H217.
                ROMアドレス = roo_ad + (ascii2 - st_ad) + data
                開始アドレス = ascii2 + data    '開始アドレス表示
                END_adr = ROMアドレス + att
                list.BeginUpdate()
                ProgressBar1.Value = 0
                ProgressBar1.Minimum = 0
                ProgressBar1.Maximum = att - 1
                Application.DoEvents()
                Dim i0 As Integer = 0
                ' Do…Loop While runs at least once. Each pass calls 逆アセ内部処理 for the current
                ' ROMアドレス, and 部分再アセ表示 then inserts a row after the DB rows and earlier rows
                ' (index ind + data + i0) and advances by 次アドレス. The loop stops once ROMアドレス
                ' reaches END_adr, and the bar steps by the bytes consumed.
                Do
                    逆アセ内部処理(ROMアドレス, END_adr)
                    部分再アセ表示(ind + data + i0)
                    ProgressBar1.Step = 次アドレス
                    ProgressBar1.PerformStep()
                    Application.DoEvents()
                    i0 += 1
                Loop While ROMアドレス <= END_adr - 1
                ProgressBar1.Value = 0
                list.EndUpdate()
                list.Items(ind).Selected = True
                list.Select()
                list.EnsureVisible(list.Items.Count - 1)
                list.EnsureVisible(ind)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Inserts one row at index data, built from 開始アドレス and the current ST1–ST4 values, then
    ''' advances both the list and ROM addresses by 次アドレス.
    ''' </summary>
    Public Sub 部分再アセ表示(ByVal data As Integer)
        Dim A_ADDRESS() As String = {Hex(開始アドレス).PadLeft(4, "0"c), ST1, ST2, ST3, ST4}
        Dim itema As New ListViewItem(A_ADDRESS)
        list.Items.Insert(data, itema)
        ' ArDataPCE is read at ROMアドレス before the advance below, so the test looks at the first
        ' byte of the row just inserted; rows starting with &HC9 are drawn blue.
        If ArDataPCE(ROMアドレス) = &HC9 Then
            list.Items(data).ForeColor = Color.Blue
        End If
        ROMアドレス += 次アドレス
        開始アドレス += 次アドレス
    End Sub

    'M1
    Private Sub ToolStripMenuItem_M1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_M1.Click
        ' Records the selected row's address in memory M1 of the current tab. It shows the address
        ' in the marking text box, appends it to that tab's M_ADDn1 table with "----" in the
        ' second column, and checks the M1 radio button. Indices 0–2 pick lists 1–3, and any other
        ' index picks list 4.
        Dim item As New ListViewItem()
        If TabControl1.SelectedIndex = 0 Then
            If ListView_リスト1_アセンブラ表示.SelectedItems.Count = 0 Then Exit Sub
            item = ListView_リスト1_アセンブラ表示.SelectedItems(0)
            TextBox_リスト1_マーキング1.Text = item.Text
            M_ADD11(M_C11, 0) = item.Text
            M_ADD11(M_C11, 1) = "----"
            RadioButton_リスト1_マーキング1.Checked = True
            M_C11 += 1
            ' When the counter reaches 100 the table restarts: slot 0 gets the address just marked
            ' and the counter becomes 1, so writes stay within slots 0–99 and the newest mark
            ' survives.
            If M_C11 = 100 Then
                MsgBox("「リスト1」の「メモリー(M1)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                M_ADD11(0, 0) = TextBox_リスト1_マーキング1.Text
                M_C11 = 1
            End If
        ElseIf TabControl1.SelectedIndex = 1 Then
            If ListView_リスト2_アセンブラ表示.SelectedItems.Count = 0 Then Exit Sub
            item = ListView_リスト2_アセンブラ表示.SelectedItems(0)
            TextBox_リスト2_マーキング1.Text = item.Text
            M_ADD21(M_C21, 0) = item.Text
            M_ADD21(M_C21, 1) = "----"
            RadioButton_リスト2_マーキング1.Checked = True
            M_C21 += 1
            If M_C21 = 100 Then
                MsgBox("「リスト2」の「メモリー(M1)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                M_ADD21(0, 0) = TextBox_リスト2_マーキング1.Text
                M_C21 = 1
            End If
        ElseIf TabControl1.SelectedIndex = 2 Then
            If ListView_リスト3_アセンブラ表示.SelectedItems.Count = 0 Then Exit Sub
            item = ListView_リスト3_アセンブラ表示.SelectedItems(0)
            TextBox_リスト3_マーキング1.Text = item.Text
            M_ADD31(M_C31, 0) = item.Text
            M_ADD31(M_C31, 1) = "----"
            RadioButton_リスト3_マーキング1.Checked = True
            M_C31 += 1
            If M_C31 = 100 Then
                MsgBox("「リスト3」の「メモリー(M1)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                M_ADD31(0, 0) = TextBox_リスト3_マーキング1.Text
                M_C31 = 1
            End If
        Else
            If ListView_リスト4_アセンブラ表示.SelectedItems.Count = 0 Then Exit Sub
            item = ListView_リスト4_アセンブラ表示.SelectedItems(0)
            TextBox_リスト4_マーキング1.Text = item.Text
            M_ADD41(M_C41, 0) = item.Text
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

    'M2
    Private Sub ToolStripMenuItem_M2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_M2.Click
        ' Works like M1 but on the second memory of each tab, using M_ADDn2, M_Cn2 and the マーキング2
        ' controls, with the same restart at 100.
        Dim item As New ListViewItem()
        If TabControl1.SelectedIndex = 0 Then
            If ListView_リスト1_アセンブラ表示.SelectedItems.Count = 0 Then Exit Sub
            item = ListView_リスト1_アセンブラ表示.SelectedItems(0)
            TextBox_リスト1_マーキング2.Text = item.Text
            M_ADD12(M_C12, 0) = item.Text
            M_ADD12(M_C12, 1) = "----"
            RadioButton_リスト1_マーキング2.Checked = True
            M_C12 += 1
            If M_C12 = 100 Then
                MsgBox("「リスト1」の「メモリー(M2)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                M_ADD12(0, 0) = TextBox_リスト1_マーキング2.Text
                M_C12 = 1
            End If
        ElseIf TabControl1.SelectedIndex = 1 Then
            If ListView_リスト2_アセンブラ表示.SelectedItems.Count = 0 Then Exit Sub
            item = ListView_リスト2_アセンブラ表示.SelectedItems(0)
            TextBox_リスト2_マーキング2.Text = item.Text
            M_ADD22(M_C22, 0) = item.Text
            M_ADD22(M_C22, 1) = "----"
            RadioButton_リスト2_マーキング2.Checked = True
            M_C22 += 1
            If M_C22 = 100 Then
                MsgBox("「リスト2」の「メモリー(M2)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                M_ADD22(0, 0) = TextBox_リスト2_マーキング2.Text
                M_C22 = 1
            End If
        ElseIf TabControl1.SelectedIndex = 2 Then
            If ListView_リスト3_アセンブラ表示.SelectedItems.Count = 0 Then Exit Sub
            item = ListView_リスト3_アセンブラ表示.SelectedItems(0)
            TextBox_リスト3_マーキング2.Text = item.Text
            M_ADD32(M_C32, 0) = item.Text
            M_ADD32(M_C32, 1) = "----"
            RadioButton_リスト3_マーキング2.Checked = True
            M_C32 += 1
            If M_C32 = 100 Then
                MsgBox("「リスト3」の「メモリー(M2)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                M_ADD32(0, 0) = TextBox_リスト3_マーキング2.Text
                M_C32 = 1
            End If
        Else
            If ListView_リスト4_アセンブラ表示.SelectedItems.Count = 0 Then Exit Sub
            item = ListView_リスト4_アセンブラ表示.SelectedItems(0)
            TextBox_リスト4_マーキング2.Text = item.Text
            M_ADD42(M_C42, 0) = item.Text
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

    'メモリを切り替えるM1
    Private Sub メモリを切り替えるM1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_M1M2.Click
        ' The colon keeps Exit Sub inside the single-line If, so a checked M1 switches to M2 and
        ' any other state switches to M1.
        If TabControl1.SelectedIndex = 0 Then
            If RadioButton_リスト1_マーキング1.Checked = True Then RadioButton_リスト1_マーキング2.Checked = True : Exit Sub
            RadioButton_リスト1_マーキング1.Checked = True
        ElseIf TabControl1.SelectedIndex = 1 Then
            If RadioButton_リスト2_マーキング1.Checked = True Then RadioButton_リスト2_マーキング2.Checked = True : Exit Sub
            RadioButton_リスト2_マーキング1.Checked = True
        ElseIf TabControl1.SelectedIndex = 2 Then
            If RadioButton_リスト3_マーキング1.Checked = True Then RadioButton_リスト3_マーキング2.Checked = True : Exit Sub
            RadioButton_リスト3_マーキング1.Checked = True
        Else
            If RadioButton_リスト4_マーキング1.Checked = True Then RadioButton_リスト4_マーキング2.Checked = True : Exit Sub
            RadioButton_リスト4_マーキング1.Checked = True
        End If
    End Sub

    '行追加
    Private Sub ToolStripMenuItem_行挿入_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_行挿入.Click
        リスト判定()
        If リスト表示 = True Then
            ' The 行編集 dialog opens modally over this form, and this handler reads no result from
            ' it.
            Dim f3 As New 行編集
            f3.ShowDialog(Me)
        End If
    End Sub

    '行削除
    Private Sub 行削除ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 行削除ToolStripMenuItem.Click

        リスト判定()

        If リスト表示 = True Then
            Dim ff As String
            Dim item As New ListViewItem()
            item = list.SelectedItems(0)
            ff = item.Text
            ' The prompt names the row by its address text, and only Yes removes it.
            If MsgBox("「" & ff & "」を削除しますか？", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "行削除") = MsgBoxResult.Yes Then
                Dim ind As Integer
                ind = list.SelectedItems(0).Index
                list.Items.RemoveAt(ind)
                ' After removal, if ind > Count − 1 the previous row (if any) is selected; otherwise
                ' the row that moved up into ind is selected. E.g. 5 rows, delete index 3 → 4 left,
                ' index 3 selected.
                If list.Items.Count - 1 < ind Then
                    If ind > 0 Then list.Items(ind - 1).Selected = True
                Else
                    list.Items(ind).Selected = True
                End If
                list.Select()

            End If
        End If
    End Sub

    'コピー1行
    Private Sub 行ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 行ToolStripMenuItem.Click
        リスト判定()

        ' Copying one line is the shared copy routine run with 行数 = 1.
        If リスト表示 = True Then
            行数 = 1
            コピー行数指定()
        End If
    End Sub

    '行指定コピー
    Private Sub 行数指定ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 行数指定ToolStripMenuItem.Click
        リスト判定()

        If リスト表示 = True Then
            ' The value 行数 holds after the modal dialog closes decides how many rows コピー行数指定
            ' copies.
            Dim f3 As New コピー行数指定
            f3.ShowDialog(Me)
            コピー行数指定()
        End If
    End Sub

    'コピー
    Sub コピー行数指定()
        Dim xx As String
        Dim yy As String
        Dim cc As String
        Dim nn As String
        Dim mm As String
        Dim R_LINE As String
        Dim item As New ListViewItem()
        Dim ind2_T As String = ""
        Dim ind As Integer

        ' Copies up to 行数 rows starting at the selection, moving the selection down one row per
        ' pass, and then restores the original selection. A 行数 of zero copies nothing and leaves
        ' the clipboard untouched.
        If 行数 = 0 Then Exit Sub
        ind = list.SelectedItems(0).Index
        For ix As Integer = 0 To 行数 - 1
            Dim xx2 As Integer
            xx2 = list.SelectedItems(0).Index
            item = list.SelectedItems(0)
            ' Each row becomes "address :<tab>bytes<tab>mnemonic<tab>operand<tab>;
            ' comment<CR><LF>". Byte and operand fields shorter than eight characters get a second
            ' tab so later columns line up; for example, "AA BB" (5 characters) is followed by two
            ' tabs.
            xx = item.SubItems(0).Text.PadLeft(4, "0"c) & " :" & ControlChars.Tab
            If item.SubItems(1).Text.Length >= 8 Then
                yy = item.SubItems(1).Text & ControlChars.Tab
            Else
                yy = item.SubItems(1).Text & ControlChars.Tab & ControlChars.Tab
            End If
            cc = item.SubItems(2).Text & ControlChars.Tab
            If item.SubItems(3).Text.Length >= 8 Then
                nn = item.SubItems(3).Text & ControlChars.Tab
            Else
                nn = item.SubItems(3).Text & ControlChars.Tab & ControlChars.Tab
            End If
            mm = "; " & item.SubItems(4).Text & ControlChars.CrLf
            R_LINE = xx & yy & cc & nn & mm
            ind2_T &= R_LINE

            ' At the last row (xx2 = Count − 1) the loop ends early, so asking for more rows than
            ' remain copies only to the end of the list.
            If list.Items.Count - 2 < xx2 Then Exit For
            list.Items(xx2 + 1).Selected = True
            list.Select()
        Next

        Clipboard.SetText(ind2_T)
        ind2_T = ""
        list.Items(ind).Selected = True
        list.Select()
    End Sub

    'コピー全部
    Private Sub 選択リストコピーToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 選択リストコピーToolStripMenuItem.Click
        Dim xx As String
        Dim yy As String
        Dim cc As String
        Dim nn As String
        Dim mm As String
        Dim R_LINE As String

        リスト判定()

        If リスト表示 = True Then
            ' Copies every row of the list, whatever the selection, in the same tab-aligned line
            ' format that コピー行数指定 builds.
            xx = ""
            yy = ""
            cc = ""
            nn = ""
            mm = ""
            R_LINE = ""
            For Each item As ListViewItem In list.Items
                xx = item.SubItems(0).Text.PadLeft(4, "0"c) & " :" & ControlChars.Tab
                If item.SubItems(1).Text.Length >= 8 Then
                    yy = item.SubItems(1).Text & ControlChars.Tab
                Else
                    yy = item.SubItems(1).Text & ControlChars.Tab & ControlChars.Tab
                End If

                cc = item.SubItems(2).Text & ControlChars.Tab
                If item.SubItems(3).Text.Length >= 8 Then
                    nn = item.SubItems(3).Text & ControlChars.Tab
                Else
                    nn = item.SubItems(3).Text & ControlChars.Tab & ControlChars.Tab
                End If

                mm = "; " & item.SubItems(4).Text & ControlChars.CrLf
                R_LINE = R_LINE & xx & yy & cc & nn & mm
            Next

            Clipboard.SetText(R_LINE)
            R_LINE = ""
        End If
    End Sub

    'ニーモニック詳細
    Private Sub ニーモニック詳細ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ニーモニック詳細ToolStripMenuItem.Click
        ' Any exception from オペコード詳細 is caught and reported with one generic message, and the
        ' current operation is abandoned.
        Try
            オペコード詳細()
        Catch ex As Exception
            MsgBox("エラーが発生したため現在の作業を中止します。", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "エラー")
        End Try
    End Sub
End Class
