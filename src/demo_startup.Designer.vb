<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class demo_startup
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
        Me.Label_demo = New System.Windows.Forms.Label()
        Me.Button_continue = New System.Windows.Forms.Button()
        Me.Button_exit = New System.Windows.Forms.Button()
        Me.GroupBox_activation = New System.Windows.Forms.GroupBox()
        Me.Label_key = New System.Windows.Forms.Label()
        Me.TextBox_key = New System.Windows.Forms.TextBox()
        Me.Button_activate = New System.Windows.Forms.Button()
        Me.Label_activation_status = New System.Windows.Forms.Label()
        Me.GroupBox_activation.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label_demo
        '
        Me.Label_demo.Location = New System.Drawing.Point(12, 12)
        Me.Label_demo.Name = "Label_demo"
        Me.Label_demo.Size = New System.Drawing.Size(400, 40)
        Me.Label_demo.TabIndex = 0
        Me.Label_demo.Text = "NetworkBXpress runs as a demo version. Continue in demo, or activate it with a prepaid key."
        '
        'Button_continue
        '
        Me.Button_continue.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Button_continue.Location = New System.Drawing.Point(216, 176)
        Me.Button_continue.Name = "Button_continue"
        Me.Button_continue.Size = New System.Drawing.Size(110, 28)
        Me.Button_continue.TabIndex = 2
        Me.Button_continue.Text = "Continue demo"
        Me.Button_continue.UseVisualStyleBackColor = True
        '
        'Button_exit
        '
        Me.Button_exit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button_exit.Location = New System.Drawing.Point(332, 176)
        Me.Button_exit.Name = "Button_exit"
        Me.Button_exit.Size = New System.Drawing.Size(80, 28)
        Me.Button_exit.TabIndex = 3
        Me.Button_exit.Text = "Exit"
        Me.Button_exit.UseVisualStyleBackColor = True
        '
        'GroupBox_activation
        '
        Me.GroupBox_activation.Controls.Add(Me.Label_key)
        Me.GroupBox_activation.Controls.Add(Me.TextBox_key)
        Me.GroupBox_activation.Controls.Add(Me.Button_activate)
        Me.GroupBox_activation.Controls.Add(Me.Label_activation_status)
        Me.GroupBox_activation.Location = New System.Drawing.Point(12, 60)
        Me.GroupBox_activation.Name = "GroupBox_activation"
        Me.GroupBox_activation.Size = New System.Drawing.Size(400, 105)
        Me.GroupBox_activation.TabIndex = 1
        Me.GroupBox_activation.TabStop = False
        Me.GroupBox_activation.Text = "activation"
        '
        'Label_key
        '
        Me.Label_key.AutoSize = True
        Me.Label_key.Location = New System.Drawing.Point(10, 27)
        Me.Label_key.Name = "Label_key"
        Me.Label_key.Size = New System.Drawing.Size(28, 13)
        Me.Label_key.TabIndex = 0
        Me.Label_key.Text = "key :"
        '
        'TextBox_key
        '
        Me.TextBox_key.Location = New System.Drawing.Point(50, 24)
        Me.TextBox_key.Name = "TextBox_key"
        Me.TextBox_key.Size = New System.Drawing.Size(250, 20)
        Me.TextBox_key.TabIndex = 1
        '
        'Button_activate
        '
        Me.Button_activate.Location = New System.Drawing.Point(306, 22)
        Me.Button_activate.Name = "Button_activate"
        Me.Button_activate.Size = New System.Drawing.Size(84, 24)
        Me.Button_activate.TabIndex = 2
        Me.Button_activate.Text = "Activate"
        Me.Button_activate.UseVisualStyleBackColor = True
        '
        'Label_activation_status
        '
        Me.Label_activation_status.ForeColor = System.Drawing.Color.Gray
        Me.Label_activation_status.Location = New System.Drawing.Point(10, 55)
        Me.Label_activation_status.Name = "Label_activation_status"
        Me.Label_activation_status.Size = New System.Drawing.Size(380, 40)
        Me.Label_activation_status.TabIndex = 3
        '
        'demo_startup
        '
        Me.AcceptButton = Me.Button_continue
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button_exit
        Me.ClientSize = New System.Drawing.Size(424, 216)
        Me.Controls.Add(Me.Label_demo)
        Me.Controls.Add(Me.GroupBox_activation)
        Me.Controls.Add(Me.Button_continue)
        Me.Controls.Add(Me.Button_exit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "demo_startup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "NetworkBXpress - demo version"
        Me.GroupBox_activation.ResumeLayout(False)
        Me.GroupBox_activation.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label_demo As System.Windows.Forms.Label
    Friend WithEvents Button_continue As System.Windows.Forms.Button
    Friend WithEvents Button_exit As System.Windows.Forms.Button
    Friend WithEvents GroupBox_activation As System.Windows.Forms.GroupBox
    Friend WithEvents Label_key As System.Windows.Forms.Label
    Friend WithEvents TextBox_key As System.Windows.Forms.TextBox
    Friend WithEvents Button_activate As System.Windows.Forms.Button
    Friend WithEvents Label_activation_status As System.Windows.Forms.Label
End Class
