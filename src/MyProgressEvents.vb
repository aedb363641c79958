''' <summary>
''' Event data that carries up to fifteen text values from the code raising an event to its
''' handlers. The constructor is the only place the values are set, and each one is read back
''' through a matching read-only get_messageNN property, so an instance does not change after it is
''' built.
''' </summary>
Public Class MyProgressEvents
    Inherits System.EventArgs


    ''' <summary>
    ''' Fields message01 to message15 map one to one onto constructor parameters message_01 to
    ''' message_15 and properties get_message01 to get_message15.
    ''' </summary>
    Private message01 As String
    Private message02 As String
    Private message03 As String
    Private message04 As String
    Private message05 As String
    Private message06 As String
    Private message07 As String
    Private message08 As String
    Private message09 As String
    Private message10 As String
    Private message11 As String
    Private message12 As String
    Private message13 As String
    Private message14 As String
    Private message15 As String


    ''' <summary>
    ''' The first three values must be supplied; any of the other twelve that are left out become an
    ''' empty string rather than Nothing, so handlers can read them without a null check unless a
    ''' caller passes Nothing explicitly.
    ''' </summary>
    Public Sub New(ByVal message_01 As String, _
                   ByVal message_02 As String, _
                   ByVal message_03 As String, _
                   Optional ByVal message_04 As String = "", _
                   Optional ByVal message_05 As String = "", _
                   Optional ByVal message_06 As String = "", _
                   Optional ByVal message_07 As String = "", _
                   Optional ByVal message_08 As String = "", _
                   Optional ByVal message_09 As String = "", _
                   Optional ByVal message_10 As String = "", _
                   Optional ByVal message_11 As String = "", _
                   Optional ByVal message_12 As String = "", _
                   Optional ByVal message_13 As String = "", _
                   Optional ByVal message_14 As String = "", _
                   Optional ByVal message_15 As String = "")
        ' Values are stored as given, with no trimming or validation, so Nothing passed for one of
        ' the first three is kept as Nothing.
        Me.message01 = message_01
        Me.message02 = message_02
        Me.message03 = message_03
        Me.message04 = message_04
        Me.message05 = message_05
        Me.message06 = message_06
        Me.message07 = message_07
        Me.message08 = message_08
        Me.message09 = message_09
        Me.message10 = message_10
        Me.message11 = message_11
        Me.message12 = message_12
        Me.message13 = message_13
        Me.message14 = message_14
        Me.message15 = message_15

    End Sub

    ''' <summary>
    ''' Each property returns its field unchanged and has no setter.
    ''' </summary>
    Public ReadOnly Property get_message01() As String
        Get
            Return Me.message01
        End Get
    End Property

    Public ReadOnly Property get_message02() As String
        Get
            Return Me.message02
        End Get
    End Property
    Public ReadOnly Property get_message03() As String
        Get
            Return Me.message03
        End Get
    End Property

    ''' <summary>
    ''' From here on the values come from optional parameters and default to an empty string.
    ''' </summary>
    Public ReadOnly Property get_message04() As String
        Get
            Return Me.message04
        End Get
    End Property

    Public ReadOnly Property get_message05() As String
        Get
            Return Me.message05
        End Get
    End Property

    Public ReadOnly Property get_message06() As String
        Get
            Return Me.message06
        End Get
    End Property

    Public ReadOnly Property get_message07() As String
        Get
            Return Me.message07
        End Get
    End Property

    Public ReadOnly Property get_message08() As String
        Get
            Return Me.message08
        End Get
    End Property

    Public ReadOnly Property get_message09() As String
        Get
            Return Me.message09
        End Get
    End Property

    Public ReadOnly Property get_message10() As String
        Get
            Return Me.message10
        End Get
    End Property

    Public ReadOnly Property get_message11() As String
        Get
            Return Me.message11
        End Get
    End Property

    Public ReadOnly Property get_message12() As String
        Get
            Return Me.message12
        End Get
    End Property

    Public ReadOnly Property get_message13() As String
        Get
            Return Me.message13
        End Get
    End Property

    Public ReadOnly Property get_message14() As String
        Get
            Return Me.message14
        End Get
    End Property

    ''' <summary>
    ''' Last of the fifteen slots; there is no indexed access, so a handler reads each value through
    ''' its own property.
    ''' </summary>
    Public ReadOnly Property get_message15() As String
        Get
            Return Me.message15
        End Get
    End Property


End Class
