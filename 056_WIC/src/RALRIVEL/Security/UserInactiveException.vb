' Exception for an inactive user. It only forwards a message and an inner exception to
' ApplicationException and adds no state of its own.
Option Strict On
Option Explicit On 

Imports System

Namespace WIC.Security
    Public Class UserInactiveException
        Inherits ApplicationException

        Public Sub New()
        End Sub

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub

        Public Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub
    End Class
End Namespace
