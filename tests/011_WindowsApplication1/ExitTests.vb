Imports Xunit

Public Class ExitTests

    ''' <summary>A test run only in the child process that ExitMenuEndsTheProgram starts.</summary>
    Public Class ChildFactAttribute
        Inherits FactAttribute
        Public Sub New()
            If Environment.GetEnvironmentVariable("PART011_CHILD") Is Nothing Then Skip = "runs in the child process of ExitMenuEndsTheProgram"
        End Sub
    End Class

    <ChildFact>
    Public Sub ClickExit()
        Dim form = WindowsApplication1.My.MyProject.Forms.Form1
        form.Show()
        form.MenuItem_終了.PerformClick()
    End Sub

    <Fact>
    Public Sub ExitMenuEndsTheProgram()
        ' 終了 ends the whole process at once, so it is clicked in a child test run.
        Dim start As New ProcessStartInfo("mono", """" & Environment.GetCommandLineArgs()(0) & """ """ & New Uri(GetType(ExitTests).Assembly.CodeBase).LocalPath & """ -method Part011.Tests.ExitTests.ClickExit") With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        start.EnvironmentVariables("PART011_CHILD") = "1"
        Using child = Process.Start(start)
            Dim output = child.StandardOutput.ReadToEnd()
            Assert.True(child.WaitForExit(60000))
            Assert.True(child.ExitCode = 0, output)
            Assert.Contains("Starting:    Part011.Tests", output)
            Assert.DoesNotContain("Finished:", output)
        End Using
    End Sub

End Class
