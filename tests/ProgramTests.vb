' Both tests show a window titled Form1, so they stay in one class and never run at once.
Public Class ProgramTests

    <Fact>
    Public Sub ClosingTheMainWindowEndsTheProgram()
        Dim program = Process.Start(New ProcessStartInfo("mono", "WaitWindowTest.exe") With {
            .UseShellExecute = False, .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory})
        Try
            Dim deadline = DateTime.Now.AddSeconds(60)
            ' Polls the window list every 250 ms until a window titled Form1 appears, failing once
            ' the 60-second deadline passes.
            Do Until Run("wmctrl", "-l").Contains("Form1")
                Assert.True(DateTime.Now < deadline, "Form1 did not open")
                Threading.Thread.Sleep(250)
            Loop
            ' Asks the window manager to close Form1 as a user would, so the program's own
            ' shutdown path runs.
            Run("wmctrl", "-c Form1")
            Assert.True(program.WaitForExit(30000), "the program did not end when Form1 closed")
            Assert.Equal(0, program.ExitCode)
        Finally
            ' Ends a still-running process so a failed assertion leaves no Form1 window behind for
            ' the other test.
            If Not program.HasExited Then program.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub StartCountsToFiveInTheWaitWindowThenHidesIt()
        Using form As New Form1()
            form.Show()
            form.Button1.PerformClick()
            Assert.Equal("Counting: 5", form.WaitWindow1.Message)
            ' A hidden wait window is not visible, so no open form other than the main one may be
            ' visible.
            Assert.DoesNotContain(Application.OpenForms.Cast(Of Form)(), Function(f) f IsNot form AndAlso f.Visible)
        End Using
    End Sub

    Private Shared Function Run(ByVal command As String, ByVal arguments As String) As String
        Using tool = Process.Start(New ProcessStartInfo(command, arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            ' ReadToEnd returns only when the tool closes its output.
            Return tool.StandardOutput.ReadToEnd()
        End Using
    End Function

End Class
