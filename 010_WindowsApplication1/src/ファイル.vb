''' <summary>
''' Mirrors the boolean setting ファイル読込設定 in two radio buttons: on load, True checks RB_file_R and
''' False checks RB_mem_R, and on closing it becomes False only when RB_mem_R is checked.
''' </summary>
Public Class ファイル

    Private Sub ファイル_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If My.Settings.ファイル読込設定 = False Then
            RB_mem_R.Checked = True
        Else
            RB_file_R.Checked = True
        End If
    End Sub

    Private Sub Form1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If RB_mem_R.Checked = True Then
            My.Settings.ファイル読込設定 = False
        Else
            My.Settings.ファイル読込設定 = True
        End If
    End Sub


    ''' <summary>
    ''' Writes the same value as Form1_Closing, which Close() then raises, so the setting ends up
    ''' matching the radio buttons.
    ''' </summary>
    Private Sub Button_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_close.Click
        If RB_mem_R.Checked = True Then
            My.Settings.ファイル読込設定 = False
        Else
            My.Settings.ファイル読込設定 = True
        End If
        Close()
    End Sub

End Class
