<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.SplitContainer_background01 = New System.Windows.Forms.SplitContainer()
        Me.ToolStrip_bottomCtrl = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropDownButton3 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem_warningsign = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem_newprofile_lan = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_newprofile = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewProfileSocketMethodToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripDropDownButton2 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.EventViewerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GeoLocationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_log = New System.Windows.Forms.ToolStripMenuItem()
        Me.ControlOverviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripDropDownButton4 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_activation = New System.Windows.Forms.ToolStripMenuItem()
        Me.PurchaseAPrepaidKeyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OnlineHelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ContextMenuStrip_control_overview = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ProfileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ApplyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.OpenMonitoringObjectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer_auth = New System.Windows.Forms.Timer(Me.components)
        CType(Me.SplitContainer_background01, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer_background01.Panel2.SuspendLayout()
        Me.SplitContainer_background01.SuspendLayout()
        Me.ToolStrip_bottomCtrl.SuspendLayout()
        Me.ContextMenuStrip_control_overview.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer_background01
        '
        Me.SplitContainer_background01.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer_background01.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer_background01.IsSplitterFixed = True
        Me.SplitContainer_background01.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer_background01.Name = "SplitContainer_background01"
        Me.SplitContainer_background01.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer_background01.Panel1
        '
        Me.SplitContainer_background01.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SplitContainer_background01.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.SplitContainer_background01.Panel1.Padding = New System.Windows.Forms.Padding(5)
        '
        'SplitContainer_background01.Panel2
        '
        Me.SplitContainer_background01.Panel2.BackgroundImage = My.Resources.Resources.button_01
        Me.SplitContainer_background01.Panel2.Controls.Add(Me.ToolStrip_bottomCtrl)
        Me.SplitContainer_background01.Size = New System.Drawing.Size(970, 541)
        Me.SplitContainer_background01.SplitterDistance = 456
        Me.SplitContainer_background01.SplitterWidth = 1
        Me.SplitContainer_background01.TabIndex = 0
        '
        'ToolStrip_bottomCtrl
        '
        Me.ToolStrip_bottomCtrl.BackColor = System.Drawing.Color.White
        Me.ToolStrip_bottomCtrl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ToolStrip_bottomCtrl.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip_bottomCtrl.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip_bottomCtrl.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator1, Me.ToolStripDropDownButton1, Me.ToolStripSeparator4, Me.ToolStripDropDownButton3, Me.ToolStripDropDownButton2, Me.ToolStripDropDownButton4})
        Me.ToolStrip_bottomCtrl.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip_bottomCtrl.Name = "ToolStrip_bottomCtrl"
        Me.ToolStrip_bottomCtrl.Size = New System.Drawing.Size(300, 25)
        Me.ToolStrip_bottomCtrl.TabIndex = 0
        Me.ToolStrip_bottomCtrl.Text = "ToolStrip1"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripDropDownButton3
        '
        Me.ToolStripDropDownButton3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_warningsign, Me.SettingsToolStripMenuItem})
        Me.ToolStripDropDownButton3.Image = CType(resources.GetObject("ToolStripDropDownButton3.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton3.Name = "ToolStripDropDownButton3"
        Me.ToolStripDropDownButton3.Size = New System.Drawing.Size(74, 22)
        Me.ToolStripDropDownButton3.Text = "System"
        '
        'ToolStripMenuItem_warningsign
        '
        Me.ToolStripMenuItem_warningsign.Checked = True
        Me.ToolStripMenuItem_warningsign.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripMenuItem_warningsign.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ToolStripMenuItem_warningsign.Name = "ToolStripMenuItem_warningsign"
        Me.ToolStripMenuItem_warningsign.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Pause), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem_warningsign.Size = New System.Drawing.Size(210, 22)
        Me.ToolStripMenuItem_warningsign.Text = "Warning Sign"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.SettingsToolStripMenuItem.Text = "Settings"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_newprofile_lan, Me.ToolStripMenuItem_newprofile, Me.NewProfileSocketMethodToolStripMenuItem})
        Me.ToolStripDropDownButton1.Image = CType(resources.GetObject("ToolStripDropDownButton1.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(70, 22)
        Me.ToolStripDropDownButton1.Text = "Profile"
        '
        'ToolStripMenuItem_newprofile_lan
        '
        Me.ToolStripMenuItem_newprofile_lan.Image = My.Resources.Resources.lan
        Me.ToolStripMenuItem_newprofile_lan.Name = "ToolStripMenuItem_newprofile_lan"
        Me.ToolStripMenuItem_newprofile_lan.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem_newprofile_lan.Size = New System.Drawing.Size(272, 22)
        Me.ToolStripMenuItem_newprofile_lan.Text = "New Profile ( PING method )"
        '
        'ToolStripMenuItem_newprofile
        '
        Me.ToolStripMenuItem_newprofile.Image = My.Resources.Resources.world
        Me.ToolStripMenuItem_newprofile.Name = "ToolStripMenuItem_newprofile"
        Me.ToolStripMenuItem_newprofile.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem_newprofile.Size = New System.Drawing.Size(272, 22)
        Me.ToolStripMenuItem_newprofile.Text = "New Profile ( Web method )"
        '
        'NewProfileSocketMethodToolStripMenuItem
        '
        Me.NewProfileSocketMethodToolStripMenuItem.Image = CType(resources.GetObject("NewProfileSocketMethodToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NewProfileSocketMethodToolStripMenuItem.Name = "NewProfileSocketMethodToolStripMenuItem"
        Me.NewProfileSocketMethodToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.NewProfileSocketMethodToolStripMenuItem.Size = New System.Drawing.Size(272, 22)
        Me.NewProfileSocketMethodToolStripMenuItem.Text = "New Profile ( Socket method )"
        '
        'ToolStripDropDownButton2
        '
        Me.ToolStripDropDownButton2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EventViewerToolStripMenuItem, Me.GeoLocationToolStripMenuItem, Me.ToolStripSeparator5, Me.ToolStripMenuItem_log, Me.ControlOverviewToolStripMenuItem})
        Me.ToolStripDropDownButton2.Image = CType(resources.GetObject("ToolStripDropDownButton2.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton2.Name = "ToolStripDropDownButton2"
        Me.ToolStripDropDownButton2.Size = New System.Drawing.Size(80, 22)
        Me.ToolStripDropDownButton2.Text = "Window"
        '
        'EventViewerToolStripMenuItem
        '
        Me.EventViewerToolStripMenuItem.Image = CType(resources.GetObject("EventViewerToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EventViewerToolStripMenuItem.Name = "EventViewerToolStripMenuItem"
        Me.EventViewerToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.EventViewerToolStripMenuItem.Text = "Event Viewer"
        '
        'GeoLocationToolStripMenuItem
        '
        Me.GeoLocationToolStripMenuItem.Image = CType(resources.GetObject("GeoLocationToolStripMenuItem.Image"), System.Drawing.Image)
        Me.GeoLocationToolStripMenuItem.Name = "GeoLocationToolStripMenuItem"
        Me.GeoLocationToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.GeoLocationToolStripMenuItem.Text = "GeoLocation"
        Me.GeoLocationToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(215, 6)
        '
        'ToolStripMenuItem_log
        '
        Me.ToolStripMenuItem_log.Image = CType(resources.GetObject("ToolStripMenuItem_log.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_log.Name = "ToolStripMenuItem_log"
        Me.ToolStripMenuItem_log.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem_log.Size = New System.Drawing.Size(218, 22)
        Me.ToolStripMenuItem_log.Text = "Event Log Overview"
        '
        'ControlOverviewToolStripMenuItem
        '
        Me.ControlOverviewToolStripMenuItem.Image = CType(resources.GetObject("ControlOverviewToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ControlOverviewToolStripMenuItem.Name = "ControlOverviewToolStripMenuItem"
        Me.ControlOverviewToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.ControlOverviewToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.ControlOverviewToolStripMenuItem.Text = "Control Overview"
        '
        'ToolStripDropDownButton4
        '
        Me.ToolStripDropDownButton4.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem, Me.ToolStripMenuItem_activation, Me.PurchaseAPrepaidKeyToolStripMenuItem, Me.OnlineHelpToolStripMenuItem})
        Me.ToolStripDropDownButton4.Image = CType(resources.GetObject("ToolStripDropDownButton4.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton4.Name = "ToolStripDropDownButton4"
        Me.ToolStripDropDownButton4.Size = New System.Drawing.Size(61, 22)
        Me.ToolStripDropDownButton4.Text = "Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Image = CType(resources.GetObject("AboutToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'ToolStripMenuItem_activation
        '
        Me.ToolStripMenuItem_activation.Image = CType(resources.GetObject("ToolStripMenuItem_activation.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_activation.Name = "ToolStripMenuItem_activation"
        Me.ToolStripMenuItem_activation.Size = New System.Drawing.Size(195, 22)
        Me.ToolStripMenuItem_activation.Text = "Activation"
        Me.ToolStripMenuItem_activation.ToolTipText = "Activation"
        '
        'PurchaseAPrepaidKeyToolStripMenuItem
        '
        Me.PurchaseAPrepaidKeyToolStripMenuItem.Image = CType(resources.GetObject("PurchaseAPrepaidKeyToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PurchaseAPrepaidKeyToolStripMenuItem.Name = "PurchaseAPrepaidKeyToolStripMenuItem"
        Me.PurchaseAPrepaidKeyToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.PurchaseAPrepaidKeyToolStripMenuItem.Text = "Purchase a prepaid key"
        '
        'OnlineHelpToolStripMenuItem
        '
        Me.OnlineHelpToolStripMenuItem.Image = CType(resources.GetObject("OnlineHelpToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OnlineHelpToolStripMenuItem.Name = "OnlineHelpToolStripMenuItem"
        Me.OnlineHelpToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.OnlineHelpToolStripMenuItem.Text = "Online Help"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "world.png")
        Me.ImageList1.Images.SetKeyName(1, "error.png")
        Me.ImageList1.Images.SetKeyName(2, "connected.ico")
        Me.ImageList1.Images.SetKeyName(3, "disconnected.ico")
        Me.ImageList1.Images.SetKeyName(4, "connect.png")
        Me.ImageList1.Images.SetKeyName(5, "disconnect.png")
        '
        'ContextMenuStrip_control_overview
        '
        Me.ContextMenuStrip_control_overview.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProfileToolStripMenuItem, Me.ToolStripSeparator3, Me.OpenMonitoringObjectToolStripMenuItem})
        Me.ContextMenuStrip_control_overview.Name = "ContextMenuStrip_control_overview"
        Me.ContextMenuStrip_control_overview.Size = New System.Drawing.Size(201, 54)
        '
        'ProfileToolStripMenuItem
        '
        Me.ProfileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditToolStripMenuItem, Me.DeleteToolStripMenuItem, Me.ToolStripSeparator2, Me.ApplyToolStripMenuItem})
        Me.ProfileToolStripMenuItem.Name = "ProfileToolStripMenuItem"
        Me.ProfileToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.ProfileToolStripMenuItem.Text = "profile"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.EditToolStripMenuItem.Text = "edit"
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.DeleteToolStripMenuItem.Text = "delete"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(103, 6)
        '
        'ApplyToolStripMenuItem
        '
        Me.ApplyToolStripMenuItem.Name = "ApplyToolStripMenuItem"
        Me.ApplyToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.ApplyToolStripMenuItem.Text = "apply"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(197, 6)
        '
        'OpenMonitoringObjectToolStripMenuItem
        '
        Me.OpenMonitoringObjectToolStripMenuItem.Name = "OpenMonitoringObjectToolStripMenuItem"
        Me.OpenMonitoringObjectToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.OpenMonitoringObjectToolStripMenuItem.Text = "open monitoring object"
        '
        'Timer_auth
        '
        Me.Timer_auth.Enabled = True
        Me.Timer_auth.Interval = 2000
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(970, 541)
        Me.Controls.Add(Me.SplitContainer_background01)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.Text = "NetworkBXpress"
        Me.SplitContainer_background01.Panel2.ResumeLayout(False)
        Me.SplitContainer_background01.Panel2.PerformLayout()
        CType(Me.SplitContainer_background01, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer_background01.ResumeLayout(False)
        Me.ToolStrip_bottomCtrl.ResumeLayout(False)
        Me.ToolStrip_bottomCtrl.PerformLayout()
        Me.ContextMenuStrip_control_overview.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer_background01 As System.Windows.Forms.SplitContainer
    Friend WithEvents ToolStrip_bottomCtrl As System.Windows.Forms.ToolStrip
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripMenuItem_newprofile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripDropDownButton2 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripMenuItem_log As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_newprofile_lan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ControlOverviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ContextMenuStrip_control_overview As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ProfileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ApplyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OpenMonitoringObjectToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripDropDownButton3 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripMenuItem_warningsign As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewProfileSocketMethodToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EventViewerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripDropDownButton4 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GeoLocationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer_auth As System.Windows.Forms.Timer
    Friend WithEvents OnlineHelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PurchaseAPrepaidKeyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_activation As System.Windows.Forms.ToolStripMenuItem

End Class
