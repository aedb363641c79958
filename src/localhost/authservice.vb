Namespace localhost
    ''' <summary>
    ''' Client of the licence auth service (an .asmx web service, HTTP POST binding) whose URL is
    ''' the NetworkBXpress_localhost_authservice setting. It returns the service's answer text.
    ''' </summary>
    Public Class authservice
        Public Property Url As String = My.Settings.NetworkBXpress_localhost_authservice

        Public Function activate(ByVal key As String) As String
            Using client As New Net.WebClient
                Dim values As New Specialized.NameValueCollection
                values.Add("key", key)
                Dim answer As Byte() = client.UploadValues(String.Format("{0}/activate", Url), values)
                Return XElement.Parse(System.Text.Encoding.UTF8.GetString(answer)).Value
            End Using
        End Function
    End Class
End Namespace
