' Handles form events that keep a text box, a pair of menu items and list item background colours
' in step with user choices. The radio button handler fills TxtBox_NESファイル from entry 0 or 1 of
' FileName_TEXT, the letter-case menu handler keeps its two items mutually exclusive and saves the
' choice in My.Settings, and the four colour handlers share one pattern: call リスト判定, stop if リスト表示
' is False, then recolour the first selected list item.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' CheckedChanged also fires when the button is unchecked, so the Else branch switches the text
    ''' back to entry 1.
    ''' </summary>
    Private Sub RButton_FDSFILE_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RButton_FDSFILE.CheckedChanged
        If RButton_FDSFILE.Checked = True Then
            TxtBox_NESファイル.Text = FileName_TEXT(0)
        Else
            TxtBox_NESファイル.Text = FileName_TEXT(1)
        End If
    End Sub

    Private Sub ToolStripMenuItem_大文字_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_大文字.Click, ToolStripMenuItem_小文字.Click
        'sender ... クリックしたコントロール
        Dim co As ToolStripMenuItem
        ' The clicked item becomes Checked and the other Unchecked.
        For Each co In {ToolStripMenuItem_大文字, ToolStripMenuItem_小文字}
            If System.Object.ReferenceEquals(co, sender) = True Then
                '同じものの時
                co.CheckState = CheckState.Checked
            Else
                '違うものの時
                co.CheckState = CheckState.Unchecked
            End If
        Next

        ' The setting is True only when 大文字 ended up checked.
        If ToolStripMenuItem_大文字.Checked = True Then
            My.Settings.文字_大小 = True
        Else
            My.Settings.文字_大小 = False
        End If
    End Sub


    Private Sub ToolStripMenuItem_チェック外す_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_チェック外す.Click
        Dim Index_ As Integer
        リスト判定()
        ' リスト表示 is read only after リスト判定 has run.
        If リスト表示 = False Then Exit Sub
        ' Only the first selected item is recoloured.
        Index_ = list.SelectedItems(0).Index
        '選択されているインデックスで処理

        list.Items(Index_).BackColor = System.Drawing.SystemColors.Window

    End Sub

    Private Sub ToolStripMenuItem_チェック青_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_チェック青.Click
        Dim Index_ As Integer
        リスト判定()
        If リスト表示 = False Then Exit Sub
        Index_ = list.SelectedItems(0).Index
        '選択されているインデックスで処理
        list.Items(Index_).BackColor = System.Drawing.Color.SkyBlue

    End Sub

    Private Sub ToolStripMenuItem_チェック赤_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_チェック赤.Click
        Dim Index_ As Integer
        リスト判定()
        If リスト表示 = False Then Exit Sub
        Index_ = list.SelectedItems(0).Index
        '選択されているインデックスで処理
        list.Items(Index_).BackColor = System.Drawing.Color.Pink

    End Sub

    Private Sub ToolStripMenuItem1_チェック黄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1_チェック黄.Click
        Dim Index_ As Integer
        リスト判定()
        If リスト表示 = False Then Exit Sub
        Index_ = list.SelectedItems(0).Index
        '選択されているインデックスで処理
        list.Items(Index_).BackColor = System.Drawing.Color.Yellow

    End Sub

End Class
