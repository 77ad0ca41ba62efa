''' <summary>
''' One entry of Shortcuts.xml: the name shown in the list (also the .lnk file name), the
''' program file in the install folder, its command-line arguments, the icon file and whether
''' the shortcut is made by default.
''' </summary>
Public Class Shortcut

#Region " Private Members "
    Private mName As String = ""
    Private mAssembly As String = ""
    Private mArguments As String = ""
    Private mIcon As String = ""
    Private mDefault As Boolean
#End Region

#Region " Properties "
    Public Property Name() As String
        Get
            Return mName
        End Get
        Set(ByVal Value As String)
            mName = Value
        End Set
    End Property

    Public Property Assembly() As String
        Get
            Return mAssembly
        End Get
        Set(ByVal Value As String)
            mAssembly = Value
        End Set
    End Property

    Public Property Arguments() As String
        Get
            Return mArguments
        End Get
        Set(ByVal Value As String)
            mArguments = Value
        End Set
    End Property

    Public Property Icon() As String
        Get
            Return mIcon
        End Get
        Set(ByVal Value As String)
            mIcon = Value
        End Set
    End Property

    Public Property [Default]() As Boolean
        Get
            Return mDefault
        End Get
        Set(ByVal Value As Boolean)
            mDefault = Value
        End Set
    End Property
#End Region

End Class
