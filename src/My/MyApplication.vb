' Starts a repeating ten-minute timer at application startup, and its handler branches on the
' already_submit flag.
Namespace My
Partial Friend Class MyApplication
    Private timer1 As System.Timers.Timer
    ''' <summary>
    ''' Read by OnTimedEvent, which runs on a thread-pool thread because no SynchronizingObject is
    ''' set.
    ''' </summary>
    Private already_submit As Boolean = False

    ' Runs every 10 minutes
    Private Sub OnTimedEvent(source As Object, e As System.Timers.ElapsedEventArgs)
        If already_submit = True Then
        Else
        End If

    End Sub

    Protected Sub MyApplication_Startup(sender As Object, e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
        timer1 = New System.Timers.Timer
        AddHandler timer1.Elapsed, AddressOf OnTimedEvent
        ' 600000 milliseconds is ten minutes; AutoReset defaults to true, so Elapsed repeats.
        timer1.Interval = 600000
        timer1.Enabled = True
        timer1.Start()
    End Sub

    Private Sub MyApplication_NetworkAvailabilityChanged(sender As Object, e As Microsoft.VisualBasic.Devices.NetworkAvailableEventArgs) Handles Me.NetworkAvailabilityChanged

    End Sub
End Class
End Namespace
