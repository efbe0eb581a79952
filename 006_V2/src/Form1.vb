''' <summary>
''' The main window: its menu opens the tool's windows.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' Each Show here reuses the form's default instance, so repeated clicks bring back one window,
    ''' while 保存設定 below gets a new instance each time.
    ''' </summary>
    Private Sub 対応タイトルToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 対応タイトルToolStripMenuItem.Click
        対応タイトル.Show()
    End Sub

    Private Sub FDSCRC確認ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FDSCRC確認ToolStripMenuItem.Click
        Form5.Show()
    End Sub

    Private Sub NCF作成ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NCF作成ToolStripMenuItem.Click
        NCF作成.Show()
    End Sub

    Private Sub 保存設定ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 保存設定ToolStripMenuItem.Click
        ' A new modal instance per click: its FormClosing handler writes My.Settings before
        ' ShowDialog returns here.
        Dim 保存設定 As New 保存設定
        保存設定.ShowDialog(Me)
    End Sub

    Private Sub コマンドパッチToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles コマンドパッチToolStripMenuItem.Click
        コマンドパッチ.Show()
    End Sub

End Class
