<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class newprofile
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes the base Dispose run even if disposing the component container
        ' throws, so the control's window handle and child controls are still released.
        Try
            ' When disposing is False the call comes from the finalizer, and managed objects such
            ' as the container must not be touched then. The container stays Nothing when the
            ' designer adds no components that need it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents RadioButton_proxy_user As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_proxy_ie As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox_proxy_01 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_proxy_domain As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The proxy port is typed as free text, so it needs the same 0 to 65535 check before use.
    ''' </summary>
    Friend WithEvents TextBox_proxy_port_number As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_proxy_password As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_proxy_username As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_proxy_bypassProxyOnLocal As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton_proxy_method02 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_proxy_method01 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_proxy_method03 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_proxy_method04 As System.Windows.Forms.RadioButton
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents TextBox_proxy_address As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox_proxy_02 As System.Windows.Forms.GroupBox
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents TextBox_smtphostname As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents TextBox_smtp_origin_email_password As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_smtp_origin_email As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    ''' <summary>
    ''' Like the socket port, this text only works as a port after parsing to a whole number from 0
    ''' to 65535.
    ''' </summary>
    Friend WithEvents TextBox_smtpport As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_smtp_email_recipient As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents TextBox_smtp_email_title As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents TextBox_socket_profile_name As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents TextBox_socket_ipaddress As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents TabPage12 As System.Windows.Forms.TabPage
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel_socket_ip As System.Windows.Forms.LinkLabel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ListView_socket As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton_socket_type_Dgram As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_socket_type_Stream As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton_socket_type_UDP As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_socket_type_tcp As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Text from this box has to be parsed to a number from 0 to 65535 before it can serve as a
    ''' port; anything else fails when an endpoint is built from it.
    ''' </summary>
    Friend WithEvents TextBox_socket_port As System.Windows.Forms.TextBox
    Friend WithEvents LinkLabel_test_socket As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel_socket_add As System.Windows.Forms.LinkLabel
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox_socket_timeout As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' If this value goes to a socket's Ttl property, it must lie between 0 and 255, or the setter
    ''' throws ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents ComboBox_socket_ttl As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox_socket_buffer_size As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox_socket_DontFragment As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox20 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' If this choice is applied to Socket.ExclusiveAddressUse, it has to be set before Bind is
    ''' called; setting it on a socket that is already bound throws InvalidOperationException.
    ''' </summary>
    Friend WithEvents ComboBox_socket_bind_ExclusiveAddressUse As System.Windows.Forms.ComboBox
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ComboBox_every_seconds As System.Windows.Forms.ComboBox

#Region "profile type general settings"

#End Region

End Class
