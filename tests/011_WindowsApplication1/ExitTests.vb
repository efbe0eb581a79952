Imports Xunit

Public Class ExitTests

    ''' <summary>終了 ends the whole process at once, so it is clicked in a child test run.</summary>
    <Fact>
    Public Sub ExitMenuEndsTheProgram()
        If UI.InChild Then
            Dim form = WindowsApplication1.My.MyProject.Forms.Form1
            form.Show()
            form.MenuItem_終了.PerformClick()
            Return
        End If
        Assert.True(UI.EndsInChild(GetType(ExitTests), NameOf(ExitMenuEndsTheProgram)))
    End Sub

End Class
