<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class system_settings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(system_settings))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SplitContainer_bg = New System.Windows.Forms.SplitContainer()
        Me.ListView_button = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBox_log_max_size = New System.Windows.Forms.ComboBox()
        Me.LinkLabel_browse_logfile_location = New System.Windows.Forms.LinkLabel()
        Me.Label_log_file_location = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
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
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Panel3 = New System.Windows.Forms.Panel()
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
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox_ipmap_external = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox_ipmap_internal = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label_geo_status = New System.Windows.Forms.Label()
        Me.GroupBox_geo_backup = New System.Windows.Forms.GroupBox()
        Me.Button_geo_restore = New System.Windows.Forms.Button()
        Me.Button_geo_backup = New System.Windows.Forms.Button()
        Me.CheckBox_geo_highspeed = New System.Windows.Forms.CheckBox()
        Me.ProgressBar_geo_01 = New System.Windows.Forms.ProgressBar()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LinkLabel_geo = New System.Windows.Forms.LinkLabel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Button_update_geolocation_db = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.SplitContainer_bg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer_bg.Panel1.SuspendLayout()
        Me.SplitContainer_bg.Panel2.SuspendLayout()
        Me.SplitContainer_bg.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox_proxy_00.SuspendLayout()
        Me.GroupBox_proxy_02.SuspendLayout()
        Me.GroupBox_proxy_01.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox_geo_backup.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(34, 498)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'SplitContainer_bg
        '
        Me.SplitContainer_bg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer_bg.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer_bg.IsSplitterFixed = True
        Me.SplitContainer_bg.Location = New System.Drawing.Point(5, 5)
        Me.SplitContainer_bg.Name = "SplitContainer_bg"
        '
        'SplitContainer_bg.Panel1
        '
        Me.SplitContainer_bg.Panel1.Controls.Add(Me.ListView_button)
        Me.SplitContainer_bg.Panel1.Controls.Add(Me.TableLayoutPanel1)
        Me.SplitContainer_bg.Panel1.Padding = New System.Windows.Forms.Padding(5)
        '
        'SplitContainer_bg.Panel2
        '
        Me.SplitContainer_bg.Panel2.Controls.Add(Me.TabControl1)
        Me.SplitContainer_bg.Size = New System.Drawing.Size(791, 535)
        Me.SplitContainer_bg.SplitterDistance = 224
        Me.SplitContainer_bg.TabIndex = 1
        '
        'ListView_button
        '
        Me.ListView_button.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView_button.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.ListView_button.Dock = System.Windows.Forms.DockStyle.Top
        Me.ListView_button.FullRowSelect = True
        Me.ListView_button.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListView_button.Location = New System.Drawing.Point(5, 5)
        Me.ListView_button.MultiSelect = False
        Me.ListView_button.Name = "ListView_button"
        Me.ListView_button.Scrollable = False
        Me.ListView_button.Size = New System.Drawing.Size(214, 287)
        Me.ListView_button.TabIndex = 0
        Me.ListView_button.UseCompatibleStateImageBehavior = False
        Me.ListView_button.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Options"
        Me.ColumnHeader1.Width = 214
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(563, 535)
        Me.TabControl1.TabIndex = 0
        Me.TabControl1.Visible = False
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(555, 509)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "1 - log"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.GhostWhite
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.ComboBox_log_max_size)
        Me.Panel1.Controls.Add(Me.LinkLabel_browse_logfile_location)
        Me.Panel1.Controls.Add(Me.Label_log_file_location)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(549, 503)
        Me.Panel1.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(13, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 18)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Event Log"
        '
        'ComboBox_log_max_size
        '
        Me.ComboBox_log_max_size.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_log_max_size.FormattingEnabled = True
        Me.ComboBox_log_max_size.Location = New System.Drawing.Point(411, 35)
        Me.ComboBox_log_max_size.Name = "ComboBox_log_max_size"
        Me.ComboBox_log_max_size.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox_log_max_size.TabIndex = 17
        '
        'LinkLabel_browse_logfile_location
        '
        Me.LinkLabel_browse_logfile_location.AutoSize = True
        Me.LinkLabel_browse_logfile_location.Location = New System.Drawing.Point(491, 77)
        Me.LinkLabel_browse_logfile_location.Name = "LinkLabel_browse_logfile_location"
        Me.LinkLabel_browse_logfile_location.Size = New System.Drawing.Size(41, 13)
        Me.LinkLabel_browse_logfile_location.TabIndex = 4
        Me.LinkLabel_browse_logfile_location.TabStop = True
        Me.LinkLabel_browse_logfile_location.Text = "browse"
        '
        'Label_log_file_location
        '
        Me.Label_log_file_location.AutoEllipsis = True
        Me.Label_log_file_location.ForeColor = System.Drawing.Color.Gray
        Me.Label_log_file_location.Location = New System.Drawing.Point(106, 77)
        Me.Label_log_file_location.Name = "Label_log_file_location"
        Me.Label_log_file_location.Size = New System.Drawing.Size(379, 23)
        Me.Label_log_file_location.TabIndex = 3
        Me.Label_log_file_location.Text = "path"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(13, 77)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(87, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Log file location :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(113, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Log file size limit ( MB )"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Panel2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(555, 509)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "2-email"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.GhostWhite
        Me.Panel2.Controls.Add(Me.TextBox_smtp_email_title)
        Me.Panel2.Controls.Add(Me.Label45)
        Me.Panel2.Controls.Add(Me.TabControl2)
        Me.Panel2.Controls.Add(Me.GroupBox10)
        Me.Panel2.Controls.Add(Me.TextBox_smtpport)
        Me.Panel2.Controls.Add(Me.Label40)
        Me.Panel2.Controls.Add(Me.Label39)
        Me.Panel2.Controls.Add(Me.TextBox_smtphostname)
        Me.Panel2.Controls.Add(Me.Label38)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.ComboBox_sendemail)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(549, 503)
        Me.Panel2.TabIndex = 4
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
        Me.Label44.Size = New System.Drawing.Size(187, 13)
        Me.Label44.TabIndex = 22
        Me.Label44.Text = "each email recipient address each line"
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
        Me.TextBox_smtp_origin_email.Text = "address@yourdomain.com"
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
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Panel3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(555, 509)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "3-proxy"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.GhostWhite
        Me.Panel3.Controls.Add(Me.GroupBox_proxy_00)
        Me.Panel3.Controls.Add(Me.Label31)
        Me.Panel3.Controls.Add(Me.ComboBox_proxy_enable)
        Me.Panel3.Controls.Add(Me.Label29)
        Me.Panel3.Controls.Add(Me.ComboBox_proxy_bypassProxyOnLocal)
        Me.Panel3.Controls.Add(Me.Label36)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(549, 503)
        Me.Panel3.TabIndex = 4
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
        Me.GroupBox_proxy_02.Enabled = False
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
        Me.RadioButton_proxy_method03.Text = "method 3, specified host and port number,a Uri instance of the form http:// Host " & _
            ": Port."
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
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Panel4)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(555, 509)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "4-geolocation"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.GhostWhite
        Me.Panel4.Controls.Add(Me.GroupBox3)
        Me.Panel4.Controls.Add(Me.GroupBox2)
        Me.Panel4.Controls.Add(Me.GroupBox1)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(3, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(549, 503)
        Me.Panel4.TabIndex = 1
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.TextBox_ipmap_external)
        Me.GroupBox3.Location = New System.Drawing.Point(16, 112)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(519, 71)
        Me.GroupBox3.TabIndex = 22
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "external reference"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Gray
        Me.Label9.Location = New System.Drawing.Point(6, 39)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(123, 13)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "example : url<ipaddress>"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 19)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(41, 13)
        Me.Label8.TabIndex = 21
        Me.Label8.Text = "map url"
        '
        'TextBox_ipmap_external
        '
        Me.TextBox_ipmap_external.Location = New System.Drawing.Point(91, 16)
        Me.TextBox_ipmap_external.Name = "TextBox_ipmap_external"
        Me.TextBox_ipmap_external.Size = New System.Drawing.Size(422, 20)
        Me.TextBox_ipmap_external.TabIndex = 20
        Me.TextBox_ipmap_external.Text = "http://www.checksitetraffic.com/ip_address/<ipaddress>"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.TextBox_ipmap_internal)
        Me.GroupBox2.Location = New System.Drawing.Point(16, 35)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(519, 71)
        Me.GroupBox2.TabIndex = 21
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "internal database"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Gray
        Me.Label10.Location = New System.Drawing.Point(6, 39)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(434, 13)
        Me.Label10.TabIndex = 23
        Me.Label10.Text = "example : http://maps.google.com/maps?q=<latitude>,+-<longitude>+(<text>)&iwloc=A&hl=en" & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 19)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 13)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "map url"
        '
        'TextBox_ipmap_internal
        '
        Me.TextBox_ipmap_internal.Location = New System.Drawing.Point(91, 16)
        Me.TextBox_ipmap_internal.Name = "TextBox_ipmap_internal"
        Me.TextBox_ipmap_internal.Size = New System.Drawing.Size(422, 20)
        Me.TextBox_ipmap_internal.TabIndex = 20
        Me.TextBox_ipmap_internal.Text = "http://maps.google.com/maps?q=<latitude>,+<longitude>+(<text>)&iwloc=A&hl=en"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label_geo_status)
        Me.GroupBox1.Controls.Add(Me.GroupBox_geo_backup)
        Me.GroupBox1.Controls.Add(Me.CheckBox_geo_highspeed)
        Me.GroupBox1.Controls.Add(Me.ProgressBar_geo_01)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.LinkLabel_geo)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Button_update_geolocation_db)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 255)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(519, 171)
        Me.GroupBox1.TabIndex = 19
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Database - not in use"
        Me.GroupBox1.Visible = False
        '
        'Label_geo_status
        '
        Me.Label_geo_status.AutoSize = True
        Me.Label_geo_status.Location = New System.Drawing.Point(266, 62)
        Me.Label_geo_status.Name = "Label_geo_status"
        Me.Label_geo_status.Size = New System.Drawing.Size(13, 13)
        Me.Label_geo_status.TabIndex = 28
        Me.Label_geo_status.Text = ".."
        '
        'GroupBox_geo_backup
        '
        Me.GroupBox_geo_backup.Controls.Add(Me.Button_geo_restore)
        Me.GroupBox_geo_backup.Controls.Add(Me.Button_geo_backup)
        Me.GroupBox_geo_backup.Location = New System.Drawing.Point(16, 110)
        Me.GroupBox_geo_backup.Name = "GroupBox_geo_backup"
        Me.GroupBox_geo_backup.Size = New System.Drawing.Size(475, 55)
        Me.GroupBox_geo_backup.TabIndex = 27
        Me.GroupBox_geo_backup.TabStop = False
        Me.GroupBox_geo_backup.Text = "restore / backup"
        '
        'Button_geo_restore
        '
        Me.Button_geo_restore.Location = New System.Drawing.Point(163, 19)
        Me.Button_geo_restore.Name = "Button_geo_restore"
        Me.Button_geo_restore.Size = New System.Drawing.Size(182, 23)
        Me.Button_geo_restore.TabIndex = 25
        Me.Button_geo_restore.Text = "restore when something wrong"
        Me.Button_geo_restore.UseVisualStyleBackColor = True
        '
        'Button_geo_backup
        '
        Me.Button_geo_backup.Location = New System.Drawing.Point(6, 19)
        Me.Button_geo_backup.Name = "Button_geo_backup"
        Me.Button_geo_backup.Size = New System.Drawing.Size(151, 23)
        Me.Button_geo_backup.TabIndex = 24
        Me.Button_geo_backup.Text = "backup before update"
        Me.Button_geo_backup.UseVisualStyleBackColor = True
        '
        'CheckBox_geo_highspeed
        '
        Me.CheckBox_geo_highspeed.AutoSize = True
        Me.CheckBox_geo_highspeed.Location = New System.Drawing.Point(16, 61)
        Me.CheckBox_geo_highspeed.Name = "CheckBox_geo_highspeed"
        Me.CheckBox_geo_highspeed.Size = New System.Drawing.Size(244, 17)
        Me.CheckBox_geo_highspeed.TabIndex = 26
        Me.CheckBox_geo_highspeed.Text = "high speed - consuming huge system resource"
        Me.CheckBox_geo_highspeed.UseVisualStyleBackColor = True
        '
        'ProgressBar_geo_01
        '
        Me.ProgressBar_geo_01.Location = New System.Drawing.Point(255, 32)
        Me.ProgressBar_geo_01.Name = "ProgressBar_geo_01"
        Me.ProgressBar_geo_01.Size = New System.Drawing.Size(150, 23)
        Me.ProgressBar_geo_01.Step = 1
        Me.ProgressBar_geo_01.TabIndex = 23
        Me.ProgressBar_geo_01.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(13, 81)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(306, 13)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "Download the Database ( hip_ip4_city_lat_lng.csv ) from this url"
        '
        'LinkLabel_geo
        '
        Me.LinkLabel_geo.AutoSize = True
        Me.LinkLabel_geo.Location = New System.Drawing.Point(13, 94)
        Me.LinkLabel_geo.Name = "LinkLabel_geo"
        Me.LinkLabel_geo.Size = New System.Drawing.Size(178, 13)
        Me.LinkLabel_geo.TabIndex = 21
        Me.LinkLabel_geo.TabStop = True
        Me.LinkLabel_geo.Text = "http://www.hostip.info/dl/index.html"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Gray
        Me.Label5.Location = New System.Drawing.Point(13, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(392, 13)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "this may take a while when processing update csv to xml, about 60 minute above."
        '
        'Button_update_geolocation_db
        '
        Me.Button_update_geolocation_db.Image = CType(resources.GetObject("Button_update_geolocation_db.Image"), System.Drawing.Image)
        Me.Button_update_geolocation_db.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_update_geolocation_db.Location = New System.Drawing.Point(16, 32)
        Me.Button_update_geolocation_db.Name = "Button_update_geolocation_db"
        Me.Button_update_geolocation_db.Size = New System.Drawing.Size(221, 23)
        Me.Button_update_geolocation_db.TabIndex = 0
        Me.Button_update_geolocation_db.Text = "update database"
        Me.Button_update_geolocation_db.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(13, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 18)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "GeoLocation"
        '
        'system_settings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = My.Resources.Resources.blue
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(801, 545)
        Me.Controls.Add(Me.SplitContainer_bg)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "system_settings"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Settings"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.SplitContainer_bg.Panel1.ResumeLayout(False)
        Me.SplitContainer_bg.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer_bg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer_bg.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage9.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.TabPage10.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.GroupBox_proxy_00.ResumeLayout(False)
        Me.GroupBox_proxy_02.ResumeLayout(False)
        Me.GroupBox_proxy_02.PerformLayout()
        Me.GroupBox_proxy_01.ResumeLayout(False)
        Me.GroupBox_proxy_01.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox_geo_backup.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents SplitContainer_bg As System.Windows.Forms.SplitContainer
    Friend WithEvents ListView_button As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel_browse_logfile_location As System.Windows.Forms.LinkLabel
    Friend WithEvents Label_log_file_location As System.Windows.Forms.Label
    Friend WithEvents ComboBox_log_max_size As System.Windows.Forms.ComboBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TextBox_smtp_email_title As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents TextBox_smtp_email_recipient As System.Windows.Forms.TextBox
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_emailmessage As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents TextBox_smtp_origin_email As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_smtp_origin_email_password As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_smtpport As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents TextBox_smtphostname As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_sendemail As System.Windows.Forms.ComboBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox_proxy_00 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox_proxy_02 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton_proxy_method04 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox_proxy_port_number As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_proxy_address As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox_proxy_01 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_proxy_domain As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_proxy_password As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_proxy_username As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents RadioButton_proxy_method01 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_proxy_method02 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_proxy_method03 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton_proxy_user As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_proxy_ie As System.Windows.Forms.RadioButton
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_proxy_enable As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_proxy_bypassProxyOnLocal As System.Windows.Forms.ComboBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button_update_geolocation_db As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel_geo As System.Windows.Forms.LinkLabel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar_geo_01 As System.Windows.Forms.ProgressBar
    Friend WithEvents Button_geo_restore As System.Windows.Forms.Button
    Friend WithEvents Button_geo_backup As System.Windows.Forms.Button
    Friend WithEvents CheckBox_geo_highspeed As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox_geo_backup As System.Windows.Forms.GroupBox
    Friend WithEvents Label_geo_status As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox_ipmap_internal As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox_ipmap_external As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label

End Class
