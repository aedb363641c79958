' Lets the user pick an XML event log from a configured folder, load it into a cached DataTable
' (all records, or only those matching a source, a date range and a status code), view it one page
' at a time in a ListView, export it as XML, HTML or text, and delete log files from a manager
' panel. On load the form reads the settings, resolves the log folder, fills the log combo and the
' manager list, in that order. The load button parses the chosen file into
' ds_full_log_cache_table. It builds the ListView columns once, sizes pages from the row height,
' splits the table into page ranges in page_log_paging, and renders page 0. loglists_file stays
' index-aligned with the log combo, and livCol_array and colwitdh stay index-aligned with the
' ListView columns.
Imports System.Xml
Imports System.IO
Public Class event_viewer
    ''' <summary>
    ''' Filled by load_system_setting; load_log_location reads the folder from table "log_event",
    ''' row 0, column "log_location".
    ''' </summary>
    Dim ds_system_settings As New DataSet
    ''' <summary>
    ''' log_file_exits and the manager append file names to this directly, while the load button
    ''' inserts a backslash itself, so the first two only find files when the configured value ends
    ''' in a separator.
    ''' </summary>
    Dim spath_log_location As String = ""
    ''' <summary>
    ''' Holds log_paging ranges built by page_paging_process; index 0 covers the highest row indices
    ''' of the cached table.
    ''' </summary>
    Dim page_log_paging As New ArrayList

    ''' <summary>
    ''' This default is replaced by listview_rows_height_measuring on every load, before pages are
    ''' built.
    ''' </summary>
    Dim page_size As Integer = 100

    ''' <summary>
    ''' One page as an inclusive range of row indices in ds_full_log_cache_table; an empty table
    ''' produces the range 0 to -1.
    ''' </summary>
    Structure log_paging
        Private first_row As Long, last_row As Long
        Sub New(ByVal first As Long, ByVal last As Long)
            first_row = first
            last_row = last
        End Sub
        Friend ReadOnly Property get_first_row() As Long
            Get
                Return first_row
            End Get
        End Property
        Friend ReadOnly Property get_last_row() As Long
            Get
                Return last_row
            End Get
        End Property
    End Structure
    ''' <summary>
    ''' Pairs the display id shown in the log combo with the file name on disk that the id was
    ''' derived from.
    ''' </summary>
    Structure logLists
        Private id As String, value As String
        Sub New(ByVal name As String, ByVal _value As String)
            id = name
            value = _value
        End Sub
        Friend ReadOnly Property get_value() As String
            Get
                Return value
            End Get
        End Property
        Friend ReadOnly Property get_id() As String
            Get
                Return id
            End Get
        End Property
    End Structure
    ''' <summary>
    ''' Pairs the text of a navigation item with the panel index that show_panel_dialog understands.
    ''' </summary>
    Structure listbutton
        Private id As String, value As Integer
        Sub New(ByVal name As String, ByVal tab_value As Integer)
            id = name
            value = tab_value
        End Sub
        Friend ReadOnly Property get_value() As Integer
            Get
                Return value
            End Get
        End Property
        Friend ReadOnly Property get_id() As String
            Get
                Return id
            End Get
        End Property
    End Structure

    ''' <summary>
    ''' Zero-based index into page_log_paging, kept in step with the pager buttons and the page
    ''' label.
    ''' </summary>
    Dim Page_current_page As Integer = 0
    ''' <summary>
    ''' Order matters: the settings must be read before the log location, the location before the
    ''' file list, and the file list before the manager list, because each step reads state the
    ''' previous one filled.
    ''' </summary>
    Private Sub event_viewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Load_default()
        add_listviewitems()

        datatable_add_color_code()

        load_system_setting()

        load_log_location()
        Load_log_list()
        show_panel_dialog(0)

        load_logmanager_col()

        load_log_into_list_manager()
    End Sub


    Sub Load_default()
        Me.WindowState = FormWindowState.Maximized

    End Sub
#Region "tab 1st panel"
    Dim livCol_array As New ArrayList
    Dim loglists_file As New ArrayList
    ''' <summary>
    ''' When the settings file is missing, a hidden system_settings form is shown only to call
    ''' create_system_settings; the same path is then read, so this succeeds only if that call wrote
    ''' the file, otherwise ReadXml throws out of the form's Load.
    ''' </summary>
    Sub load_system_setting()
        If File.Exists(database.get_data_path & "system_settings.xml") = True Then
            ds_system_settings.ReadXml(database.get_data_path & "system_settings.xml")
        Else
            Dim system_settings_frm As New system_settings
            system_settings_frm.Visible = False
            system_settings_frm.Show()
            system_settings_frm.create_system_settings()
            system_settings_frm.Close()

            ds_system_settings.ReadXml(database.get_data_path & "system_settings.xml")
        End If
    End Sub

    Sub Load_log_list()

        Try
            Dim log_files() As String
            ' Only *.xml files are listed; their order, as returned by the file system, becomes
            ' the combo order.
            log_files = Directory.GetFiles(spath_log_location, "*.xml")
            For Each file In log_files
                Dim fileinformation As New FileInfo(file)
                Dim id As String = fileinformation.Name
                ' The extension is stripped and hyphens become colons for display, e.g. "a-b.xml"
                ' gives "a:b"; the file named logfile.xml is shown as "current".
                id = id.Replace(fileinformation.Extension, "").Replace("-", ":")

                If id = "logfile" Then
                    id = "current"
                End If
                ' The list index must equal the combo index, because the load button looks the
                ' file up through ToolStripComboBox_log_db.SelectedIndex.
                loglists_file.Add(New logLists(id, fileinformation.Name))
            Next

            For Each item In loglists_file
                Dim log_list As logLists = item
                ToolStripComboBox_log_db.Items.Add(log_list.get_id)
            Next

            ' With no XML files in the folder, selecting index 0 throws, and the message box below
            ' reports it.
            ToolStripComboBox_log_db.SelectedIndex = 0

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    Private Sub ToolStripComboBox_log_db_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripComboBox_log_db.Click


    End Sub

    ''' <summary>
    ''' Each item's Name receives the panel index converted to a string, and ListView_button_Click
    ''' converts it back; the first item starts highlighted to match show_panel_dialog(0) at load.
    ''' </summary>
    Sub add_listviewitems()
        Dim listitems As New ArrayList
        With listitems
            .Add(New listbutton("Log viewer", 0))
            .Add(New listbutton("Log filter", 1))
            .Add(New listbutton("Log manager", 2))
        End With

        For i = 0 To listitems.Count - 1
            Dim listbutton1 As listbutton = listitems(i)
            Dim lstview1 As New ListViewItem
            With lstview1
                .Name = listbutton1.get_value
                .Text = listbutton1.get_id
                If i = 0 Then
                    .BackColor = Color.GhostWhite
                End If
            End With

            ListView_button.Items.Add(lstview1)
        Next

    End Sub
    ''' <summary>
    ''' All items are repainted white, then the selected one is highlighted and deselected so only
    ''' the background colour marks it; a click that selects nothing leaves select_item at 0 and
    ''' shows the viewer panel.
    ''' </summary>
    Private Sub ListView_button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView_button.Click
        Dim select_item As Integer = 0

        For Each item As Object In ListView_button.Items
            Dim tempitem As ListViewItem = item
            tempitem.BackColor = Color.White
        Next

        For Each item As Object In ListView_button.SelectedItems

            Dim temp_item As ListViewItem = item
            select_item = temp_item.Name
            temp_item.BackColor = Color.GhostWhite
            temp_item.Selected = False
        Next
        show_panel_dialog(select_item)

    End Sub
    ''' <summary>
    ''' Exactly one of the three panels is moved into the visible split panel while the other two
    ''' are parked on the first tab page; any tabid other than 0, 1 or 2 changes nothing.
    ''' </summary>
    Sub show_panel_dialog(ByVal tabid As Integer)
        Select Case tabid
            Case 0
                Panel1.Parent = SplitContainer_bg.Panel2
                Panel2.Parent = TabControl1.TabPages(0)
                Panel3.Parent = TabControl1.TabPages(0)
            Case 1
                Panel1.Parent = TabControl1.TabPages(0)
                Panel2.Parent = SplitContainer_bg.Panel2
                Panel3.Parent = TabControl1.TabPages(0)
            Case 2
                Panel1.Parent = TabControl1.TabPages(0)
                Panel2.Parent = TabControl1.TabPages(0)
                Panel3.Parent = SplitContainer_bg.Panel2


        End Select
    End Sub
    ''' <summary>
    ''' A missing XML file only raises a warning here; the result is then overwritten by the
    ''' existence check on logfile_entries.txt, so the returned value reflects that text file alone.
    ''' </summary>
    Function log_file_exits(Optional ByVal file_name As String = "logfile.xml") As Boolean
        Dim return_value As Boolean = False
        Try

            Dim spath_log As String = String.Format("{0}{1}", spath_log_location, file_name)
            If File.Exists(spath_log) = True Then
                return_value = True

            Else
                MsgBox("Log do not exist!", MsgBoxStyle.Exclamation)
            End If


            file_name = "logfile_entries.txt"
            spath_log = String.Format("{0}{1}", spath_log_location, file_name)
            If File.Exists(spath_log) = True Then
                return_value = True
            Else
                return_value = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, "check if log exist?")
        End Try

        Return return_value
    End Function
    Sub load_log_location()
        ' The configured folder is trimmed and created if absent, so later GetFiles calls on it do
        ' not throw for a missing directory.
        If Directory.Exists(ds_system_settings.Tables("log_event").Rows(0)("log_location").Trim) = False Then
            Directory.CreateDirectory(ds_system_settings.Tables("log_event").Rows(0)("log_location").Trim)
        End If
        spath_log_location = ds_system_settings.Tables("log_event").Rows(0)("log_location").Trim

    End Sub

    ''' <summary>
    ''' Column widths indexed like ListView_Log_page's columns; entries are appended lazily by
    ''' colwitdh_value.
    ''' </summary>
    Dim colwitdh As New ArrayList
    ''' <summary>
    ''' Reading past the end throws, and the catch appends the default and returns it. This grows
    ''' the list correctly only when source equals the current count, which holds because columns
    ''' are requested in order 0, 1, 2 and so on; e.g. on an empty list, source 0 appends 100 at
    ''' index 0.
    ''' </summary>
    Function colwitdh_value(ByVal source As Integer, Optional ByVal width As Integer = 100) As Integer
        Dim return_value As Integer = width
        Try
            return_value = colwitdh(source)
        Catch ex As Exception
            colwitdh.Add(width)
            return_value = width
        End Try
        Return return_value
    End Function
    ''' <summary>
    ''' Matching ignores case; any other status, including "normal", leaves the row white.
    ''' </summary>
    Function col_bg_color(ByVal source As String) As Color
        Dim return_color As Color = Color.White

        Select Case source.ToLower
            Case "blue"
                return_color = Color.LightBlue
            Case "yellow"
                return_color = Color.LightYellow
            Case "red"
                return_color = Color.LightPink

        End Select


        Return return_color
    End Function
    ''' <summary>
    ''' Both numbers on the label are zero-based page indices, e.g. three pages show "0 of 2" on the
    ''' first page; the returned last index is the upper bound the next button checks against.
    ''' </summary>
    Function datatable_count_page(Optional ByVal current_page As Integer = 0) As Integer
        Dim return_total As Integer = page_log_paging.Count - 1
        ToolStripLabel_page_of_page.Text = String.Format("{0} of {1}", current_page, return_total)
        Return return_total
    End Function
    Sub datatable_reset_page()
        Page_current_page = 0
    End Sub
    ''' <summary>
    ''' A throwaway item is added so Items(0) can be measured, which relies on the list being empty
    ''' beforehand. Rows per screen is the control height over the row height, rounded, minus 5;
    ''' e.g. a height of 500 and rows of 17 give round(29.4) = 29, so page_size is 24.
    ''' </summary>
    Sub listview_rows_height_measuring()

        Dim lsvi_test As New ListViewItem("test")
        ListView_Log_page.Items.Add(lsvi_test)

        Dim rect_height As Rectangle = ListView_Log_page.Items(0).GetBounds(ItemBoundsPortion.Entire)
        Dim temp_height As Integer = Convert.ToInt32(Math.Round(rect_height.Height))
        Dim temp_large As Integer = Math.Round(ListView_Log_page.Height / temp_height)

        page_size = temp_large - 5

        ListView_Log_page.Items.Clear()
        page_paging_process()
    End Sub
    ''' <summary>
    ''' Pages are cut from the end of the table backwards, and each range spans page_size + 1 rows
    ''' except the last. E.g. 250 rows with page_size 100 give (149,249), (48,148) and then (0,47),
    ''' where first_row is clamped from -53 to 0 and ends the loop. A table of page_size + 1 rows or
    ''' fewer becomes one page; an empty one becomes the range (0,-1).
    ''' </summary>
    Sub page_paging_process()

        page_log_paging = New ArrayList
        Dim startvalue As Long = ds_full_log_cache_table.Rows.Count - 1
        Dim first_row As Long = startvalue, last_row As Long = startvalue
        If startvalue > page_size Then

            While first_row <> 0
                first_row = last_row - page_size
                If first_row < 0 Then
                    first_row = 0
                End If

                page_log_paging.Add(New log_paging(first_row, last_row))

                If first_row <> 0 Then
                    last_row = first_row - 1
                End If

            End While

        Else

            first_row = 0
            page_log_paging.Add(New log_paging(first_row, last_row))

        End If

        ' Resets the page label to the first page after the ranges are rebuilt.
        datatable_count_page(0)

    End Sub
    ''' <summary>
    ''' Rows inside a page run in ascending table order even though the pages themselves run
    ''' backwards; the range (0,-1) of an empty table adds nothing.
    ''' </summary>
    Sub datatable_page_default(Optional ByVal goto_page As Long = 0)
        Dim log_pages As log_paging = page_log_paging(goto_page)
        ListView_Log_page.BeginUpdate()
        ListView_Log_page.Items.Clear()

        For t = log_pages.get_first_row To log_pages.get_last_row
            datatable_process_rows(t)
        Next

        ListView_Log_page.EndUpdate()

    End Sub
    ''' <summary>
    ''' Columns come from the elements under the first child of x, and rows from every element
    ''' carrying that first child's name.
    ''' </summary>
    Function XElementToDataTable(ByVal x As XElement) As System.Data.DataTable

        Dim _dt As New System.Data.DataTable()
        Dim _row As System.Data.DataRow

        ' Descendants, not Elements, so any nested grandchild would also become a column; with no
        ' child at all, First throws.
        For Each _xe As XElement In x.Descendants.First.Descendants
            'add columns 
            _dt.Columns.Add(New System.Data.DataColumn(_xe.Name.ToString, GetType(String)))
        Next

        For Each _xe As XElement In _
                From c In _
                    x.Descendants(x.Descendants.First.Name.ToString)
            'add rows
            _row = _dt.NewRow
            ' A record containing an element that is not among the first record's column names
            ' makes the row assignment throw.
            For Each _xec As XElement In _xe.Descendants
                _row(_xec.Name.ToString) = _xec.Value
            Next
            _dt.Rows.Add(_row)
        Next

        Return _dt

    End Function
    ''' <summary>
    ''' Replaced on every load by one of the reprocess methods; paging, row rendering and all three
    ''' exports read from it.
    ''' </summary>
    Dim ds_full_log_cache_table As DataTable
    ''' <summary>
    ''' The column set is fixed by the first record's child names, and a later record with an extra
    ''' element throws. Every "event_log" element becomes a row, and each "source" value is also
    ''' pushed into the three source filter combos.
    ''' </summary>
    Sub datatable_reprocess_table(ByVal x As XElement)
        Dim _dt As New System.Data.DataTable("event_log")
        Dim _row As System.Data.DataRow

        For Each _xe As XElement In x.Descendants.First.Descendants
            'add columns 
            _dt.Columns.Add(New System.Data.DataColumn(_xe.Name.ToString, GetType(String)))
        Next

        For Each _xe As XElement In _
                From c In _
                    x.Descendants("event_log")
            'add rows
            _row = _dt.NewRow
            For Each _xec As XElement In _xe.Descendants
                _row(_xec.Name.ToString) = _xec.Value

                ' Feeds the filter combos while reading, so the source choices reflect the log
                ' just loaded.
                If _xec.Name.ToString = "source" Then
                    datatable_additems_combobox_filter(_xec.Value)

                End If

            Next
            _dt.Rows.Add(_row)

        Next

        ds_full_log_cache_table = _dt
    End Sub
    ''' <summary>
    ''' Keeps only records whose source text equals the selected combo item; CStr of a missing
    ''' element gives Nothing, which never matches a non-empty selection. With nothing selected,
    ''' SelectedItem.ToString throws to the caller.
    ''' </summary>
    Sub datatable_reprocess_table_with_filter_source(ByVal x As XElement)
        Dim object_value As String = ComboBox_filter_selected_object.SelectedItem.ToString()

        Dim _dt As New System.Data.DataTable("event_log")
        Dim _row As System.Data.DataRow

        For Each _xe As XElement In x.Descendants.First.Descendants
            'add columns 
            _dt.Columns.Add(New System.Data.DataColumn(_xe.Name.ToString, GetType(String)))
        Next

        For Each _xe As XElement In _
                From c In _
                    x.Descendants("event_log") Where CStr(c.Element("source")) = object_value
            'add rows
            _row = _dt.NewRow
            For Each _xec As XElement In _xe.Descendants
                _row(_xec.Name.ToString) = _xec.Value

            Next
            _dt.Rows.Add(_row)

        Next

        ds_full_log_cache_table = _dt
    End Sub
    ''' <summary>
    ''' Formatting and re-parsing the picker values drops fractional seconds, and the parse uses the
    ''' current culture. In the filter, VB's And does not short-circuit, so each record's datetime
    ''' is parsed even when source or status already fail; a missing or unparseable datetime throws.
    ''' Both date bounds are inclusive, and status_code must equal the colour text exactly.
    ''' </summary>
    Sub datatable_reprocess_table_with_filter_source_date_range_and_colorcode(ByVal x As XElement)
        Dim source_value As String = ComboBox_filter_selected_object_02.SelectedItem.ToString()
        Dim color_value As String = ComboBox_filter_selected_color_01.SelectedItem.ToString()
        Dim initial_date As DateTime = DateTimePicker_filter_03.Value
        Dim end_date As DateTime = DateTimePicker_filter_04.Value
        Dim start_datetime As DateTime = DateTime.Parse(initial_date.ToString("yyyy/MM/dd hh:mm:ss tt"))
        Dim end_datetime As DateTime = DateTime.Parse(end_date.ToString("yyyy/MM/dd hh:mm:ss tt"))

        Dim _dt As New System.Data.DataTable("event_log")
        Dim _row As System.Data.DataRow

        For Each _xe As XElement In x.Descendants.First.Descendants
            'add columns 
            _dt.Columns.Add(New System.Data.DataColumn(_xe.Name.ToString, GetType(String)))
        Next

        For Each _xe As XElement In _
                From c In _
                    x.Descendants("event_log") Where (CStr(c.Element("source")) = source_value) And (CStr(c.Element("status_code")) = color_value) And (DateTime.Compare(DateTime.Parse(c.Element("datetime")), start_datetime) >= 0) And (DateTime.Compare(DateTime.Parse(c.Element("datetime")), end_datetime) <= 0)
            'add rows
            _row = _dt.NewRow
            For Each _xec As XElement In _xe.Descendants
                _row(_xec.Name.ToString) = _xec.Value

            Next
            _dt.Rows.Add(_row)

        Next

        ds_full_log_cache_table = _dt
    End Sub
    ''' <summary>
    ''' Same as the colour-coded filter without the status test: source equality plus an inclusive
    ''' date range, parsing each record's datetime whatever its source.
    ''' </summary>
    Sub datatable_reprocess_table_with_filter_source_date_range(ByVal x As XElement)
        Dim source_value As String = ComboBox_filter_selected_object_01.SelectedItem.ToString()

        Dim initial_date As DateTime = DateTimePicker_filter_01.Value
        Dim end_date As DateTime = DateTimePicker_filter_02.Value
        Dim start_datetime As DateTime = DateTime.Parse(initial_date.ToString("yyyy/MM/dd hh:mm:ss tt"))
        Dim end_datetime As DateTime = DateTime.Parse(end_date.ToString("yyyy/MM/dd hh:mm:ss tt"))

        Dim _dt As New System.Data.DataTable("event_log")
        Dim _row As System.Data.DataRow

        For Each _xe As XElement In x.Descendants.First.Descendants
            'add columns 
            _dt.Columns.Add(New System.Data.DataColumn(_xe.Name.ToString, GetType(String)))
        Next

        For Each _xe As XElement In _
                From c In _
                    x.Descendants("event_log") Where (CStr(c.Element("source")) = source_value) And (DateTime.Compare(DateTime.Parse(c.Element("datetime")), start_datetime) >= 0) And (DateTime.Compare(DateTime.Parse(c.Element("datetime")), end_datetime) <= 0)
            'add rows
            _row = _dt.NewRow
            For Each _xec As XElement In _xe.Descendants
                _row(_xec.Name.ToString) = _xec.Value

            Next
            _dt.Rows.Add(_row)

        Next

        ds_full_log_cache_table = _dt
    End Sub
    ''' <summary>
    ''' Only registers source values in the filter combos, without touching the cached table.
    ''' </summary>
    Sub datatable_reprocess_table_with_filter_add_source_combo(ByVal x As XElement)
        For Each _xe As XElement In x.Descendants("event_log")
            For Each _xec As XElement In _xe.Descendants
                If _xec.Name.ToString = "source" Then
                    datatable_additems_combobox_filter(_xec.Value)
                End If
            Next
        Next


    End Sub
    ''' <summary>
    ''' These texts are compared with each record's status_code by the colour filter; "normal" has
    ''' no case in col_bg_color, so matching rows stay white.
    ''' </summary>
    Sub datatable_add_color_code()
        With ComboBox_filter_selected_color_01
            .Items.Add("normal")
            .Items.Add("blue")
            .Items.Add("yellow")
            .Items.Add("red")
        End With
        ComboBox_filter_selected_color_01.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' The first cell is the row's table index passed through database.digit_style, which fills the
    ''' "#" column, and the loop skips "#" for that reason. Every other name in livCol_array must
    ''' exist in the cached table, as must "source" and "status_code", or the lookups throw.
    ''' </summary>
    Sub datatable_process_rows(ByVal i As Long)

        Dim lstvi As New ListViewItem(database.digit_style(i))

        For x = 0 To livCol_array.Count - 1
            If livCol_array(x).ToString <> "#" Then
                ' livCol_array is only filled on the first load, so a later log must have the same
                ' column names as the first one.
                lstvi.SubItems.Add(ds_full_log_cache_table.Rows(i)(livCol_array(x).ToString).ToString)
                datatable_additems_combobox_filter((ds_full_log_cache_table.Rows(i)("source").ToString).Trim)
                lstvi.BackColor = col_bg_color(ds_full_log_cache_table.Rows(i)("status_code").ToString)
            End If

        Next

        ListView_Log_page.Items.Add(lstvi)
    End Sub
    ''' <summary>
    ''' Each combo gets the value at most once; an existing selection is kept, otherwise the first
    ''' item is selected so SelectedItem is never Nothing after a value has been added.
    ''' </summary>
    Sub datatable_additems_combobox_filter(ByVal items As String)


        With ComboBox_filter_selected_object
            If .Items.Contains(items) = False Then
                .Items.Add(items)
            End If

            If .SelectedIndex <> -1 Then
                .SelectedIndex = .SelectedIndex
            Else
                .SelectedIndex = 0
            End If
        End With

        With ComboBox_filter_selected_object_01
            If .Items.Contains(items) = False Then
                .Items.Add(items)
            End If

            If .SelectedIndex <> -1 Then
                .SelectedIndex = .SelectedIndex
            Else
                .SelectedIndex = 0
            End If

        End With

        With ComboBox_filter_selected_object_02
            If .Items.Contains(items) = False Then
                .Items.Add(items)
            End If

            If .SelectedIndex <> -1 Then
                .SelectedIndex = .SelectedIndex
            Else
                .SelectedIndex = 0
            End If

        End With
    End Sub
    ''' <summary>
    ''' Page 0 holds the rows with the highest indices; the label is reset through the default
    ''' argument 0.
    ''' </summary>
    Private Sub ToolStripButton_page_first_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_page_first.Click
        datatable_page_default()
        datatable_count_page()

        Page_current_page = 0
    End Sub

    ''' <summary>
    ''' The last page range always starts at row 0.
    ''' </summary>
    Private Sub ToolStripButton_page_last_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_page_last.Click
        datatable_page_default(page_log_paging.Count - 1)
        datatable_count_page(page_log_paging.Count - 1)
        Page_current_page = page_log_paging.Count - 1
    End Sub

    ''' <summary>
    ''' At page 0 nothing changes, but the current page is still redrawn.
    ''' </summary>
    Private Sub ToolStripButton_page_before_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_page_before.Click

        If Page_current_page <> 0 Then
            Page_current_page = Page_current_page - 1
            datatable_count_page(Page_current_page)
        End If

        datatable_page_default(Page_current_page)

    End Sub

    ''' <summary>
    ''' datatable_count_page both refreshes the label and returns the last index, e.g. with three
    ''' pages the index stops at 2 and further clicks only redraw page 2.
    ''' </summary>
    Private Sub ToolStripButton_page_next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_page_next.Click

        If Page_current_page <> datatable_count_page(Page_current_page) Then
            Page_current_page = Page_current_page + 1
            datatable_count_page(Page_current_page)
        End If

        datatable_page_default(Page_current_page)

    End Sub
    ''' <summary>
    ''' Filters become selectable only after a log has been loaded.
    ''' </summary>
    Sub event_viewer_default_filter()
        RadioButton_filter_01.Enabled = True
        RadioButton_filter_02.Enabled = True
        RadioButton_filter_03.Enabled = True


    End Sub
    ''' <summary>
    ''' The guard checks the fixed logfile.xml and its entries text file, not the log chosen in the
    ''' combo; the chosen file is then looked up through the combo index in loglists_file. If none
    ''' of the filter radios is checked, the previous cached table stays in place.
    ''' </summary>
    Private Sub ToolStripButton_load_log_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_load_log.Click
        Try
            If log_file_exits("logfile.xml") = True Then

                Dim log_file As String = "logfile.xml"
                Dim selected_log As logLists = loglists_file(ToolStripComboBox_log_db.SelectedIndex)
                log_file = String.Format("{0}", selected_log.get_value)

                Dim settings As New XmlReaderSettings()
                settings.ValidationType = ValidationType.None
                settings.DtdProcessing = DtdProcessing.Parse
                settings.CloseInput = True
                ' The DTD is parsed, and the resolver fetches the entries file that its external
                ' entity names.
                settings.XmlResolver = New XmlUrlResolver()


                ' FileShare.Read here makes opening fail while another process holds the file for
                ' writing, whereas the filtered branches pass ReadWrite and allow that.
                If RadioButton_filter_00.Checked = True Then
                    ds_full_log_cache_table = New DataTable
                    ' CloseInput is True, so disposing the XmlReader at End Using already closes
                    ' sr and its FileStream before sr.Close runs.
                    Dim sr As New StreamReader(New FileStream(String.Format("{0}\{1}", spath_log_location, log_file), FileMode.Open, FileAccess.Read, FileShare.Read))
                    Using xr As XmlReader = XmlReader.Create(sr, settings)
                        Dim x As XElement = XElement.Load(xr)

                        datatable_reprocess_table(x)
                    End Using

                    sr.Close()
                End If


                If RadioButton_filter_01.Checked = True Then

                    Dim sr As New StreamReader(New FileStream(String.Format("{0}\{1}", spath_log_location, log_file), FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
                    Using xr As XmlReader = XmlReader.Create(sr, settings)
                        Dim x As XElement = XElement.Load(xr)

                        datatable_reprocess_table_with_filter_source(x)
                    End Using

                    sr.Close()
                End If
                If RadioButton_filter_02.Checked = True Then

                    Dim sr As New StreamReader(New FileStream(String.Format("{0}\{1}", spath_log_location, log_file), FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
                    Using xr As XmlReader = XmlReader.Create(sr, settings)
                        Dim x As XElement = XElement.Load(xr)

                        datatable_reprocess_table_with_filter_source_date_range(x)
                    End Using

                    sr.Close()
                End If
                If RadioButton_filter_03.Checked = True Then

                    Dim sr As New StreamReader(New FileStream(String.Format("{0}\{1}", spath_log_location, log_file), FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
                    Using xr As XmlReader = XmlReader.Create(sr, settings)
                        Dim x As XElement = XElement.Load(xr)

                        datatable_reprocess_table_with_filter_source_date_range_and_colorcode(x)
                    End Using

                    sr.Close()
                End If

                ' Counts the rows that passed the filter, not only those on the current page.
                ToolStripLabel_log_total_rows.Text = database.digit_style(ds_full_log_cache_table.Rows.Count)

                datatable_reset_page()
                ListView_Log_page.BeginUpdate()
                ListView_Log_page.Items.Clear()
                ' Columns are created only once per form, from the first loaded table, with "#"
                ' first so livCol_array and colwitdh stay aligned with the ListView column
                ' indices.
                If ListView_Log_page.Columns.Count = 0 Then
                    With ListView_Log_page
                        .Columns.Add("#", colwitdh_value(0, 100))
                        livCol_array.Add("#")
                        For x = 0 To ds_full_log_cache_table.Columns.Count - 1

                            Dim columname As String = ds_full_log_cache_table.Columns(x).ColumnName


                            ' Width index x + 1 because index 0 belongs to the "#" column.
                            .Columns.Add(columname, colwitdh_value(x + 1, 100))
                            livCol_array.Add(columname)

                        Next
                    End With
                End If
                ListView_Log_page.EndUpdate()


                ' Must run after the list is cleared, since it measures Items(0), and before
                ' datatable_page_default, since it rebuilds page_log_paging for the new table.
                listview_rows_height_measuring()
                datatable_page_default()

                event_viewer_default_filter()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Stores the user's width at the column's index; a column with no stored entry yet throws, and
    ''' the catch ignores it.
    ''' </summary>
    Private Sub ListView_Log_page_ColumnWidthChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnWidthChangedEventArgs) Handles ListView_Log_page.ColumnWidthChanged
        Try
            colwitdh(e.ColumnIndex) = ListView_Log_page.Columns(e.ColumnIndex).Width

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The filter's option group is editable only while its radio button is checked.
    ''' </summary>
    Private Sub RadioButton_filter_01_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_filter_01.CheckedChanged
        Select Case RadioButton_filter_01.Checked

            Case True
                GroupBox_filter_01.Enabled = True
            Case False
                GroupBox_filter_01.Enabled = False
        End Select
    End Sub
    ''' <summary>
    ''' Same pairing as filter 01, for the source and date-range group.
    ''' </summary>
    Private Sub RadioButton_filter_02_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_filter_02.CheckedChanged
        Select Case RadioButton_filter_02.Checked

            Case True
                GroupBox_filter_02.Enabled = True
            Case False
                GroupBox_filter_02.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Same pairing, for the source, date-range and colour group.
    ''' </summary>
    Private Sub RadioButton_filter_03_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_filter_03.CheckedChanged
        Select Case RadioButton_filter_03.Checked

            Case True
                GroupBox_filter_03.Enabled = True
            Case False
                GroupBox_filter_03.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' The export format is chosen from the typed file extension; any extension other than .xml,
    ''' .htm or .txt writes nothing.
    ''' </summary>
    Private Sub ToolStripButton_export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_export.Click
        Dim savefiledialog1 As New SaveFileDialog
        With savefiledialog1
            .Title = "export current view"
            .Filter = "xml files (*.xml)|*.xml|html files (*.htm)|*.htm|txt files (*.txt)|*.txt"
            .FilterIndex = 0
        End With
        If savefiledialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim spath As String = savefiledialog1.FileName
            Dim fileInfo As New IO.FileInfo(spath)
            Dim extension As String = fileInfo.Extension.ToLower
            Select Case extension
                Case ".xml"
                    export_xml(spath)

                Case ".htm"
                    export_htm(spath)
                Case ".txt"
                    export_txt(spath)
                Case Else
            End Select

        End If
    End Sub
    ''' <summary>
    ''' Writes the whole filtered table, not only the visible page, as a DataSet named "log". A copy
    ''' is added because a DataTable can belong to only one DataSet. An empty table creates no file.
    ''' </summary>
    Sub export_xml(ByVal spath As String)

        Try
            If ds_full_log_cache_table.Rows.Count > 0 Then
                Dim sw As StreamWriter = New StreamWriter(spath, False)

                Dim dataSet As New DataSet("log")
                dataSet.Tables.Add(ds_full_log_cache_table.Copy())
                dataSet.WriteXml(sw)

                sw.Flush()
                sw.Close()



            End If
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' The table is round-tripped through DataSet.GetXml so rows appear as "event_log" elements,
    ''' named after the table, under the "log" root. The header row is taken from the first row's
    ''' child names, and values are inserted without HTML escaping. GetXml omits null columns, so a
    ''' row missing a value yields fewer cells, and the later ones shift left.
    ''' </summary>
    Sub export_htm(ByVal spath As String)
        Try

            Dim html_str As New Text.StringBuilder


            With html_str
                .AppendLine("<html>")
                .AppendLine("<title>Event Log</title>")
                .AppendLine("<body>")
                .AppendLine("<table border=""1"">")
            End With

            Dim dataSet As New DataSet("log")
            dataSet.Tables.Add(ds_full_log_cache_table.Copy())
            ' An empty table makes the First call below throw, and the catch drops the export
            ' without writing a file.
            Dim x As XElement = XElement.Load(New StringReader(dataSet.GetXml()))

            html_str.AppendLine("<tr>")
            For Each xe As XElement In x.Descendants.First.Descendants
                html_str.Append(vbTab)
                html_str.Append("<td>")
                html_str.Append(xe.Name.ToString)
                html_str.AppendLine("</td>")
            Next
            html_str.AppendLine("</tr>")

            For Each xe As XElement In _
                    From c In _
                        x.Descendants("event_log")

                html_str.AppendLine("<tr>")
                For Each xec As XElement In xe.Descendants

                    html_str.Append(vbTab)
                    html_str.Append("<td>")
                    html_str.Append(xec.Value)

                    html_str.AppendLine("</td>")
                Next
                html_str.AppendLine("</tr>")

            Next

            With html_str
                .AppendLine("</table>")
                .AppendLine("</body></html>")
            End With

            Dim sw As StreamWriter = New StreamWriter(spath, False)

            sw.Write(html_str.ToString())

            sw.Flush()
            sw.Close()

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Writes pipe-separated values with a trailing pipe on every line. Errors here are
    ''' swallowed, and an empty table makes First throw before the file is opened.
    ''' </summary>
    Sub export_txt(ByVal spath As String)


        Try

        Dim txt_str As New Text.StringBuilder

        Dim dataSet As New DataSet("log")
        dataSet.Tables.Add(ds_full_log_cache_table.Copy())
        Dim x As XElement = XElement.Load(New StringReader(dataSet.GetXml()))


        ' Header names come from the first exported row, as in export_htm.
        For Each xe As XElement In x.Descendants.First.Descendants

            txt_str.Append(xe.Name.ToString)
            txt_str.Append("|")
        Next
        txt_str.AppendLine("")
        For Each xe As XElement In _
                From c In _
                    x.Descendants("event_log")

            For Each xec As XElement In xe.Descendants

                txt_str.Append(xec.Value)
                txt_str.Append("|")
            Next
            txt_str.AppendLine("")

        Next

        Dim sw As StreamWriter = New StreamWriter(spath, False)

        sw.Write(txt_str.ToString())

        sw.Flush()
        sw.Close()
        Catch ex As Exception
        End Try

    End Sub
#End Region

#Region "log manager"

    ''' <summary>
    ''' Columns for the file name and the size of the companion text file.
    ''' </summary>
    Sub load_logmanager_col()

        With ListView_logmanager
            .Columns.Add("name", 300)
            .Columns.Add("size", 100)
        End With
    End Sub

    ''' <summary>
    ''' A log is listed only when its companion .txt file, named by replacing ".xml", exists, and
    ''' the size shown is that text file's length. Items are matched back to files through the
    ''' displayed id.
    ''' </summary>
    Sub load_log_into_list_manager()
        Try
            If loglists_file.Count > 0 Then

                For Each item In loglists_file
                    Dim a_item As logLists = item

                    Dim spath_log As String = String.Format("{0}{1}", spath_log_location, a_item.get_value)
                    Dim spath_text As String = a_item.get_value.Replace(".xml", ".txt")
                    spath_text = String.Format("{0}{1}", spath_log_location, spath_text)

                    If File.Exists(spath_text) = True Then

                        Dim fileinfo As New FileInfo(spath_text)

                        Dim lstvi As New ListViewItem(a_item.get_id)
                        lstvi.SubItems.Add(database.string_bytes_to_filesize(fileinfo.Length))
                        ListView_logmanager.Items.Add(lstvi)

                    End If


                Next
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Only checked items are removed; each checked id is matched against loglists_file and both
    ''' its XML and its text file are deleted. The lists are rebuilt after the loop, so the ListView
    ''' being enumerated is not changed during it.
    ''' </summary>
    Private Sub ToolStripButton_manager_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_manager_delete.Click
        Try
            If ListView_logmanager.Items.Count > 0 Then
                Dim retval As DialogResult = MsgBox("sure to delete the logs?", MsgBoxStyle.YesNo)
                If retval = DialogResult.Yes Then

                    For Each item In ListView_logmanager.Items
                        Dim lstvi As ListViewItem = item
                        If lstvi.Checked = True Then
                            Dim temp_id As String = lstvi.SubItems(0).Text

                            ' The ArrayList is cast to logLists so the id can be compared; every
                            ' entry with that id is included.
                            Dim q = From logL In (From item01 As Object In
                                                    loglists_file Select CType(item01, logLists)) Where (logL.get_id = temp_id)
                                                    Select logL


                            For Each item02 In q


                                Dim spath_log As String = String.Format("{0}{1}", spath_log_location, item02.get_value)
                                Dim spath_text As String = item02.get_value.Replace(".xml", ".txt")
                                spath_text = String.Format("{0}{1}", spath_log_location, spath_text)


                                If File.Exists(spath_log) = True Then
                                    File.Delete(spath_log)
                                End If

                                If File.Exists(spath_text) = True Then
                                    File.Delete(spath_text)
                                End If

                            Next
                        End If
                    Next
                    reload_log_list()


                End If

            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' loglists_file and the combo are cleared first, because Load_log_list appends to both and
    ''' they must stay index-aligned.
    ''' </summary>
    Sub reload_log_list()
        loglists_file = New ArrayList
        ToolStripComboBox_log_db.Items.Clear()
        ListView_logmanager.Items.Clear()
        Load_log_list()
        load_log_into_list_manager()

    End Sub
#End Region

End Class
