' Holds a user name and password pair as read-write properties.
Namespace WIC.Security
    Public Interface ISecurityCredentials
        Property UserName() As String
        Property Password() As String
    End Interface
End Namespace
