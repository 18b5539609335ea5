Public Class QuitTests
    ' Beenden ends the process with End, so the runner starts this test again in a process of its
    ' own, where it clicks Beenden.
    <Fact>
    Sub QuitEndsTheProgram()
        If Environment.GetEnvironmentVariable("PHOTOTAGGER_QUIT") = "1" Then
            UI.Run(Sub() Start(NewData()).BeendenToolStripMenuItem.PerformClick())
            Environment.Exit(3)
        End If
        Dim child As New ProcessStartInfo("mono", "xunit.console.exe Phototagger.Tests.dll -noappdomain -method Phototagger.Tests.QuitTests.QuitEndsTheProgram") With
            {.UseShellExecute = False, .RedirectStandardOutput = True, .WorkingDirectory = Application.StartupPath}
        child.EnvironmentVariables("PHOTOTAGGER_QUIT") = "1"
        Using runner = Process.Start(child)
            Dim output = runner.StandardOutput.ReadToEnd()
            runner.WaitForExit()
            Assert.Equal(0, runner.ExitCode)
            Assert.DoesNotContain("Finished:", output)
        End Using
    End Sub
End Class
