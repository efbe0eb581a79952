''' <summary>
''' Detail window for the selected row of the active tab's list view. Button3 and Button4 select the
''' row below or above, and Button5 leaves the selection as it is; each of these three then calls
''' オペコード詳細. Button1 and Button2 open the 論理演算 and 参考資料 forms.
''' </summary>
Public Class ニーモニック詳細

    Private Sub Btn_閉じる_Click(sender As Object, e As EventArgs) Handles Btn_閉じる.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        論理演算.Show()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        参考資料.Show()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim List As ListView, i As Integer

        List = Form1.リスト(Form1.TabControl1.SelectedIndex)

        ' A selected line is also needed, since SelectedItems(0) is read.
        If List.Items.Count = 0 OrElse List.SelectedItems.Count = 0 Then Exit Sub

        i = List.SelectedItems(0).Index
        ' With 10 rows, index 9 exits here, so no row past the last is ever selected.
        If List.Items.Count - 2 < i Then Exit Sub

        List.Items(i + 1).Selected = True
        List.Select()
        オペコード詳細()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim List As ListView
        Dim i As Integer

        List = Form1.リスト(Form1.TabControl1.SelectedIndex)

        If List.Items.Count = 0 OrElse List.SelectedItems.Count = 0 Then Exit Sub

        i = List.SelectedItems(0).Index
        ' The first row has no row above it, so nothing changes.
        If i = 0 Then Exit Sub

        List.Items(i - 1).Selected = True
        List.Select()
        オペコード詳細()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' With no row selected, オペコード詳細 is not called.
        If Form1.リスト(Form1.TabControl1.SelectedIndex).SelectedItems.Count = 0 Then Exit Sub
        オペコード詳細()
    End Sub

End Class
