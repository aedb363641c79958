' Finds MAC addresses three ways: by an ARP request for an IPv4 address through the Windows
' iphlpapi SendARP function, by a WMI query against a named computer, and by listing this
' machine's network interfaces. Every result passes through string_filter, so separators come out
' as colons and letters in upper case. Errors are shown in a message box, and the method then
' returns an empty or partial string instead of throwing.
Imports System.Net
Imports System.Net.Sockets
Imports System.Net.NetworkInformation
Imports System.Management

Public Class GetMacAddressClass

    ''' <summary>
    ''' Private constructor: the class holds only shared members and is not instantiated.
    ''' </summary>
    Private Sub New()
    End Sub

    ''' <summary>
    ''' pMacAddr receives the hardware address; PhyAddrLen goes in as the buffer size and comes back
    ''' as the number of bytes written, and a nonzero return is a Win32 error code.
    ''' </summary>
    Public Declare Function SendARP Lib "iphlpapi.dll" (ByVal DestIP As Integer, ByVal SrcIP As Integer, <System.Runtime.InteropServices.Out()> ByVal pMacAddr() As Byte, ByRef PhyAddrLen As Integer) As Integer

    Public Shared Function string_filter(mac As String) As String
        ' For example "00-1a-2b" becomes "00:1A:2B"; spaces anywhere are removed, not only at the
        ' ends.
        Return mac.Replace("-", ":").Replace(" ", "").Trim.ToUpper
    End Function

    Public Shared Function GetMacAddress(ByVal IPv4address As String) As String
        Dim strMACAddress As String = String.Empty

        Try
            Dim ipaTarget As System.Net.IPAddress

            ipaTarget = IPAddress.Parse(IPv4address)

            Dim byteMacAddr() As Byte = New Byte(5) {}

            ' SendARP updates this length, and only that many bytes of the six-byte buffer are
            ' formatted below.
            Dim lngAddrLen As Integer = byteMacAddr.Length
            Dim arp_result As Integer = SendARP(IPv4AddressBytesToInteger(ipaTarget), 0, byteMacAddr, lngAddrLen)
            ' Raising the code as a Win32Exception lets the shared catch show its system message,
            ' while strMACAddress stays empty.
            If arp_result <> 0 Then Throw New System.ComponentModel.Win32Exception(arp_result)

            strMACAddress = BitConverter.ToString(byteMacAddr, 0, lngAddrLen)

        Catch ex As Exception
            MsgBox("Invalid Input : " & IPv4address + vbNewLine & ex.Message, MsgBoxStyle.Information)
        End Try

        Return string_filter(strMACAddress)
    End Function

    Public Shared Function IPv4AddressBytesToInteger(ipaAddress As System.Net.IPAddress) As Integer
        Dim abyteAddressBytes As Byte() = Nothing

        If ipaAddress IsNot Nothing AndAlso ipaAddress.AddressFamily = System.Net.Sockets.AddressFamily.InterNetwork Then
            abyteAddressBytes = ipaAddress.GetAddressBytes()
            Return CInt(abyteAddressBytes(0)) + (CInt(abyteAddressBytes(1)) << 8) + (CInt(abyteAddressBytes(2)) << 16) + (CInt(abyteAddressBytes(3)) << 24)
        End If

        ' Nothing or a non-IPv4 address yields 0.
        Return 0

    End Function

    Public Shared Function GetMacAddress_ByComputer_name(ComputerName As String) As String

        Dim mac As String = String.Empty

        Try
            Dim scope As New System.Management.ManagementScope("\\" & ComputerName + "\root\cimv2")

            Dim query As New System.Management.ObjectQuery("SELECT * FROM Win32_NetworkAdapterConfiguration WHERE IPEnabled = 1")

            Dim search As New System.Management.ManagementObjectSearcher(scope, query)
            Dim info As System.Management.ManagementObjectCollection = search.Get()

            For Each inf As ManagementObject In info
                ' Each adapter overwrites mac, so only the last IP-enabled adapter enumerated is
                ' returned; finding none leaves it empty.
                mac = inf("MacAddress").ToString()
            Next

        Catch ex As Exception

            MsgBox("Invalid Input : " + ComputerName + vbNewLine + ex.Message, MsgBoxStyle.Information)

        End Try

        Return string_filter(mac)
    End Function

    Public Shared Function GetThisComputerMACAddress_ipv4ipv6() As String

        Dim networkInterfaces As NetworkInterface() = NetworkInterface.GetAllNetworkInterfaces()
        Dim stringMan As New System.Text.StringBuilder
        Try
            For Each networkInterface As NetworkInterface In networkInterfaces
                Dim interfaceProperty As IPInterfaceProperties = networkInterface.GetIPProperties
                With stringMan
                    ' Each interface adds two lines, its physical address as bare hex digits and
                    ' then its description; string_filter then also strips spaces from the
                    ' descriptions and upper-cases them.
                    .AppendLine(networkInterface.GetPhysicalAddress().ToString)
                    .AppendLine(networkInterface.Description)
                End With
            Next
        Catch ex As Exception
            MsgBox("Invalid Input : " + vbNewLine & ex.Message, MsgBoxStyle.Information)

        End Try
        Return string_filter(stringMan.ToString)
    End Function

End Class
