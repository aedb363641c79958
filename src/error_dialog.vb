''' <summary>
''' Shows a blinking, sound-playing error control whose timers follow its parent's visibility.
''' Timer_monitor starts the blink timer (Timer1) and the audio timer while the parent is visible,
''' and stops them when it is hidden. Timer1 swaps Label1 between red and dark red and raises the
''' grandparent control. Timer_audio plays the sound named by Form1.warning_audio unless it is
''' "mute".
''' </summary>
Public Class error_dialog

    ''' <summary>
    ''' Holds the last applied colour, so each tick flips it; starting at Red, the first tick shows
    ''' DarkRed.
    ''' </summary>
    Dim color_status As Color = Color.Red

    Private Sub error_dialog_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Timer_monitor.Enabled = True
        Timer_monitor.Start()
        Timer_audio.Enabled = True

        With Timer1
            .Enabled = True
            ' At 2000 ms, one full red/dark-red cycle takes four seconds.
            .Interval = 2000
        End With
    End Sub


    Private Sub Timer_monitor_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer_monitor.Tick
        If Me.Parent.Visible = True Then
            Timer1.Start()
            Timer_audio.Start()
        Else
            Timer1.Stop()
            Timer_audio.Stop()
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Try
            If color_status = Color.Red Then
                Label1.ForeColor = Color.DarkRed
                color_status = Color.DarkRed
            Else
                Label1.ForeColor = Color.Red
                color_status = Color.Red
            End If
            Me.Parent.Parent.BringToFront()
            ' Stops both timers at once instead of waiting for the next Timer_monitor tick.
            If Me.Parent.Visible = False Then
                Timer1.Stop()
                Timer_audio.Stop()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Timer_audio_Tick(sender As Object, e As EventArgs) Handles Timer_audio.Tick
        Try
            Dim audio_path As String = Form1.warning_audio
            If audio_path <> "mute" Then
                If IO.File.Exists(audio_path) Then
                    My.Computer.Audio.Play(audio_path)
                Else
                    ' Used when the configured file is missing; the path is relative to the
                    ' application's startup folder.
                    audio_path = String.Format("{0}\audio\audio_warning.wav", Application.StartupPath)
                    My.Computer.Audio.Play(audio_path)
                End If
            End If
        Catch ex As Exception
            'Nothing
        End Try
    End Sub
End Class
