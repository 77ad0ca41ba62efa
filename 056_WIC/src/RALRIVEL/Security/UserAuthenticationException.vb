' Security exception for a failed login. The credentials constructor fixes a generic message and
' keeps the credentials for the catcher, while every other constructor leaves SecurityCredentials
' Nothing.
Option Strict On
Option Explicit On

Imports System
Imports System.Security

Namespace WIC.Security
    Public Class UserAuthenticationException
        Inherits SecurityException

        Private mCredentials As ISecurityCredentials
        Public ReadOnly Property SecurityCredentials() As ISecurityCredentials
            Get
                Return mCredentials
            End Get
        End Property

        Public Sub New()

        End Sub

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub


        Public Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub

        ''' <summary>
        ''' The message names neither the id nor the password, so the same text covers both
        ''' failures.
        ''' </summary>
        Public Sub New(ByVal credentials As ISecurityCredentials)
            MyBase.New("The User ID or Password is invalid.")
            mCredentials = credentials
        End Sub

    End Class

End Namespace
