' Backs the disassembly listing's context-menu actions on Form1. These are finding branches that
' target the selected row, re-disassembling from a row after turning 0–3 of its bytes into DATA
' rows, recording row addresses into per-tab marking memories, and inserting, deleting and copying
' rows. Most actions first call リスト判定 and stop when リスト表示 is False, then work on list and its
' first selected row, whose text is read as a two-digit hex bank, a separator and a four-digit hex
' address. Re-disassembly removes rows, inserts DATA rows, then sets the shared バンクNo, ROMアドレス and
' 開始アドレス before decoding resumes; in the partial path 部分再アセ表示 advances them row by row. Modal
' dialogs report back through form state such as 行数 and AXY, which callers read only after
' ShowDialog returns.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lists every relative branch in the active tab's listview whose computed target equals the
    ''' selected row's address, passing each hit to 検索結果リスト表示1. If there is at least one hit it
    ''' calls 検索ボタン, otherwise it reports that no branch source exists. Any exception ends the
    ''' search with the ERR50 message.
    ''' </summary>
    Public Sub 分岐検索()
        Try
            リスト判定()
            If リスト表示 = False Then Exit Sub

            ' Total lengths of 524288 and 1048576 are refused here, as they are in 逆アセ再表示.
            Dim ALL_LENGTH As Integer = ALL_レングス_リスト別(タブリスト.SelectedIndex)
            If ALL_LENGTH = 524288 OrElse ALL_LENGTH = 1048576 Then
                MsgBox("サイズ$10:0000の分岐元検索は対応していません。", MsgBoxStyle.Critical, "未対応")
                Exit Sub
            End If

            Dim ITEMS As New ListViewItem
            ' A missing selection makes SelectedItems(0) throw, which lands in the Catch below.
            ITEMS = list.SelectedItems(0)
            Dim st As String = ITEMS.Text
            ' The row text is split by position: characters 0–1 are the bank and 3–6 the address,
            ' both hex; offset is added to the address, so every comparison below is against the
            ' shifted value.
            Dim BN_1 As Integer = Convert.ToInt32(st.Substring(0, 2), 16)
            Dim BN1 As String = Hex(BN_1).PadLeft(2, "0")
            Dim AD_1 As Integer = Convert.ToInt32(st.Substring(3, 4), 16) + offset
            Dim AD1 As String = Hex(AD_1).PadLeft(4, "0")

            Dim OP(8) As Integer
            OP(0) = 16
            OP(1) = 48
            OP(2) = 80
            OP(3) = 112
            OP(4) = 128
            OP(5) = 144
            OP(6) = 176
            OP(7) = 208
            OP(8) = 240

            Dim G1 As Boolean = False
            検索毎クリア()
            For Each item As ListViewItem In リストビュー(タブリスト.SelectedIndex).Items
                ' The first two characters of the byte column are the opcode; rows that are not
                ' one of the nine two-byte branches jump to L1, so only the BRL check runs for
                ' them.
                Dim ADDRESS2 As Integer = Convert.ToInt32(item.SubItems(1).Text.Substring(0, 2), 16)

                Select Case ADDRESS2
                    Case 16                         'BPL
                    Case 48                         'BMI
                    Case 80                         'BVC
                    Case 112                        'BVS
                    Case 128                        'BRA
                    Case 144                        'BCC
                    Case 176                        'BCS
                    Case 208                        'BNE
                    Case 240                        'BEQ

                    Case Else
                        GoTo L1
                End Select

                ' A two-byte branch must read "op xx", at least five characters, before its
                ' operand at positions 3–4 is parsed.
                If item.SubItems(1).Text.Length < 5 Then GoTo L1
                Dim BN_2 As Integer = Convert.ToInt32(item.SubItems(0).Text.Substring(0, 2), 16)
                Dim AD_2 As Integer = Convert.ToInt32(item.SubItems(0).Text.Substring(3, 4), 16)
                Dim ADRR_2 As Integer = Convert.ToInt32(item.SubItems(1).Text.Substring(3, 2), 16)
                ' The operand is a signed 8-bit offset from the next instruction (address + 2);
                ' for operands of 128 and up, AD_2 - (255 - ADRR_2) + 1 equals AD_2 + 2 + ADRR_2 -
                ' 256. Example: at $8010, operand $FE targets $8010 and operand $05 targets $8017.
                ' The bank must also match.
                If BN_2 = BN_1 AndAlso ((ADRR_2 >= 128 AndAlso (AD_2 - (255 - ADRR_2) + 1) = AD_1) OrElse _
                    (ADRR_2 < 128 AndAlso (AD_2 + ADRR_2 + 2) = AD_1)) Then
                    G1 = True
                    ' The result label is the branch row's third column followed by the target as
                    ' unpadded bank:address.
                    Dim STAD As String = item.SubItems(2).Text & " " & Hex(BN_1) & ":" & Hex(AD_1)
                    検索結果リスト表示1(BN_2, AD_2, STAD)
                End If
L1:
                ' Every row reaches this check, because the short-branch path also falls through
                ' to L1. BRL ($82) has three bytes, "op lo hi", so the column needs at least eight
                ' characters.
                If ADDRESS2 = 130 AndAlso item.SubItems(1).Text.Length >= 8 Then 'BRL
                    Dim ADDRESS2_2 As Integer = Convert.ToInt32(item.SubItems(0).Text.Substring(0, 2), 16)
                    Dim ADDRESS2_1 As Integer = Convert.ToInt32(item.SubItems(0).Text.Substring(3, 4), 16)
                    Dim ADRR_1 As Integer = Convert.ToInt32(item.SubItems(1).Text.Substring(3, 2), 16)
                    Dim ADRR_3 As Integer = Convert.ToInt32(item.SubItems(1).Text.Substring(6, 2), 16)
                    ' The 16-bit operand is little-endian: low byte at positions 3–4, high byte at
                    ' 6–7.
                    Dim ADRR As Integer = ADRR_1 + (ADRR_3 * 256)
                    ' This is a signed 16-bit offset from address + 3; for ADRR of 32768 and up,
                    ' ADDRESS2_1 - (65535 - ADRR) + 2 equals ADDRESS2_1 + 3 + ADRR - 65536.
                    ' Example: BRL at $8000 with bytes 82 FD FF gives ADRR $FFFD and a target of
                    ' $8000.
                    If (ADRR >= 32768 AndAlso (ADDRESS2_1 - (65535 - ADRR) + 2) = AD_1) OrElse (ADRR < 32768 AndAlso (ADDRESS2_1 + ADRR) + 3 = AD_1) Then
                        G1 = True
                        Dim STAD2 As String = item.SubItems(2).Text & " " & Hex(BN_1) & ":" & Hex(AD_1)
                        検索結果リスト表示1(ADDRESS2_2, ADDRESS2_1, STAD2)
                    End If
                End If
            Next
            ' G1 records whether any match was listed, which chooses between 検索ボタン and the
            ' not-found message.
            If G1 = True Then
                検索ボタン()
            Else
                ' The message uses the zero-padded BN1 and AD1, with offset already added to the
                ' address.
                MsgBox("「$" & BN1 & ":" & AD1 & "」の分岐元はありません。", MsgBoxStyle.Exclamation, "分岐元検索")
            End If
        Catch ex As Exception
            MsgBox("エラーが発生したため現在の作業を中止します。[ERR50]", MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub

    ''' <summary>
    ''' Show opens リスト内検索 without blocking, so the main form stays usable.
    ''' </summary>
    Private Sub TSMenuItem_リスト内検索_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMenuItem_リスト内検索.Click
        リスト内検索.Show()
    End Sub

    ''' <summary>
    ''' These handlers encode the widths in their names: 88 sets A_Reg and XY_Reg False, 816 sets
    ''' only XY_Reg True, 168 only A_Reg True, and 1616 both. The trailing digit is how many bytes
    ''' 逆アセ再表示 turns into DATA rows; auto mode is set every time.
    ''' </summary>
    Private Sub ToolStripMenuItem_88_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        逆アセ再表示_設定(True, False, False, 0)
    End Sub

    Private Sub ToolStripMenuItem_88_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        逆アセ再表示_設定(True, False, False, 1)
    End Sub

    Private Sub ToolStripMenuItem_88_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        逆アセ再表示_設定(True, False, False, 2)
    End Sub

    Private Sub ToolStripMenuItem_88_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        逆アセ再表示_設定(True, False, False, 3)
    End Sub

    Private Sub ToolStripMenuItem_816_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        逆アセ再表示_設定(True, False, True, 0)
    End Sub

    Private Sub ToolStripMenuItem_816_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        逆アセ再表示_設定(True, False, True, 1)
    End Sub

    Private Sub ToolStripMenuItem_816_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        逆アセ再表示_設定(True, False, True, 2)
    End Sub

    Private Sub ToolStripMenuItem_816_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        逆アセ再表示_設定(True, False, True, 3)
    End Sub

    Private Sub ToolStripMenuItem_168_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        逆アセ再表示_設定(True, True, False, 0)
    End Sub

    Private Sub ToolStripMenuItem_168_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        逆アセ再表示_設定(True, True, False, 1)
    End Sub

    Private Sub ToolStripMenuItem_168_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        逆アセ再表示_設定(True, True, False, 2)
    End Sub

    Private Sub ToolStripMenuItem_168_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        逆アセ再表示_設定(True, True, False, 3)
    End Sub

    Private Sub ToolStripMenuItem_1616_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        逆アセ再表示_設定(True, True, True, 0)
    End Sub

    Private Sub ToolStripMenuItem_1616_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        逆アセ再表示_設定(True, True, True, 1)
    End Sub

    Private Sub ToolStripMenuItem_1616_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        逆アセ再表示_設定(True, True, True, 2)
    End Sub

    Private Sub ToolStripMenuItem_1616_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        逆アセ再表示_設定(True, True, True, 3)
    End Sub

    ''' <summary>
    ''' Auto mode and both width flags are applied before re-disassembling, so 逆アセ再表示 decodes with
    ''' these settings.
    ''' </summary>
    Public Sub 逆アセ再表示_設定(ByVal data1 As Boolean, ByVal data2 As Boolean, ByVal data3 As Boolean, ByVal data4 As Integer)
        RadioButton_auto.Checked = data1
        A_Reg = data2
        XY_Reg = data3
        逆アセ再表示(data4)
    End Sub

    ''' <summary>
    ''' Re-disassembles from the selected row to the end of the tab's range. Every row from the
    ''' selection down is removed, the first data bytes (0–3) of the old row become DATA rows, and
    ''' decoding resumes right after them.
    ''' </summary>
    Public Sub 逆アセ再表示(ByVal data As Integer)
        リスト判定()
        If リスト表示 = False Then Exit Sub
        Dim BK_NO As Integer
        Dim ST2 As Integer
        Dim ST3 As Integer
        Dim ST4 As Integer
        Dim ST5 As Integer
        Dim ST6 As Integer
        Dim BK_PCE As String
        Dim ST7 As Integer
        Dim ST8 As Integer
        Dim ST9_1 As Integer
        Dim ST9_2 As Integer
        Dim ST9 As Integer
        Dim ST1 As Integer

        Dim ITEMS As New ListViewItem
        Dim item As New ListViewItem
        ITEMS = list.SelectedItems(0)
        Dim st As String = ITEMS.Text
        Dim st10 As String = ITEMS.SubItems(1).Text

        BK_PCE = st.Substring(0, 2)
        BK_NO = Convert.ToInt32(BK_PCE, 16)
        ST5 = Convert.ToInt32(st.Substring(3, 4), 16)
        ' ST6 puts bank and address on one linear scale (bank * 65536 + address), so ST6 - ST9_2
        ' serves as the row's byte distance from the list's start.
        ST6 = BK_NO * 65536 + ST5
        ST8 = 開始アドレス_リスト別(タブリスト.SelectedIndex, 0)
        ST9_1 = 開始アドレス_リスト別(タブリスト.SelectedIndex, 1)
        ST9_2 = 開始アドレス_リスト別(タブリスト.SelectedIndex, 2)
        ST4 = ROMアドレス_リスト別(タブリスト.SelectedIndex, 0)
        ST2 = ROMアドレス_リスト別(タブリスト.SelectedIndex, 1)
        ST3 = ROMアドレス_リスト別(タブリスト.SelectedIndex, 2)
        ST9 = ALL_レングス_リスト別(タブリスト.SelectedIndex)
        If ST9 = 524288 OrElse ST9 = 1048576 Then
            MsgBox("サイズ$10:0000の再逆アセは対応していません。", MsgBoxStyle.Critical, "未対応")
            Exit Sub
        End If
        ' ST7 is the byte count from the selected row to the end of the range. Example: with ST9
        ' $8000 and ST9_2 $18000, row 01:9000 gives ST6 $19000, a distance of $1000 and ST7 $7000.
        ST7 = ST9 - (ST6 - ST9_2)
        ' The byte column must hold two bytes ("xx xx", 5 characters) for data 2 and three ("xx xx
        ' xx", 8) for data 3. The check comes before any removal, so a short row leaves the list
        ' untouched; data 0 and 1 are not length-checked.
        If (data = 3 AndAlso st10.Length < 8) OrElse (data = 2 AndAlso st10.Length < 5) Then Exit Sub
        ST1 = list.SelectedItems(0).Index
        ST9 = list.Items.Count
        ' ST8 now counts the rows from the selection to the end. Removing at the fixed index ST1
        ' works because each later row shifts up into it.
        ST8 = ST9 - ST1
        ProgressBar1.Value = 0
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = ST8
        list.BeginUpdate()
        For i As Integer = 0 To ST8 - 1
            list.Items.RemoveAt(ST1)
            ProgressBar1.Step = 1
            ProgressBar1.PerformStep()
            Application.DoEvents()
        Next
        ProgressBar1.Value = 0
        list.EndUpdate()
        バンクNo = BK_NO
        ' Both positions start data bytes past the selected row, so decoding begins just after the
        ' DATA rows; ST3 is the ROM position that matches ST9_2.
        ROMアドレス = ST3 + (ST6 - ST9_2) + data
        開始アドレス = ST5 + data
        ' Each skipped byte becomes its own DATA row, read from the byte column at offsets 0, 3
        ' and 6. For data 3 that column must hold three bytes, as checked above.
        If data = 3 Then
            Dim STX(2) As String
            STX(0) = st10.Substring(0, 2)
            STX(1) = st10.Substring(3, 2)
            STX(2) = st10.Substring(6, 2)
            For i As Integer = 0 To 2
                Dim str(4) As String
                str(0) = BK_PCE & ":" & Hex(ST5 + i).PadLeft(4, "0")
                str(1) = STX(i)
                str(2) = "DATA"
                str(3) = ""
                str(4) = ""
                item = New System.Windows.Forms.ListViewItem(str)
                list.Items.Insert(ST1 + i, item)
            Next
        ElseIf data = 2 Then
            Dim STX(1) As String
            STX(0) = st10.Substring(0, 2)
            STX(1) = st10.Substring(3, 2)
            For i As Integer = 0 To 1
                Dim str(4) As String
                str(0) = BK_PCE & ":" & Hex(ST5 + i).PadLeft(4, "0")
                str(1) = STX(i)
                str(2) = "DATA"
                str(3) = ""
                str(4) = ""
                item = New System.Windows.Forms.ListViewItem(str)
                list.Items.Insert(ST1 + i, item)
            Next
        ElseIf data = 1 Then
            Dim str(4) As String
            str(0) = BK_PCE & ":" & Hex(ST5).PadLeft(4, "0")
            ' A one-byte skip takes only the first byte of the old row, so no length check is
            ' needed.
            str(1) = ITEMS.SubItems(1).Text.Substring(0, 2)
            str(2) = "DATA"
            str(3) = ""
            str(4) = ""
            item = New System.Windows.Forms.ListViewItem(str)
            list.Items.Insert(ST1, item)
        End If
        list.BeginUpdate()
        逆アセ開始(ST7 - data - 1, ROMアドレス + (ST7 - data) - 1)
        list.EndUpdate()

        list.Items(ST1).Selected = True
        list.Select()
        ' Scrolling to the last row and then back to ST1 leaves the reselected row in view after
        ' the large insert.
        list.EnsureVisible(list.Items.Count - 1)
        list.EnsureVisible(ST1)
    End Sub

    ''' <summary>
    ''' The digit is the number of skipped bytes; register widths come from the 部分再逆アセ dialog's AXY.
    ''' </summary>
    Private Sub TSMenu_部分_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMenu_部分_0.Click
        逆アセ再部分表示(0)
    End Sub

    Private Sub TSMenu_部分_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMenu_部分_1.Click
        逆アセ再部分表示(1)
    End Sub

    Private Sub TSMenu_部分_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMenu_部分_2.Click
        逆アセ再部分表示(2)
    End Sub

    Private Sub TSMenu_部分_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMenu_部分_3.Click
        逆アセ再部分表示(3)
    End Sub

    ''' <summary>
    ''' The flags set here can be replaced inside 逆アセ再部分表示 by the values chosen through AXY.
    ''' </summary>
    Public Sub 逆アセ再部分表示_設定(ByVal data1 As Boolean, ByVal data2 As Boolean, ByVal data3 As Boolean, ByVal data4 As Integer)
        RadioButton_auto.Checked = data1
        A_Reg = data2
        XY_Reg = data3
        逆アセ再部分表示(data4)
    End Sub

    ''' <summary>
    ''' Re-disassembles only a span chosen in the 部分再逆アセ dialog. It removes 行数 rows from the
    ''' selection, inserts data DATA rows, and decodes E_BADD_I - S_BADD_I + 1 bytes back into that
    ''' place. Rows below the span keep their content.
    ''' </summary>
    Public Sub 逆アセ再部分表示(ByVal data As Integer)

        ' OFF_SET keeps the skip count even when the method exits early below.
        OFF_SET = data

        リスト判定()
        If リスト表示 = False Then Exit Sub
        初期 = True
        Dim EOFST As Integer
        Dim 部分 As 部分再逆アセ = New 部分再逆アセ()
        部分.ShowDialog(Me)
        ' A 行数 of 0 after the dialog closes ends the method with the list unchanged.
        If 行数 = 0 Then Exit Sub
        ' AXY picks the widths: 8 clears both flags, 816 sets only XY_Reg, 168 only A_Reg, and 16
        ' or 0 sets both. Any other value keeps the current settings.
        If AXY = 8 Then
            RadioButton_auto.Checked = True
            A_Reg = 0
            XY_Reg = 0
        ElseIf AXY = 816 Then
            RadioButton_auto.Checked = True
            A_Reg = 0
            XY_Reg = 1
        ElseIf AXY = 168 Then
            RadioButton_auto.Checked = True
            A_Reg = 1
            XY_Reg = 0
        ElseIf AXY = 16 OrElse AXY = 0 Then
            RadioButton_auto.Checked = True
            A_Reg = 1
            XY_Reg = 1
        End If

        Dim ITEMS As New ListViewItem
        Dim item As New ListViewItem

        ITEMS = list.SelectedItems(0)
        Dim st As String = ITEMS.Text
        Dim st10 As String = ITEMS.SubItems(1).Text
        ' This is the same byte-length rule as in 逆アセ再表示, checked after the dialog but before any
        ' row is removed.
        If (data = 3 AndAlso st10.Length < 8) OrElse (data = 2 AndAlso st10.Length < 5) Then Exit Sub
        Dim BK_PCE As String = st.Substring(0, 2)
        Dim BK_NO_1 As Integer = Convert.ToInt32(BK_PCE, 16)
        Dim ST5 As Integer = Convert.ToInt32(st.Substring(3, 4), 16)
        Dim ST6 As Integer = BK_NO_1 * 65536 + ST5
        Dim ST9_2 As Integer = 開始アドレス_リスト別(タブリスト.SelectedIndex, 2)
        Dim ST3 As Integer = ROMアドレス_リスト別(タブリスト.SelectedIndex, 2)
        ' The span is inclusive: S_BADD_I $100 to E_BADD_I $11F gives 32 bytes.
        Dim ST7 As Integer = E_BADD_I - S_BADD_I + 1

        Dim ST1 As Integer = list.SelectedItems(0).Index
        ' Removing at the fixed index ST1 deletes 行数 consecutive rows starting at the selection.
        For i As Integer = 0 To 行数 - 1
            list.Items.RemoveAt(ST1)
        Next

        If data = 3 Then
            Dim STX(2) As String
            STX(0) = st10.Substring(0, 2)
            STX(1) = st10.Substring(3, 2)
            STX(2) = st10.Substring(6, 2)
            For i As Integer = 0 To 2
                Dim str(4) As String
                str(0) = BK_PCE & ":" & Hex(ST5 + i).PadLeft(4, "0")
                str(1) = STX(i)
                str(2) = "DATA"
                str(3) = ""
                str(4) = ""
                item = New System.Windows.Forms.ListViewItem(str)
                list.Items.Insert(ST1 + i, item)
            Next
        ElseIf data = 2 Then
            Dim STX(1) As String
            STX(0) = st10.Substring(0, 2)
            STX(1) = st10.Substring(3, 2)
            For i As Integer = 0 To 1
                Dim str(4) As String
                str(0) = BK_PCE & ":" & Hex(ST5 + i).PadLeft(4, "0")
                str(1) = STX(i)
                str(2) = "DATA"
                str(3) = ""
                str(4) = ""
                item = New System.Windows.Forms.ListViewItem(str)
                list.Items.Insert(ST1 + i, item)
            Next
        ElseIf data = 1 Then
            Dim str(4) As String
            str(0) = BK_PCE & ":" & Hex(ST5).PadLeft(4, "0")
            str(1) = ITEMS.SubItems(1).Text.Substring(0, 2)
            str(2) = "DATA"
            str(3) = ""
            str(4) = ""
            item = New System.Windows.Forms.ListViewItem(str)
            list.Items.Insert(ST1, item)
        End If

        バンクNo = BK_NO_1
        ROMアドレス = ST3 + (ST6 - ST9_2) + data
        開始アドレス = ST5 + data
        ' EOFST is one past the last byte to decode. It is measured from ROMアドレス after the skip,
        ' so the span covers the ST7 bytes that follow the DATA rows.
        EOFST = ROMアドレス + ST7
        list.BeginUpdate()

        ProgressBar1.Value = 0
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = ST7 - 1
        Application.DoEvents()

        Dim CNT As Integer = 0
        ' Do...Loop While runs at least once. Each pass calls 内部処理 with the current position and
        ' last byte, then inserts the row after the DATA rows and the CNT rows already added.
        ' 部分再アセ表示 advances ROMアドレス by 次アドレス, which eventually ends the loop.
        Do
            内部処理(ROMアドレス, EOFST - 1)
            部分再アセ表示(ST1 + data + CNT)
            ' The bar moves by each instruction's length in bytes, which is why its maximum is the
            ' byte count less one.
            ProgressBar1.Step = 次アドレス
            ProgressBar1.PerformStep()
            Application.DoEvents()
            CNT = CNT + 1
        Loop While ROMアドレス <= EOFST - 1
        ProgressBar1.Value = 0

        list.EndUpdate()
        list.Items(ST1).Selected = True
        list.Select()
        list.EnsureVisible(list.Items.Count - 1)
        list.EnsureVisible(ST1)
    End Sub

    ''' <summary>
    ''' Inserts one row at index data from the current decode state, then advances ROMアドレス and
    ''' 開始アドレス by 次アドレス.
    ''' </summary>
    Public Sub 部分再アセ表示(ByVal data As Integer)
        ' 開始アドレス is carried into the next bank at most once per call; for example, bank 00 with
        ' $10000 becomes 01:0000.
        If 開始アドレス >= 65536 Then
            開始アドレス = 開始アドレス - 65536
            バンクNo = バンクNo + 1
        End If
        Dim str(4) As String
        str(0) = Hex(バンクNo).PadLeft(2, "0") & ":" & Hex(開始アドレス).PadLeft(4, "0")
        ' ST1 to ST4 here are Form1's own members, not the same-named locals of the calling
        ' methods, and they fill the four columns after the address.
        str(1) = ST1
        str(2) = ST2
        str(3) = ST3
        str(4) = ST4
        Dim item As ListViewItem = New System.Windows.Forms.ListViewItem(str)
        list.Items.Insert(data, item)
        ' The instruction's first byte is read before ROMアドレス advances; $40, $60 and $6B (RTI,
        ' RTS, RTL) colour the row blue.
        If ArDataPCE(ROMアドレス) = &H40 OrElse ArDataPCE(ROMアドレス) = &H60 OrElse ArDataPCE(ROMアドレス) = &H6B Then list.Items(data).ForeColor = Color.Blue
        ROMアドレス = ROMアドレス + 次アドレス
        開始アドレス = 開始アドレス + 次アドレス
    End Sub

    ''' <summary>
    ''' Records the selected row into marking memory 1 of the current tab. The history slot is tab *
    ''' 10 + 11, so tab 0 uses 11 and tab 2 uses 31, while the list and marking numbers are tab + 1.
    ''' </summary>
    Private Sub ToolStripMenuItem_M1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_M1.Click
        ' Requires both rows and a selection in the active tab, since 右クリックメモリ reads
        ' SelectedItems(0).
        If リストビュー(タブリスト.SelectedIndex).Items.Count = 0 OrElse リストビュー(タブリスト.SelectedIndex).SelectedItems.Count = 0 Then Exit Sub
        Dim DATA1 As Integer = タブリスト.SelectedIndex
        Dim DATA10 As Integer = タブリスト.SelectedIndex * 10
        右クリックメモリ(DATA1 + 1, DATA1 + 1, 1, DATA10 + 11)
    End Sub

    ''' <summary>
    ''' Memory 2 uses history slot tab * 10 + 12.
    ''' </summary>
    Private Sub ToolStripMenuItem_M2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_M2.Click
        If リストビュー(タブリスト.SelectedIndex).Items.Count = 0 OrElse リストビュー(タブリスト.SelectedIndex).SelectedItems.Count = 0 Then Exit Sub
        Dim DATA1 As Integer = タブリスト.SelectedIndex
        Dim DATA10 As Integer = タブリスト.SelectedIndex * 10
        右クリックメモリ(DATA1 + 1, DATA1 + 1, 2, DATA10 + 12)
    End Sub

    ''' <summary>
    ''' Copies the selected row's text from listview L_No - 1 into marking box (DATA1, DATA2). It
    ''' also appends the text to history M_ADD(DATA10) at index M_C(DATA10) with "----" beside it,
    ''' and checks the matching radio button.
    ''' </summary>
    Public Sub 右クリックメモリ(ByVal L_No As Integer, ByVal DATA1 As Integer, ByVal DATA2 As Integer, ByVal DATA10 As Integer)
        Dim ITEMS As New ListViewItem
        ITEMS = リストビュー(L_No - 1).SelectedItems(0)
        マーキングテキスト(DATA1, DATA2).Text = ITEMS.Text
        M_ADD(DATA10, M_C(DATA10), 0) = ITEMS.Text
        M_ADD(DATA10, M_C(DATA10), 1) = "----"
        マーキングラジオボタン(DATA1, DATA2).Checked = True
        M_C(DATA10) = M_C(DATA10) + 1
        ' The history holds indexes 0–99. After the hundredth entry the user is told, the latest
        ' address goes to index 0, and the count restarts at 1, so older entries are overwritten
        ' from index 1 on.
        If M_C(DATA10) = 100 Then
            MsgBox("「リスト" & DATA1 & "」の「メモリー(M" & DATA2 & ")」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
            M_ADD(DATA10, 0, 0) = マーキングテキスト(DATA1, DATA2).Text
            M_C(DATA10) = 1
        End If
    End Sub

    ''' <summary>
    ''' Toggles the active marking memory between 1 and 2 for tabs 0–8; any other tab index changes
    ''' nothing.
    ''' </summary>
    Private Sub メモリを切り替えるM1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_M1M2.Click
        If タブリスト.SelectedIndex = 0 Then
            If RadioButton_リスト1_マーキング1.Checked = True Then
                RadioButton_リスト1_マーキング2.Checked = True
            Else
                RadioButton_リスト1_マーキング1.Checked = True
            End If
        ElseIf タブリスト.SelectedIndex = 1 Then
            If RadioButton_リスト2_マーキング1.Checked = True Then
                RadioButton_リスト2_マーキング2.Checked = True
            Else
                RadioButton_リスト2_マーキング1.Checked = True
            End If
        ElseIf タブリスト.SelectedIndex = 2 Then
            If RadioButton_リスト3_マーキング1.Checked = True Then
                RadioButton_リスト3_マーキング2.Checked = True
            Else
                RadioButton_リスト3_マーキング1.Checked = True
            End If
        ElseIf タブリスト.SelectedIndex = 3 Then
            If RadioButton_リスト4_マーキング1.Checked = True Then
                RadioButton_リスト4_マーキング2.Checked = True
            Else
                RadioButton_リスト4_マーキング1.Checked = True
            End If
        ElseIf タブリスト.SelectedIndex = 4 Then
            If RadioButton_リスト5_マーキング1.Checked = True Then
                RadioButton_リスト5_マーキング2.Checked = True
            Else
                RadioButton_リスト5_マーキング1.Checked = True
            End If
        ElseIf タブリスト.SelectedIndex = 5 Then
            If RadioButton_リスト6_マーキング1.Checked = True Then
                RadioButton_リスト6_マーキング2.Checked = True
            Else
                RadioButton_リスト6_マーキング1.Checked = True
            End If
        ElseIf タブリスト.SelectedIndex = 6 Then
            If RadioButton_リスト7_マーキング1.Checked = True Then
                RadioButton_リスト7_マーキング2.Checked = True
            Else
                RadioButton_リスト7_マーキング1.Checked = True
            End If
        ElseIf タブリスト.SelectedIndex = 7 Then
            If RadioButton_リスト8_マーキング1.Checked = True Then
                RadioButton_リスト8_マーキング2.Checked = True
            Else
                RadioButton_リスト8_マーキング1.Checked = True
            End If
        ElseIf タブリスト.SelectedIndex = 8 Then
            If RadioButton_リスト9_マーキング1.Checked = True Then
                RadioButton_リスト9_マーキング2.Checked = True
            Else
                RadioButton_リスト9_マーキング1.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any exception from オペコード詳細 becomes a generic error message instead of escaping the handler.
    ''' </summary>
    Private Sub ニーモニック詳細ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ニーモニック詳細ToolStripMenuItem.Click
        Try
            オペコード詳細()
        Catch ex As Exception
            MsgBox("エラーが発生したため現在の作業を中止します。", MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub

    ''' <summary>
    ''' The 行編集 dialog opens modally only when a list is shown and a row is selected.
    ''' </summary>
    Private Sub ToolStripMenuItem_行挿入_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_行挿入.Click
        リスト判定()
        If リスト表示 = False OrElse list.SelectedItems.Count = 0 Then Exit Sub
        Dim 行編集 As 行編集 = New 行編集()
        行編集.ShowDialog(Me)
    End Sub

    Private Sub 行削除ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 行削除ToolStripMenuItem.Click
        リスト判定()
        If リスト表示 = False OrElse list.SelectedItems.Count = 0 Then Exit Sub
        Dim ITEMS As New ListViewItem
        Dim DATA As Integer
        ITEMS = list.SelectedItems(0)
        ' The confirmation shows the row's bank:address text.
        DATA = MsgBox("「" + ITEMS.Text + "」を削除しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "行削除")

        ' 6 is the MsgBox result for Yes.
        If DATA = 6 Then
            Dim DATA3 As Integer = list.SelectedItems(0).Index
            list.Items.RemoveAt(DATA3)
            ' If the removed index was one of the last two rows, the row before it is selected;
            ' otherwise the row that moved up into its place is. Example: in ten rows, deleting
            ' index 9 or 8 selects 8 or 7, while deleting index 3 selects the new row 3. Deleting
            ' the only row selects nothing.
            If list.Items.Count - 2 < DATA3 AndAlso DATA3 > 0 Then
                list.Items(DATA3 - 1).Selected = True
            ElseIf DATA3 < list.Items.Count Then
                list.Items(DATA3).Selected = True
            End If
            list.Select()
        End If
    End Sub

    ''' <summary>
    ''' Copies just the selected row by fixing 行数 at 1.
    ''' </summary>
    Private Sub 行ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 行ToolStripMenuItem.Click
        リスト判定()
        If リスト表示 = False OrElse list.SelectedItems.Count = 0 Then Exit Sub
        行数 = 1
        コピー行数指定()
    End Sub

    ''' <summary>
    ''' コピー行数指定 reads 行数 after the dialog closes; a value of 0 copies nothing.
    ''' </summary>
    Private Sub 行数指定ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 行数指定ToolStripMenuItem.Click
        リスト判定()
        If リスト表示 = False OrElse list.SelectedItems.Count = 0 Then Exit Sub
        Dim コピー As コピー行数指定 = New コピー行数指定()
        コピー.ShowDialog(Me)
        コピー行数指定()
    End Sub

    ''' <summary>
    ''' Copies 行数 rows starting at the selection to the clipboard as text. It moves the selection
    ''' down one row per pass to reach each row, then restores the original selection at ST1.
    ''' </summary>
    Public Sub コピー行数指定()
        If 行数 = 0 Then Exit Sub
        Dim ITEMS As New ListViewItem
        Dim ITEMS1 As String = ""
        Dim ITEMS2 As String = ""
        Dim ITEMS3 As String = ""
        Dim ITEMS4 As String = ""
        Dim ITEMS5 As String = ""
        Dim ITEMS6 As String = ""

        Dim ST1 As Integer = list.SelectedItems(0).Index

        For i As Integer = 0 To 行数 - 1
            Dim LIST2 As Integer = list.SelectedItems(0).Index
            ITEMS = list.SelectedItems(0)
            ' Each line is the address, two spaces, the byte column, the third and fourth columns,
            ' then "; " and the fifth column. Columns of 8 or more characters get one tab and
            ' shorter ones get two, so the text lines up.
            ITEMS1 = ITEMS.SubItems(0).Text.PadLeft(4, "0") & "  "
            If ITEMS.SubItems(1).Text.Length >= 8 Then
                ITEMS2 = ITEMS.SubItems(1).Text & vbTab
            Else
                ITEMS2 = ITEMS.SubItems(1).Text & vbTab & vbTab
            End If
            ITEMS3 = ITEMS.SubItems(2).Text & vbTab
            If ITEMS.SubItems(3).Text.Length >= 8 Then
                ITEMS4 = ITEMS.SubItems(3).Text & vbTab
            Else
                ITEMS4 = ITEMS.SubItems(3).Text & vbTab & vbTab
            End If
            ITEMS5 = "; " & ITEMS.SubItems(4).Text & vbCrLf
            ITEMS6 = ITEMS6 & ITEMS1 & ITEMS2 & ITEMS3 & ITEMS4 & ITEMS5
            ' Stops at the last row so the selection never moves past the end, which means fewer
            ' than 行数 lines may be copied.
            If list.Items.Count - 2 < LIST2 Then
                Exit For
            End If
            list.Items(LIST2 + 1).Selected = True
            list.Select()
        Next
        Clipboard.SetText(ITEMS6)
        ITEMS6 = ""
        list.Items(ST1).Selected = True
        list.Select()
    End Sub

    ''' <summary>
    ''' Copies every row of the current list, not only selected ones, in the same line format as
    ''' コピー行数指定.
    ''' </summary>
    Private Sub 選択リストコピーToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 選択リストコピーToolStripMenuItem.Click
        リスト判定()
        If リスト表示 = False Then Exit Sub
        Dim ITEMS1 As String = ""
        Dim ITEMS2 As String = ""
        Dim ITEMS3 As String = ""
        Dim ITEMS4 As String = ""
        Dim ITEMS5 As String = ""
        Dim ITEMS6 As String = ""
        For Each ITEMS As ListViewItem In list.Items
            ITEMS1 = ITEMS.SubItems(0).Text.PadLeft(4, "0") & "  "
            If ITEMS.SubItems(1).Text.Length >= 8 Then
                ITEMS2 = ITEMS.SubItems(1).Text & vbTab
            Else
                ITEMS2 = ITEMS.SubItems(1).Text & vbTab & vbTab
            End If
            ITEMS3 = ITEMS.SubItems(2).Text & vbTab
            If ITEMS.SubItems(3).Text.Length >= 8 Then
                ITEMS4 = ITEMS.SubItems(3).Text & vbTab
            Else
                ITEMS4 = ITEMS.SubItems(3).Text & vbTab & vbTab
            End If
            ITEMS5 = "; " & ITEMS.SubItems(4).Text & vbCrLf
            ITEMS6 = ITEMS6 & ITEMS1 & ITEMS2 & ITEMS3 & ITEMS4 & ITEMS5
        Next
        Clipboard.SetText(ITEMS6)
        ITEMS6 = ""
    End Sub

End Class
