''' <summary>
''' Drives the main window on a fresh UI thread per test, using OnUiThread to provide it. Controls
''' are triggered through their On... methods by Raise or PerformClick. WhileModal acts inside the
''' dialogs, message boxes and message loop that the triggered code blocks in. The first class runs
''' the whole application and checks the window it starts with. The second class checks the
''' timer-box toggle, the About dialog, the link and balloon clicks, the slide menu and header
''' dragging.
''' </summary>
Public Class MainWindowTests
    <Fact>
    Sub StartShowsTheMainWindowWithTheSettingsReset()
        ' Non-empty values are stored first, so the empty last field of the expected string shows
        ' that starting the application clears all four settings.
        App.Settings.hours = "1"
        App.Settings.mins = "5"
        App.Settings.secs = "0"
        App.Settings.act = "Lock"
        Dim seen As String = Nothing
        OnUiThread(Sub()
                       Dim application As New App.MyApplication()
                       ' Run blocks in the message loop, so the check runs from the WhileModal
                       ' timer and keeps returning False until Form1 is visible; closing Form1
                       ' then lets Run return.
                       WhileModal(Function()
                                      Dim main = App.Forms.Form1
                                      If Not main.Visible Then Return False
                                      ' The expected size of 0 by 0 shows that the slide menu
                                      ' starts collapsed.
                                      seen = String.Join("|", main.Label3.Text, main.slmenupnl.Size, App.Settings.hours & App.Settings.mins & App.Settings.secs & App.Settings.act)
                                      main.Close()
                                      Return True
                                  End Function, Sub() application.Run(New String() {}))
                   End Sub)
        Assert.Equal("Power Control Timer 1.0|{Width=0, Height=0}|", seen)
    End Sub
End Class

Public Class TrayAndMenuTests
    <Fact>
    Sub ShowHideTimerBoxWithNoTimerSetIsAnError()
        Dim captions As New List(Of String)
        OnUiThread(Sub()
                       Dim main = App.Forms.Form1
                       main.Show()
                       ' CloseMessageBoxes never returns True, so it keeps closing boxes until
                       ' PerformClick returns, and captions collects every box shown: exactly one,
                       ' captioned Error.
                       WhileModal(Function() CloseMessageBoxes(captions), Sub() main.ShowTimerBoxToolStripMenuItem.PerformClick())
                   End Sub)
        Assert.Equal({"Error"}, captions)
    End Sub

    <Fact>
    Sub ShowHideTimerBoxHidesAndShowsTheRunningTimerBox()
        Dim seen As New List(Of String)
        OnUiThread(Sub()
                       OpenBox("", "5", "ShutDown")
                       App.Settings.winstate = "False"
                       Dim main = App.Forms.Form1
                       ' Starting from a visible box with winstate False, the first click hides
                       ' it, sets winstate True and offers Show; the second click reverses all
                       ' three.
                       For i = 1 To 2
                           main.ShowTimerBoxToolStripMenuItem.PerformClick()
                           seen.Add(String.Join("|", App.Forms.Showtimer.Visible, App.Settings.winstate, main.ShowTimerBoxToolStripMenuItem.Text))
                       Next
                   End Sub)
        Assert.Equal({"False|True|Show Timer Box", "True|False|Hide Timer Box"}, seen)
    End Sub

    <Fact>
    Sub AboutOpensAndOkClosesIt()
        Dim shown As String = Nothing
        Dim open As Boolean = True
        OnUiThread(Sub()
                       Dim main = App.Forms.Form1
                       main.Show()
                       WhileModal(Function()
                                      Dim about = App.Forms.About
                                      If Not about.Visible Then Return False
                                      shown = about.namelbl.Text & " " & about.verlbl.Text
                                      about.OKButton.PerformClick()
                                      Return True
                                  End Function, Sub() Raise(main.Abutbtn, "OnClick"))
                       open = App.Forms.About.Visible
                   End Sub)
        Assert.Equal("Power Control Timer Version 1.0.0.0", shown)
        Assert.False(open)
    End Sub

    <Fact>
    Sub VisitWebsiteAndABalloonClickOpenTheirAddresses()
        ' The log is deleted first, so WaitForLog counts only the lines this test causes.
        File.Delete(LogPath)
        OnUiThread(Sub()
                       Dim main = App.Forms.Form1
                       main.Show()
                       Raise(main.vwlbl, "OnClick")
                       Assert.Equal("browser http://www.vendor-apps.example", WaitForLog())
                       ' The balloon click appends a second line, so the final check waits for two
                       ' lines and expects both addresses in order.
                       Raise(main.NotifyIcon1, "OnBalloonTipClicked")
                   End Sub)
        Assert.Equal("browser http://www.vendor-apps.example" & vbLf & "browser http://www.artist-gallery.example", WaitForLog(2))
    End Sub

    <Fact>
    Sub IconTogglesTheSlideMenuAndTheHeaderDragsTheWindow()
        Dim sizes As New List(Of Size)
        Dim moved As Point
        OnUiThread(Sub()
                       Dim main = App.Forms.Form1
                       main.Show()
                       For i = 1 To 2
                           ' The first click opens the slide menu to 94 by 78 and the second
                           ' collapses it back to 0 by 0.
                           Raise(main.PictureBox1, "OnClick")
                           sizes.Add(main.slmenupnl.Size)
                       Next
                       Dim start = main.Location
                       ' Pressing at (10,5) and moving to (14,8) should shift the window by the
                       ' pointer's offset, (4,3).
                       Raise(main.headrpnl, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 5, 0))
                       Raise(main.headrpnl, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 14, 8, 0))
                       Raise(main.headrpnl, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 14, 8, 0))
                       ' The start point is converted to a Size, so the subtraction gives the
                       ' window's offset rather than a new position.
                       moved = main.Location - New Size(start)
                   End Sub)
        Assert.Equal({New Size(94, 78), New Size(0, 0)}, sizes)
        Assert.Equal(New Point(4, 3), moved)
    End Sub
End Class
