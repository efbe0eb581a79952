Imports System.Diagnostics
Imports Xunit

Public Class QuitTests

    ''' <summary>終了 ends the whole process, so this test runs itself once more in a child runner
    ''' (marked by PART005_QUIT), where it clicks 終了 and the runner never gets to report.</summary>
    <Fact>
    Public Sub QuitEndsTheProgram()
        If Environment.GetEnvironmentVariable("PART005_QUIT") = "1" Then
            Dim f = Main()
            Console.WriteLine("quitting")
            f.MenuItem_終了.PerformClick()
            Console.WriteLine("still running")
            Return
        End If
        Dim start As New ProcessStartInfo("mono", """" & Environment.GetCommandLineArgs()(0) & """ """ & New Uri(GetType(QuitTests).Assembly.CodeBase).LocalPath & """ -method Part005.Tests.QuitTests.QuitEndsTheProgram") With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        start.EnvironmentVariables("PART005_QUIT") = "1"
        Using child = Process.Start(start)
            Dim output = child.StandardOutput.ReadToEnd()
            Assert.True(child.WaitForExit(60000))
            Assert.Equal(0, child.ExitCode)
            Assert.Contains("quitting", output)
            Assert.DoesNotContain("still running", output)
            Assert.DoesNotContain("Finished:", output)
        End Using
    End Sub

End Class
