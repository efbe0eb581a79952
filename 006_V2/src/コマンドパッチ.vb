''' <summary>
''' Lists the shared COM and PACH strings in two list views and shows how many there are of each.
''' </summary>
Public Class コマンドパッチ

    ' The button is usable once a title's commands have been taken in.
    Private Sub コマンドパッチ_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Button_取得.Enabled = COM IsNot Nothing
    End Sub

    Private Sub Button_取得_Click(sender As Object, e As EventArgs) Handles Button_取得.Click

        ' Both lists are cleared first, so pressing the button again refreshes them instead of
        ' appending.
        ListView_コマンド.Items.Clear()
        ListView_パッチ.Items.Clear()

        Dim i As Integer
        Dim COM_LEN As Integer = COM.Length
        For i = 0 To COM_LEN - 1
            ListView_コマンド.Items.Add(New ListViewItem(COM(i)))
        Next
        Label_COM.Text = "コマンド数：" & COM_LEN

        Dim PACH_LEN As Integer = PACH.Length
        ' An empty first PACH entry is taken to mean no patches, so the list stays empty and the
        ' count shows 0.
        If PACH(0) = "" Then
            PACH_LEN = 0
        Else
            For i = 0 To PACH_LEN - 1
                ListView_パッチ.Items.Add(New ListViewItem(PACH(i)))
            Next
        End If
        Label_PACH.Text = "パッチ数：" & PACH_LEN

    End Sub


End Class
