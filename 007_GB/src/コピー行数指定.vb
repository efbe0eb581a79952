''' <summary>
''' Asks how many rows to copy, starting at the row selected in the active tab's list view. The
''' count goes back through Form1.行数, which stays 0 unless Button1 is clicked. Whenever the count
''' changes, 終了アドレス shows the last row's address by selecting that row and then selecting the start
''' row again.
''' </summary>
Public Class コピー行数指定
    Dim List As ListView

    Private Sub Form8_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Form1.行数 = 0

        List = Form1.リスト(Form1.TabControl1.SelectedIndex)

        If List.Items.Count = 0 Then
            Exit Sub
        End If

        Dim ListDr1 As New ListViewItem()

        ListDr1 = List.SelectedItems(0)
        Label_開始アドレス.Text = "$" & ListDr1.Text & " -"
        ' Assigning a new value raises ValueChanged, which also runs 終了アドレス.
        NumericUpDown_コピー行数.Value = 2
        終了アドレス()

        Form1.行数 = 0

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Form1.行数 = Convert.ToInt32(NumericUpDown_コピー行数.Value)
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub NumericUpDown_コピー行数_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_コピー行数.ValueChanged
        終了アドレス()
    End Sub

    Sub 終了アドレス()

        List = Form1.リスト(Form1.TabControl1.SelectedIndex)

        If List.Items.Count = 0 Then
            Exit Sub
        End If

        ' Start index 5 with count 2 gives 6; if the list has only 6 rows, the check below exits
        ' and the end label keeps its old text.
        Dim i As Integer = List.SelectedItems(0).Index + NumericUpDown_コピー行数.Value - 1

        If List.Items.Count - 1 < i Then
            Exit Sub
        End If

        List.Items(i).Selected = True
        List.Select()

        Dim ListDr1 As New ListViewItem()

        ListDr1 = List.SelectedItems(0)
        Label_終了アドレス.Text = "$" & ListDr1.Text

        List.Items(CInt(i - NumericUpDown_コピー行数.Value + 1)).Selected = True
        List.Select()

    End Sub
End Class
