''' <summary>
''' Lets the user choose how many listing rows to disassemble again, starting at the selected row of
''' the active tab's list view, and which register-width mode to use. Loading parses the selected
''' row's "BB:AAAA" address into Form1.S_BADD_I. 終了アドレス then finds the last byte of the final row
''' and stores it in Form1.E_BADD_I, lowering the row count when the range runs past the list or
''' into a later bank. Once Form1.初期 is False, each change to the count spinner reruns that check.
''' Button1 passes the mode and count back through Form1, and any other close leaves Form1.行数 at 0.
''' </summary>
Public Class 部分再逆アセ
    Dim List As ListView
    Dim H_bank As Integer

    Private Sub 部分再逆アセ_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim guardStr As String
        Dim guardBank As Integer
        Dim i As Integer

        ' Zero remains the result unless Button1 closes the form.
        Form1.行数 = 0
        List = Form1.リストビュー(Form1.タブリスト.SelectedIndex)

        If List.Items.Count = 0 Then Exit Sub

        Dim A% = List.SelectedItems.Item(0).Index
        Dim end_a% = CInt(A% + NUD_行数.Value - 1)

        'バンク最終アドレスの場合
        If List.Items.Count - 1 = List.SelectedItems.Item(0).Index Then
            Label_開始アドレス.Text = "--:----"
            Label_終了アドレス.Text = "--:---- (--:----)"
            Label3.Text = "バンク最終アドレスのため再逆アセンブルできません"
            Button1.Enabled = False
            Exit Sub
        End If

        Dim item As New ListViewItem
        item = List.SelectedItems.Item(0)
        Dim guardText = item.Text
        guardStr = guardText.Substring(0, 2)
        guardBank = Convert.ToInt32(guardStr, 16)
        i = Convert.ToInt32(guardText.Substring(3, 4), 16) + Form1.OFF_SET
        Dim guardADD = Hex(i).PadLeft(4, "0"c)
        ' Kept so 終了アドレス can reject an end row whose bank is higher than the start row's.
        H_bank = guardBank

        ''''''''''開始アドレス
        Form1.S_BADD_I = (guardBank * (1024 * 1024)) + i  'アンマップドされた総アドレス
        Label_開始アドレス.Text = guardStr + ":" + guardADD

        ' Setting 2 raises ValueChanged, which returns early while Form1.初期 is True, so the
        ' explicit call below computes the first end address.
        NUD_行数.Value = 2
        終了アドレス()

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' AXY codes are 8, 816, 168 or 16 for a fixed width and 0 for automatic; if no option is
        ' checked, the previous value stays.
        If RB_AXY_8.Checked = True Then
            Form1.AXY = 8
        ElseIf RB_AXY_816.Checked = True Then
            Form1.AXY = 816
        ElseIf RB_AXY_168.Checked = True Then
            Form1.AXY = 168
        ElseIf RB_AXY_16.Checked = True Then
            Form1.AXY = 16
        ElseIf RB_AXY_AUTO.Checked = True Then
            Form1.AXY = 0
        End If

        Form1.行数 = Convert.ToInt32(NUD_行数.Value)

        Me.Close()

    End Sub
    Sub 終了アドレス()

        List = Form1.リストビュー(Form1.タブリスト.SelectedIndex)

        Dim guardLine As Integer
        Dim guardStr As String
        Dim guardBank As Integer
        Dim i As Integer
        Dim guardWord As String

        Dim A% = List.SelectedItems.Item(0).Index
        Dim end_a% = CInt(A% + NUD_行数.Value - 1)

        ' When the range passes the last row, lowering the count reruns this method through
        ' ValueChanged if 初期 is False, stepping back until the range fits.
        If List.Items.Count - 1 < end_a Then
            NUD_行数.Value = NUD_行数.Value - 1
            Exit Sub
        End If

        ' The end row is selected only long enough to read it, and row A is reselected before each
        ' later exit.
        List.Items.Item(end_a).Selected = True
        List.Select()

        Dim item As New ListViewItem
        item = List.SelectedItems.Item(0)
        ' Bytes appear as two hex digits separated by spaces, so lengths 2, 5, 8, 11 and 14 give
        ' offsets 0 to 4 for the row's last byte; for example, "A9 00 8D" has 8 characters and
        ' gives 2.
        guardWord = item.SubItems(1).Text

        'GuardLine
        If guardWord.Length = 2 Then
            guardLine = 0
        ElseIf guardWord.Length = 5 Then
            guardLine = 1
        ElseIf guardWord.Length = 8 Then
            guardLine = 2
        ElseIf guardWord.Length = 11 Then
            guardLine = 3
        ElseIf guardWord.Length = 14 Then
            guardLine = 4
        End If

        Dim guardText = item.Text
        guardStr = guardText.Substring(0, 2)
        guardBank = Convert.ToInt32(guardStr, 16)
        i = Convert.ToInt32(guardText.Substring(3, 4), 16) + guardLine
        Dim guardADD = Hex(i).PadLeft(4, "0"c)


        ''----------------------------- 見出し行は丸める
        If Form1.初期 = True AndAlso H_bank < guardBank Then
            ' On the first calculation, an end row in a later bank disables re-disassembly instead
            ' of lowering the count.
            Label_開始アドレス.Text = "--:----"
            Label_終了アドレス.Text = "--:---- (--:----)"
            Label3.Text = "バンク最終アドレスのため再逆アセンブルできません"
            List.Items.Item(A).Selected = True
            List.Select()
            Button1.Enabled = False
            Exit Sub
        End If

        ''''''''''バンク行数を超える場合は丸める
        If H_bank < guardBank Then
            ' After that, lowering the count reruns this method through ValueChanged.
            List.Items.Item(A).Selected = True
            List.Select()
            NUD_行数.Value = NUD_行数.Value - 1
            Exit Sub
        End If

        ' For example, row "02:8000" with offset 2 gives i = &H8002 and 2*1048576 + 32770 =
        ' 2129922.
        Form1.E_BADD_I = (guardBank * (1024 * 1024)) + i  'アンマップドされた総アドレス
        Label_終了アドレス.Text = item.Text + " (" + guardStr + ":" + guardADD + ")"  'アドレスの修正
        List.Items.Item(A).Selected = True
        List.Select()
        ' From now on, spinner changes recompute the end address.
        Form1.初期 = False
    End Sub

    Private Sub NUD_行数_ValueChanged(sender As Object, e As EventArgs) Handles NUD_行数.ValueChanged
        If Form1.初期 = True Then Exit Sub
        終了アドレス()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
