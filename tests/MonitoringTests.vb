Imports System.Net
Imports System.Net.Sockets

''' <summary>Each activated tile checks its target and reports; alerts after error_counter failures.</summary>
Public Class MonitoringTests

    Private Function EventLog(ByVal main As Form1) As ListView
        ' The event log and the overview are told apart by column count, 11 and 15; the first such
        ' list found depth first is taken.
        Return FindAll(Of ListView)(main).First(Function(l) l.Columns.Count = 11)
    End Function

    Private Function Overview(ByVal main As Form1) As ListView
        Return FindAll(Of ListView)(main).First(Function(l) l.Columns.Count = 15)
    End Function

    ''' <summary>Waits for the first check report of this profile in the event log; its row.</summary>
    Private Function FirstReport(ByVal main As Form1, ByVal profile_name As String, Optional ByVal event_name As String = Nothing) As ListViewItem
        Dim found As ListViewItem = Nothing
        Assert.True(WaitFor(Function()
                                ' Polls, up to WaitFor's default 15 seconds, for the first row of
                                ' this profile that isn't a status row, narrowed to event_name
                                ' when one is given; the lambda keeps the match in found for the
                                ' return.
                                found = EventLog(main).Items.Cast(Of ListViewItem).FirstOrDefault(Function(i) i.SubItems(1).Text = profile_name AndAlso i.SubItems(9).Text <> "status" AndAlso (event_name Is Nothing OrElse i.SubItems(9).Text = event_name))
                                Return found IsNot Nothing
                            End Function), "no report from " & profile_name)
        Return found
    End Function

    Private Function Tile(ByVal main As Form1, ByVal profile_name As String) As ctrl_type1
        ' A tile's group box caption ends with ", name " including the trailing space; Single
        ' fails when two tiles match or none do.
        Return Tiles(main).Single(Function(t) t.Parent.Text.EndsWith(", " & profile_name & " "))
    End Function

    <Fact>
    Public Sub Web_check_passes_fails_on_a_closed_port_and_turns_red_on_a_keyword()
        FreshFolder()
        ' MakeProfile saves into the profile folder, so it has to exist first.
        Directory.CreateDirectory(database.get_profile_path)
        ' The page bodies set the expected sizes: "all good" is 8 bytes, hence "Pass 8 Bytes" and
        ' 8 in column 8.
        Using page As New WebPage("all good"), bad_page As New WebPage("oops: server error")
            MakeProfile("web", "good", page.Url)
            MakeProfile("web", "keyword", bad_page.Url, keywords:="server error")
            ' Port 1 on loopback refuses the connection, which is reported as a yellow WebRequest
            ' error.
            MakeProfile("web", "down", "http://127.0.0.1:1/")
            ' Through a proxy of the user's, the request goes to the proxy's address.
            MakeProfile("web", "proxied", "http://example.invalid/page", configure:=Sub(e)
                                                                                  e.ComboBox_proxy_enable.SelectedItem = "True"
                                                                                  e.RadioButton_proxy_user.Checked = True
                                                                                  e.RadioButton_proxy_method01.Checked = True
                                                                                  ' The target's .invalid host never resolves, so a
                                                                                  ' pass of 8 bytes shows the request reached the good
                                                                                  ' page acting as proxy.
                                                                                  e.TextBox_proxy_address.Text = page.Url
                                                                              End Sub)
            Dim main As Form1 = StartMain()
            Dim good As ListViewItem = FirstReport(main, "good")
            Assert.Equal("WebRequest", good.SubItems(9).Text)
            Assert.Equal("Pass 8 Bytes", good.SubItems(10).Text)
            Assert.Equal("8", good.SubItems(8).Text)
            Assert.Matches("^\d+\.\d{3}$", good.SubItems(6).Text)
            Assert.Equal("Pass 8 Bytes", FirstReport(main, "proxied").SubItems(10).Text)
            ' A configured keyword found in the page gives the event "error keyword found" with
            ' the keyword as its message and a LightPink row.
            Assert.Equal("server error", FirstReport(main, "keyword", "error keyword found").SubItems(10).Text)
            Assert.Equal(Color.LightPink, FirstReport(main, "keyword", "error keyword found").BackColor)
            Assert.Equal(Color.LightYellow, FirstReport(main, "down").BackColor)
            Assert.Equal("WebRequest error", FirstReport(main, "down").SubItems(9).Text)
            ' Tiles show WhiteSmoke on a pass, LightYellow on a request error and LightPink on a
            ' found keyword.
            Assert.Equal(Color.WhiteSmoke, Tile(main, "good").BackColor)
            Assert.Equal(Color.LightYellow, Tile(main, "down").BackColor)
            Assert.Equal(Color.LightPink, Tile(main, "keyword").BackColor)

            ' The overview keeps one row per tile: its icon, colour and the share of checks that passed.
            Dim good_row As ListViewItem = Overview(main).Items(Tile(main, "good").set_ctrl_id)
            ' The row is indexed by the tile's set_ctrl_id; waiting until column 8 reaches 2 lets
            ' at least two checks count before the 100 percent share in column 9 is read.
            Assert.True(WaitFor(Function() CInt(good_row.SubItems(8).Text) >= 2))
            Assert.Equal({"website", "good", page.Url, "0", "100"}, {good_row.SubItems(1).Text, good_row.SubItems(2).Text, good_row.SubItems(3).Text, good_row.SubItems(7).Text, good_row.SubItems(9).Text})
            Assert.Equal(0, good_row.ImageIndex)
            Dim down_row As ListViewItem = Overview(main).Items(Tile(main, "down").set_ctrl_id)
            ' A profile that never passes gets icon 1 and a share of 0.
            Assert.True(WaitFor(Function() down_row.ImageIndex = 1 AndAlso down_row.SubItems(9).Text = "0"))
            ' The failing tile's down-time menu text leaves its zero form, while the passing
            ' tile's stays at 0/0/0 0:0:0.
            Assert.True(WaitFor(Function() Tile(main, "down").ToolStripMenuItem_duration_down.Text <> "0/0/0 0:0:0"))
            Assert.Equal("0/0/0 0:0:0", Tile(main, "good").ToolStripMenuItem_duration_down.Text)
            CloseMain(main)
        End Using
    End Sub

    <Fact>
    Public Sub Ping_answers_on_loopback_and_fails_on_a_host_that_does_not_resolve()
        FreshFolder()
        Directory.CreateDirectory(database.get_profile_path)
        MakeProfile("lan", "loopback", "127.0.0.1")
        ' The .invalid name never resolves, which is reported LightPink, not yellow as a refused
        ' web request is.
        MakeProfile("lan", "nowhere", "no-such-host.invalid")
        Dim main As Form1 = StartMain()
        Dim loopback As ListViewItem = FirstReport(main, "loopback")
        Assert.Equal("PING", loopback.SubItems(9).Text)
        Assert.StartsWith("127.0.0.1,127.0.0.1 BYTES=32", loopback.SubItems(10).Text)
        Assert.Equal(Color.LightPink, FirstReport(main, "nowhere").BackColor)
        Assert.Equal(Color.WhiteSmoke, Tile(main, "loopback").BackColor)
        Assert.Equal(Color.LightPink, Tile(main, "nowhere").BackColor)
        CloseMain(main)
    End Sub

    <Fact>
    Public Sub Socket_check_passes_on_an_open_port_and_fails_on_a_closed_one()
        FreshFolder()
        Directory.CreateDirectory(database.get_profile_path)
        ' Port 0 lets the system pick a free port, read back from LocalEndpoint after Start.
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim open_port As Integer = CType(listener.LocalEndpoint, IPEndPoint).Port
        MakeProfile("socket", "open", "127.0.0.1", ports:={open_port})
        MakeProfile("socket", "closed", "127.0.0.1", ports:={1})
        Dim main As Form1 = StartMain()
        ' The listener never accepts; the connect alone counts as a pass.
        Assert.Equal(String.Format("succeed, type: Stream, Tcp, port: {0}, host: True", open_port), FirstReport(main, "open").SubItems(10).Text)
        ' A refused connect is reported yellow with its error, then red as failed.
        Assert.Equal(Color.LightYellow, FirstReport(main, "closed", "PORTS").BackColor)
        ' Polls for the later LightPink row for port 1 whose message starts with the failed form.
        Assert.True(WaitFor(Function() EventLog(main).Items.Cast(Of ListViewItem).Any(Function(i) i.SubItems(1).Text = "closed" AndAlso i.SubItems(10).Text.StartsWith("failed, type: Stream, Tcp, port: 1,") AndAlso i.BackColor = Color.LightPink)))
        Assert.Equal(Color.LightPink, Tile(main, "closed").BackColor)
        ' Stopped only after the checks, so the port stays open while reports are awaited.
        listener.Stop()
        CloseMain(main)
    End Sub

    Private Function LogFolder() As String
        Return database.get_data_path & "log\"
    End Function

    <Fact>
    Public Sub Each_report_is_an_event_log_entry_and_a_full_entries_file_is_archived()
        FreshFolder()
        Directory.CreateDirectory(database.get_profile_path)
        ' The settings dialog sets the smallest maximum size, 1 MB, and the entries file is past it.
        Dim settings As New system_settings
        settings.Show()
        settings.ComboBox_log_max_size.SelectedItem = "1"
        settings.OK_Button.PerformClick()
        Directory.CreateDirectory(LogFolder)
        ' 1,100,000 bytes is past 1 MB whether counted as 1,000,000 or 1,048,576 bytes, so the
        ' first write is expected to archive it.
        File.WriteAllText(LogFolder() & "logfile_entries.txt", New String("x"c, 1100000))
        MakeProfile("lan", "loopback", "127.0.0.1")
        MakeProfile("web", "query", "http://127.0.0.1:1/?a=1&b=2")
        Dim main As Form1 = StartMain()
        FirstReport(main, "loopback")
        FirstReport(main, "query")
        ' Gives the log writes time to finish before the folder is read.
        Pump(300)
        Dim archived As String() = Directory.GetFiles(LogFolder, "*.txt").Where(Function(f) Not f.EndsWith("logfile_entries.txt")).ToArray
        Assert.Single(archived)
        ' The archived file keeps the old file's exact 1,100,000 bytes, so the full file is kept
        ' whole and new entries start a fresh file.
        Assert.Equal(1100000, New FileInfo(archived(0)).Length)
        Assert.True(File.Exists(Path.ChangeExtension(archived(0), ".xml")))
        Dim entries As String = File.ReadAllText(LogFolder() & "logfile_entries.txt")
        ' The fresh entries file starts with an event_log element and carries the task loaded
        ' entry and the monitoring type, but no ctrl_id.
        Assert.StartsWith("<event_log>", entries)
        Assert.Contains("<profile_name>loopback</profile_name>", entries)
        Assert.Contains("task loaded", entries)
        Assert.Contains("<monitoring_type>lan</monitoring_type>", entries)
        Assert.DoesNotContain("<ctrl_id>", entries)
        ' The wrapper pulls the entries in through the &events; entity reference; read back, the
        ' query string's & comes out escaped as &amp;.
        Assert.Contains("&events;", File.ReadAllText(LogFolder() & "logfile.xml"))
        ' The wrapper, written as UTF-8, reads back with the entries in it.
        Assert.Contains("<source>http://127.0.0.1:1/?a=1&amp;b=2</source>", database.create_log_read(LogFolder))
        CloseMain(main)
    End Sub

    ''' <summary>
    ''' Alerts after two failures, with the warning dialog and its sound turned on.
    ''' </summary>
    Private Sub Alerts(ByVal e As newprofile)
        e.ComboBox_error_count.SelectedItem = "2"
        e.ComboBox_show_msg_dialog.SelectedItem = "True"
        e.ComboBox_playsound.SelectedItem = "True"
    End Sub

    <Fact>
    Public Sub The_warning_window_opens_after_error_counter_failures_unless_the_sign_is_off()
        FreshFolder()
        Directory.CreateDirectory(database.get_profile_path)
        MakeProfile("web", "down", "http://127.0.0.1:1/", configure:=AddressOf Alerts)
        Dim main As Form1 = StartMain()
        ' The warning window is the grandparent of the single error_dialog in the main window,
        ' found before any check runs.
        Dim warning_window As Control = FindAll(Of error_dialog)(main).Single.Parent.Parent
        FirstReport(main, "down")
        ' With error_counter 2 and one check a second, 200 ms after the first failed report the
        ' second has not come yet, so the window is still hidden.
        Pump(200)
        Assert.False(warning_window.Visible)
        Assert.True(WaitFor(Function() warning_window.Visible))
        Assert.True(File.Exists(main.warning_audio))
        Assert.EndsWith("audio_warning.wav", main.warning_audio)
        FindAll(Of Button)(warning_window).First(Function(b) b.Text = "X").PerformClick()
        ' Clicking the warning-sign item unchecks it, which keeps the window from opening again.
        main.ToolStripMenuItem_warningsign.PerformClick()
        Assert.False(main.ToolStripMenuItem_warningsign.Checked)
        ' Three seconds is room for about three more failed checks, none of which reopen it.
        Pump(3000)
        Assert.False(warning_window.Visible)
        CloseMain(main)
    End Sub

    <Fact>
    Public Sub A_failing_profile_mails_its_recipients_through_its_smtp_server()
        FreshFolder()
        Directory.CreateDirectory(database.get_profile_path)
        ' The sink takes the SMTP mail locally; with error_counter 1 the first failure mails.
        Using sink As New SmtpSink
            MakeProfile("web", "down", "http://127.0.0.1:1/", configure:=Sub(e)
                                                                            e.ComboBox_error_count.SelectedItem = "1"
                                                                            e.ComboBox_sendemail.SelectedItem = "True"
                                                                            e.TextBox_smtphostname.Text = "127.0.0.1"
                                                                            e.TextBox_smtpport.Text = sink.Port.ToString
                                                                            e.TextBox_smtp_origin_email.Text = "monitor@example.test"
                                                                            e.TextBox_smtp_origin_email_password.Text = "secret"
                                                                            e.TextBox_smtp_email_title.Text = "site down"
                                                                            e.TextBox_smtp_email_recipient.Text = "ops@example.test"
                                                                            e.TextBox_emailmessage.Text = "please look"
                                                                        End Sub)
            Dim main As Form1 = StartMain()
            Assert.True(WaitFor(Function() sink.Mails.Count > 0))
            Dim mail As String = sink.Mails(0)
            Assert.Contains("Subject: site down", mail)
            Assert.Contains("To: ops@example.test", mail)
            Assert.Contains("please look", mail)
            Assert.Contains("http://127.0.0.1:1", mail)
            ' The event log then gets a row whose message is "mail sended", as spelled by the
            ' program.
            Assert.True(WaitFor(Function() EventLog(main).Items.Cast(Of ListViewItem).Any(Function(i) i.SubItems(10).Text = "mail sended")))
            CloseMain(main)
        End Using
    End Sub
End Class
