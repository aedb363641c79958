' Builds the main monitoring window and routes status reports from the monitor controls into its
' tables and log. At load it reads the settings XML, ensures the profile folder exists, builds two
' ListViews and places them in floating windows, one of which also holds the error dialog. Once
' the startup dialog returns OK, create_bg_engine lays out one group box per profile file, each
' holding a ctrl_type1 whose state event feeds ctrl_state. ctrl_state updates the overview row,
' appends to the disk log and adds an event-log row. The layout cursor fields are shared by
' create_bg_engine and create_bg_engine_addonce, and the drag fields are shared by the three mouse
' handlers.
Imports System.IO


Public Class Form1
    ''' <summary>
    ''' Set to the startup folder during Load and not read anywhere in this class.
    ''' </summary>
    Dim spath As String = ""
    ''' <summary>
    ''' Holds the settings XML. Log code reads the first row of its "log_event" table, and the
    ''' settings dialog replaces it wholesale.
    ''' </summary>
    Dim ds_system_settings As New DataSet
    ''' <summary>
    ''' A single instance, placed once inside flowlayout_errordialog at load and revealed by
    ''' warning().
    ''' </summary>
    Dim fixed_error_dialog As New error_dialog
    ''' <summary>
    ''' Created in create_listview_log before any window can parent it. It holds at most 100 rows
    ''' before being cleared.
    ''' </summary>
    Dim listview_log As ListView
    ''' <summary>
    ''' One row per monitor control, keyed by the report's ctrl_id string in the item Name.
    ''' </summary>
    Dim listview_ctrl As ListView

    ''' <summary>
    ''' Fixed windows are created once and then only hidden or shown, so these references stay valid
    ''' for the menu toggles.
    ''' </summary>
    Dim flowlayout_log As New FlowLayoutPanel
    Dim flowlayout_ctrl As New FlowLayoutPanel
    Dim flowlayout_errordialog As New FlowLayoutPanel

    ''' <summary>
    ''' Size in pixels of each profile group box. padding_width is the gap between boxes and to the
    ''' panel edge.
    ''' </summary>
    Dim ctrl_w As Integer = 100
    Dim ctrl_h As Integer = 50
    Dim padding_width As Integer = 5
    ''' <summary>
    ''' Layout cursor shared by create_bg_engine and create_bg_engine_addonce: boxes already placed
    ''' in the current row, plus the next box's top-left corner.
    ''' </summary>
    Dim current_state_created As Integer = 0
    Dim current_x_location As Integer = 0
    Dim current_y_location As Integer = 0
    ''' <summary>
    ''' Container for all profile group boxes. Later lookups assume every child is a GroupBox whose
    ''' first control is a ctrl_type1.
    ''' </summary>
    Dim holding_panel As New Panel
    ''' <summary>
    ''' Running counter that numbers each group box and is handed to its ctrl_type1 as set_ctrl_id.
    ''' It is never reset, so numbers stay unique across both create methods.
    ''' </summary>
    Dim ctrl_id As Integer = 0
    ''' <summary>
    ''' Selects what create_bg_flowlayout or create_bg_flowlayout_fixed puts inside the new window's
    ''' content panel.
    ''' </summary>
    Enum controls_items
        new_profile
        new_listview_log
        new_profile_lan
        new_listview_ctrl
        new_listview_errordialog
        new_profile_socket
    End Enum


    ' Shown too: a Resize can come before the panels are laid out (under Mono it does).
    Private Sub MainWindow_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize, MyBase.Shown
        resize_bottom_control()
    End Sub
    ''' <summary>
    ''' Centers the bottom tool strip horizontally in Panel2. For example, a Panel2 width of 800 and
    ''' a strip width of 300 give 400 - 150 = 250 as the left edge.
    ''' </summary>
    Sub resize_bottom_control()
        Dim new_width As Integer
        new_width = CInt(SplitContainer_background01.Panel2.Width / 2) - CInt(ToolStrip_bottomCtrl.Width / 2)
        With ToolStrip_bottomCtrl
            .Location = New Point(new_width, 0)
        End With
    End Sub

    ''' <summary>
    ''' The steps run in order: settings first, then the profile folder, then the ListViews, then
    ''' the windows that parent those ListViews.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The title carries the assembly version and the "released_date" configuration value.
        Text = String.Format("NetworkBXpress Version {0}, {1}", My.Application.Info.Version.ToString, get_configuration_value("released_date"))
        ' get_data_path is joined to the file name with no separator, so it must already end with
        ' one.
        If System.IO.File.Exists(String.Format("{0}{1}", get_data_path, "system_settings.xml")) Then
            ds_system_settings.ReadXml(String.Format("{0}{1}", get_data_path, "system_settings.xml"))
        Else
            ' When no settings file exists, a hidden settings form writes defaults through
            ' create_system_settings. The file is then read exactly as in the other branch.
            Dim system_settings1 As New system_settings
            system_settings1.Visible = False
            system_settings1.Show()
            system_settings1.create_system_settings()
            system_settings1.Close()
            ds_system_settings.ReadXml(String.Format("{0}{1}", get_data_path, "system_settings.xml"))
        End If

        ' Sets the split so Panel1 is about 515 pixels wide. That width later decides how many
        ' profile boxes fit per row.
        SplitContainer_background01.SplitterDistance = 515
        Me.WindowState = FormWindowState.Maximized
        spath = Application.StartupPath
        'create profile path if not exists
        If Not Directory.Exists(get_profile_path()) Then
            Directory.CreateDirectory(get_profile_path())
        End If
        isDebugMode()

        ' create new listview for event log
        create_listview_log()
        ' Both ListViews must exist before the windows below assign them a Parent, or those With
        ' blocks would act on Nothing.
        create_listview_ctrl()
        'setup new flow layout here
        create_bg_flowlayout_fixed(controls_items.new_listview_log, flowlayout_log, "event log", False, SplitContainer_background01.Panel1.Width * 0.9, 600)
        ' Window width is 90% of Panel1 and is capped at 1500 by get_width. These windows start
        ' hidden and are toggled from the menu.
        create_bg_flowlayout_fixed(controls_items.new_listview_ctrl, flowlayout_ctrl, "control overview", False, SplitContainer_background01.Panel1.Width * 0.9, 600)
        ' This window has no title and a fixed 700x450 size. warning() makes it visible.
        create_bg_flowlayout_fixed(controls_items.new_listview_errordialog, flowlayout_errordialog, "", False, 700, 450)

        ' Stays disabled until load_default_feature runs after the startup dialog returns OK.
        ToolStripDropDownButton1.Enabled = False
    End Sub
 
    ''' <summary>
    ''' The timer stops itself first, so the startup dialog is shown only once.
    ''' </summary>
    Private Sub Timer_auth_Tick(sender As Object, e As EventArgs) Handles Timer_auth.Tick
        Timer_auth.Stop()
        Timer_auth.Enabled = False
        auth_load()
    End Sub
    ''' <summary>
    ''' OK enables the features and builds the monitor grid. Cancel closes the form, but
    ''' Me_FormClosing still asks for confirmation, so answering No leaves the form open with the
    ''' drop-down disabled.
    ''' </summary>
    Sub auth_load()

        Dim demo As New demo_startup
        Select Case demo.ShowDialog()
            Case Windows.Forms.DialogResult.OK
                load_default_feature()
            Case Windows.Forms.DialogResult.Cancel
                Me.Close()
        End Select

    End Sub
    ''' <summary>
    ''' Builds the grid once. Calling it twice would add a second set of boxes to holding_panel
    ''' without resetting the layout cursor.
    ''' </summary>
    Sub load_default_feature()
        ToolStripDropDownButton1.Enabled = True
        create_bg_engine()
    End Sub
    Sub monitor_apps_memory()
        Dim ProcName As String = Path.GetFileName(Application.ExecutablePath)
    End Sub
#Region "Listview"
    ''' <summary>
    ''' The 15 columns are addressed by position in ctrl_state_controloverview: 0 is the id, 9 the
    ''' percentage and 14 the message. Reordering them here means updating those indexes too.
    ''' </summary>
    Sub create_listview_ctrl()
        listview_ctrl = New ListView


        With listview_ctrl
            .Dock = DockStyle.Fill
            .View = View.Details
            .SmallImageList = ImageList1
            .ContextMenuStrip = ContextMenuStrip_control_overview
            .MultiSelect = False
            .FullRowSelect = True
            .Enabled = True
            .GridLines = True
            .Columns.Add("#", 60)
            .Columns.Add("monitoring_type", 80)
            .Columns.Add("profile_name", 100)
            .Columns.Add("source", 150)
            .Columns.Add("datetime", 130)
            .Columns.Add("uptime", 80)
            .Columns.Add("downtime", 80)
            .Columns.Add("failure", 50)
            .Columns.Add("total", 50)
            .Columns.Add("%", 50)
            .Columns.Add("ts(s)", 50)
            .Columns.Add("timer(s)", 50)
            .Columns.Add("bytes", 80)
            .Columns.Add("event", 80)
            .Columns.Add("message", 350)

            .Update()

        End With
    End Sub
    ''' <summary>
    ''' Same as the overview layout, minus the "#", failure, total and "%" columns. The SubItems
    ''' added in ctrl_state follow this order.
    ''' </summary>
    Sub create_listview_log()
        listview_log = New ListView

        With listview_log
            .Dock = DockStyle.Fill
            .View = View.Details
            .FullRowSelect = True
            .Enabled = True
            .GridLines = True
            .Columns.Add("monitoring_type", 80)
            .Columns.Add("profile_name", 100)
            .Columns.Add("source", 150)
            .Columns.Add("datetime", 130)
            .Columns.Add("uptime", 80)
            .Columns.Add("downtime", 80)
            .Columns.Add("ts(s)", 30)
            .Columns.Add("timer(s)", 30)
            .Columns.Add("bytes", 80)
            .Columns.Add("event", 80)
            .Columns.Add("message", 350)

            .Update()

        End With
    End Sub
    ''' <summary>
    ''' Writes one report to the on-disk log in the folder named by log_event.log_location. Any
    ''' failure, such as a missing settings table, is caught and only shown as a stack-trace message
    ''' box.
    ''' </summary>
    Sub log_system_append(ByVal ds_report As DataSet)

        Try


            ' Creates the log folder on demand, so the location can be changed in settings without
            ' creating it by hand.
            If Not Directory.Exists(String.Format("{0}", ds_system_settings.Tables("log_event").Rows(0).Item("log_location").Trim)) Then
                Directory.CreateDirectory(String.Format("{0}", ds_system_settings.Tables("log_event").Rows(0).Item("log_location").Trim))
            End If
            ' Relies on implicit conversion. A non-numeric log_max_size throws and lands in the
            ' Catch below.
            Dim log_max_size As Integer = ds_system_settings.Tables("log_event").Rows(0).Item("log_max_size").Trim

            ' Creates the default log files if absent. The append then works against a size limit
            ' of log_max_size.
            create_log_default_file(String.Format("{0}", ds_system_settings.Tables("log_event").Rows(0).Item("log_location").Trim), "logfile.xml", "logfile_entries.txt", False)
            create_log_append(ds_report, String.Format("{0}", ds_system_settings.Tables("log_event").Rows(0).Item("log_location").Trim), log_max_size, "logfile_entries.txt")
            ds_report.Dispose()

        Catch ex As Exception
            MsgBox(ex.StackTrace)
        End Try


    End Sub
    ''' <summary>
    ''' Handler for every ctrl_type1.state event. One report goes, in order, to the overview table,
    ''' the disk log and the event-log table.
    ''' </summary>
    Sub ctrl_state(ByVal ds_report As DataSet)
        ctrl_state_controloverview(ds_report)

        log_system_append(ds_report)
        ' Reads from the "report" table in the same order as the log ListView's columns: type,
        ' profile, source, datetime, uptime, downtime, timespan, timer, bytes, event, message.
        Dim item As New ListViewItem((get_datatable_value(ds_report.Tables("report"), "monitoring_type")))
        item.SubItems.Add(get_datatable_value(ds_report.Tables("report"), "profile_name"))
        item.SubItems.Add(get_datatable_value(ds_report.Tables("report"), "source"))
        item.SubItems.Add(get_datatable_value(ds_report.Tables("report"), "datetime"))
        item.SubItems.Add(get_datatable_value(ds_report.Tables("report"), "uptime"))
        item.SubItems.Add(get_datatable_value(ds_report.Tables("report"), "downtime"))
        item.SubItems.Add(get_datatable_value(ds_report.Tables("report"), "timespan"))
        item.SubItems.Add(get_datatable_value(ds_report.Tables("report"), "timer"))
        item.SubItems.Add(get_datatable_value(ds_report.Tables("report"), "bytes"))
        item.SubItems.Add(get_datatable_value(ds_report.Tables("report"), "event"))
        item.SubItems.Add(get_datatable_value(ds_report.Tables("report"), "message"))


        ' Only "yellow", "red" and "blue" change the color. Any other value keeps the default row
        ' background.
        Dim status_code As String = get_datatable_value(ds_report.Tables("report"), "status_code")

        If status_code = "yellow" Then
            item.BackColor = Color.LightYellow
        ElseIf status_code = "red" Then
            item.BackColor = Color.LightPink
        ElseIf status_code = "blue" Then
            item.BackColor = Color.LightBlue
        End If
        With listview_log
            .Items.Add(item)
        End With


        item = Nothing
        ' Once a 101st row is added, the whole list is emptied instead of trimming old rows. The
        ' on-disk log keeps the full history.
        If listview_log.Items.Count > 100 Then
            listview_log.Items.Clear()
        End If
        ds_report.Dispose()
    End Sub
    ''' <summary>
    ''' Upserts one overview row per control. If no row has the report's ctrl_id as its key, a row
    ''' is built. Otherwise each subitem of the existing row is overwritten by position.
    ''' </summary>
    Sub ctrl_state_controloverview(ByVal ds_report As DataSet)
        Dim item As ListViewItem
        ' ContainsKey and Items(key) both match on ListViewItem.Name, which is why the new row's
        ' Name is set to ctrl_id below.
        If Not listview_ctrl.Items.ContainsKey(get_datatable_value(ds_report.Tables("report"), "ctrl_id")) Then
            item = New ListViewItem((get_datatable_value(ds_report.Tables("report"), "ctrl_id")))
            ' A new row gets the "up" icon, and the "down" one below for yellow or red. The
            ' WhiteSmoke reset is only applied from the second report on.
            item.ImageIndex = get_status_index(True, get_datatable_value(ds_report.Tables("report"), "monitoring_type"))

            item.Name = (get_datatable_value(ds_report.Tables("report"), "ctrl_id"))
            item.SubItems.Add(get_datatable_value(ds_report.Tables("report"), "monitoring_type"))
            item.SubItems.Add(get_datatable_value(ds_report.Tables("report"), "profile_name"))
            item.SubItems.Add(get_datatable_value(ds_report.Tables("report"), "source"))
            item.SubItems.Add(get_datatable_value(ds_report.Tables("report"), "datetime"))
            item.SubItems.Add(get_datatable_value(ds_report.Tables("report"), "uptime"))
            item.SubItems.Add(get_datatable_value(ds_report.Tables("report"), "downtime"))
            item.SubItems.Add(get_datatable_value(ds_report.Tables("report"), "failure"))
            item.SubItems.Add(get_datatable_value(ds_report.Tables("report"), "totalcheck"))
            ' CInt throws on non-numeric failure or totalcheck values. There is no Try here, so
            ' the exception reaches the control that raised the state event.
            Dim failure As Integer = CInt(get_datatable_value(ds_report.Tables("report"), "failure"))
            Dim total_check As Integer = CInt(get_datatable_value(ds_report.Tables("report"), "totalcheck"))
            Dim percentage_down As String = get_percentage(failure, total_check)
            item.SubItems.Add(percentage_down)
            item.SubItems.Add(get_datatable_value(ds_report.Tables("report"), "timespan"))
            item.SubItems.Add(get_datatable_value(ds_report.Tables("report"), "timer"))
            item.SubItems.Add(get_datatable_value(ds_report.Tables("report"), "bytes"))
            item.SubItems.Add(get_datatable_value(ds_report.Tables("report"), "event"))
            item.SubItems.Add(get_datatable_value(ds_report.Tables("report"), "message"))

            Dim status_code As String = get_datatable_value(ds_report.Tables("report"), "status_code")

            If status_code = "yellow" Then
                item.BackColor = Color.LightYellow
                item.ImageIndex = get_status_index(False, get_datatable_value(ds_report.Tables("report"), "monitoring_type"))
            ElseIf status_code = "red" Then
                item.BackColor = Color.LightPink
                item.ImageIndex = get_status_index(False, get_datatable_value(ds_report.Tables("report"), "monitoring_type"))
            ElseIf status_code = "blue" Then
                item.BackColor = Color.LightBlue
            End If

            ' BeginUpdate and EndUpdate wrap the add, so the list repaints once.
            With listview_ctrl
                .BeginUpdate()
                .Items.Add(item)
                .EndUpdate()
            End With
            item = Nothing
        Else
            ' Updates reuse the existing ListViewItem, so the row keeps its place and any
            ' selection, which the context-menu handlers rely on.
            Dim item1 As ListViewItem = listview_ctrl.Items(get_datatable_value(ds_report.Tables("report"), "ctrl_id"))

            ' Indexes 0 to 14 match the column order set in create_listview_ctrl, where index 0 is
            ' the item text itself.
            item1.SubItems.Item(0).Text = get_datatable_value(ds_report.Tables("report"), "ctrl_id")
            item1.SubItems.Item(1).Text = get_datatable_value(ds_report.Tables("report"), "monitoring_type")
            item1.SubItems.Item(2).Text = get_datatable_value(ds_report.Tables("report"), "profile_name")

            item1.SubItems.Item(3).Text = get_datatable_value(ds_report.Tables("report"), "source")
            item1.SubItems.Item(4).Text = get_datatable_value(ds_report.Tables("report"), "datetime")
            item1.SubItems.Item(5).Text = get_datatable_value(ds_report.Tables("report"), "uptime")
            item1.SubItems.Item(6).Text = get_datatable_value(ds_report.Tables("report"), "downtime")

            item1.SubItems.Item(7).Text = get_datatable_value(ds_report.Tables("report"), "failure")
            item1.SubItems.Item(8).Text = get_datatable_value(ds_report.Tables("report"), "totalcheck")
            Dim failure As Integer = CInt(get_datatable_value(ds_report.Tables("report"), "failure"))
            Dim total_check As Integer = CInt(get_datatable_value(ds_report.Tables("report"), "totalcheck"))
            Dim percentage_down As String = get_percentage(failure, total_check)
            item1.SubItems.Item(9).Text = percentage_down
            item1.SubItems.Item(10).Text = get_datatable_value(ds_report.Tables("report"), "timespan")
            item1.SubItems.Item(11).Text = get_datatable_value(ds_report.Tables("report"), "timer")
            item1.SubItems.Item(12).Text = get_datatable_value(ds_report.Tables("report"), "bytes")
            item1.SubItems.Item(13).Text = get_datatable_value(ds_report.Tables("report"), "event")
            item1.SubItems.Item(14).Text = get_datatable_value(ds_report.Tables("report"), "message")
            Dim status_code As String = get_datatable_value(ds_report.Tables("report"), "status_code")

            If status_code = "yellow" Then
                item1.BackColor = Color.LightYellow
                item1.ImageIndex = get_status_index(False, get_datatable_value(ds_report.Tables("report"), "monitoring_type"))
            ElseIf status_code = "red" Then
                item1.BackColor = Color.LightPink
                item1.ImageIndex = get_status_index(False, get_datatable_value(ds_report.Tables("report"), "monitoring_type"))
            ElseIf status_code = "blue" Then
                item1.BackColor = Color.LightBlue
                item1.ImageIndex = get_status_index(True, get_datatable_value(ds_report.Tables("report"), "monitoring_type"))
            Else
                ' Any other status resets the color and restores the "up" icon, so a recovered
                ' monitor loses its earlier yellow or red look.
                item1.BackColor = Color.WhiteSmoke
                item1.ImageIndex = get_status_index(True, get_datatable_value(ds_report.Tables("report"), "monitoring_type"))

            End If


        End If

        ds_report.Dispose()
    End Sub

#End Region

#Region "Background Flow Background Engine"

    ''' <summary>
    ''' Scans the profile folder and gives each XML file a group box placed left to right, wrapping
    ''' to a new row. The boxes go into holding_panel, which is added to Panel1.
    ''' </summary>
    Sub create_bg_engine()
        SplitContainer_background01.Panel1.AutoScroll = True
        Dim width As Integer
        Dim height As Integer
        width = SplitContainer_background01.Panel1.Width
        height = SplitContainer_background01.Panel1.Height
        ' Boxes per row is the rounded Panel1 width over ctrl_w, minus one. For a width of 515,
        ' Round(5.15) - 1 = 4. Math.Round rounds halves to even, so a width of 450 gives 4 - 1 =
        ' 3.
        Dim total_each_row_item As Integer = Math.Round((width / ctrl_w)) - 1
        current_y_location = padding_width
        current_x_location = padding_width
        'get profile path for monitoring in directory
        For Each dir As String In Directory.GetFiles(get_profile_path, "*.xml")

            ctrl_id += 1
            ' Wraps before placing a box. With 4 per row, boxes go at x = 5, 110, 215 and 320. The
            ' fifth moves down to y = 5 + 50 + 5 = 60 and back to x = 5.
            If current_state_created = total_each_row_item Then
                current_state_created = 0
                current_y_location = current_y_location + ctrl_h + padding_width
                current_x_location = padding_width
            End If

            Dim groupbox1 As New GroupBox
            With groupbox1
                .BackColor = Color.WhiteSmoke
                .Text = ctrl_id
                .Width = ctrl_w
                .Height = ctrl_h
                .Location = New Point(current_x_location, current_y_location)

            End With
            ' Each control gets the full profile file path and its number. The group box text
            ' shows the same number.
            Dim ctrl1 As New ctrl_type1

            With ctrl1
                .get_profile_path = dir
                .set_ctrl_id = ctrl_id
                .Parent = groupbox1
                .Dock = DockStyle.Fill
            End With
            ' Every control reports through ctrl_state, so all monitors share the same tables and
            ' log.
            AddHandler ctrl1.state, AddressOf ctrl_state
            groupbox1.Controls.Add(ctrl1)
            holding_panel.Controls.Add(groupbox1)
            current_x_location = current_x_location + ctrl_w + padding_width
            current_state_created = current_state_created + 1
        Next

        With holding_panel
            ' Width is the per-row count times (ctrl_w + padding). For 4 per row that is 420.
            ' Height reaches the bottom of the last row plus one padding.
            .Width = ctrl_w * total_each_row_item + padding_width * total_each_row_item
            .Height = current_y_location + ctrl_h + padding_width
        End With
        SplitContainer_background01.Panel1.Controls.Add(holding_panel)
    End Sub
    ''' <summary>
    ''' Adds a single box for one profile, unless a box already monitors that exact path. It
    ''' continues from the layout cursor left by create_bg_engine, so it must run after it, or the
    ''' first box would start at x = 0 instead of the padding.
    ''' </summary>
    Sub create_bg_engine_addonce(ByVal profile As String)
        Dim groupbox1 As GroupBox
        Dim total_each_row_item As Integer
        Dim ctrl1 As ctrl_type1
        ' Duplicate check by full path string. Paths that differ only in case or form count as
        ' different.
        For Each ctrl As GroupBox In holding_panel.Controls
            Dim ctrl_prof As ctrl_type1 = ctrl.Controls(0)
            If ctrl_prof.get_profile_path = profile Then
                Exit Sub
            End If
        Next
        Dim width As Integer
        Dim height As Integer
        width = SplitContainer_background01.Panel1.Width
        height = SplitContainer_background01.Panel1.Height
        total_each_row_item = Math.Round((width / ctrl_w)) - 1
        ' Row count is recomputed from the current Panel1 width. If the window was resized, the
        ' new box may wrap at a different column than earlier rows.
        ctrl_id += 1
        If current_state_created = total_each_row_item Then
            current_state_created = 0
            current_y_location = current_y_location + ctrl_h + padding_width
            current_x_location = padding_width
        End If

        groupbox1 = New GroupBox
        With groupbox1
            .BackColor = Color.WhiteSmoke
            .Text = ctrl_id
            .Width = ctrl_w
            .Height = ctrl_h
            .Location = New Point(current_x_location, current_y_location)

        End With
        ctrl1 = New ctrl_type1

        With ctrl1
            .get_profile_path = profile
            .set_ctrl_id = ctrl_id
            .Parent = groupbox1
            .Dock = DockStyle.Fill
        End With
        AddHandler ctrl1.state, AddressOf ctrl_state
        groupbox1.Controls.Add(ctrl1)
        holding_panel.Controls.Add(groupbox1)
        ' Only the height grows here. The panel width is left as create_bg_engine set it.
        holding_panel.Height = current_y_location + ctrl_h + padding_width
        current_x_location = current_x_location + ctrl_w + padding_width
        current_state_created = current_state_created + 1
    End Sub
#End Region


#Region "Create background mouse pointer movable flowlayout fixed in center (might hide)"
    ''' <summary>
    ''' Opens a new movable window for each call and disposes it when closed. Profile editors get
    ''' their type string ("socket", "lan" or "web"), plus an existing file path when openfile is
    ''' non-empty.
    ''' </summary>
    Sub create_bg_flowlayout(ByVal ctrl As controls_items, Optional ByVal title As String = "", Optional ByVal openfile As String = "", Optional ByVal width As Integer = 800, Optional ByVal height As Integer = 600)
        Dim btn_close As New Button
        Dim FlowLayout1 As New FlowLayoutPanel
        Dim flowdragging_panel As Panel
        Dim flowclosing_panel As Panel
        Dim flow_title As New Label


        With FlowLayout1
            .Width = width
            .Height = height
            .TabIndex = 0
            .Top = 1000000000
            ' Centers on the form. For a form of 1200x800 and an 800x600 window, that gives (200,
            ' 100).
            .Location = New Point((Me.Width / 2) - (.Width / 2), (Me.Height / 2) - (.Height / 2))
            .BackColor = Color.White
            .BorderStyle = BorderStyle.FixedSingle
            .Parent = Me
            .Margin = New Padding(5)
        End With
        Me.Controls.Add(FlowLayout1)
        FlowLayout1.BringToFront()
        flowclosing_panel = New Panel
        With flowclosing_panel
            .Parent = FlowLayout1
            ' The olive header bar is 30 high and docked to the top. It holds the close button on
            ' the right and the title on the left, and it is one of the drag handles.
            .Width = .Parent.Width - 8
            .Height = 30

            .BackColor = Color.Olive
            .Dock = DockStyle.Top
            .Padding = New Padding(0, 0, 0, 10)

        End With
        FlowLayout1.Controls.Add(flowclosing_panel)

        btn_close = New Button
        With btn_close
            .Width = 30
            .Height = 30
            .Text = "X"
            .TextAlign = ContentAlignment.MiddleCenter
            .ForeColor = Color.White
            .Parent = flowclosing_panel
            .Dock = DockStyle.Right

        End With
        flowclosing_panel.Controls.Add(btn_close)
        ToolTip1.SetToolTip(btn_close, "close")
        AddHandler btn_close.Click, AddressOf btn_Click
        flow_title = New Label
        With flow_title
            .Text = String.Format("  {0}", title)
            .ForeColor = Color.White
            .TextAlign = ContentAlignment.MiddleLeft
            .Dock = DockStyle.Left

        End With
        flowclosing_panel.Controls.Add(flow_title)

        flowdragging_panel = New Panel
        With flowdragging_panel
            .Parent = FlowLayout1
            .Width = .Parent.Width - 8
            ' The content panel leaves 45 pixels for the header and margins, and 8 in width for
            ' the border.
            .Height = .Parent.Height - 45
            .BackColor = Color.AliceBlue
            .BorderStyle = BorderStyle.FixedSingle
        End With

        FlowLayout1.Controls.Add(flowdragging_panel)
        ' Only the profile editors and the log list are handled here. Other enum values leave the
        ' content panel empty.
        Select Case ctrl
            Case Is = controls_items.new_profile_socket
                Dim nprof As New newprofile("socket")

                With nprof
                    .Dock = DockStyle.Fill
                    If openfile.Length > 0 Then
                        .get_profile_path = openfile
                    End If
                End With

                flowdragging_panel.Controls.Add(nprof)

            Case Is = controls_items.new_profile_lan
                Dim nprof As New newprofile("lan")

                With nprof
                    .Dock = DockStyle.Fill
                    If openfile.Length > 0 Then
                        .get_profile_path = openfile
                    End If
                End With

                flowdragging_panel.Controls.Add(nprof)
            Case Is = controls_items.new_profile
                Dim nprof As New newprofile("web")

                With nprof
                    .Dock = DockStyle.Fill
                    If openfile.Length > 0 Then
                        .get_profile_path = openfile
                    End If
                End With
                flowdragging_panel.Controls.Add(nprof)

            Case Is = controls_items.new_listview_log

                ' A control has a single parent, so this moves listview_log out of its fixed
                ' window into the new one.
                With listview_log
                    .Parent = flowdragging_panel
                End With
                flowdragging_panel.Controls.Add(listview_log)

        End Select
        ' The header's parent is the new window, so this raises the whole window above earlier
        ' ones.
        flowclosing_panel.Parent.BringToFront()

        ' Dragging works from the window body, the header bar and the title label. The handlers
        ' find the window through each sender's parent chain.
        AddHandler FlowLayout1.MouseDown, AddressOf FlowLayout_MouseDown
        AddHandler FlowLayout1.MouseMove, AddressOf FlowLayout_MouseMove
        AddHandler FlowLayout1.MouseUp, AddressOf FlowLayout_MouseUp
        AddHandler flowclosing_panel.MouseDown, AddressOf FlowLayout_MouseDown
        AddHandler flowclosing_panel.MouseMove, AddressOf FlowLayout_MouseMove
        AddHandler flowclosing_panel.MouseUp, AddressOf FlowLayout_MouseUp
        AddHandler flowclosing_panel.Click, AddressOf FlowLayout_Click
        AddHandler flow_title.MouseDown, AddressOf FlowLayout_MouseDown
        AddHandler flow_title.MouseMove, AddressOf FlowLayout_MouseMove
        AddHandler flow_title.MouseUp, AddressOf FlowLayout_MouseUp

    End Sub
    ''' <summary>
    ''' The button sits in the header, whose parent is the window, so two Parent steps reach the
    ''' window to dispose.
    ''' </summary>
    Sub btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CType(sender, Button).Parent.Parent.Dispose()
    End Sub

    Sub ctrl_Click(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        MsgBox("")
        If TypeOf (sender) Is newprofile Then
            CType(sender, newprofile).Parent.BringToFront()
        End If
    End Sub
    Sub FlowLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TypeOf (sender) Is Panel Then
            CType(sender, Panel).Parent.BringToFront()
        End If
        If TypeOf (sender) Is Label Then
            CType(sender, Panel).Parent.Parent.BringToFront()
        End If
        If TypeOf (sender) Is FlowLayoutPanel Then
            CType(sender, FlowLayoutPanel).BringToFront()
        End If
    End Sub

#End Region

#Region "Create background mouse pointer movable flowlayout"

    ''' <summary>
    ''' Caps window width at 1500 pixels. Smaller values pass through unchanged.
    ''' </summary>
    Function get_width(ByVal input As Integer) As Integer
        Dim i As Integer = input
        If i > 1500 Then
            i = 1500
        End If
        Return i
    End Function
    ''' <summary>
    ''' Same window layout as create_bg_flowlayout, but the caller supplies the FlowLayoutPanel and
    ''' it starts hidden. Its close button hides it, so the same instance and its content survive
    ''' for the menu toggles.
    ''' </summary>
    Sub create_bg_flowlayout_fixed(ByVal ctrl As controls_items, ByVal FlowLayout1 As FlowLayoutPanel, Optional ByVal title As String = "", Optional ByVal visible1 As Boolean = False, Optional ByVal width As Integer = 800, Optional ByVal height As Integer = 600)
        Dim btn_close As New Button

        Dim flowdragging_panel As Panel
        Dim flowclosing_panel As Panel
        Dim flow_title As New Label

        With FlowLayout1
            .Width = get_width(width)
            .Height = height
           
            .TabIndex = 0
            .Top = 1000000000
            ' Centering uses the form's size at call time. During Load that is the size before the
            ' Maximized state takes effect.
            .Location = New Point((Me.Width / 2) - (.Width / 2), (Me.Height / 2) - (.Height / 2))
            .BackColor = Color.White
            .BorderStyle = BorderStyle.FixedSingle
            .Parent = Me
            .Margin = New Padding(5)
            .Visible = visible1
        End With
        Me.Controls.Add(FlowLayout1)
        FlowLayout1.BringToFront()
        flowclosing_panel = New Panel
        With flowclosing_panel
            .Parent = FlowLayout1
            .Width = .Parent.Width - 8
            .Height = 30

            .BackColor = Color.Olive
            .Dock = DockStyle.Top
            .Padding = New Padding(0, 0, 0, 10)

        End With
        FlowLayout1.Controls.Add(flowclosing_panel)

        btn_close = New Button
        With btn_close
            .Width = 30
            .Height = 30
            .Text = "X"
            .TextAlign = ContentAlignment.MiddleCenter
            .ForeColor = Color.White
            .Parent = flowclosing_panel
            .Dock = DockStyle.Right

        End With
        flowclosing_panel.Controls.Add(btn_close)
        ToolTip1.SetToolTip(btn_close, "close")
        ' Hide rather than Dispose. Disposing would destroy the shared listview or error dialog
        ' and leave the field pointing at a dead control.
        AddHandler btn_close.Click, AddressOf btn_Click2
        flow_title = New Label
        With flow_title
            .Text = String.Format("  {0}", title)
            .ForeColor = Color.White
            .TextAlign = ContentAlignment.MiddleLeft
            .Dock = DockStyle.Left

        End With
        flowclosing_panel.Controls.Add(flow_title)

        flowdragging_panel = New Panel
        With flowdragging_panel
            .Parent = FlowLayout1
            .Width = .Parent.Width - 8
            .Height = .Parent.Height - 45
            .BackColor = Color.AliceBlue
            .BorderStyle = BorderStyle.FixedSingle
        End With

        FlowLayout1.Controls.Add(flowdragging_panel)
        ' new_listview_log, new_listview_ctrl and new_listview_errordialog are handled here. Other
        ' enum values leave the window empty.
        Select Case ctrl

            Case Is = controls_items.new_listview_log

                With listview_log
                    .Parent = flowdragging_panel
                End With
                flowdragging_panel.Controls.Add(listview_log)
            Case Is = controls_items.new_listview_ctrl

                With listview_ctrl
                    .Parent = flowdragging_panel
                End With
                flowdragging_panel.Controls.Add(listview_ctrl)
            Case Is = controls_items.new_listview_errordialog

                With fixed_error_dialog
                    .Parent = flowdragging_panel
                End With
                flowdragging_panel.Controls.Add(fixed_error_dialog)

        End Select
        flowclosing_panel.Parent.BringToFront()

        AddHandler FlowLayout1.MouseDown, AddressOf FlowLayout_MouseDown
        AddHandler FlowLayout1.MouseMove, AddressOf FlowLayout_MouseMove
        AddHandler FlowLayout1.MouseUp, AddressOf FlowLayout_MouseUp
        AddHandler flowclosing_panel.MouseDown, AddressOf FlowLayout_MouseDown
        AddHandler flowclosing_panel.MouseMove, AddressOf FlowLayout_MouseMove
        AddHandler flowclosing_panel.MouseUp, AddressOf FlowLayout_MouseUp
        AddHandler flowclosing_panel.Click, AddressOf FlowLayout_Click
        AddHandler flow_title.MouseDown, AddressOf FlowLayout_MouseDown
        AddHandler flow_title.MouseMove, AddressOf FlowLayout_MouseMove
        AddHandler flow_title.MouseUp, AddressOf FlowLayout_MouseUp

    End Sub
    ''' <summary>
    ''' Hides the window, two Parent steps up from the close button.
    ''' </summary>
    Sub btn_Click2(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CType(sender, Button).Parent.Parent.Hide()
    End Sub
#End Region


    ''' <summary>
    ''' Records the offset between the screen cursor and the dragged window's top-left. MouseMove
    ''' later keeps that offset constant, so the window moves with the grab point.
    ''' </summary>
    Private Sub FlowLayout_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        If TypeOf (sender) Is FlowLayoutPanel Then
            CType(sender, FlowLayoutPanel).BringToFront()
        End If
        drag = True
        ' FlowLayoutPanel derives from Panel, so this branch also runs for the window itself,
        ' measuring against the form. The FlowLayoutPanel branch below then overwrites the offset,
        ' so the order of these checks matters.
        If TypeOf (sender) Is Panel Then
            mousex = Cursor.Position.X - CType(sender, Panel).Parent.Left
            mousey = Cursor.Position.Y - CType(sender, Panel).Parent.Top
        End If
        ' The title label sits in the header, so its window is two Parent steps up.
        If TypeOf (sender) Is Label Then
            mousex = Cursor.Position.X - CType(sender, Label).Parent.Parent.Left
            mousey = Cursor.Position.Y - CType(sender, Label).Parent.Parent.Top
        End If

        If TypeOf (sender) Is FlowLayoutPanel Then
            mousex = Cursor.Position.X - CType(sender, FlowLayoutPanel).Left
            mousey = Cursor.Position.Y - CType(sender, FlowLayoutPanel).Top
        End If
    End Sub
    ''' <summary>
    ''' While the button is down, sets the window's Top and Left to the cursor position minus the
    ''' stored offset. For example, a grab 40 pixels right of the window's left edge keeps Left =
    ''' cursor X - 40.
    ''' </summary>
    Private Sub FlowLayout_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
        If drag Then
            ' Excludes the window itself here, so dragging its body does not move the form through
            ' its Parent.
            If TypeOf (sender) Is Panel AndAlso Not TypeOf (sender) Is FlowLayoutPanel Then

                CType(sender, Panel).Parent.Top = Cursor.Position.Y - mousey
                CType(sender, Panel).Parent.Left = Cursor.Position.X - mousex
            End If
            If TypeOf (sender) Is Label Then

                CType(sender, Label).Parent.Parent.Top = Cursor.Position.Y - mousey
                CType(sender, Label).Parent.Parent.Left = Cursor.Position.X - mousex
            End If
            If TypeOf (sender) Is FlowLayoutPanel Then

                CType(sender, FlowLayoutPanel).Top = Cursor.Position.Y - mousey
                CType(sender, FlowLayoutPanel).Left = Cursor.Position.X - mousex
            End If


        End If
    End Sub
    ''' <summary>
    ''' Ends the drag and keeps a header-dragged window within reach vertically.
    ''' </summary>
    Private Sub FlowLayout_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
        drag = False
        If TypeOf (sender) Is Panel Then

            If CType(sender, Panel).Parent.Location.X > Me.Width * 0.7 Then

            End If

            ' A window dragged above the top snaps to Top = 0, keeping its header reachable.
            If CType(sender, Panel).Parent.Location.Y < 0 Then

                CType(sender, Panel).Parent.Top = 0
                CType(sender, Panel).Parent.Left = Cursor.Position.X - mousex
            End If

            ' Anything lower than 80 pixels above the form's bottom snaps back. For a form height
            ' of 800, a window dropped at Top 760 moves to Top 715.
            If CType(sender, Panel).Parent.Location.Y > Me.Height - 80 Then

                CType(sender, Panel).Parent.Top = (Me.Height - 85)
                CType(sender, Panel).Parent.Left = Cursor.Position.X - mousex
            End If
        End If
    End Sub
    ''' <summary>
    ''' Drag state shared by the three FlowLayout mouse handlers: whether a drag is active, and the
    ''' cursor offset inside the window.
    ''' </summary>
    Dim drag As Boolean
    Dim mousex As Integer
    Dim mousey As Integer

    ''' <summary>
    ''' After OK, the file is read into a fresh DataSet. Reading into the old one would merge rows,
    ''' and row 0 of log_event could stay stale.
    ''' </summary>
    Private Sub SettingsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SettingsToolStripMenuItem.Click
        Dim system_settings As New system_settings
        If system_settings.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ds_system_settings = New DataSet
            ds_system_settings.ReadXml(String.Format("{0}{1}", get_data_path, "system_settings.xml"))
        End If
    End Sub
    ''' <summary>
    ''' Starts True, so warning() shows the error dialog until the menu item turns it off.
    ''' </summary>
    Dim warning_sign As Boolean = True
    Public Property warning_sign_dialog As Boolean
        Get
            Return warning_sign
        End Get
        Set(ByVal value As Boolean)
            warning_sign = value
        End Set
    End Property


    ''' <summary>
    ''' Flips the menu check mark and the warning flag together, so they always agree.
    ''' </summary>
    Private Sub ToolStripMenuItem_warningsign_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_warningsign.Click
        Select Case ToolStripMenuItem_warningsign.Checked
            Case Is = False
                ToolStripMenuItem_warningsign.Checked = True
                warning_sign_dialog = True
            Case Is = True
                ToolStripMenuItem_warningsign.Checked = False
                warning_sign_dialog = False
        End Select
    End Sub
    ''' <summary>
    ''' Each "new profile" item opens a transient editor window of its kind with an empty path.
    ''' </summary>
    Private Sub ToolStripMenuItem_newprofile_lan_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_newprofile_lan.Click
        create_bg_flowlayout(controls_items.new_profile_lan, "Ping Method")
    End Sub
    Private Sub ToolStripMenuItem_newprofile_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_newprofile.Click
        create_bg_flowlayout(controls_items.new_profile, "Web Method")
    End Sub

    Private Sub NewProfileSocketMethodToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewProfileSocketMethodToolStripMenuItem.Click
        create_bg_flowlayout(controls_items.new_profile_socket, "Socket Method")
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        Dim frm_about_box As New AboutBox
        frm_about_box.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem_activation_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_activation.Click
        Try
            Dim demo_login As New demo_startup
            demo_login.show_activation_dialog()
            demo_login.ShowDialog()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub PurchaseAPrepaidKeyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PurchaseAPrepaidKeyToolStripMenuItem.Click
        Try
            System.Diagnostics.Process.Start("https://secure.shareit.com/shareit/cart.html?PRODUCT[YOUR_PRODUCT_ID]=1")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub OnlineHelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OnlineHelpToolStripMenuItem.Click
        Try
            System.Diagnostics.Process.Start("http://www.vendor.example/TechSupport.aspx#NetworkBXpress")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub EventViewerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EventViewerToolStripMenuItem.Click
        Dim frm1 As New event_viewer
        frm1.Show()
    End Sub

    Private Sub GeoLocationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GeoLocationToolStripMenuItem.Click
        Dim geolocation1 As New geolocation
        geolocation1.Show()
    End Sub

    ''' <summary>
    ''' Shows or hides the same fixed log window each time instead of creating a new one.
    ''' </summary>
    Private Sub ToolStripMenuItem_log_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_log.Click
        Select Case flowlayout_log.Visible
            Case Is = False
                flowlayout_log.Visible = True
            Case Is = True
                flowlayout_log.Visible = False
        End Select
    End Sub

    Private Sub ControlOverviewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ControlOverviewToolStripMenuItem.Click
        Select Case flowlayout_ctrl.Visible
            Case Is = False
                flowlayout_ctrl.Visible = True
            Case Is = True
                flowlayout_ctrl.Visible = False
        End Select
    End Sub

    ''' <summary>
    ''' Looks up the selected overview row's Name among the group boxes' ctrl_type1.set_ctrl_id
    ''' values and calls edit_profile on the first match. Any exception is swallowed.
    ''' </summary>
    Private Sub EditToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditToolStripMenuItem.Click
        Try
            Dim item1 As ListViewItem
            Dim selected_listview As String = ""
            ' MultiSelect is off, so at most one item is selected. With none selected, the value
            ' stays "".
            For Each item1 In listview_ctrl.SelectedItems
                selected_listview = item1.Name
            Next
            ' Every holding_panel child is cast to GroupBox and its first control to ctrl_type1.
            ' Adding any other control there would make the loop throw, and the Catch would hide
            ' it.
            For Each gr1 As GroupBox In holding_panel.Controls
                If CType(gr1.Controls(0), ctrl_type1).set_ctrl_id = selected_listview Then
                    CType(gr1.Controls(0), ctrl_type1).edit_profile()
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same lookup as the edit handler, then calls delete_profile on the matching control.
    ''' </summary>
    Private Sub DeleteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteToolStripMenuItem.Click
        Try
            Dim item1 As ListViewItem
            Dim selected_listview As String = ""
            For Each item1 In listview_ctrl.SelectedItems
                selected_listview = item1.Name
            Next
            For Each gr1 As GroupBox In holding_panel.Controls
                If CType(gr1.Controls(0), ctrl_type1).set_ctrl_id = selected_listview Then
                    CType(gr1.Controls(0), ctrl_type1).delete_profile()
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same lookup, then calls apply_new_settings on the matching control.
    ''' </summary>
    Private Sub ApplyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ApplyToolStripMenuItem.Click
        Try
            Dim item1 As ListViewItem
            Dim selected_listview As String = ""
            For Each item1 In listview_ctrl.SelectedItems
                selected_listview = item1.Name
            Next
            For Each gr1 As GroupBox In holding_panel.Controls
                If CType(gr1.Controls(0), ctrl_type1).set_ctrl_id = selected_listview Then
                    CType(gr1.Controls(0), ctrl_type1).apply_new_settings()
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same lookup, then calls Shell_browse on the matching control.
    ''' </summary>
    Private Sub OpenMonitoringObjectToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenMonitoringObjectToolStripMenuItem.Click
        Try
            Dim item1 As ListViewItem
            Dim selected_listview As String = ""
            For Each item1 In listview_ctrl.SelectedItems
                selected_listview = item1.Name
            Next
            For Each gr1 As GroupBox In holding_panel.Controls
                If CType(gr1.Controls(0), ctrl_type1).set_ctrl_id = selected_listview Then
                    CType(gr1.Controls(0), ctrl_type1).Shell_browse()
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Backing field for warning_audio. warning() rewrites it on every call, so a value set through
    ''' the property lasts only until the next warning.
    ''' </summary>
    Dim audio_file As String = String.Format("{0}\audio\audio_warning.wav", Application.StartupPath)
    Public Property warning_audio As String
        Get
            Return audio_file
        End Get
        Set(ByVal value As String)
            audio_file = value
        End Set
    End Property


    ''' <summary>
    ''' Does nothing while warnings are switched off. Otherwise it picks the audio setting and makes
    ''' the error-dialog window visible.
    ''' </summary>
    Sub warning(ByVal custom As Boolean, Optional ByVal mute As Boolean = False, Optional ByVal audio_file_path As String = "")
        If Not warning_sign_dialog Then

            Exit Sub
        End If
        ' Reset to the default file first, so a custom path from an earlier call does not carry
        ' over.
        audio_file = String.Format("{0}\audio\audio_warning.wav", Application.StartupPath)
        If custom Then
            ' With custom set, any path other than "browse" replaces the default. "browse" keeps
            ' the default file.
            If audio_file_path <> "browse" Then
                audio_file = audio_file_path
            End If

        End If
        ' Mute takes priority over any path by storing the literal "mute".
        If mute Then
            audio_file = "mute"
        End If
      
        If Not flowlayout_errordialog.Visible Then
            flowlayout_errordialog.Visible = True
        End If
   
    End Sub
    Private Sub ToolStripButton_hide_Click(sender As Object, e As EventArgs)
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Me.Close raises FormClosing, which asks its own Yes/No question.
    ''' </summary>
    Private Sub ToolStripButton_close_Click(sender As Object, e As EventArgs)
        Dim myDiag As DialogResult
        myDiag = MsgBox("Exit now?", MsgBoxStyle.YesNo)
        If myDiag = DialogResult.Yes Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Every close, including Me.Close calls from code, asks for confirmation. No cancels the
    ''' close, and Yes lets it go ahead.
    ''' </summary>
    Sub Me_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim myDiag As DialogResult
        myDiag = MsgBox("Exit now?", MsgBoxStyle.YesNo)

        Select Case myDiag
            Case Is = Windows.Forms.DialogResult.Yes
                e.Cancel = False
            Case Is = Windows.Forms.DialogResult.No
                e.Cancel = True
        End Select
    End Sub

End Class
