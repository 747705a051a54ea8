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
            Dim main = Xdotool("search --sync --name ^ShutDown$")
            Assert.NotEmpty(main)
            second = Process.Start(start)
            Dim box = Xdotool("search --sync --name ""^Power Control Timer$""")
            Assert.NotEmpty(box)
            ' The message box closes on the key press, so xdotool's key release finds no window.
            Xdotool("key --window " & box & " Return")
            Assert.True(second.WaitForExit(15000), "the second start did not end")
            Assert.Equal(0, second.ExitCode)
            Assert.False(first.HasExited)
            ' The close button, Clzpnl, sits 4 pixels from the right edge of the header; the window
            ' may be scaled to its font, so the click is placed from the window's width.
            Dim width = Xdotool("getwindowgeometry --shell " & main).Split(ControlChars.Lf).First(Function(line) line.StartsWith("WIDTH=")).Substring(6)
            Xdotool("mousemove --window " & main & " " & (CInt(width) - 20) & " 14 click 1")
            Assert.True(first.WaitForExit(15000), "the first start did not end after its close button")
            Assert.Equal(0, first.ExitCode)
        Finally
            For Each started In {first, second}
                If started IsNot Nothing AndAlso Not started.HasExited Then started.Kill()
            Next
        End Try
    End Sub
End Class
