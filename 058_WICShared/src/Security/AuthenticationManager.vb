Imports WIC.Security

Namespace Security

    ''' <summary>
    ''' All state is in shared fields, so every instance reads and writes the same user, locations
    ''' and Windows user name.
    ''' </summary>
    Public Class AuthenticationManager
        Inherits MarshalByRefObject

        Private Shared mCurrentUser As IUser
        Private Shared mLocations As Locations
        Private Shared mWindowsUserName As String

        Public Property Locations() As Locations
            Get
                Return mLocations
            End Get
            Set(ByVal value As Locations)
                mLocations = value
            End Set
        End Property

        Public Property CurrentUser() As IUser
            Get
                Return mCurrentUser
            End Get
            Set(ByVal value As IUser)
                mCurrentUser = value
            End Set
        End Property

        Public Property WindowsUserName() As String
            Get
                Return mWindowsUserName
            End Get
            Set(ByVal value As String)
                mWindowsUserName = value
            End Set
        End Property

        ' If you want this object to live for the life of the app override
        ' InitializeLifetimeService and return null in this object to avoid the default behavior.
        Public Overrides Function InitializeLifetimeService() As Object
            Return Nothing
        End Function
    End Class

End Namespace
