' Looks up a geographic location for IPv4 addresses and opens map pages for them from a WinForms
' form. On load it reads system_settings.xml, creating it through a hidden system_settings form if
' it is absent, and takes two URL templates from its "geolocation" table. Addresses come either
' from a typed IP or from a combo box filled by resolving a host. The address is turned into a
' decimal code by ipv4toipv4code, and that code is searched line by line in a CSV next to the
' executable, giving one row in one of two list views. The map links fill the templates'
' placeholders from the typed IP, the combo selection or the first list row, then open the result
' with Process.Start; an XML-based lookup over ip4_city_lat_lng.xml also exists.
Imports System.Net
Imports System.Threading.Thread
Imports System.Xml
Imports System.Security
Imports System.Security.Cryptography
Imports System.Text

Public Class geolocation


    ''' <summary>
    ''' The order is required: load_default reads Rows(0) of the "geolocation" table, which only
    ''' exists after load_system_setting has filled the dataset.
    ''' </summary>
    Private Sub geolocation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        load_system_setting()
        load_default()
    End Sub

    ''' <summary>
    ''' Filled from system_settings.xml; it is expected to hold a "geolocation" table whose first
    ''' row has "external" and "internal" columns.
    ''' </summary>
    Private ds_system_settings As New DataSet()

    ''' <summary>
    ''' The external template is filled by replacing "&lt;ipaddress&gt;"; the internal one by
    ''' replacing "&lt;latitude&gt;", "&lt;longitude&gt;" and "&lt;text&gt;".
    ''' </summary>
    Private mapurl_external As String = ""
    Private mapurl_internal As String = ""

    Public Sub load_default()
        ' Only the first row is used; each value is trimmed before it is URL-decoded.
        mapurl_external = database.url_decode(ds_system_settings.Tables("geolocation").Rows(0)("external").Trim)
        mapurl_internal = database.url_decode(ds_system_settings.Tables("geolocation").Rows(0)("internal").Trim)
        ' The tooltips show the raw templates, placeholders included: map01 and map04 use the
        ' internal one, map02 and map03 the external one.
        ToolTip1.SetToolTip(LinkLabel_map01, mapurl_internal)
        ToolTip1.SetToolTip(LinkLabel_map02, mapurl_external)
        ToolTip1.SetToolTip(LinkLabel_map03, mapurl_external)
        ToolTip1.SetToolTip(LinkLabel_map04, mapurl_internal)
    End Sub
    Public Sub load_system_setting()
        ' No separator is added between the two parts, so get_data_path must return a path ending
        ' in one.
        If IO.File.Exists(String.Format("{0}{1}", database.get_data_path(), "system_settings.xml")) Then
            ds_system_settings.ReadXml(String.Format("{0}{1}", database.get_data_path(), "system_settings.xml"))
        Else
            ' The hidden form exists only so that create_system_settings can write the file; the
            ' same path is then read, and if the file was still not written, ReadXml throws out of
            ' the Load handler.
            Dim system_settings_frm As New system_settings
            system_settings_frm.Visible = False
            system_settings_frm.Show()
            system_settings_frm.create_system_settings()
            system_settings_frm.Close()
            ds_system_settings.ReadXml(String.Format("{0}{1}", database.get_data_path(), "system_settings.xml"))
        End If
    End Sub

    ''' <summary>
    ''' The five columns line up with the sub-items a lookup builds: the address, its decimal code,
    ''' then the three remaining CSV fields. The map links read indexes 3 and 4 as latitude and
    ''' longitude.
    ''' </summary>
    Public Sub load_listview_geo()
        With ListView_geo_data
            .Columns.Clear()
            .Columns.Add("ipv4", 100)
            .Columns.Add("ipv4 no.", 100)
            .Columns.Add("country name", 100)
            .Columns.Add("latitude", 100)
            .Columns.Add("longitude", 100)
            .Items.Clear()
        End With
    End Sub

    ''' <summary>
    ''' Same layout for the second view, which holds the result for the typed IP.
    ''' </summary>
    Public Sub load_listview_geo01()
        With ListView_geo_data01
            .Columns.Clear()
            .Columns.Add("ipv4", 100)
            .Columns.Add("ipv4 no.", 100)
            .Columns.Add("country name", 100)
            .Columns.Add("latitude", 100)
            .Columns.Add("longitude", 100)
            .Items.Clear()
        End With
    End Sub

    Private Sub TextBox_target_ip_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_target_ip.TextChanged
        TextBox_target_ip.Text = TextBox_target_ip.Text.Trim()
    End Sub

    Private Sub TextBox_target_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_target.TextChanged
        ' Whatever database.get_url_domain returns for the typed text replaces it on each change.
        TextBox_target.Text = database.get_url_domain(TextBox_target.Text)
    End Sub

    Private Sub LinkLabel_paste_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_paste.LinkClicked
        TextBox_target.Text = database.get_url_domain(My.Computer.Clipboard.GetText().Trim())
    End Sub

    Private Sub LinkLabel_copy_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_copy.LinkClicked
        Try
            ' If nothing is selected, SelectedItem is Nothing and ToString throws; the exception
            ' is swallowed and the clipboard is left as it was.
            If ComboBox_iplist.Items.Count <> -1 Then
                My.Computer.Clipboard.SetText(ComboBox_iplist.SelectedItem.ToString().Trim())
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub LinkLabel_pasteip_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_pasteip.LinkClicked
        TextBox_target_ip.Text = My.Computer.Clipboard.GetText().Trim()
    End Sub

    Private Sub ComboBox_iplist_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_iplist.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' getipaddress_fromhost is expected to return the addresses as one line-feed-separated string.
    ''' A trailing line feed yields an empty final entry in the combo box.
    ''' </summary>
    Private Sub LinkLabel_get_ipv4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_get_ipv4.LinkClicked
        Try
            Dim ip_list_from_host As String = GetIpAddress_details.getipaddress_fromhost(TextBox_target.Text)
            ' Entries are split on line feed, so a preceding carriage return stays in the entry.
            ' The copy and geodata handlers trim the selected item before use.
            Dim addresses() As String = ip_list_from_host.Split(Chr(10))
            With ComboBox_iplist
                .Items.Clear()
                For Each address As String In addresses
                    .Items.Add(address)
                Next
                If .Items.Count <> -1 Then
                    ' Split always returns at least one element, so index 0 exists. Geodata lookup
                    ' and map02 act on the first address until another is picked.
                    .SelectedIndex = 0
                End If
            End With
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Uses the typed IP, not the combo selection. Replace fills every "&lt;ipaddress&gt;" in the
    ''' template, and Process.Start hands the URL to the shell's default handler. Empty input does
    ''' nothing, and any failure is swallowed.
    ''' </summary>
    Private Sub LinkLabel_map03_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_map03.LinkClicked
        Try
            If TextBox_target_ip.Text.Trim.Length > 0 Then
                Dim ipaddress As String = TextBox_target_ip.Text.Trim
                Dim urlmaxmind As String = mapurl_external.Replace("<ipaddress>", ipaddress)
                Process.Start(urlmaxmind)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same as map03 but takes the trimmed combo selection; with no selection, ToString throws and
    ''' nothing is opened.
    ''' </summary>
    Private Sub LinkLabel_map02_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_map02.LinkClicked
        Try
            If ComboBox_iplist.Items.Count <> -1 Then
                Dim ipaddress As String = ComboBox_iplist.SelectedItem.ToString.Trim
                Dim urlmaxmind As String = mapurl_external.Replace("<ipaddress>", ipaddress)
                Process.Start(urlmaxmind)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Reads the first row of the second view. With an empty view, Items(0) throws and is
    ''' swallowed. For an address not found in the CSV, the placeholder text stored in cells 3 and 4
    ''' is substituted as it stands.
    ''' </summary>
    Private Sub LinkLabel_map04_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_map04.LinkClicked
        Try
            If ListView_geo_data01.Items.Count <> -1 Then
                Dim ipaddress As String = ListView_geo_data01.Items(0).SubItems(0).Text
                Dim lat As String = ListView_geo_data01.Items(0).SubItems(3).Text
                Dim lng As String = ListView_geo_data01.Items(0).SubItems(4).Text
                Dim urlinternal As String = mapurl_internal.Replace("<latitude>", lat).Replace("<longitude>", lng).Replace("<text>", ipaddress)
                Process.Start(urlinternal)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same as map04 but from the first view, which the combo-box lookup fills.
    ''' </summary>
    Private Sub LinkLabel_map01_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_map01.LinkClicked
        Try
            If ListView_geo_data.Items.Count <> -1 Then
                Dim ipaddress As String = ListView_geo_data.Items(0).SubItems(0).Text
                Dim lat As String = ListView_geo_data.Items(0).SubItems(3).Text
                Dim lng As String = ListView_geo_data.Items(0).SubItems(4).Text
                Dim urlinternal As String = mapurl_internal.Replace("<latitude>", lat).Replace("<longitude>", lng).Replace("<text>", ipaddress)
                Process.Start(urlinternal)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' CSV lookup for the typed IP; the result goes into the second view.
    ''' </summary>
    Private Sub LinkLabel_get_geodata01_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_get_geodata01.LinkClicked
        Try
            Dim file_to_process As String = String.Format("{0}\{1}", Application.StartupPath, "hip_ip4_city_lat_lng.csv")
            If Not IO.File.Exists(file_to_process) Then
                MsgBox("Sorry, internal database not found")
                Exit Sub
            End If

            If TextBox_target_ip.Text.Trim.Length > 0 Then
                ' Clearing first leaves the view holding only this lookup's row.
                load_listview_geo01()

                'ipnum = (first ipv4 * 16777216) + (second ipv4 * 65536) + (third ipv4 * 256) + (fourth ipv4 * 1)
                Dim ipv4 As String = TextBox_target_ip.Text.Trim()
                Dim ipv4code As String = ipv4toipv4code(ipv4)
                Dim item As New ListViewItem(ipv4)

                ' FileShare.ReadWrite lets the file be read while another process has it open for
                ' writing.
                Dim stream_process As New IO.StreamReader(New IO.FileStream(String.Format("{0}\{1}", Application.StartupPath, "hip_ip4_city_lat_lng.csv"), IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite))
                Dim linecount As Long = 0
                Dim found_data As Boolean = False
                Dim lineRead As String
                Dim split_line() As String

                Do While stream_process.Peek >= 0
                    lineRead = stream_process.ReadLine.Trim()
                    split_line = lineRead.Split(",")
                    ' Only the first line is checked: it must split into exactly four
                    ' comma-separated fields, or the lookup stops with a message. Later lines are
                    ' not checked.
                    If split_line.Length <> 4 And linecount = 0 Then
                        stream_process.Close()
                        MsgBox("Sorry, i guess the database is not suitable")
                        Exit Sub
                    End If

                    linecount = linecount + 1

                    ' The match is exact string equality on the first field, so the CSV needs a
                    ' row for this exact decimal code; ranges are not searched. The first match
                    ' ends the scan; without one, the whole file is read.
                    If split_line(0).Trim() = ipv4code Then
                        ' Cells after the address: the CSV's code field, then its three other
                        ' fields, filling columns 1 to 4.
                        item.SubItems.Add(split_line(0).Trim())
                        item.SubItems.Add(split_line(1).Trim())
                        item.SubItems.Add(split_line(2).Trim())
                        item.SubItems.Add(split_line(3).Trim())
                        found_data = True
                        Exit Do
                    End If

                Loop

                stream_process.Close()

                ' The code and three placeholders keep the row at five cells, so the map links can
                ' still index cells 3 and 4.
                If Not found_data Then
                    item.SubItems.Add(ipv4code)
                    item.SubItems.Add("unknow")
                    item.SubItems.Add("unknow")
                    item.SubItems.Add("unknow")
                End If

                ListView_geo_data01.Items.Add(item)

            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same CSV scan as the typed-IP lookup, but the address comes from the trimmed combo selection
    ''' and the row goes into the first view.
    ''' </summary>
    Private Sub LinkLabel_get_geodata_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_get_geodata.LinkClicked
        Try
            Dim file_to_process As String = String.Format("{0}\{1}", Application.StartupPath, "hip_ip4_city_lat_lng.csv")
            If Not IO.File.Exists(file_to_process) Then
                MsgBox("Sorry, internal database not found")
                Exit Sub
            End If

            If ComboBox_iplist.Items.Count <> -1 Then
                load_listview_geo()

                'ipnum = (first ipv4 * 16777216) + (second ipv4 * 65536) + (third ipv4 * 256) + (fourth ipv4 * 1)
                Dim ipv4 As String = ComboBox_iplist.SelectedItem.ToString.Trim
                Dim ipv4code As String = ipv4toipv4code(ipv4)
                Dim item As New ListViewItem(ipv4)

                Dim stream_process As New IO.StreamReader(New IO.FileStream(file_to_process, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite))
                Dim linecount As Long = 0
                Dim found_data As Boolean = False
                Dim lineRead As String
                Dim split_line() As String

                Do While stream_process.Peek >= 0
                    lineRead = stream_process.ReadLine.Trim()
                    split_line = lineRead.Split(",")
                    If split_line.Length <> 4 And linecount = 0 Then
                        stream_process.Close()
                        MsgBox("Sorry, i guess the database is not suitable")
                        Exit Sub
                    End If

                    linecount = linecount + 1

                    If split_line(0).Trim() = ipv4code Then
                        item.SubItems.Add(split_line(0).Trim())
                        item.SubItems.Add(split_line(1).Trim())
                        item.SubItems.Add(split_line(2).Trim())
                        item.SubItems.Add(split_line(3).Trim())
                        found_data = True
                        Exit Do
                    End If

                Loop

                stream_process.Close()

                If Not found_data Then
                    item.SubItems.Add(ipv4code)
                    item.SubItems.Add("unknow")
                    item.SubItems.Add("unknow")
                    item.SubItems.Add("unknow")
                End If

                ListView_geo_data.Items.Add(item)

            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Reads ip4_city_lat_lng.txt from the startup folder and collects, each prefixed with its
    ''' 1-based position and "=", the trimmed lines whose position lies between the two constants
    ''' inclusive.
    ''' </summary>
    Public Sub check_what_error()
        Dim process_linecount As New IO.StreamReader(New IO.FileStream(String.Format("{0}\{1}", Application.StartupPath, "ip4_city_lat_lng.txt"), IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite))
        Dim linecount As Long = 0
        Dim process_data As New Text.StringBuilder
        While process_linecount.Peek >= 0
            Dim lineread As String = ""
            lineread = process_linecount.ReadLine.Trim
            linecount = linecount + 1
            If linecount >= 11865828 Then
                process_data.AppendLine(CStr(linecount) & "=" & lineread)
            End If

            ' Reading stops at the upper position, so the rest of the file is never read.
            If linecount = 11865935 Then
                Exit While
            End If

        End While
        process_linecount.Close()
        ' All collected lines are shown together in one message box.
        MsgBox(process_data.ToString())

    End Sub

    ''' <summary>
    ''' XML-based lookup for the combo selection; the matching element's children become the row's
    ''' cells.
    ''' </summary>
    Public Sub load_geodata_from_xml()
        'ipnum = (first ipv4 * 16777216) + (second ipv4 * 65536) + (third ipv4 * 256) + (fourth ipv4 * 1)
        Dim ipv4 As String = ComboBox_iplist.SelectedItem.ToString().Trim()
        Dim ipv4code As String = ipv4toipv4code(ipv4)
        Dim item As New ListViewItem(ipv4)

        ' search_huge_xml reads the combo selection itself and computes the same code again.
        Dim x As System.Xml.Linq.XElement = search_huge_xml()
        If x IsNot Nothing Then
            ' Descendants come in document order, so the cells follow the order of the child
            ' elements in the file; children with any other name are skipped.
            For Each e As System.Xml.Linq.XElement In x.Descendants
                Dim name As String = e.Name.ToString()
                Dim value As String = e.Value.Trim()
                Select Case name.Trim()
                    Case "ipcode"
                        item.SubItems.Add(value)
                    Case "city"
                        item.SubItems.Add(value)
                    Case "lat"
                        item.SubItems.Add(value)
                    Case "lng"
                        item.SubItems.Add(value)
                End Select
            Next
            ' Unlike the CSV lookups, the view is not cleared first, so each call appends another
            ' row.
            ListView_geo_data.Items.Add(item)
        Else
            MsgBox("Sorry, no data found")
        End If


    End Sub

    ''' <summary>
    ''' Immutable pair of strings set only through the constructor and read through the two Friend
    ''' properties.
    ''' </summary>
    Public Structure geo_lat_lit
        Private id, value As String

        Public Sub New(ByVal name As String, ByVal _value As String)
            id = name
            value = _value
        End Sub

        Friend ReadOnly Property get_value As String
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
    ''' Streams the file with XmlReader instead of loading it whole. Returns the data element whose
    ''' ipcode matches, or Nothing when none matches or when any exception occurs (after showing
    ''' its message).
    ''' </summary>
    Public Function search_huge_xml() As System.Xml.Linq.XElement
        ' Stays Nothing unless a matching data element is read.
        Dim match As System.Xml.Linq.XElement = Nothing
        Dim ipv4 As String = ComboBox_iplist.SelectedItem.ToString().Trim()
        Dim ipv4code As String = ipv4toipv4code(ipv4)
        Dim item As New ListViewItem(ipv4)
        item.SubItems.Add(ipv4code)

        Dim settings As XmlReaderSettings = New XmlReaderSettings()
        settings.ValidationType = ValidationType.None
        ' Parse is needed because the default setting, Prohibit, throws on any DOCTYPE, which
        ' would block the entity declaration the resolver relies on.
        settings.DtdProcessing = DtdProcessing.Parse
        ' The resolver fetches the data file that the document's external entity names.
        settings.XmlResolver = New XmlUrlResolver()
        Dim sr As New IO.StreamReader(New IO.FileStream(String.Format("{0}\{1}", Application.StartupPath, "ip4_city_lat_lng.xml"), IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite))
        Try
            Using reader As XmlReader = XmlReader.Create(sr, settings)
                While (reader.Read())
                    ' Only start tags named "data", compared case-insensitively, are read as
                    ' candidates.
                    If (reader.NodeType = XmlNodeType.Element And reader.NodeType <> XmlNodeType.EndElement) _
                        AndAlso (reader.Name.Trim().Length <> -1) AndAlso (reader.Name.ToLower = "data") Then
                        ' XNode.ReadFrom consumes the whole element subtree and leaves the reader
                        ' positioned after it.
                        Dim data_element As Xml.Linq.XElement = TryCast(XNode.ReadFrom(reader), XElement)
                        ' The element's trimmed ipcode text must equal the computed decimal code
                        ' exactly.
                        If Not data_element Is Nothing AndAlso CStr(data_element.Element("ipcode")).Trim = ipv4code Then
                            match = data_element
                            Exit While
                        End If
                    End If
                End While
            End Using
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace)
        End Try
        ' XmlReader.Create does not close a passed TextReader by default, so the stream is closed
        ' here after the Using block.
        sr.Close()

        Return match

    End Function


    ''' <summary>
    ''' Converts a dotted IPv4 string to its decimal number as a string.
    ''' </summary>
    Public Function ipv4toipv4code(ByVal input As String) As String
        'ipnum = (first ipv4 * 16777216) + (second ipv4 * 65536) + (third ipv4 * 256) + (fourth ipv4 * 1)

        Dim ipnum As Long

        ' Needs at least four dot-separated parts, and any after the fourth are ignored. Fewer
        ' parts throw IndexOutOfRangeException, non-numeric parts throw InvalidCastException, and
        ' octet ranges are not checked.
        Dim octets() As String = input.Split(".")
        ipnum = (CDbl(octets(0)) * 16777216) + (CDbl(octets(1)) * 65536) + (CDbl(octets(2)) * 256) + (CDbl(octets(3)) * 1)

        Return CStr(ipnum)
    End Function

    ''' <summary>
    ''' Finds the data element in x whose ipcode matches the combo selection and adds its values as
    ''' one row to the first view.
    ''' </summary>
    Public Sub datatable_reprocess_table_with_filter_source(ByVal x As Xml.Linq.XElement)
        'ipnum = (first ipv4 * 16777216) + (second ipv4 * 65536) + (third ipv4 * 256) + (fourth ipv4 * 1)
        Dim ipv4 As String = ComboBox_iplist.SelectedItem.ToString().Trim()
        Dim ipv4code As String = ipv4toipv4code(ipv4)
        Dim item As New ListViewItem(ipv4)
        ' Cell 1 is preset to the computed code and later overwritten with the element's own
        ' ipcode text.
        item.SubItems.Add(ipv4code)

        ' The first matching data element fills the item created above, after its ipcode.
        Dim query = From c In x.Descendants("data") Where c.Element("ipcode") = ipv4code Select c

        For Each ele As Xml.Linq.XElement In query
            For Each childnode As Xml.Linq.XElement In ele.Descendants
                Dim name As String = childnode.Name.ToString()
                Dim value As String = childnode.Value.Trim()
                Select Case name.Trim()
                    Case "ipcode"
                        ' Overwrites rather than adds, so the element's ipcode stays in column 1
                        ' ahead of city, lat and lng.
                        item.SubItems(1).Text = value
                    Case "city"
                        item.SubItems.Add(value)
                    Case "lat"
                        item.SubItems.Add(value)
                    Case "lng"
                        item.SubItems.Add(value)
                End Select
            Next
            ListView_geo_data.Items.Add(item)
            ' Only the first match is used; if nothing matches, no row is added.
            Exit For
        Next

    End Sub

End Class
