' Moves a monitoring profile between this control's fields and an XML file. create_profile_socket
' and create_profile read the controls into a DataSet named profile, made of a one-row task table
' plus ports or events rows, then add the proxy, smtp and smtp_recipient tables before writing it
' to get_profile_path. load_profile_socket reads that file back and hands each table to the
' matching load method, which pushes the values into the controls. Every column added here is a
' String, so booleans travel as the text True or False, and combo boxes are restored by finding
' the saved text among their items. The table names written on save are the ones the loader looks
' up, so both sides must agree on them.
Imports System.Text

Partial Public Class newprofile
    Inherits System.Windows.Forms.UserControl

#Region "load datatable"
    Public Sub datatable_smtp_load(ByVal dt As DataTable)

        ' Only row 0 is read, so an empty table throws. Trim is resolved at run time on the Object
        ' field value. IndexOf returns -1 when the saved text is not among the items, and setting
        ' SelectedIndex to -1 leaves the combo box with no selection instead of failing.
        ComboBox_sendemail.SelectedIndex = ComboBox_sendemail.Items.IndexOf(dt.Rows(0)("send_email").Trim)

        TextBox_emailmessage.Text = dt.Rows(0)("email_content").Trim
        TextBox_smtphostname.Text = dt.Rows(0)("smtp_hostname").Trim
        TextBox_smtpport.Text = dt.Rows(0)("smtp_hostname_port").Trim
        TextBox_smtp_origin_email.Text = dt.Rows(0)("smtp_origin_email").Trim
        TextBox_smtp_origin_email_password.Text = dt.Rows(0)("smtp_origin_email_password").Trim
        TextBox_smtp_email_title.Text = dt.Rows(0)("smtp_origin_email_title").Trim

    End Sub
#End Region

#Region "SMTP Recipient"
    ''' <summary>
    ''' Builds the smtp_recipient table with one email row per line of the recipient textbox;
    ''' datatable_smtp_recipient_load does the reverse.
    ''' </summary>
    Public Function datatable_smtp_recipient() As DataTable
        Dim dtb_smtp_recipient As New DataTable("smtp_recipient")
        With dtb_smtp_recipient
            .Columns.Add("email", System.Type.GetType("System.String"))
        End With

        '-==========================================================================================================-
        Dim array_email As String() = TextBox_smtp_email_recipient.Text.Trim.Split(vbLf)
        Dim str_email As String
        If array_email.Count <> -1 Then
            ' The text is trimmed as a whole, split on LF, and each line is trimmed again to drop
            ' the CR of a CRLF ending, so two lines separated by CR LF give two clean rows. An
            ' empty textbox still splits into one empty string and so saves one row with an empty
            ' email.
            For Each str_email In array_email
                Dim dtr_smtp As DataRow = dtb_smtp_recipient.NewRow
                dtr_smtp("email") = str_email.Trim
                dtb_smtp_recipient.Rows.Add(dtr_smtp)
            Next
        Else
            Dim dtr_smtp As DataRow = dtb_smtp_recipient.NewRow
            dtr_smtp("email") = ""
            dtb_smtp_recipient.Rows.Add(dtr_smtp)
        End If
        Return dtb_smtp_recipient

    End Function
    ''' <summary>
    ''' Rebuilds the textbox with AppendLine, one email per line, so the text ends in a newline. The
    ''' outer Trim in datatable_smtp_recipient removes that trailing newline on the next save, so no
    ''' extra empty row appears. Any exception, such as a table passed in as Nothing, is swallowed
    ''' and the textbox keeps its previous text.
    ''' </summary>
    Public Sub datatable_smtp_recipient_load(ByVal dt As DataTable)
        Try
            Dim email_recipient As New StringBuilder

            For c As Int32 = 0 To dt.Rows.Count - 1
                email_recipient.AppendLine(dt.Rows(c)("email").ToString)
            Next

            TextBox_smtp_email_recipient.Text = email_recipient.ToString
        Catch ex As Exception

        End Try

    End Sub
#End Region

#Region "PROXY"
    ''' <summary>
    ''' Builds a one-row proxy table from the proxy controls. SelectedItem.ToString throws if either
    ''' proxy combo box has no selection, so both need one before saving.
    ''' </summary>
    Public Function datatable_proxy() As DataTable
        Dim dtb_proxy As New DataTable("proxy")
        With dtb_proxy
            .Columns.Add("proxy_enable", System.Type.GetType("System.String"))
            .Columns.Add("proxy_config_user", System.Type.GetType("System.String"))
            .Columns.Add("username", System.Type.GetType("System.String"))
            .Columns.Add("password", System.Type.GetType("System.String"))
            .Columns.Add("port", System.Type.GetType("System.String"))
            .Columns.Add("domain", System.Type.GetType("System.String"))
            .Columns.Add("proxy_address", System.Type.GetType("System.String"))
            .Columns.Add("proxy_localbypass", System.Type.GetType("System.String"))
            .Columns.Add("proxy_method", System.Type.GetType("System.String"))
        End With

        Dim dtr_proxy As DataRow = dtb_proxy.NewRow
        dtr_proxy("proxy_enable") = ComboBox_proxy_enable.SelectedItem.ToString
        ' Checked is a Boolean put into a String column, so it is stored as the text True or
        ' False, which datatable_proxy_load converts back.
        dtr_proxy("proxy_config_user") = RadioButton_proxy_user.Checked
        dtr_proxy("username") = TextBox_proxy_username.Text.Trim
        dtr_proxy("password") = TextBox_proxy_password.Text.Trim
        dtr_proxy("port") = TextBox_proxy_port_number.Text.Trim
        dtr_proxy("domain") = TextBox_proxy_domain.Text.Trim
        dtr_proxy("proxy_address") = TextBox_proxy_address.Text.Trim
        dtr_proxy("proxy_localbypass") = ComboBox_proxy_bypassProxyOnLocal.SelectedItem.ToString

        ' Stays 2 when no method radio button is checked. The checks run in order, so a later
        ' checked button would win over an earlier one.
        Dim proxy_method As String = "2"
        If RadioButton_proxy_method01.Checked = True Then proxy_method = "1"
        If RadioButton_proxy_method02.Checked = True Then proxy_method = "2"
        If RadioButton_proxy_method03.Checked = True Then proxy_method = "3"
        If RadioButton_proxy_method04.Checked = True Then proxy_method = "4"

        dtr_proxy("proxy_method") = proxy_method
        dtb_proxy.Rows.Add(dtr_proxy)
        Return dtb_proxy

    End Function
    Public Sub datatable_proxy_load(ByVal dt As DataTable)

        ' Like the SMTP loader, only row 0 is used and text not found in the items clears the
        ' selection.
        ComboBox_proxy_enable.SelectedIndex = ComboBox_proxy_enable.Items.IndexOf(dt.Rows(0)("proxy_enable").Trim)
        ' The stored text True or False is converted to Boolean at run time; any other text throws
        ' an InvalidCastException.
        RadioButton_proxy_user.Checked = dt.Rows(0)("proxy_config_user").Trim
        TextBox_proxy_username.Text = dt.Rows(0)("username").Trim
        TextBox_proxy_password.Text = dt.Rows(0)("password").Trim
        TextBox_proxy_port_number.Text = dt.Rows(0)("port").Trim
        TextBox_proxy_domain.Text = dt.Rows(0)("domain").Trim
        TextBox_proxy_address.Text = dt.Rows(0)("proxy_address").Trim
        ComboBox_proxy_bypassProxyOnLocal.SelectedIndex = ComboBox_proxy_bypassProxyOnLocal.Items.IndexOf(dt.Rows(0)("proxy_localbypass").Trim)

        ' Maps the saved digit back to its radio button; any other value leaves the radio buttons
        ' as they were.
        Select Case dt.Rows(0)("proxy_method").Trim
            Case "1"
                RadioButton_proxy_method01.Checked = True
            Case "2"
                RadioButton_proxy_method02.Checked = True
            Case "3"
                RadioButton_proxy_method03.Checked = True
            Case "4"
                RadioButton_proxy_method04.Checked = True
            Case Else

        End Select

    End Sub

#End Region


#Region "Socket Datatable"
    ''' <summary>
    ''' Saves a socket profile: the task table gets the shared timer, alert and activation settings,
    ''' the ports table one row per ListView entry, then the proxy and SMTP tables follow, and the
    ''' DataSet is written as XML to get_profile_path, replacing that file.
    ''' </summary>
    Public Function create_profile_socket() As Boolean


        Dim val_insert As Boolean = False
        Dim dts_socket_profile As New DataSet("profile")

        Dim dtt_task As DataTable = dts_socket_profile.Tables.Add("task")
        With dtt_task
            .Columns.Add("monitoring_type", System.Type.GetType("System.String"))
            .Columns.Add("profile_name", System.Type.GetType("System.String"))
            .Columns.Add("monitoring_url", System.Type.GetType("System.String"))
            .Columns.Add("everyseconds", System.Type.GetType("System.String"))
            .Columns.Add("everyseconds_seconds_value", System.Type.GetType("System.String"))
            .Columns.Add("everydays", System.Type.GetType("System.String"))
            .Columns.Add("everydays_time_hour", System.Type.GetType("System.String"))
            .Columns.Add("everydays_time_minute", System.Type.GetType("System.String"))
            .Columns.Add("everydays_time_ampm", System.Type.GetType("System.String"))
            .Columns.Add("error_counter", System.Type.GetType("System.String"))
            .Columns.Add("show_dialog", System.Type.GetType("System.String"))
            .Columns.Add("play_sound", System.Type.GetType("System.String"))
            .Columns.Add("play_sound_path", System.Type.GetType("System.String"))
            .Columns.Add("profile_activate", System.Type.GetType("System.String"))
            .Columns.Add("profile_testtimeout", System.Type.GetType("System.String")) 'what's the timeout of the profile...
        End With

        'dtr_task -----------------------------------------------------------------------------------
        Dim dtr_task As DataRow = dtt_task.NewRow
        ' Marks the task row as socket; create_profile writes website in the same column, and
        ' load_profile_socket reads the row without checking this value.
        dtr_task("monitoring_type") = "socket"
        dtr_task("profile_name") = TextBox_socket_profile_name.Text.Trim

        dtr_task("monitoring_url") = TextBox_socket_ipaddress.Text.Trim

        ' Both timer radio buttons are stored as True/False text, so the loader can restore
        ' whichever of the two was checked.
        dtr_task("everyseconds") = RadioButton_timer_type1.Checked
        dtr_task("everyseconds_seconds_value") = ComboBox_every_seconds.SelectedItem.ToString

        dtr_task("everydays") = RadioButton_timer_type2.Checked

        ' Every SelectedItem read here throws if that combo box has nothing selected, so all of
        ' them need a selection before saving.
        dtr_task("everydays_time_hour") = ComboBox_hour.SelectedItem.ToString
        dtr_task("everydays_time_minute") = ComboBox_minute.SelectedItem.ToString
        dtr_task("everydays_time_ampm") = ComboBox_am_pm.SelectedItem.ToString

        dtr_task("error_counter") = ComboBox_error_count.SelectedItem.ToString

        dtr_task("show_dialog") = ComboBox_show_msg_dialog.SelectedItem.ToString ' if monitor false, show error...
        dtr_task("play_sound") = ComboBox_playsound.SelectedItem.ToString 'if monitor false, play sound..
        ' The label text itself is saved as the sound path; load_profile_socket puts it back into
        ' the label and its tooltip.
        dtr_task("play_sound_path") = LinkLabel_audio_file.Text

        dtr_task("profile_activate") = ComboBox_activate.SelectedItem.ToString
        dtr_task("profile_testtimeout") = ComboBox_test_timeout.SelectedItem.ToString

        dtt_task.Rows.Add(dtr_task)


        Dim dtt_port As DataTable = dts_socket_profile.Tables.Add("ports")
        With dtt_port
            .Columns.Add("socket_type", System.Type.GetType("System.String"))
            .Columns.Add("protocol_type", System.Type.GetType("System.String"))
            .Columns.Add("port_no", System.Type.GetType("System.String"))
            .Columns.Add("time_out", System.Type.GetType("System.String"))
            .Columns.Add("ttl", System.Type.GetType("System.String"))
            .Columns.Add("buffer_size", System.Type.GetType("System.String"))
            .Columns.Add("dont_fragment", System.Type.GetType("System.String"))
            .Columns.Add("bind", System.Type.GetType("System.String"))
        End With

        ' Each item needs at least eight subitems, indexed 0 to 7 in column order, or SubItems
        ' throws. Subitem 0 is the item's own text, which is how load_profile_socket rebuilds it.
        For Each lvi As ListViewItem In ListView_socket.Items
            Dim dtr_socket As DataRow = dtt_port.NewRow
            dtr_socket("socket_type") = lvi.SubItems(0).Text
            dtr_socket("protocol_type") = lvi.SubItems(1).Text
            dtr_socket("port_no") = lvi.SubItems(2).Text
            dtr_socket("time_out") = lvi.SubItems(3).Text
            dtr_socket("ttl") = lvi.SubItems(4).Text
            dtr_socket("buffer_size") = lvi.SubItems(5).Text
            dtr_socket("dont_fragment") = lvi.SubItems(6).Text
            dtr_socket("bind") = lvi.SubItems(7).Text
            dtt_port.Rows.Add(dtr_socket)
        Next

        'save proxy settings too -----------------------PROXY ----------------
        dts_socket_profile.Tables.Add(datatable_proxy())
        ' load_profile_socket looks these tables up by the names proxy, smtp and smtp_recipient,
        ' so the builders' table names must stay matched to those lookups.
        dts_socket_profile.Tables.Add(datatable_smtp)
        dts_socket_profile.Tables.Add(datatable_smtp_recipient)
        ' No schema is written, so ReadXml infers the tables from the elements. A table with no
        ' rows writes no elements and does not exist after reading; for example, an empty port
        ' list leaves no ports table.
        dts_socket_profile.WriteXml(get_profile_path)
        ' The message is shown only after WriteXml returns; an exception while writing skips it
        ' and reaches the caller.
        MsgBox("your profile is safe.", MsgBoxStyle.Information)

        Return val_insert
    End Function


    ''' <summary>
    ''' Restores a socket profile from get_profile_path into the controls, then passes the proxy and
    ''' SMTP tables to their loaders. It needs task, ports, proxy, smtp and smtp_recipient tables. A
    ''' website profile, or a socket profile saved with an empty port list, has no ports table, and
    ''' Tables("ports") then returns Nothing.
    ''' </summary>
    Public Function load_profile_socket() As Boolean

        Dim val_load As Boolean = False

        Dim dta_profile As New DataSet
        ' The DataSet is new, so every table and column comes from the file as ReadXml infers it.
        dta_profile.ReadXml(get_profile_path)

        Dim dtt_task As DataTable = dta_profile.Tables("task")
        Dim dtt_port As DataTable
        'Socket Profile
        TextBox_socket_ipaddress.Text = dtt_task.Rows(0)("monitoring_url").Trim

        ' The stored True/False text is converted to Boolean at run time for each timer radio
        ' button.
        RadioButton_timer_type1.Checked = dtt_task.Rows(0)("everyseconds").Trim
        ComboBox_every_seconds.SelectedIndex = ComboBox_every_seconds.Items.IndexOf(dtt_task.Rows(0)("everyseconds_seconds_value").Trim)

        RadioButton_timer_type2.Checked = dtt_task.Rows(0)("everydays").Trim

        ComboBox_hour.SelectedIndex = ComboBox_hour.Items.IndexOf(dtt_task.Rows(0)("everydays_time_hour").Trim)
        ComboBox_minute.SelectedIndex = ComboBox_minute.Items.IndexOf(dtt_task.Rows(0)("everydays_time_minute").Trim)
        ComboBox_am_pm.SelectedIndex = ComboBox_am_pm.Items.IndexOf(dtt_task.Rows(0)("everydays_time_ampm").Trim)

        ComboBox_error_count.SelectedIndex = ComboBox_error_count.Items.IndexOf(dtt_task.Rows(0)("error_counter").Trim)

        ComboBox_show_msg_dialog.SelectedIndex = ComboBox_show_msg_dialog.Items.IndexOf(dtt_task.Rows(0)("show_dialog").Trim)

        ComboBox_playsound.SelectedIndex = ComboBox_playsound.Items.IndexOf(dtt_task.Rows(0)("play_sound").Trim)

        LinkLabel_audio_file.Text = dtt_task.Rows(0)("play_sound_path").Trim
        ' The same path goes into both the label text and its tooltip.
        ToolTip1.SetToolTip(LinkLabel_audio_file, dtt_task.Rows(0)("play_sound_path").Trim)

        ComboBox_activate.SelectedIndex = ComboBox_activate.Items.IndexOf(dtt_task.Rows(0)("profile_activate").Trim)

        ComboBox_test_timeout.SelectedIndex = ComboBox_test_timeout.Items.IndexOf(dtt_task.Rows(0)("profile_testtimeout").Trim)

        TextBox_socket_profile_name.Text = dtt_task.Rows(0)("profile_name").Trim

        'task ports profile -------------------------------------------------------------- 'Table 1
        dtt_port = dta_profile.Tables("ports")
        ' Rows are added to ListView_socket without clearing it, so entries already in the list
        ' stay and the loaded ports follow them.
        For r As Int32 = 0 To dtt_port.Rows.Count - 1
            ' The constructor text becomes subitem 0, so the seven Adds that follow restore
            ' subitems 1 to 7 in the order create_profile_socket saved them.
            Dim lvi As New ListViewItem(dtt_port.Rows(r)("socket_type").ToString)
            lvi.SubItems.Add(dtt_port.Rows(r)("protocol_type").ToString)
            lvi.SubItems.Add(dtt_port.Rows(r)("port_no").ToString)
            lvi.SubItems.Add(dtt_port.Rows(r)("time_out").ToString)
            lvi.SubItems.Add(dtt_port.Rows(r)("ttl").ToString)
            lvi.SubItems.Add(dtt_port.Rows(r)("buffer_size").ToString)
            lvi.SubItems.Add(dtt_port.Rows(r)("dont_fragment").ToString)
            lvi.SubItems.Add(dtt_port.Rows(r)("bind").ToString)
            ListView_socket.Items.Add(lvi)
        Next

        'PROXY ------------------------
        datatable_proxy_load(dta_profile.Tables("proxy"))

        'SMTP ------------------------
        datatable_smtp_load(dta_profile.Tables("smtp"))
        ' If the file has no smtp_recipient table, the Nothing passed here is caught inside this
        ' loader and the textbox stays unchanged; datatable_smtp_load has no such catch.
        datatable_smtp_recipient_load(dta_profile.Tables("smtp_recipient"))

        Return val_load
    End Function

#End Region


#Region "Website Datatable"
    ''' <summary>
    ''' Saves a website profile in the same layout as create_profile_socket, taking the name and URL
    ''' from the website textboxes and writing an events table in place of ports. With no ports
    ''' table, its file does not meet load_profile_socket's needs.
    ''' </summary>
    Public Function create_profile() As Boolean

        Dim val_insert As Boolean = False

        'dtr_task ------------------------------------------------------------------------------------------
        Dim dts As New DataSet("profile")

        Dim dtt_task As DataTable = dts.Tables.Add("task")
        With dtt_task
            .Columns.Add("monitoring_type", System.Type.GetType("System.String"))
            .Columns.Add("profile_name", System.Type.GetType("System.String"))
            .Columns.Add("monitoring_url", System.Type.GetType("System.String"))
            .Columns.Add("everyseconds", System.Type.GetType("System.String"))
            .Columns.Add("everyseconds_seconds_value", System.Type.GetType("System.String"))
            .Columns.Add("everydays", System.Type.GetType("System.String"))
            .Columns.Add("everydays_time_hour", System.Type.GetType("System.String"))
            .Columns.Add("everydays_time_minute", System.Type.GetType("System.String"))
            .Columns.Add("everydays_time_ampm", System.Type.GetType("System.String"))
            .Columns.Add("error_counter", System.Type.GetType("System.String"))
            .Columns.Add("show_dialog", System.Type.GetType("System.String"))
            .Columns.Add("play_sound", System.Type.GetType("System.String"))
            .Columns.Add("play_sound_path", System.Type.GetType("System.String"))
            .Columns.Add("profile_activate", System.Type.GetType("System.String"))
            .Columns.Add("profile_testtimeout", System.Type.GetType("System.String")) 'what's the timeout of the profile...
        End With

        'dtr_task -----------------------------------------------------------------------------------
        Dim dtr_task As DataRow = dtt_task.NewRow
        dtr_task("monitoring_type") = "website"
        dtr_task("profile_name") = TextBox_profile_name.Text.Trim

        dtr_task("monitoring_url") = TextBox_monitoring.Text.Trim

        dtr_task("everyseconds") = RadioButton_timer_type1.Checked
        dtr_task("everyseconds_seconds_value") = ComboBox_every_seconds.SelectedItem.ToString

        dtr_task("everydays") = RadioButton_timer_type2.Checked

        dtr_task("everydays_time_hour") = ComboBox_hour.SelectedItem.ToString
        dtr_task("everydays_time_minute") = ComboBox_minute.SelectedItem.ToString
        dtr_task("everydays_time_ampm") = ComboBox_am_pm.SelectedItem.ToString

        dtr_task("error_counter") = ComboBox_error_count.SelectedItem.ToString

        dtr_task("show_dialog") = ComboBox_show_msg_dialog.SelectedItem.ToString ' if monitor false, show error...
        dtr_task("play_sound") = ComboBox_playsound.SelectedItem.ToString 'if monitor false, play sound..
        dtr_task("play_sound_path") = LinkLabel_audio_file.Text

        dtr_task("profile_activate") = ComboBox_activate.SelectedItem.ToString
        dtr_task("profile_testtimeout") = ComboBox_test_timeout.SelectedItem.ToString

        dtt_task.Rows.Add(dtr_task)


        'dtt_event ------------------------------------------------------------------------------------------------
        Dim dtt_event As DataTable = dts.Tables.Add("events")
        With dtt_event
            .Columns.Add("event", System.Type.GetType("System.String"))
        End With

        ' This is the same LF split as for the recipients, and the per-line Trim strips a
        ' leftover CR. A blank events box saves a single row with an empty event.
        For Each val_event As String In TextBox_event.Text.Trim.Split(vbLf)
            Dim dtr_event As DataRow = dtt_event.NewRow
            dtr_event("event") = val_event.Trim
            dtt_event.Rows.Add(dtr_event)
        Next

        '-==========================================================================================================-
        'save proxy settings too -----------------------PROXY ----------------
        dts.Tables.Add(datatable_proxy())
        ' The proxy and SMTP tables come from the same builders used for socket profiles, so both
        ' profile kinds store those settings the same way.
        dts.Tables.Add(datatable_smtp)
        dts.Tables.Add(datatable_smtp_recipient)

        ' Replaces the file at get_profile_path with this DataSet; the success message follows
        ' only if writing returns normally.
        dts.WriteXml(get_profile_path)
        MsgBox("your profile is safe.", MsgBoxStyle.Information)

        Return val_insert
    End Function


#End Region

End Class
