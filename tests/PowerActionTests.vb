Public Class PowerActionTests
    <Theory>
    <InlineData("Shutdownpnl", "ShutDown", "shutdown -s -t 00")>
    <InlineData("Restartpnl", "Restart", "shutdown -r -t 00")>
    <InlineData("Lgofpnl", "Log off", "shutdown.exe -l")>
    <InlineData("lockpnl", "Lock", "Rundll32.exe user32.dll,LockWorkStation")>
    Sub PanelStoresTheTimeAndTheTimerBoxRunsTheCommandAtItsEnd(panel As String, act As String, command As String)
        File.Delete(LogPath)
        Dim stored As String = Nothing
        OnUiThread(Sub()
                       Dim main = App.Forms.Form1
                       main.Show()
                       main.TextBox2.Text = "1"
                       WhileModal(Function()
                                      Dim box = App.Forms.Showtimer
                                      If Not box.Visible Then Return False
                                      stored = String.Join("|", App.Settings.hours, App.Settings.mins, App.Settings.secs, App.Settings.act)
                                      TickUntilStopped(box, 100)
                                      Return True
                                  End Function, Sub() Raise(main.Controls.Find(panel, True).Single(), "OnClick"))
                   End Sub)
        Assert.Equal("|1|0|" & act, stored)
        Assert.Equal(command, WaitForLog())
    End Sub

    <Fact>
    Sub EmptyTimeStartsNoCountdownAndGoesBackToTheMainWindow()
        Dim captions As New List(Of String)
        Dim result As String = Nothing
        OnUiThread(Sub()
                       Dim main = App.Forms.Form1
                       main.Show()
                       Dim box = App.Forms.Showtimer
                       WhileModal(Function() CloseMessageBoxes(captions), Sub() Raise(main.Shutdownpnl, "OnClick"))
                       result = String.Join("|", main.Visible, box.Timer1.Enabled, App.Settings.mins)
                   End Sub)
        Assert.Equal("True|False|", result)
        Assert.Equal(3, captions.Count)
        Assert.Equal("Error", captions.Last())
    End Sub
End Class
