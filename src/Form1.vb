' Main window of a timer that shuts down, restarts, logs off or locks the PC after a delay the
' user enters. Form1_Load refuses a second instance, writes an embedded font to the temp folder to
' style the labels, and clears the saved timer settings. Each of the four action panels checks the
' hours text box and minutes combo box, stores hours, mins, secs and an action name in
' My.Settings, hides this form and opens Showtimer modally, so those settings are the state shared
' with Showtimer and must be saved before it opens. Tmenu.CheckBox1 and the winstate setting are
' kept in step by the tray menu item. The remaining handlers drag the borderless window and swap
' hover or pressed images and colours.
Imports System.Threading
Imports Microsoft.Win32
Imports System.Drawing.Text
Imports System.Runtime.InteropServices


Public Class Form1
#Region " AlreadyRunning "
    ''' <summary>
    ''' Gets every process with this executable's name, which includes the current one, and reports
    ''' True only if another copy started earlier. With one match only this process is running, so
    ''' it returns False at once. For two copies started at t=0s and t=5s, the later one finds a
    ''' start time earlier than its own and gets True, while the earlier one finds none and gets
    ''' False. The current process never matches itself because its start time is not less than
    ''' itself.
    ''' </summary>
    Private Function AlreadyRunning() As Boolean
        Dim currentProcess As Process = Process.GetCurrentProcess()
        Dim processName As String = currentProcess.ProcessName
        Dim processes() As Process = Process.GetProcessesByName(processName)
        If processes.Length = 1 Then Return False
        For i As Integer = 0 To processes.Length - 1
            If processes(i).StartTime < currentProcess.StartTime Then
                Return True
            End If
        Next
        Return False
    End Function
#End Region

#Region "Form Move"

    ''' <summary>
    ''' Shared by the header panel, PictureBox1 and Label3 handlers, so a drag begun on one of them
    ''' is ended by a left-button release on any of them.
    ''' </summary>
    Public MoveForm As Boolean
    ''' <summary>
    ''' Cursor position inside the pressed control at mouse-down, in that control's coordinates,
    ''' used as the fixed anchor for the drag.
    ''' </summary>
    Public MoveForm_MousePosition As Point

    ''' <summary>
    ''' Starts a drag on the left button only and records where inside the control the press
    ''' happened.
    ''' </summary>
    Sub MoveForm1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles headrpnl.MouseDown
        If e.Button = MouseButtons.Left Then
            MoveForm = True
            Me.Cursor = Cursors.Hand
            MoveForm_MousePosition = e.Location
        End If
    End Sub

    ''' <summary>
    ''' Moves the form by how far the pointer has drifted from the anchor. Pressing at (10,5) and
    ''' moving to (14,8) moves the form by (4,3). The control moves with the form, so the pointer
    ''' returns to about (10,5) in control coordinates and the offset does not build up.
    ''' </summary>
    Sub MoveForm1_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles headrpnl.MouseMove
        If MoveForm Then
            Me.Location = Me.Location + (e.Location - MoveForm_MousePosition)
        End If
    End Sub

    ''' <summary>
    ''' Ends the drag and restores the cursor. A release of any other button leaves the drag
    ''' running.
    ''' </summary>
    Sub MoveForm1_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles headrpnl.MouseUp
        If e.Button = MouseButtons.Left Then
            MoveForm = False
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Same drag start as the header panel, but for PictureBox1. A plain click here also raises
    ''' PictureBox1_Click, which toggles the menu panel.
    ''' </summary>
    Sub MoveForm_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PictureBox1.MouseDown
        If e.Button = MouseButtons.Left Then
            MoveForm = True
            Me.Cursor = Cursors.Hand
            MoveForm_MousePosition = e.Location
        End If
    End Sub


    Sub MoveForm_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PictureBox1.MouseMove
        If MoveForm Then
            Me.Location = Me.Location + (e.Location - MoveForm_MousePosition)
        End If
    End Sub

    Sub MoveForm_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PictureBox1.MouseUp
        If e.Button = MouseButtons.Left Then
            MoveForm = False
            Me.Cursor = Cursors.Default
        End If
    End Sub


    ''' <summary>
    ''' Label3, the title label, also drags the window.
    ''' </summary>
    Sub MoveForm2_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Label3.MouseDown
        If e.Button = MouseButtons.Left Then
            MoveForm = True
            Me.Cursor = Cursors.Hand
            MoveForm_MousePosition = e.Location
        End If
    End Sub

    Sub MoveForm2_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Label3.MouseMove
        If MoveForm Then
            Me.Location = Me.Location + (e.Location - MoveForm_MousePosition)
        End If
    End Sub

    Sub MoveForm2_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Label3.MouseUp
        If e.Button = MouseButtons.Left Then
            MoveForm = False
            Me.Cursor = Cursors.Default
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Startup. If another copy is running it warns and asks the application to exit. Otherwise it
    ''' collapses the slide menu, loads the private font and clears the timer settings. The tray
    ''' icon lines after End If run in both branches.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'REM ----------- Load Font ----------- REM
        If AlreadyRunning() = True Then
            MessageBox.Show("Another instance is already running.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Application.[Exit]()
        Else
            ' A 0x0 size hides the slide menu. PictureBox1_Click toggles it between this size and
            ' 94x78.
            slmenupnl.Size = New Size(0, 0)
            slmenupnl.Location = New Point(3, -1)
            ' The old file is deleted first because WriteAllBytes is called with append set to
            ' True. Writing onto an existing file would add the resource bytes after the old
            ' contents instead of replacing them.
            If My.Computer.FileSystem.FileExists(My.Computer.FileSystem.SpecialDirectories.Temp & "\contm.ttf") Then
                My.Computer.FileSystem.DeleteFile(My.Computer.FileSystem.SpecialDirectories.Temp & "\contm.ttf")
                My.Computer.FileSystem.WriteAllBytes(My.Computer.FileSystem.SpecialDirectories.Temp & "\contm.ttf", My.Resources.contm, True)
            Else
                My.Computer.FileSystem.WriteAllBytes(My.Computer.FileSystem.SpecialDirectories.Temp & "\contm.ttf", My.Resources.contm, True)
            End If
            ' PrivateFontCollection loads the font from the temp file, so the file has to exist
            ' before AddFontFile runs. Families(0) is the first family in that file.
            Dim fonts As New Drawing.Text.PrivateFontCollection
            fonts.AddFontFile(My.Computer.FileSystem.SpecialDirectories.Temp & "\contm.ttf")
            ' Size 10 is used for the title and Panel1, and size 9 for the smaller slide menu.
            Dim fnt As New Drawing.Font(fonts.Families(0), 10)
            Dim fnt2 As New Drawing.Font(fonts.Families(0), 9)
            slmenupnl.Font = fnt2
            Label3.Font = fnt
            Panel1.Font = fnt
            Label3.Text = Application.ProductName & " 1.0"

            'REM ------- Reset Settings ------- REM
            My.Settings.hours = ""
            ' An empty mins is what ShowTimerBoxToolStripMenuItem_Click treats as "timer is off".
            ' Clearing it here means that menu item refuses to show the box until a timer is
            ' started.
            My.Settings.mins = ""
            My.Settings.secs = ""
            My.Settings.act = ""

            ' Writes the cleared values to the user settings store, so values left over from an
            ' earlier run are not kept.
            My.Settings.Save()
        End If
        NotifyIcon1.Text = Application.ProductName
        ' Clicking this balloon opens a web page through NotifyIcon1_BalloonTipClicked.
        NotifyIcon1.ShowBalloonTip(3000, Application.ProductName, "Welcome to Vendor Apps. Click here to get more Vendor Applications.", ToolTipIcon.Info)
    End Sub

    Private Sub ExitNowToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitNowToolStripMenuItem.Click
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Tray menu toggle for the timer box, active only once an action handler has set mins.
    ''' winstate holds the text "True" when the box is currently hidden and "False" when it is
    ''' shown. Each branch flips that value, the menu text and Tmenu.CheckBox1, so all three stay
    ''' consistent.
    ''' </summary>
    Private Sub ShowTimerBoxToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowTimerBoxToolStripMenuItem.Click
        If My.Settings.mins = "" Then
            MessageBox.Show("Timer is off now. Set time and start timer first", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            If My.Settings.winstate = "True" Then
                Showtimer.Show()
                ' Flips the checkbox on Tmenu so its state and caption match this menu item
                ' whichever way the box is toggled.
                If Tmenu.CheckBox1.Checked = False Then
                    Tmenu.CheckBox1.Checked = True
                    Tmenu.CheckBox1.Text = "Hide Timer Box"
                Else
                    Tmenu.CheckBox1.Checked = False
                    Tmenu.CheckBox1.Text = "Show Timer Box"
                End If
                My.Settings.winstate = "False"
                My.Settings.Save()
                ShowTimerBoxToolStripMenuItem.Text = "Hide Timer Box"
                ' Docks the box in the bottom-right corner of the primary screen's working area,
                ' which excludes the taskbar. For a 1920x1040 working area and a 200x100 box, the
                ' location is (1720, 940). Size is read after Show, so the box has already been
                ' created at its current size.
                Dim w As Integer = Showtimer.Size.Width
                Dim h As Integer = Showtimer.Size.Height
                Showtimer.Location = New System.Drawing.Point(My.Computer.Screen.WorkingArea.Right - w, My.Computer.Screen.WorkingArea.Bottom - h)
            Else
                ' Hide branch. It mirrors the show branch and sets winstate back to "True".
                If Tmenu.CheckBox1.Checked = False Then
                    Tmenu.CheckBox1.Checked = True
                    Tmenu.CheckBox1.Text = "Hide Timer Box"
                Else
                    Tmenu.CheckBox1.Checked = False
                    Tmenu.CheckBox1.Text = "Show Timer Box"
                End If
                ShowTimerBoxToolStripMenuItem.Text = "Show Timer Box"
                My.Settings.winstate = "True"
                My.Settings.Save()
                Showtimer.Hide()
            End If
        End If
    End Sub

    Private Sub NotifyIcon1_BalloonTipClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotifyIcon1.BalloonTipClicked
        ' Opens the address with the system's default handler for web links.
        Process.Start("http://www.artist-gallery.example")
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        About.ShowDialog()
    End Sub

    ''' <summary>
    ''' The close panel ends the whole application, not just this form.
    ''' </summary>
    Private Sub Clzpnl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Clzpnl.Click
        Application.Exit()
    End Sub

    ''' <summary>
    ''' The clz images follow the pattern used by every image panel here: 1 is normal, 2 is hover
    ''' and 3 is pressed. MouseMove keeps setting 2 while the pointer is over the panel, and MouseUp
    ''' or MouseLeave go back to 1.
    ''' </summary>
    Private Sub Clzpnl_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Clzpnl.MouseDown
        Clzpnl.BackgroundImage = My.Resources.clz3
    End Sub

    Private Sub Clzpnl_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Clzpnl.MouseHover
        Clzpnl.BackgroundImage = My.Resources.clz2
    End Sub

    Private Sub Clzpnl_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Clzpnl.MouseLeave
        Clzpnl.BackgroundImage = My.Resources.clz1
    End Sub


    Private Sub Clzpnl_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Clzpnl.MouseMove
        Clzpnl.BackgroundImage = My.Resources.clz2
    End Sub

    Private Sub Clzpnl_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Clzpnl.MouseUp
        Clzpnl.BackgroundImage = My.Resources.clz1
    End Sub

    ''' <summary>
    ''' Starts a shutdown timer. The balloon is shown before the input is checked, so it appears
    ''' even when the check below rejects the input. With hours "2" and minutes "30" it reads "in
    ''' 2:30 mins"; with no hours it reads "in 30 mins".
    ''' </summary>
    Private Sub Shutdownpnl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Shutdownpnl.Click
        If TextBox1.Text <> "" Then
            NotifyIcon1.ShowBalloonTip(5000, "Timer Started Now", "Hello, " & Environment.UserName & " Your PC will ShutDown in " & TextBox1.Text & ":" & MinutesComboBox.Text & " mins", ToolTipIcon.Info)
        Else
            NotifyIcon1.ShowBalloonTip(5000, "Timer Started Now", "Hello, " & Environment.UserName & " Your PC will ShutDown in " & MinutesComboBox.Text & " mins", ToolTipIcon.Info)
        End If
        ' Only the case where both boxes are empty stops here. On every path that continues, hours
        ' is stored as the raw text box value, and it may be empty.
        If TextBox1.Text = "" Then
            If MinutesComboBox.Text = "" Then
                MsgBox("Please enter valid time priod")
                Exit Sub
            Else
                My.Settings.hours = TextBox1.Text
            End If
        Else
            My.Settings.hours = TextBox1.Text
        End If

        ' Execution reaches here only when at least one box has text. Both branches that continue
        ' store the combo box text, so mins may be saved as "" when only hours was given. For
        ' example, hours "1" and minutes "" saves hours "1" and mins "".
        If MinutesComboBox.Text = "" Then
            If TextBox1.Text = "" Then
                MsgBox("Please enter valid time priod")
            Else
                My.Settings.mins = MinutesComboBox.Text
            End If
        Else
            My.Settings.mins = MinutesComboBox.Text
        End If
        ' Seconds always start at 0. Only whole hours and minutes are entered.
        My.Settings.secs = "0"
        My.Settings.Save()
        ' The main window is hidden before the modal timer opens, and ShowDialog blocks this
        ' handler until Showtimer closes.
        Me.Hide()
        ' The act text names the action the timer is for. It is saved before ShowDialog, so it is
        ' stored by the time Showtimer opens.
        My.Settings.act = "ShutDown"
        My.Settings.Save()
        Showtimer.ShowDialog()
    End Sub

    ''' <summary>
    ''' sd images are the shutdown panel's normal, hover and pressed states, numbered 1, 2 and 3.
    ''' </summary>
    Private Sub Shutdownpnl_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Shutdownpnl.MouseDown
        Shutdownpnl.BackgroundImage = My.Resources.sd3
    End Sub

    Private Sub Shutdownpnl_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Shutdownpnl.MouseHover
        Shutdownpnl.BackgroundImage = My.Resources.sd2
    End Sub

    Private Sub Shutdownpnl_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Shutdownpnl.MouseLeave
        Shutdownpnl.BackgroundImage = My.Resources.sd1
    End Sub

    Private Sub Shutdownpnl_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Shutdownpnl.MouseMove
        Shutdownpnl.BackgroundImage = My.Resources.sd2
    End Sub

    Private Sub Shutdownpnl_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Shutdownpnl.MouseUp
        Shutdownpnl.BackgroundImage = My.Resources.sd1
    End Sub


    ''' <summary>
    ''' rt images are the restart panel's normal, hover and pressed states, following the same
    ''' numbering.
    ''' </summary>
    Private Sub Restartpnl_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Restartpnl.MouseDown
        Restartpnl.BackgroundImage = My.Resources.rt3
    End Sub

    Private Sub Restartpnl_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Restartpnl.MouseHover
        Restartpnl.BackgroundImage = My.Resources.rt2
    End Sub

    Private Sub Restartpnl_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Restartpnl.MouseLeave
        Restartpnl.BackgroundImage = My.Resources.rt1
    End Sub


    Private Sub Restartpnl_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Restartpnl.MouseMove
        Restartpnl.BackgroundImage = My.Resources.rt2
    End Sub

    Private Sub Restartpnl_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Restartpnl.MouseUp
        Restartpnl.BackgroundImage = My.Resources.rt1
    End Sub


    ''' <summary>
    ''' lf images are the log-off panel's three states, numbered the same way.
    ''' </summary>
    Private Sub Lgofpnl_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Lgofpnl.MouseDown
        Lgofpnl.BackgroundImage = My.Resources.lf3
    End Sub

    Private Sub Lgofpnl_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lgofpnl.MouseHover
        Lgofpnl.BackgroundImage = My.Resources.lf2
    End Sub

    Private Sub Lgofpnl_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lgofpnl.MouseLeave
        Lgofpnl.BackgroundImage = My.Resources.lf1
    End Sub

    Private Sub Lgofpnl_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Lgofpnl.MouseMove
        Lgofpnl.BackgroundImage = My.Resources.lf2
    End Sub

    Private Sub Lgofpnl_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Lgofpnl.MouseUp
        Lgofpnl.BackgroundImage = My.Resources.lf1
    End Sub

    ''' <summary>
    ''' lck images are the lock panel's three states, numbered the same way.
    ''' </summary>
    Private Sub lockpnl_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lockpnl.MouseDown
        lockpnl.BackgroundImage = My.Resources.lck3
    End Sub

    Private Sub lockpnl_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lockpnl.MouseHover
        lockpnl.BackgroundImage = My.Resources.lck2
    End Sub

    Private Sub lockpnl_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lockpnl.MouseLeave
        lockpnl.BackgroundImage = My.Resources.lck1
    End Sub

    Private Sub lockpnl_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lockpnl.MouseMove
        lockpnl.BackgroundImage = My.Resources.lck2
    End Sub

    Private Sub lockpnl_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lockpnl.MouseUp
        lockpnl.BackgroundImage = My.Resources.lck1
    End Sub
    
    ''' <summary>
    ''' Same input check, balloon and settings flow as Shutdownpnl_Click. Only the balloon wording
    ''' and the saved act value "Restart" differ.
    ''' </summary>
    Private Sub Restartpnl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Restartpnl.Click
        If TextBox1.Text <> "" Then
            NotifyIcon1.ShowBalloonTip(5000, "Timer Started Now", "Hello, " & Environment.UserName & " Your PC will Restart in " & TextBox1.Text & ":" & MinutesComboBox.Text & " mins", ToolTipIcon.Info)
        Else
            NotifyIcon1.ShowBalloonTip(5000, "Timer Started Now", "Hello, " & Environment.UserName & " Your PC will Restart in " & MinutesComboBox.Text & " mins", ToolTipIcon.Info)
        End If
        If TextBox1.Text = "" Then
            If MinutesComboBox.Text = "" Then
                MsgBox("Please enter valid time priod")
                Exit Sub
            Else
                My.Settings.hours = TextBox1.Text
            End If
        Else
            My.Settings.hours = TextBox1.Text
        End If

        If MinutesComboBox.Text = "" Then
            If TextBox1.Text = "" Then
                MsgBox("Please enter valid time priod")
            Else
                My.Settings.mins = MinutesComboBox.Text
            End If
        Else
            My.Settings.mins = MinutesComboBox.Text
        End If
        My.Settings.secs = "0"
        My.Settings.Save()
        Me.Hide()
        My.Settings.act = "Restart"
        My.Settings.Save()
        Showtimer.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same flow as Shutdownpnl_Click, with act saved as "Log off".
    ''' </summary>
    Private Sub Lgofpnl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lgofpnl.Click
        If TextBox1.Text <> "" Then
            NotifyIcon1.ShowBalloonTip(5000, "Timer Started Now", "Hello, " & Environment.UserName & " Your PC will Log off in " & TextBox1.Text & ":" & MinutesComboBox.Text & " mins", ToolTipIcon.Info)
        Else
            NotifyIcon1.ShowBalloonTip(5000, "Timer Started Now", "Hello, " & Environment.UserName & " Your PC will Log off in " & MinutesComboBox.Text & " mins", ToolTipIcon.Info)
        End If
        If TextBox1.Text = "" Then
            If MinutesComboBox.Text = "" Then
                MsgBox("Please enter valid time priod")
                Exit Sub
            Else
                My.Settings.hours = TextBox1.Text
            End If
        Else
            My.Settings.hours = TextBox1.Text
        End If

        If MinutesComboBox.Text = "" Then
            If TextBox1.Text = "" Then
                MsgBox("Please enter valid time priod")
            Else
                My.Settings.mins = MinutesComboBox.Text
            End If
        Else
            My.Settings.mins = MinutesComboBox.Text
        End If
        My.Settings.secs = "0"
        My.Settings.Save()
        Me.Hide()
        My.Settings.act = "Log off"
        My.Settings.Save()
        Showtimer.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same flow as Shutdownpnl_Click, with act saved as "Lock".
    ''' </summary>
    Private Sub lockpnl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lockpnl.Click
        If TextBox1.Text <> "" Then
            NotifyIcon1.ShowBalloonTip(5000, "Timer Started Now", "Hello, " & Environment.UserName & " Your PC will Lock in " & TextBox1.Text & ":" & MinutesComboBox.Text & " mins", ToolTipIcon.Info)
        Else
            NotifyIcon1.ShowBalloonTip(5000, "Timer Started Now", "Hello, " & Environment.UserName & " Your PC will Lock in " & MinutesComboBox.Text & " mins", ToolTipIcon.Info)
        End If
        If TextBox1.Text = "" Then
            If MinutesComboBox.Text = "" Then
                MsgBox("Please enter valid time priod")
                Exit Sub
            Else
                My.Settings.hours = TextBox1.Text
            End If
        Else
            My.Settings.hours = TextBox1.Text
        End If

        If MinutesComboBox.Text = "" Then
            If TextBox1.Text = "" Then
                MsgBox("Please enter valid time priod")
            Else
                My.Settings.mins = MinutesComboBox.Text
            End If
        Else
            My.Settings.mins = MinutesComboBox.Text
        End If
        My.Settings.secs = "0"
        My.Settings.Save()
        Me.Hide()
        My.Settings.act = "Lock"
        My.Settings.Save()
        Showtimer.ShowDialog()
    End Sub

    ''' <summary>
    ''' Toggles the slide menu. Its size is compared with 94x78 to decide the state, so any other
    ''' size, including the 0x0 set at load, counts as closed and opens it. The location is reset to
    ''' (3,-1) either way.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        If slmenupnl.Size = New Size(94, 78) Then
            slmenupnl.Size = New Size(0, 0)
            slmenupnl.Location = New Point(3, -1)
        Else
            slmenupnl.Size = New Size(94, 78)
            slmenupnl.Location = New Point(3, -1)
        End If
    End Sub

    ''' <summary>
    ''' The exit button and its label share one highlight. Each extlbl handler recolours extbtn, so
    ''' pointing at the text looks the same as pointing at the button.
    ''' </summary>
    Private Sub extbtn_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles extbtn.MouseMove
        extbtn.BackColor = Color.BlueViolet
    End Sub

    ''' <summary>
    ''' After a press, extbtn goes back to transparent. vwbtn and Abutbtn instead stay highlighted
    ''' after MouseUp.
    ''' </summary>
    Private Sub extbtn_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles extbtn.MouseUp
        extbtn.BackColor = Color.Transparent
    End Sub

    Private Sub extbtn_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles extbtn.MouseLeave
        extbtn.BackColor = Color.Transparent
    End Sub

    Private Sub extbtn_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles extbtn.MouseDown
        extbtn.BackColor = Color.Red
    End Sub

    Private Sub extbtn_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles extbtn.MouseHover
        extbtn.BackColor = Color.BlueViolet
    End Sub

    Private Sub extlbl_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles extlbl.MouseMove
        extbtn.BackColor = Color.BlueViolet
    End Sub

    Private Sub extlbl_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles extlbl.MouseUp
        extbtn.BackColor = Color.Transparent
    End Sub

    Private Sub extlbl_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles extlbl.MouseLeave
        extbtn.BackColor = Color.Transparent
    End Sub

    Private Sub extlbl_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles extlbl.MouseDown
        extbtn.BackColor = Color.Red
    End Sub

    Private Sub extlbl_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles extlbl.MouseHover
        extbtn.BackColor = Color.BlueViolet
    End Sub

    ''' <summary>
    ''' The website button uses GreenYellow while pressed and BlueViolet while hovered. The vwlbl
    ''' handlers below recolour vwbtn so the label and the button act as one control.
    ''' </summary>
    Private Sub vwbtn_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles vwbtn.MouseDown
        vwbtn.BackColor = Color.GreenYellow
    End Sub

    Private Sub vwbtn_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vwbtn.MouseHover
        vwbtn.BackColor = Color.BlueViolet
    End Sub

    Private Sub vwbtn_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vwbtn.MouseLeave
        vwbtn.BackColor = Color.Transparent
    End Sub

    Private Sub vwbtn_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles vwbtn.MouseMove
        vwbtn.BackColor = Color.BlueViolet
    End Sub

    ''' <summary>
    ''' Stays highlighted after release, since the pointer is normally still over the button.
    ''' MouseLeave clears the colour.
    ''' </summary>
    Private Sub vwbtn_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles vwbtn.MouseUp
        vwbtn.BackColor = Color.BlueViolet
    End Sub

    Private Sub vwlbl_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles vwlbl.MouseDown
        vwbtn.BackColor = Color.GreenYellow
    End Sub

    Private Sub vwlbl_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vwlbl.MouseHover
        vwbtn.BackColor = Color.BlueViolet
    End Sub

    Private Sub vwlbl_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vwlbl.MouseLeave
        vwbtn.BackColor = Color.Transparent
    End Sub

    Private Sub vwlbl_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles vwlbl.MouseMove
        vwbtn.BackColor = Color.BlueViolet
    End Sub

    Private Sub vwlbl_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles vwlbl.MouseUp
        vwbtn.BackColor = Color.BlueViolet
    End Sub

    ''' <summary>
    ''' The about button uses DeepPink while pressed. The abtlbl handlers recolour Abutbtn so that
    ''' the label and the button react together.
    ''' </summary>
    Private Sub Abutbtn_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Abutbtn.MouseDown
        Abutbtn.BackColor = Color.DeepPink
    End Sub

    Private Sub Abutbtn_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Abutbtn.MouseHover
        Abutbtn.BackColor = Color.BlueViolet
    End Sub

    Private Sub Abutbtn_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Abutbtn.MouseLeave
        Abutbtn.BackColor = Color.Transparent
    End Sub

    Private Sub Abutbtn_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Abutbtn.MouseMove
        Abutbtn.BackColor = Color.BlueViolet
    End Sub

    Private Sub abtlbl_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles abtlbl.MouseDown
        Abutbtn.BackColor = Color.DeepPink
    End Sub

    Private Sub abtlbl_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles abtlbl.MouseHover
        Abutbtn.BackColor = Color.BlueViolet
    End Sub

    Private Sub abtlbl_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles abtlbl.MouseLeave
        Abutbtn.BackColor = Color.Transparent
    End Sub

    Private Sub abtlbl_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles abtlbl.MouseMove
        Abutbtn.BackColor = Color.BlueViolet
    End Sub

    Private Sub Abutbtn_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Abutbtn.MouseUp
        Abutbtn.BackColor = Color.BlueViolet
    End Sub

    ''' <summary>
    ''' Opens About modally. The button, its label and the tray menu item all go through the same
    ''' About.ShowDialog call.
    ''' </summary>
    Private Sub Abutbtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Abutbtn.Click
        About.ShowDialog()
    End Sub

    Private Sub abtlbl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles abtlbl.Click
        About.ShowDialog()
    End Sub

    ''' <summary>
    ''' Clicking the button or its label opens the same web address in the default browser.
    ''' </summary>
    Private Sub vwbtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vwbtn.Click
        Process.Start("http://www.vendor-apps.example")
    End Sub

    Private Sub vwlbl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vwlbl.Click
        Process.Start("http://www.vendor-apps.example")
    End Sub

    ''' <summary>
    ''' Clicking the exit label ends the application, just like clicking extbtn or the close panel.
    ''' </summary>
    Private Sub extlbl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles extlbl.Click
        Application.Exit()
    End Sub

    Private Sub extbtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles extbtn.Click
        Application.Exit()
    End Sub

End Class
