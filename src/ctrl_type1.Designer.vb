<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrl_type1
    Inherits System.Windows.Forms.UserControl

    'UserControl 覆寫 Dispose 以清除元件清單。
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

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctrl_type1))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_home = New System.Windows.Forms.ToolStripDropDownButton()
        Me.EditProfileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_apply = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.PauseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSplitButton_duration = New System.Windows.Forms.ToolStripSplitButton()
        Me.ToolStripMenuItem_duration_up = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_duration_down = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer_duration = New System.Windows.Forms.Timer(Me.components)
        Me.OpenMonitoringObjectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Untitled.png")
        Me.ImageList1.Images.SetKeyName(1, "Untitled1.png")
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_home, Me.ToolStripSplitButton_duration})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(90, 45)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton_home
        '
        Me.ToolStripButton_home.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton_home.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditProfileToolStripMenuItem, Me.DeleteToolStripMenuItem, Me.ToolStripMenuItem_apply, Me.ToolStripSeparator1, Me.PauseToolStripMenuItem, Me.OpenMonitoringObjectToolStripMenuItem})
        Me.ToolStripButton_home.Image = CType(resources.GetObject("ToolStripButton_home.Image"), System.Drawing.Image)
        Me.ToolStripButton_home.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_home.Name = "ToolStripButton_home"
        Me.ToolStripButton_home.Size = New System.Drawing.Size(29, 42)
        Me.ToolStripButton_home.Text = "configuration"
        '
        'EditProfileToolStripMenuItem
        '
        Me.EditProfileToolStripMenuItem.Name = "EditProfileToolStripMenuItem"
        Me.EditProfileToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.EditProfileToolStripMenuItem.Text = "edit profile"
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.DeleteToolStripMenuItem.Text = "delete profile"
        '
        'ToolStripMenuItem_apply
        '
        Me.ToolStripMenuItem_apply.Name = "ToolStripMenuItem_apply"
        Me.ToolStripMenuItem_apply.Size = New System.Drawing.Size(200, 22)
        Me.ToolStripMenuItem_apply.Text = "Apply"
        Me.ToolStripMenuItem_apply.Visible = False
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(197, 6)
        '
        'PauseToolStripMenuItem
        '
        Me.PauseToolStripMenuItem.Name = "PauseToolStripMenuItem"
        Me.PauseToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.PauseToolStripMenuItem.Text = "pause"
        '
        'ToolStripSplitButton_duration
        '
        Me.ToolStripSplitButton_duration.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton_duration.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_duration_up, Me.ToolStripMenuItem_duration_down})
        Me.ToolStripSplitButton_duration.Image = CType(resources.GetObject("ToolStripSplitButton_duration.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton_duration.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton_duration.Name = "ToolStripSplitButton_duration"
        Me.ToolStripSplitButton_duration.Size = New System.Drawing.Size(32, 42)
        '
        'ToolStripMenuItem_duration_up
        '
        Me.ToolStripMenuItem_duration_up.Image = CType(resources.GetObject("ToolStripMenuItem_duration_up.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_duration_up.Name = "ToolStripMenuItem_duration_up"
        Me.ToolStripMenuItem_duration_up.Size = New System.Drawing.Size(152, 22)
        Me.ToolStripMenuItem_duration_up.ToolTipText = "total running duration"
        '
        'ToolStripMenuItem_duration_down
        '
        Me.ToolStripMenuItem_duration_down.Image = CType(resources.GetObject("ToolStripMenuItem_duration_down.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_duration_down.Name = "ToolStripMenuItem_duration_down"
        Me.ToolStripMenuItem_duration_down.Size = New System.Drawing.Size(152, 22)
        Me.ToolStripMenuItem_duration_down.ToolTipText = "total stop duration"
        '
        'Timer1
        '
        Me.Timer1.Interval = 10000
        '
        'Timer_duration
        '
        Me.Timer_duration.Interval = 10000
        '
        'OpenMonitoringObjectToolStripMenuItem
        '
        Me.OpenMonitoringObjectToolStripMenuItem.Name = "OpenMonitoringObjectToolStripMenuItem"
        Me.OpenMonitoringObjectToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.OpenMonitoringObjectToolStripMenuItem.Text = "open monitoring object"
        '
        'ctrl_type1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "ctrl_type1"
        Me.Size = New System.Drawing.Size(90, 45)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStripButton_home As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents EditProfileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PauseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_apply As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer_duration As System.Windows.Forms.Timer
    Friend WithEvents ToolStripSplitButton_duration As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ToolStripMenuItem_duration_up As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_duration_down As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenMonitoringObjectToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
