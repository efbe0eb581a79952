' Handles the form's search-panel toggle, hex-only text input, the upper/lower-case menu choice
' and row colour marks in list. The toggle button's caption doubles as the panel state, so both
' 検索ボタン and the click handler read it. The case menu keeps its two items mutually exclusive and
' saves the choice to My.Settings. Each colour handler follows one pattern: call リスト判定, stop if
' リスト表示 is False, then recolour the first selected row.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Button_検索表示非表示_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_検索表示非表示.Click
        '解像度取得
        Dim 画面サイズ As Rectangle = Screen.PrimaryScreen.WorkingArea
        ' Read before resizing so the current height carries over when only the width changes.
        Dim 高さ As Integer = Me.Height
        ' The caption is the only record of state. "<< 検索" means the panel is open, so this branch
        ' narrows the form to 450 and flips the caption; the other branch widens it to 630.
        ' Minimum and maximum share the width, which locks it, while the height can range from 480
        ' up to the working-area height.
        If Button_検索表示非表示.Text = "<< 検索" Then
            Me.Size = New System.Drawing.Size(450, 高さ)
            Me.MinimumSize = New System.Drawing.Size(450, 480)
            Me.MaximumSize = New System.Drawing.Size(450, 画面サイズ.Height)
            Button_検索表示非表示.Text = "検索 >>"
        Else
            Me.Size = New System.Drawing.Size(630, 高さ)
            Me.MinimumSize = New System.Drawing.Size(630, 480)
            Me.MaximumSize = New System.Drawing.Size(630, 画面サイズ.Height)
            Button_検索表示非表示.Text = "<< 検索"
        End If
    End Sub

    ''' <summary>
    ''' Opens the panel only when it is collapsed; if it is already open nothing happens, so
    ''' repeated calls never close it.
    ''' </summary>
    Public Sub 検索ボタン()
        If Button_検索表示非表示.Text = "検索 >>" Then
            Button_検索表示非表示.PerformClick()
        End If
    End Sub

    '数字とAF縛り
    Private Sub TextBox_任意データ_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_オペランド.KeyPress, TextBox_オペコード.KeyPress, TextBox_リスト1_アドレスジャンプ.KeyPress, TextBox_リスト2_アドレスジャンプ.KeyPress, TextBox_リスト3_アドレスジャンプ.KeyPress, TextBox_リスト4_アドレスジャンプ.KeyPress, TextBox_コード3行_1行.KeyPress, TextBox_コード3行_2行.KeyPress, TextBox_コード3行_3行.KeyPress
        ' Accepts 0-9, A-F in either case, and backspace. Any other key, e.g. "G" or "-", sets
        ' Handled and is not inserted.
        If e.KeyChar < "0"c OrElse e.KeyChar > "9"c Then
            '数字でなくてBackSpaceでもない時
            If e.KeyChar <> "A"c AndAlso e.KeyChar <> "a"c AndAlso e.KeyChar <> "B"c AndAlso e.KeyChar <> "b"c AndAlso e.KeyChar <> "C"c AndAlso e.KeyChar <> "c"c AndAlso e.KeyChar <> "D"c AndAlso e.KeyChar <> "d"c AndAlso e.KeyChar <> "E"c AndAlso e.KeyChar <> "e"c AndAlso e.KeyChar <> "F"c AndAlso e.KeyChar <> "f"c AndAlso e.KeyChar <> Microsoft.VisualBasic.vbBack Then
                '入力を無効にする
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub ToolStripMenuItem_大文字_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_大文字.Click, ToolStripMenuItem_小文字.Click

        Dim ミリオン As System.Windows.Forms.ToolStripMenuItem = Nothing
        Dim トレフ As System.Windows.Forms.ToolStripMenuItem() = New System.Windows.Forms.ToolStripMenuItem(1) {ToolStripMenuItem_大文字, ToolStripMenuItem_小文字}
        ' The clicked item is checked and the other is unchecked, so the pair acts like radio
        ' options even when the same item is clicked twice.
        For Each ミリオン In トレフ
            If Object.ReferenceEquals(ミリオン, sender) Then
                ミリオン.CheckState = CheckState.Checked
            Else
                ミリオン.CheckState = CheckState.Unchecked
            End If
        Next

        ' The saved value is True for upper case and False for lower case.
        If ToolStripMenuItem_大文字.Checked = True Then
            My.Settings.文字_大小 = True
        Else
            My.Settings.文字_大小 = False
        End If

    End Sub

    Private Sub ToolStripMenuItem_チェック外す_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_チェック外す.Click
        リスト判定()
        If リスト表示 = False Then
            Exit Sub
        End If
        ' Only the first selected row is recoloured. SystemColors.Window restores the default
        ' background.
        Dim num As Integer = list.SelectedItems(0).Index
        list.Items(num).BackColor = SystemColors.Window
    End Sub

    Private Sub ToolStripMenuItem_チェック青_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_チェック青.Click
        リスト判定()
        If リスト表示 = False Then
            Exit Sub
        End If
        Dim num As Integer = list.SelectedItems(0).Index
        ' This handler and its siblings differ only in colour: SkyBlue, Pink or Yellow.
        list.Items(num).BackColor = Color.SkyBlue

    End Sub

    Private Sub ToolStripMenuItem_チェック赤_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_チェック赤.Click
        リスト判定()
        If リスト表示 = False Then
            Exit Sub
        End If
        Dim num As Integer = list.SelectedItems(0).Index
        list.Items(num).BackColor = Color.Pink
    End Sub

    Private Sub ToolStripMenuItem1_チェック黄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1_チェック黄.Click
        リスト判定()
        If リスト表示 = False Then
            Exit Sub
        End If
        Dim num As Integer = list.SelectedItems(0).Index
        list.Items(num).BackColor = Color.Yellow
    End Sub


End Class
