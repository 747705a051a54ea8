''' <summary>
''' Checks the timer box's menu, opened from the box's picture button. The stop panel disables the
''' countdown. The check box hides the box and sets winstate to True, and unchecking it restores
''' both.
''' </summary>
Public Class TimerMenuTests
    ''' <summary>Opens the timer box's menu from its button, as a user does, and runs use on it.</summary>
    Private Sub WithMenu(use As Action(Of Power_Control_Timer.Tmenu))
        Dim box = OpenBox("", "5", "ShutDown")
        ' The menu blocks inside the click handler, so use runs from the WhileModal timer once
        ' Tmenu is visible.
        WhileModal(Function()
                       If Not App.Forms.Tmenu.Visible Then Return False
                       use(App.Forms.Tmenu)
                       Return True
                   End Function, Sub() Raise(box.PictureBox1, "OnClick"))
    End Sub

    <Fact>
    Sub StopStopsTheCountdown()
        Dim running As Boolean = True
        OnUiThread(Sub()
                       WithMenu(Sub(menu) Raise(menu.menupnl2, "OnClick"))
                       ' The same box is read after the menu has closed, so Enabled reflects the
                       ' stop panel's effect.
                       running = App.Forms.Showtimer.Timer1.Enabled
                   End Sub)
        Assert.False(running)
    End Sub

    <Fact>
    Sub CheckBoxHidesAndShowsTheTimerBox()
        Dim seen As New List(Of String)
        OnUiThread(Sub()
                       WithMenu(Sub(menu)
                                    menu.CheckBox1.Checked = True
                                    seen.Add(App.Forms.Showtimer.Visible & " " & App.Settings.winstate)
                                    menu.CheckBox1.Checked = False
                                    seen.Add(App.Forms.Showtimer.Visible & " " & App.Settings.winstate)
                                    ' Closing the menu ends its modal loop, which lets WithMenu
                                    ' return.
                                    Raise(menu.clzbtn, "OnClick")
                                End Sub)
                   End Sub)
        Assert.Equal({"False True", "True False"}, seen)
    End Sub
End Class
