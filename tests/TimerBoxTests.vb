''' <summary>
''' Checks the timer box by raising its ticks by hand. Seconds count down from 60 while minutes and
''' hours count the elapsed time. The action fires only when both hour and minute reach the target.
''' The remaining-time text uses singular or plural units.
''' </summary>
Public Class TimerBoxTests
    <Fact>
    Sub CountsAMinuteWhenTheSecondsReachZeroAndSixtyMinutesAsAnHour()
        OnUiThread(Sub()
                       Dim box = OpenBox("2", "5", "ShutDown")
                       Dim labels = Function() box.seclbl.Text & "|" & box.minlbl.Text & "|" & box.hourlbl.Text
                       ' Each tick takes one second off: 59 ticks leave 1, and the 60th shows 0
                       ' and adds a minute.
                       Tick(box, 59)
                       Assert.Equal("1|00|00", labels())
                       Tick(box, 1)
                       Assert.Equal("0|1|00", labels())
                       Assert.True(box.Timer1.Enabled)
                       ' A further 3539 ticks reach 59 minutes with 1 second left; the next tick
                       ' turns 60 minutes into 1 hour and resets the minutes to 0.
                       Tick(box, 58 * 60 + 59)
                       Assert.Equal("1|59|00", labels())
                       Tick(box, 1)
                       Assert.Equal("0|0|1", labels())
                   End Sub)
    End Sub

    <Fact>
    Sub HoursAndMinutesTargetFiresOnlyWhenBothMatch()
        File.Delete(LogPath)
        Dim firedAt As New List(Of String)
        OnUiThread(Sub()
                       ' A target of 1h5m fires at 1:5 and a target of 1h0m fires at 1:0; 4200
                       ' ticks exceed both, so an early stop shows the match.
                       For Each mins In {"5", "0"}
                           Dim box = OpenBox("1", mins, "Lock")
                           TickUntilStopped(box, 70 * 60)
                           firedAt.Add(box.hourlbl.Text & ":" & box.minlbl.Text)
                           ' Disposing the box lets the next OpenBox get a new instance from
                           ' App.Forms.
                           box.Dispose()
                       Next
                   End Sub)
        Assert.Equal({"1:5", "1:0"}, firedAt)
        Assert.Equal("Rundll32.exe user32.dll,LockWorkStation" & vbLf & "Rundll32.exe user32.dll,LockWorkStation", WaitForLog(2))
    End Sub

    <Fact>
    Sub RemainingTimeText()
        Dim texts As New List(Of String)
        OnUiThread(Sub()
                       For Each time In {"1:5", "2:5", ":1", ":5"}
                           Dim box = OpenBox(time.Split(":"c)(0), time.Split(":"c)(1), "Restart")
                           texts.Add(box.Label1.Text.Substring(box.Label1.Text.IndexOf(" in ")))
                           If time = ":5" Then
                               ' After 2 of the 5 minutes the text reads 3mins, so it is
                               ' recomputed from the remaining time as ticks arrive.
                               Tick(box, 2 * 60)
                               texts.Add(box.Label1.Text.Substring(box.Label1.Text.IndexOf(" in ")))
                           End If
                           box.Dispose()
                       Next
                   End Sub)
        Assert.Equal({" in 1hr 5mins", " in 2hrs 5mins", " in 1min", " in 5mins", " in 3mins"}, texts)
    End Sub
End Class
