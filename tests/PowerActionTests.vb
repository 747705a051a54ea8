''' <summary>
''' Checks the four action panels on the main window. With a valid time, the time is stored in the
''' settings and the timer box that opens runs the action's command when its countdown ends. With an
''' empty time, exactly one error is shown and no box opens.
''' </summary>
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
                       ' Only the minutes are set, so the stored string has an empty hours field
                       ' and seconds of 0, giving "|1|0|" followed by the action.
                       main.MinutesComboBox.Text = "1"
                       WhileModal(Function()
                                      Dim box = App.Forms.Showtimer
                                      If Not box.Visible Then Return False
                                      stored = String.Join("|", App.Settings.hours, App.Settings.mins, App.Settings.secs, App.Settings.act)
                                      ' A one-minute countdown needs 60 ticks, so 100 is enough;
                                      ' ticking stops as soon as Timer1 is disabled.
                                      TickUntilStopped(box, 100)
                                      Return True
                                  End Function, Sub() Raise(main.Controls.Find(panel, True).Single(), "OnClick"))
                   End Sub)
        Assert.Equal("|1|0|" & act, stored)
        Assert.Equal(command, WaitForLog())
    End Sub

    <Theory>
    <InlineData("Shutdownpnl")>
    <InlineData("Restartpnl")>
    <InlineData("Lgofpnl")>
    <InlineData("lockpnl")>
    Sub EmptyTimeIsOneErrorAndStartsNoCountdown(panel As String)
        Dim captions As New List(Of String)
        Dim opened As Boolean = False
        Dim result As String = Nothing
        OnUiThread(Sub()
                       Dim main = App.Forms.Form1
                       main.Show()
                       ' A time stored before stays in the settings.
                       App.Settings.mins = "5"
                       WhileModal(Function()
                                      ' The m_Showtimer field is read directly, because the
                                      ' Showtimer property would create a box while polling.
                                      Dim box = App.Forms.m_Showtimer
                                      If box IsNot Nothing AndAlso box.Visible Then
                                          opened = True
                                          box.Close()
                                      End If
                                      Return CloseMessageBoxes(captions)
                                  End Function, Sub() Raise(main.Controls.Find(panel, True).Single(), "OnClick"))
                       result = String.Join("|", main.Visible, opened, captions.Count)
                   End Sub)
        ' The main window stays visible, no box ever appeared, and one message box was closed.
        Assert.Equal("True|False|1", result)
    End Sub
End Class
