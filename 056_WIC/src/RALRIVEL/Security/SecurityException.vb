' Exception derived from ApplicationException; its three constructors pass nothing, a message, or
' a message with an inner exception straight to the base.
Namespace WIC.Security
Public Class SecurityException : Inherits ApplicationException

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub

    Public Sub New(ByVal message As String, ByVal innerException As Exception)
        MyBase.New(message, innerException)
    End Sub

End Class
End Namespace
