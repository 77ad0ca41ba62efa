' Extends the framework IIdentity with a user id, a password and a read-only full name.
Imports System.Security.Principal

Namespace WIC.Security
    Public Interface IUser
        Inherits IIdentity

        Property UserId() As String
        Property Password() As String
        ReadOnly Property FullName() As String
    End Interface
End Namespace
