Partial Class newprofile
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(newprofile))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Button_save = New System.Windows.Forms.Button()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel0 = New System.Windows.Forms.Panel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TextBox_profile_name = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LinkLabel_browse = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel_paste = New System.Windows.Forms.LinkLabel()
        Me.TextBox_monitoring = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ComboBox_am_pm = New System.Windows.Forms.ComboBox()
        Me.ComboBox_minute = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ComboBox_hour = New System.Windows.Forms.ComboBox()
        Me.RadioButton_timer_type2 = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ComboBox_every_seconds = New System.Windows.Forms.ComboBox()
        Me.RadioButton_timer_type1 = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TextBox_event = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.ComboBox_test_timeout = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ComboBox_activate = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.LinkLabel_audio_file = New System.Windows.Forms.LinkLabel()
        Me.ComboBox_playsound = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ComboBox_show_msg_dialog = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ComboBox_error_count = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.LinkLabel_socket_ip = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel_web_to_ip = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel_from_source = New System.Windows.Forms.LinkLabel()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.TextBox_ip_search_result = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.LinkLabel_getthispcip = New System.Windows.Forms.LinkLabel()
        Me.TextBox_ip_search_source = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TextBox_profile_name_ipaddress = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.TextBox_ipaddress = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.ComboBox_ping_ttl = New System.Windows.Forms.ComboBox()
        Me.ComboBox_ping_fragmentation = New System.Windows.Forms.ComboBox()
        Me.ComboBox_ping_timeout = New System.Windows.Forms.ComboBox()
        Me.ComboBox_ping_buffersize = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.GroupBox_proxy_00 = New System.Windows.Forms.GroupBox()
        Me.GroupBox_proxy_02 = New System.Windows.Forms.GroupBox()
        Me.RadioButton_proxy_method04 = New System.Windows.Forms.RadioButton()
        Me.TextBox_proxy_port_number = New System.Windows.Forms.TextBox()
        Me.TextBox_proxy_address = New System.Windows.Forms.TextBox()
        Me.GroupBox_proxy_01 = New System.Windows.Forms.GroupBox()
        Me.TextBox_proxy_domain = New System.Windows.Forms.TextBox()
        Me.TextBox_proxy_password = New System.Windows.Forms.TextBox()
        Me.TextBox_proxy_username = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.RadioButton_proxy_method01 = New System.Windows.Forms.RadioButton()
        Me.RadioButton_proxy_method02 = New System.Windows.Forms.RadioButton()
        Me.RadioButton_proxy_method03 = New System.Windows.Forms.RadioButton()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.RadioButton_proxy_user = New System.Windows.Forms.RadioButton()
        Me.RadioButton_proxy_ie = New System.Windows.Forms.RadioButton()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.ComboBox_proxy_enable = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.ComboBox_proxy_bypassProxyOnLocal = New System.Windows.Forms.ComboBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.TextBox_smtp_email_title = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.TextBox_smtp_email_recipient = New System.Windows.Forms.TextBox()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TextBox_emailmessage = New System.Windows.Forms.TextBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TextBox_smtp_origin_email = New System.Windows.Forms.TextBox()
        Me.TextBox_smtp_origin_email_password = New System.Windows.Forms.TextBox()
        Me.TextBox_smtpport = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TextBox_smtphostname = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ComboBox_sendemail = New System.Windows.Forms.ComboBox()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.TextBox_socket_profile_name = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.TextBox_socket_ipaddress = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.ComboBox_socket_bind_ExclusiveAddressUse = New System.Windows.Forms.ComboBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.ComboBox_socket_DontFragment = New System.Windows.Forms.ComboBox()
        Me.LinkLabel_socket_add = New System.Windows.Forms.LinkLabel()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.ComboBox_socket_buffer_size = New System.Windows.Forms.ComboBox()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.ComboBox_socket_ttl = New System.Windows.Forms.ComboBox()
        Me.LinkLabel_test_socket = New System.Windows.Forms.LinkLabel()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.ComboBox_socket_timeout = New System.Windows.Forms.ComboBox()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.TextBox_socket_port = New System.Windows.Forms.TextBox()
        Me.ListView_socket = New System.Windows.Forms.ListView()
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.RadioButton_socket_type_UDP = New System.Windows.Forms.RadioButton()
        Me.RadioButton_socket_type_tcp = New System.Windows.Forms.RadioButton()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.RadioButton_socket_type_Dgram = New System.Windows.Forms.RadioButton()
        Me.RadioButton_socket_type_Stream = New System.Windows.Forms.RadioButton()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel0.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.GroupBox_proxy_00.SuspendLayout()
        Me.GroupBox_proxy_02.SuspendLayout()
        Me.GroupBox_proxy_01.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.Color.White
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(5, 5)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Button_save)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ListView1)
        Me.SplitContainer1.Panel1.Padding = New System.Windows.Forms.Padding(5)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.TabControl1)
        Me.SplitContainer1.Panel2.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.SplitContainer1.Size = New System.Drawing.Size(940, 590)
        Me.SplitContainer1.SplitterDistance = 185
        Me.SplitContainer1.TabIndex = 0
        '
        'Button_save
        '
        Me.Button_save.BackColor = System.Drawing.Color.White
        Me.Button_save.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Button_save.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_save.Image = CType(resources.GetObject("Button_save.Image"), System.Drawing.Image)
        Me.Button_save.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button_save.Location = New System.Drawing.Point(5, 542)
        Me.Button_save.Name = "Button_save"
        Me.Button_save.Size = New System.Drawing.Size(175, 43)
        Me.Button_save.TabIndex = 0
        Me.Button_save.Text = "keep this profile"
        Me.Button_save.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button_save.UseVisualStyleBackColor = False
        '
        'ListView1
        '
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Top
        Me.ListView1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListView1.Location = New System.Drawing.Point(5, 5)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Scrollable = False
        Me.ListView1.Size = New System.Drawing.Size(175, 363)
        Me.ListView1.TabIndex = 0
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Properties"
        Me.ColumnHeader1.Width = 200
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage11)
        Me.TabControl1.Controls.Add(Me.TabPage12)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(5, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(746, 590)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel0)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(738, 564)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "0 - url"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Panel0
        '
        Me.Panel0.BackColor = System.Drawing.Color.GhostWhite
        Me.Panel0.Controls.Add(Me.Label17)
        Me.Panel0.Controls.Add(Me.Label16)
        Me.Panel0.Controls.Add(Me.Label15)
        Me.Panel0.Controls.Add(Me.TextBox_profile_name)
        Me.Panel0.Controls.Add(Me.Label14)
        Me.Panel0.Controls.Add(Me.Label2)
        Me.Panel0.Controls.Add(Me.LinkLabel_browse)
        Me.Panel0.Controls.Add(Me.LinkLabel_paste)
        Me.Panel0.Controls.Add(Me.TextBox_monitoring)
        Me.Panel0.Controls.Add(Me.Label1)
        Me.Panel0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel0.Location = New System.Drawing.Point(3, 3)
        Me.Panel0.Name = "Panel0"
        Me.Panel0.Size = New System.Drawing.Size(732, 558)
        Me.Panel0.TabIndex = 0
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.Gray
        Me.Label17.Location = New System.Drawing.Point(13, 92)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(134, 13)
        Me.Label17.TabIndex = 9
        Me.Label17.Text = "Example : yyyyMMddhhmm"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.Gray
        Me.Label16.Location = New System.Drawing.Point(13, 192)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(168, 13)
        Me.Label16.TabIndex = 8
        Me.Label16.Text = "Example : http://www.briroza.net"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(13, 53)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(154, 13)
        Me.Label15.TabIndex = 7
        Me.Label15.Text = "a reference number or anything"
        '
        'TextBox_profile_name
        '
        Me.TextBox_profile_name.Location = New System.Drawing.Point(16, 69)
        Me.TextBox_profile_name.Name = "TextBox_profile_name"
        Me.TextBox_profile_name.Size = New System.Drawing.Size(500, 20)
        Me.TextBox_profile_name.TabIndex = 6
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(13, 40)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(67, 13)
        Me.Label14.TabIndex = 5
        Me.Label14.Text = "Profile Name"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 144)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(211, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "type in a website url or a link for a webpage"
        '
        'LinkLabel_browse
        '
        Me.LinkLabel_browse.AutoSize = True
        Me.LinkLabel_browse.LinkArea = New System.Windows.Forms.LinkArea(0, 17)
        Me.LinkLabel_browse.Location = New System.Drawing.Point(281, 144)
        Me.LinkLabel_browse.Name = "LinkLabel_browse"
        Me.LinkLabel_browse.Size = New System.Drawing.Size(88, 17)
        Me.LinkLabel_browse.TabIndex = 3
        Me.LinkLabel_browse.TabStop = True
        Me.LinkLabel_browse.Text = "test open the url "
        Me.LinkLabel_browse.UseCompatibleTextRendering = True
        '
        'LinkLabel_paste
        '
        Me.LinkLabel_paste.AutoSize = True
        Me.LinkLabel_paste.LinkArea = New System.Windows.Forms.LinkArea(2, 5)
        Me.LinkLabel_paste.Location = New System.Drawing.Point(230, 144)
        Me.LinkLabel_paste.Name = "LinkLabel_paste"
        Me.LinkLabel_paste.Size = New System.Drawing.Size(45, 17)
        Me.LinkLabel_paste.TabIndex = 2
        Me.LinkLabel_paste.TabStop = True
        Me.LinkLabel_paste.Text = "( paste )"
        Me.ToolTip1.SetToolTip(Me.LinkLabel_paste, "paste from clipboard")
        Me.LinkLabel_paste.UseCompatibleTextRendering = True
        '
        'TextBox_monitoring
        '
        Me.TextBox_monitoring.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.TextBox_monitoring.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.AllUrl
        Me.TextBox_monitoring.Location = New System.Drawing.Point(16, 169)
        Me.TextBox_monitoring.Name = "TextBox_monitoring"
        Me.TextBox_monitoring.Size = New System.Drawing.Size(500, 20)
        Me.TextBox_monitoring.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(13, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(101, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Url Monitoring"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Panel1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(738, 564)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "1-scheduler"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.GhostWhite
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(732, 558)
        Me.Panel1.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.RadioButton_timer_type2)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.RadioButton_timer_type1)
        Me.GroupBox1.Location = New System.Drawing.Point(17, 43)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(500, 196)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.ComboBox_am_pm)
        Me.GroupBox3.Controls.Add(Me.ComboBox_minute)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.ComboBox_hour)
        Me.GroupBox3.Location = New System.Drawing.Point(23, 128)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(179, 51)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        '
        'ComboBox_am_pm
        '
        Me.ComboBox_am_pm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_am_pm.FormattingEnabled = True
        Me.ComboBox_am_pm.Location = New System.Drawing.Point(131, 20)
        Me.ComboBox_am_pm.Name = "ComboBox_am_pm"
        Me.ComboBox_am_pm.Size = New System.Drawing.Size(42, 21)
        Me.ComboBox_am_pm.TabIndex = 3
        '
        'ComboBox_minute
        '
        Me.ComboBox_minute.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_minute.FormattingEnabled = True
        Me.ComboBox_minute.Location = New System.Drawing.Point(68, 20)
        Me.ComboBox_minute.Name = "ComboBox_minute"
        Me.ComboBox_minute.Size = New System.Drawing.Size(42, 21)
        Me.ComboBox_minute.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(54, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(10, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = ":"
        '
        'ComboBox_hour
        '
        Me.ComboBox_hour.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_hour.FormattingEnabled = True
        Me.ComboBox_hour.Location = New System.Drawing.Point(6, 19)
        Me.ComboBox_hour.Name = "ComboBox_hour"
        Me.ComboBox_hour.Size = New System.Drawing.Size(42, 21)
        Me.ComboBox_hour.TabIndex = 0
        '
        'RadioButton_timer_type2
        '
        Me.RadioButton_timer_type2.AutoSize = True
        Me.RadioButton_timer_type2.Location = New System.Drawing.Point(20, 105)
        Me.RadioButton_timer_type2.Name = "RadioButton_timer_type2"
        Me.RadioButton_timer_type2.Size = New System.Drawing.Size(68, 17)
        Me.RadioButton_timer_type2.TabIndex = 2
        Me.RadioButton_timer_type2.TabStop = True
        Me.RadioButton_timer_type2.Text = "everyday"
        Me.RadioButton_timer_type2.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ComboBox_every_seconds)
        Me.GroupBox2.Location = New System.Drawing.Point(20, 42)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(182, 42)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "seconds"
        '
        'ComboBox_every_seconds
        '
        Me.ComboBox_every_seconds.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_every_seconds.FormattingEnabled = True
        Me.ComboBox_every_seconds.Location = New System.Drawing.Point(9, 15)
        Me.ComboBox_every_seconds.Name = "ComboBox_every_seconds"
        Me.ComboBox_every_seconds.Size = New System.Drawing.Size(167, 21)
        Me.ComboBox_every_seconds.TabIndex = 1
        '
        'RadioButton_timer_type1
        '
        Me.RadioButton_timer_type1.AutoSize = True
        Me.RadioButton_timer_type1.Checked = True
        Me.RadioButton_timer_type1.Location = New System.Drawing.Point(20, 19)
        Me.RadioButton_timer_type1.Name = "RadioButton_timer_type1"
        Me.RadioButton_timer_type1.Size = New System.Drawing.Size(51, 17)
        Me.RadioButton_timer_type1.TabIndex = 0
        Me.RadioButton_timer_type1.TabStop = True
        Me.RadioButton_timer_type1.Text = "every" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton_timer_type1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(14, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(74, 18)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Scheduler"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Panel2)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(738, 564)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "2-event"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.GhostWhite
        Me.Panel2.Controls.Add(Me.TextBox_event)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(732, 558)
        Me.Panel2.TabIndex = 1
        '
        'TextBox_event
        '
        Me.TextBox_event.Location = New System.Drawing.Point(17, 81)
        Me.TextBox_event.Multiline = True
        Me.TextBox_event.Name = "TextBox_event"
        Me.TextBox_event.Size = New System.Drawing.Size(501, 230)
        Me.TextBox_event.TabIndex = 4
        Me.TextBox_event.Text = "server error" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "unhandled exception"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(14, 56)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(276, 13)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "type in the event keywords each line, example : error 404"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(14, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(45, 18)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Event"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Panel3)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(738, 564)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "3-action"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.GhostWhite
        Me.Panel3.Controls.Add(Me.ComboBox_test_timeout)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.ComboBox_activate)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.GroupBox5)
        Me.Panel3.Controls.Add(Me.ComboBox_playsound)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.ComboBox_show_msg_dialog)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.ComboBox_error_count)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(732, 558)
        Me.Panel3.TabIndex = 2
        '
        'ComboBox_test_timeout
        '
        Me.ComboBox_test_timeout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_test_timeout.FormattingEnabled = True
        Me.ComboBox_test_timeout.Location = New System.Drawing.Point(391, 115)
        Me.ComboBox_test_timeout.Name = "ComboBox_test_timeout"
        Me.ComboBox_test_timeout.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox_test_timeout.TabIndex = 18
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(14, 118)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(61, 13)
        Me.Label13.TabIndex = 17
        Me.Label13.Text = "test timeout"
        '
        'ComboBox_activate
        '
        Me.ComboBox_activate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_activate.FormattingEnabled = True
        Me.ComboBox_activate.Location = New System.Drawing.Point(391, 34)
        Me.ComboBox_activate.Name = "ComboBox_activate"
        Me.ComboBox_activate.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox_activate.TabIndex = 16
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(15, 37)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(64, 13)
        Me.Label12.TabIndex = 15
        Me.Label12.Text = "this profile is"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.LinkLabel_audio_file)
        Me.GroupBox5.Location = New System.Drawing.Point(17, 169)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(495, 43)
        Me.GroupBox5.TabIndex = 14
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "custom audio file"
        '
        'LinkLabel_audio_file
        '
        Me.LinkLabel_audio_file.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LinkLabel_audio_file.Location = New System.Drawing.Point(3, 16)
        Me.LinkLabel_audio_file.Name = "LinkLabel_audio_file"
        Me.LinkLabel_audio_file.Size = New System.Drawing.Size(489, 24)
        Me.LinkLabel_audio_file.TabIndex = 13
        Me.LinkLabel_audio_file.TabStop = True
        Me.LinkLabel_audio_file.Text = "browse"
        '
        'ComboBox_playsound
        '
        Me.ComboBox_playsound.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_playsound.FormattingEnabled = True
        Me.ComboBox_playsound.Location = New System.Drawing.Point(391, 142)
        Me.ComboBox_playsound.Name = "ComboBox_playsound"
        Me.ComboBox_playsound.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox_playsound.TabIndex = 7
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(14, 145)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(58, 13)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "play sound"
        '
        'ComboBox_show_msg_dialog
        '
        Me.ComboBox_show_msg_dialog.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_show_msg_dialog.FormattingEnabled = True
        Me.ComboBox_show_msg_dialog.Location = New System.Drawing.Point(391, 88)
        Me.ComboBox_show_msg_dialog.Name = "ComboBox_show_msg_dialog"
        Me.ComboBox_show_msg_dialog.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox_show_msg_dialog.TabIndex = 5
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(14, 91)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(108, 13)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "show message dialog"
        '
        'ComboBox_error_count
        '
        Me.ComboBox_error_count.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_error_count.FormattingEnabled = True
        Me.ComboBox_error_count.Location = New System.Drawing.Point(391, 61)
        Me.ComboBox_error_count.Name = "ComboBox_error_count"
        Me.ComboBox_error_count.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox_error_count.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(14, 64)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(190, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "how many time error before take action"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(14, 10)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(49, 18)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Action"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Panel4)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(738, 564)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "4-ip ping"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.GhostWhite
        Me.Panel4.Controls.Add(Me.GroupBox7)
        Me.Panel4.Controls.Add(Me.Label19)
        Me.Panel4.Controls.Add(Me.Label20)
        Me.Panel4.Controls.Add(Me.TextBox_profile_name_ipaddress)
        Me.Panel4.Controls.Add(Me.Label21)
        Me.Panel4.Controls.Add(Me.Label22)
        Me.Panel4.Controls.Add(Me.LinkLabel2)
        Me.Panel4.Controls.Add(Me.TextBox_ipaddress)
        Me.Panel4.Controls.Add(Me.Label23)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(3, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(732, 558)
        Me.Panel4.TabIndex = 1
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label18)
        Me.GroupBox7.Controls.Add(Me.LinkLabel_socket_ip)
        Me.GroupBox7.Controls.Add(Me.LinkLabel_web_to_ip)
        Me.GroupBox7.Controls.Add(Me.LinkLabel_from_source)
        Me.GroupBox7.Controls.Add(Me.GroupBox8)
        Me.GroupBox7.Controls.Add(Me.Label28)
        Me.GroupBox7.Controls.Add(Me.LinkLabel_getthispcip)
        Me.GroupBox7.Controls.Add(Me.TextBox_ip_search_source)
        Me.GroupBox7.Location = New System.Drawing.Point(16, 173)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(500, 239)
        Me.GroupBox7.TabIndex = 12
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "retrieve ip address from host or url"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.Gray
        Me.Label18.Location = New System.Drawing.Point(6, 39)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(190, 13)
        Me.Label18.TabIndex = 18
        Me.Label18.Text = "Example : www.briroza.net / localhost"
        '
        'LinkLabel_socket_ip
        '
        Me.LinkLabel_socket_ip.AutoSize = True
        Me.LinkLabel_socket_ip.Location = New System.Drawing.Point(449, 39)
        Me.LinkLabel_socket_ip.Name = "LinkLabel_socket_ip"
        Me.LinkLabel_socket_ip.Size = New System.Drawing.Size(45, 13)
        Me.LinkLabel_socket_ip.TabIndex = 17
        Me.LinkLabel_socket_ip.TabStop = True
        Me.LinkLabel_socket_ip.Text = "tcp to ip"
        '
        'LinkLabel_web_to_ip
        '
        Me.LinkLabel_web_to_ip.AutoSize = True
        Me.LinkLabel_web_to_ip.Location = New System.Drawing.Point(393, 39)
        Me.LinkLabel_web_to_ip.Name = "LinkLabel_web_to_ip"
        Me.LinkLabel_web_to_ip.Size = New System.Drawing.Size(50, 13)
        Me.LinkLabel_web_to_ip.TabIndex = 16
        Me.LinkLabel_web_to_ip.TabStop = True
        Me.LinkLabel_web_to_ip.Text = "ping to ip"
        '
        'LinkLabel_from_source
        '
        Me.LinkLabel_from_source.AutoSize = True
        Me.LinkLabel_from_source.Location = New System.Drawing.Point(337, 39)
        Me.LinkLabel_from_source.Name = "LinkLabel_from_source"
        Me.LinkLabel_from_source.Size = New System.Drawing.Size(50, 13)
        Me.LinkLabel_from_source.TabIndex = 15
        Me.LinkLabel_from_source.TabStop = True
        Me.LinkLabel_from_source.Text = "host to ip"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.TextBox_ip_search_result)
        Me.GroupBox8.Location = New System.Drawing.Point(8, 57)
        Me.GroupBox8.Margin = New System.Windows.Forms.Padding(5)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Padding = New System.Windows.Forms.Padding(5)
        Me.GroupBox8.Size = New System.Drawing.Size(484, 174)
        Me.GroupBox8.TabIndex = 14
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Result"
        '
        'TextBox_ip_search_result
        '
        Me.TextBox_ip_search_result.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.TextBox_ip_search_result.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.AllUrl
        Me.TextBox_ip_search_result.BackColor = System.Drawing.Color.GhostWhite
        Me.TextBox_ip_search_result.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox_ip_search_result.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox_ip_search_result.Location = New System.Drawing.Point(5, 18)
        Me.TextBox_ip_search_result.Multiline = True
        Me.TextBox_ip_search_result.Name = "TextBox_ip_search_result"
        Me.TextBox_ip_search_result.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox_ip_search_result.Size = New System.Drawing.Size(474, 151)
        Me.TextBox_ip_search_result.TabIndex = 12
        Me.TextBox_ip_search_result.TabStop = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(6, 19)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(39, 13)
        Me.Label28.TabIndex = 13
        Me.Label28.Text = "source"
        '
        'LinkLabel_getthispcip
        '
        Me.LinkLabel_getthispcip.AutoSize = True
        Me.LinkLabel_getthispcip.Location = New System.Drawing.Point(290, 39)
        Me.LinkLabel_getthispcip.Name = "LinkLabel_getthispcip"
        Me.LinkLabel_getthispcip.Size = New System.Drawing.Size(38, 13)
        Me.LinkLabel_getthispcip.TabIndex = 12
        Me.LinkLabel_getthispcip.TabStop = True
        Me.LinkLabel_getthispcip.Text = "this pc"
        '
        'TextBox_ip_search_source
        '
        Me.TextBox_ip_search_source.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.TextBox_ip_search_source.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.AllUrl
        Me.TextBox_ip_search_source.Location = New System.Drawing.Point(51, 16)
        Me.TextBox_ip_search_source.Name = "TextBox_ip_search_source"
        Me.TextBox_ip_search_source.Size = New System.Drawing.Size(441, 20)
        Me.TextBox_ip_search_source.TabIndex = 11
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.Gray
        Me.Label19.Location = New System.Drawing.Point(247, 122)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(101, 13)
        Me.Label19.TabIndex = 8
        Me.Label19.Text = "Example : 127.0.0.1"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(13, 55)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(154, 13)
        Me.Label20.TabIndex = 7
        Me.Label20.Text = "a reference number or anything"
        '
        'TextBox_profile_name_ipaddress
        '
        Me.TextBox_profile_name_ipaddress.Location = New System.Drawing.Point(16, 71)
        Me.TextBox_profile_name_ipaddress.Name = "TextBox_profile_name_ipaddress"
        Me.TextBox_profile_name_ipaddress.Size = New System.Drawing.Size(500, 20)
        Me.TextBox_profile_name_ipaddress.TabIndex = 6
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(13, 42)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(67, 13)
        Me.Label21.TabIndex = 5
        Me.Label21.Text = "Profile Name"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(13, 122)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(174, 13)
        Me.Label22.TabIndex = 4
        Me.Label22.Text = "type in an ip address ( IPv4 / IPv6 )"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.LinkArea = New System.Windows.Forms.LinkArea(2, 5)
        Me.LinkLabel2.Location = New System.Drawing.Point(194, 122)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(45, 17)
        Me.LinkLabel2.TabIndex = 2
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "( paste )"
        Me.ToolTip1.SetToolTip(Me.LinkLabel2, "paste from clipboard")
        Me.LinkLabel2.UseCompatibleTextRendering = True
        '
        'TextBox_ipaddress
        '
        Me.TextBox_ipaddress.Location = New System.Drawing.Point(16, 147)
        Me.TextBox_ipaddress.Name = "TextBox_ipaddress"
        Me.TextBox_ipaddress.Size = New System.Drawing.Size(500, 20)
        Me.TextBox_ipaddress.TabIndex = 1
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(13, 10)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(153, 18)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = "IP Address Monitoring"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Panel5)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(738, 564)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "5-ping option"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.GhostWhite
        Me.Panel5.Controls.Add(Me.Label35)
        Me.Panel5.Controls.Add(Me.GroupBox6)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(3, 3)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(732, 558)
        Me.Panel5.TabIndex = 2
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label35.Location = New System.Drawing.Point(13, 10)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(77, 18)
        Me.Label35.TabIndex = 0
        Me.Label35.Text = "IP Options"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.ComboBox_ping_ttl)
        Me.GroupBox6.Controls.Add(Me.ComboBox_ping_fragmentation)
        Me.GroupBox6.Controls.Add(Me.ComboBox_ping_timeout)
        Me.GroupBox6.Controls.Add(Me.ComboBox_ping_buffersize)
        Me.GroupBox6.Controls.Add(Me.Label27)
        Me.GroupBox6.Controls.Add(Me.Label26)
        Me.GroupBox6.Controls.Add(Me.Label25)
        Me.GroupBox6.Controls.Add(Me.Label24)
        Me.GroupBox6.Location = New System.Drawing.Point(16, 48)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(500, 157)
        Me.GroupBox6.TabIndex = 10
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Ping Options"
        '
        'ComboBox_ping_ttl
        '
        Me.ComboBox_ping_ttl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_ping_ttl.FormattingEnabled = True
        Me.ComboBox_ping_ttl.Location = New System.Drawing.Point(373, 102)
        Me.ComboBox_ping_ttl.Name = "ComboBox_ping_ttl"
        Me.ComboBox_ping_ttl.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox_ping_ttl.TabIndex = 22
        '
        'ComboBox_ping_fragmentation
        '
        Me.ComboBox_ping_fragmentation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_ping_fragmentation.FormattingEnabled = True
        Me.ComboBox_ping_fragmentation.Location = New System.Drawing.Point(373, 76)
        Me.ComboBox_ping_fragmentation.Name = "ComboBox_ping_fragmentation"
        Me.ComboBox_ping_fragmentation.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox_ping_fragmentation.TabIndex = 21
        '
        'ComboBox_ping_timeout
        '
        Me.ComboBox_ping_timeout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_ping_timeout.FormattingEnabled = True
        Me.ComboBox_ping_timeout.Location = New System.Drawing.Point(373, 49)
        Me.ComboBox_ping_timeout.Name = "ComboBox_ping_timeout"
        Me.ComboBox_ping_timeout.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox_ping_timeout.TabIndex = 20
        '
        'ComboBox_ping_buffersize
        '
        Me.ComboBox_ping_buffersize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_ping_buffersize.FormattingEnabled = True
        Me.ComboBox_ping_buffersize.Location = New System.Drawing.Point(373, 22)
        Me.ComboBox_ping_buffersize.Name = "ComboBox_ping_buffersize"
        Me.ComboBox_ping_buffersize.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox_ping_buffersize.TabIndex = 19
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(19, 105)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(134, 13)
        Me.Label27.TabIndex = 3
        Me.Label27.Text = "TTL ( routing nodes ) #128"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(19, 79)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(109, 13)
        Me.Label26.TabIndex = 2
        Me.Label26.Text = "Fragmentation  #false"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(19, 52)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(92, 13)
        Me.Label25.TabIndex = 1
        Me.Label25.Text = "Time Out ( s ) #12"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(19, 25)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(120, 13)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "Buffer Size ( bytes ) #32"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Panel6)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(738, 564)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "6-proxy"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.GhostWhite
        Me.Panel6.Controls.Add(Me.GroupBox_proxy_00)
        Me.Panel6.Controls.Add(Me.Label31)
        Me.Panel6.Controls.Add(Me.ComboBox_proxy_enable)
        Me.Panel6.Controls.Add(Me.Label29)
        Me.Panel6.Controls.Add(Me.ComboBox_proxy_bypassProxyOnLocal)
        Me.Panel6.Controls.Add(Me.Label36)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(3, 3)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(732, 558)
        Me.Panel6.TabIndex = 3
        '
        'GroupBox_proxy_00
        '
        Me.GroupBox_proxy_00.Controls.Add(Me.GroupBox_proxy_02)
        Me.GroupBox_proxy_00.Controls.Add(Me.GroupBox9)
        Me.GroupBox_proxy_00.Location = New System.Drawing.Point(16, 88)
        Me.GroupBox_proxy_00.Name = "GroupBox_proxy_00"
        Me.GroupBox_proxy_00.Size = New System.Drawing.Size(500, 410)
        Me.GroupBox_proxy_00.TabIndex = 24
        Me.GroupBox_proxy_00.TabStop = False
        '
        'GroupBox_proxy_02
        '
        Me.GroupBox_proxy_02.Controls.Add(Me.RadioButton_proxy_method04)
        Me.GroupBox_proxy_02.Controls.Add(Me.TextBox_proxy_port_number)
        Me.GroupBox_proxy_02.Controls.Add(Me.TextBox_proxy_address)
        Me.GroupBox_proxy_02.Controls.Add(Me.GroupBox_proxy_01)
        Me.GroupBox_proxy_02.Controls.Add(Me.Label34)
        Me.GroupBox_proxy_02.Controls.Add(Me.Label37)
        Me.GroupBox_proxy_02.Controls.Add(Me.RadioButton_proxy_method01)
        Me.GroupBox_proxy_02.Controls.Add(Me.RadioButton_proxy_method02)
        Me.GroupBox_proxy_02.Controls.Add(Me.RadioButton_proxy_method03)
        Me.GroupBox_proxy_02.Location = New System.Drawing.Point(9, 81)
        Me.GroupBox_proxy_02.Name = "GroupBox_proxy_02"
        Me.GroupBox_proxy_02.Size = New System.Drawing.Size(483, 316)
        Me.GroupBox_proxy_02.TabIndex = 31
        Me.GroupBox_proxy_02.TabStop = False
        '
        'RadioButton_proxy_method04
        '
        Me.RadioButton_proxy_method04.AutoSize = True
        Me.RadioButton_proxy_method04.Location = New System.Drawing.Point(6, 88)
        Me.RadioButton_proxy_method04.Name = "RadioButton_proxy_method04"
        Me.RadioButton_proxy_method04.Size = New System.Drawing.Size(330, 17)
        Me.RadioButton_proxy_method04.TabIndex = 28
        Me.RadioButton_proxy_method04.TabStop = True
        Me.RadioButton_proxy_method04.Text = "method 4, specified Uri instance, bypass setting, and credentials."
        Me.RadioButton_proxy_method04.UseVisualStyleBackColor = True
        '
        'TextBox_proxy_port_number
        '
        Me.TextBox_proxy_port_number.Location = New System.Drawing.Point(141, 141)
        Me.TextBox_proxy_port_number.Name = "TextBox_proxy_port_number"
        Me.TextBox_proxy_port_number.Size = New System.Drawing.Size(121, 20)
        Me.TextBox_proxy_port_number.TabIndex = 6
        '
        'TextBox_proxy_address
        '
        Me.TextBox_proxy_address.Location = New System.Drawing.Point(141, 115)
        Me.TextBox_proxy_address.Name = "TextBox_proxy_address"
        Me.TextBox_proxy_address.Size = New System.Drawing.Size(336, 20)
        Me.TextBox_proxy_address.TabIndex = 29
        '
        'GroupBox_proxy_01
        '
        Me.GroupBox_proxy_01.Controls.Add(Me.TextBox_proxy_domain)
        Me.GroupBox_proxy_01.Controls.Add(Me.TextBox_proxy_password)
        Me.GroupBox_proxy_01.Controls.Add(Me.TextBox_proxy_username)
        Me.GroupBox_proxy_01.Controls.Add(Me.Label33)
        Me.GroupBox_proxy_01.Controls.Add(Me.Label32)
        Me.GroupBox_proxy_01.Controls.Add(Me.Label30)
        Me.GroupBox_proxy_01.Location = New System.Drawing.Point(6, 203)
        Me.GroupBox_proxy_01.Name = "GroupBox_proxy_01"
        Me.GroupBox_proxy_01.Size = New System.Drawing.Size(463, 101)
        Me.GroupBox_proxy_01.TabIndex = 2
        Me.GroupBox_proxy_01.TabStop = False
        Me.GroupBox_proxy_01.Text = "Network Credential"
        '
        'TextBox_proxy_domain
        '
        Me.TextBox_proxy_domain.Location = New System.Drawing.Point(115, 73)
        Me.TextBox_proxy_domain.Name = "TextBox_proxy_domain"
        Me.TextBox_proxy_domain.Size = New System.Drawing.Size(329, 20)
        Me.TextBox_proxy_domain.TabIndex = 7
        '
        'TextBox_proxy_password
        '
        Me.TextBox_proxy_password.Location = New System.Drawing.Point(115, 47)
        Me.TextBox_proxy_password.Name = "TextBox_proxy_password"
        Me.TextBox_proxy_password.Size = New System.Drawing.Size(329, 20)
        Me.TextBox_proxy_password.TabIndex = 5
        '
        'TextBox_proxy_username
        '
        Me.TextBox_proxy_username.Location = New System.Drawing.Point(115, 22)
        Me.TextBox_proxy_username.Name = "TextBox_proxy_username"
        Me.TextBox_proxy_username.Size = New System.Drawing.Size(329, 20)
        Me.TextBox_proxy_username.TabIndex = 4
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(7, 72)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(70, 13)
        Me.Label33.TabIndex = 2
        Me.Label33.Text = "domain name"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(6, 50)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(52, 13)
        Me.Label32.TabIndex = 1
        Me.Label32.Text = "password"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(7, 25)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(53, 13)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "username"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(3, 144)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(64, 13)
        Me.Label34.TabIndex = 3
        Me.Label34.Text = "Port number"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(3, 118)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(138, 13)
        Me.Label37.TabIndex = 30
        Me.Label37.Text = "Address of the proxy server."
        '
        'RadioButton_proxy_method01
        '
        Me.RadioButton_proxy_method01.AutoSize = True
        Me.RadioButton_proxy_method01.Location = New System.Drawing.Point(6, 19)
        Me.RadioButton_proxy_method01.Name = "RadioButton_proxy_method01"
        Me.RadioButton_proxy_method01.Size = New System.Drawing.Size(353, 17)
        Me.RadioButton_proxy_method01.TabIndex = 25
        Me.RadioButton_proxy_method01.TabStop = True
        Me.RadioButton_proxy_method01.Text = "method 1, A Uri instance that contains the address of the proxy server"
        Me.RadioButton_proxy_method01.UseVisualStyleBackColor = True
        '
        'RadioButton_proxy_method02
        '
        Me.RadioButton_proxy_method02.AutoSize = True
        Me.RadioButton_proxy_method02.Checked = True
        Me.RadioButton_proxy_method02.Location = New System.Drawing.Point(6, 42)
        Me.RadioButton_proxy_method02.Name = "RadioButton_proxy_method02"
        Me.RadioButton_proxy_method02.Size = New System.Drawing.Size(230, 17)
        Me.RadioButton_proxy_method02.TabIndex = 26
        Me.RadioButton_proxy_method02.TabStop = True
        Me.RadioButton_proxy_method02.Text = "method 2, specified URI and bypass setting"
        Me.RadioButton_proxy_method02.UseVisualStyleBackColor = True
        '
        'RadioButton_proxy_method03
        '
        Me.RadioButton_proxy_method03.AutoSize = True
        Me.RadioButton_proxy_method03.Location = New System.Drawing.Point(6, 65)
        Me.RadioButton_proxy_method03.Name = "RadioButton_proxy_method03"
        Me.RadioButton_proxy_method03.Size = New System.Drawing.Size(431, 17)
        Me.RadioButton_proxy_method03.TabIndex = 27
        Me.RadioButton_proxy_method03.TabStop = True
        Me.RadioButton_proxy_method03.Text = "method 3, specified host and port number,a Uri instance of the form http:// Host :" & _
            " Port."
        Me.RadioButton_proxy_method03.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.RadioButton_proxy_user)
        Me.GroupBox9.Controls.Add(Me.RadioButton_proxy_ie)
        Me.GroupBox9.Location = New System.Drawing.Point(9, 10)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(485, 69)
        Me.GroupBox9.TabIndex = 24
        Me.GroupBox9.TabStop = False
        '
        'RadioButton_proxy_user
        '
        Me.RadioButton_proxy_user.AutoSize = True
        Me.RadioButton_proxy_user.Location = New System.Drawing.Point(6, 40)
        Me.RadioButton_proxy_user.Name = "RadioButton_proxy_user"
        Me.RadioButton_proxy_user.Size = New System.Drawing.Size(141, 17)
        Me.RadioButton_proxy_user.TabIndex = 1
        Me.RadioButton_proxy_user.Text = "Proxy configured by user"
        Me.RadioButton_proxy_user.UseVisualStyleBackColor = True
        '
        'RadioButton_proxy_ie
        '
        Me.RadioButton_proxy_ie.AutoSize = True
        Me.RadioButton_proxy_ie.Checked = True
        Me.RadioButton_proxy_ie.Location = New System.Drawing.Point(6, 17)
        Me.RadioButton_proxy_ie.Name = "RadioButton_proxy_ie"
        Me.RadioButton_proxy_ie.Size = New System.Drawing.Size(263, 17)
        Me.RadioButton_proxy_ie.TabIndex = 0
        Me.RadioButton_proxy_ie.TabStop = True
        Me.RadioButton_proxy_ie.Text = "Proxy configured with the Internet Explorer settings"
        Me.RadioButton_proxy_ie.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(13, 37)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(93, 13)
        Me.Label31.TabIndex = 23
        Me.Label31.Text = "Use proxy settings"
        '
        'ComboBox_proxy_enable
        '
        Me.ComboBox_proxy_enable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_proxy_enable.FormattingEnabled = True
        Me.ComboBox_proxy_enable.Location = New System.Drawing.Point(395, 34)
        Me.ComboBox_proxy_enable.Name = "ComboBox_proxy_enable"
        Me.ComboBox_proxy_enable.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox_proxy_enable.TabIndex = 22
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label29.Location = New System.Drawing.Point(13, 10)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(95, 18)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "Proxy Setting"
        '
        'ComboBox_proxy_bypassProxyOnLocal
        '
        Me.ComboBox_proxy_bypassProxyOnLocal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_proxy_bypassProxyOnLocal.FormattingEnabled = True
        Me.ComboBox_proxy_bypassProxyOnLocal.Location = New System.Drawing.Point(395, 61)
        Me.ComboBox_proxy_bypassProxyOnLocal.Name = "ComboBox_proxy_bypassProxyOnLocal"
        Me.ComboBox_proxy_bypassProxyOnLocal.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox_proxy_bypassProxyOnLocal.TabIndex = 23
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(13, 63)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(116, 13)
        Me.Label36.TabIndex = 3
        Me.Label36.Text = "Bypass Proxy On Local"
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.Panel7)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(738, 564)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "7-email"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.GhostWhite
        Me.Panel7.Controls.Add(Me.TextBox_smtp_email_title)
        Me.Panel7.Controls.Add(Me.Label45)
        Me.Panel7.Controls.Add(Me.TabControl2)
        Me.Panel7.Controls.Add(Me.GroupBox10)
        Me.Panel7.Controls.Add(Me.TextBox_smtpport)
        Me.Panel7.Controls.Add(Me.Label40)
        Me.Panel7.Controls.Add(Me.Label39)
        Me.Panel7.Controls.Add(Me.TextBox_smtphostname)
        Me.Panel7.Controls.Add(Me.Label38)
        Me.Panel7.Controls.Add(Me.Label11)
        Me.Panel7.Controls.Add(Me.ComboBox_sendemail)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(3, 3)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(732, 558)
        Me.Panel7.TabIndex = 3
        '
        'TextBox_smtp_email_title
        '
        Me.TextBox_smtp_email_title.Location = New System.Drawing.Point(159, 223)
        Me.TextBox_smtp_email_title.Name = "TextBox_smtp_email_title"
        Me.TextBox_smtp_email_title.Size = New System.Drawing.Size(357, 20)
        Me.TextBox_smtp_email_title.TabIndex = 25
        Me.TextBox_smtp_email_title.Text = "NetworkBXpress Warning Message"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(13, 226)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(55, 13)
        Me.Label45.TabIndex = 24
        Me.Label45.Text = "Email Title"
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage9)
        Me.TabControl2.Controls.Add(Me.TabPage10)
        Me.TabControl2.Location = New System.Drawing.Point(16, 249)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(500, 192)
        Me.TabControl2.TabIndex = 23
        '
        'TabPage9
        '
        Me.TabPage9.BackColor = System.Drawing.Color.GhostWhite
        Me.TabPage9.Controls.Add(Me.GroupBox11)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage9.Size = New System.Drawing.Size(492, 166)
        Me.TabPage9.TabIndex = 0
        Me.TabPage9.Text = "Recipient's"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Label44)
        Me.GroupBox11.Controls.Add(Me.TextBox_smtp_email_recipient)
        Me.GroupBox11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox11.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(486, 160)
        Me.GroupBox11.TabIndex = 22
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Email recipient's"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label44.ForeColor = System.Drawing.Color.Gray
        Me.Label44.Location = New System.Drawing.Point(3, 144)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(147, 13)
        Me.Label44.TabIndex = 22
        Me.Label44.Text = "each email recipient each line"
        '
        'TextBox_smtp_email_recipient
        '
        Me.TextBox_smtp_email_recipient.Dock = System.Windows.Forms.DockStyle.Top
        Me.TextBox_smtp_email_recipient.Location = New System.Drawing.Point(3, 16)
        Me.TextBox_smtp_email_recipient.Multiline = True
        Me.TextBox_smtp_email_recipient.Name = "TextBox_smtp_email_recipient"
        Me.TextBox_smtp_email_recipient.Size = New System.Drawing.Size(480, 125)
        Me.TextBox_smtp_email_recipient.TabIndex = 11
        '
        'TabPage10
        '
        Me.TabPage10.BackColor = System.Drawing.Color.GhostWhite
        Me.TabPage10.Controls.Add(Me.GroupBox4)
        Me.TabPage10.Location = New System.Drawing.Point(4, 22)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage10.Size = New System.Drawing.Size(492, 166)
        Me.TabPage10.TabIndex = 1
        Me.TabPage10.Text = "Message"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.TextBox_emailmessage)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox4.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(486, 160)
        Me.GroupBox4.TabIndex = 11
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "type in the email message"
        '
        'TextBox_emailmessage
        '
        Me.TextBox_emailmessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox_emailmessage.Location = New System.Drawing.Point(3, 16)
        Me.TextBox_emailmessage.Multiline = True
        Me.TextBox_emailmessage.Name = "TextBox_emailmessage"
        Me.TextBox_emailmessage.Size = New System.Drawing.Size(480, 141)
        Me.TextBox_emailmessage.TabIndex = 10
        Me.TextBox_emailmessage.Text = "The following items is encounter problem. Please ASAP solve the issues."
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label43)
        Me.GroupBox10.Controls.Add(Me.Label41)
        Me.GroupBox10.Controls.Add(Me.Label42)
        Me.GroupBox10.Controls.Add(Me.TextBox_smtp_origin_email)
        Me.GroupBox10.Controls.Add(Me.TextBox_smtp_origin_email_password)
        Me.GroupBox10.Location = New System.Drawing.Point(16, 120)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(500, 97)
        Me.GroupBox10.TabIndex = 21
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "SMTP Credential"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.ForeColor = System.Drawing.Color.Gray
        Me.Label43.Location = New System.Drawing.Point(9, 70)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(228, 13)
        Me.Label43.TabIndex = 21
        Me.Label43.Text = "origin, type in your email address and password"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(9, 20)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(128, 13)
        Me.Label41.TabIndex = 17
        Me.Label41.Text = "username / email address"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(9, 45)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(52, 13)
        Me.Label42.TabIndex = 20
        Me.Label42.Text = "password"
        '
        'TextBox_smtp_origin_email
        '
        Me.TextBox_smtp_origin_email.Location = New System.Drawing.Point(143, 17)
        Me.TextBox_smtp_origin_email.Name = "TextBox_smtp_origin_email"
        Me.TextBox_smtp_origin_email.Size = New System.Drawing.Size(351, 20)
        Me.TextBox_smtp_origin_email.TabIndex = 18
        Me.TextBox_smtp_origin_email.Text = "add@yourdomain.com"
        '
        'TextBox_smtp_origin_email_password
        '
        Me.TextBox_smtp_origin_email_password.Location = New System.Drawing.Point(143, 42)
        Me.TextBox_smtp_origin_email_password.Name = "TextBox_smtp_origin_email_password"
        Me.TextBox_smtp_origin_email_password.Size = New System.Drawing.Size(351, 20)
        Me.TextBox_smtp_origin_email_password.TabIndex = 19
        Me.TextBox_smtp_origin_email_password.Text = "password"
        '
        'TextBox_smtpport
        '
        Me.TextBox_smtpport.Location = New System.Drawing.Point(159, 94)
        Me.TextBox_smtpport.Name = "TextBox_smtpport"
        Me.TextBox_smtpport.Size = New System.Drawing.Size(357, 20)
        Me.TextBox_smtpport.TabIndex = 16
        Me.TextBox_smtpport.Text = "2525"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(13, 97)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(79, 13)
        Me.Label40.TabIndex = 15
        Me.Label40.Text = "SMTP Port No:"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(13, 71)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(88, 13)
        Me.Label39.TabIndex = 14
        Me.Label39.Text = "SMTP Hostname"
        '
        'TextBox_smtphostname
        '
        Me.TextBox_smtphostname.Location = New System.Drawing.Point(159, 68)
        Me.TextBox_smtphostname.Name = "TextBox_smtphostname"
        Me.TextBox_smtphostname.Size = New System.Drawing.Size(357, 20)
        Me.TextBox_smtphostname.TabIndex = 13
        Me.TextBox_smtphostname.Text = "sendmail.yourdomain.com"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label38.Location = New System.Drawing.Point(13, 10)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(101, 18)
        Me.Label38.TabIndex = 0
        Me.Label38.Text = "Email Options"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(13, 44)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(59, 13)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "Send email"
        '
        'ComboBox_sendemail
        '
        Me.ComboBox_sendemail.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_sendemail.FormattingEnabled = True
        Me.ComboBox_sendemail.Location = New System.Drawing.Point(395, 41)
        Me.ComboBox_sendemail.Name = "ComboBox_sendemail"
        Me.ComboBox_sendemail.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox_sendemail.TabIndex = 9
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.Panel8)
        Me.TabPage11.Location = New System.Drawing.Point(4, 22)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage11.Size = New System.Drawing.Size(738, 564)
        Me.TabPage11.TabIndex = 8
        Me.TabPage11.Text = "8-socket"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.GhostWhite
        Me.Panel8.Controls.Add(Me.Label46)
        Me.Panel8.Controls.Add(Me.Label47)
        Me.Panel8.Controls.Add(Me.Label48)
        Me.Panel8.Controls.Add(Me.TextBox_socket_profile_name)
        Me.Panel8.Controls.Add(Me.Label49)
        Me.Panel8.Controls.Add(Me.Label50)
        Me.Panel8.Controls.Add(Me.LinkLabel3)
        Me.Panel8.Controls.Add(Me.TextBox_socket_ipaddress)
        Me.Panel8.Controls.Add(Me.Label51)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(3, 3)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(732, 558)
        Me.Panel8.TabIndex = 1
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.ForeColor = System.Drawing.Color.Gray
        Me.Label46.Location = New System.Drawing.Point(13, 92)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(134, 13)
        Me.Label46.TabIndex = 9
        Me.Label46.Text = "Example : yyyyMMddhhmm"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.ForeColor = System.Drawing.Color.Gray
        Me.Label47.Location = New System.Drawing.Point(13, 158)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(231, 13)
        Me.Label47.TabIndex = 8
        Me.Label47.Text = "example : www.briroza.net or 127.0.0.1 or ipv6"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(13, 53)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(154, 13)
        Me.Label48.TabIndex = 7
        Me.Label48.Text = "a reference number or anything"
        '
        'TextBox_socket_profile_name
        '
        Me.TextBox_socket_profile_name.Location = New System.Drawing.Point(16, 69)
        Me.TextBox_socket_profile_name.Name = "TextBox_socket_profile_name"
        Me.TextBox_socket_profile_name.Size = New System.Drawing.Size(500, 20)
        Me.TextBox_socket_profile_name.TabIndex = 6
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.ForeColor = System.Drawing.Color.Navy
        Me.Label49.Location = New System.Drawing.Point(13, 40)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(67, 13)
        Me.Label49.TabIndex = 5
        Me.Label49.Text = "Profile Name"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(13, 115)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(178, 13)
        Me.Label50.TabIndex = 4
        Me.Label50.Text = "type in a website url or an ip address"
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.LinkArea = New System.Windows.Forms.LinkArea(2, 5)
        Me.LinkLabel3.Location = New System.Drawing.Point(230, 115)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(45, 17)
        Me.LinkLabel3.TabIndex = 2
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "( paste )"
        Me.ToolTip1.SetToolTip(Me.LinkLabel3, "paste from clipboard")
        Me.LinkLabel3.UseCompatibleTextRendering = True
        '
        'TextBox_socket_ipaddress
        '
        Me.TextBox_socket_ipaddress.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.TextBox_socket_ipaddress.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.AllUrl
        Me.TextBox_socket_ipaddress.Location = New System.Drawing.Point(16, 135)
        Me.TextBox_socket_ipaddress.Name = "TextBox_socket_ipaddress"
        Me.TextBox_socket_ipaddress.Size = New System.Drawing.Size(500, 20)
        Me.TextBox_socket_ipaddress.TabIndex = 1
        Me.TextBox_socket_ipaddress.Text = "127.0.0.1"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label51.Location = New System.Drawing.Point(13, 10)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(110, 18)
        Me.Label51.TabIndex = 0
        Me.Label51.Text = "Port Monitoring"
        '
        'TabPage12
        '
        Me.TabPage12.Controls.Add(Me.Panel9)
        Me.TabPage12.Location = New System.Drawing.Point(4, 22)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage12.Size = New System.Drawing.Size(738, 564)
        Me.TabPage12.TabIndex = 9
        Me.TabPage12.Text = "9-socket port"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.GhostWhite
        Me.Panel9.Controls.Add(Me.GroupBox12)
        Me.Panel9.Controls.Add(Me.Label57)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel9.Location = New System.Drawing.Point(3, 3)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(732, 558)
        Me.Panel9.TabIndex = 2
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.Label53)
        Me.GroupBox12.Controls.Add(Me.Label52)
        Me.GroupBox12.Controls.Add(Me.GroupBox20)
        Me.GroupBox12.Controls.Add(Me.Label54)
        Me.GroupBox12.Controls.Add(Me.GroupBox19)
        Me.GroupBox12.Controls.Add(Me.LinkLabel_socket_add)
        Me.GroupBox12.Controls.Add(Me.GroupBox18)
        Me.GroupBox12.Controls.Add(Me.GroupBox17)
        Me.GroupBox12.Controls.Add(Me.LinkLabel_test_socket)
        Me.GroupBox12.Controls.Add(Me.GroupBox16)
        Me.GroupBox12.Controls.Add(Me.GroupBox15)
        Me.GroupBox12.Controls.Add(Me.ListView_socket)
        Me.GroupBox12.Controls.Add(Me.GroupBox14)
        Me.GroupBox12.Controls.Add(Me.GroupBox13)
        Me.GroupBox12.Location = New System.Drawing.Point(16, 31)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(563, 511)
        Me.GroupBox12.TabIndex = 10
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "monitoring type and port"
        '
        'Label53
        '
        Me.Label53.ForeColor = System.Drawing.Color.Gray
        Me.Label53.Location = New System.Drawing.Point(6, 420)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(232, 88)
        Me.Label53.TabIndex = 11
        Me.Label53.Text = "Dgram :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Supports datagrams, which are connectionless, un" & _
            "reliable messages of a fixed (typically small) maximum length. Messages might be " & _
            "lost or duplicated and might arrive out of order."
        '
        'Label52
        '
        Me.Label52.ForeColor = System.Drawing.Color.Gray
        Me.Label52.Location = New System.Drawing.Point(244, 424)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(313, 84)
        Me.Label52.TabIndex = 5
        Me.Label52.Text = resources.GetString("Label52.Text")
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.ComboBox_socket_bind_ExclusiveAddressUse)
        Me.GroupBox20.Location = New System.Drawing.Point(323, 79)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(79, 51)
        Me.GroupBox20.TabIndex = 9
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "Bind"
        '
        'ComboBox_socket_bind_ExclusiveAddressUse
        '
        Me.ComboBox_socket_bind_ExclusiveAddressUse.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_socket_bind_ExclusiveAddressUse.FormattingEnabled = True
        Me.ComboBox_socket_bind_ExclusiveAddressUse.Location = New System.Drawing.Point(6, 19)
        Me.ComboBox_socket_bind_ExclusiveAddressUse.Name = "ComboBox_socket_bind_ExclusiveAddressUse"
        Me.ComboBox_socket_bind_ExclusiveAddressUse.Size = New System.Drawing.Size(58, 21)
        Me.ComboBox_socket_bind_ExclusiveAddressUse.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.ComboBox_socket_bind_ExclusiveAddressUse, "true if the Socket allows only one socket to bind to a specific port")
        '
        'Label54
        '
        Me.Label54.ForeColor = System.Drawing.Color.Gray
        Me.Label54.Location = New System.Drawing.Point(413, 19)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(145, 40)
        Me.Label54.TabIndex = 11
        Me.Label54.Text = "click on ""add selection"" to add port into monitoring list"
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.ComboBox_socket_DontFragment)
        Me.GroupBox19.Location = New System.Drawing.Point(323, 19)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(83, 51)
        Me.GroupBox19.TabIndex = 8
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "Fragment "
        '
        'ComboBox_socket_DontFragment
        '
        Me.ComboBox_socket_DontFragment.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_socket_DontFragment.FormattingEnabled = True
        Me.ComboBox_socket_DontFragment.Location = New System.Drawing.Point(6, 19)
        Me.ComboBox_socket_DontFragment.Name = "ComboBox_socket_DontFragment"
        Me.ComboBox_socket_DontFragment.Size = New System.Drawing.Size(58, 21)
        Me.ComboBox_socket_DontFragment.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.ComboBox_socket_DontFragment, "set the Don't Fragment flag")
        '
        'LinkLabel_socket_add
        '
        Me.LinkLabel_socket_add.AutoSize = True
        Me.LinkLabel_socket_add.Location = New System.Drawing.Point(412, 106)
        Me.LinkLabel_socket_add.Name = "LinkLabel_socket_add"
        Me.LinkLabel_socket_add.Size = New System.Drawing.Size(70, 13)
        Me.LinkLabel_socket_add.TabIndex = 4
        Me.LinkLabel_socket_add.TabStop = True
        Me.LinkLabel_socket_add.Text = "add selection"
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.ComboBox_socket_buffer_size)
        Me.GroupBox18.Location = New System.Drawing.Point(238, 79)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(79, 51)
        Me.GroupBox18.TabIndex = 7
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Buffer"
        '
        'ComboBox_socket_buffer_size
        '
        Me.ComboBox_socket_buffer_size.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_socket_buffer_size.FormattingEnabled = True
        Me.ComboBox_socket_buffer_size.Location = New System.Drawing.Point(6, 19)
        Me.ComboBox_socket_buffer_size.Name = "ComboBox_socket_buffer_size"
        Me.ComboBox_socket_buffer_size.Size = New System.Drawing.Size(66, 21)
        Me.ComboBox_socket_buffer_size.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.ComboBox_socket_buffer_size, "Set the buffer size ( K )")
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.ComboBox_socket_ttl)
        Me.GroupBox17.Location = New System.Drawing.Point(147, 79)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(83, 51)
        Me.GroupBox17.TabIndex = 6
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "TTL"
        '
        'ComboBox_socket_ttl
        '
        Me.ComboBox_socket_ttl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_socket_ttl.FormattingEnabled = True
        Me.ComboBox_socket_ttl.Location = New System.Drawing.Point(6, 19)
        Me.ComboBox_socket_ttl.Name = "ComboBox_socket_ttl"
        Me.ComboBox_socket_ttl.Size = New System.Drawing.Size(58, 21)
        Me.ComboBox_socket_ttl.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.ComboBox_socket_ttl, "Set the Time To Live (TTL)")
        '
        'LinkLabel_test_socket
        '
        Me.LinkLabel_test_socket.AutoSize = True
        Me.LinkLabel_test_socket.Location = New System.Drawing.Point(413, 79)
        Me.LinkLabel_test_socket.Name = "LinkLabel_test_socket"
        Me.LinkLabel_test_socket.Size = New System.Drawing.Size(69, 13)
        Me.LinkLabel_test_socket.TabIndex = 3
        Me.LinkLabel_test_socket.TabStop = True
        Me.LinkLabel_test_socket.Text = "test selection"
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.ComboBox_socket_timeout)
        Me.GroupBox16.Location = New System.Drawing.Point(238, 19)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(79, 51)
        Me.GroupBox16.TabIndex = 5
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Time Out"
        '
        'ComboBox_socket_timeout
        '
        Me.ComboBox_socket_timeout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_socket_timeout.FormattingEnabled = True
        Me.ComboBox_socket_timeout.Location = New System.Drawing.Point(6, 19)
        Me.ComboBox_socket_timeout.Name = "ComboBox_socket_timeout"
        Me.ComboBox_socket_timeout.Size = New System.Drawing.Size(66, 21)
        Me.ComboBox_socket_timeout.TabIndex = 19
        Me.ToolTip1.SetToolTip(Me.ComboBox_socket_timeout, "Set the timeout (second)")
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.TextBox_socket_port)
        Me.GroupBox15.Location = New System.Drawing.Point(147, 19)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(83, 51)
        Me.GroupBox15.TabIndex = 2
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Port Number"
        '
        'TextBox_socket_port
        '
        Me.TextBox_socket_port.Location = New System.Drawing.Point(6, 19)
        Me.TextBox_socket_port.Name = "TextBox_socket_port"
        Me.TextBox_socket_port.Size = New System.Drawing.Size(71, 20)
        Me.TextBox_socket_port.TabIndex = 0
        Me.TextBox_socket_port.Text = "80"
        '
        'ListView_socket
        '
        Me.ListView_socket.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9})
        Me.ListView_socket.FullRowSelect = True
        Me.ListView_socket.GridLines = True
        Me.ListView_socket.HideSelection = False
        Me.ListView_socket.Location = New System.Drawing.Point(6, 136)
        Me.ListView_socket.MultiSelect = False
        Me.ListView_socket.Name = "ListView_socket"
        Me.ListView_socket.Size = New System.Drawing.Size(551, 281)
        Me.ListView_socket.TabIndex = 8
        Me.ListView_socket.UseCompatibleStateImageBehavior = False
        Me.ListView_socket.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "SocketType"
        Me.ColumnHeader2.Width = 70
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Protocol"
        Me.ColumnHeader3.Width = 76
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Port Number"
        Me.ColumnHeader4.Width = 89
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "time out"
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "TTL"
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Buffer"
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Fragment"
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Bind"
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.RadioButton_socket_type_UDP)
        Me.GroupBox14.Controls.Add(Me.RadioButton_socket_type_tcp)
        Me.GroupBox14.Location = New System.Drawing.Point(6, 79)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(135, 51)
        Me.GroupBox14.TabIndex = 1
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Protocol Type"
        '
        'RadioButton_socket_type_UDP
        '
        Me.RadioButton_socket_type_UDP.AutoSize = True
        Me.RadioButton_socket_type_UDP.Location = New System.Drawing.Point(67, 19)
        Me.RadioButton_socket_type_UDP.Name = "RadioButton_socket_type_UDP"
        Me.RadioButton_socket_type_UDP.Size = New System.Drawing.Size(48, 17)
        Me.RadioButton_socket_type_UDP.TabIndex = 1
        Me.RadioButton_socket_type_UDP.Text = "UDP"
        Me.RadioButton_socket_type_UDP.UseVisualStyleBackColor = True
        '
        'RadioButton_socket_type_tcp
        '
        Me.RadioButton_socket_type_tcp.AutoSize = True
        Me.RadioButton_socket_type_tcp.Checked = True
        Me.RadioButton_socket_type_tcp.Location = New System.Drawing.Point(6, 19)
        Me.RadioButton_socket_type_tcp.Name = "RadioButton_socket_type_tcp"
        Me.RadioButton_socket_type_tcp.Size = New System.Drawing.Size(46, 17)
        Me.RadioButton_socket_type_tcp.TabIndex = 0
        Me.RadioButton_socket_type_tcp.TabStop = True
        Me.RadioButton_socket_type_tcp.Text = "TCP"
        Me.RadioButton_socket_type_tcp.UseVisualStyleBackColor = True
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.RadioButton_socket_type_Dgram)
        Me.GroupBox13.Controls.Add(Me.RadioButton_socket_type_Stream)
        Me.GroupBox13.Location = New System.Drawing.Point(6, 19)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(135, 51)
        Me.GroupBox13.TabIndex = 0
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Socket Type"
        '
        'RadioButton_socket_type_Dgram
        '
        Me.RadioButton_socket_type_Dgram.AutoSize = True
        Me.RadioButton_socket_type_Dgram.Location = New System.Drawing.Point(70, 20)
        Me.RadioButton_socket_type_Dgram.Name = "RadioButton_socket_type_Dgram"
        Me.RadioButton_socket_type_Dgram.Size = New System.Drawing.Size(56, 17)
        Me.RadioButton_socket_type_Dgram.TabIndex = 1
        Me.RadioButton_socket_type_Dgram.Text = "Dgram"
        Me.RadioButton_socket_type_Dgram.UseVisualStyleBackColor = True
        '
        'RadioButton_socket_type_Stream
        '
        Me.RadioButton_socket_type_Stream.AutoSize = True
        Me.RadioButton_socket_type_Stream.Checked = True
        Me.RadioButton_socket_type_Stream.Location = New System.Drawing.Point(6, 20)
        Me.RadioButton_socket_type_Stream.Name = "RadioButton_socket_type_Stream"
        Me.RadioButton_socket_type_Stream.Size = New System.Drawing.Size(58, 17)
        Me.RadioButton_socket_type_Stream.TabIndex = 0
        Me.RadioButton_socket_type_Stream.TabStop = True
        Me.RadioButton_socket_type_Stream.Text = "Stream"
        Me.RadioButton_socket_type_Stream.UseVisualStyleBackColor = True
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label57.Location = New System.Drawing.Point(13, 10)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(44, 18)
        Me.Label57.TabIndex = 0
        Me.Label57.Text = "Ports"
        '
        'newprofile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BackgroundImage = Global.NetworkBXpress.My.Resources.Resources.blue
        Me.Controls.Add(Me.SplitContainer1)
        Me.Name = "newprofile"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.Size = New System.Drawing.Size(950, 600)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel0.ResumeLayout(False)
        Me.Panel0.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.GroupBox_proxy_00.ResumeLayout(False)
        Me.GroupBox_proxy_02.ResumeLayout(False)
        Me.GroupBox_proxy_02.PerformLayout()
        Me.GroupBox_proxy_01.ResumeLayout(False)
        Me.GroupBox_proxy_01.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage9.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.TabPage10.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.TabPage11.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.TabPage12.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
