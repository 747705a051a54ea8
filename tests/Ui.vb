Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

''' <summary>
''' Helpers for the tests. Each test body runs on a thread of its own, as the program's UI
''' thread, so My.Forms gives it fresh forms, which are disposed after it; events are raised
''' through the controls' own On... methods, so the forms' Handles clauses run as for a user.
''' </summary>
Module Ui
    Public ReadOnly LogPath As String = If(Environment.GetEnvironmentVariable("POWER_CONTROL_TIMER_LOG"), Path.Combine(Path.GetTempPath(), "power-control-timer.log"))

    Sub OnUiThread(body As Action)
        Dim failure As ExceptionDispatchInfo = Nothing
        Dim t As New Thread(Sub()
                                Try
                                    body()
                                Catch ex As Exception
                                    failure = ExceptionDispatchInfo.Capture(ex)
                                Finally
                                    ' Mono's NotifyIcon does not join the container it is made with,
                                    ' so Form1's tray icon is disposed by hand.
                                    App.Forms.m_Form1?.NotifyIcon1.Dispose()
                                    For Each form In App.Forms.GetType().GetFields()
                                        CType(form.GetValue(App.Forms), Form)?.Dispose()
                                    Next
                                End Try
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Assert.True(t.Join(TimeSpan.FromSeconds(60)), "the test's UI thread did not finish")
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    Sub Raise(target As Object, onMethod As String, Optional e As EventArgs = Nothing)
        e = If(e, EventArgs.Empty)
        target.GetType().GetMethod(onMethod, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {e.GetType()}, Nothing).Invoke(target, {e})
    End Sub

    ''' <summary>
    ''' Runs body, which waits in a modal loop (ShowDialog, MessageBox, MsgBox); meanwhile a timer
    ''' on the same thread calls answer until it returns True.
    ''' </summary>
    Sub WhileModal(answer As Func(Of Boolean), body As Action)
        Using t As New System.Windows.Forms.Timer With {.Interval = 20}
            AddHandler t.Tick, Sub()
                                   If answer() Then t.Stop()
                               End Sub
            t.Start()
            body()
        End Using
    End Sub

    ''' <summary>Closes the open message boxes and adds their captions to captions.</summary>
    Function CloseMessageBoxes(captions As List(Of String)) As Boolean
        For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType().Name = "MessageBoxForm").ToArray()
            captions.Add(f.Text)
            f.Close()
        Next
        Return False
    End Function

    Sub Tick(box As Power_Control_Timer.Showtimer, times As Integer)
        For i = 1 To times
            Raise(box.Timer1, "OnTick")
        Next
    End Sub

    ''' <summary>Ticks the timer box until its timer stops, at most that many times.</summary>
    Sub TickUntilStopped(box As Power_Control_Timer.Showtimer, most As Integer)
        For i = 1 To most
            If Not box.Timer1.Enabled Then Exit For
            Tick(box, 1)
        Next
    End Sub

    ''' <summary>
    ''' Loads Form1 (which writes the font file the timer box reads), stores the values as Form1
    ''' does and opens the timer box, here without a modal loop.
    ''' </summary>
    Function OpenBox(hours As String, mins As String, act As String) As Power_Control_Timer.Showtimer
        App.Forms.Form1.Show()
        App.Settings.hours = hours
        App.Settings.mins = mins
        App.Settings.secs = "0"
        App.Settings.act = act
        Dim box = App.Forms.Showtimer
        box.Show()
        Return box
    End Function

    ''' <summary>The lines the stand-ins log, once there are that many (they run as processes of their own).</summary>
    Function WaitForLog(Optional lines As Integer = 1) As String
        Dim deadline = DateTime.Now.AddSeconds(10)
        Do Until File.Exists(LogPath) AndAlso File.ReadAllLines(LogPath).Length >= lines OrElse DateTime.Now > deadline
            Thread.Sleep(50)
        Loop
        Return If(File.Exists(LogPath), File.ReadAllText(LogPath).Trim(), "")
    End Function
End Module
