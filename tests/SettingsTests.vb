''' <summary>The settings dialog and its geolocation database page.</summary>
Public Class SettingsTests

    <Fact>
    Public Sub OK_saves_the_settings_the_next_report_logs_there_and_new_profiles_take_the_defaults()
        FreshFolder()
        Directory.CreateDirectory(database.get_profile_path)
        MakeProfile("lan", "loopback", "127.0.0.1")
        Dim main As Form1 = StartMain()
        Dim elsewhere As String = Application.StartupPath & "\elsewhere\"
        ' The answer is queued before the menu click, so it is ready when the settings dialog
        ' appears. Its callback receives that dialog and fills the fields before OK.
        Answer("OK", Sub(f)
                         Dim settings As system_settings = f
                         Assert.Equal({"Event Log", "Default - Email Options", "Default - Proxy Settings", "GeoLocation"}, settings.ListView_button.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray)
                         ' The default log location is the "log" folder under the data path.
                         Assert.Equal(database.get_data_path & "log\", settings.Label_log_file_location.Text)
                         settings.Log_folder(elsewhere)
                         settings.TextBox_smtphostname.Text = "mail.example.test"
                         settings.TextBox_smtp_email_recipient.Text = "ops@example.test" & vbLf & "dev@example.test"
                         settings.ComboBox_proxy_enable.SelectedItem = "True"
                         settings.TextBox_proxy_address.Text = "http://proxy.example.test"
                     End Sub)
        main.SettingsToolStripMenuItem.PerformClick()
        Dim saved As New DataSet
        saved.ReadXml(database.get_data_path & "system_settings.xml")
        ' The chosen folder gets "log\" appended, giving elsewhere\log\.
        Assert.Equal(elsewhere & "log\", saved.Tables("log_event").Rows(0)("log_location"))
        Assert.Equal({"ops@example.test", "dev@example.test"}, saved.Tables("smtp_recipient").Rows.Cast(Of DataRow).Select(Function(r) r("email")).ToArray)
        ' The running loopback profile must write its next log entry into the new folder. WaitFor
        ' polls because that write happens later.
        Assert.True(WaitFor(Function() File.Exists(elsewhere & "log\logfile_entries.txt")))

        main.ToolStripMenuItem_newprofile.PerformClick()
        Dim editor As newprofile = OpenedEditor(main)
        ' A new profile's editor starts from the mail and proxy defaults just saved.
        Assert.Equal("mail.example.test", editor.TextBox_smtphostname.Text)
        Assert.Equal("True", editor.ComboBox_proxy_enable.SelectedItem)
        Assert.Equal("http://proxy.example.test", editor.TextBox_proxy_address.Text)
        CloseMain(main)
    End Sub

    <Fact>
    Public Sub OK_without_a_log_location_is_refused()
        FreshFolder()
        Dim settings As New system_settings
        settings.Show()
        ' Clearing the location label is enough for OK to refuse.
        settings.Label_log_file_location.Text = ""
        Answer("OK")
        settings.OK_Button.PerformClick()
        ' This refusal has a blank line after its heading. The dialog must stay open, and no
        ' settings file may be written.
        Assert.Equal({"Please solved all this : " & vbCrLf & vbCrLf & "log event - location not set"}, Asked.ToArray)
        Assert.True(settings.Visible)
        Assert.False(File.Exists(database.get_data_path & "system_settings.xml"))
        settings.Dispose()
    End Sub

    ''' <summary>
    ''' Builds the path of a file in the application's startup folder.
    ''' </summary>
    Private Function Beside(ByVal name As String) As String
        Return database.get_app_startup_path(name)
    End Function

    ''' <summary>
    ''' Writes the CSV to a temporary file, opens the geolocation page and queues that file for the
    ''' Open dialog. It also queues Yes for the confirmation before clicking update.
    ''' </summary>
    Private Function UpdateDatabase(ByVal csv_lines As String) As system_settings
        Dim csv As String = Path.Combine(Path.GetTempPath, "geo_update.csv")
        File.WriteAllText(csv, csv_lines)
        Dim settings As New system_settings
        settings.Show()
        settings.show_panel_dialog(3)
        PickFile("Open", csv)
        Answer("Yes")
        InvokeClick(settings, "Button_update_geolocation_db")
        Return settings
    End Function

    <Fact>
    Public Sub A_four_column_CSV_becomes_the_geolocation_database_with_progress()
        FreshFolder()
        ' Earlier database files are removed so that the result comes from this CSV alone.
        ' File.Delete does not throw when a file is missing.
        For Each f As String In {"ip4_city_lat_lng.xml", "ip4_city_lat_lng.txt"}
            File.Delete(Beside(f))
        Next
        ' A short row and the blank last line are passed over; a city may hold an ampersand.
        Dim settings As system_settings = UpdateDatabase("16777216,Brisbane,-27.4679,153.0281" & vbLf & "16777472,Fuzhou & Co,26.0614,119.3061" & vbLf & "short row" & vbLf & "16777216,Elsewhere,0,0" & vbLf & vbLf)
        Assert.True(WaitFor(Function() settings.Label_geo_status.Text = "done.."))
        Answer("OK")
        Assert.True(WaitFor(Function() Asked.Contains("geolocation database update success. this dialog will close after this message")))
        ' The reader is set to parse a DTD in the written file rather than reject one.
        Dim settings_reader As New Xml.XmlReaderSettings With {.DtdProcessing = Xml.DtdProcessing.Parse, .XmlResolver = New Xml.XmlUrlResolver}
        Dim db As XElement
        Using reader As Xml.XmlReader = Xml.XmlReader.Create(Beside("ip4_city_lat_lng.xml"), settings_reader)
            db = XElement.Load(reader)
        End Using
        ' Of the five LF-separated lines, the one-column row and the blank line are dropped. The
        ' three four-column rows remain in order, and the ampersand survives the XML round trip.
        Assert.Equal({"16777216|Brisbane|-27.4679|153.0281", "16777472|Fuzhou & Co|26.0614|119.3061", "16777216|Elsewhere|0|0"}, db.Elements("data").Select(Function(d) String.Join("|", d.Elements.Select(Function(e) e.Value))).ToArray)
        ' The dialog disposes itself once the success message is answered.
        Assert.True(WaitFor(Function() settings.IsDisposed))

        ' The geolocation window finds an address's first record in it.
        Dim window As New geolocation
        window.Show()
        window.ComboBox_iplist.Items.Add("1.0.0.0")
        window.ComboBox_iplist.SelectedIndex = 0
        ' The search returns the first matching record, so Brisbane wins over Elsewhere.
        Assert.Equal("Brisbane", CStr(window.search_huge_xml().Element("city")))
        window.load_listview_geo()
        window.datatable_reprocess_table_with_filter_source(db)
        ' The single list row holds the address, the matched start number, the city, the latitude
        ' and the longitude.
        Assert.Equal({"1.0.0.0", "16777216", "Brisbane", "-27.4679", "153.0281"}, window.ListView_geo_data.Items.Cast(Of ListViewItem).Single.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text).ToArray)
        window.Dispose()
    End Sub

    <Fact>
    Public Sub A_CSV_that_is_not_four_columns_is_refused_and_the_database_kept()
        FreshFolder()
        ' Marker contents show whether the update overwrote either file.
        File.WriteAllText(Beside("ip4_city_lat_lng.xml"), "xml")
        File.WriteAllText(Beside("ip4_city_lat_lng.txt"), "txt")
        ' Three columns are refused, and both marker files must keep their text.
        Dim settings As system_settings = UpdateDatabase("16777216,Brisbane,-27.4679" & vbLf)
        Answer("OK")
        Assert.True(WaitFor(Function() Asked.Contains("Sorry, i guess the database is not suitable")))
        Assert.Equal("xml", File.ReadAllText(Beside("ip4_city_lat_lng.xml")))
        Assert.Equal("txt", File.ReadAllText(Beside("ip4_city_lat_lng.txt")))
        settings.Dispose()
    End Sub

    <Fact>
    Public Sub Backup_and_restore_copy_the_database_to_and_from_backup()
        FreshFolder()
        ' Marker contents make the copies to and from the backup folder checkable.
        File.WriteAllText(Beside("ip4_city_lat_lng.xml"), "xml")
        File.WriteAllText(Beside("ip4_city_lat_lng.txt"), "txt")
        Dim settings As New system_settings
        settings.Show()
        settings.show_panel_dialog(3)
        Answer("Yes")
        InvokeClick(settings, "Button_geo_backup")
        Assert.Equal("txt", File.ReadAllText(Beside("backup\ip4_city_lat_lng.txt")))
        ' The XML file is corrupted and the text file deleted, so restore must bring back both.
        File.WriteAllText(Beside("ip4_city_lat_lng.xml"), "broken")
        File.Delete(Beside("ip4_city_lat_lng.txt"))
        Answer("Yes")
        InvokeClick(settings, "Button_geo_restore")
        Assert.Equal("xml", File.ReadAllText(Beside("ip4_city_lat_lng.xml")))
        Assert.Equal("txt", File.ReadAllText(Beside("ip4_city_lat_lng.txt")))
        settings.Dispose()
    End Sub
End Class
