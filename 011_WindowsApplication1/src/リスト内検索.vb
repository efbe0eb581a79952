''' <summary>
''' Searches the ListView on Form1's current tab for rows whose chosen column exactly matches the
''' text in one of three text boxes. On load, the boxes are pre-filled from the selected row's
''' sub-items 1 to 3. Typing in a box checks its radio button, and that button decides which column
''' is searched. Before matching, the search calls Form1's 検索毎クリア. Each hit's list address is turned
''' into a ROM address and added to Form1.ListView_ROMアドレス検索. Form1.検索ボタン runs only when at least
''' one row matched.
''' </summary>
Public Class リスト内検索

    ''' <summary>
    ''' These arrays are rebuilt on each search click, so one index i picks the matching radio
    ''' button, text box and message label together.
    ''' </summary>
    Private ラジオ(2) As RadioButton
    Private テキスト(2) As TextBox
    Private 表示(2) As String

    Private Sub リスト内検索_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim lv_index As ListView

        lv_index = Form1.リスト(Form1.TabControl1.SelectedIndex)

        ' With no selected row, the boxes keep whatever text they already hold.
        If Not lv_index.SelectedItems.Count = 0 Then

            Dim lvs As New ListViewItem
            Dim item As ListViewItem
            Dim str1, str2, str3, str4, str5 As String
            lvs = lv_index.SelectedItems(0)

            item = lvs
            str1 = item.Text
            str2 = item.SubItems(1).Text
            str3 = item.SubItems(2).Text
            str4 = item.SubItems(3).Text
            str5 = item.SubItems(4).Text

            'テキストボックスに表示
            TextBox_OPOR.Text = str2
            TextBox_MNEM1.Text = str3
            TextBox_MNEM2.Text = str4

        End If

    End Sub


    Private Sub Button_検索_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_検索.Click
        Dim lv_index As ListView
        Dim hit_index As Boolean
        Dim i, point1, point2, point3 As Integer
        Dim myEnu As IEnumerator

        lv_index = Form1.リスト(Form1.TabControl1.SelectedIndex)

        If lv_index.Items.Count = 0 Then Return


        '検索毎クリア
        Form1.検索毎クリア()

        ラジオ(0) = RB_OPOR
        ラジオ(1) = RB_MNEM1
        ラジオ(2) = RB_MNEM2

        テキスト(0) = TextBox_OPOR
        テキスト(1) = TextBox_MNEM1
        テキスト(2) = TextBox_MNEM2

        表示(0) = "OPC+OPR"
        表示(1) = "Mne1"
        表示(2) = "Mne2"


        'どのラジオボタンがチェックされているか
        For i = 0 To 2
            ' Stops at the first checked button, and i stays as the index for テキスト and 表示 and as
            ' the column offset i + 1.
            If ラジオ(i).Checked = True Then
                Exit For
            End If
        Next

        If テキスト(i).Text = "" Then
            MsgBox("テキストボックスに入力してください。", MsgBoxStyle.Exclamation, "入力")
            Return
        End If

        ' Only the Mne1 text is case-normalized, following the tab's 大小文字 flag, so the match below
        ' is case-exact for the other two fields.
        If i = 1 Then
            If Form1.大小文字(Form1.TabControl1.SelectedIndex) = True Then
                '大文字に変換
                TextBox_MNEM1.Text = TextBox_MNEM1.Text.ToUpper
            Else
                '小文字に変換
                TextBox_MNEM1.Text = TextBox_MNEM1.Text.ToLower
            End If
        End If

        point1 = Form1.開始アドレス_リスト別(Form1.TabControl1.SelectedIndex)
        point2 = Form1.ROMアドレス_リスト別(Form1.TabControl1.SelectedIndex)


        '該当するニーモニックのROMアドレスを表示----------------------------
        '該当するアドレスを取得
        myEnu = lv_index.Items.GetEnumerator
        Do While myEnu.MoveNext
            Dim lvi As ListViewItem = CType(myEnu.Current, ListViewItem)

            ' Column 0 holds the hex address, so field i sits in sub-item i + 1. The comparison is
            ' exact, not partial.
            If テキスト(i).Text = lvi.SubItems(i + 1).Text Then
                hit_index = True
                ' For example, an address text of "1A" with start 0x10 gives offset 0x0A. With ROM
                ' base 0x8000, the result is Hex(0x800A) padded to "00800A".
                point3 = Convert.ToInt32(lvi.SubItems(0).Text, 16) - point1
                Dim COL = New String() {Hex(point2 + point3).PadLeft(6, "0"c), テキスト(i).Text}
                Dim lvs1 = New ListViewItem(COL)
                Form1.ListView_ROMアドレス検索.Items.Add(lvs1)       'アイテム追加
            End If

        Loop
        '------------------------------------------------------------------


        '検索成功
        If hit_index = True Then
            Form1.検索ボタン()

            '見つからなかった場合
        Else
            MsgBox("リスト内 [" & 表示(i) & "] に [" & テキスト(i).Text & "] はありません。", MsgBoxStyle.Exclamation, "リスト内検索")
        End If

        'アクティブに
        Activate()

    End Sub

    Private Sub Button_CL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_CL1.Click
        TextBox_OPOR.Text = ""
    End Sub

    Private Sub Button_CL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_CL2.Click
        TextBox_MNEM1.Text = ""
    End Sub

    Private Sub Button_CL3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_CL3.Click
        TextBox_MNEM2.Text = ""
    End Sub

    Private Sub TextBox_OPOR_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_OPOR.TextChanged
        ' Typing in a box selects its radio button, so the search uses the field edited last.
        RB_OPOR.Checked = True      '選択有
    End Sub

    Private Sub TextBox_MNEM1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_MNEM1.TextChanged
        RB_MNEM1.Checked = True    '選択有
    End Sub

    Private Sub TextBox_MNEM2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_MNEM2.TextChanged
        RB_MNEM2.Checked = True     '選択有
    End Sub
End Class
