''' <summary>Help > Activation sends the key to the licence service, which refuses it.</summary>
Public Class ActivationTests

    Private Function Activate(ByVal key As String) As String
        Dim main As Form1 = StartMain()
        Dim shown As String = ""
        ' Answer is queued before the menu click because the activation dialog is modal; its
        ' inspect action types the key, clicks activate and copies the status label before
        ' Continue demo closes the dialog.
        Answer("Continue demo", Sub(f)
                                    Dim dialog As demo_startup = f
                                    dialog.TextBox_key.Text = key
                                    dialog.Button_activate.PerformClick()
                                    shown = dialog.Label_activation_status.Text
                                End Sub)
        main.ToolStripMenuItem_activation.PerformClick()
        CloseMain(main)
        Return shown
    End Function

    <Fact>
    Public Sub A_key_is_refused_by_the_licence_service()
        FreshFolder()
        Assert.Equal("key refused: this key is not valid.", Activate("ABCD-EFGH-1234"))
    End Sub

    <Fact>
    Public Sub An_empty_key_is_answered_without_a_call()
        FreshFolder()
        ' A key of spaces only gets the prompt text rather than the service's refusal.
        Assert.Equal("please enter your prepaid key.", Activate("  "))
    End Sub
End Class
