''' <summary>The event viewer pages, filters and exports the logs, and its manager deletes them.</summary>
Public Class EventViewerTests
    ''' <summary>
    ''' Archived logs are named by a date with hyphens where the time's colons would be; the viewer
    ''' lists them with colons, which is why the tests compare against archive.Replace("-", ":").
    ''' </summary>
    Private Const archive As String = "Mon, December 14, 2026, 10-00-00 AM"
    ''' <summary>
    ''' Entry i of WriteLogs is stamped i minutes after this time, so the date filters pick entries
    ''' by minute.
    ''' </summary>
    Private ReadOnly first_entry As New DateTime(2026, 12, 15, 8, 0, 0)

    Private Function LogFolder() As String
        Return database.get_data_path & "log\"
    End Function

    ''' <summary>
    ''' 300 reports, as ctrl_type1 makes them, logged by create_log_append: sources a and b in
    ''' turn, a minute apart, every tenth one red; and an archived log of three.
    ''' </summary>
    Private Sub WriteLogs()
        Directory.CreateDirectory(LogFolder)
        database.create_log_default_file(LogFolder, "logfile.xml", "logfile_entries.txt", False)
        database.create_log_default_file(LogFolder, archive & ".xml", archive & ".txt", True)
        ' Runs 303 times: i from 0 to 299 goes to the current entries file and 300 to 302 to the
        ' archived one, so the current log holds exactly 300 entries.
        For i As Integer = 0 To 302
            Dim report As New DataSet
            Dim table As DataTable = report.Tables.Add("report")
            For Each column As String In {"ctrl_id", "monitoring_type", "profile_name", "source", "datetime", "status_code", "event", "message"}
                table.Columns.Add(column)
            Next
            table.Rows.Add("1", "website", "p", If(i Mod 2 = 0, "http://a", "http://b"), first_entry.AddMinutes(i).ToString("yyyy/MM/dd hh:mm:ss tt"), If(i Mod 10 = 0, "red", "normal"), "WebRequest", "entry " & i)
            database.create_log_append(report, LogFolder, 5, If(i < 300, "logfile_entries.txt", archive & ".txt"))
        Next
    End Sub

    Private Function OpenViewer() As event_viewer
        Dim viewer As New event_viewer
        viewer.Show()
        viewer.ToolStripComboBox_log_db.SelectedItem = "current"
        Return viewer
    End Function

    Private Function Shown(ByVal viewer As event_viewer) As List(Of ListViewItem)
        Return viewer.ListView_Log_page.Items.Cast(Of ListViewItem).ToList
    End Function

    Private Function Column(ByVal viewer As event_viewer, ByVal name As String) As Integer
        ' Looks the column up by header text so the tests don't depend on column order; First
        ' throws when no header has that text.
        Return viewer.ListView_Log_page.Columns.Cast(Of ColumnHeader).First(Function(c) c.Text = name).Index
    End Function

    <Fact>
    Public Sub Load_shows_the_current_log_in_coloured_pages()
        FreshFolder()
        WriteLogs()
        Dim main As Form1 = StartMain()
        main.EventViewerToolStripMenuItem.PerformClick()
        Dim viewer As event_viewer = Application.OpenForms.OfType(Of event_viewer).Single
        Assert.Equal({"current", archive.Replace("-", ":")}, viewer.ToolStripComboBox_log_db.Items.Cast(Of String).OrderBy(Function(s) s.Length).ToArray)
        viewer.ToolStripComboBox_log_db.SelectedItem = "current"
        viewer.ToolStripButton_load_log.PerformClick()
        ' Only the current log's 300 entries are counted; the archive's three are not.
        Assert.Equal("300", viewer.ToolStripLabel_log_total_rows.Text)
        Dim message As Integer = Column(viewer, "message")
        Dim page0 = Shown(viewer)
        Assert.Equal("entry 299", page0.Last.SubItems(message).Text)
        ' The page size is left open; the check only asks that the log spans more than one page.
        Assert.InRange(page0.Count, 2, 299)
        ' Entry 290 is red (290 Mod 10 = 0) and shows LightPink; entry 291 is normal and shows
        ' White.
        Assert.Equal(Color.LightPink, page0.Single(Function(i) i.SubItems(message).Text = "entry 290").BackColor)
        Assert.Equal(Color.White, page0.Single(Function(i) i.SubItems(message).Text = "entry 291").BackColor)
        viewer.ToolStripButton_page_next.PerformClick()
        ' With n rows on the first page, which ends with the newest entry, the next page ends at
        ' entry 299 - n; for n = 100 that is entry 199.
        Assert.Equal(String.Format("entry {0}", 299 - page0.Count), Shown(viewer).Last.SubItems(message).Text)
        viewer.ToolStripButton_page_before.PerformClick()
        Assert.Equal("entry 299", Shown(viewer).Last.SubItems(message).Text)
        viewer.ToolStripButton_page_last.PerformClick()
        Assert.Equal("entry 0", Shown(viewer).First.SubItems(message).Text)
        viewer.ToolStripButton_page_first.PerformClick()
        Assert.Equal("entry 299", Shown(viewer).Last.SubItems(message).Text)
        viewer.Dispose()
        CloseMain(main)
    End Sub

    Private Function Loaded(ByVal viewer As event_viewer) As String()
        viewer.ToolStripButton_load_log.PerformClick()
        Dim message As Integer = Column(viewer, "message")
        Dim found As New List(Of String)
        viewer.ToolStripButton_page_last.PerformClick()
        Do
            found.AddRange(Shown(viewer).Select(Function(i) i.SubItems(message).Text))
            ' Stops once a page shows the row whose first-column text is the last row index
            ' formatted by digit_style; otherwise steps one page back.
            If Shown(viewer).Any(Function(i) i.Text = database.digit_style(LastRow(viewer))) Then Exit Do
            viewer.ToolStripButton_page_before.PerformClick()
        Loop
        ' Sorts by the number after "entry ", so "entry 10" comes after "entry 2" rather than
        ' before it as text would.
        Return found.OrderBy(Function(s) CInt(s.Split(" "c)(1))).ToArray
    End Function

    ''' <summary>
    ''' An empty label, as after a load that matched nothing, is read as zero rows, giving -1.
    ''' </summary>
    Private Function LastRow(ByVal viewer As event_viewer) As Integer
        ' The label shows the row count; the last row's index is one less.
        Return CInt(If(viewer.ToolStripLabel_log_total_rows.Text = "", "0", viewer.ToolStripLabel_log_total_rows.Text)) - 1
    End Function

    <Fact>
    Public Sub Filters_narrow_by_source_by_dates_and_by_colour()
        FreshFolder()
        WriteLogs()
        Dim viewer As event_viewer = OpenViewer()
        viewer.ToolStripButton_load_log.PerformClick()

        viewer.RadioButton_filter_01.Checked = True
        viewer.ComboBox_filter_selected_object.SelectedItem = "http://b"
        Dim by_source As String() = Loaded(viewer)
        Assert.Equal(150, by_source.Length)
        Assert.Equal("entry 1", by_source.First)

        viewer.RadioButton_filter_02.Checked = True
        viewer.ComboBox_filter_selected_object_01.SelectedItem = "http://a"
        viewer.DateTimePicker_filter_01.Value = first_entry.AddMinutes(10)
        viewer.DateTimePicker_filter_02.Value = first_entry.AddMinutes(20)
        Assert.Equal({"entry 10", "entry 12", "entry 14", "entry 16", "entry 18", "entry 20"}, Loaded(viewer))

        viewer.RadioButton_filter_03.Checked = True
        viewer.ComboBox_filter_selected_object_02.SelectedItem = "http://a"
        viewer.ComboBox_filter_selected_color_01.SelectedItem = "red"
        viewer.DateTimePicker_filter_03.Value = first_entry.AddMinutes(10)
        viewer.DateTimePicker_filter_04.Value = first_entry.AddMinutes(40)
        Assert.Equal({"entry 10", "entry 20", "entry 30", "entry 40"}, Loaded(viewer))
        viewer.Dispose()
    End Sub

    <Fact>
    Public Sub Export_writes_the_view_as_xml_htm_or_txt()
        FreshFolder()
        WriteLogs()
        Dim viewer As event_viewer = OpenViewer()
        viewer.ToolStripButton_load_log.PerformClick()
        viewer.RadioButton_filter_03.Checked = True
        viewer.ComboBox_filter_selected_object_02.SelectedItem = "http://a"
        viewer.ComboBox_filter_selected_color_01.SelectedItem = "red"
        viewer.DateTimePicker_filter_03.Value = first_entry
        viewer.DateTimePicker_filter_04.Value = first_entry.AddMinutes(20)
        viewer.ToolStripButton_load_log.PerformClick()
        Dim exported As New Dictionary(Of String, String)
        For Each extension As String In {".xml", ".htm", ".txt"}
            Dim target As String = Path.Combine(Path.GetTempPath, "view_" & Guid.NewGuid.ToString("N") & extension)
            PickFile("Save", target)
            viewer.ToolStripButton_export.PerformClick()
            exported(extension) = File.ReadAllText(target)
        Next
        Dim xml As XElement = XElement.Parse(exported(".xml"))
        Assert.Equal({"entry 0", "entry 10", "entry 20"}, xml.Elements("event_log").Select(Function(e) e.Element("message").Value).ToArray)
        Assert.Contains("<td>source</td>", exported(".htm"))
        Assert.Contains("<td>entry 20</td>", exported(".htm"))
        Dim lines As String() = exported(".txt").Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
        ' The text export is a header line of pipe-ended column names, without ctrl_id, then one
        ' line per row, so three rows give four lines and lines(2) is entry 10.
        Assert.Equal("monitoring_type|profile_name|source|datetime|status_code|event|message|", lines(0))
        Assert.Equal(4, lines.Length)
        Assert.EndsWith("|red|WebRequest|entry 10|", lines(2))

        ' An empty view exported to .txt writes nothing and throws nothing.
        viewer.DateTimePicker_filter_04.Value = first_entry.AddMinutes(-1)
        ' An end bound one minute before the first entry matches no rows, which leaves the
        ' row-count label empty.
        viewer.ToolStripButton_load_log.PerformClick()
        Assert.Equal("", viewer.ToolStripLabel_log_total_rows.Text)
        Dim empty_view As String = Path.Combine(Path.GetTempPath, "view_" & Guid.NewGuid.ToString("N") & ".txt")
        PickFile("Save", empty_view)
        viewer.ToolStripButton_export.PerformClick()
        Assert.False(File.Exists(empty_view))
        Assert.True(viewer.Visible)
        viewer.Dispose()
    End Sub

    <Fact>
    Public Sub Log_manager_lists_the_logs_with_sizes_and_deletes_the_checked_ones()
        FreshFolder()
        WriteLogs()
        Dim viewer As event_viewer = OpenViewer()
        viewer.show_panel_dialog(2)
        Dim listed = viewer.ListView_logmanager.Items.Cast(Of ListViewItem).ToList
        ' A log is listed when a .txt of its own name stands beside it; the current one's entries
        ' file is logfile_entries.txt, so only the archived log is listed.
        Dim archived As ListViewItem = listed.Single
        Assert.Equal(archive.Replace("-", ":"), archived.Text)
        ' The size column is the archive .txt's byte length formatted by string_bytes_to_filesize.
        Assert.Equal(database.string_bytes_to_filesize(New FileInfo(LogFolder() & archive & ".txt").Length), archived.SubItems(1).Text)
        archived.Checked = True
        ' The delete asks for confirmation in a modal box, so Yes is queued before the click.
        Answer("Yes")
        viewer.ToolStripButton_manager_delete.PerformClick()
        ' Deleting removes the checked log's .txt and .xml, keeps the current entries file, and
        ' drops the log from the manager list and the log combo.
        Assert.False(File.Exists(LogFolder() & archive & ".txt"))
        Assert.False(File.Exists(LogFolder() & archive & ".xml"))
        Assert.True(File.Exists(LogFolder() & "logfile_entries.txt"))
        Assert.Empty(viewer.ListView_logmanager.Items)
        Assert.Equal({"current"}, viewer.ToolStripComboBox_log_db.Items.Cast(Of String).ToArray)
        viewer.Dispose()
    End Sub
End Class
