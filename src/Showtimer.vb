''' <summary>
''' Shows a countdown window in the bottom-right corner that tracks elapsed time against the hours
''' and minutes in My.Settings, and when they match runs the chosen action (shut down, restart, log
''' off or lock) and exits. Load places the window, applies a font from the temp folder, writes the
''' greeting and starts Timer1 only if a minutes value is set. Each one-second tick counts seconds
''' down in seclbl and rolls elapsed minutes into minlbl and hours into hourlbl, with the label text
''' itself holding each count. Panel1 mouse events let the user drag the window, and PictureBox1
''' swaps its image by mouse state and opens a menu.
''' </summary>
Public Class Showtimer
    ''' <summary>
    ''' Set by a left press on Panel1 and cleared on its release; MouseMove only moves the form
    ''' while this is True.
    ''' </summary>
    Public MoveForm As Boolean             'Declare variable.
    ''' <summary>
    ''' Cursor position in Panel1 coordinates when the drag began, kept so the form moves by the
    ''' offset from this point.
    ''' </summary>
    Public MoveForm_MousePosition As Point 'Declare variable.

    Sub MoveForm_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Panel1.MouseDown
        If e.Button = MouseButtons.Left Then   'See if its the left mouse button.
            MoveForm = True                    'Enables the moveform sub 
            Me.Cursor = Cursors.Hand           'Sets the cursor icon.
            MoveForm_MousePosition = e.Location 'Sets the variable MoveForm_MousePosition to the location of the mouse cursor 
        End If
    End Sub

    Sub MoveForm_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Panel1.MouseMove
        If MoveForm Then 'If MoveForm is equal to "True" then move the form.
            ' Example: press at (10,5), mouse now at (30,8), so the form moves by (20,3); because
            ' e.Location is relative to Panel1, which moves with the form, each move adds only the
            ' new offset.
            Me.Location = Me.Location + (e.Location - MoveForm_MousePosition) 'Move the form to the location of the cursor 
        End If                                                                'minus (-) the Mouse Location ( Variable "MoveForm_MousePosition") when you clicked the form.
    End Sub

    Sub MoveForm_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Panel1.MouseUp
        If e.Button = MouseButtons.Left Then 'See if its the left mouse button.
            MoveForm = False                 'Disables the moveform sub 
            Me.Cursor = Cursors.Default      'Change the cursor back to the default.
        End If
    End Sub
    ''' <summary>
    ''' Sixty, used both as seconds per minute and as minutes per hour.
    ''' </summary>
    Dim cont = 60
    ''' <summary>
    ''' Seconds counter shown in seclbl; starting at 59 makes one cycle cover 60 ticks, 59 down to
    ''' 0.
    ''' </summary>
    Dim timercount As Integer = cont - 1
    Dim msg As String = "Hello, " & Environment.UserName & ". Your PC will shutdown in " & My.Settings.hours & " : " & My.Settings.mins
    Private Sub Showtimer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The working area's right and bottom edges minus the form size put the form flush in the
        ' bottom-right corner, above the taskbar.
        Me.Location = New Point(My.Computer.Screen.WorkingArea.Right - Me.Size.Width, My.Computer.Screen.WorkingArea.Bottom - Me.Size.Height)
        Dim pfc As New System.Drawing.Text.PrivateFontCollection()
        ' The font file must already be in the temp folder; Families(0) below takes the first
        ' family it holds.
        pfc.AddFontFile(My.Computer.FileSystem.SpecialDirectories.Temp + "\contm.ttf")
        Dim lowFont As Font = New Font(pfc.Families(0), 10)
        Dim medfont As Font = New Font(pfc.Families(0), 14)
        Dim bigfont As Font = New Font(pfc.Families(0), 24)
        seclbl.Font = bigfont
        Label1.Font = lowFont
        Panel1.Font = medfont

        ' "hr" is used only when the hours setting is exactly "1"; anything else gets "hrs", and
        ' the empty case is overwritten just below.
        If My.Settings.hours = "1" Then
            Label1.Text = "Hello, " & Environment.UserName & ". Your PC will " & My.Settings.act & " in " & My.Settings.hours & "hr " & My.Settings.mins & "mins"
        Else
            Label1.Text = "Hello, " & Environment.UserName & ". Your PC will " & My.Settings.act & " in " & My.Settings.hours & "hrs " & My.Settings.mins & "mins"
        End If
        ' With no hours, this replaces the text above with a minutes-only message, singular when
        ' mins is "1".
        If My.Settings.hours = "" Then
            If My.Settings.mins = "1" Then
                Label1.Text = "Hello, " & Environment.UserName & ". Your PC will " & My.Settings.act & " in " & My.Settings.mins & "min"
            Else
                Label1.Text = "Hello, " & Environment.UserName & ". Your PC will " & My.Settings.act & " in " & My.Settings.mins & "mins"
            End If

        Else

        End If
        Panel1.BackgroundImageLayout = ImageLayout.Stretch
        Me.BackgroundImageLayout = ImageLayout.Stretch
        Me.BackgroundImage = My.Resources.bg
        ' Without hours, hourlbl starts at "00", the value the tick handler treats as zero hours
        ' elapsed.
        If My.Settings.hours = "" Then
            hourlbl.Text = "00"
        Else
        End If

        ' An empty minutes setting stops here: the user is sent back to Form1 and this form closes
        ' without starting the timer.
        If My.Settings.mins = "" Then

            MessageBox.Show("You need to set time more than 5 Minutes to proceed", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.Hide()
            Form1.Show()
            Me.Close()
        Else
            ' One tick per second; the tick handler counts each tick as one second.
            Timer1.Interval = 1000
            Timer1.Enabled = True

        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The label shows timercount before it is decremented, so each cycle reads 59 down to 0.
        seclbl.Text = timercount.ToString


        ' The tick that shows "0" completes a minute; "00" becomes "1", and any other value is
        ' read as a number and incremented, so "7" becomes 8.
        If seclbl.Text = "0" Then

            If minlbl.Text = "00" Then
                minlbl.Text = "1"
            Else
                minlbl.Text += 1
            End If
        End If
        ' The text is compared with 60 as a number; at 60 minutes the count wraps to "0" and
        ' hourlbl gains one hour the same way.
        If minlbl.Text = cont Then
            minlbl.Text = "0"
            If hourlbl.Text = "00" Then
                hourlbl.Text = "1"
            Else
                hourlbl.Text += 1
            End If
        End If


        ' timercount is 0 only on the tick that showed "0", so the rest of this block runs once
        ' per elapsed minute; every other tick just decrements.
        If timercount = 0 Then
            If My.Settings.hours = "" Then
            Else
                ' The setting and label strings are used as numbers to give the minutes left,
                ' shown as hours and minutes.
                Dim minsleft = My.Settings.hours * cont + My.Settings.mins - hourlbl.Text * cont - minlbl.Text
                ' Example: hours "2", mins "30", hourlbl "1", minlbl "5" gives 150 - 65 = 85
                ' minutes left, shown as 85 \ 60 = 1 hr and 85 Mod 60 = 25.
                If My.Settings.hours = "1" Then
                    Label1.Text = "Hello, " & Environment.UserName & ". Your PC will " & My.Settings.act & " in " & minsleft \ cont & "hr " & minsleft Mod cont & "mins"

                Else
                    ' When the hours setting is not "1", the label is updated here only while
                    ' hourlbl reads "1".
                    If hourlbl.Text = "1" Then

                        Label1.Text = "Hello, " & Environment.UserName & ". Your PC will " & My.Settings.act & " in " & minsleft \ cont & "hr " & minsleft Mod cont & "min"

                    Else

                    End If

                End If

            End If


            ' Minutes-only countdown: remaining minutes are the setting minus minutes elapsed; no
            ' update while minlbl still reads "00".
            If My.Settings.hours = "" Then
                If minlbl.Text = "1" Then
                    Label1.Text = "Hello, " & Environment.UserName & ". Your PC will " & My.Settings.act & " in " & My.Settings.mins - minlbl.Text & "min"
                Else
                    If minlbl.Text = "00" Then

                    Else
                        Label1.Text = "Hello, " & Environment.UserName & ". Your PC will " & My.Settings.act & " in " & My.Settings.mins - minlbl.Text & "mins"
                    End If

                End If
            Else

            End If
            ' The timer stays off unless a branch below sets timercount back to cont - 1 and
            ' enables it again.
            Timer1.Enabled = False
            ' With no hours set, the target is reached when minlbl's text equals the mins setting
            ' as text, and the count is written without leading zeros, so it matches a setting
            ' written the same way.
            If My.Settings.hours = "" Then

                If My.Settings.mins = "" Then

                    If My.Settings.secs = "" Then
                    Else


                        ' With no minutes either, the secs setting decides: the cycle stops once
                        ' seclbl's number equals 60 minus secs, otherwise another 60-second cycle
                        ' starts.
                        If seclbl.Text = cont - My.Settings.secs Then
                            Timer1.Enabled = False
                        Else
                            timercount = cont - 1
                            Timer1.Enabled = True

                        End If
                    End If
                Else
                    If minlbl.Text = My.Settings.mins Then
                        Timer1.Enabled = False
                        ' Each act value is tested on its own; only an exact match for one of the
                        ' four strings runs a command, and each command is followed by
                        ' Application.Exit so the program ends with it; "-t 00" means no delay.
                        If My.Settings.act = "ShutDown" Then
                            System.Diagnostics.Process.Start("shutdown", "-s -t 00")
                            Application.Exit()
                        Else
                        End If

                        If My.Settings.act = "Restart" Then
                            System.Diagnostics.Process.Start("shutdown", "-r -t 00")
                            Application.Exit()
                        Else
                        End If

                        If My.Settings.act = "Log off" Then
                            System.Diagnostics.Process.Start("shutdown.exe", "-l")
                            Application.Exit()
                        Else
                        End If
                        If My.Settings.act = "Lock" Then
                            ' Lock calls LockWorkStation in user32.dll through Rundll32.
                            System.Diagnostics.Process.Start("Rundll32.exe", "user32.dll,LockWorkStation")
                            Application.Exit()
                        Else
                        End If
                    Else
                        ' Target not reached yet: reset the counter to 59 and re-enable the timer
                        ' for the next minute.
                        timercount = cont - 1
                        Timer1.Enabled = True
                    End If

                End If
            Else

                ' With hours set, the action needs hourlbl to match the hours setting first; until
                ' then each minute just restarts the cycle.
                If hourlbl.Text = My.Settings.hours Then

                    If My.Settings.hours = "" Then

                    Else
                        ' An hours-only setting acts as soon as the hour count matches, without
                        ' checking minutes.
                        If My.Settings.mins = "" Then
                            If hourlbl.Text = My.Settings.hours Then

                                Timer1.Enabled = False
                                If My.Settings.act = "ShutDown" Then
                                    System.Diagnostics.Process.Start("shutdown", "-s -t 00")
                                    Application.Exit()
                                Else
                                End If

                                If My.Settings.act = "Restart" Then
                                    System.Diagnostics.Process.Start("shutdown", "-r -t 00")
                                    Application.Exit()
                                Else
                                End If

                                If My.Settings.act = "Log off" Then
                                    System.Diagnostics.Process.Start("shutdown.exe", "-l")
                                    Application.Exit()
                                Else
                                End If
                                If My.Settings.act = "Lock" Then
                                    System.Diagnostics.Process.Start("Rundll32.exe", "user32.dll,LockWorkStation")
                                    Application.Exit()
                                Else
                                End If
                            Else

                            End If
                        Else

                        End If
                    End If
                    ' Hours matched, so the action runs once elapsed minutes also equal the mins
                    ' setting; for hours "1" and mins "15" it fires at 75 minutes, when minlbl has
                    ' wrapped to "0" and then reached "15".
                    If minlbl.Text = My.Settings.mins Then
                        Timer1.Enabled = False
                        If My.Settings.act = "ShutDown" Then
                            System.Diagnostics.Process.Start("shutdown", "-s -t 00")
                            Application.Exit()
                        Else
                        End If

                        If My.Settings.act = "Restart" Then
                            System.Diagnostics.Process.Start("shutdown", "-r -t 00")
                            Application.Exit()
                        Else
                        End If

                        If My.Settings.act = "Log off" Then
                            System.Diagnostics.Process.Start("shutdown.exe", "-l")
                            Application.Exit()
                        Else
                        End If
                        If My.Settings.act = "Lock" Then
                            System.Diagnostics.Process.Start("Rundll32.exe", "user32.dll,LockWorkStation")
                            Application.Exit()
                        Else
                        End If
                    Else
                        timercount = cont - 1
                        Timer1.Enabled = True
                    End If
                Else
                    ' Hour count not reached yet: start another 60-second cycle.
                    timercount = cont - 1
                    Timer1.Enabled = True
                End If

            End If


        Else
            ' Counts down one second; the label shows this value on the next tick.
            timercount -= 1

        End If

    End Sub

    Private Sub Panel1_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        ' ShowDialog opens Tmenu modally and returns only when it closes.
        Tmenu.ShowDialog()
    End Sub

    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        ' Pressed image; MouseUp and MouseLeave restore men1, while hover and move show men2.
        PictureBox1.Image = My.Resources.men3
    End Sub

    Private Sub PictureBox1_MouseHover(sender As Object, e As EventArgs) Handles PictureBox1.MouseHover
        PictureBox1.Image = My.Resources.men2
    End Sub

    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        PictureBox1.Image = My.Resources.men1
    End Sub

    Private Sub PictureBox1_MouseLeave(sender As Object, e As EventArgs) Handles PictureBox1.MouseLeave
        PictureBox1.Image = My.Resources.men1
    End Sub

    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        PictureBox1.Image = My.Resources.men2
    End Sub
End Class
