Imports Xunit

Public Class QuitTests

    ''' <summary>終了 ends the whole process, so this test runs itself once more in a child runner
    ''' where it clicks 終了 and the runner never gets to report.</summary>
    <Fact>
    Public Sub QuitEndsTheProgram()
        If UI.InChild Then
            Main().MenuItem_終了.PerformClick()
            Return
        End If
        Assert.True(UI.EndsInChild(GetType(QuitTests), NameOf(QuitEndsTheProgram)))
    End Sub

End Class
