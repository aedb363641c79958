<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class event_viewer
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(event_viewer))
        Me.SplitContainer_bg = New System.Windows.Forms.SplitContainer()
        Me.ListView_button = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripComboBox_log_db = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_load_log = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel_log_total_rows = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel_record = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel_page_of_page = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_page_first = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_page_last = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_page_before = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_page_next = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_export = New System.Windows.Forms.ToolStripButton()
        Me.ListView_Log_page = New System.Windows.Forms.ListView()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox_filter_03 = New System.Windows.Forms.GroupBox()
        Me.ComboBox_filter_selected_color_01 = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.DateTimePicker_filter_04 = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DateTimePicker_filter_03 = New System.Windows.Forms.DateTimePicker()
        Me.ComboBox_filter_selected_object_02 = New System.Windows.Forms.ComboBox()
        Me.RadioButton_filter_03 = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox_filter_02 = New System.Windows.Forms.GroupBox()
        Me.DateTimePicker_filter_02 = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DateTimePicker_filter_01 = New System.Windows.Forms.DateTimePicker()
        Me.ComboBox_filter_selected_object_01 = New System.Windows.Forms.ComboBox()
        Me.GroupBox_filter_01 = New System.Windows.Forms.GroupBox()
        Me.ComboBox_filter_selected_object = New System.Windows.Forms.ComboBox()
        Me.RadioButton_filter_02 = New System.Windows.Forms.RadioButton()
        Me.RadioButton_filter_00 = New System.Windows.Forms.RadioButton()
        Me.RadioButton_filter_01 = New System.Windows.Forms.RadioButton()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.SplitContainer_logmanager = New System.Windows.Forms.SplitContainer()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_manager_delete = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.ListView_logmanager = New System.Windows.Forms.ListView()
        CType(Me.SplitContainer_bg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer_bg.Panel1.SuspendLayout()
        Me.SplitContainer_bg.Panel2.SuspendLayout()
        Me.SplitContainer_bg.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox_filter_03.SuspendLayout()
        Me.GroupBox_filter_02.SuspendLayout()
        Me.GroupBox_filter_01.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.SplitContainer_logmanager, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer_logmanager.Panel1.SuspendLayout()
        Me.SplitContainer_logmanager.Panel2.SuspendLayout()
        Me.SplitContainer_logmanager.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer_bg
        '
        Me.SplitContainer_bg.BackColor = System.Drawing.Color.White
        Me.SplitContainer_bg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer_bg.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer_bg.IsSplitterFixed = True
        Me.SplitContainer_bg.Location = New System.Drawing.Point(5, 5)
        Me.SplitContainer_bg.Name = "SplitContainer_bg"
        '
        'SplitContainer_bg.Panel1
        '
        Me.SplitContainer_bg.Panel1.Controls.Add(Me.ListView_button)
        Me.SplitContainer_bg.Panel1.Padding = New System.Windows.Forms.Padding(5)
        '
        'SplitContainer_bg.Panel2
        '
        Me.SplitContainer_bg.Panel2.Controls.Add(Me.TabControl1)
        Me.SplitContainer_bg.Size = New System.Drawing.Size(1017, 472)
        Me.SplitContainer_bg.SplitterDistance = 201
        Me.SplitContainer_bg.TabIndex = 0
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
        Me.ListView_button.Size = New System.Drawing.Size(191, 287)
        Me.ListView_button.TabIndex = 0
        Me.ListView_button.UseCompatibleStateImageBehavior = False
        Me.ListView_button.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = ""
        Me.ColumnHeader1.Width = 250
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(812, 472)
        Me.TabControl1.TabIndex = 0
        Me.TabControl1.Visible = False
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(804, 446)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.SplitContainer1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(5)
        Me.Panel1.Size = New System.Drawing.Size(798, 440)
        Me.Panel1.TabIndex = 0
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(5, 5)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.ToolStrip1)
        Me.SplitContainer1.Panel1.Margin = New System.Windows.Forms.Padding(1)
        Me.SplitContainer1.Panel1.Padding = New System.Windows.Forms.Padding(1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.ListView_Log_page)
        Me.SplitContainer1.Size = New System.Drawing.Size(788, 430)
        Me.SplitContainer1.SplitterDistance = 33
        Me.SplitContainer1.TabIndex = 0
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.White
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripComboBox_log_db, Me.ToolStripSeparator6, Me.ToolStripButton_load_log, Me.ToolStripSeparator1, Me.ToolStripLabel_log_total_rows, Me.ToolStripLabel_record, Me.ToolStripSeparator2, Me.ToolStripLabel1, Me.ToolStripLabel_page_of_page, Me.ToolStripSeparator5, Me.ToolStripButton_page_first, Me.ToolStripButton_page_last, Me.ToolStripSeparator3, Me.ToolStripButton_page_before, Me.ToolStripButton_page_next, Me.ToolStripSeparator4, Me.ToolStripButton_export})
        Me.ToolStrip1.Location = New System.Drawing.Point(1, 1)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(786, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripComboBox_log_db
        '
        Me.ToolStripComboBox_log_db.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ToolStripComboBox_log_db.Name = "ToolStripComboBox_log_db"
        Me.ToolStripComboBox_log_db.Size = New System.Drawing.Size(280, 25)
        Me.ToolStripComboBox_log_db.ToolTipText = "select log database"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton_load_log
        '
        Me.ToolStripButton_load_log.Image = CType(resources.GetObject("ToolStripButton_load_log.Image"), System.Drawing.Image)
        Me.ToolStripButton_load_log.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_load_log.Name = "ToolStripButton_load_log"
        Me.ToolStripButton_load_log.Size = New System.Drawing.Size(103, 22)
        Me.ToolStripButton_load_log.Text = "Load / Refresh"
        Me.ToolStripButton_load_log.ToolTipText = "Load or refresh the log"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel_log_total_rows
        '
        Me.ToolStripLabel_log_total_rows.Name = "ToolStripLabel_log_total_rows"
        Me.ToolStripLabel_log_total_rows.Size = New System.Drawing.Size(13, 22)
        Me.ToolStripLabel_log_total_rows.Text = "0"
        Me.ToolStripLabel_log_total_rows.ToolTipText = "total records"
        '
        'ToolStripLabel_record
        '
        Me.ToolStripLabel_record.Name = "ToolStripLabel_record"
        Me.ToolStripLabel_record.Size = New System.Drawing.Size(46, 22)
        Me.ToolStripLabel_record.Text = "records"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(33, 22)
        Me.ToolStripLabel1.Text = "Page"
        '
        'ToolStripLabel_page_of_page
        '
        Me.ToolStripLabel_page_of_page.Name = "ToolStripLabel_page_of_page"
        Me.ToolStripLabel_page_of_page.Size = New System.Drawing.Size(36, 22)
        Me.ToolStripLabel_page_of_page.Text = "0 of 0"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton_page_first
        '
        Me.ToolStripButton_page_first.Image = CType(resources.GetObject("ToolStripButton_page_first.Image"), System.Drawing.Image)
        Me.ToolStripButton_page_first.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_page_first.Name = "ToolStripButton_page_first"
        Me.ToolStripButton_page_first.Size = New System.Drawing.Size(76, 22)
        Me.ToolStripButton_page_first.Text = "first page"
        '
        'ToolStripButton_page_last
        '
        Me.ToolStripButton_page_last.Image = CType(resources.GetObject("ToolStripButton_page_last.Image"), System.Drawing.Image)
        Me.ToolStripButton_page_last.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_page_last.Name = "ToolStripButton_page_last"
        Me.ToolStripButton_page_last.Size = New System.Drawing.Size(74, 22)
        Me.ToolStripButton_page_last.Text = "last page"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton_page_before
        '
        Me.ToolStripButton_page_before.Image = CType(resources.GetObject("ToolStripButton_page_before.Image"), System.Drawing.Image)
        Me.ToolStripButton_page_before.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_page_before.Name = "ToolStripButton_page_before"
        Me.ToolStripButton_page_before.Size = New System.Drawing.Size(52, 22)
        Me.ToolStripButton_page_before.Text = "back"
        '
        'ToolStripButton_page_next
        '
        Me.ToolStripButton_page_next.Image = CType(resources.GetObject("ToolStripButton_page_next.Image"), System.Drawing.Image)
        Me.ToolStripButton_page_next.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_page_next.Name = "ToolStripButton_page_next"
        Me.ToolStripButton_page_next.Size = New System.Drawing.Size(49, 20)
        Me.ToolStripButton_page_next.Text = "next"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton_export
        '
        Me.ToolStripButton_export.Image = CType(resources.GetObject("ToolStripButton_export.Image"), System.Drawing.Image)
        Me.ToolStripButton_export.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_export.Name = "ToolStripButton_export"
        Me.ToolStripButton_export.Size = New System.Drawing.Size(60, 20)
        Me.ToolStripButton_export.Text = "export"
        Me.ToolStripButton_export.ToolTipText = "export current data"
        '
        'ListView_Log_page
        '
        Me.ListView_Log_page.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView_Log_page.FullRowSelect = True
        Me.ListView_Log_page.GridLines = True
        Me.ListView_Log_page.Location = New System.Drawing.Point(0, 0)
        Me.ListView_Log_page.MultiSelect = False
        Me.ListView_Log_page.Name = "ListView_Log_page"
        Me.ListView_Log_page.Size = New System.Drawing.Size(788, 393)
        Me.ListView_Log_page.TabIndex = 0
        Me.ListView_Log_page.UseCompatibleStateImageBehavior = False
        Me.ListView_Log_page.View = System.Windows.Forms.View.Details
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Panel2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(804, 446)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(5)
        Me.Panel2.Size = New System.Drawing.Size(798, 440)
        Me.Panel2.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox_filter_03)
        Me.GroupBox1.Controls.Add(Me.RadioButton_filter_03)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.GroupBox_filter_02)
        Me.GroupBox1.Controls.Add(Me.GroupBox_filter_01)
        Me.GroupBox1.Controls.Add(Me.RadioButton_filter_02)
        Me.GroupBox1.Controls.Add(Me.RadioButton_filter_00)
        Me.GroupBox1.Controls.Add(Me.RadioButton_filter_01)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(5, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(788, 430)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Filter"
        '
        'GroupBox_filter_03
        '
        Me.GroupBox_filter_03.Controls.Add(Me.ComboBox_filter_selected_color_01)
        Me.GroupBox_filter_03.Controls.Add(Me.Label6)
        Me.GroupBox_filter_03.Controls.Add(Me.DateTimePicker_filter_04)
        Me.GroupBox_filter_03.Controls.Add(Me.Label4)
        Me.GroupBox_filter_03.Controls.Add(Me.Label5)
        Me.GroupBox_filter_03.Controls.Add(Me.DateTimePicker_filter_03)
        Me.GroupBox_filter_03.Controls.Add(Me.ComboBox_filter_selected_object_02)
        Me.GroupBox_filter_03.Enabled = False
        Me.GroupBox_filter_03.Location = New System.Drawing.Point(25, 293)
        Me.GroupBox_filter_03.Name = "GroupBox_filter_03"
        Me.GroupBox_filter_03.Size = New System.Drawing.Size(678, 115)
        Me.GroupBox_filter_03.TabIndex = 9
        Me.GroupBox_filter_03.TabStop = False
        Me.GroupBox_filter_03.Text = "source and date"
        '
        'ComboBox_filter_selected_color_01
        '
        Me.ComboBox_filter_selected_color_01.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_filter_selected_color_01.FormattingEnabled = True
        Me.ComboBox_filter_selected_color_01.Location = New System.Drawing.Point(102, 81)
        Me.ComboBox_filter_selected_color_01.Name = "ComboBox_filter_selected_color_01"
        Me.ComboBox_filter_selected_color_01.Size = New System.Drawing.Size(200, 21)
        Me.ComboBox_filter_selected_color_01.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 84)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 13)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Status Code"
        '
        'DateTimePicker_filter_04
        '
        Me.DateTimePicker_filter_04.CustomFormat = "yyyy/MM/dd hh:mm:ss tt"
        Me.DateTimePicker_filter_04.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker_filter_04.Location = New System.Drawing.Point(330, 52)
        Me.DateTimePicker_filter_04.Name = "DateTimePicker_filter_04"
        Me.DateTimePicker_filter_04.Size = New System.Drawing.Size(200, 20)
        Me.DateTimePicker_filter_04.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(308, 57)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(16, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "to"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(79, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Datetime range"
        '
        'DateTimePicker_filter_03
        '
        Me.DateTimePicker_filter_03.CustomFormat = "yyyy/MM/dd hh:mm:ss tt"
        Me.DateTimePicker_filter_03.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker_filter_03.Location = New System.Drawing.Point(102, 52)
        Me.DateTimePicker_filter_03.Name = "DateTimePicker_filter_03"
        Me.DateTimePicker_filter_03.Size = New System.Drawing.Size(200, 20)
        Me.DateTimePicker_filter_03.TabIndex = 5
        '
        'ComboBox_filter_selected_object_02
        '
        Me.ComboBox_filter_selected_object_02.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_filter_selected_object_02.FormattingEnabled = True
        Me.ComboBox_filter_selected_object_02.Location = New System.Drawing.Point(6, 19)
        Me.ComboBox_filter_selected_object_02.Name = "ComboBox_filter_selected_object_02"
        Me.ComboBox_filter_selected_object_02.Size = New System.Drawing.Size(662, 21)
        Me.ComboBox_filter_selected_object_02.TabIndex = 4
        '
        'RadioButton_filter_03
        '
        Me.RadioButton_filter_03.AutoSize = True
        Me.RadioButton_filter_03.Enabled = False
        Me.RadioButton_filter_03.Location = New System.Drawing.Point(6, 270)
        Me.RadioButton_filter_03.Name = "RadioButton_filter_03"
        Me.RadioButton_filter_03.Size = New System.Drawing.Size(230, 17)
        Me.RadioButton_filter_03.TabIndex = 8
        Me.RadioButton_filter_03.Text = "only selected source , date and status color"
        Me.RadioButton_filter_03.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Location = New System.Drawing.Point(6, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(293, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "after changed selection, goto log viewer and load data again"
        '
        'GroupBox_filter_02
        '
        Me.GroupBox_filter_02.Controls.Add(Me.DateTimePicker_filter_02)
        Me.GroupBox_filter_02.Controls.Add(Me.Label2)
        Me.GroupBox_filter_02.Controls.Add(Me.Label1)
        Me.GroupBox_filter_02.Controls.Add(Me.DateTimePicker_filter_01)
        Me.GroupBox_filter_02.Controls.Add(Me.ComboBox_filter_selected_object_01)
        Me.GroupBox_filter_02.Enabled = False
        Me.GroupBox_filter_02.Location = New System.Drawing.Point(25, 178)
        Me.GroupBox_filter_02.Name = "GroupBox_filter_02"
        Me.GroupBox_filter_02.Size = New System.Drawing.Size(678, 86)
        Me.GroupBox_filter_02.TabIndex = 6
        Me.GroupBox_filter_02.TabStop = False
        Me.GroupBox_filter_02.Text = "source and date"
        '
        'DateTimePicker_filter_02
        '
        Me.DateTimePicker_filter_02.CustomFormat = "yyyy/MM/dd hh:mm:ss tt"
        Me.DateTimePicker_filter_02.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker_filter_02.Location = New System.Drawing.Point(330, 52)
        Me.DateTimePicker_filter_02.Name = "DateTimePicker_filter_02"
        Me.DateTimePicker_filter_02.Size = New System.Drawing.Size(200, 20)
        Me.DateTimePicker_filter_02.TabIndex = 8
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(308, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(16, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "to"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Datetime range"
        '
        'DateTimePicker_filter_01
        '
        Me.DateTimePicker_filter_01.CustomFormat = "yyyy/MM/dd hh:mm:ss tt"
        Me.DateTimePicker_filter_01.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker_filter_01.Location = New System.Drawing.Point(102, 52)
        Me.DateTimePicker_filter_01.Name = "DateTimePicker_filter_01"
        Me.DateTimePicker_filter_01.Size = New System.Drawing.Size(200, 20)
        Me.DateTimePicker_filter_01.TabIndex = 5
        '
        'ComboBox_filter_selected_object_01
        '
        Me.ComboBox_filter_selected_object_01.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_filter_selected_object_01.FormattingEnabled = True
        Me.ComboBox_filter_selected_object_01.Location = New System.Drawing.Point(6, 19)
        Me.ComboBox_filter_selected_object_01.Name = "ComboBox_filter_selected_object_01"
        Me.ComboBox_filter_selected_object_01.Size = New System.Drawing.Size(662, 21)
        Me.ComboBox_filter_selected_object_01.TabIndex = 4
        '
        'GroupBox_filter_01
        '
        Me.GroupBox_filter_01.Controls.Add(Me.ComboBox_filter_selected_object)
        Me.GroupBox_filter_01.Enabled = False
        Me.GroupBox_filter_01.Location = New System.Drawing.Point(25, 97)
        Me.GroupBox_filter_01.Name = "GroupBox_filter_01"
        Me.GroupBox_filter_01.Size = New System.Drawing.Size(678, 52)
        Me.GroupBox_filter_01.TabIndex = 5
        Me.GroupBox_filter_01.TabStop = False
        Me.GroupBox_filter_01.Text = "source"
        '
        'ComboBox_filter_selected_object
        '
        Me.ComboBox_filter_selected_object.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_filter_selected_object.FormattingEnabled = True
        Me.ComboBox_filter_selected_object.Location = New System.Drawing.Point(6, 19)
        Me.ComboBox_filter_selected_object.Name = "ComboBox_filter_selected_object"
        Me.ComboBox_filter_selected_object.Size = New System.Drawing.Size(662, 21)
        Me.ComboBox_filter_selected_object.TabIndex = 1
        '
        'RadioButton_filter_02
        '
        Me.RadioButton_filter_02.AutoSize = True
        Me.RadioButton_filter_02.Enabled = False
        Me.RadioButton_filter_02.Location = New System.Drawing.Point(6, 155)
        Me.RadioButton_filter_02.Name = "RadioButton_filter_02"
        Me.RadioButton_filter_02.Size = New System.Drawing.Size(167, 17)
        Me.RadioButton_filter_02.TabIndex = 3
        Me.RadioButton_filter_02.Text = "only selected source and date"
        Me.RadioButton_filter_02.UseVisualStyleBackColor = True
        '
        'RadioButton_filter_00
        '
        Me.RadioButton_filter_00.AutoSize = True
        Me.RadioButton_filter_00.Checked = True
        Me.RadioButton_filter_00.Location = New System.Drawing.Point(6, 51)
        Me.RadioButton_filter_00.Name = "RadioButton_filter_00"
        Me.RadioButton_filter_00.Size = New System.Drawing.Size(82, 17)
        Me.RadioButton_filter_00.TabIndex = 2
        Me.RadioButton_filter_00.TabStop = True
        Me.RadioButton_filter_00.Text = "default view"
        Me.RadioButton_filter_00.UseVisualStyleBackColor = True
        '
        'RadioButton_filter_01
        '
        Me.RadioButton_filter_01.AutoSize = True
        Me.RadioButton_filter_01.Enabled = False
        Me.RadioButton_filter_01.Location = New System.Drawing.Point(6, 74)
        Me.RadioButton_filter_01.Name = "RadioButton_filter_01"
        Me.RadioButton_filter_01.Size = New System.Drawing.Size(122, 17)
        Me.RadioButton_filter_01.TabIndex = 0
        Me.RadioButton_filter_01.Text = "only selected source"
        Me.RadioButton_filter_01.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Panel3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(804, 446)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.GroupBox2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Padding = New System.Windows.Forms.Padding(5)
        Me.Panel3.Size = New System.Drawing.Size(798, 440)
        Me.Panel3.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.SplitContainer_logmanager)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(5, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(5)
        Me.GroupBox2.Size = New System.Drawing.Size(788, 430)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Log Manager"
        '
        'SplitContainer_logmanager
        '
        Me.SplitContainer_logmanager.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer_logmanager.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer_logmanager.IsSplitterFixed = True
        Me.SplitContainer_logmanager.Location = New System.Drawing.Point(5, 18)
        Me.SplitContainer_logmanager.Name = "SplitContainer_logmanager"
        Me.SplitContainer_logmanager.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer_logmanager.Panel1
        '
        Me.SplitContainer_logmanager.Panel1.Controls.Add(Me.GroupBox3)
        '
        'SplitContainer_logmanager.Panel2
        '
        Me.SplitContainer_logmanager.Panel2.Controls.Add(Me.GroupBox4)
        Me.SplitContainer_logmanager.Size = New System.Drawing.Size(778, 407)
        Me.SplitContainer_logmanager.SplitterDistance = 61
        Me.SplitContainer_logmanager.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.ToolStrip2)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(778, 50)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        '
        'ToolStrip2
        '
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_manager_delete})
        Me.ToolStrip2.Location = New System.Drawing.Point(3, 16)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(772, 25)
        Me.ToolStrip2.TabIndex = 0
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripButton_manager_delete
        '
        Me.ToolStripButton_manager_delete.Image = CType(resources.GetObject("ToolStripButton_manager_delete.Image"), System.Drawing.Image)
        Me.ToolStripButton_manager_delete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_manager_delete.Name = "ToolStripButton_manager_delete"
        Me.ToolStripButton_manager_delete.Size = New System.Drawing.Size(59, 22)
        Me.ToolStripButton_manager_delete.Text = "delete"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.ListView_logmanager)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox4.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(778, 342)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "logs"
        '
        'ListView_logmanager
        '
        Me.ListView_logmanager.CheckBoxes = True
        Me.ListView_logmanager.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView_logmanager.FullRowSelect = True
        Me.ListView_logmanager.GridLines = True
        Me.ListView_logmanager.Location = New System.Drawing.Point(3, 16)
        Me.ListView_logmanager.MultiSelect = False
        Me.ListView_logmanager.Name = "ListView_logmanager"
        Me.ListView_logmanager.Size = New System.Drawing.Size(772, 323)
        Me.ListView_logmanager.TabIndex = 0
        Me.ListView_logmanager.UseCompatibleStateImageBehavior = False
        Me.ListView_logmanager.View = System.Windows.Forms.View.Details
        '
        'event_viewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.blue
        Me.ClientSize = New System.Drawing.Size(1027, 482)
        Me.Controls.Add(Me.SplitContainer_bg)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "event_viewer"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.Text = "Event viewer"
        Me.SplitContainer_bg.Panel1.ResumeLayout(False)
        Me.SplitContainer_bg.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer_bg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer_bg.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox_filter_03.ResumeLayout(False)
        Me.GroupBox_filter_03.PerformLayout()
        Me.GroupBox_filter_02.ResumeLayout(False)
        Me.GroupBox_filter_02.PerformLayout()
        Me.GroupBox_filter_01.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.SplitContainer_logmanager.Panel1.ResumeLayout(False)
        Me.SplitContainer_logmanager.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer_logmanager, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer_logmanager.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer_bg As System.Windows.Forms.SplitContainer
    Friend WithEvents ListView_button As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents ListView_Log_page As System.Windows.Forms.ListView
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton_load_log As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel_log_total_rows As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel_record As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_page_first As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_page_last As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_page_before As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_page_next As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel_page_of_page As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton_filter_01 As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBox_filter_selected_object As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButton_filter_00 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_filter_02 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox_filter_02 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox_filter_selected_object_01 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox_filter_01 As System.Windows.Forms.GroupBox
    Friend WithEvents DateTimePicker_filter_01 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker_filter_02 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox_filter_03 As System.Windows.Forms.GroupBox
    Friend WithEvents DateTimePicker_filter_04 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker_filter_03 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ComboBox_filter_selected_object_02 As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButton_filter_03 As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBox_filter_selected_color_01 As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton_export As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripComboBox_log_db As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents SplitContainer_logmanager As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents ListView_logmanager As System.Windows.Forms.ListView
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton_manager_delete As System.Windows.Forms.ToolStripButton
End Class
