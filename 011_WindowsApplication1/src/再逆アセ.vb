''' <summary>
''' A dialog that chooses a block of rows in the current tab's list, starting at the selected row.
''' It writes the start and end byte addresses to Form1.S_BADD_I and Form1.E_BADD_I. Load clears
''' Form1.行数 and fills in the start address. It then sets the row count to 2 and computes the end
''' address. Later row-count changes recompute the end address once Form1.初期 is False. Only Button1
''' copies the row count to Form1.行数.
''' </summary>
Public Class 再逆アセ
    Dim List As System.Windows.Forms.ListView
    Dim H_bank As Integer

    Private Sub 部分再逆アセ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Form1.行数 = 0

        List = Form1.リスト(Form1.TabControl1.SelectedIndex)

        If List.Items.Count <> 0 Then

            Dim Last_index As Integer = NUD_行数.Value + List.SelectedItems(0).Index - 1

            ' If the selected row is the last row, there is no later row to extend the range to,
            ' so the dialog stays disabled.
            If List.Items.Count - 1 = List.SelectedItems(0).Index Then

                Label_開始アドレス.Text = "----"
                Label_終了アドレス.Text = "---- (----)"

                Label3.Text = "最終アドレスのため再逆アセンブルできません"

                Button1.Enabled = False

                Exit Sub
            End If

            Dim List_R As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem 'リスト動作用

            Dim Start_ADD As Integer = Convert.ToInt32(List.SelectedItems(0).Text, 16) + Form1.OFF_SET

            Dim Start_adres As String = Hex(Start_ADD).PadLeft(4, "0"c)

            Form1.S_BADD_I = Start_ADD

            Label_開始アドレス.Text = Start_adres

            ' This assignment recomputes the end address only when Form1.初期 is already False, so
            ' the explicit call that follows covers the first opening.
            NUD_行数.Value = 2

            終了アドレス()

        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Form1.行数 = CInt(NUD_行数.Value)
        Me.Close()
    End Sub


    Sub 終了アドレス()
        List = Form1.リスト(Form1.TabControl1.SelectedIndex)

        Dim 選択行 As Integer = List.SelectedItems(0).Index
        Dim 終了行 As Integer = NUD_行数.Value + 選択行 - 1

        ' Lowering the count raises ValueChanged, so the count steps back down until the end row
        ' exists.
        If List.Items.Count - 1 < 終了行 Then

            NUD_行数.Value = NUD_行数.Value - 1
            Exit Sub

        End If

        List.Items(終了行).Selected = True

        List.Select()

        Dim List_R As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem 'リスト動作用

        List_R = List.SelectedItems(0)

        Dim S_text As String = List_R.SubItems(1).Text

        Dim OFS_SET As Integer

        ' Each byte is shown as two hex digits plus a separating space, so OFS_SET is the byte
        ' count minus one. For example, "A9 01" has length 5, giving 1, so an end row at C000 ends
        ' at C001.
        Select Case S_text.Length

            Case 2

                OFS_SET = 0
            Case 5

                OFS_SET = 1

            Case 8

                OFS_SET = 2

            Case 11

                OFS_SET = 3

            Case 14

                OFS_SET = 4

        End Select

        Dim 変換後終了アドレス As Integer = Convert.ToInt32(List_R.Text, 16) + OFS_SET

        Dim Last_ADDRESS_text As String = Hex(変換後終了アドレス).PadLeft(4, "0"c)

        Dim 開始アドレス As Integer = Form1.開始アドレス_リスト別(Form1.TabControl1.SelectedIndex)
        Dim レングス As Integer = Form1.レングス_リスト別(Form1.TabControl1.SelectedIndex)

        ' An end byte past the tab's start plus length minus one is rejected, and the previous
        ' selection is restored.
        If 開始アドレス + レングス - 1 < 変換後終了アドレス Then

            List.Items(選択行).Selected = True '元に戻す

            List.Select()

            NUD_行数.Value = NUD_行数.Value - 1

            Exit Sub

        End If

        Form1.E_BADD_I = 変換後終了アドレス

        Label_終了アドレス.Text = List_R.Text & " (" & Last_ADDRESS_text & ")"

        List.Items(選択行).Selected = True '元に戻す

        List.Select()

        Form1.初期 = False

    End Sub

    Private Sub NUD_行数_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NUD_行数.ValueChanged
        If Form1.初期 = False Then

            終了アドレス()

        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
