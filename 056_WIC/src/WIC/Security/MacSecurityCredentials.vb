' Extends login credentials with the client MAC address. The user name is reported as the name, a
' separator and the address joined together, and shared helpers split such a combined name back
' apart.
Imports DRALENIA.BPDS

Namespace WIC.Security
    Public Class MacSecurityCredentials : Inherits SecurityCredentials
        Private Const Separator As String = "|"
        Private mMacAddress As String

        ''' <summary>
        ''' Set stores only the plain name in the base class, while get appends the separator and
        ''' MAC address, so user clerk with address 0A1B reads back as clerk|0A1B.
        ''' </summary>
        Public Overrides Property UserName() As String
            Get
                Return String.Format("{0}{1}{2}", mUserName, Separator, mMacAddress)
            End Get
            Set(ByVal value As String)
                MyBase.UserName = value
            End Set
        End Property

        Public Property MacAddress() As String
            Get
                Return mMacAddress
            End Get
            Set(ByVal value As String)
                mMacAddress = value
            End Set
        End Property

        Public Sub New()
        End Sub

        Public Sub New(ByVal userName As String, ByVal password As String, ByVal macAddress As String)
            MyBase.New(userName, password)
            mMacAddress = macAddress
        End Sub

        Public Shared Function GetUserName(ByVal fullUserName As String) As String
            Return fullUserName.Split(Separator.ToCharArray())(0)
        End Function

        ''' <summary>
        ''' Takes the part after the first separator; input without one throws
        ''' IndexOutOfRangeException.
        ''' </summary>
        Public Shared Function GetMacAddress(ByVal fullUserName As String) As String
            Return fullUserName.Split(Separator.ToCharArray())(1)
        End Function

    End Class
End Namespace
