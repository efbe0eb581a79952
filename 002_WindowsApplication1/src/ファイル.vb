''' <summary>
''' Two dialogs back Form1. ファイル shows Form1.ファイル設定 as a pair of radio buttons and writes the choice
''' back when it closes. リスト内検索 fills three search boxes from the row selected in the current tab's
''' list view. It then scans every row of that list view for an exact match in the column chosen by
''' the checked radio button. Matching rows go into Form1.ListView_ROMアドレス検索.
''' </summary>
Public Class ファイル

    ''' <summary>
    ''' A False flag selects the memory radio button and True selects the file radio button, so the
    ''' dialog opens showing the current setting.
    ''' </summary>
    Private Sub ファイル_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Form1.ファイル設定 = False Then
            RB_mem_R.Checked = True
        Else
            RB_file_R.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Closing by any means, including the title bar, stores the radio choice back into the shared
    ''' flag.
    ''' </summary>
    Private Sub Form1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If RB_mem_R.Checked Then
            Form1.ファイル設定 = False
        Else
            Form1.ファイル設定 = True
        End If
    End Sub

    ''' <summary>
    ''' Stores the flag before Close. The Closing handler then stores the same value again, so the
    ''' result is unchanged.
    ''' </summary>
    Private Sub Button_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_close.Click
        If RB_mem_R.Checked Then
            Form1.ファイル設定 = False
        Else
            Form1.ファイル設定 = True
        End If

        Me.Close()
    End Sub

End Class

'************************
'
'  リスト内検索 FORM
'
'************************
Public Class リスト内検索

    ''' <summary>
    ''' These are parallel arrays filled on each search. Index i pairs a radio button, its text box
    ''' and its message label, and the search compares against list column i+1.
    ''' </summary>
    Private ラジオ(2) As RadioButton
    Private テキスト(2) As TextBox
    Private 表示(2) As String


    ''' <summary>
    ''' Fills the boxes only when the list has a selected row. Columns 1, 2 and 3 go to the three
    ''' boxes. Each assignment that changes a box's text fires its TextChanged handler, which checks
    ''' that box's radio button.
    ''' </summary>
    Private Sub リスト内検索_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim タブ番号 As Integer = Form1.タブリスト.SelectedIndex

        Dim OP, OP1, OP2, RE As String
        Dim OPR As String
        Dim listview As ListView
        listview = Form1.リストビュー(タブ番号)

        'ListView空なので終了
        If listview.Items.Count = 0 Then Exit Sub

        If listview.SelectedItems.Count = 0 Then Exit Sub

        Dim lvsitem As New ListViewItem()

        lvsitem = listview.SelectedItems.Item(0)

        OP = lvsitem.Text
        OP1 = lvsitem.SubItems(1).Text
        OP2 = lvsitem.SubItems(2).Text
        RE = lvsitem.SubItems(3).Text
        OPR = lvsitem.SubItems(4).Text

        TextBox_OPOR.Text = OP1
        TextBox_MNEM1.Text = OP2
        TextBox_MNEM2.Text = RE


    End Sub


    Private Sub Button_検索_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_検索.Click


        Dim flag As Boolean
        '必要な情報を記憶しているのリストビュー複数から選択されたタブ
        Dim タブ番号 As Integer = Form1.タブリスト.SelectedIndex
        '全情報を記憶した一個のリストビュー
        Dim listview As ListView
        listview = Form1.リストビュー(タブ番号)

        'ListView空なので終了
        If listview.Items.Count = 0 Then Exit Sub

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

        ' 添字 becomes the index of the first checked radio button. For example, if RB_MNEM1 is
        ' checked, 添字 is 1 and column 2 is searched.
        Dim 添字 As Integer

        '検索すべきテキストボックス確認
        For 添字 = 0 To 2
            If ラジオ(添字).Checked = True Then Exit For
        Next

        If テキスト(添字).Text = "" Then
            MsgBox("テキストボックスに入力してください。", MsgBoxStyle.Exclamation, "入力")
            Exit Sub
        End If

        ' The tab's case flag is applied only to the MNEM1 box, after 添字 is already fixed.
        If Form1.大小文字(Form1.タブリスト.SelectedIndex) Then
            TextBox_MNEM1.Text = TextBox_MNEM1.Text.ToUpper
        Else
            TextBox_MNEM1.Text = TextBox_MNEM1.Text.ToLower
        End If

        Dim listitem As ListViewItem
        Dim strary_1() As String

        ' The match is an exact, case-sensitive string comparison. Each hit adds a result row of
        ' column 0 plus the search text.
        For Each listitem In listview.Items

            'ROMアドレスを検索
            If テキスト(添字).Text = listitem.SubItems(添字 + 1).Text Then
                flag = True
                Dim strlvi_1() As String = {listitem.SubItems(0).Text, テキスト(添字).Text}
                Form1.ListView_ROMアドレス検索.Items.Add(New ListViewItem(strlvi_1))
            End If
        Next

        If flag = True Then

            '検索テキストが見つかったので終了
            Form1.検索ボタン()

        Else

            ' For example, 添字 2 with the text ABC gives "リスト内 [Mne2] に [ABC] はありません。".
            strary_1 = {"リスト内 [", 表示(添字), "] に [", テキスト(添字).Text, "] はありません。"}

            MsgBox(String.Concat(strary_1), MsgBoxStyle.Exclamation, "リスト内検索")

        End If

        ' Brings this dialog back to the front after the message box or Form1.検索ボタン.
        Me.Activate()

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

    ''' <summary>
    ''' Typing in a box selects its radio button, so the search targets the box that was last
    ''' edited.
    ''' </summary>
    Private Sub TextBox_OPOR_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_OPOR.TextChanged
        RB_OPOR.Checked = True
    End Sub

    Private Sub TextBox_MNEM1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_MNEM1.TextChanged
        RB_MNEM1.Checked = True
    End Sub

    Private Sub TextBox_MNEM2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_MNEM2.TextChanged
        RB_MNEM2.Checked = True
    End Sub
End Class
