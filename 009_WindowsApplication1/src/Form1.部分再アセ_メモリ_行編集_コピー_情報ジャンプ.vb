' Re-disassembles part of the listing on the current tab, records marker addresses, inserts,
' deletes and copies listing rows, and jumps from the vector link labels. Most handlers first call
' リスト判定, which sets the shared `list` to the current tab's ListView and clears リスト表示 when that
' list is empty. They then work only on `list`. The re-disassembly path takes 逆アセ再部分表示, then
' 逆アセ内部処理, then 部分再アセ表示 in a loop, and the shared ROMアドレス, 開始アドレス and 次アドレス carry the position
' from one call to the next.
Imports System.Drawing.Imaging
Imports System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns the first `data` bytes of the selected row (1 to 3) into single-byte DB rows and
    ''' disassembles again from the byte after them. 行数 rows starting at the selection are replaced.
    ''' ND = "Normal" first shows the 再逆アセ dialog, and the method does nothing if 行数 is 0 after it.
    ''' </summary>
    Public Sub 逆アセ再部分表示(ByVal data As Integer, ByVal ND As String)

        Dim m2 As Integer 'ROM開始アドレス

        OFF_SET = data

        リスト判定()
        If リスト表示 = False Then
            Exit Sub
        End If

        初期 = True

        Dim start As String
        Dim d, i, j, n, idx As Integer
        Dim start2 As String
        Dim start_b, end_10, o As Integer
        Dim item As ListViewItem

        If ND = "Normal" Then
            Dim fop As New 再逆アセ
            fop.ShowDialog(Me)
            fop.Dispose()
        End If

        If 行数 = 0 Then
            Exit Sub
        End If

        '開始アドレス指定
        item = New ListViewItem
        item = list.SelectedItems.Item(0)
        start = item.Text
        start2 = item.SubItems(1).Text
        ' The first column holds the address as hex text, for example "8005" gives &H8005. j and
        ' m2 are the list's start address and the ROM offset it maps to, used below to turn a
        ' listing address into a ROM index.
        start_b = Convert.ToInt32(start, 16)
        j = 開始アドレス_リスト別(TabControl1.SelectedIndex)
        m2 = ROMアドレス_リスト別(TabControl1.SelectedIndex)

        '全体量Byte計算
        d = E_BADD_I - S_BADD_I + 1

        o = list.SelectedItems.Item(0).Index

        '選択行の削除
        For n = 0 To 行数 - 1
            ' Each RemoveAt shifts the following rows up, so removing at the same index o
            ' repeatedly deletes 行数 consecutive rows.
            list.Items.RemoveAt(o)
        Next n

        If data = 3 Then
            Dim f(2) As String

            ' The byte column is two-digit hex pairs separated by one character, for example "A9
            ' 10 20", so the pairs start at offsets 0, 3 and 6.
            f(0) = start2.Substring(0, 2)
            f(1) = start2.Substring(3, 2)
            f(2) = start2.Substring(6, 2)

            For i = 0 To 2
                Dim strArray(4) As String
                ' Each DB row gets its own address, for example start &H8005 with i = 1 gives
                ' "8006".
                strArray(0) = Hex(start_b + i).PadLeft(4, "0")
                strArray(1) = f(i)
                strArray(2) = "DB"
                strArray(3) = ""
                strArray(4) = ""
                Dim item_ns As New ListViewItem(strArray)
                list.Items.Insert(o + i, item_ns)
            Next
        ElseIf data = 2 Then
            Dim f(1) As String

            f(0) = start2.Substring(0, 2)
            f(1) = start2.Substring(3, 2)

            For i = 0 To 1
                Dim strArray(4) As String
                strArray(0) = Hex(start_b + i).PadLeft(4, "0")
                strArray(1) = f(i)
                strArray(2) = "DB"
                strArray(3) = ""
                strArray(4) = ""
                Dim item_ns As New ListViewItem(strArray)
                list.Items.Insert(o + i, item_ns)
            Next
        ElseIf data = 1 Then
            Dim strArray(4) As String
            strArray(0) = Hex(start_b).PadLeft(4, "0")
            strArray(1) = item.SubItems(1).Text.Substring(0, 2)
            strArray(2) = "DB"
            strArray(3) = ""
            strArray(4) = ""

            Dim item_ns As New ListViewItem(strArray)
            list.Items.Insert(o, item_ns)
        End If

        ' Skips the `data` bytes now shown as DB. For example, j = &H8000, m2 = &H10, start_b =
        ' &H8005 and data = 2 give ROMアドレス &H17 and 開始アドレス &H8007.
        ROMアドレス = m2 + (start_b - j) + data
        開始アドレス = start_b + data
        end_10 = ROMアドレス + d

        ' Redrawing is suspended while rows are inserted one by one and resumed by EndUpdate after
        ' the loop.
        list.BeginUpdate()

        With ProgressBar1
            .Value = 0
            .Minimum = 0
            .Maximum = d - 1
        End With

        ' Lets the reset progress bar repaint before the long loop starts.
        Application.DoEvents()

        idx = 0
        ' Runs at least once. Each pass disassembles one instruction and inserts it after the DB
        ' rows at o + data + idx. The pass also advances ROMアドレス by 次アドレス, until ROMアドレス reaches
        ' end_10.
        Do

            逆アセ内部処理(ROMアドレス, end_10)
            部分再アセ表示(o + data + idx)

            With ProgressBar1
                ' The bar advances by the byte length of the instruction just shown, matching
                ' Maximum = d - 1.
                .Step = 次アドレス
                .PerformStep()
            End With
            Application.DoEvents()

            idx += 1
        Loop Until ROMアドレス > end_10 - 1

        ProgressBar1.Value = 0


        With list
            .EndUpdate()
            .Items.Item(o).Selected = True
            .Select()
            ' Scrolling to the last row and then back to o makes the view stop with row o at its
            ' top rather than its bottom.
            .EnsureVisible(list.Items.Count - 1)
            .EnsureVisible(o)
        End With

    End Sub

    ''' <summary>
    ''' Inserts one disassembled row at index `data` from the shared ST1 to ST4 values and 開始アドレス,
    ''' and then advances both addresses by 次アドレス. The colour test reads ROM_DATA at the row's own
    ''' address, so it must run before that advance.
    ''' </summary>
    Public Sub 部分再アセ表示(ByVal data As Integer)

        'メイン
        Dim strArray(4) As String

        strArray(0) = Hex(開始アドレス).PadLeft(4, "0")
        strArray(1) = ST1
        strArray(2) = ST2
        strArray(3) = ST3
        strArray(4) = ST4
        Dim item_ns As New ListViewItem(strArray)

        list.Items.Insert(data, item_ns)

        '色変え
        If ROM_DATA(ROMアドレス) = &H40 OrElse ROM_DATA(ROMアドレス) = &H60 Then
            list.Items.Item(data).ForeColor = Color.Blue
        End If

        'end
        ROMアドレス += 次アドレス
        開始アドレス += 次アドレス

    End Sub

    'メモリー(M1)
    Private Sub ToolStripMenuItem_M1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_M1.Click
        ' Records the selected row's address as marker 1 for the current tab, in the text box and
        ' in the tab's history array with "----" in the second column, and selects the marker 1
        ' radio button. When the counter reaches 100, the history restarts with the current
        ' address as entry 0 and the counter at 1.
        Dim item As New ListViewItem
        If TabControl1.SelectedIndex = 0 Then
            If ListView_リスト1_アセンブラ表示.Items.Count = 0 Then
                Exit Sub
            End If
            item = ListView_リスト1_アセンブラ表示.SelectedItems.Item(0)
            TextBox_リスト1_マーキング1.Text = item.Text
            M_ADD11(M_C11, 0) = item.Text
            M_ADD11(M_C11, 1) = "----"
            RadioButton_リスト1_マーキング1.Checked = True
            M_C11 += 1
            If M_C11 = 100 Then
                MsgBox("「リスト1」の「メモリー(M1)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                M_ADD11(0, 0) = TextBox_リスト1_マーキング1.Text
                M_C11 = 1
            End If
        ElseIf TabControl1.SelectedIndex = 1 Then
            If ListView_リスト2_アセンブラ表示.Items.Count = 0 Then
                Exit Sub
            End If
            item = ListView_リスト2_アセンブラ表示.SelectedItems.Item(0)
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
            If ListView_リスト3_アセンブラ表示.Items.Count = 0 Then
                Exit Sub
            End If
            item = ListView_リスト3_アセンブラ表示.SelectedItems.Item(0)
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
            ' Any tab index other than 0 to 2 uses the fourth list's controls.
            If ListView_リスト4_アセンブラ表示.Items.Count = 0 Then
                Exit Sub
            End If
            item = ListView_リスト4_アセンブラ表示.SelectedItems.Item(0)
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

    'Sub メモリー(M2)
    Private Sub ToolStripMenuItem_M2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_M2.Click
        ' Same as the marker 1 handler, but for marker 2, with its own per-tab text boxes, history
        ' arrays and counters that also restart at 100.
        Dim item As New ListViewItem
        If TabControl1.SelectedIndex = 0 Then
            If ListView_リスト1_アセンブラ表示.Items.Count = 0 Then
                Exit Sub
            End If
            item = ListView_リスト1_アセンブラ表示.SelectedItems.Item(0)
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
            If ListView_リスト2_アセンブラ表示.Items.Count = 0 Then
                Exit Sub
            End If
            item = ListView_リスト2_アセンブラ表示.SelectedItems.Item(0)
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
            If ListView_リスト3_アセンブラ表示.Items.Count = 0 Then
                Exit Sub
            End If
            item = ListView_リスト3_アセンブラ表示.SelectedItems.Item(0)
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
            If ListView_リスト4_アセンブラ表示.Items.Count = 0 Then
                Exit Sub
            End If
            item = ListView_リスト4_アセンブラ表示.SelectedItems.Item(0)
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

    'Sub メモリー切替
    Private Sub メモリを切り替えるM1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_M1M2.Click
        ' Switches the current tab's active marker between 1 and 2 by checking the radio button
        ' that is not checked.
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

    'Sub 行挿入_Click
    Private Sub ToolStripMenuItem_行挿入_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_行挿入.Click
        リスト判定()

        If リスト表示 = False Then
            Exit Sub
        End If

        ' The 行編集 dialog is opened only when the current list has rows.
        Dim fop As New 行編集
        fop.ShowDialog(Me)
        fop.Dispose()
    End Sub

    'Sub 行削除
    Private Sub 行削除ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 行削除ToolStripMenuItem.Click
        リスト判定()

        If リスト表示 = False Then
            Exit Sub
        End If

        Dim MSG As Integer
        Dim item As New ListViewItem
        Dim row As Integer

        item = list.SelectedItems.Item(0)
        MSG = MsgBox("「" & item.Text & "」を削除しますか？", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "行削除")
        ' 6 is the value MsgBox returns for Yes.
        If MSG = 6 Then
            row = list.SelectedItems.Item(0).Index
            list.Items.RemoveAt(row)
            ' When the deleted row was one of the last two and not the first, the row before it is
            ' selected; otherwise the row that moved up into its place is, if there is one.
            If row > list.Items.Count - 2 AndAlso row > 0 Then
                list.Items.Item(row - 1).Selected = True
            ElseIf row < list.Items.Count Then
                list.Items.Item(row).Selected = True
            End If
            list.Select()
        End If

    End Sub

    'Sub 行コピー
    Private Sub 行ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 行ToolStripMenuItem.Click
        リスト判定()
        If リスト表示 = False Then
            Exit Sub
        End If
        行数 = 1
        コピー行数指定()

    End Sub

    Private Sub 行数指定ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 行数指定ToolStripMenuItem.Click
        リスト判定()
        If リスト表示 = False Then
            Exit Sub
        End If
        ' The dialog is expected to leave the chosen row count in 行数 before the copy runs.
        Dim fop As New コピー行数指定
        fop.ShowDialog(Me)
        fop.Dispose()
        コピー行数指定()

    End Sub

    ''' <summary>
    ''' Copies 行数 rows, starting at the selected row, to the clipboard as tab-separated text, one
    ''' line per row. It reads each row by moving the selection down one row at a time, and restores
    ''' the original selection at the end.
    ''' </summary>
    Sub コピー行数指定()
        If 行数 = 0 Then
            Exit Sub
        End If
        Dim mycopy As New ListViewItem
        Dim ST_a, ST_b, ST_c, ST_d, ST_e, ST_f As String
        ST_a = ""
        ST_b = ""
        ST_c = ""
        ST_d = ""
        ST_e = ""
        ST_f = ""

        Dim startindex As Integer
        startindex = list.SelectedItems.Item(0).Index

        For ten = 0 To 行数 - 1

            Dim moto As Integer
            moto = list.SelectedItems.Item(0).Index


            mycopy = list.SelectedItems.Item(0)

            ST_a = mycopy.SubItems(0).Text.PadLeft(4, "0") & " :" & vbTab
            ' An eight-character byte column ("XX XX XX") gets one tab and shorter ones get two,
            ' so the following columns line up.
            If mycopy.SubItems(1).Text.Length >= 8 Then
                ST_b = mycopy.SubItems(1).Text & vbTab
            Else
                ST_b = mycopy.SubItems(1).Text & vbTab & vbTab
            End If
            ST_c = mycopy.SubItems(2).Text & vbTab
            ST_d = mycopy.SubItems(3).Text & vbTab
            ' The fifth column is written after "; " and each line ends with CR LF.
            ST_e = "; " & mycopy.SubItems(4).Text & vbCrLf

            ST_f = ST_f & ST_a & ST_b & ST_c & ST_d & ST_e

            ' Stops when moto is the last index. For example, with 10 rows and moto = 9, 8 < 9
            ' ends the copy early even if 行数 asks for more.
            If list.Items.Count - 2 < moto Then
                Exit For
            End If
            With list
                .Items.Item(moto + 1).Selected = True
                .Select()
            End With
        Next

        Clipboard.SetText(ST_f)

        ST_f = ""

        With list
            .Items.Item(startindex).Selected = True
            .Select()
        End With

    End Sub

    ' Sub 選択リストコピー
    Private Sub 選択リストコピーToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 選択リストコピーToolStripMenuItem.Click
        リスト判定()

        ' Copies every row of the current list, not just the selection, in the same line format as
        ' コピー行数指定.
        If リスト表示 = False Then
            Exit Sub
        End If

        Dim ST_a As String = ""
        Dim ST_b As String = ""
        Dim ST_c As String = ""
        Dim ST_d As String = ""
        Dim ST_e As String = ""
        Dim ST_f As String = ""

        Dim mycopy As ListViewItem

        For Each mycopy In list.Items

            ST_a = mycopy.SubItems(0).Text.PadLeft(4, "0") + " :" & vbTab
            If mycopy.SubItems(1).Text.Length >= 8 Then
                ST_b = mycopy.SubItems(1).Text & vbTab
            Else
                ST_b = mycopy.SubItems(1).Text & vbTab & vbTab
            End If

            ST_c = mycopy.SubItems(2).Text & vbTab
            ST_d = mycopy.SubItems(3).Text & vbTab
            ST_e = "; " & mycopy.SubItems(4).Text & vbCrLf

            ST_f = ST_f & ST_a & ST_b & ST_c & ST_d & ST_e
        Next

        Clipboard.SetText(ST_f)

        ST_f = ""

    End Sub

    '========================================================
    ' ニーモ詳細表示
    '========================================================
    Private Sub ニーモニック詳細ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ニーモニック詳細ToolStripMenuItem.Click
        ' Any exception from オペコード詳細 is reported with a message box and the operation is
        ' abandoned.
        Try
            オペコード詳細()
        Catch ex As Exception
            MsgBox("エラーが発生したため現在の作業を中止します。", MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub

    'ListView クリック時(JMP/JSRの初期化)
    Private Sub ListView_アセンブラ表示_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView_リスト3_アセンブラ表示.Click, ListView_リスト1_アセンブラ表示.Click, ListView_リスト4_アセンブラ表示.Click, ListView_リスト2_アセンブラ表示.Click

        ' Resets the jump and branch menu items, three of each with offsets 0 to 2, and the
        ' re-disassembly items for offsets 1 and 2 to disabled placeholder text. It then enables
        ' as many offsets as the clicked row has bytes. The reset comes before リスト判定, so an empty
        ' list leaves every item disabled.
        Dim st_a As String
        Dim st_b, ST_NS_pass As Integer
        Dim ST_NS As String
        Dim item As New ListViewItem
        Dim i As Integer
        ' The menu items are held as Object, so Enabled and text are resolved by late binding at
        ' run time. RE(0) is never set or used.
        Dim JMP(2), BX(2), JSR(2), RE(2) As Object

        JSR(0) = ToolStripMenuItem_JSR_1
        JSR(1) = ToolStripMenuItem_JSR_2
        JSR(2) = ToolStripMenuItem_JSR_3

        JMP(0) = ToolStripMenuItem_JMP_1
        JMP(1) = ToolStripMenuItem_JMP_2
        JMP(2) = ToolStripMenuItem_JMP_3

        BX(0) = ToolStripMenuItem_分岐_1
        BX(1) = ToolStripMenuItem_分岐_2
        BX(2) = ToolStripMenuItem_分岐_3

        RE(1) = ToolStripMenuItem_再逆アセ1
        RE(2) = ToolStripMenuItem_再逆アセ2

        For i = 0 To 2
            JSR(i).Enabled = False
            JMP(i).Enabled = False
            BX(i).Enabled = False

            If i = 0 Then
                JSR(i).text = "±" & i
                JMP(i).text = "±" & i
                BX(i).text = "±" & i
            Else
                RE(i).Enabled = False
                JSR(i).text = "＋" & i
                JMP(i).text = "＋" & i
                BX(i).text = "＋" & i
                RE(i).text = "＋" & i

            End If
        Next

        リスト判定()

        If リスト表示 = False Then
            Exit Sub
        End If

        item = New ListViewItem
        item = list.SelectedItems.Item(0)
        st_a = item.Text
        st_b = Convert.ToInt32(st_a, 16)
        ST_NS = item.SubItems(1).Text

        '1=1 2=4 3=8
        If ST_NS.Length = 2 Then
            ST_NS_pass = 1
        ElseIf ST_NS.Length = 5 Then
            ST_NS_pass = 2
        ElseIf ST_NS.Length = 8 Then
            ST_NS_pass = 3
        End If

        For i = 0 To ST_NS_pass - 1
            JSR(i).Enabled = True
            JMP(i).Enabled = True
            BX(i).Enabled = True

            If i = 0 Then
                ' Labels show the target address, for example row "8005" with bytes "A9 10" gives
                ' "±0 [8005]" and "＋1 [8006]". The re-disassembly item for offset 1 reads "＋1
                ' [8006～]".
                JSR(i).text = "±0 [" & Hex(st_b).PadLeft(4, "0") & "]"
                JMP(i).text = "±0 [" & Hex(st_b).PadLeft(4, "0") & "]"
                BX(i).text = "±0 [" & Hex(st_b).PadLeft(4, "0") & "]"
            Else
                RE(i).Enabled = True
                JSR(i).text = "＋" & i & " [" & Hex(st_b + i).PadLeft(4, "0") & "]"
                JMP(i).text = "＋" & i & " [" & Hex(st_b + i).PadLeft(4, "0") & "]"
                BX(i).text = "＋" & i & " [" & Hex(st_b + i).PadLeft(4, "0") & "]"
                RE(i).text = "＋" & i & " [" & Hex(st_b + i).PadLeft(4, "0") & "～]"
            End If
        Next

    End Sub

    'Sub リスト判定
    Sub リスト判定()
        'カレントリスト設定
        'カレントリストチェック
        リスト表示 = True

        ' `list` is only reassigned when the tab's list has rows. Otherwise it keeps its previous
        ' value, so callers must test リスト表示 before using it.
        If リスト(TabControl1.SelectedIndex).Items.Count = 0 Then
            リスト表示 = False
        Else
            list = リスト(TabControl1.SelectedIndex)
        End If
    End Sub

    ''' <summary>
    ''' The label text has the form "NMI:$XXXX", and Substring(5, 4) takes the four hex digits after
    ''' "$". "$----" means no address is known, and the click is ignored.
    ''' </summary>
    Private Sub LinkLabel_NMI_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_NMI.LinkClicked
        If LinkLabel_NMI.Text = "NMI:$----" Then Exit Sub
        list_JP = (LinkLabel_NMI.Text.Substring(5, 4))
        情報ジャンプ()
    End Sub

    Private Sub LinkLabel_RST_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_RST.LinkClicked
        If LinkLabel_RST.Text = "RST:$----" Then Exit Sub
        list_JP = (LinkLabel_RST.Text.Substring(5, 4))
        情報ジャンプ()
    End Sub

    Private Sub LinkLabel_IB_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_IB.LinkClicked
        If LinkLabel_IB.Text = "I/B:$----" Then Exit Sub
        list_JP = (LinkLabel_IB.Text.Substring(5, 4))
        情報ジャンプ()
    End Sub

    ''' <summary>
    ''' Sets リスト切替 before searching every list for list_JP.
    ''' </summary>
    Sub 情報ジャンプ()
        リスト切替 = True
        リストオール検索()
    End Sub

    '	Button_検索表示非表示_Click
    Private Sub Button_検索表示非表示_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_検索表示非表示.Click
        ' The button text reflects the current state. "<< 検索" means the search pane is open, so
        ' the form narrows to 450 pixels, and otherwise it widens to 630. The height is kept, with
        ' a minimum of 480 and a maximum of the primary screen's working-area height.
        Dim ProssessArea As Rectangle = Screen.PrimaryScreen.WorkingArea
        Dim Height_x As Integer = Me.Height
        If Button_検索表示非表示.Text = "<< 検索" Then
            Me.Size = New System.Drawing.Size(450, Height_x)
            Me.MinimumSize = New System.Drawing.Size(450, 480)
            Me.MaximumSize = New System.Drawing.Size(450, ProssessArea.Height)
            Button_検索表示非表示.Text = "検索 >>"
        Else
            Me.Size = New System.Drawing.Size(630, Height_x)
            Me.MinimumSize = New System.Drawing.Size(630, 480)
            Me.MaximumSize = New System.Drawing.Size(630, ProssessArea.Height)
            Button_検索表示非表示.Text = "<< 検索"
        End If

    End Sub

    '   検索ボタンが格納されていてもクリックイベント
    Sub 検索ボタン()
        ' Opens the search pane by clicking the toggle only when it is currently closed.
        If Button_検索表示非表示.Text = "検索 >>" Then Button_検索表示非表示.PerformClick()
    End Sub

    ' ListView_リスト1_ROM範囲
    Private Sub CkBox_リスト1_使用_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CkBox_リスト1.CheckedChanged
        ' The ROM range combo box for list 1 can be used only while the check box is checked.
        If CkBox_リスト1.Checked = True Then
            CmbBox_リスト1_ROM範囲.Enabled = True
        Else
            CmbBox_リスト1_ROM範囲.Enabled = False
        End If

    End Sub

End Class
