Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

''' <summary>Peers that the monitoring tests start on this machine: a web page and an SMTP sink.</summary>
Public Class WebPage
    Implements IDisposable
    ''' <summary>
    ''' Each request is served on the thread started in the constructor. Dispose closes the
    ''' listener, which makes the waiting GetContext throw and so ends that thread.
    ''' </summary>
    Private ReadOnly listener As New HttpListener
    Public ReadOnly Url As String

    Public Sub New(ByVal body As String)
        ' Binding to port 0 lets the system pick a free loopback port. The probe is stopped again
        ' so that the HttpListener can take that same port.
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Url = String.Format("http://127.0.0.1:{0}/", CType(probe.LocalEndpoint, IPEndPoint).Port)
        probe.Stop()
        ' Any host name, so that it also answers as a proxy.
        listener.Prefixes.Add(Url.Replace("127.0.0.1", "*"))
        listener.Start()
        ' Every request gets the same UTF-8 body, whatever its path. The exception raised once the
        ' listener closes is swallowed, and IsBackground keeps this thread from holding the
        ' process open.
        Dim serve As New Thread(Sub()
                                    Try
                                        Do
                                            Dim context As HttpListenerContext = listener.GetContext()
                                            Dim bytes As Byte() = Text.Encoding.UTF8.GetBytes(body)
                                            context.Response.OutputStream.Write(bytes, 0, bytes.Length)
                                            context.Response.Close()
                                        Loop
                                    Catch ex As Exception
                                    End Try
                                End Sub) With {.IsBackground = True}
        serve.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        listener.Close()
    End Sub
End Class

''' <summary>Takes every mail it is sent and keeps its text.</summary>
Public Class SmtpSink
    Implements IDisposable
    ''' <summary>
    ''' Port 0 lets the system choose the port. Port only reports the real number once Start has run
    ''' in the constructor.
    ''' </summary>
    Private ReadOnly listener As New TcpListener(IPAddress.Loopback, 0)
    ''' <summary>
    ''' The accept thread adds each finished DATA block under a SyncLock on this list.
    ''' </summary>
    Public ReadOnly Mails As New List(Of String)

    Public ReadOnly Property Port As Integer
        Get
            Return CType(listener.LocalEndpoint, IPEndPoint).Port
        End Get
    End Property

    Public Sub New()
        listener.Start()
        ' Clients are served one after another, so a second client waits until the current one
        ' sends QUIT or disconnects.
        Dim serve As New Thread(Sub()
                                    Try
                                        Do
                                            Converse(listener.AcceptTcpClient())
                                        Loop
                                    Catch ex As Exception
                                    End Try
                                End Sub) With {.IsBackground = True}
        serve.Start()
    End Sub

    Private Sub Converse(ByVal client As TcpClient)
        Using client
            Dim reader As New IO.StreamReader(client.GetStream)
            Dim writer As New IO.StreamWriter(client.GetStream) With {.AutoFlush = True, .NewLine = vbCrLf}
            writer.WriteLine("220 sink")
            Dim auth_steps As Integer = 0
            Do
                Dim line As String = reader.ReadLine()
                If line Is Nothing Then Exit Do
                Dim verb As String = line.Split(" "c)(0).ToUpperInvariant
                ' The pending login count is checked before the verb, so credential lines are
                ' never taken as commands.
                If auth_steps > 0 Then
                    auth_steps -= 1
                    writer.WriteLine(If(auth_steps = 0, "235 ok", "334 UGFzc3dvcmQ6"))
                ElseIf verb = "EHLO" Then
                    writer.WriteLine("250-sink")
                    writer.WriteLine("250 AUTH LOGIN PLAIN")
                ElseIf verb = "AUTH" Then
                    If line.ToUpperInvariant.StartsWith("AUTH LOGIN") Then
                        ' Plain AUTH LOGIN has two words and sets two steps: the next line drops
                        ' the count to 1 and gets the second challenge, and the line after that
                        ' reaches 0 and gets 235. With an initial response it has three words and
                        ' needs one step.
                        auth_steps = If(line.Split(" "c).Length > 2, 1, 2)
                        writer.WriteLine(If(auth_steps = 2, "334 VXNlcm5hbWU6", "334 UGFzc3dvcmQ6"))
                    Else
                        writer.WriteLine("235 ok")
                    End If
                ElseIf verb = "DATA" Then
                    writer.WriteLine("354 go on")
                    Dim mail As New Text.StringBuilder
                    Do
                        line = reader.ReadLine()
                        ' Only a line that is exactly a dot, or the end of the stream, ends the
                        ' message. Any other line, including one that starts with a dot, is kept.
                        If line Is Nothing OrElse line = "." Then Exit Do
                        mail.AppendLine(line)
                    Loop
                    SyncLock Mails
                        Mails.Add(mail.ToString)
                    End SyncLock
                    writer.WriteLine("250 kept")
                ElseIf verb = "QUIT" Then
                    writer.WriteLine("221 bye")
                    Exit Do
                Else
                    ' MAIL, RCPT and any other command not handled above get 250.
                    writer.WriteLine("250 ok")
                End If
            Loop
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        listener.Stop()
    End Sub
End Class
