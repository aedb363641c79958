''' <summary>
''' Demo start dialog: OK continues in demo, Cancel exits. The activation part sends a key to the
''' licence auth service; the program stays in demo whatever the answer.
''' </summary>
Public Class demo_startup

    ''' <summary>
    ''' Help > Activation opens the dialog on its activation part.
    ''' </summary>
    Public Sub show_activation_dialog()
        GroupBox_activation.BringToFront()
        ActiveControl = TextBox_key
    End Sub

    Private Sub Button_activate_Click(sender As Object, e As EventArgs) Handles Button_activate.Click
        activate()
    End Sub

    Public Sub activate()
        If TextBox_key.Text.Trim.Length <= 0 Then
            Label_activation_status.Text = "please enter your prepaid key."
            Exit Sub
        End If
        Try
            Dim service As New localhost.authservice
            Label_activation_status.Text = service.activate(TextBox_key.Text.Trim)
        Catch ex As Exception
            Label_activation_status.Text = String.Format("licence service not reached: {0}", ex.Message)
        End Try
    End Sub
End Class
