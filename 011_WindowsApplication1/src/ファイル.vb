''' <summary>
''' Mirrors the Boolean file-read setting in two radio buttons: on load False checks RB_mem_R and
''' True checks RB_file_R, and the selection is written back to My.Settings on closing.
''' </summary>
Public Class ファイル

    '[Form3.   読込設定]
    Private Sub ファイル_Load(ByVal sender As System.Object,
                                     ByVal e As System.EventArgs) _
                                     Handles MyBase.Load
        If My.Settings.ファイル読込設定 = False Then
            RB_mem_R.Checked = True
        Else
            RB_file_R.Checked = True
        End If
    End Sub
    ''' <summary>
    ''' Stores the choice however the form is closed, including the title bar.
    ''' </summary>
    Private Sub Form1_Closing(ByVal sender As Object,
                                     ByVal e As System.ComponentModel.CancelEventArgs) _
                                     Handles Me.Closing
        If RB_mem_R.Checked Then
            My.Settings.ファイル読込設定 = False
        Else
            My.Settings.ファイル読込設定 = True
        End If
    End Sub
    Private Sub Button_close_Click(ByVal sender As System.Object,
                                   ByVal e As System.EventArgs) _
    Handles Button_close.Click
        If RB_mem_R.Checked Then
            My.Settings.ファイル読込設定 = False
        Else
            My.Settings.ファイル読込設定 = True
        End If
        ' Close raises Closing too, which writes the same value again.
        Me.Close()
    End Sub
End Class
