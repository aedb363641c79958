Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Data
Imports System.Drawing
Imports System.Text
Imports System.Windows.Forms
Imports System
Imports System.Environment
Imports System.IO
Imports System.Diagnostics
Imports System.Web
Imports System.Xml
Imports System.Security.Permissions

Imports System.Threading

''' <summary>
''' Dialog that edits the program's system settings and saves them as one XML profile in the data
''' folder. The settings cover the event-log location and size, default email (SMTP) options and
''' recipients, proxy settings, and two geolocation text fields. On Load the combo boxes get their
''' choices and defaults first, and only then is an existing profile read back, because each
''' per-table loader looks its saved value up among those choices. OK validates and then writes
''' every table through create_system_settings, and a list view on the left picks which of four
''' panels fills the right-hand pane. The dialog can also rebuild a geolocation database from a
''' four-column CSV on a background thread, reporting to the UI through ShowProgress, and can back
''' up or restore that database's two files.
''' </summary>
Public Class system_settings

    ''' <summary>
    ''' Profile file name and full path; Load fills each only while it is still empty, giving
    ''' "system_settings.xml" inside database.get_data_path.
    ''' </summary>
    Dim get_profile_name As String = ""
    Dim get_profile_path As String = ""

    ''' <summary>
    ''' Current log folder, always ending in "log\"; set only through Log_folder and written out by
    ''' datatable_logevent.
    ''' </summary>
    Dim logfile_location As String = ""

#Region "load ui"

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Nothing is written and the dialog stays open when validation fails, so the user can
        ' correct the input and press OK again.
        If Me.validation_before_save_profile() = False Then
            Exit Sub
        End If

        Me.create_system_settings()

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Closes without saving; whatever was changed on screen is discarded.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub system_settings_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' List items and combo choices must exist before load_system_settings runs, since the
        ' loaders select combo entries with Items.IndexOf and the defaults set here are what a
        ' missing profile leaves in place.
        add_listviewitems()
        load_default_settings()

        If get_profile_name.Length <= 0 Then
            get_profile_name = String.Format("{0}{1}", "system_settings", ".xml")
        End If

        If get_profile_path.Length <= 0 Then
            get_profile_path = String.Format("{0}{1}", database.get_data_path, get_profile_name)
        End If

        '----------------------------------------------------------------------------------------------------
        'check folder exists
        If System.IO.Directory.Exists(database.get_data_path) = False Then
            System.IO.Directory.CreateDirectory(database.get_data_path)
        End If

        '----------------------------------------------------------------------------------------------------
        'check file exist 
        If System.IO.File.Exists(get_profile_path) = True Then
            ' Saved values overwrite the defaults set just above; with no profile file the
            ' defaults stay.
            Me.load_system_settings()
        End If

    End Sub

    ''' <summary>
    ''' return tmp string 'source' add line break,and @add, 
    ''' if need add line must be string.trim. if no use replace(vbenter,"")
    ''' </summary>
    ''' <param name="source"></param>
    ''' <param name="add"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function string_appendline(source As String, add As String) As String
        ' The separator is always inserted, even when source is empty, so ("", "x") gives vbCrLf &
        ' "x"; callers compare after Trim for that reason.
        Return String.Format("{0}{1}{2}", source, Constants.vbCrLf, add)
    End Function

    Function validation_before_save_profile() As Boolean
        Dim message As String = ""

        ' The log location label is the only field checked; each failed check appends one line,
        ' and all lines are shown together in a single message.
        If Me.Label_log_file_location.Text.Trim.Length <= 0 Then
            message = Me.string_appendline(message, "log event - location not set")
        End If

        If message.Trim.Length > 0 Then
            MsgBox(String.Format("Please solved all this : {0}{1}", vbCrLf, message.ToString()), MsgBoxStyle.Information, "Validation")
            Return False
        End If

        Return True
    End Function

#End Region

#Region "system setting"

    ''' <summary>
    ''' Normalises a folder to its "log\" subfolder and shows it in the label and tooltip. For
    ''' example "C:\data\" becomes "C:\data\log\", while "C:\data\log\" is kept as is. The input is
    ''' expected to end in a separator, because "C:\data" would give "C:\datalog\".
    ''' </summary>
    Function Log_folder(ByVal spath As String) As String
        If spath.EndsWith("log" & "\") = False Then
            logfile_location = String.Format("{0}{1}{2}", spath, "log", "\")
        Else
            logfile_location = String.Format("{0}", spath)
        End If

        Label_log_file_location.Text = logfile_location
        ToolTip1.SetToolTip(Label_log_file_location, logfile_location)

        Return logfile_location
    End Function

    Sub load_default_settings()

        'initial load value
        Call Log_folder(database.get_data_path)

        Dim i As Integer = 0
        ' Offers sizes 1 to 15; SelectedIndex 4 is the fifth entry, so the default is "5".
        For i = 1 To 15
            ComboBox_log_max_size.Items.Add(String.Format("{0:0}", i))
        Next
        ComboBox_log_max_size.SelectedIndex = 4

        ' Boolean combos hold "True" then "False", so index 0 means True;
        ' ComboBox_proxy_enable_SelectedIndexChanged relies on that order.
        ComboBox_sendemail.Items.Add(Boolean.TrueString)
        ComboBox_sendemail.Items.Add(Boolean.FalseString)
        ComboBox_sendemail.SelectedIndex = 0

        ComboBox_proxy_enable.Items.Add(Boolean.TrueString)
        ComboBox_proxy_enable.Items.Add(Boolean.FalseString)
        ComboBox_proxy_enable.SelectedIndex = 1

        ComboBox_proxy_bypassProxyOnLocal.Items.Add(Boolean.TrueString)
        ComboBox_proxy_bypassProxyOnLocal.Items.Add(Boolean.FalseString)
        ComboBox_proxy_bypassProxyOnLocal.SelectedIndex = 0
        '--------------------------------------------------------------------------------------------------------------

        'default show tab
        show_panel_dialog(0)

    End Sub

    Sub add_listviewitems()
        ' Each listbutton pairs a caption with the tab number that show_panel_dialog understands.
        Dim botton_list As New ArrayList
        Dim list_button As listbutton

        With botton_list
            .Add(New listbutton("Event Log", 0))
            .Add(New listbutton("Default - Email Options", 1))
            .Add(New listbutton("Default - Proxy Settings", 2))
            .Add(New listbutton("GeoLocation", 3))
        End With

        For ii As Integer = 0 To botton_list.Count - 1
            list_button = botton_list(ii)

            Dim item As New ListViewItem()

            With item
                ' Name carries the tab number as text and Text the caption; ListView_button_Click
                ' converts Name back to an integer.
                .Name = list_button.get_value
                .Text = list_button.get_id
                If ii = 0 Then
                    ' The first entry starts highlighted to match the panel that
                    ' load_default_settings shows.
                    .BackColor = Color.GhostWhite
                End If
            End With
            Me.ListView_button.Items.Add(item)

        Next

    End Sub

    Private Sub ListView_button_Click(sender As Object, e As EventArgs) Handles ListView_button.Click
        Dim selected_tabid As Integer = 0

        'reset backcolor
        For Each item As ListViewItem In Me.ListView_button.Items
            item.BackColor = Color.White
        Next

        'set backcolor and return value
        For Each item As ListViewItem In Me.ListView_button.SelectedItems
            ' Implicit conversion of the Name text, for example "2", to the tab number 2.
            selected_tabid = item.Name
            item.BackColor = Color.GhostWhite
            ' Deselecting lets a click on the same entry raise a fresh selection next time; if
            ' nothing was selected, tabid stays 0 and the event log panel is shown.
            item.Selected = False
        Next

        Me.show_panel_dialog(selected_tabid)
    End Sub

    ''' <summary>
    ''' Exactly one of the four panels is moved into SplitContainer_bg.Panel2 and the other three
    ''' are parked on the first page of TabControl1. An unknown tabid leaves every panel where it
    ''' is.
    ''' </summary>
    Sub show_panel_dialog(tabid As Integer)

        Select Case tabid
            Case 0 'event log
                Me.Panel1.Parent = Me.SplitContainer_bg.Panel2
                Me.Panel2.Parent = Me.TabControl1.TabPages(0)

                Me.Panel3.Parent = Me.TabControl1.TabPages(0)
                Me.Panel4.Parent = Me.TabControl1.TabPages(0)
            Case 1 'email
                Me.Panel1.Parent = Me.TabControl1.TabPages(0)
                Me.Panel2.Parent = Me.SplitContainer_bg.Panel2

                Me.Panel3.Parent = Me.TabControl1.TabPages(0)
                Me.Panel4.Parent = Me.TabControl1.TabPages(0)
            Case 2 'proxy
                Me.Panel1.Parent = Me.TabControl1.TabPages(0)
                Me.Panel2.Parent = Me.TabControl1.TabPages(0)

                Me.Panel3.Parent = Me.SplitContainer_bg.Panel2
                Me.Panel4.Parent = Me.TabControl1.TabPages(0)
            Case 3 'Geolocation
                Me.Panel1.Parent = Me.TabControl1.TabPages(0)
                Me.Panel2.Parent = Me.TabControl1.TabPages(0)
                Me.Panel3.Parent = Me.TabControl1.TabPages(0)

                Me.Panel4.Parent = Me.SplitContainer_bg.Panel2
        End Select

    End Sub

    Private Sub LinkLabel_browse_logfile_location_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel_browse_logfile_location.LinkClicked
        '-------------------------------------------------------------------------------------------------------------------------------------
        'open dialog

        Dim FolderBrowserDialog1 As New FolderBrowserDialog
        With FolderBrowserDialog1
            .ShowNewFolderButton = True
            .RootFolder = System.Environment.SpecialFolder.MyComputer
        End With

        If FolderBrowserDialog1.ShowDialog = DialogResult.OK Then
            Dim spath As String = FolderBrowserDialog1.SelectedPath
            ' Adds the trailing separator that Log_folder needs, but only after the permission
            ' check. A path that already ends in a separator, such as a drive root "D:\", goes
            ' straight to Log_folder without that check.
            If Not spath.EndsWith(IO.Path.DirectorySeparatorChar) Then

                If database.IsFileAccessPermissionGranted(FileIOPermissionAccess.AllAccess, spath) = True Then
                    spath = String.Format("{0}{1}", spath, IO.Path.DirectorySeparatorChar)
                Else
                    Dim msg As String = String.Format("{0}{1}{1}{2}", spath, vbCrLf, "You have no file accesss permission!")
                    MsgBox(msg, MsgBoxStyle.Exclamation)
                    Exit Sub
                End If

            End If

            ' Stores and displays the chosen folder plus "log\", for example "D:\logs\" becoming
            ' "D:\logs\log\".
            Me.Log_folder(String.Format("{0}", spath))

        End If

    End Sub


    ''' <summary>
    ''' Builds a one-row "smtp" table from the email panel; the table and column names become the
    ''' element names in the profile XML, so they must match datatable_smtp_load.
    ''' </summary>
    Function datatable_smtp() As DataTable
        Dim dt As DataTable = New DataTable("smtp")
        With dt
            .Columns.Add("send_email", Type.GetType("System.String"))
            .Columns.Add("email_content", Type.GetType("System.String"))
            .Columns.Add("smtp_hostname", Type.GetType("System.String"))
            .Columns.Add("smtp_hostname_port", Type.GetType("System.String"))
            .Columns.Add("smtp_origin_email", Type.GetType("System.String"))
            .Columns.Add("smtp_origin_email_password", Type.GetType("System.String"))
            .Columns.Add("smtp_origin_email_title", Type.GetType("System.String"))
        End With

        Dim newRow As DataRow
        newRow = dt.NewRow()

        ' SelectedItem is "True" or "False" from the combo, stored as text.
        newRow("send_email") = Me.ComboBox_sendemail.SelectedItem.ToString()
        newRow("email_content") = Me.TextBox_emailmessage.Text.Trim

        newRow("smtp_hostname") = Me.TextBox_smtphostname.Text.Trim
        newRow("smtp_hostname_port") = Me.TextBox_smtpport.Text.Trim

        newRow("smtp_origin_email") = Me.TextBox_smtp_origin_email.Text.Trim
        newRow("smtp_origin_email_password") = Me.TextBox_smtp_origin_email_password.Text.Trim
        newRow("smtp_origin_email_title") = Me.TextBox_smtp_email_title.Text.Trim

        dt.Rows.Add(newRow)

        Return dt
    End Function
    Sub datatable_smtp_load(dt As DataTable)
        ' IndexOf returns -1 when the saved text is not one of the choices, which leaves the combo
        ' with no selection.
        Me.ComboBox_sendemail.SelectedIndex = ComboBox_sendemail.Items.IndexOf(dt.Rows(0)("send_email").Trim)
        ' Values are late bound; ReadXml without a schema reads every column as a string, so .Trim
        ' applies to each field.
        Me.TextBox_emailmessage.Text = dt.Rows(0)("email_content").Trim

        Me.TextBox_smtphostname.Text = dt.Rows(0)("smtp_hostname").Trim
        Me.TextBox_smtpport.Text = dt.Rows(0)("smtp_hostname_port").Trim

        Me.TextBox_smtp_origin_email.Text = dt.Rows(0)("smtp_origin_email").Trim
        Me.TextBox_smtp_origin_email_password.Text = dt.Rows(0)("smtp_origin_email_password").Trim
        Me.TextBox_smtp_email_title.Text = dt.Rows(0)("smtp_origin_email_title").Trim

    End Sub

    Function datatable_smtp_recipient() As DataTable
        Dim dt As DataTable = New DataTable("smtp_recipient")
        With dt
            .Columns.Add("email", Type.GetType("System.String"))
        End With

        'Read string line by line and Store into array.
        Dim lines As String() = Me.TextBox_smtp_email_recipient.Text.Trim.Split(Constants.vbLf)

        'Iterate around array and store each line.
        Dim li As Integer = lines.Count()

        If li <> -1 Then
            For Each line As String In lines
                Dim newRow As DataRow
                newRow = dt.NewRow()
                newRow("email") = line.Trim
                dt.Rows.Add(newRow)
            Next

        Else
            Dim newRow As DataRow
            newRow = dt.NewRow()
            newRow("email") = ""
            dt.Rows.Add(newRow)
        End If

        Return dt
    End Function
    ''' <summary>
    ''' Rebuilds the recipient box with one address per line, each followed by a line break; any
    ''' error leaves the box unchanged.
    ''' </summary>
    Sub datatable_smtp_recipient_load(dt As DataTable)
        Try
            Dim email_recipient As New StringBuilder

            For i As Integer = 0 To dt.Rows.Count - 1

                email_recipient.AppendLine(dt.Rows(i)("email").ToString)

            Next

            Me.TextBox_smtp_email_recipient.Text = email_recipient.ToString

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Builds the one-row "proxy" table; every column is a string, so Boolean and integer values
    ''' are stored as their text.
    ''' </summary>
    Function datatable_proxy() As DataTable
        Dim dt As DataTable = New DataTable("proxy")

        With dt
            .Columns.Add("proxy_enable", Type.GetType("System.String"))
            .Columns.Add("proxy_config_user", Type.GetType("System.String"))

            .Columns.Add("username", Type.GetType("System.String"))
            .Columns.Add("password", Type.GetType("System.String"))
            .Columns.Add("port", Type.GetType("System.String"))
            .Columns.Add("domain", Type.GetType("System.String"))
            .Columns.Add("proxy_address", Type.GetType("System.String"))

            .Columns.Add("proxy_localbypass", Type.GetType("System.String"))

            .Columns.Add("proxy_method", Type.GetType("System.String"))
        End With

        Dim newRow As DataRow
        newRow = dt.NewRow()

        newRow("proxy_enable") = Me.ComboBox_proxy_enable.SelectedItem.ToString()
        ' Checked is stored as "True" or "False", which datatable_proxy_load converts back into a
        ' Boolean.
        newRow("proxy_config_user") = Me.RadioButton_proxy_user.Checked()

        newRow("username") = Me.TextBox_proxy_username.Text.Trim
        newRow("password") = Me.TextBox_proxy_password.Text.Trim
        newRow("port") = Me.TextBox_proxy_port_number.Text.Trim
        newRow("domain") = Me.TextBox_proxy_domain.Text.Trim
        newRow("proxy_address") = Me.TextBox_proxy_address.Text.Trim

        newRow("proxy_localbypass") = Me.ComboBox_proxy_bypassProxyOnLocal.SelectedItem.ToString()

        ' Defaults to "2" when no method button is checked; the checks run in order, so a later
        ' checked button wins.
        Dim proxy_method_value As String = 2
        If Me.RadioButton_proxy_method01.Checked Then proxy_method_value = 1
        If Me.RadioButton_proxy_method02.Checked Then proxy_method_value = 2
        If Me.RadioButton_proxy_method03.Checked Then proxy_method_value = 3
        If Me.RadioButton_proxy_method04.Checked Then proxy_method_value = 4

        newRow("proxy_method") = proxy_method_value

        dt.Rows.Add(newRow)

        Return dt
    End Function
    Sub datatable_proxy_load(dt As DataTable)
        Me.ComboBox_proxy_enable.SelectedIndex = ComboBox_proxy_enable.Items.IndexOf(dt.Rows(0)("proxy_enable").Trim)
        ' Converts the stored "True"/"False" text back to a Boolean for the radio button.
        Me.RadioButton_proxy_user.Checked = dt.Rows(0)("proxy_config_user").Trim

        Me.TextBox_proxy_username.Text = dt.Rows(0)("username").Trim
        Me.TextBox_proxy_password.Text = dt.Rows(0)("password").Trim

        Me.TextBox_proxy_port_number.Text = dt.Rows(0)("port").Trim
        Me.TextBox_proxy_domain.Text = dt.Rows(0)("domain").Trim
        Me.TextBox_proxy_address.Text = dt.Rows(0)("proxy_address").Trim

        Me.ComboBox_proxy_bypassProxyOnLocal.SelectedIndex = ComboBox_proxy_bypassProxyOnLocal.Items.IndexOf(dt.Rows(0)("proxy_localbypass").Trim)

        ' Only "1" to "4" select a button; any other stored value leaves the method buttons as
        ' they were.
        Select Case dt.Rows(0)("proxy_method").Trim
            Case "1"
                Me.RadioButton_proxy_method01.Checked = True
            Case "2"
                Me.RadioButton_proxy_method02.Checked = True
            Case "3"
                Me.RadioButton_proxy_method03.Checked = True
            Case "4"
                Me.RadioButton_proxy_method04.Checked = True
        End Select
    End Sub


    ''' <summary>
    ''' One-row "log_event" table holding the chosen maximum size and logfile_location as it was
    ''' last set by Log_folder.
    ''' </summary>
    Function datatable_logevent() As DataTable
        Dim dt As DataTable = New DataTable("log_event")
        With dt
            .Columns.Add("log_max_size", Type.GetType("System.String"))
            .Columns.Add("log_location", Type.GetType("System.String"))
        End With

        Dim newRow As DataRow
        newRow = dt.NewRow()

        newRow("log_max_size") = Me.ComboBox_log_max_size.SelectedItem.ToString()
        newRow("log_location") = logfile_location

        dt.Rows.Add(newRow)

        Return dt
    End Function
    Sub datatable_logevent_load(dt As DataTable)
        Me.ComboBox_log_max_size.SelectedIndex = ComboBox_log_max_size.Items.IndexOf(dt.Rows(0)("log_max_size").Trim)
        ' Passing the saved folder through Log_folder again keeps the label, tooltip and
        ' logfile_location in step; the value already ends in "log\", so it is kept unchanged.
        Me.Log_folder(dt.Rows(0)("log_location").Trim)

    End Sub

    Function datatable_geolocation() As DataTable
        Dim dt As DataTable = New DataTable("geolocation")
        With dt
            .Columns.Add("internal", Type.GetType("System.String"))
            .Columns.Add("external", Type.GetType("System.String"))
        End With

        Dim newRow As DataRow
        newRow = dt.NewRow()

        ' Both geolocation fields are stored through database.url_encode and restored with
        ' database.url_decode, so the two calls must stay paired.
        newRow("internal") = database.url_encode(Me.TextBox_ipmap_internal.Text.Trim)
        newRow("external") = database.url_encode(Me.TextBox_ipmap_external.Text.Trim)

        dt.Rows.Add(newRow)

        Return dt
    End Function
    Sub datatable_geolocation_load(dt As DataTable)
        Me.TextBox_ipmap_internal.Text = database.url_decode(dt.Rows(0)("internal").Trim)
        Me.TextBox_ipmap_external.Text = database.url_decode(dt.Rows(0)("external").Trim)

    End Sub

    ''' <summary>
    ''' Rebuilds the whole profile from the current controls and overwrites the file. WriteXml puts
    ''' each table's row under a "settings" root, in element form named after the table.
    ''' </summary>
    Function create_system_settings() As Boolean

        Dim result As Boolean = False

        'Create an instance of a dataset.
        Dim ds As New DataSet("settings")

        ds.Tables.Add(datatable_logevent)
        ds.Tables.Add(datatable_proxy)
        ds.Tables.Add(datatable_smtp)
        ds.Tables.Add(datatable_smtp_recipient)
        ds.Tables.Add(datatable_geolocation)

        ds.WriteXml(get_profile_path)

        Return result
    End Function

    ''' <summary>
    ''' Reads the profile without a schema and hands each table, looked up by name, to its loader.
    ''' Log settings are loaded first, then proxy, smtp, recipients and geolocation.
    ''' </summary>
    Function load_system_settings() As Boolean
        Dim result As Boolean = False

        Dim ds As New DataSet
        ds.ReadXml(get_profile_path)

        Me.datatable_logevent_load(ds.Tables("log_event"))
        Me.datatable_proxy_load(ds.Tables("proxy"))
        Me.datatable_smtp_load(ds.Tables("smtp"))
        Me.datatable_smtp_recipient_load(ds.Tables("smtp_recipient"))
        Me.datatable_geolocation_load(ds.Tables("geolocation"))

        Return result
    End Function

    ''' <summary>
    ''' get_id returns the caption and get_value the tab number given to New.
    ''' </summary>
    Structure listbutton
        Private id As String
        Private value As Integer

        Sub New(name As String, tab_value As Integer)
            id = name
            value = tab_value
        End Sub

        Friend ReadOnly Property get_value As Integer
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

    Private Sub RadioButton_proxy_user_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton_proxy_user.CheckedChanged
        ' The user-specific proxy group is editable only while that option is chosen.
        If Me.RadioButton_proxy_user.Checked = True Then
            Me.GroupBox_proxy_02.Enabled = True
        Else
            Me.GroupBox_proxy_02.Enabled = False
        End If

    End Sub

    Private Sub ComboBox_proxy_enable_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_proxy_enable.SelectedIndexChanged
        ' Index 0 is "True", so the proxy details group is enabled only when the proxy is switched
        ' on.
        If ComboBox_proxy_enable.SelectedIndex = 0 Then
            Me.GroupBox_proxy_00.Enabled = True
        Else
            Me.GroupBox_proxy_00.Enabled = False
        End If
    End Sub

#End Region

#Region "geo"

    ''' <summary>
    ''' Path of the CSV chosen in the dialog; written on the UI thread before the worker starts and
    ''' read by geo_process_csv.
    ''' </summary>
    Dim geo_db_source As String = ""

    Private Sub Button_update_geolocation_db_Click(sender As Object, e As EventArgs) Handles Button_update_geolocation_db.Click
        'browse filename
        Dim OpenFileDialog1 As New OpenFileDialog
        With OpenFileDialog1
            .Filter = "csv files (*.csv)|*.csv"
            .FilterIndex = 0
            .Multiselect = False
        End With

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            Dim result As System.Windows.Forms.DialogResult = MsgBox("Process update?", MsgBoxStyle.YesNo)
            If result = System.Windows.Forms.DialogResult.Yes Then

                ' The path goes through the field because a ThreadStart target takes no arguments.
                Me.geo_db_source = OpenFileDialog1.FileName

                'process
                Dim separateThread As New Threading.Thread(New Threading.ThreadStart(AddressOf geo_process_csv))
                ' A background thread does not keep the process alive if the application exits
                ' during an update.
                separateThread.IsBackground = True
                separateThread.Start()

            End If

        End If

    End Sub

    ''' <summary>
    ''' Progress value that cycles through 0 to 100 while the row count of the import stays unknown.
    ''' </summary>
    Dim ProgressBar_geo_value As Integer = 0
    Sub ProgressBar_geo_01_status()
        ' The bar shows the current value, and the counter then advances by one. After 100 is
        ' shown the counter resets to 0 and then becomes 1, so the sequence runs 0, 1, ..., 100,
        ' 1, 2, and so on.
        Me.ProgressBar_geo_01.Value = ProgressBar_geo_value

        If Me.ProgressBar_geo_01.Value = 100 Then
            ProgressBar_geo_value = 0
        End If

        ProgressBar_geo_value = ProgressBar_geo_value + 1
    End Sub

    ''' <summary>
    ''' Read by the worker loop on every row to choose its pause rule; the checkbox handler below
    ''' sets it on the UI thread.
    ''' </summary>
    Dim geo_highspeed_process As Boolean = False
    Private Sub CheckBox_geo_highspeed_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_geo_highspeed.CheckedChanged
        Select Case Me.CheckBox_geo_highspeed.Checked
            Case False
                geo_highspeed_process = False
            Case True
                geo_highspeed_process = True
        End Select

    End Sub

    ''' <summary>
    ''' Writes a small XML file whose DOCTYPE declares an external entity "events" pointing at the
    ''' data text file, with &amp;events; as the body of &lt;geo&gt;. A parser that resolves
    ''' external entities therefore splices every &lt;data&gt; block from the text file into
    ''' &lt;geo&gt;. The text file is named relative to the XML file, so both must sit in the same
    ''' folder.
    ''' </summary>
    Sub create_geo_xml_toc(output_xml As String, output_txt As String)

        Dim sb As New StringBuilder

        With sb

            .AppendLine("<?xml version=" & Chr(34) & "1.0" & Chr(34) & "?>")
            .Append("<!DOCTYPE logfile [")
            .Append("<!ENTITY events ")
            .Append("SYSTEM " & Chr(34) & output_txt & Chr(34) & ">")
            .AppendLine("]>")

            .AppendLine("<geo>")
            .AppendLine("&events;")
            .AppendLine("</geo>")

        End With

        Dim xml_writer As New IO.StreamWriter(output_xml, False)
        xml_writer.Write(sb.ToString)   'write to file
        xml_writer.Flush()              'write
        xml_writer.Close()

    End Sub

    ''' <summary>
    ''' Runs on the worker thread and touches controls only through ShowProgress and Invoke. It
    ''' converts each CSV row of ip code, city, latitude and longitude into a &lt;data&gt; block.
    ''' The blocks are appended in batches to the text file that the XML wrapper includes.
    ''' </summary>
    Sub geo_process_csv()
        '--------------------------------------------------------------------------------------------------
        Try
            Me.ShowProgress("geo", "start", "", "", "", "", "", "0")

            Dim csv As String = Me.geo_db_source
            Dim spath As String = database.get_app_startup_path("")
            Dim i As Integer = 0

            '---------------------------------------------------------------------------------------------------------
            'for data storage
            Dim return_format_folder As String = "ip4_city_lat_lng"
            Dim return_format_pre As String = "ip4_city_lat_lng"
            Dim return_format_xml As String = String.Format("{0}{1}{2}", spath, return_format_folder, ".xml")
            Dim return_format_txt As String = String.Format("{0}{1}{2}", spath, return_format_pre, ".txt")

            '---------------------------------------------------------------------------------------------------------
            'check the format on the first line before the old database is deleted
            If IO.File.ReadLines(csv).First.Trim.Split(Chr(44)).Length <> 4 Then
                Me.ShowProgress("geo", "done", "", "", "", "", "", "0")
                MsgBox("Sorry, i guess the database is not suitable")
                Exit Sub
            End If

            '---------------------------------------------------------------------------------------------------------
            'check file exist, if exists then delete
            If System.IO.File.Exists(return_format_xml) Then
                System.IO.File.Delete(return_format_xml)
            End If

            '---------------------------------------------------------------------------------------------------------
            'check file exist, if exists then delete
            If System.IO.File.Exists(return_format_txt) Then
                System.IO.File.Delete(return_format_txt)
            End If

            '---------------------------------------------------------------------------------------------------------
            'create the .xml file
            create_geo_xml_toc(return_format_xml, return_format_pre & ".txt")

            '---------------------------------------------------------------------------------------------------------
            Me.ShowProgress("geo", "process", return_format_folder, "", "", "", "", "0")

            Dim csv_reader As New IO.StreamReader(csv)
            Dim batch_rows As Integer = 0

            Dim loadcount As Long = 0

            Dim stb As New StringBuilder
            While csv_reader.Peek() >= 0

                Dim line As String = ""
                line = csv_reader.ReadLine().Trim

                Dim parts() As String = line.Split(Chr(44)) ' comma ,

                ' The first line was checked above; a short or blank row later on is passed over.
                If parts.Length <> 4 Then
                    Continue While
                End If

                Dim data_array As New ArrayList
                With data_array
                    .Add(New geo_lat_lit("ipcode", parts(0).Trim))
                    ' The city is URL-decoded before SecurityElement.Escape below turns characters
                    ' such as "<" and "&" into XML entities, keeping each block well formed.
                    .Add(New geo_lat_lit("city", HttpUtility.UrlDecode(parts(1).Trim)))
                    .Add(New geo_lat_lit("lat", parts(2).Trim))
                    .Add(New geo_lat_lit("lng", parts(3).Trim))
                End With

                stb.AppendLine("<data>")

                For Each itemObject As Object In data_array
                    'Convert it into the geo_lat_lit type
                    Dim item As geo_lat_lit = itemObject
                    Dim result As String = String.Format("   <{0}>{1}</{0}>", item.get_id, Security.SecurityElement.Escape(item.get_value))
                    stb.AppendLine(result)
                Next

                stb.AppendLine("</data>")

                loadcount = loadcount + 1

                batch_rows = batch_rows + 1

                ' Every 2000 rows the buffer is appended to the text file and cleared, which
                ' bounds memory for large CSVs; the Label_geo_status text then shows the running
                ' row count.
                If batch_rows >= 2000 Then
                    batch_rows = 0

                    'flush buffer to file
                    Dim batch_writer As New IO.StreamWriter(return_format_txt, True)
                    batch_writer.Write(stb.ToString)   'write to file
                    batch_writer.Flush()
                    batch_writer.Close()

                    stb.Remove(0, stb.Length)
                    stb = New StringBuilder

                    i = i + 1

                    Me.ShowProgress("geo", "process", ".." & loadcount, "", "", "", "", "0")
                End If

                ' In normal mode the loop sleeps 10 ms for each row while batch_rows is between
                ' 1701 and 1999, which is 299 pauses, or about 3 seconds, per 2000 rows. Because
                ' batch_rows is reset at 2000 just above, checking the high-speed box means the
                ' loop runs without these pauses.
                If geo_highspeed_process = False Then
                    If batch_rows > 1700 Then
                        Threading.Thread.Sleep(10)
                    End If
                Else
                    If batch_rows > 50000 Then
                        Threading.Thread.Sleep(2000)
                    End If
                End If

                'show processing dots
                Me.ShowProgress("geo", "process", "", "", "", "", "", "0")

            End While

            'flush the rest of the buffer to file
            Dim rest_writer As New IO.StreamWriter(return_format_txt, True)
            rest_writer.Write(stb.ToString)
            rest_writer.Close()

            csv_reader.Close()

            Me.ShowProgress("geo", "done", "", "", "", "", "", "0")
            ' MsgBox is shown from the worker thread, and only after it is dismissed is the dialog
            ' closed, through Invoke on the UI thread.
            MsgBox("geolocation database update success. this dialog will close after this message")
            Me.Invoke(New MethodInvoker(AddressOf Me.Close))

        Catch ex As Exception
            'a dialog closed during the update has no window left to report to
            If Me.IsHandleCreated Then
                Me.ShowProgress("geo", "done", "", "", "", "", "", "0")
                MsgBox(ex.Message)
            End If
        End Try

    End Sub

    Private Sub LinkLabel_geo_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel_geo.LinkClicked
        Try
            ' The label text is opened by the shell, for example in the default browser; any
            ' failure is ignored.
            Process.Start(LinkLabel_geo.Text)
        Catch ex As Exception
        End Try

    End Sub

    Private Sub Button_geo_backup_Click(sender As Object, e As EventArgs) Handles Button_geo_backup.Click
        Dim spath As String = database.get_app_startup_path("ip4_city_lat_lng.xml")
        Dim spath2 As String = database.get_app_startup_path("ip4_city_lat_lng.txt")

        Dim bcakup_xml As String = database.get_app_startup_path("backup\ip4_city_lat_lng.xml")
        Dim bcakup_txt As String = database.get_app_startup_path("backup\ip4_city_lat_lng.txt")

        ' The backup folder is created before the confirmation prompt, so it exists even when the
        ' user answers No.
        Dim back_folder As String = String.Format("{0}\{1}", Application.StartupPath, "backup")
        If System.IO.Directory.Exists(back_folder) = False Then
            System.IO.Directory.CreateDirectory(back_folder)
        End If

        Dim result As System.Windows.Forms.DialogResult = MsgBox("Backup the database? if still having trouble, reinstall the application.", MsgBoxStyle.YesNo)
        If result = System.Windows.Forms.DialogResult.Yes Then

            '-----------------------------------------------------------------------
            'backup

            If System.IO.File.Exists(spath) = True Then
                System.IO.File.Copy(spath, bcakup_xml, True)
            Else
                MsgBox("database not exist")
            End If

            If System.IO.File.Exists(spath2) = True Then
                System.IO.File.Copy(spath2, bcakup_txt, True)
            Else
                MsgBox("database not exist")
            End If

        End If

    End Sub

    ''' <summary>
    ''' Mirror of the backup handler: the files in the backup folder overwrite the live database
    ''' files in the startup folder.
    ''' </summary>
    Private Sub Button_geo_restore_Click(sender As Object, e As EventArgs) Handles Button_geo_restore.Click
        Dim spath As String = database.get_app_startup_path("backup\ip4_city_lat_lng.xml")
        Dim spath2 As String = database.get_app_startup_path("backup\ip4_city_lat_lng.txt")

        Dim back_xml As String = database.get_app_startup_path("ip4_city_lat_lng.xml")
        Dim back_txt As String = database.get_app_startup_path("ip4_city_lat_lng.txt")

        Dim back_folder As String = String.Format("{0}\{1}", Application.StartupPath, "backup")
        If System.IO.Directory.Exists(back_folder) = False Then
            System.IO.Directory.CreateDirectory(back_folder)
        End If

        Dim result As System.Windows.Forms.DialogResult = MsgBox("Restore the database? if still having trouble, reinstall the application.", MsgBoxStyle.YesNo)
        If result = System.Windows.Forms.DialogResult.Yes Then

            '-----------------------------------------------------------------------
            'restore

            If System.IO.File.Exists(spath) = True Then
                System.IO.File.Copy(spath, back_xml, True)
            Else
                MsgBox("database not exist")
            End If

            If System.IO.File.Exists(spath2) = True Then
                System.IO.File.Copy(spath2, back_txt, True)
            Else
                MsgBox("database not exist")
            End If

        End If

    End Sub

    ''' <summary>
    ''' Pairs an XML element name (get_id) with its text (get_value) for one field of a &lt;data&gt;
    ''' block.
    ''' </summary>
    Structure geo_lat_lit
        Private id As String
        Private value As String

        Sub New(name As String, _value As String)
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

#End Region

    ''' <summary>
    ''' Signature matches UpdateUI so BeginInvoke can call it with the sender and event arguments
    ''' array.
    ''' </summary>
    Private Delegate Sub MyProgressEventsHandler(ByVal sender As Object, ByVal e As MyProgressEvents)

    Sub ShowProgress(message01 As String, message02 As String, message03 As String, Optional ByVal message04 As String = "", Optional ByVal message05 As String = "", Optional ByVal message06 As String = "", Optional ByVal message07 As String = "", Optional ByVal message08 As String = "0")
        ' The first eight messages come from the caller and the remaining seven are always empty
        ' strings.
        Dim e As EventArgs = New MyProgressEvents(message01, message02, message03, message04, message05, message06, message07, message08, "", "", "", "", "", "", "")
        Dim args As Object() = {Me, e}

        ' BeginInvoke queues UpdateUI on the UI thread and returns at once, so the worker never
        ' waits for the screen to refresh.
        Me.BeginInvoke(New MyProgressEventsHandler(AddressOf UpdateUI), args)
    End Sub

    Private Sub UpdateUI(sender As Object, e As MyProgressEvents)
        ' message01 picks the feature and message02 the stage; only "geo" is handled, and other
        ' values do nothing.
        Select Case e.get_message01
            Case "geo"
                Select Case e.get_message02
                    Case "process"
                        Me.ProgressBar_geo_01_status()
                        If e.get_message03.Trim.Length > 0 Then
                            Me.Label_geo_status.Text = "process .." & e.get_message03
                        End If

                    Case "done"
                        Me.ProgressBar_geo_01.Visible = False
                        ' Re-enables the update button and the backup/restore group that "start"
                        ' disabled, whether the run succeeded or failed.
                        Me.Button_update_geolocation_db.Enabled = True
                        Me.GroupBox_geo_backup.Enabled = True
                        Me.Label_geo_status.Text = "done.."

                    Case "start"
                        Me.ProgressBar_geo_01.Visible = True
                        ' Disabling these controls stops a second import or a backup/restore from
                        ' starting while the files are being rewritten.
                        Me.Button_update_geolocation_db.Enabled = False
                        Me.GroupBox_geo_backup.Enabled = False

                End Select
        End Select
    End Sub
End Class
