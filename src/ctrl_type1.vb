' Runs one monitoring profile, read from an XML file, as a user control that repeatedly fetches a
' web page, pings a host or connects to listed ports. Timer1 calls load_process, which starts the
' matching check on its own background thread. Each result goes first to state_color, which sets
' the colour, status_error and the failure counters, and then to ShowProgress. ShowProgress hands
' the result to UpdateUI on the UI thread, which builds a one-row report, may raise dialog or
' sound alerts, and raises the state event. Failures also go to process_email, which sends mail
' once total_current_failure reaches the profile's error_counter. Init_task must fill ds before
' any check runs, and apply_new_settings must detach the old tick handler before it calls
' Init_task again.
Imports System.Text
Imports System.Net
Imports System.IO
Imports System.Net.Sockets
Imports System.Net.Mail

Public Class ctrl_type1

#Region "Variables"

    ''' <summary>
    ''' Holds the whole profile file as tables such as task, proxy, ping, ports, events, smtp and
    ''' smtp_recipient. Init_task replaces it, and every check, alert and report reads its settings
    ''' from it.
    ''' </summary>
    Dim ds As DataSet
    ''' <summary>
    ''' Written only by state_color, which runs on the UI thread. It decides which duration counter
    ''' ticks and which icon shows, and UpdateUI and process_email raise alerts only while it is
    ''' True.
    ''' </summary>
    Dim status_error As Boolean
    ''' <summary>
    ''' Rebuilt each second by durationTimer_Tick and copied into every report row, together with
    ''' the downtime text below.
    ''' </summary>
    Dim total_duration_uptime As String = ""
    Dim total_duration_downtime As String = ""
    ''' <summary>
    ''' Counts every yellow and red result since the control loaded. Nothing in this class resets
    ''' it, and it is reported as the "failure" column.
    ''' </summary>
    Dim total_failure_counter As Integer
    ''' <summary>
    ''' Raised by one at the start of each nav_web, nav_ping and nav_socket call. It uses
    ''' Interlocked because checks run on separate threads and can overlap.
    ''' </summary>
    Dim total_check_counter As Integer
    ''' <summary>
    ''' Compared against the task's error_counter to gate dialogs, sounds and e-mail.
    ''' reset_current_failure_counter sets it back to zero.
    ''' </summary>
    Dim total_current_failure As Integer
    ''' <summary>
    ''' Selects the check that load_process starts. load_xml_getprofile_type maps the text
    ''' "website", "lan" or "socket" onto it.
    ''' </summary>
    Enum data_type
        web
        lan
        socket
    End Enum
    ''' <summary>
    ''' Used only as a selector for get_socket_type (stream, dgram) and get_socket_protocal (tcp,
    ''' udp). The numbers themselves are never handed to a socket.
    ''' </summary>
    Enum socket_item
        stream = 0
        dgram = 1
        tcp = 3
        udp = 4
    End Enum

    ''' <summary>
    ''' Normal, yellow and red are check outcomes. Blue marks a paused or disabled profile.
    ''' </summary>
    Enum data_color_state
        normal
        yellow
        red
        blue
    End Enum

    ''' <summary>
    ''' Raised from UpdateUI on the UI thread, once per check result or status message, with a
    ''' DataSet holding one "report" table of one row.
    ''' </summary>
    Public Event state(ByVal dsTable As DataSet)
    ''' <summary>
    ''' Cached by Init_task so that change_status_icon can pick the icon pair each second without
    ''' reading ds.
    ''' </summary>
    Private monitoring_type As data_type
    Private profile_path As String
    Private ctrl_id As String
    Private task_duration_start As DateTime
    Private task_duration_start_int As Boolean
    Private task_duration_running_seconds As DateTime
    Private task_duration_stop_seconds As DateTime
    ''' <summary>
    ''' The on and off images are loaded by load_animation_icon. change_status_icon swaps between
    ''' them according to status_error.
    ''' </summary>
    Private icon_lan_on As Image
    Private icon_lan_off As Image
    Private icon_web_on As Image
    Private icon_web_off As Image
    Private icon_socket_on As Image
    Private icon_socket_off As Image

#End Region

    ''' <summary>
    ''' Location of the profile XML. It must be set before Load, because Init_task reads it.
    ''' edit_profile and delete_profile use it too.
    ''' </summary>
    Public Property get_profile_path() As String
        Get
            Return Me.profile_path
        End Get
        Set(ByVal value As String)
            profile_path = value
        End Set
    End Property
    ''' <summary>
    ''' Identifier shown in the parent's caption and written to the ctrl_id column of each report
    ''' row.
    ''' </summary>
    Public Property set_ctrl_id() As String
        Get
            Return Me.ctrl_id
        End Get
        Set(ByVal value As String)
            Me.ctrl_id = value
        End Set
    End Property

    ''' <summary>
    ''' Yellow and red set status_error and add one to both failure counters. Normal clears
    ''' status_error. Blue only changes the colour and leaves status_error and the counters as they
    ''' were. A call from a check's thread runs on the UI thread, which owns BackColor.
    ''' </summary>
    Public Sub state_color(ByVal state As data_color_state)
        If InvokeRequired Then Invoke(New Action(Of data_color_state)(AddressOf state_color), state) : Return
        Select Case state
            Case data_color_state.normal
                status_error = False
                Me.BackColor = Color.WhiteSmoke
            Case data_color_state.yellow
                Me.BackColor = Color.LightYellow
                status_error = True
            Case data_color_state.red
                Me.BackColor = Color.LightPink
                status_error = True
            Case data_color_state.blue
                Me.BackColor = Color.LightBlue
        End Select


        Select Case state
            Case data_color_state.normal
            Case data_color_state.blue
            Case Else
                total_failure_counter = total_failure_counter + 1
                total_current_failure = total_current_failure + 1 ' from total_failure_counter for duplicate counter
        End Select
    End Sub

    ''' <summary>
    ''' The reset needs the count to be strictly greater than error_counter. With error_counter 3,
    ''' the third failure reaches 3 and can send mail, but the reset after that mail leaves 3 in
    ''' place. The fourth failure raises the count to 4, and the next reset brings it back to 0.
    ''' </summary>
    Public Sub reset_current_failure_counter()
        If total_current_failure > ds.Tables("task").Rows(0)("error_counter") Then
            total_current_failure = 0
            update_ctrl_current_status("reset current total failure counter")
        End If

    End Sub

    ''' <summary>
    ''' Init_task runs first so that ds and monitoring_type exist before the one-second duration
    ''' timer starts ticking and reporting.
    ''' </summary>
    Private Sub ctrl_type1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init_task()
        With Timer_duration
            .Enabled = True
            .Interval = 1000
            .Start()
        End With

        ' durationTimer_Tick has no Handles clause, so this AddHandler is the only thing that
        ' wires it to Timer_duration.
        AddHandler Timer_duration.Tick, AddressOf durationTimer_Tick

    End Sub

    ''' <summary>
    ''' Loads the profile, chooses Timer1's period and tick handler, and either starts Timer1 or
    ''' marks the profile disabled. It is called from Load and from apply_new_settings, which
    ''' removes the earlier tick handler first so that ticks do not run both handlers.
    ''' </summary>
    Public Sub Init_task()
        load_animation_icon()
        ds = New DataSet
        ' A missing or malformed profile file makes ReadXml throw, and the exception leaves
        ' Init_task.
        ds.ReadXml(get_profile_path)

        monitoring_type = load_xml_getprofile_type()

        ' Only "true", in any letter case, selects a fixed period. Any other value selects the
        ' once-a-day check.
        Dim everyseconds_status As String = database.get_datatable_value(ds.Tables("task"), "everyseconds").ToLower
        With Timer1
            If everyseconds_status = "true" Then
                ' The setting is in seconds, so a value of 30 gives an interval of 30000 ms.
                .Interval = (CInt(database.get_datatable_value(ds.Tables("task"), "everyseconds_seconds_value"))) * 1000
            Else
                ' With one-minute ticks, Timer1_Tick_everyday compares the clock with the
                ' configured time about once per minute.
                .Interval = (1 * 60) * 1000
            End If
        End With


        If everyseconds_status = "true" Then
            AddHandler Timer1.Tick, AddressOf Timer1_Tick_timing
        Else
            AddHandler Timer1.Tick, AddressOf Timer1_Tick_everyday
        End If

        ' Only the exact word "activate", in any letter case, starts Timer1. Otherwise the menu
        ' item reads "activate", so change_status can start the profile later from that menu.
        If database.get_datatable_value(ds.Tables("task"), "profile_activate").ToLower = "activate" Then
            Timer1.Enabled = True
            Timer1.Start()
        Else
            PauseToolStripMenuItem.Text = "activate"
            state_color(data_color_state.blue)
            update_ctrl_current_status("disable")
        End If

        ' For an inactive profile this row follows the "disable" status row written just above.
        update_ctrl_current_status("task loaded")
    End Sub

    ''' <summary>
    ''' Besides returning the type, it resets the home button's icon and tooltip and the parent's
    ''' caption on every call. A type text that matches no case returns data_type.web, the enum's
    ''' zero value, and leaves the icon as it was. Me.Parent must already be set.
    ''' </summary>
    Public Function load_xml_getprofile_type() As data_type
        With ds.Tables("task")
            Select Case .Rows(0)("monitoring_type").Trim
                Case "website"
                    load_xml_getprofile_type = data_type.web
                    Me.ToolStripButton_home.Image = My.Resources.world
                    Me.ToolStripButton_home.ToolTipText = .Rows(0)("monitoring_url").Trim
                Case "lan"
                    load_xml_getprofile_type = data_type.lan
                    Me.ToolStripButton_home.Image = My.Resources.lan
                    Me.ToolStripButton_home.ToolTipText = .Rows(0)("monitoring_url").Trim
                Case "socket"
                    load_xml_getprofile_type = data_type.socket
                    Me.ToolStripButton_home.Image = My.Resources.socket
                    Me.ToolStripButton_home.ToolTipText = .Rows(0)("monitoring_url").Trim
            End Select
            ' The caption takes the form "id, profile name " with a trailing space.
            Me.Parent.Text = String.Format("{0}, {1} ", ctrl_id, .Rows(0)("profile_name").Trim)
        End With
    End Function

    ''' <summary>
    ''' Each check gets a new background thread so that a slow network call does not hold up the
    ''' caller. IsBackground means these threads do not keep the process alive when the application
    ''' exits.
    ''' </summary>
    Public Sub task_web()
        Dim pro_web As New System.Threading.Thread(AddressOf Me.nav_web)
        pro_web.IsBackground = True
        pro_web.Start()
    End Sub

    Public Sub task_lan()
        Dim pro_ping As New System.Threading.Thread(AddressOf Me.nav_ping)
        pro_ping.IsBackground = True
        pro_ping.Start()
    End Sub

    Public Sub task_socket()
        Dim pro_socket As New System.Threading.Thread(AddressOf Me.nav_socket)
        pro_socket.IsBackground = True
        pro_socket.Start()
    End Sub

    ''' <summary>
    ''' The type is read again from ds on every call. Each tick starts a new thread even if the
    ''' previous check of this profile is still running.
    ''' </summary>
    Public Sub load_process()
        Select Case load_xml_getprofile_type()
            Case data_type.web
                task_web()
            Case data_type.lan
                task_lan()
            Case data_type.socket
                task_socket()
        End Select
    End Sub

    Private Sub Timer1_Tick_timing(ByVal sender As System.Object, ByVal e As System.EventArgs)
        load_process()
    End Sub

    ''' <summary>
    ''' Builds "hh:mm tt" text from the profile, for example hour "08", minute "05" and ampm "PM"
    ''' give "08:05 PM". The check runs when that text equals the current time formatted the same
    ''' way.
    ''' </summary>
    Private Sub Timer1_Tick_everyday(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim everydays_hour As String = ds.Tables("task").Rows(0)("everydays_time_hour").Trim

        Dim everydays_minute As String = ds.Tables("task").Rows(0)("everydays_time_minute").Trim
        Dim everydays_ampm As String = ds.Tables("task").Rows(0)("everydays_time_ampm").Trim
        Dim everydays_string As String = String.Format("{0}:{1} {2}", everydays_hour, everydays_minute, everydays_ampm)

        ' The comparison is a plain string match. The hour and minute need two digits ("8" would
        ' never match "08"), and tt uses the current culture's AM/PM designators.
        If DateAndTime.Now.ToString("hh:mm tt").Trim = everydays_string Then
            load_process()
        End If

    End Sub

    Public Sub Timer_taskduration_during(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If task_duration_start_int = False Then
                task_duration_start = System.DateTime.Now
                task_duration_start_int = True
            End If
        Catch ex As Exception

        End Try

        'Returns a duration between the value of start_time and value of now_time.
        Dim now_time As DateTime
        Dim start_time As DateTime

        Dim elapsed As TimeSpan
        Dim final_time As DateTime

        Try
            start_time = DateTime.Parse(task_duration_start)
            now_time = System.DateTime.Now
            elapsed = DateTime.Parse(now_time).Subtract(start_time).Duration()
            final_time = New DateTime(elapsed.Ticks)
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Runs every 1000 ms. Each tick adds one second to either uptime or downtime, depending on the
    ''' status_error value the last result left, and shows the matching icon.
    ''' </summary>
    Private Sub durationTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If status_error = False Then
                ' Both counters start at DateTime.MinValue, 0001/01/01 00:00:00, so each added
                ' second moves them forward from that base.
                task_duration_running_seconds = task_duration_running_seconds.AddSeconds(1)
                change_status_icon(False)
            Else
                task_duration_stop_seconds = task_duration_stop_seconds.AddSeconds(1)
                change_status_icon(True)
            End If

            ' Subtracting 1 from year, month and day turns the base date into zero counts. After
            ' 90061 seconds (1 day, 1 hour, 1 minute, 1 second) Day is 2, and the text is "0/0/1
            ' 1:1:1". Time parts are not zero-padded.
            total_duration_uptime = String.Format("{0}/{1}/{2} {3}:{4}:{5}", task_duration_running_seconds.Year - 1, task_duration_running_seconds.Month - 1, task_duration_running_seconds.Day - 1, task_duration_running_seconds.Hour, task_duration_running_seconds.Minute, task_duration_running_seconds.Second)
            total_duration_downtime = String.Format("{0}/{1}/{2} {3}:{4}:{5}", task_duration_stop_seconds.Year - 1, task_duration_stop_seconds.Month - 1, task_duration_stop_seconds.Day - 1, task_duration_stop_seconds.Hour, task_duration_stop_seconds.Minute, task_duration_stop_seconds.Second)
            Me.ToolStripMenuItem_duration_up.Text = total_duration_uptime
            Me.ToolStripMenuItem_duration_down.Text = total_duration_downtime

            Me.ToolStripSplitButton_duration.ToolTipText = String.Format("{0} - {1}", total_duration_uptime, total_duration_downtime)
        Catch ex As Exception
        End Try
    End Sub

    Public Sub load_animation_icon()
        icon_lan_on = My.Resources.lan
        icon_lan_off = My.Resources.sitemap_error
        icon_web_on = My.Resources.world
        icon_web_off = My.Resources.world_error
        icon_socket_on = My.Resources.socket
        icon_socket_off = My.Resources.disconnect
    End Sub

    ''' <summary>
    ''' The argument True means the last result was an error, which selects the "off" image of the
    ''' current monitoring type.
    ''' </summary>
    Public Sub change_status_icon(ByVal b As Boolean) 'status_error
        Try
            ' The image is cleared first. An unmatched monitoring_type therefore leaves the button
            ' without an image.
            ToolStripButton_home.Image = Nothing
        Catch ex As Exception

        End Try

        Try
            Select Case monitoring_type
                Case data_type.lan
                    If b = True Then
                        ToolStripButton_home.Image = icon_lan_off
                    Else
                        ToolStripButton_home.Image = icon_lan_on
                    End If
                Case data_type.web
                    If b = True Then
                        ToolStripButton_home.Image = icon_web_off
                    Else
                        ToolStripButton_home.Image = icon_web_on
                    End If
                Case data_type.socket
                    If b = True Then
                        ToolStripButton_home.Image = icon_socket_off
                    Else
                        ToolStripButton_home.Image = icon_socket_on
                    End If
            End Select
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Reads the username and password from the proxy table. When the domain is not empty it also
    ''' passes the domain, using the three-argument NetworkCredential constructor.
    ''' </summary>
    Public Function get_NetworkCredential() As System.Net.NetworkCredential
        If (database.get_datatable_value(ds.Tables("proxy"), "domain")).Length > 0 Then
            get_NetworkCredential = New NetworkCredential(database.get_datatable_value(ds.Tables("proxy"), "username"), database.get_datatable_value(ds.Tables("proxy"), "password"), database.get_datatable_value(ds.Tables("proxy"), "domain"))
        Else
            get_NetworkCredential = New NetworkCredential(database.get_datatable_value(ds.Tables("proxy"), "username"), database.get_datatable_value(ds.Tables("proxy"), "password"))
        End If
    End Function

    ''' <summary>
    ''' proxy_method "1" to "4" pick the setup, and "2" and "4" bypass local addresses. Any other
    ''' method, or proxy_config_user False, returns a WebProxy with no address. The address comes
    ''' from the proxy's proxy_address.
    ''' </summary>
    Public Function get_webproxy() As WebProxy
        Dim port As Integer = Nothing
        Dim proxy_address As String = database.get_datatable_value(ds.Tables("proxy"), "proxy_address")
        Dim bypassproxy As Boolean = True
        Dim easyproxy As New WebProxy

        ' CBool throws on text that is not a Boolean, and that exception reaches the caller's Try
        ' block.
        If CBool(database.get_datatable_value(ds.Tables("proxy"), "proxy_config_user")) = True Then
            Select Case database.get_datatable_value(ds.Tables("proxy"), "proxy_method")
                Case "1"
                    With easyproxy
                        .Address = New Uri(proxy_address)
                    End With
                Case "2"
                    With easyproxy
                        .Address = New Uri(proxy_address)
                        .BypassProxyOnLocal = bypassproxy
                    End With
                Case "3"
                    port = CInt(database.get_datatable_value(ds.Tables("proxy"), "port"))
                    ' Method "3" builds the proxy from the host text and the numeric port read
                    ' from the proxy table, without a Uri, a local bypass or credentials.
                    easyproxy = New WebProxy(proxy_address, port)
                Case "4"
                    With easyproxy
                        .Address = New Uri(proxy_address)
                        .BypassProxyOnLocal = bypassproxy
                        .Credentials = get_NetworkCredential()
                    End With
            End Select
        End If

        get_webproxy = easyproxy
    End Function

    Public Sub nav_web_old()

        Dim dateNow As DateTime = System.DateTime.Now  ' what time now
        Dim Response_word As String

        Dim profile_name As String = database.get_datatable_value(ds.Tables("task"), "profile_name")
        Dim taskUrl As String = database.get_datatable_value(ds.Tables("task"), "monitoring_url")
        Dim ProxyObject As WebProxy
        Dim RESPONSE_STREAM As Stream

        Dim wr As WebRequest

        Try
            wr = System.Net.WebRequest.Create(taskUrl)
            ProxyObject = New WebProxy(taskUrl, True) 'Address of Your Proxy Server, AND would you like to bypass proxy server for local addresses?
        Catch ex As Exception
            state_color(data_color_state.yellow)
            ShowProgress(profile_name, taskUrl, dateNow.ToString("yyyy/MM/dd hh:mm:ss tt"), get_time_span(dateNow), "yellow", "Web Url error", ex.Message, "0")
            Exit Sub
        End Try

        Try
            If CBool(database.get_datatable_value(ds.Tables("proxy"), "proxy_enable")) = True Then
                Dim credential As System.Net.NetworkCredential
                If database.get_datatable_value(ds.Tables("proxy"), "proxy_config_user").ToLower = "true" Then
                    If (database.get_datatable_value(ds.Tables("proxy"), "domain")).Length > 0 Then
                        credential = New NetworkCredential(database.get_datatable_value(ds.Tables("proxy"), "username"), database.get_datatable_value(ds.Tables("proxy"), "password"), database.get_datatable_value(ds.Tables("proxy"), "domain"))
                    Else
                        credential = New NetworkCredential(database.get_datatable_value(ds.Tables("proxy"), "username"), database.get_datatable_value(ds.Tables("proxy"), "password"))
                    End If
                    Dim easyproxy As New WebProxy
                    easyproxy.Credentials = credential
                    wr.Proxy = easyproxy
                Else
                    ' 方法 1 - 自動抓取代理 在有些中國立場的網站有機會出現錯誤。
                    wr.Proxy = WebRequest.GetSystemWebProxy
                End If
            Else ' no proxy
                If taskUrl.ToLower.StartsWith("https") Then
                    '由於該頁面要求 SSL (安全通道)、WebProxy 不能用於 https 要求。導致立場測試失敗
                Else
                    wr.Proxy = ProxyObject
                End If
            End If
        Catch ex As Exception
            Try
                If taskUrl.ToLower.StartsWith("https") Then

                Else
                    wr.Proxy = ProxyObject
                End If
            Catch ex2 As Exception

            End Try
            state_color(data_color_state.yellow)
            ShowProgress(profile_name, taskUrl, dateNow.ToString("yyyy/MM/dd hh:mm:ss tt"), get_time_span(dateNow), "yellow", "proxy error", ex.Message, "0")
        End Try

        wr.Timeout = (CInt(database.get_datatable_value(ds.Tables("task"), "profile_testtimeout"))) * 1000

        Dim resp As System.Net.WebResponse
        Response_word = ""

        Try
            resp = wr.GetResponse
            RESPONSE_STREAM = resp.GetResponseStream()

            Dim responseText As String
            Dim oStreamReader As System.IO.StreamReader
            oStreamReader = New System.IO.StreamReader(RESPONSE_STREAM, System.Text.Encoding.UTF8)
            responseText = oStreamReader.ReadToEnd()
            RESPONSE_STREAM.Flush()
            RESPONSE_STREAM.Close()
            oStreamReader.Close()
            resp.Close()
            Response_word = responseText

            state_color(data_color_state.normal)
            ShowProgress(profile_name, taskUrl, dateNow.ToString("yyyy/MM/dd hh:mm:ss tt"), get_time_span(dateNow), "normal", "WebRequest", String.Format("{0}{1}", "Pass", database.string_tobytes_lenght(responseText)), "0")
        Catch ex As Exception
            state_color(data_color_state.yellow)
            ShowProgress(profile_name, taskUrl, dateNow.ToString("yyyy/MM/dd hh:mm:ss tt"), get_time_span(dateNow), "yellow", "WebRequest error", ex.Message, "0")
        End Try

        Dim event_msg As String = ""
        With ds.Tables("events")
            For i = 0 To .Rows.Count - 1
                If Response_word.Contains(.Rows(i)("event").ToString) Then
                    event_msg = .Rows(i)("event").ToString
                End If
            Next
        End With

        If event_msg.Length > 0 Then

            state_color(data_color_state.red)
            ShowProgress(profile_name, taskUrl, dateNow.ToString("yyyy/MM/dd hh:mm:ss tt"), get_time_span(dateNow), "red", "error keyword found", event_msg, "0")
        End If

    End Sub


    ''' <summary>
    ''' Fetches monitoring_url and reads the whole body as text. A failure to connect turns the
    ''' control yellow. When the body contains a configured event keyword, the result turns red.
    ''' Each failure is reported, then passed to process_email.
    ''' </summary>
    Public Sub nav_web()
        Threading.Interlocked.Increment(total_check_counter)

        Dim dateNow As DateTime = System.DateTime.Now  ' what time now
        Dim RESPONSE_STREAM As Stream
        Dim event_msg As String
        Dim response_code As String
        Dim Response_word As String

        Dim profile_name As String = database.get_datatable_value(ds.Tables("task"), "profile_name")
        Dim monitoring_url As String = database.get_datatable_value(ds.Tables("task"), "monitoring_url")

        Dim newWebRequest As WebRequest

        Try
            newWebRequest = System.Net.WebRequest.Create(monitoring_url)

            ' With proxy_enable False, the Proxy property is never set, so the request keeps
            ' WebRequest's default proxy.
            If CBool(database.get_datatable_value(ds.Tables("proxy"), "proxy_enable")) = True Then
                If CBool(database.get_datatable_value(ds.Tables("proxy"), "proxy_config_user")) = True Then
                    newWebRequest.Proxy = get_webproxy()
                Else
                    newWebRequest.Proxy = WebRequest.GetSystemWebProxy
                End If
            End If

        Catch ex As Exception
            ' A bad URL, or a failure while building the proxy, ends this check here, after a
            ' yellow report and a possible mail. No request is sent.
            state_color(data_color_state.yellow)
            ShowProgress(profile_name, monitoring_url, dateNow.ToString("yyyy/MM/dd hh:mm:ss tt"), get_time_span(dateNow), "yellow", "Web Connection error", ex.Message, "0")

            Dim msgbuilder_error As New StringBuilder(String.Format("<p></p><b>Profile Name</b> : {0} ,<br> <b>Monitor object</b> : {1} ,<br> <b>Error Message</b> : {2}", profile_name, monitoring_url, ex.Message))
            process_email(msgbuilder_error)
            Exit Sub
        End Try
        Try
        Catch ex As Exception
            state_color(data_color_state.yellow)
            ShowProgress(profile_name, monitoring_url, dateNow.ToString("yyyy/MM/dd hh:mm:ss tt"), get_time_span(dateNow), "yellow", "proxy error", ex.Message, "0")
        End Try

        ' profile_testtimeout is in seconds, so 10 becomes 10000 ms.
        newWebRequest.Timeout = (CInt(database.get_datatable_value(ds.Tables("task"), "profile_testtimeout"))) * 1000

        Response_word = ""

        Try
            Dim resp As System.Net.WebResponse
            Dim oStreamReader As System.IO.StreamReader

            ' GetResponse throws for a request that cannot complete in time and, for HTTP, for
            ' error status codes. Both cases land in the yellow branch below.
            resp = newWebRequest.GetResponse
            RESPONSE_STREAM = resp.GetResponseStream()

            Dim responseText As String

            ' The body is always decoded as UTF-8, whatever charset the server declares.
            oStreamReader = New System.IO.StreamReader(RESPONSE_STREAM, System.Text.Encoding.UTF8)
            responseText = oStreamReader.ReadToEnd()
            RESPONSE_STREAM.Flush()
            RESPONSE_STREAM.Close()

            oStreamReader.Close()
            resp.Close()
            oStreamReader.Dispose()
            resp = Nothing
            Response_word = responseText

            state_color(data_color_state.normal)
            ' The "bytes" column receives the size that database.string_tobytes_size gives for the
            ' response text.
            ShowProgress(profile_name, monitoring_url, dateNow.ToString("yyyy/MM/dd hh:mm:ss tt"), get_time_span(dateNow), "normal", "WebRequest", String.Format("{0} {1}", "Pass", database.string_tobytes_lenght(responseText)), database.string_tobytes_size(responseText))

        Catch ex As Exception
            ' Response_word stays empty on this path, so the keyword scan below works on an empty
            ' string.
            state_color(data_color_state.yellow)
            ShowProgress(profile_name, monitoring_url, dateNow.ToString("yyyy/MM/dd hh:mm:ss tt"), get_time_span(dateNow), "yellow", "WebRequest error", ex.Message, "0")
            Dim msgbuilder_error As New StringBuilder(String.Format("<p></p><b>Profile Name</b> : {0} ,<br> <b>Monitor object</b> : {1} ,<br> <b>Error Message</b> : {2}", profile_name, monitoring_url, ex.Message))
            process_email(msgbuilder_error)

        End Try

        ' Checks every row of the events table against the body. When several keywords match, the
        ' last matching row's text wins.
        event_msg = ""
        With ds.Tables("events")
            For i = 0 To .Rows.Count - 1
                ' String.Contains returns True for an empty string. An event row with empty text
                ' therefore matches every body, including the empty one left after a failed
                ' request.
                If Response_word.Contains(.Rows(i)("event").ToString) Then
                    event_msg = .Rows(i)("event").ToString
                End If
            Next

        End With

        ' On this path the check first reported normal and then red, so one fetch writes two rows,
        ' and the red call adds one to both failure counters.
        If event_msg.Length > 0 Then

            state_color(data_color_state.red)
            ShowProgress(profile_name, monitoring_url, dateNow.ToString("yyyy/MM/dd hh:mm:ss tt"), get_time_span(dateNow), "red", "error keyword found", event_msg, database.string_tobytes_size(Response_word))

            Dim msgbuilder_error As New StringBuilder(String.Format("<p></p><b>Profile Name</b> : {0} ,<br> <b>Monitor object</b> : {1} ,<br> <b>Error Message</b> : {2}", profile_name, monitoring_url, event_msg))
            process_email(msgbuilder_error)
        End If

        Response_word = Nothing
        RESPONSE_STREAM = Nothing

    End Sub


    ''' <summary>
    ''' Sends one ICMP echo to monitoring_url, with the buffer size, timeout and don't-fragment flag
    ''' taken from the ping table. Success reports normal. A non-success status reports yellow and
    ''' may send mail. An exception reports red without mail.
    ''' </summary>
    Public Sub nav_ping()
        Threading.Interlocked.Increment(total_check_counter)
        Dim dateNow As DateTime = System.DateTime.Now  ' what time now

        Dim profile_name As String = database.get_datatable_value(ds.Tables("task"), "profile_name")
        Dim monitoring_url As String = database.get_datatable_value(ds.Tables("task"), "monitoring_url")

        Try
            Dim pingMe As New System.Net.NetworkInformation.Ping '' connect to the application
            Dim pingoptions As New System.Net.NetworkInformation.PingOptions '' ping settings
            ' CBool throws on text that is not a Boolean. That exception is caught below and
            ' reported red.
            pingoptions.DontFragment = CBool(database.get_datatable_value(ds.Tables("ping"), "ping_fragmentation"))

            ' Create data buffer for transmission.
            Dim bin_data As String = "aaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaa"
            Dim ping_Buffer As Integer = CInt(database.get_datatable_value(ds.Tables("ping"), "ping_buffer"))
            ' The default payload is 32 bytes. Any other ping_buffer rebuilds it with that many
            ' 'a' characters, so 64 gives a 64-byte ASCII buffer.
            If ping_Buffer <> 32 Then
                bin_data = ""
                For i As Integer = 1 To ping_Buffer
                    bin_data += "a"
                Next
            End If

            Dim buffer As Byte() = Encoding.ASCII.GetBytes(bin_data)

            ' ping_timeout is in seconds and Ping.Send expects milliseconds, so 2 becomes 2000.
            Dim time_out As Integer = (CInt(database.get_datatable_value(ds.Tables("ping"), "ping_timeout"))) * 1000
            Dim reply As System.Net.NetworkInformation.PingReply = pingMe.Send(monitoring_url, time_out, buffer, pingoptions)
            If reply.Status = Net.NetworkInformation.IPStatus.Success Then
                Dim responesText As String = ""
                ' A ":" in the target, or a reply without options as from a host name that
                ' resolved to IPv6, is taken as IPv6, so IPv6 address flags are reported. The
                ' other branch reads reply.Options.Ttl, which is filled for IPv4 replies.
                If monitoring_url.Contains(":") = True OrElse reply.Options Is Nothing Then
                    responesText = String.Format("BYTES={0} TIME={1}ms, LinkLocal={2} ScopeID={3} Multicast={4} SiteLocal={5} Teredo={6}, {7}", reply.Buffer.Length.ToString, reply.RoundtripTime, reply.Address.IsIPv6LinkLocal, reply.Address.ScopeId, reply.Address.IsIPv6Multicast, reply.Address.IsIPv6SiteLocal, reply.Address.IsIPv6Teredo, monitoring_url)
                Else
                    responesText = String.Format("{0},{1} BYTES={2} TIME={3}ms TTL={4}", monitoring_url, reply.Address.ToString, reply.Buffer.Length, reply.RoundtripTime, reply.Options.Ttl)
                End If
                state_color(data_color_state.normal)
                ' The bytes column receives the configured buffer size, not the length of the
                ' reply buffer.
                ShowProgress(profile_name, monitoring_url, dateNow.ToString("yyyy/MM/dd hh:mm:ss tt"), get_time_span(dateNow), "normal", "PING", responesText, CStr(ping_Buffer))
            Else
                ' Statuses such as TimedOut or DestinationHostUnreachable arrive here, not as
                ' exceptions, and the status name becomes the message.
                state_color(data_color_state.yellow)
                ShowProgress(profile_name, monitoring_url, dateNow.ToString("yyyy/MM/dd hh:mm:ss tt"), get_time_span(dateNow), "yellow", "PING", reply.Status.ToString, "0")

                Dim msgbuilder_error As New StringBuilder(String.Format("<p></p><b>Profile Name</b> : {0} ,<br> <b>Monitor object</b> : {1}", profile_name, monitoring_url))
                process_email(msgbuilder_error)
            End If
            pingMe.Dispose()
            pingoptions = Nothing
            ping_Buffer = Nothing
            buffer = Nothing
        Catch ex As Exception
            ' Exceptions, for example from name resolution or a bad setting, are reported red and
            ' are not passed to process_email.
            state_color(data_color_state.red)
            ShowProgress(profile_name, monitoring_url, dateNow.ToString("yyyy/MM/dd hh:mm:ss tt"), get_time_span(dateNow), "red", "PING", ex.Message, "0")
        End Try

    End Sub

    ''' <summary>
    ''' Tries each row of the ports table against monitoring_url and reports one result per tried
    ''' row. Any text that Dns.GetHostEntry resolves counts as a host name. A lookup failure sends
    ''' it down the path that parses it as an IP address.
    ''' </summary>
    Public Sub nav_socket()
        Threading.Interlocked.Increment(total_check_counter)
        Dim dateNow As DateTime = System.DateTime.Now
        Dim isHostname As Boolean   ' hostname or ipaddress?
        Dim profile_name As String = database.get_datatable_value(ds.Tables("task"), "profile_name")
        Dim monitoring_url As String = database.get_datatable_value(ds.Tables("task"), "monitoring_url")

        isHostname = True
        Try
            Dim hostEntry As Net.IPHostEntry = Nothing
            ' The entry is used only to decide which branch ConnectSocket takes. ConnectSocket
            ' resolves the name again itself.
            hostEntry = Dns.GetHostEntry(monitoring_url.Trim)
            hostEntry = Nothing
        Catch ex As Exception
            isHostname = False  ' not hostname, is ip address
        End Try

        Dim ports As DataTable = ds.Tables("ports")
        ' An empty ports table means no connection is tried and nothing is reported for this
        ' check.
        For i As Integer = 0 To ports.Rows.Count - 1
            Dim p_port As Integer = CInt(ports.Rows(i)("port_no").ToString)
            Dim p_sockettype As String = ports.Rows(i)("socket_type").ToString.ToLower
            ' socket_type and protocol_type are compared in lower case. Rows with any other
            ' socket_type, or a protocol other than tcp or udp, are skipped silently.
            Select Case p_sockettype
                Case "stream"
                    If ports.Rows(i)("protocol_type").ToString.ToLower = "udp" Then
                        ConnectSocket(monitoring_url, get_socket_type(socket_item.stream), get_socket_protocal(socket_item.udp), p_port, isHostname, profile_name, dateNow)
                    End If
                    If ports.Rows(i)("protocol_type").ToString.ToLower = "tcp" Then
                        ConnectSocket(monitoring_url, get_socket_type(socket_item.stream), get_socket_protocal(socket_item.tcp), p_port, isHostname, profile_name, dateNow)
                    End If
                Case "dgram"
                    If ports.Rows(i)("protocol_type").ToString.ToLower = "udp" Then
                        ConnectSocket(monitoring_url, get_socket_type(socket_item.dgram), get_socket_protocal(socket_item.udp), p_port, isHostname, profile_name, dateNow)
                    End If
                    If ports.Rows(i)("protocol_type").ToString.ToLower = "tcp" Then
                        ConnectSocket(monitoring_url, get_socket_type(socket_item.dgram), get_socket_protocal(socket_item.tcp), p_port, isHostname, profile_name, dateNow)
                    End If
            End Select
        Next


    End Sub

    ''' <summary>
    ''' Maps only stream and dgram. Any other selector returns the default SocketType value, because
    ''' the function is left unassigned.
    ''' </summary>
    Public Function get_socket_type(ByVal source As socket_item) As SocketType
        Select Case source
            Case socket_item.stream
                get_socket_type = SocketType.Stream
            Case socket_item.dgram
                get_socket_type = SocketType.Dgram
        End Select
    End Function

    ''' <summary>
    ''' Maps only tcp and udp. Other selectors return the default ProtocolType value.
    ''' </summary>
    Public Function get_socket_protocal(ByVal source As socket_item) As ProtocolType
        Select Case source
            Case socket_item.tcp
                get_socket_protocal = ProtocolType.Tcp
            Case socket_item.udp
                get_socket_protocal = ProtocolType.Udp
        End Select
    End Function

    ''' <summary>
    ''' Connects one socket of the given type and protocol to port on target_url and reports the
    ''' outcome. For a host name it tries each resolved address until one connects. For an IP it
    ''' tries that address alone.
    ''' </summary>
    Public Sub ConnectSocket(ByVal target_url As String, ByVal socket_type As SocketType, ByVal protocol_type As ProtocolType, ByVal port As Integer, ByVal ishost As Boolean, ByVal profile_name As String, ByVal dateNow As DateTime)
        Dim target_ip As IPAddress
        Dim connected As Boolean = False
        Dim response As String = Nothing
        Dim he As IPHostEntry = Nothing
        ' time_out is read in seconds and used in milliseconds. ttl is used as given, and bind
        ' becomes ExclusiveAddressUse.
        Dim time_out As Integer = (CInt(database.get_datatable_value(ds.Tables("ports"), "time_out"))) * 1000
        Dim ttl As Integer = (CInt(database.get_datatable_value(ds.Tables("ports"), "ttl")))
        Dim bind_status As Boolean = (CBool(database.get_datatable_value(ds.Tables("ports"), "bind")))
        ' buffer_size is in kilobytes, so 8 becomes 8192 bytes for both send and receive buffers.
        ' The same value is written to the bytes column.
        Dim buffer_size As Integer = (CInt(database.get_datatable_value(ds.Tables("ports"), "buffer_size"))) * 1024
        Dim dont_fragment As Boolean = (CBool(database.get_datatable_value(ds.Tables("ports"), "dont_fragment")))

        Try
            If ishost Then
                ' For hostnames, ping all associated IP addresses
                ' Otherwise it will pass even if not all IPs respond

                he = Dns.GetHostEntry(target_url.Trim)

                ' The loop stops at the first address that connects. A Connect exception on any
                ' address ends the whole loop through the Catch, so later addresses are not tried.
                For Each target_ip In he.AddressList
                    Dim ipe As New IPEndPoint(target_ip, port)
                    Dim s As New Socket(ipe.AddressFamily, socket_type, protocol_type)
                    'create new socket for each connection to avoid the WSAENOTCONN error
                    s.ReceiveTimeout = time_out
                    s.SendTimeout = time_out
                    s.Ttl = CShort(ttl)
                    s.ExclusiveAddressUse = bind_status
                    s.ReceiveBufferSize = buffer_size
                    s.SendBufferSize = buffer_size


                    ' Connect blocks until it succeeds or throws, for example when the connection
                    ' is refused.
                    s.Connect(ipe)
                    If s.Connected Then
                        connected = True

                        s.Close()
                        Exit For ' leave for loop if connected
                    Else
                        s.Close()
                    End If
                Next
            Else
                ' For non-hostnames (IP addresses), it is simple
                target_ip = IPAddress.Parse(target_url.Trim)
                Dim ipe As New IPEndPoint(target_ip, port)
                Dim s As New Socket(ipe.AddressFamily, socket_type, protocol_type)
                s.ReceiveTimeout = time_out
                s.SendTimeout = time_out
                s.Ttl = CShort(ttl)
                s.ExclusiveAddressUse = bind_status
                s.ReceiveBufferSize = buffer_size
                s.SendBufferSize = buffer_size
                s.DontFragment = dont_fragment

                s.Connect(ipe)
                If s.Connected Then
                    connected = True

                    s.Close()
                Else
                    s.Close()
                End If
            End If
        Catch ex As Exception
            ' After this yellow report, connected is still False, so the red block below also
            ' runs. A single failure therefore writes two rows, adds two to the failure counters
            ' and can send two mails.
            response = String.Format("{4}, type: {0}, {1}, port: {2}, host: {3}", socket_type.ToString, protocol_type.ToString, port, ishost, ex.Message)
            state_color(data_color_state.yellow)
            ShowProgress(profile_name, target_url, dateNow.ToString("yyyy/MM/dd hh:mm:ss tt"), get_time_span(dateNow), "yellow", "PORTS", response, CStr(buffer_size))

            Dim msgbuilder_error As New StringBuilder(String.Format("<p></p><b>Profile Name</b> : {0} ,<br> <b>Monitor object</b> : {1},<br> <b>Message</b> : {2}", profile_name, target_url, response))
            process_email(msgbuilder_error)
        End Try

        ' connected is True only when a socket reported Connected. Every other path, including a
        ' host whose address list is empty, ends red.
        If connected = True Then
            response = String.Format("succeed, type: {0}, {1}, port: {2}, host: {3}", socket_type.ToString, protocol_type.ToString, port, ishost)
            state_color(data_color_state.normal)
            ShowProgress(profile_name, target_url, dateNow.ToString("yyyy/MM/dd hh:mm:ss tt"), get_time_span(dateNow), "normal", "PORTS", response, CStr(buffer_size))
        Else
            state_color(data_color_state.red)
            Dim msg As String = String.Format("failed, type: {0}, {1}, port: {2}, host: {3}", socket_type.ToString, protocol_type.ToString, port, ishost)
            ShowProgress(profile_name, target_url, dateNow.ToString("yyyy/MM/dd hh:mm:ss tt"), get_time_span(dateNow), "red", "PORTS", msg, CStr(buffer_size))

            Dim msgbuilder_error As New StringBuilder(String.Format("<p></p><b>Profile Name</b> : {0} ,<br> <b>Monitor object</b> : {1},<br> <b>Message</b> : {2}", profile_name, target_url, msg))
            process_email(msgbuilder_error)
        End If


    End Sub

    Private Shared Function SocketSendReceive(ByVal server As String, ByVal port As Int32) As [String]
        Dim enc As Text.Encoding = System.Text.Encoding.ASCII
        Dim sData As String = "GET / HTTP/1.1" & vbCrLf & "Host: " & server & vbCrLf & "Connection: Close" & vbCrLf & vbCrLf

        ' Translate the passed message into ASCII and store it as a byte array.
        Dim SendBytes As [Byte]() = enc.GetBytes(sData)

        ' Receive the server home page content.
        Dim RecvBytes As [Byte]() = New [Byte](255) {}
        Dim bytes As Int32, soc As Socket = Nothing
        If soc Is Nothing Then Return "Connection failed"

        ' Send request to the server.
        soc.Send(SendBytes, SendBytes.Length, SocketFlags.None)
        ' Receive the server home page content.
        Dim strRetPage As [String] = "Default HTML page on " + server + ":" + vbCrLf
        Do
            bytes = soc.Receive(RecvBytes, RecvBytes.Length, SocketFlags.None)
            strRetPage = strRetPage & System.Text.Encoding.ASCII.GetString(RecvBytes, 0, bytes)
        Loop While bytes > 0
        Return strRetPage

    End Function

    ''' <summary>
    ''' Elapsed time since point, built from the Seconds and Milliseconds parts only. Whole minutes
    ''' and above are not included. Milliseconds are written with three digits.
    ''' </summary>
    Public Function get_time_span(ByVal point As DateTime) As String
        Dim elapsed As TimeSpan = System.DateTime.Now.Subtract(point).Duration()

        ' For example, 1.5 s gives "1.500", and 65.02 s gives "5.020".
        get_time_span = String.Format("{0}.{1:000}", elapsed.Seconds, elapsed.Milliseconds)
    End Function

    ''' <summary>
    ''' The positional messages become report columns: 01 profile_name, 02 source, 03 datetime, 04
    ''' timespan, 05 status_code (normal, yellow, red or blue), 06 event, 07 message and 08 bytes.
    ''' </summary>
    Public Sub ShowProgress(ByVal message01 As String, ByVal message02 As String, ByVal message03 As String, Optional ByVal message04 As String = "", Optional ByVal message05 As String = "", Optional ByVal message06 As String = "", Optional ByVal message07 As String = "", Optional ByVal message08 As String = "0")

        Dim e As EventArgs = New MyProgressEvents(message01, message02, message03, message04, message05, message06, message07, message08, "", "", "", "", "", "", "")
        Dim args As Object() = {Me, e}
        ' BeginInvoke queues UpdateUI on the UI thread and returns at once, so check threads never
        ' wait for the report or the alerts.
        BeginInvoke(New MyProgressEventsHandler(AddressOf UpdateUI), args)

    End Sub

    ''' <summary>
    ''' Builds a fresh one-row report from the queued message and the control's current counters. It
    ''' may raise dialog or sound alerts and then raises the state event. It always runs on the UI
    ''' thread.
    ''' </summary>
    Private Sub UpdateUI(ByVal sender As Object, ByVal e As MyProgressEvents)

        Dim report_ds As New DataSet
        Dim dt As DataTable = report_ds.Tables.Add("report")
        With dt
            .Columns.Add("ctrl_id", System.Type.GetType("System.String"))
            .Columns.Add("monitoring_type", System.Type.GetType("System.String"))
            .Columns.Add("profile_name", System.Type.GetType("System.String"))
            .Columns.Add("source", System.Type.GetType("System.String"))
            .Columns.Add("datetime", System.Type.GetType("System.String"))
            .Columns.Add("timespan", System.Type.GetType("System.String"))
            .Columns.Add("timer", System.Type.GetType("System.String"))
            .Columns.Add("status_code", System.Type.GetType("System.String"))
            .Columns.Add("event", System.Type.GetType("System.String"))
            .Columns.Add("message", System.Type.GetType("System.String"))

            .Columns.Add("bytes", System.Type.GetType("System.String"))
            .Columns.Add("uptime", System.Type.GetType("System.String"))
            .Columns.Add("downtime", System.Type.GetType("System.String"))
            .Columns.Add("failure", System.Type.GetType("System.String"))
            .Columns.Add("totalcheck", System.Type.GetType("System.String"))
        End With

        Dim dr As DataRow
        dr = dt.NewRow
        dr("ctrl_id") = Me.ctrl_id
        ' The raw monitoring_type text from the profile is written, not the data_type value.
        dr("monitoring_type") = ds.Tables("task").Rows(0)("monitoring_type").Trim
        dr("profile_name") = e.get_message01
        dr("source") = e.get_message02
        dr("datetime") = e.get_message03
        dr("timespan") = String.Format("{0}", e.get_message04)
        ' The interval is shown in seconds, so 60000 ms becomes "60".
        dr("timer") = String.Format("{0}", Timer1.Interval / 1000)
        dr("status_code") = e.get_message05
        dr("event") = e.get_message06
        dr("message") = e.get_message07
        dr("bytes") = e.get_message08
        ' These counters are read when UpdateUI runs, not when ShowProgress was called, so they
        ' can include ticks and failures that happened in between.
        dr("uptime") = total_duration_uptime
        dr("downtime") = total_duration_downtime
        dr("failure") = total_failure_counter
        dr("totalcheck") = total_check_counter

        dt.Rows.Add(dr)


        ' status_error holds whatever the most recent state_color call left, which can belong to a
        ' later result than the one in this row.
        If status_error = True Then


            ' The show_dialog and error_counter values are compared without conversion, relying on
            ' late binding. A dialog appears only once total_current_failure has reached the
            ' threshold.
            If ds.Tables("task").Rows(0)("show_dialog") = True AndAlso total_current_failure >= ds.Tables("task").Rows(0)("error_counter") Then
                Dim play_sound As Boolean = CBool(ds.Tables("task").Rows(0)("play_sound"))
                Dim play_sound_path As String = CStr(ds.Tables("task").Rows(0)("play_sound_path"))
                If play_sound = True Then
                    Form1.warning(True, False, play_sound_path)
                Else
                    Form1.warning(False, True, "")
                End If

                ' Without e-mail, the failure counter is reset here after alerting. With e-mail,
                ' the reset is left to SendMailto after a successful send.
                If ds.Tables("smtp").Rows(0)("send_email") = False Then
                    reset_current_failure_counter()
                End If

            End If

            ' This block is separate from the dialog block above. When show_dialog and play_sound
            ' are both True, Form1.warning is called twice for one result.
            If ds.Tables("task").Rows(0)("play_sound") = True AndAlso total_current_failure >= ds.Tables("task").Rows(0)("error_counter") Then
                Dim play_sound As Boolean = CBool(ds.Tables("task").Rows(0)("play_sound"))
                Dim play_sound_path As String = CStr(ds.Tables("task").Rows(0)("play_sound_path"))
                If play_sound = True Then
                    Form1.warning(True, False, play_sound_path)
                Else
                    Form1.warning(False, True, "")
                End If

                If ds.Tables("smtp").Rows(0)("send_email") = False Then
                    reset_current_failure_counter()
                End If
            End If

        End If

        ' Handlers run synchronously here. The DataSet they receive is disposed right after the
        ' event returns.
        RaiseEvent state(report_ds)

        dr = Nothing
        dt.Dispose()
        report_ds.Dispose()

    End Sub

    Private Delegate Sub MyProgressEventsHandler(ByVal sender As Object, ByVal e As MyProgressEvents)

    ''' <summary>
    ''' Sends mail only while status_error is True, send_email is True and total_current_failure has
    ''' reached error_counter. It runs on the check's thread, so a slow SMTP server delays only that
    ''' check.
    ''' </summary>
    Public Sub process_email(ByVal msg As StringBuilder)

        If status_error = True Then
            If ds.Tables("smtp").Rows(0)("send_email") = True AndAlso total_current_failure >= ds.Tables("task").Rows(0)("error_counter") Then
                update_ctrl_current_status("sending email")
                SendMailto(msg)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Builds an HTML mail from the smtp settings and sends it synchronously. It returns True only
    ''' when Send completes. Success or failure is reported as a status row, and the message and
    ''' client are disposed in every case.
    ''' </summary>
    Public Function SendMailto(ByVal msg As System.Text.StringBuilder) As Boolean
        Dim result As Boolean = False
        Dim message = New MailMessage
        Dim smtp = New SmtpClient
        Try
            With message
                .From = New System.Net.Mail.MailAddress(ds.Tables("smtp").Rows(0)("smtp_origin_email"))
                ' When the smtp_recipient table has no rows, the mail goes back to the sender
                ' address.
                If ds.Tables("smtp_recipient").Rows.Count > 0 Then
                    Dim x As Integer
                    For x = 0 To ds.Tables("smtp_recipient").Rows.Count - 1
                        .To.Add(New System.Net.Mail.MailAddress(ds.Tables("smtp_recipient").Rows(x)("email").ToString))
                    Next
                Else
                    .To.Add(New System.Net.Mail.MailAddress(ds.Tables("smtp").Rows(0)("smtp_origin_email").ToString))
                End If

                .IsBodyHtml = True

                .Subject = ds.Tables("smtp").Rows(0)("smtp_origin_email_title").ToString

                ' The body is marked as HTML, so the line break between email_content and the
                ' failure text renders only as whitespace. msg supplies its own HTML markup.
                .Body = String.Format("{0}{1}{2}", ds.Tables("smtp").Rows(0)("email_content").ToString, vbCrLf, msg.ToString)

                smtp.Host = ds.Tables("smtp").Rows(0)("smtp_hostname").ToString
                smtp.Port = CInt(ds.Tables("smtp").Rows(0)("smtp_hostname_port").ToString)

                smtp.DeliveryMethod = SmtpDeliveryMethod.Network
                smtp.UseDefaultCredentials = False
                ' Logs in with the sender address and its stored password, because default
                ' credentials are switched off just above.
                smtp.Credentials = New System.Net.NetworkCredential(ds.Tables("smtp").Rows(0)("smtp_origin_email").ToString, ds.Tables("smtp").Rows(0)("smtp_origin_email_password").ToString)

                smtp.Send(message)
                result = True
                update_ctrl_current_status("mail sended")

                ' This reset applies the strictly-greater rule of reset_current_failure_counter,
                ' not a plain reset to zero.
                reset_current_failure_counter()
            End With
        Catch ex As Exception
            result = False
            ' A send failure is reported only as a blue status row carrying the exception text.
            ' The counters are left unchanged.
            update_ctrl_current_status(ex.Message)
        Finally
            message.Dispose()
            message = Nothing
            smtp.Dispose()
            smtp = Nothing
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Writes a "blue" status row through ShowProgress, so it is safe to call from any thread. It
    ''' does not change the colour or the counters.
    ''' </summary>
    Public Sub update_ctrl_current_status(ByVal msg As String)
        Dim dateNow As DateTime = System.DateTime.Now  ' what time now
        Dim profile_name As String = database.get_datatable_value(ds.Tables("task"), "profile_name")
        Dim monitoring_url As String = database.get_datatable_value(ds.Tables("task"), "monitoring_url")
        ShowProgress(profile_name, monitoring_url, dateNow.ToString("yyyy/MM/dd hh:mm:ss tt"), get_time_span(dateNow), "blue", "status", msg, "0")
    End Sub


    Private Sub EditProfileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditProfileToolStripMenuItem.Click
        edit_profile()
    End Sub

    ''' <summary>
    ''' Opens the editor that matches the profile's type, at 800 by 600. The edited file takes
    ''' effect only when the apply menu item runs apply_new_settings.
    ''' </summary>
    Public Sub edit_profile()
        Select Case load_xml_getprofile_type()
            Case data_type.web
                Form1.create_bg_flowlayout(Form1.controls_items.new_profile, "edit profile", get_profile_path, 800, 600)
            Case data_type.lan
                Form1.create_bg_flowlayout(Form1.controls_items.new_profile_lan, "edit profile", get_profile_path, 800, 600)
            Case data_type.socket
                Form1.create_bg_flowlayout(Form1.controls_items.new_profile_socket, "edit profile", get_profile_path, 800, 600)
        End Select

        Me.ToolStripMenuItem_apply.Visible = True
        update_ctrl_current_status("edit settings")
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        delete_profile()
    End Sub

    ''' <summary>
    ''' After confirmation, deletes the profile file, stops Timer1 and disables the parent. ds stays
    ''' in memory, and Timer_duration keeps ticking.
    ''' </summary>
    Public Sub delete_profile()
        Dim result = MsgBox("Sure to delete this profile?", MsgBoxStyle.YesNo, "Delete Profile")
        If result = vbYes Then
            File.Delete(get_profile_path)
            Timer1.Stop()
            Me.Parent.Enabled = False
            update_ctrl_current_status("profile deleted")
        End If
    End Sub

    Private Sub PauseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PauseToolStripMenuItem.Click
        change_status()
    End Sub

    ''' <summary>
    ''' Drives a small state machine from the menu text. "pause" turns to "resume", and both
    ''' "resume" and "activate" turn to "pause". Pausing sets blue, which leaves status_error as it
    ''' was, so downtime keeps counting if the profile was failing.
    ''' </summary>
    Public Sub change_status()
        Select Case Me.PauseToolStripMenuItem.Text
            Case "pause"
                ' Stopping Timer1 prevents new checks, but a check thread that is already running
                ' still reports.
                state_color(data_color_state.blue)
                Timer1.Stop()
                PauseToolStripMenuItem.Text = "resume"
                update_ctrl_current_status("pause")
            Case "resume"
                state_color(data_color_state.normal)
                Timer1.Start()
                PauseToolStripMenuItem.Text = "pause"
                update_ctrl_current_status("resume")
            ' "activate" appears only when Init_task found an inactive profile. Starting here uses
            ' the tick handler Init_task already attached.
            Case "activate"
                state_color(data_color_state.normal)
                Timer1.Start()
                PauseToolStripMenuItem.Text = "pause"
                update_ctrl_current_status("activate")
        End Select
    End Sub

    Private Sub ToolStripMenuItem_apply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_apply.Click
        apply_new_settings()
    End Sub

    ''' <summary>
    ''' The handler must be removed before Init_task re-reads the file. ds still holds the old
    ''' everyseconds value, which chose the handler Init_task added. Init_task then adds a new one.
    ''' </summary>
    Public Sub apply_new_settings()
        ' Timer1 stops before the handler swap so that no tick fires between the swap and the
        ' reload.
        Timer1.Stop()
        If database.get_datatable_value(ds.Tables("task"), "everyseconds").ToLower = "true" Then
            RemoveHandler Timer1.Tick, AddressOf Timer1_Tick_timing
        Else
            RemoveHandler Timer1.Tick, AddressOf Timer1_Tick_everyday
        End If

        update_ctrl_current_status("apply new settings")

        ' Init_task reloads ds and starts Timer1 again only if the edited profile is active.
        ' Otherwise the menu switches to "activate" and the control turns blue.
        Init_task()
        Me.ToolStripMenuItem_apply.Visible = False
    End Sub

    ''' <summary>
    ''' Passes monitoring_url to Process.Start. Any failure shows its message in a box and goes no
    ''' further.
    ''' </summary>
    Public Sub Shell_browse()
        Try
            Process.Start(database.get_datatable_value(ds.Tables("task"), "monitoring_url"))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "Open Monitoring Object")
        End Try

    End Sub

    Private Sub OpenMonitoringObjectToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenMonitoringObjectToolStripMenuItem.Click
        Shell_browse()
    End Sub
End Class
