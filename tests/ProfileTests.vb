Imports System.Net
Imports System.Net.Sockets

''' <summary>The profile editor, the tile menus, the Window menu and the IP tools.</summary>
Public Class ProfileTests

    ''' <summary>
    ''' Loads the saved profile XML into a DataSet and returns its table names in the order the
    ''' DataSet holds them.
    ''' </summary>
    Private Function SavedTables(ByVal file As String) As String()
        Dim ds As New DataSet
        ds.ReadXml(file)
        Return ds.Tables.Cast(Of DataTable).Select(Function(t) t.TableName).ToArray
    End Function

    ''' <summary>
    ''' Clears the recorded messages and queues an OK for the prompt before clicking Save. Single
    ''' throws unless exactly one message was shown, so each save must produce exactly one.
    ''' </summary>
    Private Function Save(ByVal editor As newprofile) As String
        Asked.Clear()
        Answer("OK")
        editor.Button_save.PerformClick()
        Return Asked.Single
    End Function

    <Fact>
    Public Sub New_web_profile_validates_then_saves_the_profile_and_adds_a_tile()
        FreshFolder()
        Dim main As Form1 = StartMain()
        main.ToolStripMenuItem_newprofile.PerformClick()
        Dim editor As newprofile = OpenedEditor(main)
        ' The editor's side list must offer these six pages in this order for a web profile.
        Assert.Equal({"Monitoring", "Scheduler", "Event", "Action", "Proxy", "SMTP - Email Option"}, editor.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray)
        ' The first page's panel has to sit in the right-hand pane of the split container.
        Assert.Same(editor.SplitContainer1.Panel2, editor.Panel0.Parent)
        editor.ComboBox_sendemail.SelectedItem = "False"
        editor.TextBox_event.Text = ""
        ' With both fields empty and mail switched off, the refusal lists one missing item per
        ' line in this order.
        Assert.Equal("Please solved all this : " & vbCrLf & "profile name" & vbCrLf & "monitoring object" & vbCrLf & "event is empty", Save(editor))
        editor.TextBox_profile_name.Text = "intranet"
        ' Typed key by key, the address stays whole.
        For Each key As Char In "http://127.0.0.1:8080/"
            editor.TextBox_monitoring.AppendText(key)
        Next
        Assert.Equal("http://127.0.0.1:8080/", editor.TextBox_monitoring.Text)
        editor.TextBox_event.Text = "error" & vbCrLf & "fail"
        ' Once name, address and events are filled in, the same click saves the profile and
        ' reports it.
        Assert.Equal("your profile is safe.", Save(editor))
        ' The saved file still carries proxy and SMTP tables even though sending mail was switched
        ' off.
        Assert.Equal({"task", "events", "proxy", "smtp", "smtp_recipient"}, SavedTables(editor.get_profile_path))
        Dim tile As ctrl_type1 = Tiles(main).Single
        Assert.Equal(editor.get_profile_path, tile.get_profile_path)
        ' The tile's caption is its number, a comma, the profile name and a trailing space.
        Assert.Equal("1, intranet ", tile.Parent.Text)
        CloseMain(main)
    End Sub

    <Fact>
    Public Sub A_tile_added_past_a_full_row_starts_a_row_inside_the_tile_area()
        FreshFolder()
        Dim main As Form1 = StartMain()
        ' At 350 pixels wide the window cannot hold three tiles in one row.
        main.Width = 350
        Pump(100)
        For Each name As String In {"one", "two", "three"}
            main.create_bg_engine_addonce(MakeProfile("lan", name, "127.0.0.1", activate:=False))
        Next
        Dim last As Control = Tiles(main).Last.Parent
        ' The last tile has to wrap below the first one and still end inside its container's
        ' height.
        Assert.True(last.Top > Tiles(main).First.Parent.Top)
        Assert.True(last.Bottom <= last.Parent.Height)
        CloseMain(main)
    End Sub

    <Fact>
    Public Sub New_ping_profile_saves_its_ping_options()
        FreshFolder()
        Dim main As Form1 = StartMain()
        main.ToolStripMenuItem_newprofile_lan.PerformClick()
        Dim editor As newprofile = OpenedEditor(main)
        Assert.Contains("Ping Options", editor.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        editor.ComboBox_sendemail.SelectedItem = "False"
        ' A ping profile reports the same two missing items, but no empty event list.
        Assert.Equal("Please solved all this : " & vbCrLf & "profile name" & vbCrLf & "monitoring object", Save(editor))
        editor.TextBox_profile_name_ipaddress.Text = "gateway"
        editor.TextBox_ipaddress.Text = "127.0.0.1"
        editor.ComboBox_ping_buffersize.SelectedItem = "64"
        Assert.Equal("your profile is safe.", Save(editor))
        Dim ds As New DataSet
        ds.ReadXml(editor.get_profile_path)
        ' The chosen buffer size is stored as text in the ping table, and the task table records
        ' the type as lan.
        Assert.Equal("64", ds.Tables("ping").Rows(0)("ping_buffer"))
        Assert.Equal("lan", ds.Tables("task").Rows(0)("monitoring_type"))
        Assert.Equal("1, gateway ", Tiles(main).Single.Parent.Text)
        CloseMain(main)
    End Sub

    <Fact>
    Public Sub New_socket_profile_adds_numeric_ports_tests_one_and_saves_a_row_each()
        FreshFolder()
        ' A real loopback listener on a free port gives the socket test something to connect to.
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, IPEndPoint).Port
        Dim main As Form1 = StartMain()
        main.NewProfileSocketMethodToolStripMenuItem.PerformClick()
        Dim editor As newprofile = OpenedEditor(main)
        editor.ComboBox_sendemail.SelectedItem = "False"
        ' EndsWith is used because the message first lists the other missing fields.
        Assert.EndsWith("Ports is empty", Save(editor))
        editor.TextBox_socket_profile_name.Text = "web server"
        editor.TextBox_socket_ipaddress.Text = "127.0.0.1"
        Asked.Clear()
        Answer("OK")
        ' A non-numeric port is refused with a message and is not added as a row.
        editor.TextBox_socket_port.Text = "http"
        InvokeLink(editor, "LinkLabel_socket_add")
        Assert.Equal({"port number mean is numeric only"}, Asked.ToArray)
        For Each p As String In {port.ToString, "25"}
            editor.TextBox_socket_port.Text = p
            InvokeLink(editor, "LinkLabel_socket_add")
        Next
        ' The socket test uses whatever port is in the text box, here the live listener's.
        editor.TextBox_socket_port.Text = port.ToString
        Asked.Clear()
        Answer("OK")
        InvokeLink(editor, "LinkLabel_test_socket")
        Assert.Equal({"succeed"}, Asked.ToArray)
        Assert.Equal("your profile is safe.", Save(editor))
        Dim ds As New DataSet
        ds.ReadXml(editor.get_profile_path)
        ' Ports are saved one row each, in the order they were added. The refused name does not
        ' appear.
        Assert.Equal({port.ToString, "25"}, ds.Tables("ports").Rows.Cast(Of DataRow).Select(Function(r) r("port_no")).ToArray)
        ' The first port row records a TCP stream socket.
        Assert.Equal({"Stream", "Tcp"}, {ds.Tables("ports").Rows(0)("socket_type"), ds.Tables("ports").Rows(0)("protocol_type")})
        Assert.Single(Tiles(main))
        listener.Stop()
        CloseMain(main)
    End Sub

    <Fact>
    Public Sub Edit_opens_the_saved_profile_and_Apply_reads_it_again()
        FreshFolder()
        ' The profile folder is created here because MakeProfile writes its file into it before
        ' the main window starts.
        Directory.CreateDirectory(database.get_profile_path)
        MakeProfile("lan", "printer", "127.0.0.1", activate:=False, every_second:=False)
        Dim main As Form1 = StartMain()
        Dim tile As ctrl_type1 = Tiles(main).Single
        tile.EditProfileToolStripMenuItem.PerformClick()
        Dim editor As newprofile = OpenedEditor(main)
        Assert.Equal("printer", editor.TextBox_profile_name_ipaddress.Text)
        Assert.Equal("127.0.0.1", editor.TextBox_ipaddress.Text)
        ' While its profile is open in the editor, the tile offers Apply.
        Assert.True(tile.ToolStripMenuItem_apply.Available)
        editor.TextBox_profile_name_ipaddress.Text = "office printer"
        Assert.Equal("your profile is safe.", Save(editor))
        ' Apply re-reads the saved file into the same tile, so the caption changes and no second
        ' tile appears.
        tile.ToolStripMenuItem_apply.PerformClick()
        Assert.Equal("1, office printer ", tile.Parent.Text)
        Assert.Single(Tiles(main))
        CloseMain(main)
    End Sub

    ''' <summary>
    ''' Returns the first column of every row in the named table, as text.
    ''' </summary>
    Private Function Rows(ByVal file As String, ByVal table As String) As String()
        Dim ds As New DataSet
        ds.ReadXml(file)
        Return ds.Tables(table).Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray
    End Function

    <Fact>
    Public Sub Events_and_recipients_typed_on_lines_save_a_row_each_and_stay_so_after_edit()
        FreshFolder()
        Directory.CreateDirectory(database.get_profile_path)
        ' Typed text ends its lines with LF alone under Mono.
        Dim saved As String = MakeProfile("web", "lines", "http://127.0.0.1:1/", keywords:="server error" & vbLf & "keyword-ok", activate:=False, every_second:=False,
                                          configure:=Sub(e) e.TextBox_smtp_email_recipient.Text = "ops@example.test" & vbLf & "dev@example.test")
        ' Each LF-separated line becomes its own row in the events and recipient tables.
        Assert.Equal({"server error", "keyword-ok"}, Rows(saved, "events"))
        Assert.Equal({"ops@example.test", "dev@example.test"}, Rows(saved, "smtp_recipient"))
        Dim main As Form1 = StartMain()
        Tiles(main).Single.EditProfileToolStripMenuItem.PerformClick()
        ' Saving the loaded profile unchanged must not merge or split those rows.
        Assert.Equal("your profile is safe.", Save(OpenedEditor(main)))
        Assert.Equal({"server error", "keyword-ok"}, Rows(saved, "events"))
        Assert.Equal({"ops@example.test", "dev@example.test"}, Rows(saved, "smtp_recipient"))
        CloseMain(main)
    End Sub

    <Fact>
    Public Sub Delete_asks_then_removes_the_file_and_disables_the_tile()
        FreshFolder()
        Directory.CreateDirectory(database.get_profile_path)
        Dim saved As String = MakeProfile("web", "old site", "http://127.0.0.1:1/")
        Dim main As Form1 = StartMain()
        Dim tile As ctrl_type1 = Tiles(main).Single
        Asked.Clear()
        ' Answering No leaves the file in place. The question is asked both times, as the later
        ' check shows.
        Answer("No")
        tile.DeleteToolStripMenuItem.PerformClick()
        Assert.True(File.Exists(saved))
        Answer("Yes")
        tile.DeleteToolStripMenuItem.PerformClick()
        Assert.Equal({"Sure to delete this profile?", "Sure to delete this profile?"}, Asked.ToArray)
        Assert.False(File.Exists(saved))
        ' After deletion the tile stays on screen, but its frame is disabled and its timer is
        ' stopped.
        Assert.False(tile.Parent.Enabled)
        Assert.False(tile.Timer1.Enabled)
        CloseMain(main)
    End Sub

    <Fact>
    Public Sub Pause_resume_and_activate_switch_the_timer_and_the_colour()
        FreshFolder()
        Directory.CreateDirectory(database.get_profile_path)
        MakeProfile("lan", "running", "127.0.0.1")
        MakeProfile("lan", "disabled", "127.0.0.1", activate:=False)
        Dim main As Form1 = StartMain()
        Dim running As ctrl_type1 = Tiles(main).Single(Function(t) t.Parent.Text.Contains("running"))
        Dim disabled As ctrl_type1 = Tiles(main).Single(Function(t) t.Parent.Text.Contains("disabled"))
        Assert.True(running.Timer1.Enabled)
        Assert.False(disabled.Timer1.Enabled)
        ' An inactive profile starts with a stopped timer, a LightBlue tile and an "activate" menu
        ' entry.
        Assert.Equal("activate", disabled.PauseToolStripMenuItem.Text)
        Assert.Equal(Color.LightBlue, disabled.BackColor)
        ' One menu item toggles the timer: pause turns the tile LightBlue and relabels it
        ' "resume". Resume restores WhiteSmoke, and activate switches it to "pause".
        running.PauseToolStripMenuItem.PerformClick()
        Assert.False(running.Timer1.Enabled)
        Assert.Equal(Color.LightBlue, running.BackColor)
        Assert.Equal("resume", running.PauseToolStripMenuItem.Text)
        running.PauseToolStripMenuItem.PerformClick()
        Assert.True(running.Timer1.Enabled)
        Assert.Equal(Color.WhiteSmoke, running.BackColor)
        disabled.PauseToolStripMenuItem.PerformClick()
        Assert.True(disabled.Timer1.Enabled)
        Assert.Equal("pause", disabled.PauseToolStripMenuItem.Text)
        CloseMain(main)
    End Sub

    <Fact>
    Public Sub Window_menu_shows_and_hides_the_overviews_and_floating_windows_drag_and_close()
        FreshFolder()
        Dim main As Form1 = StartMain()
        ' The log window is found as the grandparent of the only 11-column list view. The
        ' controller overview is found the same way by its 15 columns.
        Dim log_window As Control = FindAll(Of ListView)(main).First(Function(l) l.Columns.Count = 11).Parent.Parent
        Assert.False(log_window.Visible)
        ' The log menu item toggles the window's visibility on each click.
        main.ToolStripMenuItem_log.PerformClick()
        Assert.True(log_window.Visible)
        main.ToolStripMenuItem_log.PerformClick()
        Assert.False(log_window.Visible)
        Dim ctrl_window As Control = FindAll(Of ListView)(main).First(Function(l) l.Columns.Count = 15).Parent.Parent
        main.ControlOverviewToolStripMenuItem.PerformClick()
        Assert.True(ctrl_window.Visible)
        ' The X button only hides the overview, so it can be shown again.
        FindAll(Of Button)(ctrl_window).First(Function(b) b.Text = "X").PerformClick()
        Assert.False(ctrl_window.Visible)

        main.ToolStripMenuItem_newprofile.PerformClick()
        Dim window As Control = OpenedEditor(main).Parent.Parent
        ' The floating window's first child is its title bar, which carries the drag handlers and
        ' the close button.
        Dim title_bar As Panel = window.Controls(0)
        Dim start As Point = window.Location
        ' The drag handlers are private, so reflection fetches them. They are invoked with Nothing
        ' as event arguments, so they must not rely on those arguments.
        Dim drag As Reflection.MethodInfo() = {"FlowLayout_MouseDown", "FlowLayout_MouseMove", "FlowLayout_MouseUp"}.Select(Function(n) GetType(Form1).GetMethod(n, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)).ToArray
        Cursor.Position = New Point(300, 300)
        drag(0).Invoke(main, {title_bar, Nothing})
        Cursor.Position = New Point(340, 320)
        drag(1).Invoke(main, {title_bar, Nothing})
        drag(2).Invoke(main, {title_bar, Nothing})
        ' The cursor moved from (300, 300) to (340, 320), so the window must move by the same (40,
        ' 20).
        Assert.Equal(New Point(start.X + 40, start.Y + 20), window.Location)
        ' The title bar's only button closes the editor window and disposes it.
        FindAll(Of Button)(title_bar).Single.PerformClick()
        Assert.True(window.IsDisposed)
        CloseMain(main)
    End Sub

    <Fact>
    Public Sub IP_tools_find_this_PC_a_host_the_ping_answer_and_the_port_80_listener()
        FreshFolder()
        Dim editor As newprofile = OpenEditor("lan")
        InvokeLink(editor, "LinkLabel_getthispcip")
        Assert.NotEqual("", editor.TextBox_ip_search_result.Text.Trim)
        editor.TextBox_ip_search_source.Text = "localhost"
        InvokeLink(editor, "LinkLabel_from_source")
        Assert.Contains("127.0.0.1", editor.TextBox_ip_search_result.Text)
        editor.TextBox_ip_search_source.Text = "127.0.0.1"
        InvokeLink(editor, "LinkLabel_web_to_ip")
        Assert.Equal("127.0.0.1", editor.TextBox_ip_search_result.Text)
        ' Start throws if something already holds loopback port 80, so this step needs that port
        ' free.
        Dim web As New TcpListener(IPAddress.Loopback, 80)
        web.Start()
        InvokeLink(editor, "LinkLabel_socket_ip")
        web.Stop()
        Assert.Equal("127.0.0.1", editor.TextBox_ip_search_result.Text)
        ' The editor lives inside a form, and disposing that form removes both.
        editor.FindForm.Dispose()

        ' The address helpers beside them give a host's IPv4 address, and the converters any size.
        Assert.Equal("127.0.0.1", GetIpAddress_details.getwebhostnametoipaddress("localhost"))
        Assert.Equal(AddressFamily.InterNetwork, IPAddress.Parse(GetIpAddress_details.getlocalhostnameipaddress()).AddressFamily)
        ' 1024 and hex 400 are both 2 to the tenth power, so either gives a one followed by ten
        ' zeros.
        Assert.Equal("10000000000", IntHexBin_converter.IntToBin(1024))
        Assert.Equal("10000000000", IntHexBin_converter.HexToBin("400"))
    End Sub
End Class
