''' <summary>
''' The start: the built program, started under Mono as its users start it, on the test's display.
''' </summary>
Public Class StartTests

    ' The visible windows whose title is the program's, as xdotool lists them.
    Private Shared Function Windows() As String()
        Using tool As Process = Process.Start(New ProcessStartInfo("xdotool", "search --onlyvisible --name ""^CerebralPowerTraining - """) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim output As String = tool.StandardOutput.ReadToEnd()
            tool.WaitForExit()
            Return output.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
        End Using
    End Function

    <Fact>
    Public Sub Program_ComesUpWithItsMainWindow_AndRunsUntilClosed()
        ' The test run copies the program's assembly elsewhere; the build puts it beside the tests.
        Dim exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "CerebralPowerTraining.exe")
        ' Windows that this test host's own forms left behind are not the program's.
        Dim before As String() = Windows()
        Using program As Process = Process.Start(New ProcessStartInfo("mono", """" & exe & """") With {.UseShellExecute = False})
            Try
                Dim window As String = Nothing
                Dim deadline As DateTime = DateTime.Now.AddSeconds(30)
                Do While window Is Nothing AndAlso DateTime.Now < deadline
                    Threading.Thread.Sleep(500)
                    window = Windows().Except(before).FirstOrDefault()
                Loop
                Assert.NotNull(window)
                Threading.Thread.Sleep(1000)
                Assert.False(program.HasExited)
                ' Alt+X is the mnemonic of the exit button.
                Process.Start(New ProcessStartInfo("xdotool", "windowfocus --sync " & window & " key alt+x") With {.UseShellExecute = False}).WaitForExit()
                Assert.True(program.WaitForExit(10000))
                Assert.Equal(0, program.ExitCode)
            Finally
                If Not program.HasExited Then program.Kill()
            End Try
        End Using
    End Sub

End Class
