' Builds the newprofile control with a profile type that defaults to "web", and exposes the
' profile name and path through properties backed by public string fields that start empty.
Imports System.Security.Cryptography
Partial Public Class newprofile
    Inherits System.Windows.Forms.UserControl

    Dim ds_system_settings As New DataSet

    Dim profile_type As String = "web"

    Public Sub New(Optional ByVal profile As String = "web")

        ' Set before InitializeComponent, so designer setup already sees the caller's value
        ' instead of the "web" initializer.
        profile_type = profile

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public profile_name As String = ""
    ''' <summary>
    ''' The field is public as well, so writing either the field or this property changes the same
    ''' value.
    ''' </summary>
    Public Property get_profile_name() As String
        Get
            Return profile_name
        End Get
        Set(ByVal value As String)

            profile_name = value
        End Set
    End Property

    Public profile_path As String = ""
    Public Property get_profile_path() As String
        Get
            Return profile_path
        End Get
        Set(ByVal value As String)

            profile_path = value
        End Set
    End Property


End Class
