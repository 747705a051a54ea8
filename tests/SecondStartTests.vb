Public Class SecondStartTests
    ''' <summary>Runs xdotool on the test display, waiting at most 30 seconds, and returns what it prints.</summary>
    Private Function Xdotool(arguments As String) As String
        Using tool = Process.Start(New ProcessStartInfo("timeout", "30 xdotool " & arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim output = tool.StandardOutput.ReadToEnd().Trim()
            tool.WaitForExit()
            Return output
        End Using
    End Function

    <Fact>
    Sub ASecondStartIsRefusedWhileTheFirstRuns()
        Dim start As New ProcessStartInfo(Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/start"))) With {.UseShellExecute = False}
        Dim first = Process.Start(start)
        Dim second As Process = Nothing
        Try
            Assert.NotEmpty(Xdotool("search --sync --name ^ShutDown$"))
            second = Process.Start(start)
            Dim box = Xdotool("search --sync --name ""^Power Control Timer$""")
            Assert.NotEmpty(box)
            ' The message box closes on the key press, so xdotool's key release finds no window.
            Xdotool("key --window " & box & " Return")
            Assert.True(second.WaitForExit(15000), "the second start did not end")
            Assert.False(first.HasExited)
        Finally
            For Each started In {first, second}
                If started IsNot Nothing AndAlso Not started.HasExited Then started.Kill()
            Next
        End Try
    End Sub
End Class
