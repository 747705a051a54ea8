' Runs a small menu window docked to the bottom-right corner of the screen's working area. It has
' image panels for stop, restart, quit and about, plus a checkbox that shows or hides the
' Showtimer form. Each panel and the close button swap their background image among a normal,
' hover and pressed picture as the mouse enters, moves, presses, releases and leaves. The checkbox
' saves its choice to the winstate setting and repositions the menu, leaving extra room for part
' of Showtimer's height when that form is visible. Stopping reaches into Showtimer to halt its
' Timer1, and closing the menu raises a balloon tip through Form1's tray icon.
Imports System.Drawing.Text
Public Class Tmenu
    Private Sub menu_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Builds the label and checkbox font from contm.ttf in the user's temp folder, so that
        ' file must already be there when the menu loads; the first family in the collection is
        ' used at size 10.
        Dim ct As New PrivateFontCollection
        ct.AddFontFile(My.Computer.FileSystem.SpecialDirectories.Temp & "\contm.ttf")
        Dim contm As New Font(ct.Families(0), 10)
        menulbl.Font = contm
        CheckBox1.Font = contm
        Dim mnwidth As Integer = Me.Size.Width
        ' The / yields a Double, so a third of Showtimer's height is added to the menu height;
        ' e.g. menu 200x150, Showtimer 100 high and a working area ending at 1920,1040 give
        ' 150+33.33=183.33 and a location of 1720,857 after conversion to Integer.
        Dim mnheight As Double = Me.Size.Height + Showtimer.Size.Height / 3
        Me.Location = New Point((My.Computer.Screen.WorkingArea.Right - (mnwidth)), (My.Computer.Screen.WorkingArea.Bottom - (mnheight)))
        ' Only the caption is set here; an unchecked box means the timer box is visible, so the
        ' caption offers to hide it.
        If Not CheckBox1.Checked = True Then
            CheckBox1.Text = "Hide Timer Box"
        Else
            CheckBox1.Text = "Show Timer Box"
        End If
    End Sub
    'Close button in Menu window
    Private Sub clzbtn_Click(sender As Object, e As EventArgs) Handles clzbtn.Click
        ' The balloon is raised after this menu closes, through Form1's tray icon, with 5000 ms
        ' requested as its timeout.
        Me.Close()
        Form1.NotifyIcon1.ShowBalloonTip(5000, "Timer Box Hided Now", "You can show/Hide Timer Box from trayicon context menu.", ToolTipIcon.Info)
    End Sub

    ''' <summary>
    ''' Hover and move both show the hover image, so after MouseUp restores the normal image the
    ''' next move over the button puts the hover image back.
    ''' </summary>
    Private Sub clzbtn_MouseHover(sender As Object, e As EventArgs) Handles clzbtn.MouseHover
        clzbtn.BackgroundImage = My.Resources.clz2
    End Sub
    Private Sub clzbtn_MouseUp(sender As Object, e As MouseEventArgs) Handles clzbtn.MouseUp
        clzbtn.BackgroundImage = My.Resources.clz1
    End Sub
    Private Sub clzbtn_MouseDown(sender As Object, e As MouseEventArgs) Handles clzbtn.MouseDown
        clzbtn.BackgroundImage = My.Resources.clz3
    End Sub
    Private Sub clzbtn_MouseLeave(sender As Object, e As EventArgs) Handles clzbtn.MouseLeave
        clzbtn.BackgroundImage = My.Resources.clz1
    End Sub
    Private Sub clzbtn_MouseMove(sender As Object, e As MouseEventArgs) Handles clzbtn.MouseMove
        clzbtn.BackgroundImage = My.Resources.clz2
    End Sub
    'OnPanel click about button Showing About WinBOX
    Private Sub menupnl5_MouseDown(sender As Object, e As MouseEventArgs) Handles menupnl5.MouseDown
        menupnl5.BackgroundImage = My.Resources.abt3
    End Sub
    Private Sub menupnl5_MouseHover(sender As Object, e As EventArgs) Handles menupnl5.MouseHover
        menupnl5.BackgroundImage = My.Resources.abt2
    End Sub
    Private Sub menupnl5_MouseLeave(sender As Object, e As EventArgs) Handles menupnl5.MouseLeave
        menupnl5.BackgroundImage = My.Resources.abtbg
    End Sub
    Private Sub menupnl5_MouseMove(sender As Object, e As MouseEventArgs) Handles menupnl5.MouseMove
        menupnl5.BackgroundImage = My.Resources.abt2
    End Sub
    Private Sub menupnl5_MouseUp(sender As Object, e As MouseEventArgs) Handles menupnl5.MouseUp
        menupnl5.BackgroundImage = My.Resources.abtbg
    End Sub
    'OnPanel click Quit button Closing All Forms/Program
    Private Sub menupnl4_MouseDown(sender As Object, e As MouseEventArgs) Handles menupnl4.MouseDown
        menupnl4.BackgroundImage = My.Resources.clzz3
    End Sub
    Private Sub menupnl4_MouseHover(sender As Object, e As EventArgs) Handles menupnl4.MouseHover
        menupnl4.BackgroundImage = My.Resources.clzz2
    End Sub
    Private Sub menupnl4_MouseLeave(sender As Object, e As EventArgs) Handles menupnl4.MouseLeave
        menupnl4.BackgroundImage = My.Resources.clzz1
    End Sub
    Private Sub menupnl4_MouseMove(sender As Object, e As MouseEventArgs) Handles menupnl4.MouseMove
        menupnl4.BackgroundImage = My.Resources.clzz2
    End Sub
    Private Sub menupnl4_MouseUp(sender As Object, e As MouseEventArgs) Handles menupnl4.MouseUp
        menupnl4.BackgroundImage = My.Resources.clzz1
    End Sub
    Private Sub menupnl4_Click(sender As Object, e As EventArgs) Handles menupnl4.Click
        ' Exits the whole application, closing every open form rather than only this menu.
        Application.Exit()
    End Sub
    'OnPanel click Restart button Restarting the Program
    Private Sub menupnl3_MouseDown(sender As Object, e As MouseEventArgs) Handles menupnl3.MouseDown
        menupnl3.BackgroundImage = My.Resources.rst3
    End Sub
    Private Sub menupnl3_MouseHover(sender As Object, e As EventArgs) Handles menupnl3.MouseHover
        menupnl3.BackgroundImage = My.Resources.rst2
    End Sub
    Private Sub menupnl3_MouseLeave(sender As Object, e As EventArgs) Handles menupnl3.MouseLeave
        menupnl3.BackgroundImage = My.Resources.rst1
    End Sub
    Private Sub menupnl3_MouseMove(sender As Object, e As MouseEventArgs) Handles menupnl3.MouseMove
        menupnl3.BackgroundImage = My.Resources.rst2
    End Sub
    Private Sub menupnl3_MouseUp(sender As Object, e As MouseEventArgs) Handles menupnl3.MouseUp
        menupnl3.BackgroundImage = My.Resources.rst1
    End Sub
    'onPanel click Stop button Stopping time conunt and power action
    Private Sub menupnl2_MouseDown(sender As Object, e As MouseEventArgs) Handles menupnl2.MouseDown
        menupnl2.BackgroundImage = My.Resources.stp3
    End Sub
    Private Sub menupnl2_MouseHover(sender As Object, e As EventArgs) Handles menupnl2.MouseHover
        menupnl2.BackgroundImage = My.Resources.stp2
    End Sub
    Private Sub menupnl2_MouseLeave(sender As Object, e As EventArgs) Handles menupnl2.MouseLeave
        menupnl2.BackgroundImage = My.Resources.stp1
    End Sub
    Private Sub menupnl2_MouseMove(sender As Object, e As MouseEventArgs) Handles menupnl2.MouseMove
        menupnl2.BackgroundImage = My.Resources.stp2
    End Sub
    Private Sub menupnl2_MouseUp(sender As Object, e As MouseEventArgs) Handles menupnl2.MouseUp
        menupnl2.BackgroundImage = My.Resources.stp1
    End Sub
    'Change Window State On click of Checkbox1
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        ' Unchecked means show the timer box; the setting is stored as the string False and saved
        ' at once so the choice persists.
        If Not CheckBox1.Checked = True Then
            CheckBox1.Text = "Hide Timer Box"
            My.Settings.winstate = "False"
            My.Settings.Save()
            Showtimer.Show()
            Dim mnwidth As Integer = Me.Size.Width
            ' Same offset as in Load, recomputed after Showtimer is shown so the menu sits above
            ' part of its height.
            Dim mnheight As Double = Me.Size.Height + Showtimer.Size.Height / 3
            Me.Location = New Point((My.Computer.Screen.WorkingArea.Right - (mnwidth)), (My.Computer.Screen.WorkingArea.Bottom - (mnheight)))
        Else
            CheckBox1.Text = "Show Timer Box"
            My.Settings.winstate = "True"
            My.Settings.Save()
            Showtimer.Hide()
            ' With Showtimer hidden the menu sits flush in the corner with no extra offset.
            Me.Location = New Point((My.Computer.Screen.WorkingArea.Right - (Me.Size.Width)), (My.Computer.Screen.WorkingArea.Bottom - (Me.Size.Height)))
        End If
    End Sub
    'Stop button in Menu Window
    Private Sub menupnl2_Click(sender As Object, e As EventArgs) Handles menupnl2.Click
        ' The menu disappears first, then Showtimer's Timer1 is stopped, and only then is the menu
        ' closed.
        Hide()
        Showtimer.Timer1.Stop()
        Me.Close()
    End Sub
    'Restart button in Menu Window
    Private Sub menupnl3_Click(sender As Object, e As EventArgs) Handles menupnl3.Click
        ' Shuts the application down and starts a new instance of it.
        Application.Restart()
    End Sub
    'About Button in Menu Window
    Private Sub menupnl5_Click(sender As Object, e As EventArgs) Handles menupnl5.Click
        Me.Hide()
        ' ShowDialog blocks until the About form closes, so the menu stays hidden meanwhile and is
        ' closed only afterward.
        About.ShowDialog()
        Me.Close()
    End Sub
End Class
