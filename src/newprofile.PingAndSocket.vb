' Moves a monitoring profile between this user control's widgets and an XML file, and offers a few
' network probes from the same control. Saving builds a "task" table and a "ping" table from the
' current control values, attaches the proxy and SMTP tables, and writes everything to
' get_profile_path. Loading reads that file back into a DataSet and maps row 0 of each table onto
' the controls, matching stored strings against combo box items. The socket tools share their
' settings through the controls: get_socket_type and get_socket_protocal read radio buttons,
' ConnectSocket reads the timeout, TTL and buffer combos when it runs, and SocketSendReceive and
' the test link treat a Nothing result from ConnectSocket as a failed connection.
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Partial Public Class newprofile
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Read-only pair of a name and an integer, set only through the constructor and exposed
    ''' through the two Friend properties.
    ''' </summary>
    Public Structure listbutton
        Private id As String
        Private value As Integer

        Public Sub New(ByVal name As String, ByVal tab_value As Integer)
            id = name
            value = tab_value
        End Sub

        Friend ReadOnly Property get_value As Integer
            Get
                Return value
            End Get
        End Property
        Friend ReadOnly Property get_id As String
            Get
                Return id
            End Get
        End Property
    End Structure
    ''' <summary>
    ''' Fills the general profile controls from the XML file, then hands the proxy and SMTP tables
    ''' to their loaders. val_load is never reassigned, so the result is False.
    ''' </summary>
    Public Function load_profile() As Boolean
        Dim val_load As Boolean = False

        Dim profile As New DataSet()
        ' ReadXml infers a schema from the file, so every column comes back as a string; that is
        ' what lets the late-bound .Trim() calls below work. A table missing from the file makes
        ' Tables(name) return Nothing, and the first .Rows access then throws.
        profile.ReadXml(get_profile_path)

        Dim dt As DataTable = profile.Tables("task")
        Dim dt_event As DataTable = profile.Tables("events")
        Dim stringbuilder_event As New System.Text.StringBuilder

        ' Each row of the events table becomes one line of the text box. AppendLine also leaves a
        ' trailing line break after the last event.
        For i As Integer = 0 To dt_event.Rows.Count - 1
            stringbuilder_event.AppendLine(dt_event.Rows(i).Item("event").ToString())
        Next
        TextBox_event.Text = stringbuilder_event.ToString
        ' Only row 0 of the task table is read, so the file must hold at least one task row.
        TextBox_monitoring.Text = dt.Rows(0).Item("monitoring_url").Trim()
        ' The stored text converts implicitly to Boolean, so "True" checks the radio button and
        ' "False" clears it.
        RadioButton_timer_type1.Checked = dt.Rows(0).Item("everyseconds").Trim()
        ' IndexOf looks up the stored string among the combo items. For example, "30" at position
        ' 2 selects index 2; a value not in the list gives -1, which leaves the combo with no
        ' selection.
        ComboBox_every_seconds.SelectedIndex = ComboBox_every_seconds.Items.IndexOf(dt.Rows(0).Item("everyseconds_seconds_value").Trim())
        RadioButton_timer_type2.Checked = dt.Rows(0).Item("everydays").Trim()
        ComboBox_hour.SelectedIndex = ComboBox_hour.Items.IndexOf(dt.Rows(0).Item("everydays_time_hour").Trim())
        ComboBox_minute.SelectedIndex = ComboBox_minute.Items.IndexOf(dt.Rows(0).Item("everydays_time_minute").Trim())
        ComboBox_am_pm.SelectedIndex = ComboBox_am_pm.Items.IndexOf(dt.Rows(0).Item("everydays_time_ampm").Trim())
        ComboBox_error_count.SelectedIndex = ComboBox_error_count.Items.IndexOf(dt.Rows(0).Item("error_counter").Trim())
        ComboBox_show_msg_dialog.SelectedIndex = ComboBox_show_msg_dialog.Items.IndexOf(dt.Rows(0).Item("show_dialog").Trim())
        ComboBox_playsound.SelectedIndex = ComboBox_playsound.Items.IndexOf(dt.Rows(0).Item("play_sound").Trim())
        LinkLabel_audio_file.Text = dt.Rows(0).Item("play_sound_path").Trim()
        ToolTip1.SetToolTip(LinkLabel_audio_file, dt.Rows(0).Item("play_sound_path").Trim())
        ComboBox_activate.SelectedIndex = ComboBox_activate.Items.IndexOf(dt.Rows(0).Item("profile_activate").Trim())
        ComboBox_test_timeout.SelectedIndex = ComboBox_test_timeout.Items.IndexOf(dt.Rows(0).Item("profile_testtimeout").Trim())
        TextBox_profile_name.Text = dt.Rows(0).Item("profile_name").Trim()

        ' All three tables come from the same DataSet that was just read, so the file must contain
        ' proxy, smtp and smtp_recipient tables.
        datatable_proxy_load(profile.Tables("proxy"))
        datatable_smtp_load(profile.Tables("smtp"))
        datatable_smtp_recipient_load(profile.Tables("smtp_recipient"))
        Return val_load
    End Function

    ''' <summary>
    ''' Writes a LAN profile file with task, ping, proxy and SMTP tables. Every column is typed
    ''' String, and each of task and ping gets exactly one row. val_insert is never reassigned, so
    ''' the result is False.
    ''' </summary>
    Public Function create_profile_lan() As Boolean
        Dim val_insert As Boolean = False


        Dim profile As New DataSet("profile")
        Dim dt As DataTable = profile.Tables.Add("task")
        Dim dt_ping As DataTable = profile.Tables.Add("ping")

        With dt
            .Columns.Add("monitoring_type", Type.GetType("System.String"))
            .Columns.Add("profile_name", Type.GetType("System.String"))
            .Columns.Add("monitoring_url", Type.GetType("System.String"))
            .Columns.Add("everyseconds", Type.GetType("System.String"))
            .Columns.Add("everyseconds_seconds_value", Type.GetType("System.String"))
            .Columns.Add("everydays", Type.GetType("System.String"))
            .Columns.Add("everydays_time_hour", Type.GetType("System.String"))
            .Columns.Add("everydays_time_minute", Type.GetType("System.String"))
            .Columns.Add("everydays_time_ampm", Type.GetType("System.String"))
            .Columns.Add("error_counter", Type.GetType("System.String"))
            .Columns.Add("show_dialog", Type.GetType("System.String"))
            .Columns.Add("play_sound", Type.GetType("System.String"))
            .Columns.Add("play_sound_path", Type.GetType("System.String"))
            .Columns.Add("profile_activate", Type.GetType("System.String"))
            .Columns.Add("profile_testtimeout", Type.GetType("System.String"))
        End With
        Dim _dr As DataRow = dt.NewRow()

        ' The fixed "lan" value marks the kind of monitoring stored in this file.
        _dr("monitoring_type") = "lan"
        _dr("profile_name") = TextBox_profile_name_ipaddress.Text.Trim()
        _dr("monitoring_url") = TextBox_ipaddress.Text.Trim()
        ' A Boolean stored in a String column is saved as "True" or "False", which is the text the
        ' loaders convert back into Checked.
        _dr("everyseconds") = RadioButton_timer_type1.Checked
        ' SelectedItem is Nothing when a combo has no selection, and calling ToString on it then
        ' throws. That aborts the save before anything is written.
        _dr("everyseconds_seconds_value") = ComboBox_every_seconds.SelectedItem.ToString()
        _dr("everydays") = RadioButton_timer_type2.Checked
        _dr("everydays_time_hour") = ComboBox_hour.SelectedItem.ToString()
        _dr("everydays_time_minute") = ComboBox_minute.SelectedItem.ToString()
        _dr("everydays_time_ampm") = ComboBox_am_pm.SelectedItem.ToString()
        _dr("error_counter") = ComboBox_error_count.SelectedItem.ToString()
        _dr("show_dialog") = ComboBox_show_msg_dialog.SelectedItem.ToString()
        _dr("play_sound") = ComboBox_playsound.SelectedItem.ToString()
        ' The link label text is stored as shown, without trimming. The loaders trim it when they
        ' read it back.
        _dr("play_sound_path") = LinkLabel_audio_file.Text
        _dr("profile_activate") = ComboBox_activate.SelectedItem.ToString()
        _dr("profile_testtimeout") = ComboBox_test_timeout.SelectedItem.ToString()

        dt.Rows.Add(_dr)

        'ping
        With dt_ping
            .Columns.Add("ping_buffer", Type.GetType("System.String"))
            .Columns.Add("ping_timeout", Type.GetType("System.String"))
            .Columns.Add("ping_fragmentation", Type.GetType("System.String"))
            .Columns.Add("ping_ttl", Type.GetType("System.String"))
        End With
        ' The ping options go into their own one-row table. load_profile_lan reads them back by
        ' these same column names.
        Dim _dr_ping As DataRow = dt_ping.NewRow()
        _dr_ping("ping_buffer") = ComboBox_ping_buffersize.SelectedItem.ToString
        _dr_ping("ping_timeout") = ComboBox_ping_timeout.SelectedItem.ToString
        _dr_ping("ping_fragmentation") = ComboBox_ping_fragmentation.SelectedItem.ToString
        _dr_ping("ping_ttl") = ComboBox_ping_ttl.SelectedItem.ToString
        dt_ping.Rows.Add(_dr_ping)


        'proxy
        profile.Tables.Add(datatable_proxy)

        ' These tables are kept outside this method. A DataTable can belong to only one DataSet,
        ' so Tables.Add throws if a table is still attached to another DataSet.
        profile.Tables.Add(datatable_smtp)

        profile.Tables.Add(datatable_smtp_recipient)



        ' WriteXml replaces the whole file at get_profile_path. The confirmation below appears
        ' only if this write did not throw.
        profile.WriteXml(get_profile_path)
        MsgBox("your profile is safe.", MsgBoxStyle.Information)
        Return val_insert
    End Function

    ''' <summary>
    ''' Counterpart of create_profile_lan. The profile name and address go back into the IP-address
    ''' text boxes, and the ping combos are filled from the ping table. Files written by
    ''' create_profile_lan have no events table, which only load_profile reads.
    ''' </summary>
    Public Function load_profile_lan() As Boolean
        Dim val_load As Boolean = False

        Dim profile As New DataSet()
        profile.ReadXml(get_profile_path)

        Dim dt As DataTable = profile.Tables("task")
        Dim dt_ping As DataTable = profile.Tables("ping")

        TextBox_ipaddress.Text = dt.Rows(0).Item("monitoring_url").Trim()
        RadioButton_timer_type1.Checked = dt.Rows(0).Item("everyseconds").Trim()
        ComboBox_every_seconds.SelectedIndex = ComboBox_every_seconds.Items.IndexOf(dt.Rows(0).Item("everyseconds_seconds_value").Trim())
        RadioButton_timer_type2.Checked = dt.Rows(0).Item("everydays").Trim()
        ComboBox_hour.SelectedIndex = ComboBox_hour.Items.IndexOf(dt.Rows(0).Item("everydays_time_hour").Trim())
        ComboBox_minute.SelectedIndex = ComboBox_minute.Items.IndexOf(dt.Rows(0).Item("everydays_time_minute").Trim())
        ComboBox_am_pm.SelectedIndex = ComboBox_am_pm.Items.IndexOf(dt.Rows(0).Item("everydays_time_ampm").Trim())
        ComboBox_error_count.SelectedIndex = ComboBox_error_count.Items.IndexOf(dt.Rows(0).Item("error_counter").Trim())
        ComboBox_show_msg_dialog.SelectedIndex = ComboBox_show_msg_dialog.Items.IndexOf(dt.Rows(0).Item("show_dialog").Trim())
        ComboBox_playsound.SelectedIndex = ComboBox_playsound.Items.IndexOf(dt.Rows(0).Item("play_sound").Trim())
        LinkLabel_audio_file.Text = dt.Rows(0).Item("play_sound_path").Trim()
        ToolTip1.SetToolTip(LinkLabel_audio_file, dt.Rows(0).Item("play_sound_path").Trim())
        ComboBox_activate.SelectedIndex = ComboBox_activate.Items.IndexOf(dt.Rows(0).Item("profile_activate").Trim())
        ComboBox_test_timeout.SelectedIndex = ComboBox_test_timeout.Items.IndexOf(dt.Rows(0).Item("profile_testtimeout").Trim())
        TextBox_profile_name_ipaddress.Text = dt.Rows(0).Item("profile_name").Trim()

        'ping
        ComboBox_ping_buffersize.SelectedIndex = ComboBox_ping_buffersize.Items.IndexOf(dt_ping.Rows(0).Item("ping_buffer").Trim())
        ' The ping values are matched the same way as the task values: text that is not among the
        ' combo items leaves that combo unselected.
        ComboBox_ping_timeout.SelectedIndex = ComboBox_ping_timeout.Items.IndexOf(dt_ping.Rows(0).Item("ping_timeout").Trim())
        ComboBox_ping_fragmentation.SelectedIndex = ComboBox_ping_fragmentation.Items.IndexOf(dt_ping.Rows(0).Item("ping_fragmentation").Trim())
        ComboBox_ping_ttl.SelectedIndex = ComboBox_ping_ttl.Items.IndexOf(dt_ping.Rows(0).Item("ping_ttl").Trim())

        'proxy
        datatable_proxy_load(profile.Tables("proxy"))

        datatable_smtp_load(profile.Tables("smtp"))

        datatable_smtp_recipient_load(profile.Tables("smtp_recipient"))


        Return val_load
    End Function

    ''' <summary>
    ''' Shows this machine's addresses in the result box, putting each '/' from the returned text on
    ''' its own line.
    ''' </summary>
    Private Sub LinkLabel_getthispcip_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_getthispcip.LinkClicked
        TextBox_ip_search_result.Text = ""
        TextBox_ip_search_result.Text = GetIpAddress_details.getlocalhostnameipaddress2().Replace("/", vbNewLine)
    End Sub

    ''' <summary>
    ''' Fills the result box with what GetIpAddress_details.getipaddress_fromhost returns for the
    ''' source text.
    ''' </summary>
    Private Sub LinkLabel_from_source_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_from_source.LinkClicked
        TextBox_ip_search_result.Text = ""
        TextBox_ip_search_result.Text = GetIpAddress_details.getipaddress_fromhost(TextBox_ip_search_source.Text)
    End Sub

    Private Sub LinkLabel_web_to_ip_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_web_to_ip.LinkClicked
        TextBox_ip_search_result.Text = ""
        TextBox_ip_search_result.Text = GetIpAddress_details.getipaddress_fromping(TextBox_ip_search_source.Text)
    End Sub

    ''' <summary>
    ''' Resolves the source host and tries a TCP connection to port 80 on each address in turn. The
    ''' first address that connects is shown, and that socket is closed.
    ''' </summary>
    Private Sub LinkLabel_socket_ip_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_socket_ip.LinkClicked
        TextBox_ip_search_result.Text = ""
        Try
            Dim ipadd As IPAddress = Nothing


            Dim hostentry As IPHostEntry = Nothing
            hostentry = Dns.GetHostEntry(TextBox_ip_search_source.Text.Trim)

            For Each ipadd In hostentry.AddressList
                Dim ipe As New IPEndPoint(ipadd, 80)
                Dim tempsock As New Sockets.Socket(ipe.AddressFamily, Sockets.SocketType.Stream, _
Sockets.ProtocolType.Tcp)
                ' Socket.Connect throws when a connection is refused or times out. An unreachable
                ' address therefore ends the loop through the catch, which shows the error text.
                tempsock.Connect(ipe)

                If tempsock.Connected Then
                    TextBox_ip_search_result.Text = ipadd.ToString
                    tempsock.Close()
                    Return
                Else
                    Continue For
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Replaces the typed text with whatever database.get_url_domain returns for it. Assigning Text
    ''' raises TextChanged again, and the repetition stops once the result equals the current text,
    ''' because an unchanged value raises no event. Any exception leaves the text as typed.
    ''' </summary>
    Private Sub TextBox_socket_ipaddress_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_socket_ipaddress.TextChanged
        Try
            TextBox_socket_ipaddress.Text = database.get_url_domain(TextBox_socket_ipaddress.Text.Trim)
        Catch ex As Exception
            Return
        End Try
    End Sub

    ''' <summary>
    ''' Same rewrite-on-change logic as the socket address box, applied to the lookup source box.
    ''' </summary>
    Private Sub TextBox_ip_search_source_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_ip_search_source.TextChanged
        Try
            TextBox_ip_search_source.Text = database.get_url_domain(TextBox_ip_search_source.Text.Trim)
        Catch ex As Exception
            Return
        End Try
    End Sub

    ''' <summary>
    ''' The user proxy group can be edited only while this radio button is checked.
    ''' </summary>
    Private Sub RadioButton_proxy_user_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_proxy_user.CheckedChanged
        If RadioButton_proxy_user.Checked = True Then
            GroupBox_proxy_02.Enabled = True
        Else
            GroupBox_proxy_02.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Only the first item of the proxy combo enables the proxy settings group; every other index
    ''' disables it.
    ''' </summary>
    Private Sub ComboBox_proxy_enable_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_proxy_enable.SelectedIndexChanged
        If ComboBox_proxy_enable.SelectedIndex = 0 Then
            GroupBox_proxy_00.Enabled = True
        Else
            GroupBox_proxy_00.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Resolves the server and tries each of its addresses with a socket built from the current
    ''' type, protocol and option combos. The first socket that reports Connected is returned. If
    ''' resolving or connecting throws, the server text is parsed as a literal IP address and tried
    ''' once more. Nothing is returned when no attempt connects.
    ''' </summary>
    Public Function ConnectSocket(ByVal server As String, ByVal port As Integer) As Sockets.Socket
        Dim s As Sockets.Socket = Nothing
        Dim ipadd As IPAddress = Nothing
        Dim hostentry As IPHostEntry = Nothing
        Try
            hostentry = Dns.GetHostEntry(server)

            For Each ipadd In hostentry.AddressList
                Dim ipe As New IPEndPoint(ipadd, port)
                ' Type and protocol are picked independently. A pairing the platform rejects, such
                ' as Stream with Udp, makes the Socket constructor throw, which goes to the
                ' fallback path.
                Dim tempsock As New Sockets.Socket(ipe.AddressFamily, get_socket_type, get_socket_protocal)
                ' The combos hold seconds and kilobytes. For example, a timeout of "5" becomes
                ' 5000 ms, and a buffer of "8" becomes 8 * 1024 = 8192 bytes.
                tempsock.ReceiveTimeout = CInt(ComboBox_socket_timeout.SelectedItem.ToString) * 1000
                tempsock.SendTimeout = CInt(ComboBox_socket_timeout.SelectedItem.ToString) * 1000
                tempsock.Ttl = CShort(CInt(ComboBox_socket_ttl.SelectedItem.ToString))
                ' ExclusiveAddressUse must be set before the socket is bound. Connect binds it
                ' implicitly, so this and the other options are set first.
                tempsock.ExclusiveAddressUse = CBool(ComboBox_socket_bind_ExclusiveAddressUse.SelectedItem.ToString)
                tempsock.ReceiveBufferSize = CInt(ComboBox_socket_buffer_size.SelectedItem.ToString) * 1024
                tempsock.SendBufferSize = CInt(ComboBox_socket_buffer_size.SelectedItem.ToString) * 1024


                tempsock.Connect(ipe)

                If tempsock.Connected Then
                    s = tempsock
                    Exit For
                Else
                    Continue For
                End If
            Next ipadd


        Catch ex As Exception
            ' The error is shown before the retry, so a host that fails to resolve but is a valid
            ' IP literal still produces a message box.
            MsgBox(ex.Message)

            Try
                'if error host can't be resolve try use ip address
                Dim ipadd_result As IPAddress = IPAddress.Parse(server.Trim)
                Dim ipe As New IPEndPoint(ipadd_result, port)
                Dim tempsock As New Sockets.Socket(ipe.AddressFamily, get_socket_type, get_socket_protocal)

                tempsock.ReceiveTimeout = CInt(ComboBox_socket_timeout.SelectedItem.ToString) * 1000
                tempsock.SendTimeout = CInt(ComboBox_socket_timeout.SelectedItem.ToString) * 1000
                tempsock.Ttl = CShort(CInt(ComboBox_socket_ttl.SelectedItem.ToString))
                tempsock.ExclusiveAddressUse = CBool(ComboBox_socket_bind_ExclusiveAddressUse.SelectedItem.ToString)
                tempsock.ReceiveBufferSize = CInt(ComboBox_socket_buffer_size.SelectedItem.ToString) * 1024
                tempsock.SendBufferSize = CInt(ComboBox_socket_buffer_size.SelectedItem.ToString) * 1024
                ' Unlike the resolved-host path above, the literal-address path also applies the
                ' DontFragment setting.
                tempsock.DontFragment = CBool(ComboBox_socket_DontFragment.SelectedItem.ToString)
                tempsock.Connect(ipe)
                If tempsock.Connected Then
                    s = tempsock
                End If
            Catch ex2 As Exception
                MsgBox(ex2.Message)
            End Try

        End Try

        Return s
    End Function

    ''' <summary>
    ''' Sends a minimal HTTP/1.1 GET for "/" and returns the whole reply, with a header line naming
    ''' the server in front.
    ''' </summary>
    Public Function SocketSendReceive(ByVal server As String, ByVal port As Integer) As String
        ' "Connection: Close" asks the server to close the connection after replying, which is
        ' what makes Receive eventually return 0 and end the loop below.
        Dim request As String = _
 "GET / HTTP/1.1" + ControlChars.Cr + ControlChars.Lf + _
 "Host: " + server + ControlChars.Cr + ControlChars.Lf + _
 "Connection: Close" + ControlChars.Cr + ControlChars.Lf + _
 ControlChars.Cr + ControlChars.Lf
        Dim bytesSent As [Byte]() = Encoding.ASCII.GetBytes(request)
        ' An upper bound of 255 gives a 256-byte receive buffer.
        Dim bytesReceived As [Byte]() = New [Byte](255) {}
        ' ConnectSocket reports its own errors and returns Nothing on failure, which is turned
        ' into the fixed text below.
        Dim s As Sockets.Socket = ConnectSocket(server, port)

        If s Is Nothing Then
            Return "Connection failed"
        End If

        ' Send request to the server.
        s.Send(bytesSent, bytesSent.Length, SocketFlags.None)

        ' Receive the server home page content.
        Dim bytes As Integer
        Dim page As [String] = "Default HTML page on " + server + ":" + ControlChars.Cr + ControlChars.Lf

        ' The following will block until the page is transmitted.
        Do
            ' Reads chunks of up to 256 bytes until the peer closes the connection. For example, a
            ' 600-byte reply might arrive as 256, 256 and 88 bytes, followed by a 0-byte read.
            ' Each chunk is decoded as ASCII, so bytes above 127 become '?'. A receive timeout set
            ' in ConnectSocket makes Receive throw here, and that exception is not caught in this
            ' method.
            bytes = s.Receive(bytesReceived, bytesReceived.Length, SocketFlags.None)
            page = page + Encoding.ASCII.GetString(bytesReceived, 0, bytes)
        Loop While bytes > 0
        s.Close()

        Return page
    End Function

    ''' <summary>
    ''' IPAddress.Parse throws FormatException for text that is not an IP literal.
    ''' </summary>
    Public Function get_ip_to_ipaddress(ByVal ipstring As String) As IPAddress
        Return IPAddress.Parse(ipstring.Trim())
    End Function

    ''' <summary>
    ''' Any state other than the Stream radio button being checked means Dgram.
    ''' </summary>
    Public Function get_socket_type() As Sockets.SocketType
        Dim _sct As Sockets.SocketType
        If RadioButton_socket_type_Stream.Checked = True Then
            _sct = Sockets.SocketType.Stream
        Else
            _sct = Sockets.SocketType.Dgram
        End If
        Return _sct
    End Function

    ''' <summary>
    ''' Any state other than the Tcp radio button being checked means Udp.
    ''' </summary>
    Public Function get_socket_protocal() As Sockets.ProtocolType
        Dim _spt As Sockets.ProtocolType
        If RadioButton_socket_type_tcp.Checked = True Then
            _spt = Sockets.ProtocolType.Tcp
        Else
            _spt = Sockets.ProtocolType.Udp
        End If
        Return _spt
    End Function

    Private Sub LinkLabel_test_socket_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_test_socket.LinkClicked
        Try
            ' ConnectSocket returns Nothing on failure, so reading SocketType then throws and the
            ' empty catch skips the success message. A port that is not an integer also ends here
            ' silently.
            Dim sck As Sockets.Socket = ConnectSocket(TextBox_socket_ipaddress.Text.Trim, CInt(TextBox_socket_port.Text.Trim))
            Dim socketvar As String = sck.SocketType.ToString
            sck.Close()
            MsgBox("succeed", MsgBoxStyle.Information)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Records the current socket settings as one list row. The column order is type, protocol,
    ''' port, timeout, TTL, buffer size, DontFragment, ExclusiveAddressUse.
    ''' </summary>
    Private Sub LinkLabel_socket_add_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_socket_add.LinkClicked
        ' IsNumeric also accepts text such as "80.5", so this check only rejects text that is not
        ' a number at all.
        If IsNumeric(TextBox_socket_port.Text.Trim) = True Then
            Dim _listitem As New ListViewItem(get_socket_type.ToString)
            _listitem.SubItems.Add(get_socket_protocal.ToString)
            _listitem.SubItems.Add(TextBox_socket_port.Text)
            _listitem.SubItems.Add(ComboBox_socket_timeout.SelectedItem.ToString)
            _listitem.SubItems.Add(ComboBox_socket_ttl.SelectedItem.ToString)
            _listitem.SubItems.Add(ComboBox_socket_buffer_size.SelectedItem.ToString)
            _listitem.SubItems.Add(ComboBox_socket_DontFragment.SelectedItem.ToString)
            _listitem.SubItems.Add(ComboBox_socket_bind_ExclusiveAddressUse.SelectedItem.ToString)

            ListView_socket.Items.Add(_listitem)

        Else
            MsgBox("port number mean is numeric only")
        End If
    End Sub

End Class
