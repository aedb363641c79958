<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class geolocation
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(geolocation))
        Me.SplitContainer_bg = New System.Windows.Forms.SplitContainer
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.LinkLabel_copy = New System.Windows.Forms.LinkLabel
        Me.LinkLabel_map02 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel_map01 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel_get_geodata = New System.Windows.Forms.LinkLabel
        Me.ListView_geo_data = New System.Windows.Forms.ListView
        Me.LinkLabel_get_ipv4 = New System.Windows.Forms.LinkLabel
        Me.Label2 = New System.Windows.Forms.Label
        Me.ComboBox_iplist = New System.Windows.Forms.ComboBox
        Me.LinkLabel_paste = New System.Windows.Forms.LinkLabel
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox_target = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.LinkLabel_map04 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel_map03 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel_get_geodata01 = New System.Windows.Forms.LinkLabel
        Me.ListView_geo_data01 = New System.Windows.Forms.ListView
        Me.LinkLabel_pasteip = New System.Windows.Forms.LinkLabel
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextBox_target_ip = New System.Windows.Forms.TextBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.SplitContainer_bg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer_bg.Panel1.SuspendLayout()
        Me.SplitContainer_bg.Panel2.SuspendLayout()
        Me.SplitContainer_bg.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer_bg
        '
        Me.SplitContainer_bg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer_bg.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer_bg.IsSplitterFixed = True
        Me.SplitContainer_bg.Location = New System.Drawing.Point(8, 8)
        Me.SplitContainer_bg.Name = "SplitContainer_bg"
        Me.SplitContainer_bg.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer_bg.Panel1
        '
        Me.SplitContainer_bg.Panel1.Controls.Add(Me.GroupBox1)
        Me.SplitContainer_bg.Panel1.Padding = New System.Windows.Forms.Padding(8)
        '
        'SplitContainer_bg.Panel2
        '
        Me.SplitContainer_bg.Panel2.Controls.Add(Me.GroupBox2)
        Me.SplitContainer_bg.Panel2.Padding = New System.Windows.Forms.Padding(8)
        Me.SplitContainer_bg.Size = New System.Drawing.Size(748, 431)
        Me.SplitContainer_bg.SplitterDistance = 238
        Me.SplitContainer_bg.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LinkLabel_copy)
        Me.GroupBox1.Controls.Add(Me.LinkLabel_map02)
        Me.GroupBox1.Controls.Add(Me.LinkLabel_map01)
        Me.GroupBox1.Controls.Add(Me.LinkLabel_get_geodata)
        Me.GroupBox1.Controls.Add(Me.ListView_geo_data)
        Me.GroupBox1.Controls.Add(Me.LinkLabel_get_ipv4)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.ComboBox_iplist)
        Me.GroupBox1.Controls.Add(Me.LinkLabel_paste)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TextBox_target)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(732, 223)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Search Url "
        '
        'LinkLabel_copy
        '
        Me.LinkLabel_copy.AutoSize = True
        Me.LinkLabel_copy.Location = New System.Drawing.Point(628, 51)
        Me.LinkLabel_copy.Name = "LinkLabel_copy"
        Me.LinkLabel_copy.Size = New System.Drawing.Size(30, 13)
        Me.LinkLabel_copy.TabIndex = 10
        Me.LinkLabel_copy.TabStop = True
        Me.LinkLabel_copy.Text = "copy"
        '
        'LinkLabel_map02
        '
        Me.LinkLabel_map02.AutoSize = True
        Me.LinkLabel_map02.Location = New System.Drawing.Point(286, 193)
        Me.LinkLabel_map02.Name = "LinkLabel_map02"
        Me.LinkLabel_map02.Size = New System.Drawing.Size(111, 13)
        Me.LinkLabel_map02.TabIndex = 9
        Me.LinkLabel_map02.TabStop = True
        Me.LinkLabel_map02.Text = "goto map ( ipaddress )"
        '
        'LinkLabel_map01
        '
        Me.LinkLabel_map01.AutoSize = True
        Me.LinkLabel_map01.Location = New System.Drawing.Point(107, 193)
        Me.LinkLabel_map01.Name = "LinkLabel_map01"
        Me.LinkLabel_map01.Size = New System.Drawing.Size(167, 13)
        Me.LinkLabel_map01.TabIndex = 8
        Me.LinkLabel_map01.TabStop = True
        Me.LinkLabel_map01.Text = "goto map ( latitude and longitude )"
        '
        'LinkLabel_get_geodata
        '
        Me.LinkLabel_get_geodata.AutoSize = True
        Me.LinkLabel_get_geodata.Location = New System.Drawing.Point(107, 170)
        Me.LinkLabel_get_geodata.Name = "LinkLabel_get_geodata"
        Me.LinkLabel_get_geodata.Size = New System.Drawing.Size(196, 13)
        Me.LinkLabel_get_geodata.TabIndex = 7
        Me.LinkLabel_get_geodata.TabStop = True
        Me.LinkLabel_get_geodata.Text = "retrieve geodata using internal database"
        '
        'ListView_geo_data
        '
        Me.ListView_geo_data.FullRowSelect = True
        Me.ListView_geo_data.HideSelection = False
        Me.ListView_geo_data.Location = New System.Drawing.Point(110, 105)
        Me.ListView_geo_data.MultiSelect = False
        Me.ListView_geo_data.Name = "ListView_geo_data"
        Me.ListView_geo_data.Size = New System.Drawing.Size(506, 62)
        Me.ListView_geo_data.TabIndex = 6
        Me.ListView_geo_data.UseCompatibleStateImageBehavior = False
        Me.ListView_geo_data.View = System.Windows.Forms.View.Details
        '
        'LinkLabel_get_ipv4
        '
        Me.LinkLabel_get_ipv4.AutoSize = True
        Me.LinkLabel_get_ipv4.Location = New System.Drawing.Point(107, 72)
        Me.LinkLabel_get_ipv4.Name = "LinkLabel_get_ipv4"
        Me.LinkLabel_get_ipv4.Size = New System.Drawing.Size(105, 13)
        Me.LinkLabel_get_ipv4.TabIndex = 5
        Me.LinkLabel_get_ipv4.TabStop = True
        Me.LinkLabel_get_ipv4.Text = "retrieve ipv4 address"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "IPv4 List from Url"
        '
        'ComboBox_iplist
        '
        Me.ComboBox_iplist.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_iplist.FormattingEnabled = True
        Me.ComboBox_iplist.Location = New System.Drawing.Point(110, 48)
        Me.ComboBox_iplist.Name = "ComboBox_iplist"
        Me.ComboBox_iplist.Size = New System.Drawing.Size(506, 21)
        Me.ComboBox_iplist.TabIndex = 3
        '
        'LinkLabel_paste
        '
        Me.LinkLabel_paste.AutoSize = True
        Me.LinkLabel_paste.Location = New System.Drawing.Point(628, 25)
        Me.LinkLabel_paste.Name = "LinkLabel_paste"
        Me.LinkLabel_paste.Size = New System.Drawing.Size(33, 13)
        Me.LinkLabel_paste.TabIndex = 2
        Me.LinkLabel_paste.TabStop = True
        Me.LinkLabel_paste.Text = "paste"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Target Url"
        '
        'TextBox_target
        '
        Me.TextBox_target.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.TextBox_target.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.AllUrl
        Me.TextBox_target.Location = New System.Drawing.Point(110, 22)
        Me.TextBox_target.Name = "TextBox_target"
        Me.TextBox_target.Size = New System.Drawing.Size(506, 20)
        Me.TextBox_target.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.LinkLabel_map04)
        Me.GroupBox2.Controls.Add(Me.LinkLabel_map03)
        Me.GroupBox2.Controls.Add(Me.LinkLabel_get_geodata01)
        Me.GroupBox2.Controls.Add(Me.ListView_geo_data01)
        Me.GroupBox2.Controls.Add(Me.LinkLabel_pasteip)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.TextBox_target_ip)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(732, 173)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Search IP Address"
        '
        'LinkLabel_map04
        '
        Me.LinkLabel_map04.AutoSize = True
        Me.LinkLabel_map04.Location = New System.Drawing.Point(107, 134)
        Me.LinkLabel_map04.Name = "LinkLabel_map04"
        Me.LinkLabel_map04.Size = New System.Drawing.Size(167, 13)
        Me.LinkLabel_map04.TabIndex = 11
        Me.LinkLabel_map04.TabStop = True
        Me.LinkLabel_map04.Text = "goto map ( latitude and longitude )"
        '
        'LinkLabel_map03
        '
        Me.LinkLabel_map03.AutoSize = True
        Me.LinkLabel_map03.Location = New System.Drawing.Point(286, 134)
        Me.LinkLabel_map03.Name = "LinkLabel_map03"
        Me.LinkLabel_map03.Size = New System.Drawing.Size(111, 13)
        Me.LinkLabel_map03.TabIndex = 10
        Me.LinkLabel_map03.TabStop = True
        Me.LinkLabel_map03.Text = "goto map ( ipaddress )"
        '
        'LinkLabel_get_geodata01
        '
        Me.LinkLabel_get_geodata01.AutoSize = True
        Me.LinkLabel_get_geodata01.Location = New System.Drawing.Point(107, 110)
        Me.LinkLabel_get_geodata01.Name = "LinkLabel_get_geodata01"
        Me.LinkLabel_get_geodata01.Size = New System.Drawing.Size(196, 13)
        Me.LinkLabel_get_geodata01.TabIndex = 8
        Me.LinkLabel_get_geodata01.TabStop = True
        Me.LinkLabel_get_geodata01.Text = "retrieve geodata using internal database"
        '
        'ListView_geo_data01
        '
        Me.ListView_geo_data01.FullRowSelect = True
        Me.ListView_geo_data01.HideSelection = False
        Me.ListView_geo_data01.Location = New System.Drawing.Point(110, 45)
        Me.ListView_geo_data01.MultiSelect = False
        Me.ListView_geo_data01.Name = "ListView_geo_data01"
        Me.ListView_geo_data01.Size = New System.Drawing.Size(506, 62)
        Me.ListView_geo_data01.TabIndex = 7
        Me.ListView_geo_data01.UseCompatibleStateImageBehavior = False
        Me.ListView_geo_data01.View = System.Windows.Forms.View.Details
        '
        'LinkLabel_pasteip
        '
        Me.LinkLabel_pasteip.AutoSize = True
        Me.LinkLabel_pasteip.Location = New System.Drawing.Point(628, 22)
        Me.LinkLabel_pasteip.Name = "LinkLabel_pasteip"
        Me.LinkLabel_pasteip.Size = New System.Drawing.Size(33, 13)
        Me.LinkLabel_pasteip.TabIndex = 5
        Me.LinkLabel_pasteip.TabStop = True
        Me.LinkLabel_pasteip.Text = "paste"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Target IP"
        '
        'TextBox_target_ip
        '
        Me.TextBox_target_ip.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.TextBox_target_ip.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.AllUrl
        Me.TextBox_target_ip.Location = New System.Drawing.Point(110, 19)
        Me.TextBox_target_ip.Name = "TextBox_target_ip"
        Me.TextBox_target_ip.Size = New System.Drawing.Size(506, 20)
        Me.TextBox_target_ip.TabIndex = 3
        '
        'geolocation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = My.Resources.Resources.blue
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(764, 447)
        Me.Controls.Add(Me.SplitContainer_bg)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "geolocation"
        Me.Padding = New System.Windows.Forms.Padding(8)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Geolocation"
        Me.SplitContainer_bg.Panel1.ResumeLayout(False)
        Me.SplitContainer_bg.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer_bg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer_bg.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer_bg As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox_target As System.Windows.Forms.TextBox
    Friend WithEvents LinkLabel_paste As System.Windows.Forms.LinkLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_iplist As System.Windows.Forms.ComboBox
    Friend WithEvents LinkLabel_get_ipv4 As System.Windows.Forms.LinkLabel
    Friend WithEvents ListView_geo_data As System.Windows.Forms.ListView
    Friend WithEvents LinkLabel_get_geodata As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel_map01 As System.Windows.Forms.LinkLabel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents LinkLabel_map02 As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents LinkLabel_pasteip As System.Windows.Forms.LinkLabel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox_target_ip As System.Windows.Forms.TextBox
    Friend WithEvents LinkLabel_get_geodata01 As System.Windows.Forms.LinkLabel
    Friend WithEvents ListView_geo_data01 As System.Windows.Forms.ListView
    Friend WithEvents LinkLabel_map03 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel_map04 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel_copy As System.Windows.Forms.LinkLabel

End Class
