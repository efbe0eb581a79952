Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub 逆アセ開始(ByVal プログレス As Integer, ByVal 逆アセ終了 As Integer)

        ';開始位置と終了位置が決まったら、逆アセンブラを開始する
        list.BeginUpdate()

        ProgressBar1.Value = 0
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = プログレス

        ' The body runs at least once, and the loop ends only when ROMアドレス passes 逆アセ終了, so the
        ' called routines must advance it.
        Do
            逆アセ内部処理(ROMアドレス, 逆アセ終了) ';逆アセンブラ処理
            アセンブラ表示()

            ' The step is reset to 次アドレス on each pass before the bar advances.
            ProgressBar1.Step = 次アドレス 'プログレスを
            ProgressBar1.PerformStep()
        Loop While ROMアドレス <= 逆アセ終了

        list.EndUpdate()

        ProgressBar1.Value = 0
    End Sub
End Class
