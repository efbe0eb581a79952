''' <summary>
''' Dialog for choosing how many list rows to copy, starting at the selected row of the list on
''' Form1's current tab. Load shows the start address, each count change recomputes the end address,
''' and only the OK button writes the count back to Form1.行数.
''' </summary>
Public Class コピー行数指定
    Dim List As ListView

    Private Sub Form8_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        List = Form1.リスト(Form1.TabControl1.SelectedIndex)

        If List.Items.Count <> 0 Then
            Dim Temp As New ListViewItem
            Temp = List.SelectedItems(0)
            Label_開始アドレス.Text = "$" & Temp.Text & " -"
            NumericUpDown_コピー行数.Value = 2
            終了アドレス()
            ' Reset to 0 so that closing without OK leaves no count.
            Form1.行数 = 0
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Form1.行数 = NumericUpDown_コピー行数.Value
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub NumericUpDown_コピー行数_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_コピー行数.ValueChanged
        終了アドレス()
    End Sub

    Public Sub 終了アドレス()
        List = Form1.リスト(Form1.TabControl1.SelectedIndex)

        If List.Items.Count <> 0 Then
            Dim i1 As Integer = List.SelectedItems(0).Index
            ' End index is start plus count minus one, e.g. start 5 with count 3 gives 7.
            Dim i2 As Integer = i1 + (NumericUpDown_コピー行数.Value - 1)

            ' A range past the last row leaves the end label unchanged.
            If List.Items.Count - 1 < i2 Then
            Else
                List.Items(i2).Selected = True
                List.Select()

                Dim Temp As New ListViewItem
                Temp = List.SelectedItems(0)
                Label_終了アドレス.Text = "$" & Temp.Text

                ' Reselect the start row after reading the end row's address.
                List.Items(i1).Selected = True
                List.Select()
            End If
        End If
    End Sub
End Class
