Namespace My
    ' The My application's events: Startup, Shutdown, StartupNextInstance, UnhandledException
    ' and NetworkAvailabilityChanged.
    Partial Friend Class MyApplication
        ''' <summary>
        ''' This Mono's NotifyIcon does not join the container that Form1 makes it with, so Form1's
        ''' Dispose would leave the tray icon to its finalizer, which talks to X while the
        ''' process ends. The icon is disposed with Form1 instead.
        ''' </summary>
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            Dim trayIcon = Form1.NotifyIcon1
            AddHandler Form1.Disposed, Sub() trayIcon.Dispose()
        End Sub
    End Class
End Namespace
