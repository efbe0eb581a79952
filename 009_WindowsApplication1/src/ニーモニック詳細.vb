' Lets the user step through the assembler listing on Form1 while this details form stays open.
' Buttons close the form or open the 論理演算 and 参考資料 forms. The next and previous buttons pick the
' list view on Form1's active tab, move the selection one row down or up, focus that list and call
' オペコード詳細. Button5 calls オペコード詳細 without moving the selection.
Partial Public Class ニーモニック詳細
    Inherits System.Windows.Forms.Form

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_閉じる.Click
        Close()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        論理演算.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        参考資料.Show()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim s_index As Integer
        Dim listview1 As ListView

        ' Tab indexes 0 to 2 map to lists 1 to 3; any other index, including -1, falls through to
        ' list 4.
        If Form1.TabControl1.SelectedIndex = 0 Then
            listview1 = Form1.ListView_リスト1_アセンブラ表示
        ElseIf Form1.TabControl1.SelectedIndex = 1 Then
            listview1 = Form1.ListView_リスト2_アセンブラ表示
        ElseIf Form1.TabControl1.SelectedIndex = 2 Then
            listview1 = Form1.ListView_リスト3_アセンブラ表示
        Else
            listview1 = Form1.ListView_リスト4_アセンブラ表示
        End If

        ' Both stepping handlers do nothing when no row is selected, and they use only the first
        ' selected row.
        If listview1.SelectedItems.Count = 0 Then Exit Sub
        s_index = listview1.SelectedItems(0).Index

        ' With 5 rows, a selected index of 3 passes (5 - 2 = 3) and row 4 is selected; an index of
        ' 4 exits because there is no next row.
        If (listview1.Items.Count - 2) < s_index Then Exit Sub
        listview1.Items.Item(s_index + 1).Selected = True
        listview1.Select()
        オペコード詳細()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim s_index As Integer
        Dim listview1 As ListView

        If Form1.TabControl1.SelectedIndex = 0 Then
            listview1 = Form1.ListView_リスト1_アセンブラ表示
        ElseIf Form1.TabControl1.SelectedIndex = 1 Then
            listview1 = Form1.ListView_リスト2_アセンブラ表示
        ElseIf Form1.TabControl1.SelectedIndex = 2 Then
            listview1 = Form1.ListView_リスト3_アセンブラ表示
        Else
            listview1 = Form1.ListView_リスト4_アセンブラ表示
        End If

        If listview1.SelectedItems.Count = 0 Then Exit Sub
        s_index = listview1.SelectedItems(0).Index

        ' The first row has no previous row, so the handler stops there.
        If s_index = 0 Then Exit Sub
        listview1.Items.Item(s_index - 1).Selected = True
        listview1.Select()
        オペコード詳細()

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        オペコード詳細()
    End Sub

End Class
