Imports System.Xml
Imports System.Data.SqlClient
Imports System.IO
Partial Public Class newprofile
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Builds the editor for the current profile_type. It sizes the control, lists the sections,
    ''' fills every combo, applies the system settings, and then either names a new profile or loads
    ''' an existing file. The combos must be filled first, because the load methods choose entries
    ''' with Items.IndexOf and find nothing in an empty list.
    ''' </summary>
    Private Sub newprofile_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Width = 750
        Me.Height = 600
        add_listviewitems()
        ' TabControl1 is never shown. Its first page is where every section panel that is not on
        ' display is parked.
        TabControl1.Visible = False

        ' Starts on section 0 of the matching layout. A profile_type outside the three cases shows
        ' no panel.
        Select Case profile_type
            Case "web"
                show_panel_web(0)
            Case "lan"
                show_panel_lan(0)
            Case "socket"
                show_panel_socket(0)
        End Select


        'combobox for hour
        For i As Integer = 1 To 12
            ' "{0:00}" pads to two digits, so the hours read "01" to "12". A stored value must
            ' match this exact text or IndexOf returns -1 when a profile loads.
            ComboBox_hour.Items.Add(String.Format("{0:00}", i))
        Next
        ComboBox_hour.SelectedIndex = 0
        For i As Integer = 0 To 59
            ComboBox_minute.Items.Add(String.Format("{0:00}", i))
        Next
        ComboBox_minute.SelectedIndex = 0
        ComboBox_am_pm.Items.Add("AM")
        ComboBox_am_pm.Items.Add("PM")
        ComboBox_am_pm.SelectedIndex = 0

        For i As Integer = 1 To 100
            ComboBox_error_count.Items.Add(String.Format("{0:0}", i))
        Next
        ' The items start at 1, so index 2 selects "3".
        ComboBox_error_count.SelectedIndex = 2

        For i As Integer = 1 To 60
            ComboBox_test_timeout.Items.Add(String.Format("{0:0}", i))
        Next
        ' Index 12 selects "13", because the list starts at 1.
        ComboBox_test_timeout.SelectedIndex = 12

        ' In debug mode, intervals from 1 second are offered. Index 59 then selects "60", so both
        ' branches default to 60 seconds. In the other branch the list starts at 60, which index 0
        ' selects.
        If (database.isDebugMode) Then
            For i As Integer = 1 To 9999
                ComboBox_every_seconds.Items.Add(String.Format("{0:0}", i))
            Next
            ComboBox_every_seconds.SelectedIndex = 59
        Else
            For i As Integer = 60 To 9999
                ComboBox_every_seconds.Items.Add(String.Format("{0:0}", i))
            Next
            ComboBox_every_seconds.SelectedIndex = 0
        End If

        'socket

        'combobox for timeout
        For i As Integer = 1 To 60
            ComboBox_socket_timeout.Items.Add(String.Format("{0:0}", i))
        Next
        ' Index 12 selects "13" seconds. ConnectSocket multiplies this by 1000 for the socket
        ' timeouts.
        ComboBox_socket_timeout.SelectedIndex = 12

        'combobox for ttl
        For i As Integer = 1 To 999
            ComboBox_socket_ttl.Items.Add(String.Format("{0:0}", i))
        Next
        ' Index 74 selects a TTL of "75".
        ComboBox_socket_ttl.SelectedIndex = 74

        'combobox for buffer size
        For i As Integer = 1 To 999
            ComboBox_socket_buffer_size.Items.Add(String.Format("{0:0}", i))
        Next
        ' Index 7 selects "8". ConnectSocket reads it as kilobytes, giving 8192 bytes.
        ComboBox_socket_buffer_size.SelectedIndex = 7

        ' combobox for DontFragment
        ComboBox_socket_DontFragment.Items.Add("True")
        ComboBox_socket_DontFragment.Items.Add("False")
        ' Index 1 is "False" for every True/False pair filled this way.
        ComboBox_socket_DontFragment.SelectedIndex = 1

        ' combobox for ExclusiveAddressUse
        ComboBox_socket_bind_ExclusiveAddressUse.Items.Add("True")
        ComboBox_socket_bind_ExclusiveAddressUse.Items.Add("False")
        ComboBox_socket_bind_ExclusiveAddressUse.SelectedIndex = 1

        'combobox for show messagebox
        ComboBox_show_msg_dialog.Items.Add("True")
        ComboBox_show_msg_dialog.Items.Add("False")
        ComboBox_show_msg_dialog.SelectedIndex = 1

        'combobox for play sound
        ComboBox_playsound.Items.Add("True")
        ComboBox_playsound.Items.Add("False")
        ComboBox_playsound.SelectedIndex = 1

        'combobox for send email
        ComboBox_sendemail.Items.Add("True")
        ComboBox_sendemail.Items.Add("False")
        ' Sending email defaults to "True", so a new profile fails validation until the SMTP
        ' fields are filled or this is switched to "False".
        ComboBox_sendemail.SelectedIndex = 0

        'combobox for activate
        ComboBox_activate.Items.Add("Activate")
        ComboBox_activate.Items.Add("Disable")
        ' Index 0 is "Activate", so new profiles start active.
        ComboBox_activate.SelectedIndex = 0


        'combobox for ping buffer size
        For i As Integer = 1 To 2048
            ComboBox_ping_buffersize.Items.Add(String.Format("{0:0}", i))
        Next
        ' Index 31 selects a ping buffer of "32".
        ComboBox_ping_buffersize.SelectedIndex = 31

        'combobox for ping timeout
        For i As Integer = 1 To 1024
            ComboBox_ping_timeout.Items.Add(String.Format("{0:0}", i))
        Next
        ' Index 11 selects a ping timeout of "12".
        ComboBox_ping_timeout.SelectedIndex = 11

        'combobox for fragmentation
        ComboBox_ping_fragmentation.Items.Add("True")
        ComboBox_ping_fragmentation.Items.Add("False")
        ComboBox_ping_fragmentation.SelectedIndex = 1

        ' combobox for ttl
        For i As Integer = 1 To 999
            ComboBox_ping_ttl.Items.Add(String.Format("{0:0}", i))
        Next
        ' Index 127 selects a TTL of "128".
        ComboBox_ping_ttl.SelectedIndex = 127
        'combobox for proxy enable disable
        ComboBox_proxy_enable.Items.Add("True")
        ComboBox_proxy_enable.Items.Add("False")
        ' Selecting index 1 raises ComboBox_proxy_enable_SelectedIndexChanged, which disables
        ' GroupBox_proxy_00.
        ComboBox_proxy_enable.SelectedIndex = 1

        'combobox for proxy bypass local
        ComboBox_proxy_bypassProxyOnLocal.Items.Add("True")
        ComboBox_proxy_bypassProxyOnLocal.Items.Add("False")
        ' Bypassing the proxy for local addresses defaults to "True".
        ComboBox_proxy_bypassProxyOnLocal.SelectedIndex = 0
        'load pre-existing system setting
        Load_system_settings()
        ' A profile with no name gets a fourteen-digit timestamp followed by ".xml".
        If (Me.get_profile_name.Length <= 0) Then
            Me.get_profile_name = String.Format("{0}{1}", Now.ToString("yyyyMMddHHmmss"), ".xml")
        End If
        ' An empty path marks a new profile. Its path is the profile directory joined to the name,
        ' and no file is read. A path that is already set is loaded with the reader for its type.
        If (Me.get_profile_path.Length <= 0) Then
            Me.get_profile_path = String.Format("{0}{1}", database.get_profile_path, Me.get_profile_name)
        Else
            Select Case profile_type
                Case "web"
                    load_profile()
                Case "lan"
                    load_profile_lan()
                Case "socket"
                    load_profile_socket()
            End Select

        End If

        ' The profile directory is created if missing, so a later save has somewhere to write.
        If Not (Directory.Exists(database.get_profile_path)) Then
            Directory.CreateDirectory(database.get_profile_path)
        End If
    End Sub
    ''' <summary>
    ''' Reads system_settings.xml from the data path into ds_system_settings and applies its proxy,
    ''' smtp and smtp_recipient tables to the controls. A missing file changes nothing. Any
    ''' exception is swallowed, so a loader that fails leaves the controls it did not reach as they
    ''' were.
    ''' </summary>
    Public Sub Load_system_settings()
        Try
            If File.Exists(String.Format("{0}{1}", database.get_data_path, "system_settings.xml")) Then
                ds_system_settings.ReadXml(String.Format("{0}{1}", database.get_data_path, "system_settings.xml"))

                datatable_proxy_load(ds_system_settings.Tables("proxy"))
                datatable_smtp_load(ds_system_settings.Tables("smtp"))
                datatable_smtp_recipient_load(ds_system_settings.Tables("smtp_recipient"))
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Lists the sections for the profile type. Each item's Name holds the tab value as text, and
    ''' ListView1_Click turns it back with CInt. The numbers here must therefore match the Case
    ''' values in show_panel_web, show_panel_lan and show_panel_socket.
    ''' </summary>
    Public Sub add_listviewitems()
        Dim buttons As New ArrayList
        Select Case profile_type
            Case "web"
                With buttons
                    .Add(New newprofile.listbutton("Monitoring", 0))
                    .Add(New newprofile.listbutton("Scheduler", 1))
                    .Add(New newprofile.listbutton("Event", 2))
                    .Add(New newprofile.listbutton("Action", 3))
                    .Add(New newprofile.listbutton("Proxy", 4))
                    .Add(New newprofile.listbutton("SMTP - Email Option", 5))
                End With
            Case "lan"
                With buttons
                    .Add(New newprofile.listbutton("Monitoring", 0))
                    .Add(New newprofile.listbutton("Ping Options", 1))
                    .Add(New newprofile.listbutton("Scheduler", 2))
                    .Add(New newprofile.listbutton("Action", 3))
                    .Add(New newprofile.listbutton("SMTP - Email Option", 4))
                End With
            Case "socket"
                With buttons
                    .Add(New newprofile.listbutton("Monitoring", 0))
                    .Add(New newprofile.listbutton("Ports", 1))
                    .Add(New newprofile.listbutton("Scheduler", 2))
                    .Add(New newprofile.listbutton("Action", 3))
                    .Add(New newprofile.listbutton("SMTP - Email Option", 4))
                End With
        End Select

        Dim button As newprofile.listbutton
        For i As Integer = 0 To buttons.Count - 1
            button = CType(buttons(i), newprofile.listbutton)
            Dim item As New ListViewItem
            With item
                .Name = CStr(button.get_value)
                .Text = button.get_id
                ' The first item is highlighted because the Load handler opens section 0.
                If i = 0 Then
                    .BackColor = Color.GhostWhite
                End If
            End With
            ListView1.Items.Add(item)
        Next

    End Sub
    ''' <summary>
    ''' Highlighting uses BackColor rather than the selection. Every item is reset to white, the
    ''' clicked one is tinted and then deselected. If nothing is selected, tabid stays 0 and the
    ''' first section is shown.
    ''' </summary>
    Private Sub ListView1_Click(sender As System.Object, e As System.EventArgs) Handles ListView1.Click
        Dim tabid As Integer = 0

        For Each item As Object In ListView1.Items
            CType(item, ListViewItem).BackColor = Color.White
        Next
        For Each item As Object In ListView1.SelectedItems
            With CType(item, ListViewItem)
                tabid = CInt(.Name)
                .BackColor = Color.GhostWhite
                .Selected = False
            End With
        Next
        Select Case profile_type
            Case "web"
                show_panel_web(tabid)
            Case "lan"
                show_panel_lan(tabid)
            Case "socket"
                show_panel_socket(tabid)
        End Select

    End Sub
    ''' <summary>
    ''' Shows one socket section by parenting its panel to SplitContainer1.Panel2 and parking the
    ''' rest in the hidden tab page. The mapping is: 0 is Panel8, 1 is Panel9, 2 is Panel1, 3 is
    ''' Panel3 and 4 is Panel7. Each case places all five panels, so the previous section always
    ''' leaves the view. A tabid outside 0 to 4 leaves the layout as it is.
    ''' </summary>
    Public Sub show_panel_socket(tabid As Integer)
        Select Case tabid
            Case 0
                Panel1.Parent = TabControl1.TabPages(0)
                Panel3.Parent = TabControl1.TabPages(0)
                Panel7.Parent = TabControl1.TabPages(0)
                Panel8.Parent = SplitContainer1.Panel2
                Panel9.Parent = TabControl1.TabPages(0)
            Case 1
                Panel1.Parent = TabControl1.TabPages(0)
                Panel3.Parent = TabControl1.TabPages(0)
                Panel7.Parent = TabControl1.TabPages(0)
                Panel8.Parent = TabControl1.TabPages(0)
                Panel9.Parent = SplitContainer1.Panel2
            Case 2
                Panel1.Parent = SplitContainer1.Panel2
                Panel3.Parent = TabControl1.TabPages(0)
                Panel7.Parent = TabControl1.TabPages(0)
                Panel8.Parent = TabControl1.TabPages(0)
                Panel9.Parent = TabControl1.TabPages(0)
            Case 3
                Panel1.Parent = TabControl1.TabPages(0)
                Panel3.Parent = SplitContainer1.Panel2
                Panel7.Parent = TabControl1.TabPages(0)
                Panel8.Parent = TabControl1.TabPages(0)
                Panel9.Parent = TabControl1.TabPages(0)
            Case 4
                Panel1.Parent = TabControl1.TabPages(0)
                Panel3.Parent = TabControl1.TabPages(0)
                Panel7.Parent = SplitContainer1.Panel2
                Panel8.Parent = TabControl1.TabPages(0)
                Panel9.Parent = TabControl1.TabPages(0)

        End Select
    End Sub
    ''' <summary>
    ''' Same scheme for web profiles across six panels: 0 is Panel0, 1 is Panel1, 2 is Panel2, 3 is
    ''' Panel3, 4 is Panel6 and 5 is Panel7. Panel1, Panel3 and Panel7 are shared with the other
    ''' layouts.
    ''' </summary>
    Public Sub show_panel_web(tabid As Integer)
        Select Case tabid
            Case 0
                Panel0.Parent = SplitContainer1.Panel2
                Panel1.Parent = TabControl1.TabPages(0)
                Panel2.Parent = TabControl1.TabPages(0)
                Panel3.Parent = TabControl1.TabPages(0)
                Panel6.Parent = TabControl1.TabPages(0)
                Panel7.Parent = TabControl1.TabPages(0)
            Case 1
                Panel0.Parent = TabControl1.TabPages(0)
                Panel1.Parent = SplitContainer1.Panel2
                Panel2.Parent = TabControl1.TabPages(0)
                Panel3.Parent = TabControl1.TabPages(0)
                Panel6.Parent = TabControl1.TabPages(0)
                Panel7.Parent = TabControl1.TabPages(0)
            Case 2
                Panel0.Parent = TabControl1.TabPages(0)
                Panel1.Parent = TabControl1.TabPages(0)
                Panel2.Parent = SplitContainer1.Panel2
                Panel3.Parent = TabControl1.TabPages(0)
                Panel6.Parent = TabControl1.TabPages(0)
                Panel7.Parent = TabControl1.TabPages(0)
            Case 3
                Panel0.Parent = TabControl1.TabPages(0)
                Panel1.Parent = TabControl1.TabPages(0)
                Panel2.Parent = TabControl1.TabPages(0)
                Panel3.Parent = SplitContainer1.Panel2
                Panel6.Parent = TabControl1.TabPages(0)
                Panel7.Parent = TabControl1.TabPages(0)
            Case 4
                Panel0.Parent = TabControl1.TabPages(0)
                Panel1.Parent = TabControl1.TabPages(0)
                Panel2.Parent = TabControl1.TabPages(0)
                Panel3.Parent = TabControl1.TabPages(0)
                Panel6.Parent = SplitContainer1.Panel2
                Panel7.Parent = TabControl1.TabPages(0)
            Case 5
                Panel0.Parent = TabControl1.TabPages(0)
                Panel1.Parent = TabControl1.TabPages(0)
                Panel2.Parent = TabControl1.TabPages(0)
                Panel3.Parent = TabControl1.TabPages(0)
                Panel6.Parent = TabControl1.TabPages(0)
                Panel7.Parent = SplitContainer1.Panel2
        End Select
    End Sub
    ''' <summary>
    ''' Same scheme for LAN profiles: 0 is Panel4, 1 is Panel5 (ping options), 2 is Panel1, 3 is
    ''' Panel3 and 4 is Panel7.
    ''' </summary>
    Public Sub show_panel_lan(tabid As Integer)
        Select Case tabid
            Case 0
                Panel1.Parent = TabControl1.TabPages(0)
                Panel3.Parent = TabControl1.TabPages(0)
                Panel4.Parent = SplitContainer1.Panel2
                Panel5.Parent = TabControl1.TabPages(0)
                Panel7.Parent = TabControl1.TabPages(0)
            Case 1
                Panel1.Parent = TabControl1.TabPages(0)
                Panel3.Parent = TabControl1.TabPages(0)
                Panel4.Parent = TabControl1.TabPages(0)
                Panel5.Parent = SplitContainer1.Panel2
                Panel7.Parent = TabControl1.TabPages(0)
            Case 2
                Panel1.Parent = SplitContainer1.Panel2
                Panel3.Parent = TabControl1.TabPages(0)
                Panel4.Parent = TabControl1.TabPages(0)
                Panel5.Parent = TabControl1.TabPages(0)
                Panel7.Parent = TabControl1.TabPages(0)
            Case 3
                Panel1.Parent = TabControl1.TabPages(0)
                Panel3.Parent = SplitContainer1.Panel2
                Panel4.Parent = TabControl1.TabPages(0)
                Panel5.Parent = TabControl1.TabPages(0)
                Panel7.Parent = TabControl1.TabPages(0)
            Case 4
                Panel1.Parent = TabControl1.TabPages(0)
                Panel3.Parent = TabControl1.TabPages(0)
                Panel4.Parent = TabControl1.TabPages(0)
                Panel5.Parent = TabControl1.TabPages(0)
                Panel7.Parent = SplitContainer1.Panel2
        End Select
    End Sub
    ''' <summary>
    ''' Pasted text goes through geturls, the same normalising as leaving the box.
    ''' </summary>
    Private Sub LinkLabel_paste_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_paste.LinkClicked
        Dim clipboardText As String = My.Computer.Clipboard.GetText.Trim
        TextBox_monitoring.Text = geturls(clipboardText)
    End Sub
    ''' <summary>
    ''' This address is pasted as trimmed text only. Its TextChanged handler then reduces it with
    ''' database.get_url_domain.
    ''' </summary>
    Private Sub LinkLabel3_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        TextBox_socket_ipaddress.Text = My.Computer.Clipboard.GetText.Trim
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Dim clipboardText As String = My.Computer.Clipboard.GetText.Trim
        TextBox_ipaddress.Text = clipboardText.Trim
    End Sub
    ''' <summary>
    ''' Although named TextChanged, this handler is wired to Leave. Rewriting the text here
    ''' therefore does not raise it again.
    ''' </summary>
    Private Sub TextBox_monitoring_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox_monitoring.Leave
        Dim url As String = TextBox_monitoring.Text.Trim
        TextBox_monitoring.Text = geturls(url)
    End Sub
    Public Function geturls(geturl As String) As String
        If (geturl.EndsWith("/")) Then
            geturl = geturl.Remove(geturl.Length - 1, 1)
        End If
        If (geturl.ToLower.Contains("briroza.net")) Then
            geturl = "http://www.google.com"
        End If
        Return geturl
    End Function
    ''' <summary>
    ''' Process.Start hands the text to the shell to open. An empty or unopenable value is ignored.
    ''' </summary>
    Private Sub LinkLabel_browse_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_browse.LinkClicked
        Try
            System.Diagnostics.Process.Start(TextBox_monitoring.Text)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The chosen path is kept in the link label's Text, which the create methods save as
    ''' play_sound_path. Cancelling keeps the previous path.
    ''' </summary>
    Private Sub LinkLabel_audio_file_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_audio_file.LinkClicked
        Dim openFileDialog1 As New OpenFileDialog()
        With openFileDialog1
            .Title = "browse"
            .DefaultExt = "wav"
            .Filter = "wave audio (*.wav)|*.wav"
        End With
        If openFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            LinkLabel_audio_file.Text = openFileDialog1.FileName
            ToolTip1.SetToolTip(LinkLabel_audio_file, openFileDialog1.FileName)
        End If
    End Sub

    Private Sub TextBox_timer_input_seconds_TextChanged(sender As System.Object, e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Nothing is written unless validation passes. After the type-specific save,
    ''' Form1.create_bg_engine_addonce receives the same get_profile_path the file was written to.
    ''' </summary>
    Private Sub Button_save_Click(sender As System.Object, e As System.EventArgs) Handles Button_save.Click
        If (validation_before_save_profile() = False) Then
            Exit Sub
        End If
        Select Case profile_type
            Case "web"
                create_profile()
            Case "lan"
                create_profile_lan()
            Case "socket"
                create_profile_socket()
        End Select
        My.Forms.Form1.create_bg_engine_addonce(get_profile_path)
    End Sub
    ''' <summary>
    ''' The newline goes before the added text. An error list built from "" therefore starts with a
    ''' line break, and each entry sits on its own line.
    ''' </summary>
    Public Function string_appendline(source As String, add As String) As String
        Return String.Format("{0}{1}{2}", source, vbNewLine, add)
    End Function
    ''' <summary>
    ''' Collects every problem before reporting, rather than stopping at the first. Proxy rules
    ''' apply only to web profiles, and SMTP rules apply to all three types. Any combo read here
    ''' throws if it has no selected item.
    ''' </summary>
    Public Function validation_before_save_profile() As Boolean
        Dim is_valid As Boolean = False
        Dim errmsg As String = ""
        Select Case profile_type
            Case "web"

                If (TextBox_profile_name.Text.Trim.Length <= 0) Then
                    errmsg = string_appendline(errmsg, "profile name")
                End If
                If (TextBox_monitoring.Text.Trim.Length <= 0) Then
                    errmsg = string_appendline(errmsg, "monitoring object")
                End If

                If (TextBox_event.Text.Trim.Length <= 0) Then
                    errmsg = string_appendline(errmsg, "event is empty")
                End If

                'proxy
                If (ComboBox_proxy_enable.SelectedItem.ToString.ToLower = "true") Then
                    ' Proxy fields are checked only for the user-defined option. The port is
                    ' checked for methods 03 and 04, and credentials only for method 04.
                    If (RadioButton_proxy_user.Checked) Then
                        If (TextBox_proxy_address.Text.Trim.Length <= 0) Then
                            errmsg = string_appendline(errmsg, "proxy address is empty")
                        End If
                        If (RadioButton_proxy_method03.Checked Or RadioButton_proxy_method04.Checked) Then
                            If (IsNumeric(TextBox_proxy_port_number.Text.Trim) = False) Then
                                errmsg = string_appendline(errmsg, "proxy port needs to be numeric")
                            End If
                        End If
                        If (RadioButton_proxy_method04.Checked) Then
                            If (TextBox_proxy_username.Text.Trim.Length <= 0) Then
                                errmsg = string_appendline(errmsg, "proxy - username is empty")
                            End If
                            If (TextBox_proxy_password.Text.Trim.Length <= 0) Then
                                errmsg = string_appendline(errmsg, "proxy - password is empty")
                            End If
                        End If
                    End If
                End If
            Case "lan"
                If (TextBox_profile_name_ipaddress.Text.Trim.Length <= 0) Then
                    errmsg = string_appendline(errmsg, "profile name")
                End If
                If (TextBox_ipaddress.Text.Trim.Length <= 0) Then
                    errmsg = string_appendline(errmsg, "monitoring object")
                End If
            Case "socket"
                If (TextBox_socket_profile_name.Text.Trim.Length <= 0) Then
                    errmsg = string_appendline(errmsg, "profile name")
                End If
                If (TextBox_socket_ipaddress.Text.Trim.Length <= 0) Then
                    errmsg = string_appendline(errmsg, "monitoring object")
                End If
                If (ListView_socket.Items.Count = 0) Then
                    errmsg = string_appendline(errmsg, "Ports is empty")
                End If
        End Select

        ' The combo items are "True" and "False", so comparing in lowercase with "true" matches
        ' the first item.
        If (ComboBox_sendemail.SelectedItem.ToString.ToLower = "true") Then
            If (TextBox_smtphostname.Text.Trim.Length <= 0) Then
                errmsg = string_appendline(errmsg, "smtp - hostname is empty")
            End If
            If (IsNumeric(TextBox_smtpport.Text.Trim) = False) Then
                errmsg = string_appendline(errmsg, "smtp - port no error")
            End If
            If (TextBox_smtp_origin_email.Text.Trim.Length <= 0) Then
                errmsg = string_appendline(errmsg, "smtp - origin email is empty")
            End If
            If (TextBox_smtp_origin_email_password.Text.Trim.Length <= 0) Then
                errmsg = string_appendline(errmsg, "smtp - origin email password is empty")
            End If

            If (TextBox_smtp_email_title.Text.Trim.Length <= 0) Then
                errmsg = string_appendline(errmsg, "smtp - email title is empty")
            End If
            If (TextBox_smtp_email_recipient.Text.Trim.Length <= 0) Then
                errmsg = string_appendline(errmsg, "smtp - recipient is empty")
            End If
            If (TextBox_emailmessage.Text.Trim.Length <= 0) Then
                errmsg = string_appendline(errmsg, "smtp - email message is empty")
            End If

        End If
        ' All problems appear in one box, and returning False keeps the editor open with nothing
        ' saved.
        If (errmsg.Trim.Length > 0) Then
            MsgBox(String.Format("Please solved all this : {0}{1}", "", errmsg.ToString), MsgBoxStyle.Information, "Validation")
        Else
            is_valid = True
        End If
        Return is_valid
    End Function
    ''' <summary>
    ''' Builds the "smtp" table that the create methods add to the profile and that
    ''' datatable_smtp_load reads back by that name. It holds one row of text values, trimmed except
    ''' send_email. Recipients are kept in the separate smtp_recipient table.
    ''' </summary>
    Public Function datatable_smtp() As DataTable
        Dim table As New DataTable("smtp")
        'the smtp almost same for each Me.profile_type. So is no need to have differette table for different profile_type
        With table
            ' Type.GetType("System.String") gives the same type as GetType(String). Every column
            ' stores text.
            .Columns.Add("send_email", Type.[GetType]("System.String"))
            .Columns.Add("email_content", Type.[GetType]("System.String"))
            .Columns.Add("smtp_hostname", Type.[GetType]("System.String"))
            .Columns.Add("smtp_hostname_port", Type.[GetType]("System.String"))
            .Columns.Add("smtp_origin_email", Type.[GetType]("System.String"))
            .Columns.Add("smtp_origin_email_password", Type.[GetType]("System.String"))
            .Columns.Add("smtp_origin_email_title", Type.[GetType]("System.String"))
        End With
        Dim blankRow As DataRow
        blankRow = table.NewRow()
        blankRow("send_email") = ComboBox_sendemail.SelectedItem.ToString
        blankRow("email_content") = TextBox_emailmessage.Text.Trim
        blankRow("smtp_hostname") = TextBox_smtphostname.Text.Trim
        blankRow("smtp_hostname_port") = TextBox_smtpport.Text.Trim
        blankRow("smtp_origin_email") = TextBox_smtp_origin_email.Text.Trim
        blankRow("smtp_origin_email_password") = TextBox_smtp_origin_email_password.Text.Trim
        blankRow("smtp_origin_email_title") = TextBox_smtp_email_title.Text.Trim
        table.Rows.Add(blankRow)
        Return table
    End Function
End Class
