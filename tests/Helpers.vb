Imports System.Threading

''' <summary>
''' Drives the program's windows from a test: pumps the message loop, answers the modal dialogs the
''' program opens, and makes profiles through the program's own editor.
''' </summary>
Public Module Helpers
    ''' <summary>The texts of the message boxes answered so far.</summary>
    Public ReadOnly Asked As New List(Of String)
    Private ReadOnly pending As New List(Of Windows.Forms.Timer)

    Public Sub Pump(ByVal ms As Integer)
        WaitFor(Function() False, ms)
    End Sub

    Public Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal ms As Integer = 15000) As Boolean
        Dim until As DateTime = DateTime.Now.AddMilliseconds(ms)
        Do
            Application.DoEvents()
            If condition() Then Return True
            Thread.Sleep(5)
        Loop While DateTime.Now < until
        Return False
    End Function

    Private Function FindButton(ByVal parent As Control, ByVal text As String) As Button
        For Each c As Control In parent.Controls
            If TypeOf c Is Button AndAlso c.Text.Replace("&", "") = text AndAlso c.Visible Then Return c
            Dim inner As Button = FindButton(c, text)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' The next dialog (a message box or a form) that shows a button with this text gets it
    ''' clicked; a message box's text is kept in Asked.
    ''' </summary>
    Public Sub Answer(ByVal buttonText As String, Optional ByVal inspect As Action(Of Form) = Nothing)
        Dim t As New Windows.Forms.Timer With {.Interval = 50}
        pending.Add(t)
        AddHandler t.Tick, Sub()
                               ' A file dialog's window is not among the open forms; it is the active one.
                               For Each f As Form In Application.OpenForms.Cast(Of Form).Concat({Form.ActiveForm}).Where(Function(x) x IsNot Nothing).ToList
                                   If Not f.Modal Then Continue For
                                   Dim b As Button = FindButton(f, buttonText)
                                   If b Is Nothing Then Continue For
                                   t.Stop()
                                   Dim field = f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                   If field IsNot Nothing Then Asked.Add(CStr(field.GetValue(f)))
                                   If inspect IsNot Nothing Then inspect(f)
                                   b.PerformClick()
                                   Return
                               Next
                           End Sub
        t.Start()
    End Sub

    ''' <summary>A fresh folder: no settings, no profiles and no logs beside the program.</summary>
    Public Sub FreshFolder()
        ' Answers not taken and windows left open by an earlier test go, without their prompts.
        pending.ForEach(Sub(t) t.Stop())
        pending.Clear()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            f.Dispose()
        Next
        For Each d As String In {"data", "profiles", "elsewhere", "backup"}
            Dim p As String = Path.Combine(Application.StartupPath, d)
            If Directory.Exists(p) Then Directory.Delete(p, True)
        Next
        Asked.Clear()
    End Sub

    ''' <summary>
    ''' Starts the main window as the program does and continues the demo dialog, leaving the
    ''' window open with its tiles laid out.
    ''' </summary>
    Public Function StartMain() As Form1
        Dim main As Form1 = NetworkBXpress.My.MyProject.Forms.Form1
        Answer("Continue demo")
        main.Show()
        Assert.True(WaitFor(Function() main.ToolStripDropDownButton1.Enabled), "the demo dialog was not continued")
        Return main
    End Function

    Public Sub CloseMain(ByVal main As Form1)
        Answer("Yes")
        main.Close()
        Pump(100)
    End Sub

    ''' <summary>Tiles laid out in the main window, in order.</summary>
    Public Function Tiles(ByVal main As Form1) As List(Of ctrl_type1)
        Dim holder As Control = main.SplitContainer_background01.Panel1.Controls.Cast(Of Control).Last
        Return holder.Controls.Cast(Of GroupBox).Select(Function(g) CType(g.Controls(0), ctrl_type1)).ToList
    End Function

    ''' <summary>Opens the profile editor of this kind (web, lan, socket) in a window of its own.</summary>
    Public Function OpenEditor(ByVal kind As String) As newprofile
        Dim host As New Form With {.Width = 800, .Height = 650}
        Dim editor As New newprofile(kind)
        host.Controls.Add(editor)
        host.Show()
        Pump(50)
        Return editor
    End Function

    ''' <summary>
    ''' Saves a profile through the editor: a web page with its keywords, a ping target, or a host
    ''' with its ports; every check runs each second (unless every_second is False) and nothing is mailed unless asked.
    ''' </summary>
    Public Function MakeProfile(ByVal kind As String, ByVal name As String, ByVal target As String, Optional ByVal keywords As String = "keyword-that-never-appears", Optional ByVal ports As Integer() = Nothing, Optional ByVal activate As Boolean = True, Optional ByVal every_second As Boolean = True, Optional ByVal configure As Action(Of newprofile) = Nothing) As String
        Dim e As newprofile = OpenEditor(kind)
        Select Case kind
            Case "web"
                e.TextBox_profile_name.Text = name
                e.TextBox_monitoring.Text = target
                e.TextBox_event.Text = keywords
            Case "lan"
                e.TextBox_profile_name_ipaddress.Text = name
                e.TextBox_ipaddress.Text = target
            Case "socket"
                e.TextBox_socket_profile_name.Text = name
                e.TextBox_socket_ipaddress.Text = target
                For Each p As Integer In If(ports, {80})
                    e.TextBox_socket_port.Text = p.ToString
                    InvokeLink(e, "LinkLabel_socket_add")
                Next
        End Select
        If every_second Then
            e.ComboBox_every_seconds.Items.Insert(0, "1")
            e.ComboBox_every_seconds.SelectedIndex = 0
        End If
        e.ComboBox_socket_timeout.SelectedIndex = 0
        e.ComboBox_ping_timeout.SelectedIndex = 0
        e.ComboBox_test_timeout.SelectedIndex = 1
        e.ComboBox_sendemail.SelectedItem = "False"
        e.ComboBox_activate.SelectedItem = If(activate, "Activate", "Disable")
        If configure IsNot Nothing Then configure(e)
        Dim file As String = String.Format("{0}{1}.xml", database.get_profile_path, name)
        e.get_profile_path = file
        Answer("OK")
        Select Case kind
            Case "web" : e.create_profile()
            Case "lan" : e.create_profile_lan()
            Case "socket" : e.create_profile_socket()
        End Select
        e.FindForm.Close()
        Return file
    End Function

    ''' <summary>The next file dialog gets this file name and its Open or Save button clicked.</summary>
    Public Sub PickFile(ByVal buttonText As String, ByVal file As String)
        Answer(buttonText, Sub(f)
                               FindAll(Of ComboBox)(f).First(Function(c) c.GetType Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                           End Sub)
    End Sub

    ''' <summary>Clicks a link label of a control as a user does.</summary>
    Public Sub InvokeLink(ByVal owner As Control, ByVal linkName As String)
        InvokeHandler(owner, linkName & "_LinkClicked")
    End Sub

    ''' <summary>Clicks a button in a group the program keeps hidden, through its handler.</summary>
    Public Sub InvokeClick(ByVal owner As Control, ByVal buttonName As String)
        InvokeHandler(owner, buttonName & "_Click")
    End Sub

    Private Sub InvokeHandler(ByVal owner As Control, ByVal handlerName As String)
        Dim handler = owner.GetType.GetMethod(handlerName, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        handler.Invoke(owner, {Nothing, Nothing})
    End Sub
End Module

Public Module Finders
    ''' <summary>Every control of this type below root, depth first.</summary>
    Public Function FindAll(Of T As Control)(ByVal root As Control) As List(Of T)
        Dim found As New List(Of T)
        For Each c As Control In root.Controls
            If TypeOf c Is T Then found.Add(c)
            found.AddRange(FindAll(Of T)(c))
        Next
        Return found
    End Function

    ''' <summary>The profile editor most recently opened in a floating window of the main window.</summary>
    Public Function OpenedEditor(ByVal main As Form1) As newprofile
        Return FindAll(Of newprofile)(main).Last
    End Function
End Module
