' Shared helpers for a desktop application: switching the thread culture, reading app settings,
' running external tools and waiting for them, choosing writable profile and data folders,
' encoding and size formatting, and XML event logging plus isolated-storage persistence of
' DataSets. The event log is split across two files. create_log_default_file writes a small XML
' shell whose DTD declares an external entity pointing at a text file. create_log_append adds
' event_log fragments to that text file, and the read functions parse the shell with DTD
' processing so the entity pulls those fragments in. The shell must exist before either read
' function runs, since they open it with FileMode.Open.
Imports System.Text
Imports System.IO
Imports System.Globalization
Imports System.Management
Imports System.Threading
Imports System.Xml

Public Class database


    ''' <summary>
    ''' Chooses which system folder msiexec is started from in execute_process when the operating
    ''' system is 64-bit.
    ''' </summary>
    Enum isX86_X64
        _x86
        _x64
    End Enum

    ''' <summary>
    ''' Sets both the formatting culture and the UI culture, for the current thread only. An unknown
    ''' name makes the first CultureInfo constructor throw, the error is swallowed, and neither
    ''' culture changes.
    ''' </summary>
    Public Shared Sub CultureInfo_change_to(ByVal code_name As String)
        Try
            Thread.CurrentThread.CurrentCulture = New CultureInfo(code_name)
            Thread.CurrentThread.CurrentUICulture = New CultureInfo(code_name)
        Catch ex As Exception

        End Try
    End Sub

    Public Shared Function CultureInfo_get_name() As String
        ' The fallback is returned only if reading CurrentCulture.Name throws.
        Dim culture_name As String = "en_US"
        Try
            culture_name = CultureInfo.CurrentCulture.Name
        Catch ex As Exception

        End Try
        Return culture_name
    End Function

    ''' <summary>
    ''' A missing key yields Nothing, html_decode then throws on Trim, and the catch leaves the
    ''' empty string, so callers cannot tell a missing key from an empty one.
    ''' </summary>
    Public Shared Function get_configuration_value(ByVal key As String) As String
        Dim value As String = ""
        Try
            value = html_decode(System.Configuration.ConfigurationManager.AppSettings(key))
        Catch ex As Exception

        End Try
        Return value
    End Function


    Public Shared Function execute_process_pdfToText(ByVal pdf_file As String) As String
        ' The text file goes in the temp folder under the PDF's base name, so a PDF named
        ' report.pdf becomes report.txt there. Two PDFs with the same base name share one output
        ' file. The path is returned even when the conversion fails, so callers should check that
        ' the file exists.
        Dim _str_text As String = String.Format("{0}{1}.txt", IO.Path.GetTempPath, IO.Path.GetFileNameWithoutExtension(pdf_file))
        Try
            Dim startpath As String = String.Format("{0}\third_party\", Application.StartupPath)
            Dim psi As New ProcessStartInfo
            With psi
                .WorkingDirectory = startpath
                .FileName = "pdftotext.exe"
                ' Both paths are wrapped in quotes so that paths containing spaces stay single
                ' arguments. The working directory is the third_party folder under the startup
                ' path.
                .Arguments = """" & pdf_file & """" & " " & """" & _str_text & """"
            End With
            Dim proc As Process
            proc = Process.Start(psi)
            ' Blocks the calling thread until the conversion ends, so the returned path refers to
            ' a finished file.
            proc.WaitForExit()
            proc.Close()
            proc.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "convert pdf document to text document")
        End Try
        Return _str_text
    End Function

    ''' <summary>
    ''' msi_file is relative to the install folder under the startup path. On a 64-bit OS, _x86
    ''' starts msiexec from the SystemX86 folder and _x64 from the System folder. On a 32-bit OS,
    ''' both use the System folder.
    ''' </summary>
    Public Shared Sub execute_process(ByVal x86x64 As isX86_X64, ByVal msi_file As String)
        Try
            Dim msi_absolute_path As String = String.Format("{0}\install\{1}", Application.StartupPath, msi_file)
            Dim startpath As String = ""
            If Environment.Is64BitOperatingSystem _
            Then
                Select Case x86x64
                    Case isX86_X64._x86
                        startpath = String.Format("{0}\", Environment.GetFolderPath(Environment.SpecialFolder.SystemX86))
                    Case isX86_X64._x64
                        startpath = String.Format("{0}\", Environment.GetFolderPath(Environment.SpecialFolder.System))
                End Select
            Else
                startpath = String.Format("{0}\", Environment.GetFolderPath(Environment.SpecialFolder.System))
            End If

            Dim psi As New ProcessStartInfo
            With psi
                .WorkingDirectory = startpath
                .FileName = "msiexec.exe"
                ' Quotes are removed from the path before it is wrapped in quotes, so it stays one
                ' argument. For example, setup.msi gives ' /i "<startup>\install\setup.msi"'.
                .Arguments = String.Format(" {0} ""{1}""", "/i", msi_absolute_path.Replace("""", ""))
            End With
            Dim proc As Process
            proc = Process.Start(psi)
            proc.WaitForExit()
            proc.Close()
            proc.Dispose()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "msiexe.exe")
        End Try
    End Sub

    ''' <summary>
    ''' Only the major and minor numbers are used, so builds 2.3.1 and 2.3.9 share the same
    ''' versioned profile and data folders.
    ''' </summary>
    Public Shared Function get_application_version() As String
        Return String.Format("{0}.{1}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
    End Function

    ''' <summary>
    ''' Tries the startup folder's profiles directory first, then the roaming AppData folder, then
    ''' the local one. The last choice is returned without being tested. get_appdata_path already
    ''' ends in a backslash, which is why no separator is added before the folder name. The result
    ''' always ends with the version and a backslash, for example "&lt;startup&gt;\profiles\1.4\".
    ''' </summary>
    Public Shared Function get_profile_path() As String
        Dim base_path As String = String.Format("{0}\{1}\", Application.StartupPath, "profiles")
        If Not IsFileAccessPermissionGranted(Security.Permissions.FileIOPermissionAccess.AllAccess, base_path) Then
            base_path = String.Format("{0}{1}\", get_appdata_path(Environment.SpecialFolder.ApplicationData), "profiles")
            If Not IsFileAccessPermissionGranted(Security.Permissions.FileIOPermissionAccess.AllAccess, base_path) Then
                base_path = String.Format("{0}{1}\", get_appdata_path(Environment.SpecialFolder.LocalApplicationData), "profiles")
            End If
        End If
        Return String.Format("{0}{1}\", base_path, get_application_version())
    End Function
    ''' <summary>
    ''' Uses the same three-step fallback as get_profile_path, with a data folder instead of
    ''' profiles.
    ''' </summary>
    Public Shared Function get_data_path() As String
        Dim base_path As String = String.Format("{0}\{1}\", Application.StartupPath, "data")
        If Not IsFileAccessPermissionGranted(Security.Permissions.FileIOPermissionAccess.AllAccess, base_path) Then
            base_path = String.Format("{0}{1}\", get_appdata_path(Environment.SpecialFolder.ApplicationData), "data")
            If Not IsFileAccessPermissionGranted(Security.Permissions.FileIOPermissionAccess.AllAccess, base_path) Then
                base_path = String.Format("{0}{1}\", get_appdata_path(Environment.SpecialFolder.LocalApplicationData), "data")
            End If
        End If
        Return String.Format("{0}{1}\", base_path, get_application_version())
    End Function
    ''' <summary>
    ''' StartupPath has no trailing separator, so one is inserted. Surrounding spaces in filename
    ''' are trimmed.
    ''' </summary>
    Public Shared Function get_app_startup_path(ByVal filename As String) As String
        Return String.Format("{0}\{1}", Application.StartupPath, filename.Trim)
    End Function
    ''' <summary>
    ''' The result always ends in a backslash. With an empty folder_name it is &lt;special
    ''' folder&gt;\&lt;AssemblyName&gt;\. Passing Nothing as folder_name throws on Length.
    ''' </summary>
    Public Shared Function get_appdata_path(Optional ByVal SpecialFolder As Environment.SpecialFolder = Environment.SpecialFolder.ApplicationData,
                                            Optional ByVal folder_name As String = "") As String
        Dim path_ As String = ""
        If folder_name.Length > 0 Then
            path_ = String.Format("{0}\{1}\{2}\", Environment.GetFolderPath(SpecialFolder), My.Application.Info.AssemblyName, folder_name)
        Else
            path_ = String.Format("{0}\{1}\", Environment.GetFolderPath(SpecialFolder), My.Application.Info.AssemblyName)
        End If
        Return path_
    End Function
    Public Shared Function database_encryted() As Boolean
        Return False
    End Function
    ''' <summary>
    ''' Looks for a Visual Studio hosting-process file next to the executable, built from the
    ''' assembly Title rather than its file name.
    ''' </summary>
    Public Shared Function isDebugMode() As Boolean
        Dim vshost_path As String = String.Format("{0}\{1}{2}", Application.StartupPath, My.Application.Info.Title, ".vshost.exe")
        Dim is_debug As Boolean = False
        If IO.File.Exists(vshost_path) Then
            is_debug = True
        End If
        Return is_debug
    End Function

    ''' <summary>
    ''' Reads the column from the first row only and trims it. An empty table throws on Rows(0). The
    ''' table is disposed before returning, so the caller must not reuse it.
    ''' </summary>
    Public Shared Function get_datatable_value(ByVal dt As DataTable, ByVal key As String) As String
        Dim ret As String = ""
        ret = dt.Rows(0)(key).Trim
        dt.Dispose()
        Return ret
    End Function


    ''' <summary>
    ''' Returns True only if the permission demand passes and a directory and a probe file can both
    ''' be created. Any exception gives False. The directory is created as a side effect, so probing
    ''' the fallback folders can leave empty folders behind.
    ''' </summary>
    Public Shared Function IsFileAccessPermissionGranted(ByVal access As System.Security.Permissions.FileIOPermissionAccess, ByVal fullpath As String) As Boolean
        Try
            Dim FilePermObj As System.Security.CodeAccessPermission
            FilePermObj = New System.Security.Permissions.FileIOPermission(access, fullpath)
            FilePermObj.Demand()
            ' The demand passes in full trust whatever the folder's rights, so a file is written
            ' there and removed as it closes.
            IO.Directory.CreateDirectory(fullpath)
            ' The random name keeps concurrent probes from colliding. DeleteOnClose removes the
            ' file as soon as Close runs.
            IO.File.Create(IO.Path.Combine(fullpath, IO.Path.GetRandomFileName), 1, IO.FileOptions.DeleteOnClose).Close()
            Return True
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Strips the scheme from the authority part, leaving the host plus any user info and port. A
    ''' string the Uri constructor rejects, such as a relative path, comes back unchanged. An empty
    ''' result also falls back to the input.
    ''' </summary>
    Public Shared Function get_url_domain(ByVal url_source As String) As String
        Dim domain As String = url_source
        Try
            Dim uri As New Uri(url_source.Trim)
            Dim uri_DnsSafeHost As String = uri.GetLeftPart(UriPartial.Authority)
            Dim uri_scheme As String = uri.GetLeftPart(UriPartial.Scheme)
            domain = uri_DnsSafeHost.Replace(uri_scheme, "")
        Catch ex As Exception

        End Try
        If domain.Length <= 0 Then
            domain = url_source
        End If
        Return domain
    End Function

    ''' <summary>
    ''' Grouping follows the current culture, for example 1234567 becomes "1,234,567" in en-US. Zero
    ''' yields an empty string, because "#" does not force a digit.
    ''' </summary>
    Public Shared Function digit_style(ByVal input As Long) As String
        Return Format(input, "###,###,###")
    End Function

    ''' <summary>
    ''' Blank or whitespace-only input is returned as it is. Nothing throws on Trim. The four encode
    ''' and decode helpers below all share this rule.
    ''' </summary>
    Public Shared Function html_encode(ByVal input As String) As String
        If input.Trim.Length > 0 Then
            input = Web.HttpUtility.HtmlEncode(input)
        End If
        Return input
    End Function
    Public Shared Function html_decode(ByVal input As String) As String
        If input.Trim.Length > 0 Then
            input = Web.HttpUtility.HtmlDecode(input)
        End If
        Return input
    End Function
    Public Shared Function url_encode(ByVal input As String) As String
        If input.Trim.Length > 0 Then
            input = Web.HttpUtility.UrlEncode(input)
        End If
        Return input
    End Function
    Public Shared Function url_decode(ByVal input As String) As String
        If input.Trim.Length > 0 Then
            input = Web.HttpUtility.UrlDecode(input)
        End If
        Return input
    End Function

#Region "PERCENTAGES"
    ''' <summary>
    ''' Returns the share of whole that part does not cover, as the text of a whole number.
    ''' </summary>
    Public Shared Function get_percentage(ByVal part As Integer, ByVal whole As Integer) As String
        Dim ret As Integer = 100
        Try
            ' "/" gives a Double. If whole is 0 the result is Infinity or NaN, the conversion to
            ' Integer throws, and 100 is kept. Example: 25 and 200 give 87.5, which rounds to 88.
            ret = 100 - ((part / whole) * 100)
        Catch ex As Exception

        End Try
        Return ret
    End Function

    ''' <summary>
    ''' The local is an Integer, so a quotient beyond Integer range also throws, and 100 is
    ''' returned.
    ''' </summary>
    Public Shared Function get_percentage_speakstatus(ByVal part As Long, ByVal whole As Long) As Long
        Dim ret As Integer = 100
        Try
            ' Example: 3 and 4 give 75. If whole is 0 the conversion throws and 100 is returned.
            ret = (part / whole) * 100
        Catch ex As Exception

        End Try
        Return ret
    End Function
#End Region

    ''' <summary>
    ''' Matching is case-insensitive. A true flag gives even indexes (website 0, lan 2, socket 4)
    ''' and a false flag gives odd ones (1, 3, 5). An unknown type gives 0 in both cases.
    ''' </summary>
    Public Shared Function get_status_index(ByVal b As Boolean, ByVal types As String) As Integer
        Dim status_index As Integer = 0
        If b Then
            Select Case types.ToLower
                Case "website"
                    status_index = 0
                Case "lan"
                    status_index = 2
                Case "socket"
                    status_index = 4

            End Select
        Else
            Select Case types.ToLower
                Case "website"
                    status_index = 1
                Case "lan"
                    status_index = 3
                Case "socket"
                    status_index = 5
            End Select
        End If
        Return status_index
    End Function

    ''' <summary>
    ''' ASCII encodes each character as one byte, replacing non-ASCII characters with '?', so the
    ''' count equals the string length. It is returned as text.
    ''' </summary>
    Public Shared Function string_tobytes_size(ByVal texts As String) As String
        Return Encoding.ASCII.GetBytes(texts).Length
    End Function
    ''' <summary>
    ''' Thresholds are powers of 1024, and the decimal separator follows the current culture. For
    ''' example, 1536 characters gives "1.50 KB" and 500 gives "500 Bytes".
    ''' </summary>
    Public Shared Function string_tobytes_lenght(ByVal texts As String) As String
        Dim size_text As String = ""
        Dim byte_count As Integer = Encoding.ASCII.GetBytes(texts).Length
        If byte_count >= 1073741824 Then
            size_text = Format((byte_count / 1024 / 1024 / 1024), "#0.00") + " GB"
        ElseIf byte_count >= 1048576 Then
            size_text = Format((byte_count / 1024 / 1024), "#0.00") + " MB"
        ElseIf byte_count >= 1024 Then
            size_text = Format((byte_count / 1024), "#0.00") + " KB"
        ElseIf byte_count < 1024 Then
            size_text = Fix(byte_count) & " Bytes"
        End If
        Return size_text
    End Function
    ''' <summary>
    ''' Uses the same thresholds as string_tobytes_lenght, applied to a Long. For example, 5242880
    ''' gives "5.00 MB". Negative sizes fall into the Bytes branch.
    ''' </summary>
    Public Shared Function string_bytes_to_filesize(ByVal size As Long) As String
        Dim size_text As String = ""
        If size >= 1073741824 Then
            size_text = Format((size / 1024 / 1024 / 1024), "#0.00") + " GB"
        ElseIf size >= 1048576 Then
            size_text = Format((size / 1024 / 1024), "#0.00") + " MB"
        ElseIf size >= 1024 Then
            size_text = Format((size / 1024), "#0.00") + " KB"
        ElseIf size < 1024 Then
            size_text = Fix(size) & " Bytes"
        End If
        Return size_text
    End Function

    Sub New()

    End Sub

    ''' <summary>
    ''' Unlike the other members, this is an instance method. It loads newkey.xml from the startup
    ''' folder and finds each keys element whose key child equals use_password wrapped in double
    ''' quotes. It sets that element's status child to false, then saves the file back in place.
    ''' </summary>
    Public Sub edit_xml()
        Dim fileLoc As String = String.Format("{0}\{1}", Application.StartupPath, "newkey.xml")
        Dim xmlDocument As XElement = XElement.Load(fileLoc)
        Dim q = From port In xmlDocument.Descendants("keys")
                Where port.Element("key") = """" & "use_password" & """"
                Select port.Element("status")

        For Each element In q
            element.Value = "false"
            MsgBox(element.Value.ToString())
        Next
        xmlDocument.Save(fileLoc)
        xmlDocument = Nothing
    End Sub


    ''' <summary>
    ''' spath must end with a separator, because file names are appended to it directly. The shell's
    ''' body is only the &amp;events; reference, so the entries file supplies all content. An
    ''' existing shell is kept unless create_new is True, in which case it is overwritten.
    ''' </summary>
    Shared Sub create_log_default_file(ByVal spath As String, Optional ByVal file_name As String = "logfile.xml", Optional ByVal file_name_txt As String = "logfile_entries.txt", Optional ByVal create_new As Boolean = False)
        Dim _str_path As String = String.Format("{0}{1}", spath, file_name)
        Dim _str As New Text.StringBuilder
        With _str
            .AppendLine("<?xml version=""1.0""?>")
            .Append("<!DOCTYPE logfile [")
            .Append("<!ENTITY events ")
            .Append("SYSTEM " & """" & String.Format("{0}{1}", spath, file_name_txt) & """" & ">")
            .AppendLine("]>")
            .AppendLine("<logfile>")
            .AppendLine("&events;")
            .AppendLine("</logfile>")
        End With
        If Not File.Exists(_str_path) And create_new = False Then
            Dim nfile = New StreamWriter(_str_path, False)
            nfile.Write(_str.ToString())
            nfile.Flush()
            nfile.Close()
        End If
        If create_new Then
            Dim nfile = New StreamWriter(_str_path, False)
            nfile.Write(_str.ToString())
            nfile.Flush()
            nfile.Close()
        End If
    End Sub
    ''' <summary>
    ''' Turns blank text into the literal null so that every written element has content. The result
    ''' is trimmed.
    ''' </summary>
    Shared Function check_string(ByVal input As String) As String
        If input.Trim.Length <= 0 Then input = "null"
        Return input.Trim
    End Function
    ''' <summary>
    ''' Rotates the entries file once it grows past max_size megabytes, then appends one event_log
    ''' fragment built from the DataSet.
    ''' </summary>
    Shared Sub create_log_append(ByVal ds As DataSet, ByVal spath As String, Optional ByVal max_size As Integer = 100, Optional ByVal file_name As String = "logfile_entries.txt")

        Dim _str_path As String = String.Format("{0}{1}", spath, file_name)


        Try
            If File.Exists(_str_path) = True Then
                Dim fInfo As New FileInfo(_str_path)
                ' The default of 100 becomes 102400. The length is divided by 1000, so a
                ' 105,000,000-byte file gives 105000, which is above 102400 and triggers rotation.
                max_size = max_size * 1024 ' MB to KB

                Dim fSize As Long = fInfo.Length / 1000 'size in kb

                If fSize > max_size Then

                    ' The archive name comes from the current time with colons replaced, and its
                    ' day and month names follow the current culture. A new shell is written to
                    ' point at the archived text file, then the entries file is copied and deleted
                    ' so the next append starts a fresh one. Any rotation error is swallowed, for
                    ' example a copy whose target already exists because of two rotations in the
                    ' same second. The append still runs afterwards.
                    Dim archive_name As String = String.Format("{0}", Now.ToString("ddd, MMMM dd, yyyy, hh:mm:ss tt"))
                    archive_name = archive_name.Replace(":", "-")
                    Dim archive_txt As String = String.Format("{0}{1}", archive_name, ".txt")
                    Dim archive_xml As String = String.Format("{0}{1}", archive_name, ".xml")
                    Dim archive_txt_path As String = String.Format("{0}{1}{2}", spath, archive_name, ".txt")
                    create_log_default_file(spath, archive_xml, archive_txt, True)
                    IO.File.Copy(_str_path, archive_txt_path)
                    IO.File.Delete(_str_path)

                End If
            End If

        Catch ex As Exception

        End Try

        ' Flattens the DataSet's XML into one indented line per element. NewDataSet, ctrl_id and
        ' report elements are skipped, compared case-insensitively. Each element's text is read
        ' with ReadString and escaped, and blank text becomes null.
        Dim xmlData As String = ds.GetXml
        Dim xmlStringReader = New XmlTextReader(New StringReader(xmlData))
        xmlStringReader.WhitespaceHandling = WhitespaceHandling.None
        Dim _str As New Text.StringBuilder
        _str.AppendLine("<event_log>")
        While (xmlStringReader.Read())
            If xmlStringReader.NodeType = XmlNodeType.Element Then
                If xmlStringReader.Name.Trim.Length <> -1 Then
                    If xmlStringReader.Name.ToLower <> "newdataset" Then
                        If xmlStringReader.Name.ToLower <> "ctrl_id" Then
                            If xmlStringReader.Name.ToLower <> "report" Then
                                Dim _str_toWrite As String = String.Format("   <{0}>{1}</{0}>", check_string(xmlStringReader.Name), check_string(Security.SecurityElement.Escape(xmlStringReader.ReadString)))
                                _str.AppendLine(_str_toWrite)
                            End If
                        End If
                    End If
                End If
            End If
        End While
        xmlStringReader.Close()
        _str.AppendLine("</event_log>")

        ' Append mode creates the file if it is missing. Fragments accumulate without a root
        ' element, which is why they are read only through the shell's entity.
        Dim fileStream = New FileStream(_str_path, FileMode.Append, FileAccess.Write) 'using append we will came to a max_size'
        Dim streamWriter = New StreamWriter(fileStream)
        streamWriter.Write(_str.ToString)
        streamWriter.Flush()
        streamWriter.Close()
        streamWriter.Dispose()
        fileStream.Dispose()
        ' The DataSet passed in is disposed here, so callers must not use it after this call.
        ds.Dispose()
        xmlData = Nothing : xmlStringReader = Nothing : _str = Nothing

    End Sub
    ''' <summary>
    ''' DtdProcessing.Parse together with an XmlUrlResolver is what lets &amp;events; expand into
    ''' the entries file's contents. FileShare.ReadWrite lets the read proceed while the file is
    ''' open for appending. Here spath is joined with a backslash, whereas the writers concatenate
    ''' it directly. ReadXml then infers tables from the expanded event_log elements.
    ''' </summary>
    Shared Function create_log_read_to_dataset(ByVal spath As String, Optional ByVal file_name As String = "logfile.xml") As DataSet
        Dim ds As New DataSet
        Dim log_xml As String = ""
        Dim settings = New XmlReaderSettings()
        settings.ValidationType = ValidationType.None
        settings.DtdProcessing = DtdProcessing.Parse '<-- very important
        settings.CloseInput = True
        settings.XmlResolver = New XmlUrlResolver()
        Dim file_reader = New StreamReader(New FileStream(String.Format("{0}\{1}", spath, file_name),
                                                     FileMode.Open, FileAccess.Read, FileShare.ReadWrite), System.Text.Encoding.UTF8)

        Using reader = XmlReader.Create(file_reader, settings)
            Dim log_document As XDocument = XDocument.Load(reader)
            log_xml = log_document.ToString
        End Using
        file_reader.Close()
        ds.ReadXml(New StringReader(log_xml))


        Return ds
    End Function
    ''' <summary>
    ''' Appends a single event element with a fixed ip child, in UTF-16 and without an XML
    ''' declaration, to the file at spath.
    ''' </summary>
    Shared Sub create_log_append_xml(ByVal spath As String)
        Dim stream = New StreamWriter(spath, True, System.Text.Encoding.Unicode)
        Dim writer = New XmlTextWriter(stream)

        With writer
            .WriteStartElement("event")
            .WriteElementString("ip", "192.168.0.1")
            .WriteEndElement()
        End With

        writer.Flush()
        writer.Close()

    End Sub
    ''' <summary>
    ''' Parses the shell the same way as create_log_read_to_dataset but returns the expanded
    ''' document as indented text instead of a DataSet.
    ''' </summary>
    Shared Function create_log_read(ByVal spath As String, Optional ByVal file_name As String = "logfile.xml") As String
        Dim log_xml As String = ""
        Dim settings = New XmlReaderSettings()
        settings.ValidationType = ValidationType.None
        settings.DtdProcessing = DtdProcessing.Parse '<-- very important
        settings.CloseInput = True
        settings.XmlResolver = New XmlUrlResolver()
        Dim file_reader = New StreamReader(New FileStream(String.Format("{0}\{1}", spath, file_name),
                                                     FileMode.Open, FileAccess.Read, FileShare.ReadWrite), System.Text.Encoding.UTF8)

        Using reader = XmlReader.Create(file_reader, settings)
            Dim log_document As XDocument = XDocument.Load(reader)
            log_xml = log_document.ToString
        End Using
        file_reader.Close()

        Return log_xml
    End Function


    ''' <summary>
    ''' Uses the store scoped to the user and application domain. GetFileNames takes a search
    ''' pattern, so the exact comparison filters out wildcard matches.
    ''' </summary>
    Shared Function IsolatedStorageFile_exits(ByVal filename As String) As Boolean
        Dim ret As Boolean = False
        Dim isoStore As IsolatedStorage.IsolatedStorageFile = IsolatedStorage.IsolatedStorageFile.GetUserStoreForDomain()
        Dim FileNames() As String = isoStore.GetFileNames(filename)
        Dim s As String

        For Each s In FileNames
            If s = filename Then
                ret = True
            End If
        Next s
        isoStore.Close()
        Return ret
    End Function
    ''' <summary>
    ''' Returns an empty DataSet when no file with exactly that name exists in the store.
    ''' </summary>
    Shared Function IsolatedStorageFile_get(ByVal filename As String) As DataSet
        Dim ds As New DataSet
        Dim isoStore As IsolatedStorage.IsolatedStorageFile = IsolatedStorage.IsolatedStorageFile.GetUserStoreForDomain()
        Dim FileNames() As String = isoStore.GetFileNames(filename)
        Dim s As String
        For Each s In FileNames
            If s = filename Then
                Dim file_reader As New IO.StreamReader(New IsolatedStorage.IsolatedStorageFileStream(filename, FileMode.Open, isoStore))
                ds.ReadXml(file_reader)
                file_reader.Close()
            End If
        Next s

        isoStore.Close()

        Return ds
    End Function
    ''' <summary>
    ''' FileMode.Create replaces any existing file of the same name.
    ''' </summary>
    Shared Sub IsolatedStorageFile_write(ByVal filename As String, ByVal ds As DataSet)
        Dim isoStore As IsolatedStorage.IsolatedStorageFile = IsolatedStorage.IsolatedStorageFile.GetUserStoreForDomain()
        Dim txtWriter As New IO.StreamWriter(New IsolatedStorage.IsolatedStorageFileStream(filename, FileMode.Create, isoStore))
        ds.WriteXml(txtWriter)
        txtWriter.Close()
        isoStore.Close()
    End Sub

    ''' <summary>
    ''' An error from DeleteFile, such as for a missing file, is not caught here. Callers can check
    ''' IsolatedStorageFile_exits first.
    ''' </summary>
    Shared Sub IsolatedStorageFile_delete(ByVal filename As String)

        Dim isoStore As IsolatedStorage.IsolatedStorageFile = IsolatedStorage.IsolatedStorageFile.GetUserStoreForDomain()
        isoStore.DeleteFile(filename)
        isoStore.Close()

    End Sub

End Class
