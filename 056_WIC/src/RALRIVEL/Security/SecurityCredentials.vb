' Holds a user name and password pair behind ISecurityCredentials; values come from the
' two-argument constructor or the setters, and the parameterless constructor leaves both Nothing
' until set.
Namespace WIC.Security
Public Class SecurityCredentials : Implements ISecurityCredentials

    Protected mUserName As String
    Protected mPassword As String

#Region " Constructors "

    Public Sub New()
    End Sub

    Public Sub New(ByVal userName As String, ByVal password As String)
        mUserName = userName
        mPassword = password
    End Sub

#End Region

#Region " Properties and Methods "

    ''' <summary>
    ''' Overridable so a derived class can change how the user name is stored or returned; Password
    ''' is not overridable.
    ''' </summary>
    Public Overridable Property UserName() As String Implements Security.ISecurityCredentials.UserName
        Get
            Return mUserName
        End Get
        Set(ByVal Value As String)
            mUserName = Value
        End Set
    End Property

    Public Property Password() As String Implements Security.ISecurityCredentials.Password
        Get
            Return mPassword
        End Get
        Set(ByVal Value As String)
            mPassword = Value
        End Set
    End Property

#End Region

End Class
End Namespace
