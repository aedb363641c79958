' Looks up host names and IP addresses through DNS and ICMP, returning each result as a string for
' display. The local machine's host entry is resolved once into a shared field and reused by the
' three local-host methods, while the other methods resolve their argument on every call. Failures
' never propagate: the ping and host-list lookups show the exception in a message box, the rest
' swallow it silently, and each returns its starting value (an empty string, or "unknow" for the
' name lookups).
Imports System
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Net.NetworkInformation

Public Class GetIpAddress_details
    ''' <summary>
    ''' Filled once, when the class is first used, so later changes to the machine's name or
    ''' addresses are not seen by the methods that read it.
    ''' </summary>
    Private Shared hostInfo As System.Net.IPHostEntry = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName())
    Public Shared Function getlocalhostname() As String
        Dim ipv4address As String = "unknow"
        Try
            ipv4address = hostInfo.HostName
        Catch ex As Exception

        End Try
        Return ipv4address
    End Function

    Public Shared Function getipaddress_fromping(source As String) As String
        Dim ipv4address As String = ""
        Try


            Dim pingobj As New Ping()
            Dim pingoptions As New PingOptions()

            pingoptions.DontFragment = False

            Dim data As String = "aaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaa"
            Dim dataBuffer() As Byte = System.Text.Encoding.ASCII.GetBytes(data)
            ' Waits at most 12 milliseconds for the echo reply and carries the 32-byte ASCII
            ' payload; DontFragment set to False lets the packet be fragmented on the way.
            Dim reply As PingReply = pingobj.Send(source.Trim, 12, dataBuffer, pingoptions)

            ' Any status other than Success leaves the result empty, so a timeout and an
            ' unreachable host look the same to the caller.
            If reply.Status = IPStatus.Success Then
                ipv4address = reply.Address.ToString
            End If


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return ipv4address
    End Function

    Public Shared Function getipaddress_fromhost(source As String) As String
        Dim address_list As New System.Text.StringBuilder

        Try
            Dim hostEntry As System.Net.IPHostEntry = Nothing
            hostEntry = System.Net.Dns.GetHostEntry(source)

            Dim address As System.Net.IPAddress

            For Each address In hostEntry.AddressList
                ' One address per line, IPv4 and IPv6 alike, so the result ends with a line break;
                ' a failed lookup yields an empty string.
                address_list.AppendLine(address.ToString)
            Next

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Return address_list.ToString
    End Function

    Public Shared Function getwebhostnametoipaddress(weburls As String) As String
        Dim ipv4address As String = ""
        Try
            Dim hostEntry As System.Net.IPHostEntry = System.Net.Dns.GetHostEntry(weburls)
            ' Takes the first IPv4 address. With none, the exception is swallowed and an empty
            ' string is returned.
            ipv4address = hostEntry.AddressList.First(Function(a) a.AddressFamily = AddressFamily.InterNetwork).ToString
        Catch ex As Exception

        End Try
        Return ipv4address
    End Function

    Public Shared Function getlocalhostnameipaddress() As String
        Dim ipv4address As String = ""
        Try
            ' Same first-IPv4 rule as getwebhostnametoipaddress.
            ipv4address = hostInfo.AddressList.First(Function(a) a.AddressFamily = AddressFamily.InterNetwork).ToString
        Catch ex As Exception

        End Try
        Return ipv4address
    End Function

    Public Shared Function getlocalhostnameipaddress2() As String
        Dim ipv4address As String = ""
        Try
            Dim addr() As IPAddress
            addr = System.Net.Dns.GetHostAddresses(hostInfo.HostName)
            For i = 0 To addr.Length - 1
                ipv4address += addr(i).ToString + "/"
            Next

        Catch ex As Exception

        End Try
        Return ipv4address
    End Function

    Public Shared Function gettargethostnameipaddress(targetip As String) As String
        Dim ipv4address As String = "unknow"
        Try
            ' Reverse lookup: the text must parse as an IP address, otherwise the exception leaves
            ' "unknow" as the result.
            Dim reversedIP As IPAddress = IPAddress.Parse(targetip)
            Dim targetHostEntry As IPHostEntry = Dns.GetHostEntry(reversedIP)
            ipv4address = targetHostEntry.HostName

        Catch ex As Exception

        End Try
        Return ipv4address
    End Function

End Class
