' Security exception for a client machine that fails authentication, with a fixed message and the
' MAC address it was created with.
Namespace WIC.Security
    Public Class MachineAuthenticationException : Inherits SecurityException
        Private mMacAddress As String
        Public ReadOnly Property MacAddress() As String
            Get
                Return mMacAddress
            End Get
        End Property

        Public Sub New(ByVal macAddress As String)
            MyBase.New("Client machine cannot be authenticated.")
            mMacAddress = macAddress
        End Sub
    End Class
End Namespace
